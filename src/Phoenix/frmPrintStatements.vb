' Lets the user choose one of the statement reports stored in the database, fill it with data that
' can be limited to the billings or patients passed in, and preview, print or export it as a PDF.
' The constructor turns the passed-in IDs into a SQL filter with numbered parameters, and the Load
' handler fills the report list and the aging and summary preferences. Every reload goes through a
' one-shot timer into LoadReport. LoadReport stores the report UID in rptCurrent.Tag, and the
' option handlers do nothing until that Tag holds a number.
Imports DevExpress.XtraReports.UI

Public Class frmPrintStatements

    Private frmPassedIn As Form
    Private iPassedInUID As Integer
    ''' <summary>
    ''' Report to open first; -1 means none was requested and the first report in the list is
    ''' chosen.
    ''' </summary>
    Private iReportUID As Integer = -1
    ''' <summary>
    ''' Stays Nothing when no billings or patients are passed in, so the report query runs without
    ''' an extra filter.
    ''' </summary>
    Private sSQLWhere As String
    Private lstFilterValues As New List(Of String)
    ''' <summary>
    ''' Kept parallel to cboReport.Items: the UID at each index belongs to the report name at the
    ''' same index.
    ''' </summary>
    Private lstReportUIDs As List(Of Integer)
    Private rptCurrent As New DevExpress.XtraReports.UI.XtraReport
    Dim blnCkShowForm As Boolean = False
    Dim blnLoading As Boolean = False

    Public Sub New(Optional ByVal frmCalling As Form = Nothing, Optional ByVal sPatientsPassedIn As String = "", Optional ByVal sBillings As String = "", Optional ByVal iReportUIDToRun As Integer = -1)
        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        iReportUID = iReportUIDToRun

        ' see if we want to pass a form in
        frmPassedIn = frmCalling
        ' Billings win over patients; when both are given, the patient list is ignored.
        If Not sBillings = "" Then
            'fine, we have billing data to filter against, let's set the SQL var
            sSQLWhere = " AND (BILLING IN (" & BuildFilterParameters(sBillings) & ")) "
        ElseIf Not sPatientsPassedIn = "" Then
            'fine, we have patient data to filter against, let's set the SQL var
            sSQLWhere = " AND (PTID IN (" & BuildFilterParameters(sPatientsPassedIn) & ")) "
        End If
    End Sub

    Private Function BuildFilterParameters(ByVal sValues As String) As String
        Dim lstNames As New List(Of String)
        For Each sItem As String In sValues.Split(","c)
            Dim sValue As String = sItem.Trim()
            If sValue = "" Then Continue For
            ' Strips one pair of surrounding single quotes and turns doubled quotes back into
            ' single ones, so quoted and unquoted input bind the same value.
            If sValue.Length >= 2 AndAlso sValue.StartsWith("'") AndAlso sValue.EndsWith("'") Then
                sValue = sValue.Substring(1, sValue.Length - 2).Replace("''", "'")
            End If
            ' Numbering follows the count of values already stored, so names stay unique even if
            ' this is called more than once.
            lstNames.Add("@FILTER" & lstFilterValues.Count.ToString())
            lstFilterValues.Add(sValue)
        Next
        Return String.Join(",", lstNames)
    End Function

    Private Sub frmPrintStatements_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        blnLoading = True
        lstReportUIDs = New List(Of Integer)
        Dim iUID As Integer = -1

        ' Reads the names and UIDs in the same order, which keeps the two lists aligned by index.
        Using cm As New SqlClient.SqlCommand("SELECT UID, NAME FROM REPORT_HEADER WHERE Availability='Statements' ORDER BY NAME", cnLocal)
            Try
                Using dr As SqlClient.SqlDataReader = cm.ExecuteReader
                    Do While dr.Read
                        lstReportUIDs.Add(dr(0))
                        cboReport.Items.Add(dr(1).ToString)
                    Loop
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Using
        Using cm As New SqlClient.SqlCommand("SELECT [STATEMENT_PRINT_AGING],[STATEMENT_PRINT_SUMMARY] FROM PREFERENCES", cnLocal)
            Try
                Using dr As SqlClient.SqlDataReader = cm.ExecuteReader
                    Do While dr.Read
                        ' Only the exact value "Y" ticks a box. If PREFERENCES returns several
                        ' rows, the last row wins. Setting these boxes here does not start a load,
                        ' because rptCurrent.Tag is still empty.
                        If Convert.ToString(dr(0)) = "Y" Then
                            ckShowAging.Checked = True
                        Else
                            ckShowAging.Checked = False
                        End If
                        If Convert.ToString(dr(1)) = "Y" Then
                            ckShowSummary.Checked = True
                        Else
                            ckShowSummary.Checked = False
                        End If
                    Loop
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Using
        ' Setting EditValue raises barcboReport_EditValueChanged, which starts the timer and sets
        ' the form title.
        If iReportUID > -1 Then
            'find the dropdown
            barcboReport.EditValue = cboReport.Items(lstReportUIDs.IndexOf(iReportUID))
        Else
            SelectReport()
        End If
        barCkWithForm.EditValue = blnCkShowForm
        blnLoading = False
        ' Starts the first load after the form has finished loading, rather than inside this
        ' handler.
        tmrLoadReport.Enabled = True
    End Sub

    Private Sub SelectReport()

        'select the first report
        If lstReportUIDs.Count > 0 Then
            barcboReport.EditValue = cboReport.Items(0)
        End If

    End Sub

    Private Sub LoadReport()
        Dim sLayout As String = ""
        Dim sSQL As String = ""
        Dim dtReport As New DataTable("REPORT_DATA")

        ' Maps the selected name back to its UID through the shared index. A name that is not in
        ' the list stops the load.
        Dim i As Integer = cboReport.Items.IndexOf(barcboReport.EditValue)
        If i < 0 OrElse i >= lstReportUIDs.Count Then Exit Sub
        Dim iUID As Integer = lstReportUIDs(i)

        'pull the report XML
        Using cmNewReport As New SqlClient.SqlCommand("SELECT * FROM REPORT_HEADER WHERE UID=@UID", cnLocal)
            cmNewReport.Parameters.AddWithValue("@UID", iUID)
            Try
                Using drNewReport As SqlClient.SqlDataReader = cmNewReport.ExecuteReader
                    Do While drNewReport.Read
                        ' Only a row whose first column is not null supplies the layout and the
                        ' query.
                        If Not IsDBNull(drNewReport(0)) Then
                            sLayout = drNewReport("LAYOUT_XML").ToString
                            sSQL = drNewReport("SQL").ToString
                        End If
                    Loop
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Using

        'Load the report
        rptCurrent.Tag = iUID
        ' With no stored layout, rptCurrent keeps whatever layout it already had.
        If Not sLayout = "" Then
            'write a manual XML file to make sure we are loading bound fields to the report
            ' the program's data folder (C:\ProgramData\SELRABEX\Phoenix on Windows, made by frmMain2_Load): Mono reads a "C:\" path as a folder below the working one
            Dim sFilePath As String = gloLocalDataFolder & "ViewStatement.xml"
            If IO.File.Exists(sFilePath) Then
                IO.File.Delete(sFilePath)
            End If
            IO.File.WriteAllText(sFilePath, sLayout)
            ' Loads the layout from the file inside DevExpress's trusted-deserialization call, so
            ' the layout loader does not block it.
            DevExpress.Utils.DeserializationSettings.InvokeTrusted(
                Sub()
                    rptCurrent.LoadLayoutFromXml(sFilePath)
                End Sub)
        End If

        'import the data from the report query
        If Not sSQL = "" Then
            'inject the where clause
            sSQL = InsertWhereClause(sSQL, sSQLWhere)

            Using cmReportData As New SqlClient.SqlCommand(sSQL, cnLocal)
                ' Adds one parameter for each value collected by BuildFilterParameters. When there
                ' is no filter, none are added.
                For iFilter As Integer = 0 To lstFilterValues.Count - 1
                    cmReportData.Parameters.AddWithValue("@FILTER" & iFilter.ToString(), lstFilterValues(iFilter))
                Next
                Try
                    Using drReportData As SqlClient.SqlDataReader = cmReportData.ExecuteReader
                        dtReport.Load(drReportData)
                    End Using
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            End Using
            ' If the query failed, the empty table is still bound, so the report shows no rows.
            rptCurrent.DataSource = dtReport
        End If

        'show the report in the viewer
        docViewer.DocumentSource = rptCurrent

        'set the xtra report parameters based on UI selections
        For Each prmParameter In rptCurrent.Parameters
            ' Only report parameters with these two names take their values from the check boxes;
            ' all others keep their defaults.
            Select Case prmParameter.Name
                Case "ShowAging"
                    prmParameter.Value = ckShowAging.Checked
                Case "ShowSummary"
                    prmParameter.Value = ckShowSummary.Checked
            End Select
        Next

        ' Builds the pages after the parameters are set, so the preview reflects the current check
        ' boxes.
        rptCurrent.CreateDocument(True)

        GenerateFormTitle()

    End Sub

    ''' <summary>
    ''' Switches itself off first, so several quick changes lead to a single LoadReport call.
    ''' </summary>
    Private Sub tmrLoadReport_Tick(sender As Object, e As EventArgs) Handles tmrLoadReport.Tick
        tmrLoadReport.Enabled = False
        LoadReport()
    End Sub

    Private Sub barCkWithForm_EditValueChanged(sender As Object, e As EventArgs) Handles barCkWithForm.EditValueChanged
        ' A transparency of 0 shows the first watermark image fully, and 255 hides it. This
        ' handler only refreshes the viewer and does not rebuild the pages.
        If IsNumeric(rptCurrent.Tag) Then
            'update
            If barCkWithForm.EditValue = True Then
                'set watermark back to no transparency
                If rptCurrent.Watermarks.Count > 0 Then
                    rptCurrent.Watermarks.Item(0).ImageTransparency = 0
                End If
            Else
                'set watermark back to having transparency
                If rptCurrent.Watermarks.Count > 0 Then
                    rptCurrent.Watermarks.Item(0).ImageTransparency = 255
                End If
            End If
            'refresh the report
            Me.docViewer.Refresh()
        End If
        GenerateFormTitle()
    End Sub

    Private Sub cmdPrintClaim_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdPrintClaim.ItemClick
        rptCurrent.PrintDialog()
    End Sub

    Private Sub cmdQuickPrint_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdQuickPrint.ItemClick
        rptCurrent.Print()
    End Sub
    Private Sub cmdLast_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdLast.ItemClick
        Me.docViewer.SelectLastPage()
    End Sub

    Private Sub cmdFirst_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdFirst.ItemClick
        Me.docViewer.SelectFirstPage()
    End Sub

    Private Sub cmdPrev_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdPrev.ItemClick
        Me.docViewer.SelectPrevPage()
    End Sub

    Private Sub cmdNext_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdNext.ItemClick
        Me.docViewer.SelectNextPage()
    End Sub

    Private Sub barcboReport_EditValueChanged(sender As Object, e As EventArgs) Handles barcboReport.EditValueChanged
        ' Reloads through the timer, not directly, so the new selection is loaded after this event
        ' returns.
        tmrLoadReport.Enabled = True
        'update the caption every time the dropdown is changed
        GenerateFormTitle()
    End Sub

    Private Sub GenerateFormTitle()
        'update form title
        Me.Text = barcboReport.EditValue.ToString
    End Sub

    Private Sub barCkWithForm_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles barCkWithForm.ItemClick
    End Sub
    ''' <summary>
    ''' Unlike the handler above, this one rebuilds the document when a report is shown, so the
    ''' watermark change appears on the pages.
    ''' </summary>
    Private Sub ckIncludeWatermark_CheckedChanged(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles ckIncludeWatermark.CheckedChanged
        'for applying show watermark after the control loads
        If IsNumeric(rptCurrent.Tag) Then
            'update
            If ckIncludeWatermark.Checked = True Then
                'set watermark back to no transparency
                If rptCurrent.Watermarks.Count > 0 Then
                    rptCurrent.Watermarks.Item(0).ImageTransparency = 0
                End If
            Else
                'set watermark back to having transparency
                If rptCurrent.Watermarks.Count > 0 Then
                    rptCurrent.Watermarks.Item(0).ImageTransparency = 255
                End If
            End If
            'rebuild and refresh the report
            If docViewer.DocumentSource IsNot Nothing Then rptCurrent.CreateDocument(True)
            Me.docViewer.Refresh()
        End If
    End Sub
    Private Sub ckShowAging_CheckedChanged(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles ckShowAging.CheckedChanged
        ' Reloads the whole report so the ShowAging parameter is applied. This is skipped while
        ' the form is still loading.
        If IsNumeric(rptCurrent.Tag) Then
            tmrLoadReport.Enabled = True
        End If
    End Sub

    Private Sub ckShowDunning_CheckedChanged(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles ckShowSummary.CheckedChanged
        ' Reloads the whole report so the ShowSummary parameter is applied.
        If IsNumeric(rptCurrent.Tag) Then
            tmrLoadReport.Enabled = True
        End If
    End Sub
    Private Sub ckShowStandard_CheckedChanged(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs)
        If IsNumeric(rptCurrent.Tag) Then
            tmrLoadReport.Enabled = True
        End If
    End Sub

    Private Sub cmdExportToPDF_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdExportToPDF.ItemClick

        ' Exports only after a report UID has been stored in Tag.
        If rptCurrent.Tag > -1 Then
            Dim sPath As String
            sPath = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData)
            ' Creates the export folder under the common application data folder if it does not
            ' exist yet.
            If Not IO.Directory.Exists(EndingSlash(sPath) & "SELRABEX\PHX\") Then
                sPath = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData)
                IO.Directory.CreateDirectory(EndingSlash(sPath) & "SELRABEX\PHX\")
            End If
            sPath = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData)

            Dim sEXP As String = EndingSlash(sPath) & "SELRABEX\PHX\"
            ' The timestamp is precise to the second. A file with the same name is deleted first,
            ' so a second export within the same second replaces the first.
            Dim sFileName As String = "Statements_" & DateTime.Now.ToString("yyyyMMdd HHmmss") & ".pdf"

            If IO.File.Exists(sEXP & sFileName) Then IO.File.Delete(sEXP & sFileName)

            rptCurrent.ExportToPdf(sEXP & sFileName)


            Using Export As New Process

                'open the exported PDF with the default viewer
                Export.StartInfo.FileName = sEXP & sFileName
                ' Shell execute opens the PDF with whatever program the system has registered for
                ' that file type.
                Export.StartInfo.UseShellExecute = True
                Export.Start()

            End Using

        End If

    End Sub

End Class
