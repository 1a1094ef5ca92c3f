' Lists the reports in REPORT_HEADER whose Availability is 'Reports', builds per-report filter and
' option editors from REPORT_RANGES and REPORT_OPTIONS, and runs the chosen report into a
' DevExpress document viewer. Choosing a report in barlupReport calls GenerateReportControls. That
' rebuilds the tabbed layout and refills dicRangeControls and dicOptionControls. Running the
' report (the run button, or the timer that the checkbox handlers start) calls LoadReport, which
' reads the report's layout XML and SQL and turns the editor values into WHERE conditions and
' {token} substitutions. It then executes the query, binds the result and fills the report
' parameters. The dictionaries are the shared state, so a report must be selected, and its
' controls generated, before LoadReport reads them. currentTabGroup and currentOptionsGroup point
' at the tab page that the Add* helpers are currently filling.
Imports System.ComponentModel
Imports System.Data.SqlClient
Imports System.Globalization
Imports System.IO
Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraWaitForm

''' <summary>
''' Print and preview form. It builds one XtraReport instance and reuses it for every run,
''' re-binding data and parameters each time LoadReport runs.
''' </summary>
Public Class frmPrintReports

    Dim frmPassedIn As Form
    Dim iPassedInUID As Int32

    ''' <summary>
    ''' Report to preselect on load. The default of -1 means none. The constructor overwrites it and
    ''' frmPrintReports_Load reads it.
    ''' </summary>
    Dim iReportUID As Integer = -1
    ''' <summary>
    ''' REPORT_HEADER rows loaded once at form load and bound to lupReport as the report picker
    ''' list.
    ''' </summary>
    Dim tblReports As DataTable
    ''' <summary>
    ''' Single report object reused across runs. LoadReport sets its Tag to the report UID, and the
    ''' option handlers test IsNumeric(Tag) to tell whether a report has been loaded yet.
    ''' </summary>
    Dim rptCurrent As New DevExpress.XtraReports.UI.XtraReport
    Dim blnCkShowForm As Boolean = False
    Dim blnLoading As Boolean = False
    ''' <summary>
    ''' One RangeControlSet per REPORT_RANGES row, keyed by the range UID. It is cleared and
    ''' refilled by GenerateReportControls, then read by BuildWhereClause,
    ''' BuildVariableSubstitutions, BuildHeaderSummary, ApplyRangeParameters and the focus and
    ''' checkbox handlers.
    ''' </summary>
    Dim dicRangeControls As New Dictionary(Of Integer, RangeControlSet)

    ' Tabbed control structures for range layout
    Private tabbedGroup As DevExpress.XtraLayout.TabbedControlGroup
    ''' <summary>
    ''' Filter tab page that AddRangeControl and the AddTextbox/Lookup/DateRange helpers append
    ''' into. It is replaced whenever AddFilterTab opens a new page.
    ''' </summary>
    Private currentTabGroup As DevExpress.XtraLayout.LayoutControlGroup
    ''' <summary>
    ''' Page size for range rows. With 23 ranges, 10 go on "Filters", 10 on a "More Ranges" page and
    ''' the last 3 on a second "More Ranges" page.
    ''' </summary>
    Private Const MAX_RANGES_PER_TAB As Integer = 10
    ''' <summary>
    ''' Ranges placed on currentTabGroup so far. It is reset to 0 each time a new filter tab is
    ''' opened.
    ''' </summary>
    Private iCurrentTabRangeCount As Integer = 0

    ' Tabbed control structure for report options (used when report has options)
    Private currentOptionsGroup As DevExpress.XtraLayout.LayoutControlGroup
    ''' <summary>
    ''' One OptionControlSet per REPORT_OPTIONS row, keyed by option UID. It is read by
    ''' BuildVariableSubstitutions and IsListedOptionVariable.
    ''' </summary>
    Private dicOptionControls As New Dictionary(Of Integer, OptionControlSet)

    ''' <summary>
    ''' InitializeComponent must run first so the designer controls exist. The UID is only stored
    ''' here and acted on later in the Load handler.
    ''' </summary>
    Public Sub New(Optional ByVal iReportUIDToRun As Int32 = -1)
        InitializeComponent()
        iReportUID = iReportUIDToRun
    End Sub


    ''' <summary>
    ''' Fills the report picker and, when the constructor received a UID, preselects it so the
    ''' editors for that report are generated before the form shows.
    ''' </summary>
    Private Sub frmPrintReports_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        blnLoading = True
        tblReports = New DataTable("REPORTS")
        Dim iStartReportUID As Integer = -1
        ' A failed query only shows the message and leaves tblReports empty, and the lookup set-up
        ' below still runs against it.
        Using cmd As New SqlCommand("SELECT * FROM REPORT_HEADER WHERE Availability='Reports' ORDER BY NAME", cnLocal)
            Try
                Using rdr As SqlDataReader = cmd.ExecuteReader
                    tblReports.Load(rdr)
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Using
        ' lupReport supplies the display text for barlupReport's value, as GenerateFormTitle
        ' shows. PopulateColumns creates one popup column per table field, and the lines after it
        ' hide every field except the ones meant to be read, such as Name.
        With lupReport
            .DataSource = tblReports
            .DisplayMember = "Name"
            .ValueMember = "UID"
            .ShowHeader = True
            .BestFitMode = DevExpress.XtraEditors.Controls.BestFitMode.BestFitResizePopup
            .PopulateColumns()
            .Columns("UID").Visible = False
            .Columns("Report_Type").Visible = False
            .Columns("FILE_TYPE").Visible = False
            .Columns("EDI_CONNECTION").Visible = False
            .Columns("Availability").Visible = False
            .Columns("LAYOUT_XML").Visible = False
            .Columns("IS_SYSTEM_REPORT").Visible = False
            .Columns("ALLOW_LAYOUT_EDIT").Visible = False
            .Columns("ALLOW_SQL_EDIT").Visible = False
            .Columns("FAVORITE").Visible = False
            .Columns("CORE").Visible = False
            .Columns("SQL").Visible = False
            .Columns("UID").Visible = False
        End With
        ' Assigning the value raises barlupReport_EditValueChanged, which generates the filter and
        ' option tabs for the preselected report without running it.
        If iReportUID > -1 Then
            barlupReport.EditValue = iReportUID
        End If
        blnLoading = False

    End Sub


    ''' <summary>
    ''' Runs the selected report. It loads layout and SQL for the UID in barlupReport, validates the
    ''' editors, builds the final SQL, fills a fresh REPORT_DATA table, assigns parameters and
    ''' generates the document. A validation failure returns early and leaves the viewer showing the
    ''' previous document.
    ''' </summary>
    Private Sub LoadReport()

        Dim sLayoutXML As String = ""
        Dim sSQL As String = ""
        Dim tbl As New DataTable("REPORT_DATA")
        Dim iSelectedReport As Integer = cboReport.Items.IndexOf(barlupReport.EditValue)
        ' Local copy shadowing the field of the same name. Convert.ToInt32 turns an empty edit
        ' value into 0.
        Dim iReportUID As Integer = Convert.ToInt32(barlupReport.EditValue)
        ' Unchecking raises barCkShowRanges_EditValueChanged, which collapses the filter panel so
        ' the preview gets the space.
        barCkShowRanges.EditValue = False

        'Load report layout and SQL statments from report header

        Using cmd As New SqlCommand("SELECT * FROM REPORT_HEADER WHERE UID=@UID", cnLocal)
            cmd.Parameters.AddWithValue("@UID", iReportUID)
            Try
                Using rdr As SqlDataReader = cmd.ExecuteReader
                    ' If more than one row came back, the values of the last row read win. No row
                    ' leaves both strings empty, so neither the layout nor the query step below
                    ' runs.
                    While rdr.Read
                        ' Only column 0 is tested for DBNull. LAYOUT_XML and SQL are read through
                        ' ToString, which gives an empty string for DBNull.
                        If Not IsDBNull(rdr(0)) Then
                            sLayoutXML = rdr("LAYOUT_XML").ToString()
                            sSQL = rdr("SQL").ToString()
                        End If
                    End While
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Using

        'Test to see if report is newly created
        rptCurrent.Tag = iReportUID
        ' An empty layout skips loading, and rptCurrent keeps whatever layout it already had from
        ' an earlier run.
        If sLayoutXML <> "" Then

            ' The stored layout text is re-encoded as UTF-8 bytes so LoadLayoutFromXml can read it
            ' from a stream.
            Dim [byte]() As Byte = System.Text.Encoding.UTF8.GetBytes(sLayoutXML)

            Using stream As New MemoryStream([byte])
                ' The lambda captures the stream, so it must run through
                ' DeserializationSettings.InvokeTrusted while still inside the Using block, before
                ' the stream is disposed.
                Dim action As Action = Sub()
                                           rptCurrent.LoadLayoutFromXml(stream, False)
                                       End Sub
                DevExpress.Utils.DeserializationSettings.InvokeTrusted(action)
            End Using
        End If

        ' Load SQL data if the report has a query
        If sSQL <> "" Then
            ' Build WHERE clause conditions from range controls
            Dim listConditions As List(Of String) = BuildWhereClause()
            ' Nothing means a required range was empty and BuildWhereClause has already shown the
            ' message.
            If listConditions Is Nothing Then
                ' Validation failed
                Return
            End If
            ' Empty when no range produced a condition. Otherwise the conditions are joined into
            ' one string that starts with " AND " and is handed to InsertWhereClause after the
            ' token substitution.
            Dim sWhere As String = If(listConditions.Count > 0, " AND " & String.Join("| AND ", listConditions), "")
            ' Build variable substitutions from range control hidden fields
            Dim dicVariables As Dictionary(Of String, String) = BuildVariableSubstitutions()
            ' Nothing here likewise means a required variable-bearing range or option was empty,
            ' and the message has been shown.
            If dicVariables Is Nothing Then
                ' Validation failed (required field empty)
                Return
            End If
            ' Replace variable tokens in SQL with actual values
            If dicVariables.Count > 0 Then
                For Each kvp As KeyValuePair(Of String, String) In dicVariables
                    ' Checkbox and combo option values come from their own configured items, so
                    ' they are pasted in verbatim. A checkbox {FLAG} becomes 1 or 0 without
                    ' quotes. Every other value goes through SubstituteVariable, which quotes or
                    ' escapes it according to where the token sits.
                    If IsListedOptionVariable(kvp.Key) Then
                        sSQL = sSQL.Replace(kvp.Key, kvp.Value)
                    Else
                        sSQL = SubstituteVariable(sSQL, kvp.Key, kvp.Value)
                    End If
                Next
            End If
            ' Substitution happens before the WHERE text is inserted, so tokens inside the range
            ' conditions are never rewritten, and the cleaned query is what gets executed.
            sSQL = InsertWhereClause(sSQL, sWhere)
            sSQL = CleanSQLQuery(sSQL)
            ' A failing query shows its message and leaves tbl empty. The report is still bound to
            ' the empty table and rendered.
            Using cmd As New SqlCommand(sSQL, cnLocal)
                Try
                    Using rdr As SqlDataReader = cmd.ExecuteReader
                        tbl.Load(rdr)
                    End Using
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            End Using
            ' DataMember matches the table name given to tbl when it was created, so the layout's
            ' bindings resolve against REPORT_DATA.
            rptCurrent.DataSource = tbl
            rptCurrent.DataMember = "REPORT_DATA"
            ' Stops the report from prompting for parameters, because the values are supplied by
            ' ApplyRangeParameters and the RangesSummary loop below.
            rptCurrent.RequestParameters = False
        End If
        ' The viewer is bound before the parameters are filled. The pages are only built by
        ' CreateDocument after all values are in place.
        docViewer.DocumentSource = rptCurrent

        ' ---- Set header summary parameter ----
        For Each param As DevExpress.XtraReports.Parameters.Parameter In rptCurrent.Parameters
            ' Every report parameter is hidden from the viewer's parameter panel. RangesSummary is
            ' the one that receives the text built from the filters marked SHOW_IN_HEADER.
            param.Visible = False
            Select Case param.Name
                Case "RangesSummary"
                    param.Value = BuildHeaderSummary()
            End Select
        Next

        ApplyRangeParameters(rptCurrent)
        ' The true argument builds the pages in the background, so the viewer can show pages while
        ' later ones are still being produced.
        rptCurrent.CreateDocument(True)

        GenerateFormTitle()

    End Sub


    ''' <summary>
    ''' Deferred reload used by the option checkboxes. The timer disables itself first, so one
    ''' enable produces exactly one LoadReport on the next tick.
    ''' </summary>
    Private Sub tmrLoadReport_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles tmrLoadReport.Tick

        'Stop the timer.
        tmrLoadReport.Enabled = False
        LoadReport()

    End Sub


    ''' <summary>
    ''' Shows or hides the first watermark's image. Transparency 0 is fully opaque and 255 fully
    ''' transparent. Only watermark index 0 is touched, and nothing happens before a report has been
    ''' loaded.
    ''' </summary>
    Private Sub barCkWithForm_EditValueChanged(sender As Object, e As EventArgs) Handles barCkWithForm.EditValueChanged

        If IsNumeric(rptCurrent.Tag) = True Then
            If barCkWithForm.EditValue = True Then
                If rptCurrent.Watermarks.Count > 0 Then
                    rptCurrent.Watermarks(0).ImageTransparency = 0
                End If
            Else
                If rptCurrent.Watermarks.Count > 0 Then
                    rptCurrent.Watermarks(0).ImageTransparency = 255
                End If
            End If
            docViewer.Refresh()
        End If

        GenerateFormTitle()

    End Sub


    Private Sub cmdPrintClaim_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdPrintClaim.ItemClick

        ' Opens the printer selection dialog for the current report.
        rptCurrent.PrintDialog()

    End Sub


    Private Sub cmdQuickPrint_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdQuickPrint.ItemClick

        ' The empty printer name sends the report straight to the default printer without a
        ' dialog.
        rptCurrent.Print("")

    End Sub


    Private Sub cmdLast_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdLast.ItemClick

        ' Page navigation buttons delegate directly to the document viewer.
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
    ''' Selecting a report only rebuilds its filter and option editors and opens the filter panel.
    ''' The report itself runs when the user presses the run button. A cleared value converts to 0
    ''' and still passes the test.
    ''' </summary>
    Private Sub barlupReport_EditValueChanged(sender As Object, e As EventArgs) Handles barlupReport.EditValueChanged

        Dim iReportUID As Integer = Convert.ToInt32(barlupReport.EditValue)

        If iReportUID > -1 Then
            'Automatically show the ranges when a report is selected
            barCkShowRanges.EditValue = True
            splitPrintReports.Collapsed = False
            GenerateReportControls(iReportUID)
            GenerateFormTitle()

        End If

    End Sub

    ''' <summary>
    ''' Uses the lookup's display text for the selected UID, so the window caption shows the report
    ''' name rather than its number.
    ''' </summary>
    Private Sub GenerateFormTitle()
        Me.Text = lupReport.GetDisplayText(barlupReport.EditValue)
    End Sub


    Private Sub barCkWithForm_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles barCkWithForm.ItemClick

    End Sub


    ''' <summary>
    ''' Same watermark toggle as barCkWithForm, driven by a checkbox item, but it leaves the form
    ''' title alone.
    ''' </summary>
    Private Sub ckIncludeWatermark_CheckedChanged(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles ckIncludeWatermark.CheckedChanged

        If IsNumeric(rptCurrent.Tag) = True Then
            If ckIncludeWatermark.Checked = True Then
                If rptCurrent.Watermarks.Count > 0 Then
                    rptCurrent.Watermarks(0).ImageTransparency = 0
                End If
            Else
                If rptCurrent.Watermarks.Count > 0 Then
                    rptCurrent.Watermarks(0).ImageTransparency = 255
                End If
            End If
            docViewer.Refresh()
        End If

    End Sub


    ''' <summary>
    ''' Starting the timer defers the reload until after the check-state change has finished. It
    ''' only happens once a report has been loaded.
    ''' </summary>
    Private Sub ckShowAging_CheckedChanged(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles ckShowAging.CheckedChanged

        If IsNumeric(rptCurrent.Tag) = True Then tmrLoadReport.Enabled = True

    End Sub


    Private Sub ckShowDunning_CheckedChanged(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles ckShowSummary.CheckedChanged

        If IsNumeric(rptCurrent.Tag) = True Then tmrLoadReport.Enabled = True

    End Sub


    Private Sub ckShowStandard_CheckedChanged(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs)

        If IsNumeric(rptCurrent.Tag) = True Then tmrLoadReport.Enabled = True

    End Sub

    ''' <summary>
    ''' Exports the current report to a PDF in the common application data folder and opens it. The
    ''' folder is created on first use.
    ''' </summary>
    Private Sub cmdExportToPDF_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdExportToPDF.ItemClick

        If rptCurrent.Tag > -1 Then
            Dim sPath As String = EndingSlash(Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData)) & "SELRABEX\PHX\"
            Dim sFilename As String
            If Directory.Exists(sPath) = False Then
                Directory.CreateDirectory(sPath)
            End If

            ' The name is stamped to the second as "Statements_yyyyMMdd HHmmss.pdf". Two exports
            ' within the same second would reuse one name, and the delete below clears the earlier
            ' file first.
            sFilename = "Statements" + "_" + DateTime.Now.ToString("yyyyMMdd HHmmss") + ".pdf"
            'rptCurrent.Tag is the ID value from the report header table
            If File.Exists(sPath & sFilename) = True Then
                File.Delete(sPath & sFilename)
            End If
            rptCurrent.ExportToPdf(sPath & sFilename)
            ' UseShellExecute lets Windows open the PDF with whatever application is associated
            ' with the extension, instead of trying to run the file as a program.
            Using p As New Process()
                p.StartInfo.FileName = sPath & sFilename
                p.StartInfo.UseShellExecute = True
                p.Start()
            End Using

        End If

    End Sub


    ''' <summary>
    ''' Rebuilds the filter panel for one report. The root becomes a one-cell table holding a single
    ''' tabbed group, with the Options page (when any options exist) added before the range pages.
    ''' BeginUpdate/EndUpdate batch the many item additions into one layout pass.
    ''' </summary>
    Private Sub GenerateReportControls(iReportUID As Integer)

        ' Clear existing controls
        dicOptionControls.Clear()
        dicRangeControls.Clear()
        lcRanges.BeginUpdate()
        lcRanges.Clear()

        ' Set root group to use Table layout mode
        lcRanges.Root.LayoutMode = DevExpress.XtraLayout.Utils.LayoutMode.Table
        lcRanges.Root.OptionsTableLayoutGroup.ColumnDefinitions.Clear()
        lcRanges.Root.OptionsTableLayoutGroup.RowDefinitions.Clear()

        ' Define column definitions on the root group
        Dim colDef As New DevExpress.XtraLayout.ColumnDefinition
        colDef.SizeType = Windows.Forms.SizeType.Percent
        colDef.Width = 100
        lcRanges.Root.OptionsTableLayoutGroup.ColumnDefinitions.Add(colDef)

        ' Define row definitions on the root group for screen real estate
        Dim rowDef As New DevExpress.XtraLayout.RowDefinition
        rowDef.SizeType = Windows.Forms.SizeType.Percent
        rowDef.Height = 100
        lcRanges.Root.OptionsTableLayoutGroup.RowDefinitions.Add(rowDef)

        ' Add TabbedControlGroup for option and range tabs at row 0
        tabbedGroup = lcRanges.Root.AddTabbedGroup()
        tabbedGroup.OptionsTableLayoutItem.RowIndex = 0
        tabbedGroup.OptionsTableLayoutItem.ColumnIndex = 0

        ' Add Options tab if report has options
        GenerateOptionControls(iReportUID)

        ' Add range tabs
        GenerateRangeControls(iReportUID)

        ' Activate the first tab
        If tabbedGroup.TabPages.Count > 0 Then
            tabbedGroup.SelectedTabPage = tabbedGroup.TabPages(0)
        End If

        lcRanges.EndUpdate()

    End Sub

    ''' <summary>
    ''' Loads the REPORT_OPTIONS rows for the report in OPTION_ORDER and adds one label and editor
    ''' row per option on a single Options tab. A query error or zero rows produces no tab at all.
    ''' </summary>
    Private Sub GenerateOptionControls(iReportUID As Integer)

        Dim tblOptions As New DataTable("OPTIONS")

        ' Query report options
        Using cmd As New SqlCommand("SELECT * FROM REPORT_OPTIONS WHERE REPORT_UID=@UID ORDER BY OPTION_ORDER", cnLocal)
            cmd.Parameters.AddWithValue("@UID", iReportUID)
            Try
                Using rdr As SqlDataReader = cmd.ExecuteReader
                    tblOptions.Load(rdr)
                End Using
            Catch ex As Exception
                MsgBox("Error loading report options: " & ex.Message)
                Return
            End Try
        End Using

        ' If no options, don't create an Options tab at all
        If tblOptions.Rows.Count = 0 Then Return

        ' Add Options tab
        AddOptionsTab()

        ' For each option row
        For Each row As DataRow In tblOptions.Rows
            ' Rows keep OPTION_ORDER because each call appends the next table row to
            ' currentOptionsGroup.
            AddOptionControl(row)
        Next

        ' Add spacer row to push options to top
        AddOptionsTabSpacer()

    End Sub

    ''' <summary>
    ''' Loads the REPORT_RANGES rows in RANGE_ORDER and lays them out on "Filters" and, past ten
    ''' rows, on additional "More Ranges" pages. An error or zero rows produces no filter tab.
    ''' </summary>
    Private Sub GenerateRangeControls(iReportUID As Integer)

        Dim tblRanges As New DataTable("RANGES")

        ' Query report ranges
        Using cmd As New SqlCommand("SELECT * FROM REPORT_RANGES WHERE REPORT_UID=@UID ORDER BY RANGE_ORDER", cnLocal)
            cmd.Parameters.AddWithValue("@UID", iReportUID)
            Try
                Using rdr As SqlDataReader = cmd.ExecuteReader
                    tblRanges.Load(rdr)
                End Using
            Catch ex As Exception
                MsgBox("Error loading report ranges: " & ex.Message)
                Return
            End Try
        End Using

        ' If no ranges, don't create a Filters tab at all
        If tblRanges.Rows.Count = 0 Then Return

        ' Add first tab for filters
        AddFilterTab("Filters")
        ' The counter restarts for the new page. AddRangeControl compares it with
        ' MAX_RANGES_PER_TAB before placing each row.
        iCurrentTabRangeCount = 0

        ' For each range row
        For Each row As DataRow In tblRanges.Rows
            AddRangeControl(row)
        Next

        ' Add spacer row to push ranges to top
        AddTabSpacer()

    End Sub

    ''' <summary>
    ''' Opens a new filter page and makes it currentTabGroup. It has four columns: a fixed 90-pixel
    ''' exclude column, two 50% columns for the From and To editors (or the spanning token edit),
    ''' and a fixed 90-pixel Multiselect checkbox column.
    ''' </summary>
    Private Sub AddFilterTab(sTitle As String)
        currentTabGroup = tabbedGroup.AddTabPage()
        currentTabGroup.Text = sTitle
        currentTabGroup.LayoutMode = DevExpress.XtraLayout.Utils.LayoutMode.Table
        currentTabGroup.OptionsTableLayoutGroup.ColumnDefinitions.Clear()
        currentTabGroup.OptionsTableLayoutGroup.RowDefinitions.Clear()

        ' Column definitions within this tab
        Dim colDef0 As New DevExpress.XtraLayout.ColumnDefinition
        colDef0.SizeType = Windows.Forms.SizeType.Absolute
        colDef0.Width = 90
        currentTabGroup.OptionsTableLayoutGroup.ColumnDefinitions.Add(colDef0)

        Dim colDef1 As New DevExpress.XtraLayout.ColumnDefinition
        colDef1.SizeType = Windows.Forms.SizeType.Percent
        colDef1.Width = 50
        currentTabGroup.OptionsTableLayoutGroup.ColumnDefinitions.Add(colDef1)

        Dim colDef2 As New DevExpress.XtraLayout.ColumnDefinition
        colDef2.SizeType = Windows.Forms.SizeType.Percent
        colDef2.Width = 50
        currentTabGroup.OptionsTableLayoutGroup.ColumnDefinitions.Add(colDef2)

        Dim colDef3 As New DevExpress.XtraLayout.ColumnDefinition
        colDef3.SizeType = Windows.Forms.SizeType.Absolute
        colDef3.Width = 90
        currentTabGroup.OptionsTableLayoutGroup.ColumnDefinitions.Add(colDef3)
    End Sub

    ''' <summary>
    ''' Appends a 100% row holding an empty item that spans all four columns. The auto-sized range
    ''' rows above stay at their natural height instead of stretching to fill the page.
    ''' </summary>
    Private Sub AddTabSpacer()
        ' Add spacer row to push ranges to top of tab
        Dim spacerDef As New DevExpress.XtraLayout.RowDefinition
        spacerDef.SizeType = Windows.Forms.SizeType.Percent
        spacerDef.Height = 100
        currentTabGroup.OptionsTableLayoutGroup.RowDefinitions.Add(spacerDef)

        Dim spacer As New DevExpress.XtraLayout.EmptySpaceItem
        currentTabGroup.Add(spacer)
        spacer.OptionsTableLayoutItem.RowIndex = currentTabGroup.OptionsTableLayoutGroup.RowDefinitions.Count - 1
        spacer.OptionsTableLayoutItem.ColumnIndex = 0
        spacer.OptionsTableLayoutItem.ColumnSpan = 4
    End Sub

    ''' <summary>
    ''' Reads one REPORT_RANGES row into a RangeControlSet and places its editors in a new
    ''' auto-sized row of the current filter page. When the page already holds MAX_RANGES_PER_TAB
    ''' ranges, the page is closed with a spacer and a "More Ranges" page is opened first.
    ''' </summary>
    Private Sub AddRangeControl(row As DataRow)
        ' Check if we need to add a new tab
        If iCurrentTabRangeCount >= MAX_RANGES_PER_TAB Then
            ' Add a "More Ranges" tab with spacer from previous tab
            AddTabSpacer()
            AddFilterTab("More Ranges")
            iCurrentTabRangeCount = 0
        End If

        Dim rcs As New RangeControlSet
        ' UID and RANGE_TYPE are converted without a DBNull check. The flag and default columns
        ' below fall back to False, 0 or an empty string when they are null.
        rcs.RangeUID = Convert.ToInt32(row("UID"))
        rcs.RangeType = Convert.ToInt32(row("RANGE_TYPE"))
        rcs.RangeLabel = row("RANGE_LABEL").ToString()
        rcs.RangeField = row("RANGE_FIELD").ToString()
        ' ToString on a DBNull gives an empty string, so an unset parameter name compares equal to
        ' "" in ApplyRangeParameters and is skipped there.
        rcs.LeftParameter = row("LEFT_PARAMETER").ToString()
        rcs.RightParameter = row("RIGHT_PARAMETER").ToString()
        rcs.AllowExclude = If(IsDBNull(row("ALLOW_EXCLUDE")), False, Convert.ToBoolean(row("ALLOW_EXCLUDE")))
        rcs.MultiSelect = If(IsDBNull(row("MULTI_SELECT")), 0, Convert.ToInt32(row("MULTI_SELECT")))
        rcs.IsRequired = If(IsDBNull(row("IS_REQUIRED")), False, Convert.ToBoolean(row("IS_REQUIRED")))
        rcs.ShowInHeader = If(IsDBNull(row("SHOW_IN_HEADER")), False, Convert.ToBoolean(row("SHOW_IN_HEADER")))
        rcs.DefaultLow = If(IsDBNull(row("DEFAULT_LOW")), "", row("DEFAULT_LOW").ToString())
        rcs.DefaultHigh = If(IsDBNull(row("DEFAULT_HIGH")), "", row("DEFAULT_HIGH").ToString())

        ' The row index is taken before the new definition is added, so the first range on a page
        ' lands in row 0, the second in row 1, and so on.
        Dim rowIndex As Integer = currentTabGroup.OptionsTableLayoutGroup.RowDefinitions.Count
        Dim rowDef As New DevExpress.XtraLayout.RowDefinition
        rowDef.SizeType = Windows.Forms.SizeType.AutoSize
        currentTabGroup.OptionsTableLayoutGroup.RowDefinitions.Add(rowDef)

        ' Exclude combo in column 0 (hidden when exclude not allowed)
        If rcs.AllowExclude Then
            Dim cboExclude As New DevExpress.XtraEditors.ComboBoxEdit
            cboExclude.Properties.Items.AddRange({"Include", "Exclude"})
            cboExclude.SelectedIndex = 0
            rcs.ExcludeCombo = cboExclude

            Dim lciExclude As New DevExpress.XtraLayout.LayoutControlItem
            lciExclude.Control = cboExclude
            lciExclude.TextVisible = False
            rcs.LciExclude = lciExclude
            currentTabGroup.Add(lciExclude)
            lciExclude.OptionsTableLayoutItem.RowIndex = rowIndex
            lciExclude.OptionsTableLayoutItem.ColumnIndex = 0
        Else
            ' Add empty space item to fill column 0 when exclude not allowed
            Dim lciSpacer As New DevExpress.XtraLayout.EmptySpaceItem
            currentTabGroup.Add(lciSpacer)
            lciSpacer.OptionsTableLayoutItem.RowIndex = rowIndex
            lciSpacer.OptionsTableLayoutItem.ColumnIndex = 0
        End If

        ' Range value controls in columns 1-2
        Select Case rcs.RangeType
            Case 0 ' Textbox
                AddTextboxRange(row, rcs, rowIndex)
            Case 1 ' LookUpEdit
                AddLookupRange(row, rcs, rowIndex)
            Case 2 ' Date
                AddDateRange(row, rcs, rowIndex)
        End Select

        ' Multiselect checkbox in column 3
        Dim chkMulti As New DevExpress.XtraEditors.CheckEdit
        chkMulti.Text = "Multiselect"
        ' MULTI_SELECT encodes the start state. 0 starts unchecked and editable, 1 checked and
        ' editable, 2 checked and locked. 3 (or above) is unchecked and locked, and for 3 and
        ' above the helpers create no token edit.
        chkMulti.Checked = (rcs.MultiSelect = 1 OrElse rcs.MultiSelect = 2)
        chkMulti.Enabled = (rcs.MultiSelect = 0 OrElse rcs.MultiSelect = 1)
        rcs.MultiCheckbox = chkMulti
        ' The handler has no range UID, so it finds the owning set by comparing checkbox
        ' references in dicRangeControls.
        AddHandler chkMulti.CheckedChanged, AddressOf MultiCheckbox_CheckedChanged

        Dim lciMultiCheck As New DevExpress.XtraLayout.LayoutControlItem
        lciMultiCheck.Control = chkMulti
        lciMultiCheck.TextVisible = False
        rcs.LciMultiCheck = lciMultiCheck
        currentTabGroup.Add(lciMultiCheck)
        lciMultiCheck.OptionsTableLayoutItem.RowIndex = rowIndex
        lciMultiCheck.OptionsTableLayoutItem.ColumnIndex = 3

        ' Set initial visibility of range pairs vs multi-select control
        Dim bMultiChecked As Boolean = (rcs.MultiSelect = 1 OrElse rcs.MultiSelect = 2)
        If rcs.LciLow IsNot Nothing Then rcs.LciLow.Visibility = If(bMultiChecked, DevExpress.XtraLayout.Utils.LayoutVisibility.Never, DevExpress.XtraLayout.Utils.LayoutVisibility.Always)
        If rcs.LciHigh IsNot Nothing Then rcs.LciHigh.Visibility = If(bMultiChecked, DevExpress.XtraLayout.Utils.LayoutVisibility.Never, DevExpress.XtraLayout.Utils.LayoutVisibility.Always)
        If rcs.LciMulti IsNot Nothing Then rcs.LciMulti.Visibility = If(bMultiChecked, DevExpress.XtraLayout.Utils.LayoutVisibility.Always, DevExpress.XtraLayout.Utils.LayoutVisibility.Never)

        ' The indexer assignment means a repeated range UID replaces the earlier set in the
        ' dictionary, while the earlier controls stay on the page.
        dicRangeControls(rcs.RangeUID) = rcs

        iCurrentTabRangeCount += 1
    End Sub

    ''' <summary>
    ''' Adds a free-text From/To pair in columns 1 and 2. When multi-select is allowed it also adds
    ''' a token edit spanning both columns in the same row, and only one of the two is visible at a
    ''' time.
    ''' </summary>
    Private Sub AddTextboxRange(row As DataRow, rcs As RangeControlSet, iRow As Integer)
        ' Low control
        Dim txtLow As New DevExpress.XtraEditors.TextEdit
        If rcs.DefaultLow <> "" Then
            txtLow.EditValue = rcs.DefaultLow
        End If

        Dim lciLow As New DevExpress.XtraLayout.LayoutControlItem
        lciLow.Text = rcs.RangeLabel & " From"
        lciLow.Control = txtLow
        currentTabGroup.Add(lciLow)
        lciLow.OptionsTableLayoutItem.RowIndex = iRow
        lciLow.OptionsTableLayoutItem.ColumnIndex = 1

        rcs.LowControl = txtLow
        rcs.LciLow = lciLow

        ' High control
        Dim txtHigh As New DevExpress.XtraEditors.TextEdit
        If rcs.DefaultHigh <> "" Then
            txtHigh.EditValue = rcs.DefaultHigh
        End If
        Dim lciHigh As New DevExpress.XtraLayout.LayoutControlItem
        lciHigh.Text = rcs.RangeLabel & " To"
        lciHigh.Control = txtHigh
        currentTabGroup.Add(lciHigh)
        lciHigh.OptionsTableLayoutItem.RowIndex = iRow
        lciHigh.OptionsTableLayoutItem.ColumnIndex = 2

        rcs.HighControl = txtHigh
        rcs.LciHigh = lciHigh

        ' When the To box gets focus while empty, RangeHighControl_GotFocus copies the From value
        ' into it.
        AddHandler txtHigh.GotFocus, AddressOf RangeHighControl_GotFocus

        ' Multi-select token edit control
        If rcs.MultiSelect < 3 Then
            ' TokenList mode lets the user type arbitrary values as tokens, since a text range has
            ' no data source to pick from.
            Dim tknMulti As New DevExpress.XtraEditors.TokenEdit
            tknMulti.Properties.EditMode = DevExpress.XtraEditors.TokenEditMode.TokenList

            Dim lciMulti As New DevExpress.XtraLayout.LayoutControlItem
            lciMulti.Text = rcs.RangeLabel
            lciMulti.Control = tknMulti
            currentTabGroup.Add(lciMulti)
            lciMulti.OptionsTableLayoutItem.RowIndex = iRow
            lciMulti.OptionsTableLayoutItem.ColumnIndex = 1
            lciMulti.OptionsTableLayoutItem.ColumnSpan = 2

            rcs.MultiControl = tknMulti
            rcs.LciMulti = lciMulti
        End If
    End Sub

    ''' <summary>
    ''' Adds a From/To pair of date editors shown and edited as MM/dd/yyyy. No multi-select token
    ''' edit is ever created for dates.
    ''' </summary>
    Private Sub AddDateRange(row As DataRow, rcs As RangeControlSet, iRow As Integer)
        ' Low date control
        Dim dtpLow As New DevExpress.XtraEditors.DateEdit
        dtpLow.Properties.DisplayFormat.FormatString = "MM/dd/yyyy"
        dtpLow.Properties.EditFormat.FormatString = "MM/dd/yyyy"

        If rcs.DefaultLow <> "" Then
            ' Defaults may be placeholder tokens such as {MONTH_START} or a literal date. An
            ' unrecognised default resolves to Nothing and leaves the editor empty.
            dtpLow.EditValue = ResolveDateDefault(rcs.DefaultLow)
        Else
            ' With no default the editor starts with an empty value, and GetEditValue then reads
            ' the range as blank.
            dtpLow.EditValue = ""

        End If

        Dim lciLow As New DevExpress.XtraLayout.LayoutControlItem
        lciLow.Text = rcs.RangeLabel & " From"
        lciLow.Control = dtpLow
        currentTabGroup.Add(lciLow)
        lciLow.OptionsTableLayoutItem.RowIndex = iRow
        lciLow.OptionsTableLayoutItem.ColumnIndex = 1

        rcs.LowControl = dtpLow
        rcs.LciLow = lciLow

        ' High date control
        Dim dtpHigh As New DevExpress.XtraEditors.DateEdit
        dtpHigh.Properties.DisplayFormat.FormatString = "MM/dd/yyyy"
        dtpHigh.Properties.EditFormat.FormatString = "MM/dd/yyyy"

        If rcs.DefaultHigh <> "" Then
            dtpHigh.EditValue = ResolveDateDefault(rcs.DefaultHigh)
        Else
            dtpHigh.EditValue = ""
        End If

        Dim lciHigh As New DevExpress.XtraLayout.LayoutControlItem
        lciHigh.Text = rcs.RangeLabel & " To"
        lciHigh.Control = dtpHigh
        currentTabGroup.Add(lciHigh)
        lciHigh.OptionsTableLayoutItem.RowIndex = iRow
        lciHigh.OptionsTableLayoutItem.ColumnIndex = 2

        rcs.HighControl = dtpHigh
        rcs.LciHigh = lciHigh

        AddHandler dtpHigh.GotFocus, AddressOf RangeHighControl_GotFocus
    End Sub

    ''' <summary>
    ''' Maps placeholder defaults to dates relative to Today, ignoring case. Anything else is tried
    ''' as a literal date in the current culture, and Nothing is returned when it does not parse.
    ''' </summary>
    Private Function ResolveDateDefault(sDefault As String) As Object
        ' Translates a default value string to an actual Date for DevExpress date controls
        If sDefault = "" Then Return Nothing
        Select Case sDefault.ToUpper()
            Case "{MONTH_START}"
                Return New Date(Today.Year, Today.Month, 1)
            Case "{MONTH_END}"
                Return New Date(Today.Year, Today.Month, Date.DaysInMonth(Today.Year, Today.Month))
            Case "{YEAR_START}"
                Return New Date(Today.Year, 1, 1)
            Case "{YEAR_END}"
                Return New Date(Today.Year, 12, 31)
            Case "{LAST_MONTH_START}"
                ' AddMonths(-1) carries the year back, so in month 1 this yields the first day of
                ' month 12 of the previous year.
                Dim dLast = Today.AddMonths(-1)
                Return New Date(dLast.Year, dLast.Month, 1)
            Case "{LAST_MONTH_END}"
                ' Stepping one day back from the first of the current month gives the last day of
                ' the previous month, whatever its length.
                Return New Date(Today.Year, Today.Month, 1).AddDays(-1)
            Case "{LAST_YEAR_START}"
                Return New Date(Today.Year - 1, 1, 1)
            Case "{LAST_YEAR_END}"
                Return New Date(Today.Year - 1, 12, 31)
            Case "{QUARTER_START}"
                ' Integer division groups the months in threes. For month 8, (8-1)\3 = 2 and 2*3+1
                ' = 7, so the quarter starts in month 7. The QUARTER_END case adds three months to
                ' that start and subtracts a day, giving the last day of month 9.
                Dim iQStart = ((Today.Month - 1) \ 3) * 3 + 1
                Return New Date(Today.Year, iQStart, 1)
            Case "{QUARTER_END}"
                Dim iQStart = ((Today.Month - 1) \ 3) * 3 + 1
                Return New Date(Today.Year, iQStart, 1).AddMonths(3).AddDays(-1)
            Case "{TODAY}"
                Return Today
            Case "{YESTERDAY}"
                Return Today.AddDays(-1)
            Case Else
                ' Try to parse as a literal date
                If IsDate(sDefault) Then Return Convert.ToDateTime(sDefault)
                Return Nothing
        End Select
    End Function


    ''' <summary>
    ''' Runs the range's LOOKUP_SQL and binds the result to the From and To lookups and, when
    ''' allowed, a token edit, all sharing one DataTable. The first result column is the value, and
    ''' it is also used as the display member.
    ''' </summary>
    Private Sub AddLookupRange(row As DataRow, rcs As RangeControlSet, iRow As Integer)

        Dim sLookupSQL As String = row("LOOKUP_SQL").ToString().Trim()
        Dim tbl As New DataTable()

        ' A blank LOOKUP_SQL or a failed query leaves tbl with no columns. The member names then
        ' become empty strings and the editors have nothing to list.
        If sLookupSQL <> "" Then
            Using cmd As New SqlCommand(sLookupSQL, cnLocal)
                Try
                    Using rdr As SqlDataReader = cmd.ExecuteReader
                        tbl.Load(rdr)
                    End Using
                Catch ex As Exception
                    MsgBox("Error loading lookup for " & rcs.RangeLabel & ": " & ex.Message)
                End Try
            End Using
        End If

        ' Get value/display member names from first two columns
        Dim sValueMember As String = If(tbl.Columns.Count > 0, tbl.Columns(0).ColumnName, "")
        Dim sDisplayMember As String = If(tbl.Columns.Count > 1, tbl.Columns(1).ColumnName, sValueMember)

        ' Build search columns array (empty for single column source => single column popup)
        Dim listSearchColumns As New List(Of String)
        ' Every column after the first is passed as a search column. A one-column result gives an
        ' empty array.
        For i As Integer = 1 To tbl.Columns.Count - 1
            listSearchColumns.Add(tbl.Columns(i).ColumnName)
        Next
        Dim sSearchColumns() As String = listSearchColumns.ToArray()

        ' Low lookup control
        Dim lueLow As New phxLookupEdit
        lueLow.Properties.DataSource = tbl
        lueLow.Properties.DisplayMember = sValueMember
        lueLow.Properties.ValueMember = sValueMember
        lueLow.Properties.ShowHeader = True
        lueLow.Properties.BestFitMode = DevExpress.XtraEditors.Controls.BestFitMode.BestFitResizePopup
        lueLow.SearchColumns = sSearchColumns

        If rcs.DefaultLow <> "" Then
            ' The default is stored as text, so it only selects a row when it equals the
            ' value-column entry after conversion by the editor.
            lueLow.EditValue = rcs.DefaultLow
        End If

        Dim lciLow As New DevExpress.XtraLayout.LayoutControlItem
        lciLow.Text = rcs.RangeLabel & " From"
        lciLow.Control = lueLow
        currentTabGroup.Add(lciLow)
        lciLow.OptionsTableLayoutItem.RowIndex = iRow
        lciLow.OptionsTableLayoutItem.ColumnIndex = 1

        rcs.LowControl = lueLow
        rcs.LciLow = lciLow

        ' High lookup control
        Dim lueHigh As New phxLookupEdit
        lueHigh.Properties.DataSource = tbl
        lueHigh.Properties.DisplayMember = sValueMember
        lueHigh.Properties.ValueMember = sValueMember
        lueHigh.Properties.ShowHeader = True
        lueHigh.Properties.BestFitMode = DevExpress.XtraEditors.Controls.BestFitMode.BestFitResizePopup
        lueHigh.SearchColumns = sSearchColumns

        If rcs.DefaultHigh <> "" Then
            lueHigh.EditValue = rcs.DefaultHigh
        End If

        Dim lciHigh As New DevExpress.XtraLayout.LayoutControlItem
        lciHigh.Text = rcs.RangeLabel & " To"
        lciHigh.Control = lueHigh
        currentTabGroup.Add(lciHigh)
        lciHigh.OptionsTableLayoutItem.RowIndex = iRow
        lciHigh.OptionsTableLayoutItem.ColumnIndex = 2

        rcs.HighControl = lueHigh
        rcs.LciHigh = lciHigh

        ' Same From-to-To copy on focus as for text ranges.
        AddHandler lueHigh.GotFocus, AddressOf RangeHighControl_GotFocus

        ' Multi-select token edit control
        If rcs.MultiSelect < 3 Then
            Dim tknMulti As New DevExpress.XtraEditors.TokenEdit
            tknMulti.Properties.DataSource = tbl
            tknMulti.Properties.DisplayMember = sValueMember
            tknMulti.Properties.ValueMember = sValueMember
            ' Manual mode limits the token edit to picking entries from the shared lookup table
            ' rather than typing free tokens.
            tknMulti.Properties.EditMode = DevExpress.XtraEditors.TokenEditMode.Manual

            Dim lciMulti As New DevExpress.XtraLayout.LayoutControlItem
            lciMulti.Text = rcs.RangeLabel
            lciMulti.Control = tknMulti
            currentTabGroup.Add(lciMulti)
            lciMulti.OptionsTableLayoutItem.RowIndex = iRow
            lciMulti.OptionsTableLayoutItem.ColumnIndex = 1
            lciMulti.OptionsTableLayoutItem.ColumnSpan = 2

            rcs.MultiControl = tknMulti
            rcs.LciMulti = lciMulti
        End If

    End Sub

    ''' <summary>
    ''' Swaps the visible editors of one range when its Multiselect box changes. Checked shows the
    ''' token edit and hides From and To, unchecked does the reverse. BuildWhereClause later reads
    ''' that visibility to choose between IN and BETWEEN logic.
    ''' </summary>
    Private Sub MultiCheckbox_CheckedChanged(sender As Object, e As EventArgs)
        Dim chk As DevExpress.XtraEditors.CheckEdit = TryCast(sender, DevExpress.XtraEditors.CheckEdit)
        If chk Is Nothing Then Exit Sub
        ' Find the range control set that owns this checkbox
        For Each kvp As KeyValuePair(Of Integer, RangeControlSet) In dicRangeControls
            If kvp.Value.MultiCheckbox Is chk Then
                Dim bChecked As Boolean = chk.Checked
                ' Toggle visibility between range fields (low/high) and multi-select token edit
                If kvp.Value.LciLow IsNot Nothing Then kvp.Value.LciLow.Visibility = If(bChecked, DevExpress.XtraLayout.Utils.LayoutVisibility.Never, DevExpress.XtraLayout.Utils.LayoutVisibility.Always)
                If kvp.Value.LciHigh IsNot Nothing Then kvp.Value.LciHigh.Visibility = If(bChecked, DevExpress.XtraLayout.Utils.LayoutVisibility.Never, DevExpress.XtraLayout.Utils.LayoutVisibility.Always)
                If kvp.Value.LciMulti IsNot Nothing Then kvp.Value.LciMulti.Visibility = If(bChecked, DevExpress.XtraLayout.Utils.LayoutVisibility.Always, DevExpress.XtraLayout.Utils.LayoutVisibility.Never)
                Exit For
            End If
        Next
    End Sub


    ''' <summary>
    ''' Fills an empty To editor with the From value when it gains focus. Entering 5 in From and
    ''' tabbing into To gives 5 to 5, which BuildWhereClause writes as "= 5". A To editor that
    ''' already has a value is left alone.
    ''' </summary>
    Private Sub RangeHighControl_GotFocus(ByVal sender As Object, ByVal e As EventArgs)
        Dim ctl As Windows.Forms.Control = TryCast(sender, Windows.Forms.Control)
        If ctl Is Nothing Then Exit Sub
        Dim sValue As String = ""
        If TypeOf ctl Is DevExpress.XtraEditors.BaseEdit Then
            sValue = Convert.ToString(DirectCast(ctl, DevExpress.XtraEditors.BaseEdit).EditValue)
        Else
            sValue = ctl.Text
        End If
        If sValue <> "" Then Exit Sub

        For Each kvp As KeyValuePair(Of Integer, RangeControlSet) In dicRangeControls
            If kvp.Value.HighControl Is ctl Then
                If kvp.Value.LowControl IsNot Nothing Then
                    ' BaseEdit controls copy the raw EditValue, so dates and lookup keys keep
                    ' their type instead of passing through text.
                    If TypeOf ctl Is DevExpress.XtraEditors.BaseEdit AndAlso TypeOf kvp.Value.LowControl Is DevExpress.XtraEditors.BaseEdit Then
                        DirectCast(ctl, DevExpress.XtraEditors.BaseEdit).EditValue = DirectCast(kvp.Value.LowControl, DevExpress.XtraEditors.BaseEdit).EditValue
                    Else
                        ctl.Text = kvp.Value.LowControl.Text
                    End If
                End If
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' Turns each range into at most one SQL condition. Multi-select mode (token edit visible) uses
    ''' = or IN, and range mode uses = or BETWEEN, each negated by the Exclude choice. Blank ranges
    ''' add nothing unless required, in which case a message is shown and Nothing is returned.
    ''' </summary>
    Private Function BuildWhereClause() As List(Of String)

        ' Returns a list of SQL condition clauses from range controls
        ' Returns Nothing if validation fails
        Dim listConditions As New List(Of String)

        For Each kvp As KeyValuePair(Of Integer, RangeControlSet) In dicRangeControls
            Dim rcs As RangeControlSet = kvp.Value
            ' Ranges without an exclude combo are always treated as Include.
            Dim bExclude As Boolean = (rcs.ExcludeCombo IsNot Nothing AndAlso rcs.ExcludeCombo.SelectedIndex = 1)

            ' Multi-select mode is active when the multi-select tokenEdit is visible
            If rcs.MultiControl IsNot Nothing AndAlso rcs.LciMulti.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Always Then
                Dim listValues As New List(Of String)
                Dim bNumeric As Boolean = IsTokenValueNumeric(rcs.MultiControl)
                For Each token As DevExpress.XtraEditors.TokenEditToken In rcs.MultiControl.SelectedItems
                    Dim sVal As String = Convert.ToString(token.Value)
                    If sVal <> "" Then
                        ' Values stay bare only when the lookup's value column is numeric and the
                        ' token parses as a number. Otherwise they are quoted with embedded quotes
                        ' doubled, so O'Neil becomes 'O''Neil'.
                        listValues.Add(If(bNumeric AndAlso IsNumericLiteral(sVal), sVal, "'" & sVal.Replace("'", "''") & "'"))
                    End If
                Next
                If listValues.Count = 0 Then
                    If rcs.IsRequired Then
                        MsgBox(rcs.RangeLabel & " is required.")
                        Return Nothing
                    End If
                Else
                    ' One token gives FIELD = 'A' (or <>), and several give FIELD IN ('A', 'B')
                    ' (or NOT IN).
                    If listValues.Count = 1 Then
                        Dim sOp As String = If(bExclude, "<>", "=")
                        listConditions.Add(rcs.RangeField & " " & sOp & " " & listValues(0))
                    Else
                        Dim sOp As String = If(bExclude, "NOT IN", "IN")
                        listConditions.Add(rcs.RangeField & " " & sOp & " (" & String.Join(", ", listValues) & ")")
                    End If
                End If
            Else
                Dim sVal1 As String = GetEditValue(rcs.LowControl)
                Dim sVal2 As String = GetEditValue(rcs.HighControl)

                If sVal1 = "" AndAlso sVal2 = "" Then
                    If rcs.IsRequired Then
                        MsgBox(rcs.RangeLabel & " is required.")
                        Return Nothing
                    End If
                Else
                    ' NeedsQuoting is true for text and date ranges and for lookups with a
                    ' non-numeric value column. A quoted range wraps every value, so text 100
                    ' becomes '100'. An integer lookup leaves 100 bare, and any value that fails
                    ' IsNumericLiteral is quoted regardless.
                    Dim bNumeric As Boolean = NeedsQuoting(rcs.LowControl, rcs.RangeType)
                    ' Date values come from GetEditValue as the DateTime's ToString text in the
                    ' current culture, and that text is what ends up inside the quotes.
                    Dim sQuoted1 As String = If(sVal1 <> "" AndAlso (bNumeric OrElse Not IsNumericLiteral(sVal1)), "'" & sVal1.Replace("'", "''") & "'", sVal1)
                    Dim sQuoted2 As String = If(sVal2 <> "" AndAlso (bNumeric OrElse Not IsNumericLiteral(sVal2)), "'" & sVal2.Replace("'", "''") & "'", sVal2)

                    ' A single-sided or equal pair becomes FIELD = value, using whichever side is
                    ' filled. Low 1 and high 5 on an integer lookup give FIELD BETWEEN 1 AND 5, or
                    ' NOT BETWEEN when Exclude is chosen.
                    If sVal1 = sVal2 OrElse sVal2 = "" OrElse sVal1 = "" Then
                        Dim sVal As String = If(sVal1 <> "", sQuoted1, sQuoted2)
                        Dim sOp As String = If(bExclude, "<>", "=")
                        Dim sField As String = rcs.RangeField
                        listConditions.Add(sField & " " & sOp & " " & sVal)
                    Else
                        Dim sOp As String = If(bExclude, "NOT BETWEEN", "BETWEEN")
                        listConditions.Add(rcs.RangeField & " " & sOp & " " & sQuoted1 & " AND " & sQuoted2)
                    End If
                End If
            End If
        Next

        Return listConditions

    End Function

    ''' <summary>
    ''' Uses the invariant culture with NumberStyles.Float, so 1e3, -2.5 and surrounding spaces
    ''' parse while 1,000 and an empty string do not.
    ''' </summary>
    Private Function IsNumericLiteral(sValue As String) As Boolean
        Dim dTmp As Decimal
        Return Decimal.TryParse(sValue, NumberStyles.Float, CultureInfo.InvariantCulture, dTmp)
    End Function

    ''' <summary>
    ''' True when any option bound to this variable is a checkbox (type 0) or combo (type 1). Those
    ''' values are then pasted into the SQL by plain Replace without quoting.
    ''' </summary>
    Private Function IsListedOptionVariable(sVariable As String) As Boolean
        ' Checkbox and combo options only produce values from their own configured items
        For Each ocs As OptionControlSet In dicOptionControls.Values
            If ocs.VariableName = sVariable AndAlso (ocs.OptionType = 0 OrElse ocs.OptionType = 1) Then Return True
        Next
        Return False
    End Function

    ''' <summary>
    ''' Replaces every occurrence of sToken, choosing the form per occurrence. When the count of
    ''' quote characters before it is odd, the token sits inside a string literal and gets the value
    ''' with quotes doubled. Otherwise an all-numeric value is emitted bare and anything else is
    ''' emitted as a quoted literal. In "A = {X} AND B LIKE '%{X}%'" with O'Neil, the result is A =
    ''' 'O''Neil' AND B LIKE '%O''Neil%'.
    ''' </summary>
    Private Function SubstituteVariable(sSQL As String, sToken As String, sValue As String) As String
        ' Inside a quoted literal the value is embedded with doubled quotes;
        ' elsewhere it is emitted as a number (or number list) or as a string literal
        Dim bAllNumeric As Boolean = True
        ' A comma-separated value counts as numeric only when every part parses, so 1,2,3 is
        ' emitted bare and fits an IN (...) list, while 1,a is quoted as a whole.
        For Each sPart As String In sValue.Split(","c)
            If Not IsNumericLiteral(sPart) Then
                bAllNumeric = False
                Exit For
            End If
        Next
        Dim sb As New System.Text.StringBuilder()
        Dim iStart As Integer = 0
        Dim iQuotes As Integer = 0
        Dim idx As Integer = sSQL.IndexOf(sToken, StringComparison.Ordinal)
        While idx >= 0
            ' The quote count accumulates across occurrences because the scan always resumes at
            ' iStart. A doubled '' adds two and leaves the parity unchanged.
            For i As Integer = iStart To idx - 1
                If sSQL(i) = "'"c Then iQuotes += 1
            Next
            sb.Append(sSQL, iStart, idx - iStart)
            If iQuotes Mod 2 = 1 Then
                sb.Append(sValue.Replace("'", "''"))
            ElseIf bAllNumeric Then
                sb.Append(sValue)
            Else
                sb.Append("'").Append(sValue.Replace("'", "''")).Append("'")
            End If
            ' Scanning resumes after the replaced token in the original string, so text inserted
            ' from the value is never searched again.
            iStart = idx + sToken.Length
            idx = sSQL.IndexOf(sToken, iStart, StringComparison.Ordinal)
        End While
        sb.Append(sSQL, iStart, sSQL.Length - iStart)
        Return sb.ToString()
    End Function

    ''' <summary>
    ''' Reads an editor as trimmed text. A missing control, Nothing or DBNull all yield "", which
    ''' the callers treat as a blank side of the range.
    ''' </summary>
    Private Function GetEditValue(ctl As Windows.Forms.Control) As String

        If ctl Is Nothing Then Return ""
        If TypeOf ctl Is DevExpress.XtraEditors.BaseEdit Then
            Dim val As Object = DirectCast(ctl, DevExpress.XtraEditors.BaseEdit).EditValue
            If val Is Nothing OrElse val Is DBNull.Value Then Return ""
            Return val.ToString().Trim()
        Else
            Return ctl.Text.Trim()
        End If

    End Function

    ''' <summary>
    ''' Decides whether a range value must be quoted. Dates always are. A LookUpEdit is left
    ''' unquoted only when its data source is a DataTable whose value column is Short, Integer,
    ''' Long, Single, Double or Decimal. Every other editor and column type, including Byte, counts
    ''' as needing quotes.
    ''' </summary>
    Private Function NeedsQuoting(ctl As Windows.Forms.Control, iRangeType As Integer) As Boolean

        ' Date ranges always need quoting
        If iRangeType = 2 Then Return True

        ' For LookUpEdit controls, check the value member column data type
        If TypeOf ctl Is DevExpress.XtraEditors.LookUpEdit Then
            Dim lue As DevExpress.XtraEditors.LookUpEdit = DirectCast(ctl, DevExpress.XtraEditors.LookUpEdit)
            Dim tbl As DataTable = TryCast(lue.Properties.DataSource, DataTable)
            If tbl IsNot Nothing AndAlso tbl.Columns.Contains(lue.Properties.ValueMember) Then
                Dim colType As Type = tbl.Columns(lue.Properties.ValueMember).DataType
                Return Not (colType Is GetType(Integer) OrElse colType Is GetType(Long) OrElse colType Is GetType(Decimal) OrElse colType Is GetType(Double) OrElse colType Is GetType(Single) OrElse colType Is GetType(Short))
            End If
        End If

        ' Plain text controls always need quoting
        Return True

    End Function

    ''' <summary>
    ''' Reports whether multi-select tokens may be written bare. A DataTable source decides by the
    ''' value column's type. Without one, as with the free-text token edit of a text range, it tries
    ''' to parse every token in the current culture and returns True when there are no tokens.
    ''' </summary>
    Private Function IsTokenValueNumeric(tkn As DevExpress.XtraEditors.TokenEdit) As Boolean

        ' Check the value member column data type from the datasource
        Dim tbl As DataTable = TryCast(tkn.Properties.DataSource, DataTable)
        If tbl IsNot Nothing AndAlso tbl.Columns.Contains(tkn.Properties.ValueMember) Then
            Dim colType As Type = tbl.Columns(tkn.Properties.ValueMember).DataType
            Return (colType Is GetType(Integer) OrElse colType Is GetType(Long) OrElse colType Is GetType(Decimal) OrElse colType Is GetType(Double) OrElse colType Is GetType(Single) OrElse colType Is GetType(Short))
        End If

        ' Fall back: test whether current token values are all numeric
        For Each token As DevExpress.XtraEditors.TokenEditToken In tkn.Properties.Tokens
            Dim dTmp As Decimal
            If Not Decimal.TryParse(Convert.ToString(token.Value), dTmp) Then Return False
        Next
        Return True

    End Function

    Private Sub cmdRunReport_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdRunReport.ItemClick

        ' Runs the report immediately with the current filter and option values.
        LoadReport()

    End Sub

    ''' <summary>
    ''' Collects {token}-to-value pairs, first from ranges that carry left or right variables and
    ''' then from options with a VARIABLE_NAME. An option using the same name as a range overwrites
    ''' the range's value. Blank non-required fields add no entry, and a blank required field shows
    ''' a message and returns Nothing.
    ''' </summary>
    Private Function BuildVariableSubstitutions() As Dictionary(Of String, String)

        ' Returns a dictionary mapping {Variable} token names to their current field values
        ' Used to replace variable tokens in the report SQL query with actual values
        ' Returns Nothing if validation fails (required field empty)
        Dim dicVariables As New Dictionary(Of String, String)

        For Each kvp As KeyValuePair(Of Integer, RangeControlSet) In dicRangeControls
            Dim rcs As RangeControlSet = kvp.Value

            ' Skip if no variables are assigned
            If rcs.LeftVariable = "" AndAlso rcs.RightVariable = "" Then Continue For

            Dim sVal1 As String = GetEditValue(rcs.LowControl)
            Dim sVal2 As String = GetEditValue(rcs.HighControl)

            If sVal1 = "" AndAlso sVal2 = "" Then
                If rcs.IsRequired Then
                    MsgBox(rcs.RangeLabel & " is required.")
                    Return Nothing
                End If
            Else
                ' Build substitution: {Variable} -> value
                If rcs.LeftVariable <> "" AndAlso sVal1 <> "" Then
                    dicVariables(rcs.LeftVariable) = sVal1
                End If
                If rcs.RightVariable <> "" AndAlso sVal2 <> "" Then
                    dicVariables(rcs.RightVariable) = sVal2
                End If
            End If
        Next

        ' Process option control variables from the tabbed control
        For Each kvp As KeyValuePair(Of Integer, OptionControlSet) In dicOptionControls
            Dim ocs As OptionControlSet = kvp.Value

            ' Skip if no variable is assigned
            If ocs.VariableName = "" Then Continue For

            Dim sValue As String = GetOptionValue(ocs)

            ' A checkbox always yields "1" or "0", so only combo, token and text options can fail
            ' the required check here.
            If sValue = "" Then
                If ocs.IsRequired Then
                    MsgBox(ocs.OptionLabel & " is required.")
                    Return Nothing
                End If
            Else
                dicVariables(ocs.VariableName) = sValue
            End If
        Next

        Return dicVariables

    End Function

    ''' <summary>
    ''' Returns the text value that an option contributes to the SQL. It gives "1" or "0" for a
    ''' checkbox, the configured value behind the selected combo label, comma-joined token values,
    ''' or trimmed text, and "" for an unset control or unknown type.
    ''' </summary>
    Private Function GetOptionValue(ocs As OptionControlSet) As String

        If ocs.EditControl Is Nothing Then Return ""

        Select Case ocs.OptionType
            Case 0 ' Checkbox
                Return If(TryCast(ocs.EditControl, DevExpress.XtraEditors.CheckEdit).Checked, "1", "0")

            Case 1 ' Combo - parse stored items string "Label1;Value1;Label2;Value2" for ValueMember
                Dim cboOption As DevExpress.XtraEditors.ComboBoxEdit = TryCast(ocs.EditControl, DevExpress.XtraEditors.ComboBoxEdit)
                If cboOption Is Nothing OrElse cboOption.EditValue Is Nothing Then Return ""
                ' Parse stored items to find value for the currently selected display label
                Dim sItems() As String = ocs.OptionItems.Split(";"c)
                ' OPTION_ITEMS holds label;value pairs. With "Yes;Y;No;N" and "No" selected, the
                ' loop checks indices 0 and 2 and returns "N". A trailing label without a value is
                ' never matched, because the loop stops at Length - 2.
                For i As Integer = 0 To sItems.Length - 2 Step 2
                    If sItems(i) = cboOption.EditValue.ToString() Then
                        Return sItems(i + 1) ' Return the underlying value
                    End If
                Next
                Return ""

            Case 2 ' TokenEdit
                Dim tknOption As DevExpress.XtraEditors.TokenEdit = TryCast(ocs.EditControl, DevExpress.XtraEditors.TokenEdit)
                If tknOption Is Nothing Then Return ""
                Dim listValues As New List(Of String)
                For Each token As DevExpress.XtraEditors.TokenEditToken In tknOption.SelectedItems
                    listValues.Add(Convert.ToString(token.Value))
                Next
                ' Token values come from the VALUE column built in AddTokenEditOption, so the
                ' configured values are returned rather than the labels, joined with commas and no
                ' spaces.
                Return String.Join(",", listValues)

            Case 3 ' Textbox
                Dim txtOption As DevExpress.XtraEditors.TextEdit = TryCast(ocs.EditControl, DevExpress.XtraEditors.TextEdit)
                If txtOption Is Nothing Then Return ""
                ' Convert.ToString turns an unset EditValue into "", so an empty box reads as
                ' blank.
                Return Convert.ToString(txtOption.EditValue).Trim()

        End Select

        Return ""

    End Function

    ''' <summary>
    ''' The bar checkbox drives the split panel directly. Checked shows the filter tabs and
    ''' unchecked collapses them.
    ''' </summary>
    Private Sub barCkShowRanges_EditValueChanged(sender As Object, e As EventArgs) Handles barCkShowRanges.EditValueChanged

        If Convert.ToBoolean(barCkShowRanges.EditValue) Then
            splitPrintReports.Collapsed = False
        Else
            splitPrintReports.Collapsed = True
        End If

    End Sub

    ''' <summary>
    ''' Builds the text for the RangesSummary report parameter, one line per SHOW_IN_HEADER range
    ''' that has a value. For example, "Region: East - West (Exclude)" or "Status: Open". Ranges
    ''' left blank are omitted, and the lines are joined with Environment.NewLine.
    ''' </summary>
    Private Function BuildHeaderSummary() As String

        Dim listSummary As New List(Of String)

        For Each kvp As KeyValuePair(Of Integer, RangeControlSet) In dicRangeControls
            Dim rcs As RangeControlSet = kvp.Value

            ' Skip ranges that aren't shown in the print header
            If Not rcs.ShowInHeader Then Continue For

            ' Get display text for exclude indicator
            Dim sExcludeText As String = If(rcs.ExcludeCombo IsNot Nothing AndAlso rcs.ExcludeCombo.SelectedIndex = 1, " (Exclude)", "")

            ' Check if multi-select is active by looking at visibility of token control
            If rcs.MultiControl IsNot Nothing AndAlso rcs.LciMulti.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Always Then
                ' Multi-select mode: build from selected tokens
                Dim listSelected As New List(Of String)
                For Each token As DevExpress.XtraEditors.TokenEditToken In rcs.MultiControl.SelectedItems
                    ' Token descriptions are used instead of values, so the header shows what the
                    ' user saw in the token edit.
                    listSelected.Add(token.Description)
                Next
                If listSelected.Count > 0 Then
                    listSummary.Add(rcs.RangeLabel & ": " & String.Join(", ", listSelected) & sExcludeText)
                End If
            Else
                ' Range mode: build from low/high values
                Dim sVal1 As String = GetHeaderDisplayValue(rcs.LowControl, rcs.RangeType)
                Dim sVal2 As String = GetHeaderDisplayValue(rcs.HighControl, rcs.RangeType)
                If sVal1 = "" AndAlso sVal2 = "" Then
                    Continue For
                ElseIf sVal1 = sVal2 OrElse sVal2 = "" OrElse sVal1 = "" Then
                    Dim sVal As String = If(sVal1 <> "", sVal1, sVal2)
                    listSummary.Add(rcs.RangeLabel & ": " & sVal & sExcludeText)
                Else
                    listSummary.Add(rcs.RangeLabel & ": " & sVal1 & " - " & sVal2 & sExcludeText)
                End If
            End If
        Next

        Return String.Join(Environment.NewLine, listSummary)

    End Function

    ''' <summary>
    ''' Copies the editor values into report parameters named by LEFT_PARAMETER and RIGHT_PARAMETER.
    ''' Multi-select sends the comma-joined token values to the left parameter only. Range mode
    ''' sends each side as a string, or Nothing when blank. Names the layout does not define return
    ''' no parameter and are skipped by the Nothing checks.
    ''' </summary>
    Private Sub ApplyRangeParameters(report As DevExpress.XtraReports.UI.XtraReport)
        ' For each range control with populated values, find matching report parameters
        ' by name and assign the values. Parameter names come from LEFT_PARAMETER and
        ' RIGHT_PARAMETER columns in REPORT_RANGES.
        For Each kvp As KeyValuePair(Of Integer, RangeControlSet) In dicRangeControls
            Dim rcs As RangeControlSet = kvp.Value

            ' Multi-select mode: pass all selected values as comma-delimited string
            If rcs.MultiControl IsNot Nothing AndAlso rcs.LciMulti.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Always Then
                Dim listSelected As New List(Of String)
                For Each token As DevExpress.XtraEditors.TokenEditToken In rcs.MultiControl.SelectedItems
                    listSelected.Add(Convert.ToString(token.Value))
                Next
                ' An empty selection sets the parameter to an empty string, unlike range mode,
                ' which uses Nothing for a blank side.
                Dim sList As String = String.Join(",", listSelected)
                ' Use LeftParameter for multi-select
                If rcs.LeftParameter <> "" Then
                    Dim prm As DevExpress.XtraReports.Parameters.Parameter = report.Parameters(rcs.LeftParameter)
                    If prm IsNot Nothing Then
                        prm.Value = sList
                    End If
                End If
            Else
                ' Range mode: pass low and high values separately
                Dim sVal1 As String = GetEditValue(rcs.LowControl)
                Dim sVal2 As String = GetEditValue(rcs.HighControl)

                If rcs.LeftParameter <> "" Then
                    Dim prmLeft As DevExpress.XtraReports.Parameters.Parameter = report.Parameters(rcs.LeftParameter)
                    If prmLeft IsNot Nothing Then
                        prmLeft.Value = If(sVal1 <> "", sVal1, Nothing)
                    End If
                End If
                If rcs.RightParameter <> "" Then
                    Dim prmRight As DevExpress.XtraReports.Parameters.Parameter = report.Parameters(rcs.RightParameter)
                    If prmRight IsNot Nothing Then
                        prmRight.Value = If(sVal2 <> "", sVal2, Nothing)
                    End If
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Like GetEditValue, but it formats date ranges as MM/dd/yyyy to match the date editors.
    ''' Lookup ranges show the stored value, not a description.
    ''' </summary>
    Private Function GetHeaderDisplayValue(ctl As Windows.Forms.Control, iRangeType As Integer) As String
        If ctl Is Nothing Then Return ""
        If TypeOf ctl Is DevExpress.XtraEditors.BaseEdit Then
            Dim val As Object = DirectCast(ctl, DevExpress.XtraEditors.BaseEdit).EditValue
            If val Is Nothing OrElse val Is DBNull.Value Then Return ""
            ' Format date values with MM/dd/yyyy instead of DevExpress default
            If iRangeType = 2 AndAlso IsDate(val) Then
                Return Convert.ToDateTime(val).ToString("MM/dd/yyyy")
            End If
            Return val.ToString().Trim()
        Else
            Return ctl.Text.Trim()
        End If
    End Function

    ''' <summary>
    ''' Opens the Options page and makes it currentOptionsGroup. It has a fixed 150-pixel label
    ''' column and a 100% editor column. Because GenerateReportControls calls it before any range
    ''' page exists, this page is the first tab.
    ''' </summary>
    Private Sub AddOptionsTab()
        ' Add Options tab as first tab
        currentOptionsGroup = tabbedGroup.AddTabPage()
        currentOptionsGroup.Text = "Options"
        currentOptionsGroup.LayoutMode = DevExpress.XtraLayout.Utils.LayoutMode.Table
        currentOptionsGroup.OptionsTableLayoutGroup.ColumnDefinitions.Clear()
        currentOptionsGroup.OptionsTableLayoutGroup.RowDefinitions.Clear()

        ' Column definitions within Options tab
        Dim colDef0 As New DevExpress.XtraLayout.ColumnDefinition
        colDef0.SizeType = Windows.Forms.SizeType.Absolute
        colDef0.Width = 150
        currentOptionsGroup.OptionsTableLayoutGroup.ColumnDefinitions.Add(colDef0)

        Dim colDef1 As New DevExpress.XtraLayout.ColumnDefinition
        colDef1.SizeType = Windows.Forms.SizeType.Percent
        colDef1.Width = 100
        currentOptionsGroup.OptionsTableLayoutGroup.ColumnDefinitions.Add(colDef1)
    End Sub

    ''' <summary>
    ''' Same trailing 100% spacer row as AddTabSpacer, spanning the two option columns.
    ''' </summary>
    Private Sub AddOptionsTabSpacer()
        ' Add spacer row to push options to top of tab
        Dim spacerDef As New DevExpress.XtraLayout.RowDefinition
        spacerDef.SizeType = Windows.Forms.SizeType.Percent
        spacerDef.Height = 100
        currentOptionsGroup.OptionsTableLayoutGroup.RowDefinitions.Add(spacerDef)

        Dim spacer As New DevExpress.XtraLayout.EmptySpaceItem
        currentOptionsGroup.Add(spacer)
        spacer.OptionsTableLayoutItem.RowIndex = currentOptionsGroup.OptionsTableLayoutGroup.RowDefinitions.Count - 1
        spacer.OptionsTableLayoutItem.ColumnIndex = 0
        spacer.OptionsTableLayoutItem.ColumnSpan = 2
    End Sub

    ''' <summary>
    ''' Reads one REPORT_OPTIONS row into an OptionControlSet and adds a new auto-sized row with the
    ''' label in column 0 and an editor in column 1. The editor is chosen by OPTION_TYPE: 0
    ''' checkbox, 1 combo, 2 token edit, 3 text. Any other type gets the label only and contributes
    ''' "" in GetOptionValue.
    ''' </summary>
    Private Sub AddOptionControl(row As DataRow)
        Dim ocs As New OptionControlSet
        ocs.OptionUID = Convert.ToInt32(row("UID"))
        ocs.OptionType = Convert.ToInt32(row("OPTION_TYPE"))
        ocs.OptionLabel = row("OPTION_LABEL").ToString()
        ocs.VariableName = row("VARIABLE_NAME").ToString()
        ocs.ParameterName = row("PARAMETER_NAME").ToString()
        ocs.IsRequired = If(IsDBNull(row("IS_REQUIRED")), False, Convert.ToBoolean(row("IS_REQUIRED")))
        ocs.ShowInHeader = If(IsDBNull(row("SHOW_IN_HEADER")), False, Convert.ToBoolean(row("SHOW_IN_HEADER")))
        ocs.DefaultValue = If(IsDBNull(row("DEFAULT_VALUE")), "", row("DEFAULT_VALUE").ToString())
        ocs.OptionItems = If(IsDBNull(row("OPTION_ITEMS")), "", row("OPTION_ITEMS").ToString())

        ' The row index is the count before adding, so options fill rows 0, 1, 2 in OPTION_ORDER.
        Dim iRow As Integer = currentOptionsGroup.OptionsTableLayoutGroup.RowDefinitions.Count
        Dim rowDef As New DevExpress.XtraLayout.RowDefinition
        rowDef.SizeType = Windows.Forms.SizeType.AutoSize
        currentOptionsGroup.OptionsTableLayoutGroup.RowDefinitions.Add(rowDef)

        ' Label in column 0
        Dim lblOption As New DevExpress.XtraEditors.LabelControl
        lblOption.Text = ocs.OptionLabel
        lblOption.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        ocs.LabelControl = lblOption

        Dim lciLabel As New DevExpress.XtraLayout.LayoutControlItem
        lciLabel.Control = lblOption
        lciLabel.TextVisible = False
        ocs.LciLabel = lciLabel
        currentOptionsGroup.Add(lciLabel)
        lciLabel.OptionsTableLayoutItem.RowIndex = iRow
        lciLabel.OptionsTableLayoutItem.ColumnIndex = 0

        ' Control in column 1
        Select Case ocs.OptionType
            Case 0 ' Checkbox
                AddCheckboxOption(ocs, iRow)
            Case 1 ' Combo
                AddComboBoxOption(ocs, iRow)
            Case 2 ' TokenEdit
                AddTokenEditOption(ocs, iRow)
            Case 3 ' Textbox
                AddTextBoxOption(ocs, iRow)
        End Select

        ' A repeated option UID replaces the earlier entry in the dictionary, while the earlier
        ' controls remain on the page.
        dicOptionControls(ocs.OptionUID) = ocs
    End Sub

    Private Sub AddCheckboxOption(ocs As OptionControlSet, iRow As Integer)
        Dim chkOption As New DevExpress.XtraEditors.CheckEdit
        chkOption.Text = ""
        ' Only a DEFAULT_VALUE of exactly "1" starts checked. Anything else, including "True",
        ' starts unchecked.
        If ocs.DefaultValue = "1" Then
            chkOption.Checked = True
        End If
        ocs.EditControl = chkOption

        Dim lciEdit As New DevExpress.XtraLayout.LayoutControlItem
        lciEdit.Control = chkOption
        lciEdit.TextVisible = False
        ocs.LciEdit = lciEdit
        currentOptionsGroup.Add(lciEdit)
        lciEdit.OptionsTableLayoutItem.RowIndex = iRow
        lciEdit.OptionsTableLayoutItem.ColumnIndex = 1
    End Sub

    ''' <summary>
    ''' Builds a pick-only combo. HideTextEditor blocks typing, and only the labels from
    ''' OPTION_ITEMS are listed, while GetOptionValue maps the chosen label back to its value.
    ''' </summary>
    Private Sub AddComboBoxOption(ocs As OptionControlSet, iRow As Integer)
        Dim cboOption As New DevExpress.XtraEditors.ComboBoxEdit
        cboOption.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor

        ' Parse stored items string "Label1;Value1;Label2;Value2" and populate display labels
        If ocs.OptionItems <> "" Then
            Dim sItems() As String = ocs.OptionItems.Split(";"c)
            For i As Integer = 0 To sItems.Length - 2 Step 2
                cboOption.Properties.Items.Add(sItems(i))
            Next
        End If

        ' Set default value by finding the matching label
        If ocs.DefaultValue <> "" Then
            If ocs.OptionItems <> "" Then
                Dim sItems() As String = ocs.OptionItems.Split(";"c)
                For i As Integer = 0 To sItems.Length - 2 Step 2
                    If sItems(i) = ocs.DefaultValue Then
                        cboOption.EditValue = sItems(i) ' Set to display label
                        Exit For
                    End If
                Next
            End If
        End If

        ocs.EditControl = cboOption

        Dim lciEdit As New DevExpress.XtraLayout.LayoutControlItem
        lciEdit.Control = cboOption
        lciEdit.TextVisible = False
        ocs.LciEdit = lciEdit
        currentOptionsGroup.Add(lciEdit)
        lciEdit.OptionsTableLayoutItem.RowIndex = iRow
        lciEdit.OptionsTableLayoutItem.ColumnIndex = 1
    End Sub

    ''' <summary>
    ''' Builds a token edit over a two-column table made from the OPTION_ITEMS pairs. The second
    ''' element of each pair goes to VALUE and the first to DISPLAY, so users pick labels while
    ''' GetOptionValue receives the values. No default is applied to this option type.
    ''' </summary>
    Private Sub AddTokenEditOption(ocs As OptionControlSet, iRow As Integer)
        Dim tknOption As New DevExpress.XtraEditors.TokenEdit
        tknOption.Properties.EditMode = DevExpress.XtraEditors.TokenEditMode.Manual

        ' Create DataTable for items
        Dim tblOptions As New DataTable
        tblOptions.Columns.Add("VALUE", GetType(String))
        tblOptions.Columns.Add("DISPLAY", GetType(String))

        ' Parse items string "Label1;Value1;Label2;Value2"
        If ocs.OptionItems <> "" Then
            Dim sItems() As String = ocs.OptionItems.Split(";"c)
            For i As Integer = 0 To sItems.Length - 2 Step 2
                tblOptions.Rows.Add(sItems(i + 1), sItems(i)) ' value, label
            Next
        End If

        tknOption.Properties.DataSource = tblOptions
        tknOption.Properties.DisplayMember = "DISPLAY"
        tknOption.Properties.ValueMember = "VALUE"

        ocs.EditControl = tknOption

        Dim lciEdit As New DevExpress.XtraLayout.LayoutControlItem
        lciEdit.Control = tknOption
        lciEdit.TextVisible = False
        ocs.LciEdit = lciEdit
        currentOptionsGroup.Add(lciEdit)
        lciEdit.OptionsTableLayoutItem.RowIndex = iRow
        lciEdit.OptionsTableLayoutItem.ColumnIndex = 1
    End Sub

    ''' <summary>
    ''' Plain text option. A non-empty DEFAULT_VALUE is shown as the initial text, and
    ''' GetOptionValue returns it trimmed.
    ''' </summary>
    Private Sub AddTextBoxOption(ocs As OptionControlSet, iRow As Integer)
        Dim txtOption As New DevExpress.XtraEditors.TextEdit
        If ocs.DefaultValue <> "" Then
            txtOption.EditValue = ocs.DefaultValue
        End If
        ocs.EditControl = txtOption

        Dim lciEdit As New DevExpress.XtraLayout.LayoutControlItem
        lciEdit.Control = txtOption
        lciEdit.TextVisible = False
        ocs.LciEdit = lciEdit
        currentOptionsGroup.Add(lciEdit)
        lciEdit.OptionsTableLayoutItem.RowIndex = iRow
        lciEdit.OptionsTableLayoutItem.ColumnIndex = 1
    End Sub

End Class
