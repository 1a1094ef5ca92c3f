' Implements the report options form: it loads a report's header row, ranges and views from the
' local SQL Server connection, lets the user edit and test the report's SQL, and saves the header
' back. The report UID passed to the constructor drives every query; a negative UID means the
' report has no row yet, so SaveReport inserts one and re-keys the designer's open-report session
' under the new identity. The MDI parent, when it is a frmReportDesigner, owns the open sessions
' and the data source; saving pushes the SQL to it and refreshes the report lists. The Save
' button's Enabled state doubles as the unsaved-changes flag that closing checks. SQL text changes
' re-scan table names at once and recolor the text after a timer delay.
Imports System.ComponentModel
Imports System.Data.SqlClient
Imports System.Text.RegularExpressions
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraLayout
Imports DevExpress.XtraLayout.Utils
Imports DevExpress.XtraReports.UI
Imports Newtonsoft.Json

Partial Public Class frmReportOptions
    Inherits XtraForm

    ''' <summary>
    ''' True only while LoadSettings fills the controls from the database;
    ''' cboRangeType_SelectedIndexChanged checks it so loading does not enable the range Save
    ''' button.
    ''' </summary>
    Dim blnLoading As Boolean = False

    ''' <summary>
    ''' Only stores the identity; nothing is read until the Load event, where LoadSettings uses
    ''' iReportUID to fetch the header row.
    ''' </summary>
    Public Sub New(reportUID As Integer, reportName As String)
        InitializeComponent()
        iReportUID = reportUID
        sReportName = reportName
    End Sub

    ''' <summary>
    ''' Enter or F3 finds the next match of the trimmed find text in the SQL box, wrapping to the
    ''' top once before reporting no match.
    ''' </summary>
    Private Sub txtFind_KeyDown(sender As Object, e As KeyEventArgs) Handles txtFind.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F3 Then
            If txtFind.Text.Length > 0 Then
                ' Searching from the end of the current selection skips the match already
                ' selected, so repeated F3 presses step forward through the text.
                Dim iSearchStart As Integer = txtSQL.SelectionStart + txtSQL.SelectionLength
                If iSearchStart >= txtSQL.Text.Length Then iSearchStart = 0  ' If at end of text, start from beginning

                ' Search from current position
                Dim iFoundIndex As Integer = txtSQL.Find(txtFind.Text.Trim, iSearchStart, RichTextBoxFinds.None)

                If iFoundIndex >= 0 Then
                    ' Found it - select the text
                    txtSQL.Select(iFoundIndex, txtFind.Text.Trim.Length)
                    txtSQL.ScrollToCaret()
                Else
                    ' Not found from current position, try from beginning
                    iFoundIndex = txtSQL.Find(txtFind.Text.Trim, 0, RichTextBoxFinds.None)
                    If iFoundIndex >= 0 Then
                        txtSQL.Select(iFoundIndex, txtFind.Text.Trim.Length)
                        txtSQL.ScrollToCaret()
                    Else
                        MsgBox("Not found.")
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Builds the list of table names that follow FROM or JOIN in the SQL, bracketed and
    ''' de-duplicated, into both table combos. For example "select a from dbo.Orders o join [My
    ''' Table] t on" gives [DBO.ORDERS] and [MY TABLE].
    ''' </summary>
    Private Sub GetTableNames()
        Dim sNextTable As String
        Dim blnTableNext As Boolean = False

        Dim sSQL As String = txtSQL.Text
        ' Line breaks and tabs become spaces so that splitting on a single space yields whole
        ' words.
        sSQL = sSQL.Replace(vbCrLf, " ")
        sSQL = sSQL.Replace(vbTab, " ")
        sSQL = sSQL.Replace(vbCr, " ")
        sSQL = sSQL.Replace(vbLf, " ")
        ' Padding parentheses makes "(" its own word, which the Select Case below uses to
        ' recognise a subquery.
        sSQL = sSQL.Replace(")", " ) ")
        sSQL = sSQL.Replace("(", " ( ")
        ' The practice placeholders are blanked out so they are not taken for table names; the
        ' database prefix is removed so a qualified name keeps only the part after it.
        sSQL = sSQL.Replace("'@PracticeName'", " ")
        sSQL = sSQL.Replace("@PracticeName", " ")
        sSQL = sSQL.Replace("[@PracticeDBName].dbo.", " ")
        sSQL = sSQL.Replace("@PracticeDBName.dbo.", " ")
        ' Collapsing runs of spaces keeps a multi-word bracketed name joined by exactly one space
        ' when its words are re-joined below.
        Do While sSQL.IndexOf("  ") > -1
            sSQL = sSQL.Replace("  ", " ")
        Loop

        ' Upper-casing lets the keyword tests match any case and makes the duplicate check
        ' case-insensitive.
        sSQL = sSQL.ToUpper

        cboTablesReferenced.Properties.Items.Clear()
        cboTableName.Properties.Items.Clear()
        lciTablesReferenced.Text = "Tables Referenced in this Query: 0"

        Dim aWords As String() = sSQL.Split({" "c})
        blnTableNext = False
        sNextTable = ""

        ' Text of a single word, or empty text, skips the scan and leaves the count at 0.
        If UBound(aWords) > 0 Then
            For i As Integer = 0 To UBound(aWords)
                Select Case aWords(i)
                    Case "FROM", "JOIN"
                        blnTableNext = True
                        Continue For
                    ' "(" right after FROM or JOIN starts a subquery, so the pending table is
                    ' dropped; the inner FROM is picked up on its own later.
                    Case "("
                        If sNextTable = "" Then blnTableNext = False
                End Select

                If blnTableNext = True Then
                    ' Split yields empty strings for a leading or trailing space; these are
                    ' skipped and do not end the pending table.
                    If aWords(i).Length > 0 Then
                        If sNextTable <> "" Then
                            sNextTable = sNextTable & " " & aWords(i)
                        Else
                            sNextTable = aWords(i)
                        End If

                        ' A name opening with "[" but not yet closed, such as "[MY", keeps
                        ' collecting words until one ends with "]", giving "[MY TABLE]".
                        If sNextTable.StartsWith("[") = True And sNextTable.EndsWith("]") = False Then
                            'Wait for the end.
                        Else
                            blnTableNext = False

                            If sNextTable.StartsWith("[") = False Then
                                sNextTable = "[" & sNextTable
                            End If
                            If sNextTable.EndsWith("]") = False Then
                                sNextTable = sNextTable & "]"
                            End If
                            ' "[]" cannot occur from a non-empty word but is excluded anyway; the
                            ' Contains check stops the same table from being listed twice.
                            If sNextTable <> "[]" And Not cboTablesReferenced.Properties.Items.Contains(sNextTable) Then
                                cboTablesReferenced.Properties.Items.Add(sNextTable)
                                cboTableName.Properties.Items.Add(sNextTable)
                            End If
                            sNextTable = ""
                        End If
                    End If
                End If
            Next
        End If

        lciTablesReferenced.Text = "Tables Referenced in this Query: " & cboTablesReferenced.Properties.Items.Count
    End Sub

    ''' <summary>
    ''' Saves only the SQL column for a report that already has a row; a new report (negative UID)
    ''' skips the database write but still hands the text to the designer so its data is loaded.
    ''' </summary>
    Private Sub SaveSQLQuery()
        If iReportUID > -1 Then
            Using cmdSet As New SqlCommand("UPDATE REPORT_HEADER SET SQL=@SQL, Modified_On=@Modified_On, Modified_By=@Modified_By WHERE UID=@UID", modMain.cnLocal)
                cmdSet.Parameters.AddWithValue("@SQL", txtSQL.Text)
                cmdSet.Parameters.AddWithValue("@Modified_On", Now)
                cmdSet.Parameters.AddWithValue("@Modified_By", frmMain2.lblCurrentUser.Text)
                cmdSet.Parameters.AddWithValue("@UID", iReportUID)
                Try
                    cmdSet.ExecuteNonQuery()
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            End Using
        End If
        'Make sure we load the data into our dataset if it's not there already.
        Dim frmDesigner As frmReportDesigner = TryCast(Me.MdiParent, frmReportDesigner)
        If frmDesigner IsNot Nothing Then
            Call frmDesigner.AssignDataSource(txtSQL.Text, iReportUID)
        End If
    End Sub

    ''' <summary>
    ''' Writes the whole header row, inserting when iReportUID is negative and updating otherwise,
    ''' then syncs captions, the designer data source and the report lists. It returns without
    ''' saving when the form has no designer parent or the designer holds no session under the
    ''' current UID.
    ''' </summary>
    Public Sub SaveReport(Optional sFinalXML As String = "")
        Dim frmDesigner As frmReportDesigner = TryCast(Me.MdiParent, frmReportDesigner)
        If frmDesigner Is Nothing Then Exit Sub

        If frmDesigner.dicOpenReports.ContainsKey(iReportUID) = False Then Exit Sub

        ' The old UID is kept because iReportUID is overwritten on insert and the session must be
        ' removed from the dictionary under its old key.
        Dim iOldUID As Integer = iReportUID
        Dim Session As OpenReportSession = frmDesigner.dicOpenReports(iReportUID)

        Dim Report As XtraReport = Session.Report
        ' Without supplied XML the current designer layout is serialized; SaveReportAs passes its
        ' own XML instead.
        If sFinalXML = "" Then
            Report.DisplayName = txtReportName.Text & " - Design"
            sFinalXML = frmDesigner.SerializeReportToXML(Report)
        End If

        Dim sSQL As String
        If iReportUID < 0 Then
            sSQL = "INSERT INTO [REPORT_HEADER] ([Name],[Report_Type],[Availability],[LAYOUT_XML],[SQL],[Created_On],[Created_By],[Modified_On],[Modified_By],[FAVORITE],[CORE]) "
            ' SELECT @@IDENTITY returns the new UID, which ExecuteScalar reads in the INSERT
            ' branch.
            sSQL = sSQL & "VALUES (@Name,'XML',@Availability,@XML,@SQL,@Created_On,@Created_By,@Modified_On,@Modified_By,@FAVORITE,@CORE); SELECT @@IDENTITY"
        Else
            sSQL = "UPDATE [REPORT_HEADER] SET [Name]=@Name,[Availability]=@Availability,[LAYOUT_XML]=@XML,[SQL]=@SQL,[Modified_On]=@Modified_On,[Modified_By]=@Modified_By,[FAVORITE]=@FAVORITE,[CORE]=@CORE"
            sSQL = sSQL & " WHERE UID=@UID"
        End If
        Using cmdSave As New SqlClient.SqlCommand(sSQL, modMain.cnLocal)
            cmdSave.Parameters.AddWithValue("@Name", txtReportName.Text)
            cmdSave.Parameters.AddWithValue("@Availability", cboReportAvailableFor.EditValue)
            cmdSave.Parameters.AddWithValue("@SQL", txtSQL.Text)
            cmdSave.Parameters.AddWithValue("@Created_On", Now)
            cmdSave.Parameters.AddWithValue("@Created_By", frmMain2.lblCurrentUser.Text)
            cmdSave.Parameters.AddWithValue("@Modified_On", Now)
            cmdSave.Parameters.AddWithValue("@Modified_By", frmMain2.lblCurrentUser.Text)
            cmdSave.Parameters.AddWithValue("@XML", sFinalXML)
            ' @UID is added for both statements; the INSERT text does not reference it.
            cmdSave.Parameters.AddWithValue("@UID", iReportUID)

            ' Favorite and core flags are stored only for reports available under "Reports"; any
            ' other availability forces both to 0.
            If cboReportAvailableFor.EditValue = "Reports" Then
                cmdSave.Parameters.AddWithValue("@FAVORITE", If(ckFavorite.Checked = True, 1, 0))
                cmdSave.Parameters.AddWithValue("@CORE", If(ckCore.Checked = True, 1, 0))
            Else
                cmdSave.Parameters.AddWithValue("@FAVORITE", 0)
                cmdSave.Parameters.AddWithValue("@CORE", 0)
            End If

            Try
                If sSQL.StartsWith("INSERT") Then
                    ' The session is added under the new UID before the old key is removed, so the
                    ' designer never loses the session; Report.Tag, the session and this form all
                    ' take the new UID.
                    Dim iNewUID As Integer = Convert.ToInt32(cmdSave.ExecuteScalar())
                    Report.Tag = iNewUID
                    frmDesigner.dicOpenReports(iNewUID) = Session
                    frmDesigner.dicOpenReports.Remove(iOldUID)
                    Session.ReportUID = iNewUID
                    iReportUID = iNewUID
                Else
                    cmdSave.ExecuteNonQuery()
                End If
            Catch ex As Exception
                MsgBox(ex.Message)
                ' Returning here leaves the Save button enabled, which FormClosing reads as "still
                ' unsaved" and uses to cancel the close.
                Exit Sub
            End Try
        End Using
        Me.Text = txtReportName.Text & " - Options"
        Me.Tag = iReportUID
        ' The design tab's caption and Tag follow the saved name and UID, if that tab is still
        ' open.
        If frmDesigner.dicOpenReports.ContainsKey(iReportUID) Then
            Dim designForm As Form = frmDesigner.dicOpenReports(iReportUID).DesignTab
            If designForm IsNot Nothing AndAlso designForm.IsDisposed = False Then
                designForm.Text = txtReportName.Text & " - Design"
                designForm.Tag = iReportUID

                frmDesigner.UpdateDesignTabCaption(iReportUID, txtReportName.Text)
            End If
        End If

        ' Empty SQL leaves the designer's current data source as it is.
        If txtSQL.Text <> "" Then
            frmDesigner.AssignDataSource(CleanSQLQuery(txtSQL.Text), iReportUID)
        End If

        frmDesigner.frmHomeTab.LoadReports()
        frmMain2.LoadReportButtons()
        ' Disabling Save marks the form as clean; HasUnsavedChanges and FormClosing both read this
        ' state.
        cmdSave.Enabled = False
    End Sub

    ''' <summary>
    ''' Setting the UID to -1 sends SaveReport down the INSERT branch, creating a new row; the
    ''' designer must hold the session under -1 or SaveReport returns without saving.
    ''' </summary>
    Public Sub SaveReportAs(sFinalXML As String, sNewName As String)
        iReportUID = -1
        txtReportName.Text = sNewName
        SaveReport(sFinalXML)
        Me.Text = sNewName & " - Options"
    End Sub

    Private Sub cmdHideGrid_Click(sender As Object, e As EventArgs)
        splitDataSource.Panel2Collapsed = True
    End Sub

    ''' <summary>
    ''' Runs the SQL box text as-is and shows the rows in the preview grid; on an error the message
    ''' is shown and the grid gets an empty table.
    ''' </summary>
    Private Sub TestSQL()
        Dim sSQL As String = txtSQL.Text
        Dim tblSource As New DataTable

        Using cmdTest As New SqlCommand(sSQL, modMain.cnLocal)
            Try
                Using rd As SqlDataReader = cmdTest.ExecuteReader
                    tblSource.Load(rd)
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Using

        flxPreview.DataSource = tblSource
        splitDataSource.Panel2Collapsed = False
    End Sub

    ''' <summary>
    ''' InitOptionItemsGrid runs first so the options grid structure exists before LoadOptions fills
    ''' it; the side panels start collapsed on the General tab.
    ''' </summary>
    Private Sub frmReportOptions_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        InitOptionItemsGrid() 'Set up structure for options grid.

        LoadSettings()
        LoadRanges()
        LoadOptions()
        LoadViews()

        tabsOptions.SelectedTabPage = lcgTabGeneral
        splitOptions.Collapsed = True
        splitRanges.Collapsed = True
        splitViews.Collapsed = True
    End Sub

    ''' <summary>
    ''' Fills the general settings from the header row; if no row matches the UID, as for a new
    ''' report, the controls keep their defaults.
    ''' </summary>
    Private Sub LoadSettings()
        blnLoading = True
        Using cmdGet As New SqlClient.SqlCommand("SELECT * FROM REPORT_HEADER WHERE UID=@UID", modMain.cnLocal)
            cmdGet.Parameters.AddWithValue("@UID", iReportUID)
            Try
                Using rdReport As SqlDataReader = cmdGet.ExecuteReader
                    If rdReport.Read Then
                        txtReportName.Text = rdReport.Item("Name").ToString
                        ' Availability is applied only when it matches an existing combo item,
                        ' otherwise the combo keeps its current value.
                        If cboReportAvailableFor.Properties.Items.Contains(rdReport.Item("Availability").ToString) Then cboReportAvailableFor.EditValue = rdReport.Item("Availability")
                        txtSQL.Text = rdReport.Item("SQL").ToString
                        ' The flags count as set only when the column is numeric and equals 1;
                        ' NULL or any other value clears the check box.
                        If IsNumeric(rdReport.Item("FAVORITE")) AndAlso rdReport.Item("FAVORITE") = 1 Then
                            ckFavorite.Checked = True
                        Else
                            ckFavorite.Checked = False
                        End If
                        If IsNumeric(rdReport.Item("CORE")) AndAlso rdReport.Item("CORE") = 1 Then
                            ckCore.Checked = True
                        Else
                            ckCore.Checked = False
                        End If
                    End If
                End Using
            Catch ex As Exception
                MsgBox("Error loading settings: " & ex.Message)
            End Try
        End Using
        ' Setting txtSQL.Text above raised TextChanged, which enabled Save; disabling it here
        ' makes a freshly loaded report start as unchanged.
        cmdSave.Enabled = False
        blnLoading = False
        GetTableNames()
        ' Starting the timer gives the loaded SQL its first syntax coloring.
        tmrColorText.Enabled = True
    End Sub

    ''' <summary>
    ''' Loads the report's ranges ordered by RANGE_ORDER and shows them in the grid with internal
    ''' and configuration columns hidden; on a query error the grid is left unbound.
    ''' </summary>
    Private Sub LoadRanges()
        tblRanges = New DataTable("RANGES")
        Using cmdGet As New SqlClient.SqlCommand("SELECT * FROM REPORT_RANGES WHERE REPORT_UID=@UID ORDER BY RANGE_ORDER", modMain.cnLocal)
            cmdGet.Parameters.AddWithValue("@UID", iReportUID)
            Try
                Using rdViews As SqlDataReader = cmdGet.ExecuteReader
                    tblRanges.Load(rdViews)
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
                Exit Sub
            End Try
        End Using

        gridRanges.DataSource = tblRanges
        viewRanges.PopulateColumns()
        viewRanges.Columns("UID").Visible = False
        viewRanges.Columns("REPORT_UID").Visible = False
        viewRanges.Columns("RANGE_ORDER").Visible = False
        viewRanges.Columns("LOOKUP_SQL").Visible = False
        viewRanges.Columns("ALLOW_EXCLUDE").Visible = False
        viewRanges.Columns("MULTI_SELECT").Visible = False
        viewRanges.Columns("RANGE_TYPE").Visible = False
        viewRanges.Columns("SHOW_IN_HEADER").Visible = False

        viewRanges.BestFitColumns()
    End Sub

    ''' <summary>
    ''' Loads the report's views ordered by VIEW_ORDER; VIEW_INSTRUCTIONS gets a word-wrapping memo
    ''' editor so long text stays readable in the grid.
    ''' </summary>
    Private Sub LoadViews()
        Dim memoText As New RepositoryItemMemoEdit
        memoText.WordWrap = True
        tblViews = New DataTable("VIEWS")
        Using cmdGet As New SqlClient.SqlCommand("SELECT * FROM REPORT_VIEWS WHERE REPORT_UID=@UID ORDER BY VIEW_ORDER", modMain.cnLocal)
            cmdGet.Parameters.AddWithValue("@UID", iReportUID)
            Try
                Using rdViews As SqlDataReader = cmdGet.ExecuteReader
                    tblViews.Load(rdViews)
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
                Exit Sub
            End Try
        End Using

        gridViews.DataSource = tblViews
        viewViews.PopulateColumns()
        viewViews.Columns("UID").Visible = False
        viewViews.Columns("REPORT_UID").Visible = False
        viewViews.Columns("VIEW_ORDER").Visible = False
        viewViews.Columns("VIEW_INSTRUCTIONS").ColumnEdit = memoText

        viewViews.BestFitColumns()
    End Sub

    Private Sub cmdCancelRange_Click(sender As Object, e As EventArgs) Handles cmdCancelRange.Click
        splitRanges.Collapsed = True
    End Sub

    ''' <summary>
    ''' Rearranges the range editor by calculation type: index 2 shows left and right variables, 1
    ''' shows the formula, anything else shows table and field.
    ''' </summary>
    Private Sub cboRangeCalculations_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboRangeCalculations.SelectedIndexChanged
        Select Case cboRangeCalculations.SelectedIndex
            Case 2 'Dual Fields Calculations
                lciCboFieldName.HideToCustomization()
                lciTableName.HideToCustomization()
                lciFormula.HideToCustomization()
                ' Restore order matters: each item is placed relative to one restored just before
                ' it, so the right variable needs the left one and the field combo needs the table
                ' item.
                lciLeftVariable.RestoreFromCustomization(lciRangeCalculation, InsertType.Bottom)
                lciRightVariable.RestoreFromCustomization(lciLeftVariable, InsertType.Right)
            Case 1 'Formula Calculations
                lciCboFieldName.HideToCustomization()
                lciTableName.HideToCustomization()
                lciFormula.RestoreFromCustomization(lciRangeCalculation, InsertType.Bottom)
                lciLeftVariable.HideToCustomization()
                lciRightVariable.HideToCustomization()
            Case Else 'Normal field calculations
                lciTableName.RestoreFromCustomization(lciRangeCalculation, InsertType.Bottom)
                lciCboFieldName.RestoreFromCustomization(lciTableName, InsertType.Right)
                lciFormula.HideToCustomization()
                lciLeftVariable.HideToCustomization()
                lciRightVariable.HideToCustomization()
        End Select

        cmdSaveRange.Enabled = True
    End Sub

    ''' <summary>
    ''' Resets the range editor to defaults for a new range; changing the combo indexes can raise
    ''' their handlers, which rearrange the layout and may enable the range Save button.
    ''' </summary>
    Private Sub ClearRangeFields()
        cboRangeType.SelectedIndex = 0
        txtRangeLabel.EditValue = ""
        txtLookupSQL.EditValue = ""
        cboRangeCalculations.SelectedIndex = 0
        cboTableName.SelectedIndex = -1
        cboFieldName.EditValue = ""
        txtLeftVariable.EditValue = ""
        txtRightVariable.EditValue = ""
        txtFormula.EditValue = ""
        txtLeftParameter.EditValue = ""
        txtRightParameter.EditValue = ""
        txtDefaultHighValue.EditValue = ""
        txtDefaultLowValue.EditValue = ""
        dteHigh.EditValue = ""
        dteLow.EditValue = ""
        cboDefaultHigh.EditValue = ""
        cboDefaultLow.EditValue = ""
        ckAllowExclude.Checked = True
        cboMultiSelect.SelectedIndex = 0
        ckIsRequired.Checked = False
        ckShowInHeader.Checked = True
    End Sub

    ''' <summary>
    ''' Adjusts the range editor to the range type: a date range (index 2) shows date defaults and
    ''' locks the multi-select mode to index 3; list selection (1) also shows the lookup SQL field.
    ''' </summary>
    Private Sub cboRangeType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboRangeType.SelectedIndexChanged
        Select Case cboRangeType.SelectedIndex
            Case 2 'Date Range
                lciLookupSQL.HideToCustomization()
                lcgTextDefaults.HideToCustomization()
                lcgDateDefaults.RestoreFromCustomization(lcgParameters, InsertType.Bottom)
                cboMultiSelect.SelectedIndex = 3 'Must be single value
                cboMultiSelect.Enabled = False
            Case 1 'Select from list
                lciLookupSQL.RestoreFromCustomization(lciLabel, InsertType.Bottom)
                lcgTextDefaults.RestoreFromCustomization(lcgParameters, InsertType.Bottom)
                lcgDateDefaults.HideToCustomization()
                cboMultiSelect.SelectedIndex = 0 'Starts at SINGLE SELECT.
                cboMultiSelect.Enabled = True
            Case Else
                lciLookupSQL.HideToCustomization()
                lcgTextDefaults.RestoreFromCustomization(lcgParameters, InsertType.Bottom)
                lcgDateDefaults.HideToCustomization()
                cboMultiSelect.SelectedIndex = 0 'Starts at SINGLE SELECT.
                cboMultiSelect.Enabled = True
        End Select
        If blnLoading = False Then cmdSaveRange.Enabled = True
    End Sub

    Private Sub HideGrid()
        splitDataSource.Panel2Collapsed = True
    End Sub

    ''' <summary>
    ''' Dispatches the data source group's custom buttons by caption text, so the captions must
    ''' match these strings exactly.
    ''' </summary>
    Private Sub lcgDataSource_CustomButtonClick(sender As Object, e As DevExpress.XtraBars.Docking2010.BaseButtonEventArgs)
        Select Case e.Button.Properties.Caption
            Case "Test Query"
                TestSQL()
            Case "Hide Grid"
                HideGrid()
            Case "Save Query"
                SaveSQLQuery()
        End Select
    End Sub

    ''' <summary>
    ''' True while the timer recolors the SQL text, so TextChanged ignores the changes the coloring
    ''' itself causes.
    ''' </summary>
    Dim blnMessingWithSQLText As Boolean = False

    ''' <summary>
    ''' One-shot recoloring: the timer stops itself, paints all text black, then applies keywords,
    ''' strings and comments in that order. Later passes overwrite earlier ones, so in "'SELECT'"
    ''' the keyword turns blue and then the whole literal turns red.
    ''' </summary>
    Private Sub tmrColorText_Tick(sender As Object, e As EventArgs) Handles tmrColorText.Tick
        tmrColorText.Enabled = False

        ' Setting SelectionColor will fire TextChanged which would call GetTableNames() and reset the timer.
        ' Guard the event handler so we don't loop.
        blnMessingWithSQLText = True

        ' The user's caret and selection are saved because coloring works by moving the selection.
        Dim iSelectStart As Integer = txtSQL.SelectionStart
        Dim iSelectLength As Integer = txtSQL.SelectionLength
        txtSQL.SelectAll()
        txtSQL.SelectionColor = Color.Black

        ' SQL Keywords
        Dim keywordPattern As New Regex("\b(SELECT|FROM|WHERE|GROUP|HAVING|ORDER|BY|AS|ON|INNER|OUTER|LEFT|RIGHT|JOIN|AND|OR|NOT|NULL|IS|IN|LIKE|BETWEEN|DISTINCT|TOP|SET|UPDATE|INSERT|DELETE|CAST|CONVERT|ISNULL|COALESCE|CASE|WHEN|THEN|ELSE|END)\b", RegexOptions.IgnoreCase)
        For Each sqlMatch As Match In keywordPattern.Matches(txtSQL.Text)
            txtSQL.Select(sqlMatch.Index, sqlMatch.Length)
            txtSQL.SelectionColor = Color.Blue
        Next

        ' Strings
        Dim stringPattern As New Regex("'[^']*'")
        For Each sqlMatch As Match In stringPattern.Matches(txtSQL.Text)
            txtSQL.Select(sqlMatch.Index, sqlMatch.Length)
            txtSQL.SelectionColor = Color.Red
        Next

        ' Comments
        Dim commentPattern As New Regex("--.*$", RegexOptions.Multiline)
        For Each sqlMatch As Match In commentPattern.Matches(txtSQL.Text)
            txtSQL.Select(sqlMatch.Index, sqlMatch.Length)
            txtSQL.SelectionColor = Color.Gray
        Next

        Dim blockCommentPattern As New Regex("/\*.*?\*/", RegexOptions.Singleline)
        For Each sqlMatch As Match In blockCommentPattern.Matches(txtSQL.Text)
            txtSQL.Select(sqlMatch.Index, sqlMatch.Length)
            txtSQL.SelectionColor = Color.Gray
        Next

        ' Restore cursor
        txtSQL.SelectionStart = iSelectStart
        txtSQL.SelectionLength = iSelectLength

        blnMessingWithSQLText = False
    End Sub

    ''' <summary>
    ''' Re-scans table names on every real edit and marks the report as changed.
    ''' </summary>
    Private Sub txtSQL_TextChanged(sender As Object, e As EventArgs) Handles txtSQL.TextChanged
        ' Ignore changes caused by our own color repainting so we don't
        ' re-parse on every keystroke during the coloring.
        If blnMessingWithSQLText Then Exit Sub
        GetTableNames()
        ' Turning the timer off and on restarts its interval, so coloring waits until typing
        ' pauses instead of running on every keystroke.
        tmrColorText.Enabled = False
        tmrColorText.Enabled = True
        cmdSave.Enabled = True
    End Sub

    ''' <summary>
    ''' Save being enabled means unsaved changes; the close is cancelled when the user cancels or
    ''' when the save leaves Save enabled, as after a failed save.
    ''' </summary>
    Private Sub frmReportOptions_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        If cmdSave.Enabled Then
            Select Case MsgBox("This report has unsaved changes. Would you like to save before closing?", MsgBoxStyle.OkCancel Or MsgBoxStyle.DefaultButton3 Or MsgBoxStyle.AbortRetryIgnore, "Unsaved Changes")
                Case vbYes
                    SaveReport()
                    If cmdSave.Enabled Then e.Cancel = True
                Case vbCancel
                    e.Cancel = True
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Lets other forms check for unsaved changes through the same Save button state that
    ''' FormClosing uses.
    ''' </summary>
    Public ReadOnly Property HasUnsavedChanges As Boolean
        Get
            Return cmdSave.Enabled
        End Get
    End Property

    ''' <summary>
    ''' The selected range, view and option UIDs all start at -1.
    ''' </summary>
    Dim iRangeUID As Integer = -1
    Dim iViewUID As Integer = -1
    Dim iOptionUID As Integer = -1
    Dim tblOptionItems As New DataTable

    Private Sub cmdSaveRange_Click(sender As Object, e As EventArgs) Handles cmdSaveRange.Click
        SaveRange()
    End Sub

End Class
