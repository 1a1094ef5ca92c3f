' Parses stored X12 835 ERA text into EOB_DATA rows, then shows, prints and exports EOB reports
' over those rows for a comma-separated list of check numbers. The Load handler fills the report
' picker from REPORT_HEADER. When check numbers are given, LoadERA reads their ERAS rows, deletes
' the checks' old EOB_DATA rows and runs PrepareTablesForEOB on each ERA, which walks the segments
' and bulk-copies one staging table into EOB_DATA. Report loading is deferred to tmrLoadReport:
' LoadReport reads the chosen report's layout XML and SQL, limits the SQL to the same checks, adds
' a reason-code glossary as a footer band and renders into docViewer. A single rptCurrent instance
' is reused across report switches and shared by printing, watermark toggles and PDF export, and
' its Tag holds the loaded report's UID.
Imports System.Data.SqlClient
Imports DevExpress.Utils
Imports DevExpress.XtraReports.UI

Public Class frmPrintEOB

    Private frmPassedIn As Form
    ''' <summary>
    ''' Report UID requested by the caller; -1 means none, so Load selects the first listed report
    ''' and does not start the timer itself.
    ''' </summary>
    Private iReportUID As Integer = -1
    Private sSQLWhere As String
    ''' <summary>
    ''' Kept parallel to cboReport.Items: the UID at index n belongs to the report name at index n,
    ''' so lookups in both directions go through the same position.
    ''' </summary>
    Private lstReportUIDs As List(Of Integer)
    ''' <summary>
    ''' Created once and reused for every report chosen; each LoadReport replaces its layout, data
    ''' source and Tag, and the print, export and watermark handlers act on whatever it holds at the
    ''' time.
    ''' </summary>
    Private rptCurrent As DevExpress.XtraReports.UI.XtraReport = New DevExpress.XtraReports.UI.XtraReport
    Private blnCkShowForm As Boolean = False
    Private blnLoading As Boolean = False
    Private tblERAs As DataTable
    ''' <summary>
    ''' Cache for AddRemarkCode; each filled entry holds a code, a Chr(30) separator and its
    ''' description. It is reset to one empty slot at the start of every ERA, so entries start at
    ''' index 1.
    ''' </summary>
    Private astRemCodes(0) As String
    ''' <summary>
    ''' Staging table with the EOB_DATA columns; PrepareTablesForEOB rebuilds it for each ERA,
    ''' SaveOff adds rows to it, and it is bulk-copied to EOB_DATA at the end of that ERA.
    ''' </summary>
    Private tblERAData As DataTable
    ''' <summary>
    ''' Comma-separated check numbers from the constructor; drives the ERA import on load and the
    ''' check filter of every report and glossary query.
    ''' </summary>
    Private sCheckNumbersPassedIn As String = ""


    ''' <summary>
    ''' sCheckNumbers is a comma-separated list whose items may be wrapped in single quotes;
    ''' iReportUIDToRun is a REPORT_HEADER UID to select and load as soon as the form is up.
    ''' </summary>
    Sub New(sCheckNumbers As String, Optional iReportUIDToRun As Integer = -1, Optional frmCalling As Form = Nothing)
        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        iReportUID = iReportUIDToRun
        frmPassedIn = frmCalling
        sCheckNumbersPassedIn = sCheckNumbers
    End Sub
    ''' <summary>
    ''' The report list must be filled before any report is selected, because selection works
    ''' through positions in lstReportUIDs. Setting barcboReport.EditValue can also raise
    ''' barcboReport_EditValueChanged, which enables the same timer used below.
    ''' </summary>
    Private Sub frmPrintEOB_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Dim sSQL As String

        blnLoading = True

        lstReportUIDs = New List(Of Integer)

        ' Only reports marked for EOBs are offered, sorted by name; UID and name are added in the
        ' same row order so the two lists stay aligned.
        sSQL = "SELECT UID, NAME FROM REPORT_HEADER WHERE Availability='EOBs' ORDER BY NAME"

        Using cmd As New SqlCommand(sSQL, cnLocal)
            Try
                Using rsLocal As SqlDataReader = cmd.ExecuteReader
                    While rsLocal.Read
                        lstReportUIDs.Add(rsLocal.Item(0))
                        cboReport.Items.Add(rsLocal.Item(1).ToString)
                    End While
                End Using
            Catch ex As Exception
                ' A failed read leaves the lists partly filled or empty; LoadReport then exits
                ' early when no UID was read.
                MsgBox(ex.Message)
            End Try
        End Using


        ' Maps the requested UID to its combo item through the parallel list: with UIDs 7, 3 and
        ' 12 read in name order, UID 12 sits at index 2 and selects the third name.
        If iReportUID > -1 Then
            barcboReport.EditValue = cboReport.Items(lstReportUIDs.IndexOf(iReportUID))
        Else
            SelectReport()
        End If

        ' The form watermark starts hidden; the handler makes no change until a report is loaded
        ' and rptCurrent.Tag holds its UID.
        barCkWithForm.EditValue = blnCkShowForm

        '*If this report is run during the ERA import process, then we need to load the report right away.
        If sCheckNumbersPassedIn <> "" Then
            LoadERA(sCheckNumbersPassedIn)
        End If
        blnLoading = False
        ' Enabled only after the import above; timer ticks are handled by the message loop, so
        ' LoadReport runs after Load returns and reads the freshly bulk-copied EOB_DATA rows.
        If iReportUID > -1 Then
            tmrLoadReport.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Imports every ERA for the given checks into EOB_DATA. It reads the ERAS rows into tblERAs
    ''' and stops with a message when none match. It then deletes the checks' existing EOB_DATA rows
    ''' so a re-import does not stack a second copy, and parses each ERA text through
    ''' PrepareTablesForEOB, which inserts its own rows.
    ''' </summary>
    Private Sub LoadERA(sChecks As String)
        tblERAs = New DataTable("ERAS")
        Dim sSQL As String

        'Load the ERAs into a datatable so they can be recalled without another call to the database.
        Using cmd As New SqlCommand("", cnLocal)
            ' The check numbers go in as @CHECK parameters, so only placeholder names are pasted
            ' into the SQL text.
            sSQL = "SELECT * FROM ERAS WHERE CHECK_NUMBER IN (" & AddCheckNumberParameters(cmd, sChecks) & ")"
            cmd.CommandText = sSQL
            Try
                Using rsLocal As SqlDataReader = cmd.ExecuteReader
                    tblERAs.Load(rsLocal)
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Using

        ' Also reached when the read above failed, since tblERAs then has no rows; EOB_DATA is
        ' left untouched and the title is not changed.
        If tblERAs.Rows.Count = 0 Then
            MsgBox("The ERA(s) with check numbers " & sChecks & " was not found in your ERA archives so we cannot load it for you.", MsgBoxStyle.OkOnly, "Check Number Not Found")
            Exit Sub
        End If
        Me.Text = "EOB For Checks " & sChecks

        'Cleanup old ERAs 
        Using cmdClear As New SqlCommand("", cnLocal)
            ' Parameters belong to one command, so the same placeholders are added again to
            ' cmdClear before the delete runs.
            cmdClear.CommandText = "DELETE FROM EOB_DATA WHERE CHECKNUM IN (" & AddCheckNumberParameters(cmdClear, sChecks) & ")"
            Try
                cmdClear.ExecuteNonQuery()
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Using

        'Import EOB
        For i = 0 To tblERAs.Rows.Count - 1
            ' Each ERA is parsed and bulk-copied on its own; Convert.ToString turns a NULL
            ' ERA_TEXT into an empty string rather than throwing.
            PrepareTablesForEOB(Convert.ToString(tblERAs.Rows(i).Item("ERA_TEXT")))
        Next
    End Sub
    Private Function AddCheckNumberParameters(cmd As SqlCommand, sChecks As String) As String
        Dim lstNames As New List(Of String)
        Dim astChecks() As String = Split(sChecks, ",")
        For iCheck As Integer = 0 To UBound(astChecks)
            Dim sName As String = "@CHECK" & iCheck
            ' Spaces are trimmed before quotes, so " 'A1' " becomes A1; only leading and trailing
            ' quotes are removed.
            cmd.Parameters.AddWithValue(sName, astChecks(iCheck).Trim().Trim("'"c))
            lstNames.Add(sName)
        Next
        Return String.Join(", ", lstNames)
    End Function
    ''' <summary>
    ''' Picks the first name in the list, which is alphabetically first because of the ORDER BY in
    ''' Load; does nothing when the list is empty.
    ''' </summary>
    Private Sub SelectReport()
        If lstReportUIDs.Count > 0 Then
            barcboReport.EditValue = cboReport.Items(0)
        End If

    End Sub
    ''' <summary>
    ''' Builds and shows the report chosen in barcboReport. It reads the report's layout XML and SQL
    ''' from REPORT_HEADER, loads the layout into rptCurrent and runs the SQL limited to the
    ''' passed-in checks. It then builds the reason-code glossary, binds both tables through one
    ''' DataSet, adds the glossary footer and starts document creation in docViewer.
    ''' </summary>
    Private Sub LoadReport()
        Dim sSQL As String = ""
        Dim sLayout As String = ""
        Dim tblReportData As New DataTable("REPORT_DATA")
        If lstReportUIDs.Count = 0 Then
            Exit Sub
        End If
        Dim iIndex As Integer

        '*Find the report currently selected.
        iIndex = cboReport.Items.IndexOf(barcboReport.EditValue)
        Dim iReportUIDLocal As Integer = Me.lstReportUIDs(iIndex)

        'Go load the SQL statement and the XML layout from the database
        Using cmdReport As New SqlCommand("SELECT * FROM REPORT_HEADER WHERE UID=@UID", cnLocal)
            cmdReport.Parameters.AddWithValue("@UID", iReportUIDLocal)
            Try
                ' If several rows came back, the last row's values would be kept; when the read
                ' fails, both strings stay empty and only the Tag below changes.
                Using rsReport As SqlDataReader = cmdReport.ExecuteReader
                    While rsReport.Read
                        If Not IsDBNull(rsReport.Item(0)) Then
                            sLayout = rsReport.Item("LAYOUT_XML").ToString
                            sSQL = rsReport.Item("SQL").ToString
                        End If
                    End While
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Using

        '*save the current report id to the XtraReportBase.Tag so that I can find this later when navigating the report tabs
        rptCurrent.Tag = iReportUIDLocal
        If sLayout <> "" Then 'Load the layout first then do the datasource work later
            ' the program's data folder (C:\ProgramData\SELRABEX\Phoenix on Windows): Mono reads a "C:\" path as a folder below the working one
            Dim sLayoutFile As String = gloLocalDataFolder & "EOB_DATA.xml"
            If System.IO.File.Exists(sLayoutFile) Then
                System.IO.File.Delete(sLayoutFile)
            End If
            System.IO.File.WriteAllText(sLayoutFile, sLayout)
            DeserializationSettings.InvokeTrusted(Sub() Me.rptCurrent.LoadLayoutFromXml(sLayoutFile))
        End If

        ' With no SQL stored, no data is bound and docViewer keeps showing whatever document it
        ' had.
        If sSQL <> "" Then

            Using cmdData As New SqlCommand("", cnLocal)
                '*Only show the EOBs of the distinct checks that were passed in.
                sSQLWhere = " AND (EOB_DATA.CHECKNUM IN (" & AddCheckNumberParameters(cmdData, sCheckNumbersPassedIn) & ")) "

                ' InsertWhereClause merges the check filter into the stored report SQL; the
                ' filter's parameters were just added to cmdData, so the merged text must run on
                ' this same command.
                sSQL = InsertWhereClause(sSQL, sSQLWhere)

                cmdData.CommandText = sSQL
                Try
                    Using rsReportData As SqlDataReader = cmdData.ExecuteReader
                        ' If the query fails, tblReportData stays empty and the report still
                        ' renders, with no detail rows.
                        tblReportData.Load(rsReportData)
                    End Using
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            End Using

            '*set the datasource and datamember for the report
            '*datamember is detail table name in the report, which contains all the data needed for the detail band.

            rptCurrent.DataSource = tblReportData
            ' Glossary of every reason code used by these checks, read from ERA_REASON_CODES and
            ' given to both the DataSet and the footer band.
            Dim tblGlossary As DataTable = New DataTable("Glossary")

            Using cmdGlossary As New SqlCommand("", cnLocal)
                ' One set of parameters serves both IN lists of the UNION, since the placeholder
                ' text is reused rather than added twice.
                Dim sCheckParameters As String = AddCheckNumberParameters(cmdGlossary, sCheckNumbersPassedIn)
                Dim sSQLGlossary = "SELECT DISTINCT q.QCODE, q.Long_Description FROM [ERA_REASON_CODES] q "
                ' First half: CAS_CODE is saved as group and reason joined by a hyphen, such as
                ' CO-45, so QCODE values match in that form.
                sSQLGlossary &= "WHERE q.QCODE IN (SELECT CAS_CODE FROM [EOB_DATA] WHERE CHECKNUM IN (" & sCheckParameters & ")) "
                ' Second half matches codes inside CLM_REM, which holds space-separated remark
                ' codes. Padding both sides with spaces limits matches to whole tokens: CLM_REM "
                ' MA01 N130" becomes "  MA01 N130 ", which is LIKE '% N130 %' but not LIKE '% N13
                ' %'. UNION also drops rows found by both halves.
                sSQLGlossary &= "UNION SELECT DISTINCT q.QCODE, q.Long_Description FROM [ERA_REASON_CODES] q JOIN [EOB_DATA] e ON ' ' + e.CLM_REM + ' ' LIKE '% ' + q.QCODE + ' %' "
                sSQLGlossary &= "WHERE e.CHECKNUM IN (" & sCheckParameters & ") ORDER BY q.QCODE"

                cmdGlossary.CommandText = sSQLGlossary
                Try
                    Using rsGlossary As SqlDataReader = cmdGlossary.ExecuteReader
                        tblGlossary.Load(rsGlossary)
                    End Using
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            End Using

            ' The two tables keep their names REPORT_DATA and Glossary inside this DataSet, and
            ' DataMember below picks REPORT_DATA for the detail rows.
            Dim dsReport As New DataSet("REPORT_DATASET")
            dsReport.Tables.Add(tblReportData)
            dsReport.Tables.Add(tblGlossary)

            rptCurrent.DataSource = dsReport
            rptCurrent.DataMember = "REPORT_DATA"   '*I used a dataset, so need to capture that here.

            ' The footer is built from the glossary rows directly as fixed labels after the layout
            ' is loaded, so it replaces any footer content the layout brought.
            InjectGlossaryBand(tblGlossary)

            docViewer.DocumentSource = rptCurrent

            ' CreateDocument(True) builds pages in the background, so the viewer can show the
            ' first pages before the rest are ready.
            rptCurrent.CreateDocument(True)
        End If
    End Sub
    ''' <summary>
    ''' Writes the glossary into the report footer as two columns of labels: an 80-wide bold code at
    ''' x 0 and a 560-wide description at x 90, one row every 22 units below a 25-high header at y
    ''' 10. The band height follows the row count: three codes move yPos from 40 to 106, giving 116;
    ''' no codes give 50, with only the header.
    ''' </summary>
    Private Sub InjectGlossaryBand(tblGlossary As DataTable)
        ' Reuses the footer band from the loaded layout when it has one; otherwise a new footer
        ' band is added.
        Dim glossaryBand = TryCast(rptCurrent.Bands(BandKind.ReportFooter), ReportFooterBand)
        If glossaryBand Is Nothing Then
            glossaryBand = New ReportFooterBand()
            rptCurrent.Bands.Add(glossaryBand)
        End If

        ' All existing footer controls are removed, so a layout's own footer content is replaced
        ' and repeated loads do not stack a second glossary.
        glossaryBand.Controls.Clear()

        Dim headerLabel As New XRLabel()
        headerLabel.Text = "Code Definitions"
        headerLabel.Font = New Font("Arial", 10, FontStyle.Bold)
        headerLabel.LocationF = New PointFloat(0, 10)
        headerLabel.SizeF = New SizeF(650, 25)

        glossaryBand.Controls.Add(headerLabel)

        Dim yPos As Single = 40
        For Each row As DataRow In tblGlossary.Rows
            Dim codeLabel As New XRLabel()
            codeLabel.Text = row("QCODE").ToString()
            codeLabel.Font = New Font("Calibri", 10, FontStyle.Bold)
            codeLabel.LocationF = New PointFloat(0, yPos)
            codeLabel.SizeF = New SizeF(80, 20)
            glossaryBand.Controls.Add(codeLabel)

            Dim descLabel As New XRLabel()
            descLabel.Text = row("Long_Description").ToString()
            descLabel.Font = New Font("Calibri", 10, FontStyle.Regular)
            descLabel.LocationF = New PointFloat(90, yPos)
            descLabel.SizeF = New SizeF(560, 20)
            glossaryBand.Controls.Add(descLabel)

            yPos += 22
        Next
        glossaryBand.HeightF = yPos + 10
    End Sub
    ''' <summary>
    ''' Disabling first makes each enable produce one load; several selection changes before a tick
    ''' collapse into a single LoadReport.
    ''' </summary>
    Private Sub tmrLoadReport_Tick(sender As Object, e As EventArgs) Handles tmrLoadReport.Tick
        tmrLoadReport.Enabled = False
        LoadReport()
    End Sub
    ''' <summary>
    ''' Shows or hides the first watermark image of the loaded report: ImageTransparency 0 draws it
    ''' opaque and 255 makes it fully transparent. Nothing happens before a report is loaded,
    ''' because rptCurrent.Tag is Nothing until LoadReport sets it to the UID.
    ''' </summary>
    Private Sub barCkWithForm_EditValueChanged(sender As Object, e As EventArgs) Handles barCkWithForm.EditValueChanged
        If IsNumeric(rptCurrent.Tag) Then
            If barCkWithForm.EditValue = True Then
                If rptCurrent.Watermarks.Count > 0 Then
                    rptCurrent.Watermarks(0).ImageTransparency = 0
                End If
            Else
                If rptCurrent.Watermarks.Count > 0 Then
                    rptCurrent.Watermarks(0).ImageTransparency = 255
                End If
            End If
            ' Only the viewer is refreshed here; the pages are not regenerated, unlike in
            ' ckIncludeWatermark_CheckedChanged.
            docViewer.Refresh()
        End If


    End Sub
    ''' <summary>
    ''' Shows the print dialog for rptCurrent; cmdQuickPrint below prints without it.
    ''' </summary>
    Private Sub cmdPrintClaim_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdPrintClaim.ItemClick
        rptCurrent.PrintDialog()
    End Sub
    Private Sub cmdQuickPrint_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdQuickPrint.ItemClick
        rptCurrent.Print()
    End Sub
    Private Sub cmdLast_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdLast.ItemClick
        ' The navigation buttons only move the viewer's page selection; they never rebuild the
        ' document.
        docViewer.SelectLastPage()
    End Sub
    Private Sub cmdFirst_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdFirst.ItemClick
        docViewer.SelectFirstPage()
    End Sub
    Private Sub cmdPrev_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdPrev.ItemClick
        docViewer.SelectPrevPage()
    End Sub
    Private Sub cmdNext_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdNext.ItemClick
        docViewer.SelectNextPage()
    End Sub
    ''' <summary>
    ''' Only enables the timer; the load itself runs on the next tick, after the selection has
    ''' settled.
    ''' </summary>
    Private Sub barcboReport_EditValueChanged(sender As Object, e As EventArgs) Handles barcboReport.EditValueChanged
        tmrLoadReport.Enabled = True
    End Sub
    ''' <summary>
    ''' Same watermark switch as barCkWithForm, but the document is rebuilt when one is shown so the
    ''' pages reflect the change.
    ''' </summary>
    Private Sub ckIncludeWatermark_CheckedChanged(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles ckIncludeWatermark.CheckedChanged
        If IsNumeric(rptCurrent.Tag) Then 'allow for back and forth between reports and preserve the tag on the report.
            If ckIncludeWatermark.Checked = True Then

                If rptCurrent.Watermarks.Count > 0 Then
                    rptCurrent.Watermarks(0).ImageTransparency = 0
                End If
            Else
                If rptCurrent.Watermarks.Count > 0 Then
                    rptCurrent.Watermarks(0).ImageTransparency = 255
                End If
            End If

            ' Rebuilt only when the viewer already has a document.
            If docViewer.DocumentSource IsNot Nothing Then rptCurrent.CreateDocument(True)
            docViewer.Refresh()
        End If
    End Sub
    ''' <summary>
    ''' Exports rptCurrent to a timestamped PDF under the common application data folder and opens
    ''' it with the program associated with .pdf files.
    ''' </summary>
    Private Sub cmdExportToPDF_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdExportToPDF.ItemClick


        If rptCurrent.Tag > -1 Then

            Dim sTempDirectory As String
            Dim sTempFilePDFName As String

            ' The export folder is created when missing; CreateDirectory also creates any missing
            ' parent folders.
            sTempDirectory = System.Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData)
            If Not System.IO.Directory.Exists(EndingSlash(sTempDirectory) & "SELRABEX\PHX\") Then
                sTempDirectory = System.Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData)
                System.IO.Directory.CreateDirectory(EndingSlash(sTempDirectory) & "SELRABEX\PHX\")
            End If
            sTempDirectory = System.Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData)
            sTempDirectory = EndingSlash(sTempDirectory) & "SELRABEX\PHX\"


            ' The yyyyMMdd HHmmss stamp is to the second, so two exports within the same second
            ' share a name; the earlier file is then deleted and replaced.
            sTempFilePDFName = "Statements_" & System.DateTime.Now.ToString("yyyyMMdd HHmmss") & ".pdf"

            If System.IO.File.Exists(sTempDirectory & sTempFilePDFName) = True Then
                System.IO.File.Delete(sTempDirectory & sTempFilePDFName)
            End If

            rptCurrent.ExportToPdf(sTempDirectory & sTempFilePDFName)

            ' UseShellExecute opens the file with its associated program; disposing the Process
            ' object only releases the handle and leaves that program open.
            Using p As New Process()
                p.StartInfo.FileName = sTempDirectory & sTempFilePDFName
                p.StartInfo.UseShellExecute = True
                p.Start()

            End Using


        End If

    End Sub

    ''' <summary>
    ''' Parses one X12 835 ERA text into rows of tblERAData and bulk-copies them into EOB_DATA. A
    ''' single pass over the segments keeps the current check, payer, payee, claim and service
    ''' values in locals. A CLP, a second SVC or an SE sends control to SaveOff, which writes the
    ''' pending claim or service as a row plus one extra row per listed adjustment. SaveOff then
    ''' resets the service values and jumps back through sNextRecordType to finish the segment that
    ''' triggered it.
    ''' </summary>
    Public Sub PrepareTablesForEOB(strERAText As String)

        ' Flags for a claim or service that has been read but not yet written; SaveOff clears
        ' both, and the re-entry label sets the right one again.
        Dim blnClaimLoaded As Boolean
        Dim blnServiceLoaded As Boolean

        ' Claim-level totals, reset at each CLP and accumulated from the CAS and AMT segments that
        ' follow it.
        Dim dblClaimEOBCHKAMT As Double
        Dim dblClaimAdjustment As Double
        Dim dblClaimInterest As Double
        Dim dblClaimBilled As Double
        Dim dblClaimAllow As Double
        Dim dblClaimDED As Double
        Dim dblClaimCoin As Double
        Dim dblClaimPtPaid As Double
        Dim dblClaimWO As Double
        Dim dblClaimPYMT As Double
        Dim dblClaimPTR As Double
        ' Service-line values written with each row; SaveOff zeroes most of them and each SVC
        ' reloads them.
        Dim dblBilled As Double
        Dim dblAllowed As Double
        Dim dblDeduct As Double
        Dim dblCoins As Double
        Dim dblPtPaid As Double
        Dim dblWO As Double
        Dim nUnits As Double
        Dim dblPaid As Double

        Dim aRecord As String
        Dim strSubRecord As String
        Dim strSegmentTerminator As String
        Dim arEndTags() As String
        Dim strProcessDate As String
        Dim i As Long
        Dim lngRow As Long
        Dim arClaimTypes() As String
        Dim sRemarkLine() As String
        Dim sNextRecordType As String
        ' Pending adjustments for the current row, each as code, Chr(30), remark text, Chr(30),
        ' amount; SaveOff turns them into CAS columns and clears the list.
        Dim lstCas As List(Of String)
        Dim adRemark As String = ""

        ' Empties the remark-code cache so each ERA starts with a single empty slot.
        ReDim astRemCodes(0)

        ' A DateTime set to Nothing is DateTime.MinValue, which the DTM*405 branch tests to see
        ' whether BPR supplied a date.
        Dim dtmProcessDate As DateTime = Nothing
        Dim dtmCheckDate As DateTime = Nothing

        Dim strCode As String = ""
        Dim strDetailAdj As String = ""
        Dim strPayerAdd As String = ""
        Dim strPayerCity As String = ""
        Dim strPayerState As String = ""
        Dim strPayerZip As String = ""
        Dim strPayerPhone As String = ""
        Dim strPayerContact As String = ""
        Dim strPracAdd As String = ""
        Dim strPracCity As String = ""
        Dim strPracState As String = ""
        Dim strPracZip As String = ""
        Dim strPayer As String = ""
        Dim strPracID As String = ""
        Dim strPracIDType As String = ""
        Dim strPrac As String = ""
        Dim strPrvInsId As String = ""
        Dim strCheckNumber As String = ""
        Dim strPatient As String = ""
        Dim strSubscriber As String = ""
        Dim strSubscriberID As String = ""
        Dim strPatientChartNumber As String = ""
        Dim strClaimAdjCode As String = ""
        Dim strEOBcodes As String = ""
        Dim strHicNumber As String = ""
        Dim strICN As String = ""
        Dim strInsType As String = ""
        Dim strPHYSICIAN As String = ""
        Dim strPOS As String = ""
        Dim strCpt As String = ""
        Dim strXOver As String = ""
        Dim strPLB As String = ""

        ' Sentinels: 1/1/1900 means no service date yet and lets an SVC take the date from a
        ' nearby DTM, while 1/1/1700 marks a DTM that was present but too short and blocks that
        ' fallback. With day and month both 1, the CDate text gives the same date in either
        ' day-month order.
        Dim dteDOS As Date = CDate("1/1/1900")

        lstCas = New List(Of String)

        dsReport = New DataSet

        'Load the EOB_DATA layout into an empty table that collects the rows for the bulk insert.
        tblERAData = New DataTable("ERA_DATA")

        ' Only the column layout of EOB_DATA is wanted here, so NewRow and the bulk copy use the
        ' table's own columns in its own order.
        Using cmd As New SqlCommand("SELECT * FROM EOB_DATA WHERE CHECKNUM='-1XXZZ'", cnLocal)

            Try
                Using rs As SqlDataReader = cmd.ExecuteReader
                    tblERAData.Load(rs)
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Using

        ' Existing line breaks are removed first. This keeps the ISA offsets counted from the
        ' start of the text and keeps stray breaks from turning into extra segments after the
        ' split below. Where a line break is the segment terminator, each one becomes LF instead.
        strERAText = RemoveX12LineBreaks(strERAText)

        ' The ISA segment is fixed-width, so its delimiters sit at fixed character positions: 104
        ' holds the element separator, 105 the component separator and 106 the segment terminator.
        ' Here aRecord takes the segment terminator and strSegmentTerminator takes the element
        ' separator that every segment is split on; for an ISA ending in "*:~" that gives "~", ":"
        ' and "*".
        aRecord = Mid(strERAText, 106, 1)
        strSubRecord = Mid(strERAText, 105, 1)
        strSegmentTerminator = Mid(strERAText, 104, 1)

        ' Turning each segment terminator into a line break gives one line per segment for the
        ' split below.
        strERAText = Replace(strERAText, aRecord, vbNewLine)

        ' arEndTags then holds one segment per element, such as "CLP*A100*1*150*90"; the CAS
        ' branch also edits it in place.
        arEndTags = Split(strERAText, vbCrLf)

        ' i starts one below the first index because the loop increments before reading, which
        ' also lets the GoTo return to SegmentSaved carry on with the next segment.
        i = LBound(arEndTags) - 1

        Do While i < UBound(arEndTags)
            i = i + 1

            ' Segments of six characters or fewer, such as "LX*1", are skipped; this also
            ' guarantees that every Substring(0, n) test below, with n at most 7, has enough
            ' characters.
            If arEndTags(i).Length > 6 Then

                ' BPR: element 2 is the check amount written to every row as CHK_AMT, and element
                ' 16, when present and at least 8 characters long, becomes DATE_EOB.
                If arEndTags(i).Substring(0, 3) = "BPR" Then
                    arClaimTypes = Split(arEndTags(i), strSegmentTerminator)

                    If UBound(arClaimTypes) > 1 Then
                        dblClaimEOBCHKAMT = arClaimTypes(2)
                    Else
                        dblClaimEOBCHKAMT = 0
                    End If

                    If UBound(arClaimTypes) > 15 Then
                        strProcessDate = arClaimTypes(16)

                        If strProcessDate.Length > 7 Then
                            ' A CCYYMMDD date is parsed in that exact form, whatever the current
                            ' culture. Fewer than 8 characters leaves the date unchanged.
                            dtmProcessDate = Date.ParseExact(strProcessDate.Substring(0, 8), "yyyyMMdd", Globalization.CultureInfo.InvariantCulture)
                        End If

                    End If
                ElseIf arEndTags(i).Substring(0, 3) = "TRN" Then

                    ' TRN: element 2 is the check or trace number stored as CHECKNUM; a new TRN
                    ' starts a new check, so the PLB text of the previous check is cleared.
                    arClaimTypes = Split(arEndTags(i), strSegmentTerminator)

                    If UBound(arClaimTypes) > 1 Then
                        strCheckNumber = arClaimTypes(2)
                    Else
                        strCheckNumber = ""
                    End If

                    strPLB = ""
                ElseIf arEndTags(i).Substring(0, 7) = "DTM" & strSegmentTerminator & "405" Then

                    ' DTM*405 fills DATE_PROC; a value under 8 characters becomes 1/1/1700. When
                    ' BPR gave no date, DATE_EOB takes this date too.
                    arClaimTypes = Split(arEndTags(i), strSegmentTerminator)

                    If UBound(arClaimTypes) > 1 Then
                        strProcessDate = arClaimTypes(2)
                    Else
                        strProcessDate = ""
                    End If

                    If strProcessDate.Length > 7 Then
                        dtmCheckDate = Date.ParseExact(strProcessDate.Substring(0, 8), "yyyyMMdd", Globalization.CultureInfo.InvariantCulture)
                    Else
                        dtmCheckDate = CDate("1/1/1700")
                    End If

                    If dtmProcessDate = Nothing Then
                        dtmProcessDate = dtmCheckDate
                    End If
                ElseIf arEndTags(i).Substring(0, 5) = "N1" & strSegmentTerminator & "PR" Then
                    ' N1*PR names the payer; the next two segments are read by position as the
                    ' street line and the city, state and ZIP line, without checking their ids.
                    arClaimTypes = Split(arEndTags(i), strSegmentTerminator)

                    If UBound(arClaimTypes) > 1 Then
                        strPayer = arClaimTypes(2)
                    Else
                        strPayer = ""
                    End If

                    arClaimTypes = Split(arEndTags(i + 1), strSegmentTerminator)

                    If UBound(arClaimTypes) > 0 Then
                        strPayerAdd = arClaimTypes(1)
                    Else
                        strPayerAdd = ""
                    End If

                    arClaimTypes = Split(arEndTags(i + 2), strSegmentTerminator)

                    If UBound(arClaimTypes) > 0 Then
                        strPayerCity = arClaimTypes(1)
                    Else
                        strPayerCity = ""
                    End If

                    If UBound(arClaimTypes) > 1 Then
                        strPayerState = arClaimTypes(2)
                    Else
                        strPayerState = ""
                    End If

                    If UBound(arClaimTypes) > 2 Then
                        strPayerZip = arClaimTypes(3)
                    Else
                        strPayerZip = ""
                    End If

                ElseIf arEndTags(i).Substring(0, 6) = "PER" & strSegmentTerminator & "CX" Then
                    ' PER*CX: element 2 is the contact name and element 4 the number that fills
                    ' PYR_PHONE.
                    arClaimTypes = Split(arEndTags(i), strSegmentTerminator)

                    If UBound(arClaimTypes) > 1 Then
                        strPayerContact = arClaimTypes(2)
                    Else
                        strPayerContact = ""
                    End If

                    If UBound(arClaimTypes) > 3 Then
                        strPayerPhone = arClaimTypes(4)
                    Else
                        strPayerPhone = ""
                    End If
                ElseIf arEndTags(i).Substring(0, 5) = "N1" & strSegmentTerminator & "PE" Then
                    ' N1*PE names the payee. Element 3 decides the label of the id in element 4
                    ' (XX gives NPI #, anything else Tax ID), and the next two segments are read
                    ' by position as address lines.
                    arClaimTypes = Split(arEndTags(i), strSegmentTerminator)

                    If UBound(arClaimTypes) > 1 Then
                        strPrac = arClaimTypes(2)
                    Else
                        strPrac = ""
                    End If

                    If UBound(arClaimTypes) > 2 Then
                        If arClaimTypes(3) = "XX" Then
                            strPracIDType = "NPI #"
                        Else
                            strPracIDType = "Tax ID"
                        End If
                    Else
                        strPracIDType = ""
                    End If

                    If UBound(arClaimTypes) > 3 Then
                        strPracID = arClaimTypes(4)
                    Else
                        strPracID = ""
                    End If

                    arClaimTypes = Split(arEndTags(i + 1), strSegmentTerminator)

                    If UBound(arClaimTypes) > 0 Then
                        strPracAdd = arClaimTypes(1)
                    Else
                        strPracAdd = ""
                    End If

                    arClaimTypes = Split(arEndTags(i + 2), strSegmentTerminator)

                    If UBound(arClaimTypes) > 0 Then
                        strPracCity = arClaimTypes(1)
                    Else
                        strPracCity = ""
                    End If

                    If UBound(arClaimTypes) > 1 Then
                        strPracState = arClaimTypes(2)
                    Else
                        strPracState = ""
                    End If

                    If UBound(arClaimTypes) > 2 Then
                        strPracZip = arClaimTypes(3)
                    Else
                        strPracZip = ""
                    End If

                    ' A REF directly after those address lines fills PRVINSID, which also stands
                    ' in for RENDPRVID when no NM1*82 provider is set.
                    If arEndTags(i + 3).Substring(0, 3) = "REF" Then
                        arClaimTypes = Split(arEndTags(i + 3), strSegmentTerminator)

                        If UBound(arClaimTypes) > 1 Then
                            strPrvInsId = arClaimTypes(2)
                        Else
                            strPrvInsId = ""
                        End If
                    Else
                        strPrvInsId = ""
                    End If

                ElseIf arEndTags(i).Substring(0, 3) = "CLP" Then
                    'Save off the previous claim before loading the new one.
                    If blnClaimLoaded Then
                        ' SaveOff writes the pending claim first and then jumps back to LoadClaim
                        ' with i unchanged, so this same CLP is read after the save.
                        sNextRecordType = "CLP"
                        GoTo SaveOff
                    End If

                    If blnServiceLoaded Then
                        sNextRecordType = "CLP"
                        GoTo SaveOff
                    End If

' Re-entry point from SaveOff. Claim totals and codes are cleared here, but patient name, HIC
' number, subscriber ID and rendering provider are not; each keeps its value until the next NM1 of
' its kind sets it.
LoadClaim:
                    blnClaimLoaded = True
                    blnServiceLoaded = False

                    strXOver = ""
                    strSubscriber = ""
                    strClaimAdjCode = ""
                    strEOBcodes = ""

                    nUnits = 0
                    dblClaimAdjustment = 0
                    dblClaimInterest = 0
                    dblClaimAllow = 0
                    dblClaimDED = 0
                    dblClaimCoin = 0
                    dblClaimPtPaid = 0
                    dblClaimWO = 0
                    dblClaimPTR = 0

                    arClaimTypes = Split(arEndTags(i), strSegmentTerminator)

                    ' CLP elements: 1 is the claim id saved as PAT_CHART, 3 the charge, 4 the
                    ' payment, 5 the patient responsibility, 6 the filing indicator saved as
                    ' INS_TYPE and 7 the payer's control number saved as PAT_ICN. Billed and paid
                    ' are copied to the line amounts too, so a claim without SVC lines is saved
                    ' with its claim amounts on the row.
                    If UBound(arClaimTypes) > 3 Then
                        strPatientChartNumber = arClaimTypes(1)
                        dblClaimBilled = arClaimTypes(3)

                        dblClaimPYMT = arClaimTypes(4)

                        If arClaimTypes(3) <> "" Then
                            dblBilled = CDbl(arClaimTypes(3))
                        End If

                        If arClaimTypes(4) <> "" Then
                            dblPaid = CDbl(arClaimTypes(4))
                        End If
                    Else
                        strPatientChartNumber = ""
                        dblClaimBilled = 0
                        dblClaimPYMT = 0

                        dblBilled = 0
                        dblPaid = 0

                    End If

                    ' An empty or missing patient responsibility stays 0, and SaveOff then uses
                    ' deductible plus coinsurance instead.
                    If UBound(arClaimTypes) > 4 Then

                        If arClaimTypes(5) <> "" Then
                            dblClaimPTR = CDbl(arClaimTypes(5))
                        Else
                            dblClaimPTR = 0
                        End If

                    Else
                        dblClaimPTR = 0
                    End If

                    If UBound(arClaimTypes) > 5 Then
                        strInsType = arClaimTypes(6)
                    Else
                        strInsType = ""
                    End If

                    If UBound(arClaimTypes) > 6 Then
                        strICN = arClaimTypes(7)

                    Else
                        strICN = ""
                    End If

                    ' A CAS right after the CLP sets the claim adjustment code and its amount,
                    ' such as CO-45 and 20 from CAS*CO*45*20. Only the first reason of that
                    ' segment is read here; the loop reaches the same segment next, and the CAS
                    ' branch below also handles it.
                    If (arEndTags(i + 1)).Substring(0, 3) = "CAS" Then
                        arClaimTypes = Split(arEndTags(i + 1), strSegmentTerminator)

                        If UBound(arClaimTypes) > 1 Then
                            strClaimAdjCode = arClaimTypes(1) & "-" & arClaimTypes(2)
                            strCode = strClaimAdjCode
                        Else
                            strClaimAdjCode = ""
                        End If

                        If UBound(arClaimTypes) > 2 Then
                            dblClaimAdjustment = CDbl(arClaimTypes(3))
                        Else
                            dblClaimAdjustment = 0
                        End If

                    End If

                ElseIf arEndTags(i).Substring(0, 3) = "MOA" Or arEndTags(i).Substring(0, 3) = "MIA" Then
                    ' MOA and MIA: elements 3 to 5, where present, are appended to CLM_REM, each
                    ' with a leading space. MOA***MA01*N130 gives " MA01 N130", the form the
                    ' glossary query matches token by token.
                    arClaimTypes = Split(arEndTags(i), strSegmentTerminator)

                    If UBound(arClaimTypes) > 2 Then
                        strCode = arClaimTypes(3)
                        strEOBcodes = strEOBcodes & " " & strCode
                    End If

                    If UBound(arClaimTypes) > 3 Then
                        strCode = arClaimTypes(4)
                        strEOBcodes = strEOBcodes & " " & strCode
                    End If

                    If UBound(arClaimTypes) > 4 Then
                        strCode = arClaimTypes(5)
                        strEOBcodes = strEOBcodes & " " & strCode
                    End If
                ElseIf arEndTags(i).Substring(0, 7) = "DTM" & strSegmentTerminator & "232" Then
                    ' DTM*232 sets the claim's service date; a short or missing value becomes
                    ' 1/1/1700, which stops an SVC from replacing it with a line date.
                    arClaimTypes = Split(arEndTags(i), strSegmentTerminator)
                    If UBound(arClaimTypes) > 1 Then
                        strProcessDate = arClaimTypes(2)

                        If strProcessDate.Length > 7 Then
                            dteDOS = Date.ParseExact(strProcessDate.Substring(0, 8), "yyyyMMdd", Globalization.CultureInfo.InvariantCulture)
                        Else
                            dteDOS = CDate("1/1/1700")
                        End If
                    Else
                        dteDOS = CDate("1/1/1700")
                    End If
                ElseIf arEndTags(i).Substring(0, 6) = "NM1" & strSegmentTerminator & "QC" Then
                    ' NM1*QC: elements 3 and 4 form "last, first" for PAT_NAME, and element 9
                    ' fills PAT_HIC.
                    arClaimTypes = Split(arEndTags(i), strSegmentTerminator)

                    If UBound(arClaimTypes) > 3 Then
                        strPatient = arClaimTypes(3) & ", " & arClaimTypes(4)
                    Else
                        strPatient = ""
                    End If

                    If UBound(arClaimTypes) > 8 Then
                        strHicNumber = arClaimTypes(9)
                    Else
                        strHicNumber = ""
                    End If

                ElseIf arEndTags(i).Substring(0, 6) = "NM1" & strSegmentTerminator & "IL" Then
                    ' NM1*IL: the subscriber name is built the same way, and element 9 fills
                    ' SBR_ID.
                    arClaimTypes = Split(arEndTags(i), strSegmentTerminator)

                    If UBound(arClaimTypes) > 3 Then
                        strSubscriber = arClaimTypes(3) & ", " & arClaimTypes(4)
                    Else
                        strSubscriber = ""
                    End If

                    If UBound(arClaimTypes) > 8 Then
                        strSubscriberID = arClaimTypes(9)
                    Else
                        strSubscriberID = ""
                    End If

                ElseIf arEndTags(i).Substring(0, 6) = "NM1" & strSegmentTerminator & "82" Then
                    ' NM1*82: element 9 is the rendering provider id for RENDPRVID; the crossover
                    ' name is cleared at the same time.
                    arClaimTypes = Split(arEndTags(i), strSegmentTerminator)

                    If UBound(arClaimTypes) > 8 Then
                        strPHYSICIAN = arClaimTypes(9)
                    Else
                        strPHYSICIAN = ""
                    End If

                    strXOver = ""
                ElseIf arEndTags(i).Substring(0, 6) = "NM1" & strSegmentTerminator & "TT" Then

                    ' NM1*TT: element 3 is the crossover carrier name written to XOVER.
                    arClaimTypes = Split(arEndTags(i), strSegmentTerminator)

                    If UBound(arClaimTypes) > 2 Then
                        strXOver = arClaimTypes(3)
                    End If

                ElseIf arEndTags(i).Substring(0, 3) = "SVC" Then
                    ' The first SVC after a CLP joins the claim's pending row. Each later SVC
                    ' first saves the previous line through SaveOff and then returns to
                    ' LoadService for this segment, so every row holds claim values plus at most
                    ' one service line.
                    If blnServiceLoaded Then
                        sNextRecordType = "SVC"
                        GoTo SaveOff
                    End If
LoadService:
                    blnServiceLoaded = True

                    arClaimTypes = Split(arEndTags(i), strSegmentTerminator)

                    If UBound(arClaimTypes) > 2 Then
                        ' Element 1 is a composite of qualifier and code; dropping the first three
                        ' characters turns HC:99213 into 99213, and HC:99213:25 into 99213:25 with
                        ' the modifier kept.
                        strCpt = arClaimTypes(1).Substring(3)
                    End If

                    ' Element 5 is the unit count, element 2 the line charge and element 3 the
                    ' line payment. A present but empty element gives 0, while a missing one
                    ' leaves the value from the CLP or the last save.
                    If UBound(arClaimTypes) > 4 Then
                        If arClaimTypes(5) = "" Then
                            nUnits = 0
                        Else
                            nUnits = CDbl(arClaimTypes(5))
                        End If
                    End If

                    If UBound(arClaimTypes) > 1 Then
                        If arClaimTypes(2) = "" Then
                            dblBilled = 0
                        Else
                            dblBilled = CDbl(arClaimTypes(2))
                        End If
                    End If

                    If UBound(arClaimTypes) > 2 Then
                        If arClaimTypes(3) <> "" Then
                            dblPaid = CDbl(arClaimTypes(3))
                        Else
                            dblPaid = 0
                        End If
                    End If

                    ' Line-level adjustment amounts start at zero for each service; the CAS
                    ' segments that follow set them.
                    dblWO = 0
                    dblCoins = 0
                    dblDeduct = 0
                    dblPtPaid = 0

                    ' The service date comes from the DTM after the SVC, or else the one before
                    ' it, but only while dteDOS is still 1/1/1900, so a claim DTM*232 date read
                    ' earlier wins.
                    If arEndTags(i + 1).Substring(0, 3) = "DTM" Then
                        arClaimTypes = Split(arEndTags(i + 1), strSegmentTerminator)
                        If UBound(arClaimTypes) > 1 Then
                            strProcessDate = arClaimTypes(2)

                            If strProcessDate.Length > 7 And dteDOS = CDate("1/1/1900") Then
                                dteDOS = Date.ParseExact(strProcessDate.Substring(0, 8), "yyyyMMdd", Globalization.CultureInfo.InvariantCulture)
                            End If
                        End If
                    ElseIf arEndTags(i - 1).Substring(0, 3) = "DTM" Then
                        arClaimTypes = Split(arEndTags(i - 1), strSegmentTerminator)

                        strProcessDate = arClaimTypes(2)

                        If strProcessDate.Length > 7 And dteDOS = CDate("1/1/1900") Then
                            dteDOS = Date.ParseExact(strProcessDate.Substring(0, 8), "yyyyMMdd", Globalization.CultureInfo.InvariantCulture)
                        End If
                    End If
                    ' Line remark codes from LQ segments are collected per service.
                    strDetailAdj = ""

                ElseIf arEndTags(i).Substring(0, 3) = "CAS" Then
                    ' CAS: one group code followed by reason, amount and quantity triples. Each
                    ' pass handles the triple in elements 2 and 3, then cuts it out of the segment
                    ' text and splits again, so the next triple moves into place.
                    ' CAS*CO*45*20.00**253*5.00 becomes CAS*CO*253*5.00 after the first pass and
                    ' CAS*CO after the second, which ends the loop.
                    arClaimTypes = Split(arEndTags(i), strSegmentTerminator)

                    While UBound(arClaimTypes) > 2
                        strCode = arClaimTypes(1) & "-" & arClaimTypes(2)

                        ' CO and OA: reason 1 counts as deductible, reason 2 as coinsurance, and
                        ' any other reason as a write-off that is also listed for its own CAS row;
                        ' amounts that are not numeric are skipped.
                        If arClaimTypes(1) = "CO" Or arClaimTypes(1) = "OA" Then
                            If IsNumeric(arClaimTypes(3)) Then
                                If arClaimTypes(2) = "1" Then
                                    dblDeduct = CDbl(arClaimTypes(3))
                                    dblClaimDED = dblClaimDED + dblDeduct
                                ElseIf arClaimTypes(2) = "2" Then
                                    dblCoins = CDbl(arClaimTypes(3))
                                    dblClaimCoin = dblClaimCoin + dblCoins
                                Else
                                    ' dblWO keeps only the last write-off of the line, while
                                    ' dblClaimWO sums every one for the claim.
                                    dblWO = CDbl(arClaimTypes(3))
                                    dblClaimWO = dblClaimWO + dblWO
                                    lstCas.Add(strCode & Chr(30) & adRemark & Chr(30) & arClaimTypes(3))
                                End If
                            End If
                        ElseIf arClaimTypes(1) = "PR" Or arClaimTypes(1) = "CR" Then
                            ' PR and CR: reasons 1 and 2 count as deductible and coinsurance, 100
                            ' as patient paid, and any other reason is listed without being added
                            ' to any total.
                            If arClaimTypes(2) = "1" Then
                                dblDeduct = CDbl(arClaimTypes(3))
                                dblClaimDED = dblClaimDED + dblDeduct
                            ElseIf arClaimTypes(2) = "2" Then
                                dblCoins = CDbl(arClaimTypes(3))
                                dblClaimCoin = dblClaimCoin + dblCoins
                            ElseIf arClaimTypes(2) = "100" Then
                                dblPtPaid = CDbl(arClaimTypes(3))
                                dblClaimPtPaid = dblClaimPtPaid + CDbl(arClaimTypes(3))
                            Else
                                lstCas.Add(strCode & Chr(30) & adRemark & Chr(30) & arClaimTypes(3))
                            End If
                        Else
                            ' Any other group, such as PI, is only listed for a CAS row.
                            lstCas.Add(strCode & Chr(30) & adRemark & Chr(30) & arClaimTypes(3))
                        End If

                        ' With a quantity element present, the cut includes it, plus its trailing
                        ' separator when more triples follow; for a last triple without quantity,
                        ' only the separator, reason and amount are cut.
                        If UBound(arClaimTypes) > 3 Then
                            If arEndTags(i).Contains(arClaimTypes(2) & strSegmentTerminator & arClaimTypes(3) & strSegmentTerminator & arClaimTypes(4) & strSegmentTerminator) Then
                                arEndTags(i) = arEndTags(i).Replace(arClaimTypes(2) & strSegmentTerminator & arClaimTypes(3) & strSegmentTerminator & arClaimTypes(4) & strSegmentTerminator, "")
                            Else
                                arEndTags(i) = arEndTags(i).Replace(arClaimTypes(2) & strSegmentTerminator & arClaimTypes(3) & strSegmentTerminator & arClaimTypes(4), "")
                            End If
                        Else
                            arEndTags(i) = arEndTags(i).Replace(strSegmentTerminator & arClaimTypes(2) & strSegmentTerminator & arClaimTypes(3), "")
                        End If
                        arClaimTypes = Split(arEndTags(i), strSegmentTerminator)
                    End While

                ElseIf arEndTags(i).Substring(0, 6) = "AMT" & strSegmentTerminator & "B6" Then

                    ' AMT*B6 is the line's allowed amount; it also adds into the claim's allowed
                    ' total.
                    arClaimTypes = Split(arEndTags(i), strSegmentTerminator)

                    If UBound(arClaimTypes) > 1 Then
                        dblAllowed = CDbl(arClaimTypes(2))
                        dblClaimAllow = dblClaimAllow + dblAllowed
                    End If

                ElseIf arEndTags(i).Substring(0, 6) = "AMT" & strSegmentTerminator & "I" & strSegmentTerminator Then

                    arClaimTypes = Split(arEndTags(i), strSegmentTerminator)

                    If UBound(arClaimTypes) > 1 Then
                        dblClaimInterest = CDbl(arClaimTypes(2))
                    End If

                ElseIf arEndTags(i).Substring(0, 6) = "AMT" & strSegmentTerminator & "KH" Then

                    ' AMT*KH replaces any claim adjustment amount set from the CAS after the CLP.
                    arClaimTypes = Split(arEndTags(i), strSegmentTerminator)

                    If UBound(arClaimTypes) > 1 Then
                        dblClaimAdjustment = CDbl(arClaimTypes(2))
                    End If

                ElseIf arEndTags(i).Substring(0, 6) = "REF" & strSegmentTerminator & "LU" Then
                    ' REF*LU fills POS for the current line; SaveOff clears it after each row.
                    arClaimTypes = Split(arEndTags(i), strSegmentTerminator)

                    If UBound(arClaimTypes) > 1 Then
                        strPOS = arClaimTypes(2)
                    Else
                        strPOS = ""
                    End If

                ElseIf arEndTags(i).Substring(0, 2) = "LQ" Then
                    ' LQ: element 2 is appended to DetailAdj with a leading space, so LQ*HE*N130
                    ' adds " N130".
                    arClaimTypes = Split(arEndTags(i), strSegmentTerminator)

                    If UBound(arClaimTypes) > 1 Then
                        strDetailAdj = strDetailAdj & " " & arClaimTypes(2)
                        strCode = arClaimTypes(2)
                    Else
                        strCode = ""
                    End If

                ElseIf arEndTags(i).Substring(0, 3) = "PLB" Then
                    ' PLB: element 1 is the provider id, element 3 the adjustment reason read by
                    ' its first two characters and element 4 the amount, so PLB*P1**WO:X1*25.00
                    ' gives "PROVIDER ADJUSTMENT WO Overpayment Recovery $25.00 FCN: P1". An
                    ' unknown reason leaves two spaces before the dollar sign.
                    arClaimTypes = Split(arEndTags(i), strSegmentTerminator)

                    If UBound(arClaimTypes) > 3 Then
                        strPLB = "PROVIDER ADJUSTMENT " & PLBDefined(arClaimTypes(3)) & " $" & arClaimTypes(4) & " FCN: " & arClaimTypes(1)
                    End If

' Every row collected so far for the current check gets strPLB with the same "*" prefix and
' 80-character cut that SaveOff applies to rows it writes later.
UpdatePLB:          'Stamp the PLB info on every row of the current check collected so far.
                    ' The check number is cut to 30 characters, as SaveOff cuts CHECKNUM, so
                    ' longer numbers still match the stored rows.
                    For lngRow = 0 To tblERAData.Rows.Count - 1
                        If tblERAData.Rows(lngRow).Item("CHECKNUM").ToString = If(strCheckNumber.Length > 30, strCheckNumber.Substring(0, 30), strCheckNumber) Then
                            If strPLB.Length > 80 Then
                                tblERAData.Rows(lngRow).Item("PLB") = strPLB.Substring(0, 80)
                            ElseIf strPLB <> "" Then
                                tblERAData.Rows(lngRow).Item("PLB") = "*" & strPLB
                            Else
                                tblERAData.Rows(lngRow).Item("PLB") = ""
                            End If
                        End If
                    Next

                ElseIf arEndTags(i).Substring(0, 2) = "SE" Then
                    ' SE ends the transaction: the pending claim or service is saved, and control
                    ' returns to SegmentSaved, which ends this If so the loop moves on.
                    sNextRecordType = "SE"
                    GoTo SaveOff
SegmentSaved:
                End If
            End If
        Loop

        ' With no column mappings, SqlBulkCopy matches columns by position; tblERAData took its
        ' columns from SELECT * on EOB_DATA, so the order lines up.
        Using bc As New SqlBulkCopy(cnLocal)
            'Destination table name
            bc.DestinationTableName = "EOB_DATA"
            bc.BatchSize = 10000   'try to commit every 10,000 records
            Try
                'Load data into database.
                bc.WriteToServer(tblERAData)
            Catch ex As Exception
                ' A failed bulk insert is written to the console and shown to the user, and
                ' none of this ERA's rows are stored.
                Console.WriteLine(ex.Message)
                MsgBox(ex.Message)
            End Try
        End Using
        ' Ends the normal path; the SaveOff block below is reached only by GoTo.
        Exit Sub

' Writes the pending claim or service as one row. Text values are cut to fixed lengths (PAYER 35,
' CHECKNUM 30, POS 4 characters), check-level values repeat on every row, and the first pending
' adjustment fills the CAS columns of this row.
SaveOff:
        'Save the current claim/service record in tblERAData
        Dim newDataRow As DataRow = tblERAData.NewRow()

        If strPayerAdd.Length > 35 Then
            newDataRow.Item("PYR_ADD") = strPayerAdd.Substring(0, 35)
        Else
            newDataRow.Item("PYR_ADD") = strPayerAdd
        End If

        If strPayerCity.Length > 20 Then
            newDataRow.Item("PYR_CITY") = strPayerCity.Substring(0, 20)
        Else
            newDataRow.Item("PYR_CITY") = strPayerCity
        End If

        If strPayerState.Length > 2 Then
            newDataRow.Item("PYR_STATE") = strPayerState.Substring(0, 2)
        Else
            newDataRow.Item("PYR_STATE") = strPayerState
        End If

        If strPayerZip.Length > 10 Then
            newDataRow.Item("PYR_ZIP") = strPayerZip.Substring(0, 10)
        Else
            newDataRow.Item("PYR_ZIP") = strPayerZip
        End If

        If strPayerPhone.Length > 15 Then
            newDataRow.Item("PYR_PHONE") = strPayerPhone.Substring(0, 15)
        Else
            newDataRow.Item("PYR_PHONE") = strPayerPhone
        End If

        If strPayerContact.Length > 45 Then
            newDataRow.Item("PYR_CONT") = strPayerContact.Substring(0, 45)
        Else
            newDataRow.Item("PYR_CONT") = strPayerContact
        End If

        If strPracAdd.Length > 25 Then
            newDataRow.Item("PRAC_ADD") = strPracAdd.Substring(0, 25)
        Else
            newDataRow.Item("PRAC_ADD") = strPracAdd
        End If

        If strPracCity.Length > 20 Then
            newDataRow.Item("PRAC_CITY") = strPracCity.Substring(0, 20)
        Else
            newDataRow.Item("PRAC_CITY") = strPracCity
        End If

        If strPracState.Length > 2 Then
            newDataRow.Item("PRAC_STATE") = strPracState.Substring(0, 2)
        Else
            newDataRow.Item("PRAC_STATE") = strPracState
        End If

        If strPracZip.Length > 10 Then
            newDataRow.Item("PRAC_ZIP") = strPracZip.Substring(0, 10)
        Else
            newDataRow.Item("PRAC_ZIP") = strPracZip
        End If

        If strPayer.Length > 35 Then
            newDataRow.Item("PAYER") = strPayer.Substring(0, 35)
        Else
            newDataRow.Item("PAYER") = strPayer
        End If

        If strPracIDType.Length > 10 Then
            newDataRow.Item("PRACIDTYPE") = strPracIDType.Substring(0, 10)
        Else
            newDataRow.Item("PRACIDTYPE") = strPracIDType
        End If

        If strPracID.Length > 15 Then
            newDataRow.Item("PRAC_ID") = strPracID.Substring(0, 15)
        Else
            newDataRow.Item("PRAC_ID") = strPracID
        End If

        If strPrac.Length > 30 Then
            newDataRow.Item("PRAC_NAME") = strPrac.Substring(0, 30)
        Else
            newDataRow.Item("PRAC_NAME") = strPrac
        End If

        If strPrvInsId.Length > 35 Then
            newDataRow.Item("PRVINSID") = strPrvInsId.Substring(0, 35)
        Else
            newDataRow.Item("PRVINSID") = strPrvInsId
        End If

        If strCheckNumber.Length > 30 Then
            newDataRow.Item("CHECKNUM") = strCheckNumber.Substring(0, 30)
        Else
            newDataRow.Item("CHECKNUM") = strCheckNumber
        End If

        ' Check amount and the two check dates are the same on every row of the check.
        newDataRow.Item("CHK_AMT") = dblClaimEOBCHKAMT

        newDataRow.Item("DATE_EOB") = dtmProcessDate

        newDataRow.Item("DATE_PROC") = dtmCheckDate


        If strPatient.Length > 30 Then
            newDataRow.Item("PAT_NAME") = strPatient.Substring(0, 30)
        Else
            newDataRow.Item("PAT_NAME") = strPatient
        End If

        If strSubscriber.Length > 30 Then
            newDataRow.Item("SBR_NAME") = strSubscriber.Substring(0, 30)
        Else
            newDataRow.Item("SBR_NAME") = strSubscriber
        End If

        If strSubscriberID.Length > 30 Then
            newDataRow.Item("SBR_ID") = strSubscriberID.Substring(0, 30)
        Else
            newDataRow.Item("SBR_ID") = strSubscriberID
        End If

        If strPatientChartNumber.Length > 30 Then
            newDataRow.Item("PAT_CHART") = strPatientChartNumber.Substring(0, 30)
        Else
            newDataRow.Item("PAT_CHART") = strPatientChartNumber
        End If

        newDataRow.Item("CLM_ADJ") = dblClaimAdjustment
        newDataRow.Item("CLM_INT") = dblClaimInterest


        If strClaimAdjCode.Length > 10 Then
            newDataRow.Item("CLMADJCD") = strClaimAdjCode.Substring(0, 20)
        Else
            newDataRow.Item("CLMADJCD") = strClaimAdjCode
        End If

        newDataRow.Item("CLM_BILLED") = dblClaimBilled
        newDataRow.Item("CLM_PAID") = dblClaimPYMT

        ' When CLP element 5 was empty or zero, patient responsibility becomes deductible plus
        ' coinsurance: 50 + 20 gives 70. The sum is kept in dblClaimPTR, so the extra adjustment
        ' rows below repeat it.
        If dblClaimPTR = 0 Then
            dblClaimPTR = dblClaimDED + dblClaimCoin
        End If

        newDataRow.Item("CLM_PTRESP") = dblClaimPTR
        newDataRow.Item("CLM_ALLOW") = dblClaimAllow
        newDataRow.Item("CLM_DED") = dblClaimDED
        newDataRow.Item("CLM_COIN") = dblClaimCoin
        newDataRow.Item("CLM_WO") = dblClaimWO
        newDataRow.Item("CLM_PTPD") = dblClaimPtPaid

        If strEOBcodes.Length > 20 Then
            newDataRow.Item("CLM_REM") = strEOBcodes.Substring(0, 20)
        Else
            newDataRow.Item("CLM_REM") = strEOBcodes
        End If

        If strHicNumber.Length > 30 Then
            newDataRow.Item("PAT_HIC") = strHicNumber.Substring(0, 30)
        Else
            newDataRow.Item("PAT_HIC") = strHicNumber
        End If

        If strICN.Length > 30 Then
            newDataRow.Item("PAT_ICN") = strICN.Substring(0, 30)
        Else
            newDataRow.Item("PAT_ICN") = strICN
        End If

        If strInsType.Length > 2 Then
            newDataRow.Item("INS_TYPE") = strInsType.Substring(0, 2)
        Else
            newDataRow.Item("INS_TYPE") = strInsType
        End If

        ' Without an NM1*82 provider, RENDPRVID falls back to the payee's REF id.
        If strPHYSICIAN = "" Then

            'Use tax ID if there is no rendering provider data below.
            If strPrvInsId.Length > 45 Then
                newDataRow.Item("RENDPRVID") = strPrvInsId.Substring(0, 45)
            Else
                newDataRow.Item("RENDPRVID") = strPrvInsId
            End If
        Else
            If strPHYSICIAN.Length > 45 Then
                newDataRow.Item("RENDPRVID") = strPHYSICIAN.Substring(0, 45)
            Else
                newDataRow.Item("RENDPRVID") = strPHYSICIAN
            End If
        End If


        ' The date is stored as it stands, including the 1/1/1900 and 1/1/1700 sentinels.
        newDataRow.Item("DOS") = dteDOS

        If strPOS.Length > 4 Then
            newDataRow.Item("POS") = strPOS.Substring(0, 4)
        Else
            newDataRow.Item("POS") = strPOS
        End If

        If strCpt.Length > 10 Then
            newDataRow.Item("CPT") = strCpt.Substring(0, 10)
        Else
            newDataRow.Item("CPT") = strCpt
        End If

        newDataRow.Item("Billed") = dblBilled
        newDataRow.Item("UNITS") = nUnits

        ' dblAllowed is the last AMT*B6 amount of the line, or 0 after a save.
        newDataRow.Item("Allowed") = dblAllowed

        newDataRow.Item("Deduct") = dblDeduct
        newDataRow.Item("Coins") = dblCoins
        newDataRow.Item("PtPaid") = dblPtPaid
        newDataRow.Item("Writeoff") = dblWO
        newDataRow.Item("PRV_PAID") = dblPaid
        If strXOver.Length > 40 Then
            newDataRow.Item("XOVER") = strXOver.Substring(0, 40)
        Else
            newDataRow.Item("XOVER") = strXOver
        End If

        If strDetailAdj.Length > 20 Then
            newDataRow.Item("DetailAdj") = strDetailAdj.Substring(0, 20)
        Else
            newDataRow.Item("DetailAdj") = strDetailAdj
        End If

        ' PLB text up to 80 characters is stored with a leading "*"; longer text is cut to 80
        ' without it.
        If strPLB.Length > 80 Then
            newDataRow.Item("PLB") = strPLB.Substring(0, 80)
        Else
            If strPLB <> "" Then
                newDataRow.Item("PLB") = "*" & strPLB
            Else
                newDataRow.Item("PLB") = ""
            End If
        End If

        ' The first pending adjustment rides on the claim or service row. With CO-45 for 20.00 and
        ' CO-253 for 5.00 pending, this row gets CAS_CODE CO-45 and CAS_AMT 20.00, and one extra
        ' row follows for CO-253.
        If lstCas.Count > 0 Then
            sRemarkLine = lstCas(0).Split(Chr(30))
            newDataRow.Item("CAS_CODE") = sRemarkLine(0)
            If UBound(sRemarkLine) > 0 Then
                newDataRow.Item("CAS_DEF") = sRemarkLine(1)
            End If

            If UBound(sRemarkLine) > 1 Then
                If IsNumeric(sRemarkLine(2)) Then
                    newDataRow.Item("CAS_AMT") = sRemarkLine(2)
                End If
            End If

            ' Removed so the loop below writes only the remaining adjustments.
            lstCas.RemoveAt(0)
        End If

        tblERAData.Rows.Add(newDataRow)

        'Each remaining adjustment gets its own line.
        If lstCas.Count > 0 Then
            ' Extra rows repeat the check, payer, payee and claim values but have empty POS and
            ' CPT and zero UNITS; the line amounts, DOS, DetailAdj and PLB are not set on them.
            For Each sLine As String In lstCas
                sRemarkLine = sLine.Split(Chr(30))
                newDataRow = tblERAData.NewRow
                '=============================================================================
                If strPayerAdd.Length > 35 Then
                    newDataRow.Item("PYR_ADD") = strPayerAdd.Substring(0, 35)
                Else
                    newDataRow.Item("PYR_ADD") = strPayerAdd
                End If

                If strPayerCity.Length > 20 Then
                    newDataRow.Item("PYR_CITY") = strPayerCity.Substring(0, 20)
                Else
                    newDataRow.Item("PYR_CITY") = strPayerCity
                End If

                If strPayerState.Length > 2 Then
                    newDataRow.Item("PYR_STATE") = strPayerState.Substring(0, 2)
                Else
                    newDataRow.Item("PYR_STATE") = strPayerState
                End If

                If strPayerZip.Length > 10 Then
                    newDataRow.Item("PYR_ZIP") = strPayerZip.Substring(0, 10)
                Else
                    newDataRow.Item("PYR_ZIP") = strPayerZip
                End If

                If strPayerPhone.Length > 15 Then
                    newDataRow.Item("PYR_PHONE") = strPayerPhone.Substring(0, 15)
                Else
                    newDataRow.Item("PYR_PHONE") = strPayerPhone
                End If

                If strPayerContact.Length > 45 Then
                    newDataRow.Item("PYR_CONT") = strPayerContact.Substring(0, 45)
                Else
                    newDataRow.Item("PYR_CONT") = strPayerContact
                End If

                If strPracAdd.Length > 25 Then
                    newDataRow.Item("PRAC_ADD") = strPracAdd.Substring(0, 25)
                Else
                    newDataRow.Item("PRAC_ADD") = strPracAdd
                End If

                If strPracCity.Length > 20 Then
                    newDataRow.Item("PRAC_CITY") = strPracCity.Substring(0, 20)
                Else
                    newDataRow.Item("PRAC_CITY") = strPracCity
                End If

                If strPracState.Length > 2 Then
                    newDataRow.Item("PRAC_STATE") = strPracState.Substring(0, 2)
                Else
                    newDataRow.Item("PRAC_STATE") = strPracState
                End If

                If strPracZip.Length > 10 Then
                    newDataRow.Item("PRAC_ZIP") = strPracZip.Substring(0, 10)
                Else
                    newDataRow.Item("PRAC_ZIP") = strPracZip
                End If

                If strPayer.Length > 35 Then
                    newDataRow.Item("PAYER") = strPayer.Substring(0, 35)
                Else
                    newDataRow.Item("PAYER") = strPayer
                End If

                If strPracIDType.Length > 10 Then
                    newDataRow.Item("PRACIDTYPE") = strPracIDType.Substring(0, 10)
                Else
                    newDataRow.Item("PRACIDTYPE") = strPracIDType
                End If

                If strPracID.Length > 15 Then
                    newDataRow.Item("PRAC_ID") = strPracID.Substring(0, 15)
                Else
                    newDataRow.Item("PRAC_ID") = strPracID
                End If

                If strPrac.Length > 30 Then
                    newDataRow.Item("PRAC_NAME") = strPrac.Substring(0, 30)
                Else
                    newDataRow.Item("PRAC_NAME") = strPrac
                End If

                If strPrvInsId.Length > 35 Then
                    newDataRow.Item("PRVINSID") = strPrvInsId.Substring(0, 35)
                Else
                    newDataRow.Item("PRVINSID") = strPrvInsId
                End If

                If strCheckNumber.Length > 30 Then
                    newDataRow.Item("CHECKNUM") = strCheckNumber.Substring(0, 30)
                Else
                    newDataRow.Item("CHECKNUM") = strCheckNumber
                End If

                newDataRow.Item("CHK_AMT") = dblClaimEOBCHKAMT

                newDataRow.Item("DATE_EOB") = dtmProcessDate

                newDataRow.Item("DATE_PROC") = dtmCheckDate


                If strPatient.Length > 30 Then
                    newDataRow.Item("PAT_NAME") = strPatient.Substring(0, 30)
                Else
                    newDataRow.Item("PAT_NAME") = strPatient
                End If

                If strSubscriber.Length > 30 Then
                    newDataRow.Item("SBR_NAME") = strSubscriber.Substring(0, 30)
                Else
                    newDataRow.Item("SBR_NAME") = strSubscriber
                End If

                If strSubscriberID.Length > 30 Then
                    newDataRow.Item("SBR_ID") = strSubscriberID.Substring(0, 30)
                Else
                    newDataRow.Item("SBR_ID") = strSubscriberID
                End If

                If strPatientChartNumber.Length > 30 Then
                    newDataRow.Item("PAT_CHART") = strPatientChartNumber.Substring(0, 30)
                Else
                    newDataRow.Item("PAT_CHART") = strPatientChartNumber
                End If

                newDataRow.Item("CLM_ADJ") = dblClaimAdjustment
                newDataRow.Item("CLM_INT") = dblClaimInterest


                If strClaimAdjCode.Length > 10 Then
                    newDataRow.Item("CLMADJCD") = strClaimAdjCode.Substring(0, 20)
                Else
                    newDataRow.Item("CLMADJCD") = strClaimAdjCode
                End If

                newDataRow.Item("CLM_BILLED") = dblClaimBilled
                newDataRow.Item("CLM_PAID") = dblClaimPYMT

                If dblClaimPTR = 0 Then
                    dblClaimPTR = dblClaimDED + dblClaimCoin
                End If

                newDataRow.Item("CLM_PTRESP") = dblClaimPTR
                newDataRow.Item("CLM_ALLOW") = dblClaimAllow
                newDataRow.Item("CLM_DED") = dblClaimDED
                newDataRow.Item("CLM_COIN") = dblClaimCoin
                newDataRow.Item("CLM_WO") = dblClaimWO
                newDataRow.Item("CLM_PTPD") = dblClaimPtPaid

                If strEOBcodes.Length > 20 Then
                    newDataRow.Item("CLM_REM") = strEOBcodes.Substring(0, 20)
                Else
                    newDataRow.Item("CLM_REM") = strEOBcodes
                End If

                If strHicNumber.Length > 30 Then
                    newDataRow.Item("PAT_HIC") = strHicNumber.Substring(0, 30)
                Else
                    newDataRow.Item("PAT_HIC") = strHicNumber
                End If

                If strICN.Length > 30 Then
                    newDataRow.Item("PAT_ICN") = strICN.Substring(0, 30)
                Else
                    newDataRow.Item("PAT_ICN") = strICN
                End If

                If strInsType.Length > 2 Then
                    newDataRow.Item("INS_TYPE") = strInsType.Substring(0, 2)
                Else
                    newDataRow.Item("INS_TYPE") = strInsType
                End If

                If strPHYSICIAN = "" Then

                    'Use tax ID if there is no rendering provider data below.
                    If strPrvInsId.Length > 45 Then
                        newDataRow.Item("RENDPRVID") = strPrvInsId.Substring(0, 45)
                    Else
                        newDataRow.Item("RENDPRVID") = strPrvInsId
                    End If
                Else
                    If strPHYSICIAN.Length > 45 Then
                        newDataRow.Item("RENDPRVID") = strPHYSICIAN.Substring(0, 45)
                    Else
                        newDataRow.Item("RENDPRVID") = strPHYSICIAN
                    End If
                End If

                newDataRow.Item("POS") = ""

                newDataRow.Item("CPT") = ""

                newDataRow.Item("UNITS") = 0

                If strXOver.Length > 40 Then
                    newDataRow.Item("XOVER") = strXOver.Substring(0, 40)
                Else
                    newDataRow.Item("XOVER") = strXOver
                End If

                newDataRow.Item("CAS_CODE") = sRemarkLine(0)
                If UBound(sRemarkLine) > 0 Then
                    newDataRow.Item("CAS_DEF") = sRemarkLine(1)
                End If

                If UBound(sRemarkLine) > 1 Then
                    If IsNumeric(sRemarkLine(2)) Then
                        newDataRow.Item("CAS_AMT") = sRemarkLine(2)
                    End If
                End If

                tblERAData.Rows.Add(newDataRow)
            Next
            ' Clearing here keeps these adjustments from being written again with the next row.
            lstCas.Clear()
        End If

        'Clean up master variables here.
        dteDOS = CDate("1/1/1900")
        ' Resetting the service date to the 1/1/1900 sentinel lets the next service take its own
        ' DTM date, so a claim DTM*232 date reaches only the first service row. Claim totals are
        ' not reset here but at LoadClaim.
        strPOS = ""
        strCpt = ""

        dblBilled = 0
        dblAllowed = 0
        dblDeduct = 0
        dblCoins = 0
        dblWO = 0
        dblPaid = 0

        strDetailAdj = ""

        ' Both flags are cleared; LoadClaim or LoadService sets the one that applies when control
        ' returns.
        blnClaimLoaded = False
        blnServiceLoaded = False

        ' Returns to the point that jumped here: LoadClaim or LoadService to load the segment that
        ' caused the save, or SegmentSaved to carry on after an SE.
        Select Case sNextRecordType
            Case "CLP"
                GoTo LoadClaim
            Case "SVC"
                GoTo LoadService
            Case "PLB"
                GoTo UpdatePLB  'Get the actual value for the PLB
            Case "SE"
                GoTo SegmentSaved
        End Select

    End Sub
    ''' <summary>
    ''' Returns the description of a remark code and keeps each looked-up code in astRemCodes for
    ''' the rest of the ERA. Asterisks are removed and the code trimmed first, so "*N130 " is looked
    ''' up as N130. A cache miss queries ERA_Reason_Codes by Remark_Code and caches the result, even
    ''' an empty one; a failed query returns an empty string and caches nothing.
    ''' </summary>
    Private Function AddRemarkCode(strRemCode As String) As String
        Dim i As Long
        Dim rsRemarkCodes As SqlDataReader
        Dim cmdRemarkCodes As SqlCommand

        AddRemarkCode = ""

        strRemCode = strRemCode.Replace("*", "")
        strRemCode = strRemCode.Trim

        For i = 0 To UBound(astRemCodes)
            ' Slot 0 is left empty by the ReDim in PrepareTablesForEOB, hence the Nothing check.
            If Not astRemCodes(i) Is Nothing Then
                If astRemCodes(i).Contains(Chr(30)) Then
                    ' The part before the first Chr(30) is the cached code, and the rest is its
                    ' description.
                    If astRemCodes(i).Substring(0, astRemCodes(i).IndexOf(Chr(30))) = strRemCode Then
                        AddRemarkCode = astRemCodes(i).Substring(astRemCodes(i).IndexOf(Chr(30)) + 1)
                        Exit Function
                    End If
                End If

            End If
        Next i

        cmdRemarkCodes = New SqlCommand("SELECT * FROM ERA_Reason_Codes WHERE Remark_Code=@RemCode", cnLocal)
        cmdRemarkCodes.Parameters.AddWithValue("@RemCode", strRemCode)
        Try
            rsRemarkCodes = cmdRemarkCodes.ExecuteReader
            ' Only the first matching row is read; with no match the description stays empty.
            If rsRemarkCodes.HasRows Then
                rsRemarkCodes.Read()
                AddRemarkCode = rsRemarkCodes.Item("Long_Description").ToString
            End If
            rsRemarkCodes.Close()
        Catch ex As Exception
            MsgBox(ex.ToString(), MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Error on line " & Err.Erl)
            Exit Function
        End Try

        ' The array grows by one entry for each new code.
        ReDim Preserve astRemCodes(UBound(astRemCodes) + 1)
        astRemCodes(UBound(astRemCodes)) = strRemCode & Chr(30) & AddRemarkCode
    End Function
    ''' <summary>
    ''' Turns a PLB adjustment reason into "code label" text using its first two characters: WO:X1
    ''' gives "WO Overpayment Recovery", and a code not listed gives an empty string.
    ''' </summary>
    Private Function PLBDefined(strInputCode As String) As String
        ' Every listed code has two characters, so input shorter than that matches no case and
        ' returns an empty string.
        If strInputCode.Length > 2 Then
            strInputCode = strInputCode.Substring(0, 2)
        End If
        Select Case strInputCode
            Case "50"
                Return "50 Late Charge"
            Case "51"
                Return "51 Interest Penalty Charge"
            Case "72"
                Return "72 Authorized Return"
            Case "90"
                Return "90 Early Payment Allowance"
            Case "AM"
                Return "AM Applied to Borrower's Account"
            Case "B2"
                Return "B2 Rebate"
            Case "B3"
                Return "B3 Recovery Allowance"
            Case "BD"
                Return "BD Bad Debt Adjustment"
            Case "BN"
                Return "BN Bonus"
            Case "C5"
                Return "C5 Temporary Allowance"
            Case "CR"
                Return "CR Capitation Interest"
            Case "CS"
                Return "CS Adjustment"
            Case "CT"
                Return "CT Capitation Payment"
            Case "CV"
                Return "CV Capital Passthru"
            Case "CW"
                Return "CW Certified Registered Nurse Anesthetist Passthru"
            Case "DM"
                Return "DM Direct Medical Education Passthru"
            Case "E3"
                Return "E3 Withholding"
            Case "FB"
                Return "FB Forwarding Balance"
            Case "FC"
                Return "FC Fund Allocation"
            Case "GO"
                Return "GO Graduate Medical Education Passthru"
            Case "IP"
                Return "IP Incentive Premium Payment"
            Case "IR"
                Return "IR Internal Revenue Service Withholding"
            Case "IS"
                Return "IS Interim Settlement"
            Case "J1"
                Return "J1 Nonreimbursable"
            Case "L3"
                Return "L3 Penalty"
            Case "L6"
                Return "L6 Interest Owed"
            Case "LE"
                Return "LE IRS Levy"
            Case "LS"
                Return "LS Lump Sum"
            Case "OA"
                Return "OA Organ Acquisition Passthru"
            Case "OB"
                Return "OB Offset for Affiliated Providers"
            Case "PI"
                Return "PI Periodic Interim Payment"
            Case "PL"
                Return "PL Payment Final"
            Case "RA"
                Return "RA Retro-activity Adjustment"
            Case "RE"
                Return "RE Return on Equity"
            Case "SL"
                Return "SL Student Loan Repayment"
            Case "TL"
                Return "TL Third Party Liability"
            Case "WO"
                Return "WO Overpayment Recovery"
            Case "WU"
                Return "WU Unspecified Recovery"
            Case Else
                Return ""
        End Select
    End Function

End Class
