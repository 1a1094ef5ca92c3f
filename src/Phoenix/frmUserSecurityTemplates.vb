Option Explicit On

Imports System.ComponentModel
Imports System.Data.SqlClient
Imports DevExpress.Data.Filtering
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Public Class frmUserSecurityTemplates
	''' <summary>
	''' iCurrentRow indexes tblData.Rows, and every navigation path must keep it within 0 to
	''' Rows.Count - 1.
	''' </summary>
	Private iCurrentRow As Long
	Private da As SqlDataAdapter
	Private cmdBuilder As SqlCommandBuilder
	Private tblData As DataTable
	Private tblUsers As DataTable
    Private strSecurityToken As String
    Private blnDontUpdateAgain As Boolean
    ''' <summary>
    ''' -1 until a saved template is loaded. SaveFields treats it as an insert.
    ''' </summary>
    Dim iUID As Integer = -1

    Const conTableName As String = "USER_SECURITY_TEMPLATES"
    Const conFreindlyName As String = "USER_SECURITY_TEMPLATES"
    Const conSQL As String = "SELECT * FROM USER_SECURITY_TEMPLATES"
    Const conSQLOrderBy As String = " ORDER BY QCODE"
    Const conDescField As String = "DESCRIPTION"

    Private _currentSearchText As String = ""

    Dim lupSecurityTemplate As New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit
    Private Sub OK_Button_Click(sender As Object, e As EventArgs)
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(sender As Object, e As EventArgs)
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Because AfterCheck ignores programmatic changes, this recursion is what reaches the
    ''' descendants.
    ''' </summary>
    Private Sub TreeviewCheckAllRecursive(ByVal n As TreeNode)

        Dim n2 As TreeNode

        '   Check this node (changing checked state will trigger down events) 
        n.Checked = True

        For Each n2 In n.Nodes
            ' Select all of the decendents
            TreeviewCheckAllRecursive(n2)

        Next

    End Sub

    ''' <summary>
    ''' As with checking, this recursion does the cascading, since AfterCheck skips programmatic
    ''' changes.
    ''' </summary>
    Private Sub TreeviewUnCheckAllRecursive(ByVal n As TreeNode)

        Dim n2 As TreeNode

        '   Uncheck this node (changing checked state will trigger down events) 
        n.Checked = False

        For Each n2 In n.Nodes
            ' Unselect all of the decendents
            TreeviewUnCheckAllRecursive(n2)

        Next

    End Sub
    Private Sub cmdSelectAll_Click(sender As Object, e As EventArgs)

        Dim n As TreeNode
        For Each n In tvwSecurityProfile.Nodes
            TreeviewCheckAllRecursive(n)
        Next
        cmdSave.Enabled = True
    End Sub
    Private Sub cmdSelectNone_Click(sender As Object, e As EventArgs)
        Dim n As TreeNode
        For Each n In tvwSecurityProfile.Nodes
            TreeviewUnCheckAllRecursive(n)
        Next
        cmdSave.Enabled = True
    End Sub
    Private Sub cmdExpandNodes_Click(sender As Object, e As EventArgs)
        tvwSecurityProfile.ExpandAll()
    End Sub
    Private Sub cmdCollapseNodes_Click(sender As Object, e As EventArgs)
        tvwSecurityProfile.CollapseAll()
    End Sub
    Private Sub lcgSecurityTemplate_CustomButtonClick(sender As Object, e As DevExpress.XtraBars.Docking2010.BaseButtonEventArgs) Handles lcgSecurityTemplate.CustomButtonClick
        If e.Button Is lcgSecurityTemplate.CustomHeaderButtons(0) Then cmdSelectAll_Click(sender, e)
        If e.Button Is lcgSecurityTemplate.CustomHeaderButtons(1) Then cmdSelectNone_Click(sender, e)
        If e.Button Is lcgSecurityTemplate.CustomHeaderButtons(2) Then cmdExpandNodes_Click(sender, e)
        If e.Button Is lcgSecurityTemplate.CustomHeaderButtons(3) Then cmdCollapseNodes_Click(sender, e)
    End Sub
    Private Sub cmdDelete_Click(eventSender As System.Object, eventArgs As System.EventArgs) Handles cmdDelete.Click

    End Sub
    Private Sub cmdLookup_Click(eventSender As System.Object, eventArgs As System.EventArgs)

        gloLookupFile = conTableName
        frmLookup.ShowDialog()

        If gloLookupResult <> "" Then

            'find the required user
            Dim dr As DataRow = tblData.Rows.Find(gloLookupResult)

            If dr IsNot Nothing Then
                ' iCurrentRow is a position in tblData.Rows, not a UID, and FillFields reads by
                ' that position.
                iCurrentRow = tblData.Rows.IndexOf(dr) 'set the currentrow
                FillFields() 'fill the controls with the selected record's details
            End If
        End If
    End Sub
    Private Sub cmdAdd_Click(eventSender As System.Object, eventArgs As System.EventArgs) Handles cmdAdd.Click

        If cmdSave.Enabled = True Then
            Select Case MsgBox("You have made changes to this record. Would you like to save first?", MsgBoxStyle.YesNoCancel, "Save changes?")
                Case MsgBoxResult.Yes
                    SaveFields() 'save the current fields
                    ' If Save is still enabled, the save failed, so the current record is kept.
                    If cmdSave.Enabled = True Then Exit Sub 'if the same button is still enabled then there must have been a problem saving, so exit the procedure.
                Case MsgBoxResult.Cancel
                    Exit Sub
            End Select
        End If

        ClearFields()

    End Sub

    Private Sub OnGotFocus_Internal(sender As Object, e As EventArgs) Handles lupQCODE.GotFocus
        lupQCODE.SelectAll()
    End Sub

    Private Sub OnKeyDown_Internal(sender As Object, e As KeyEventArgs) Handles lupQCODE.KeyDown
        Select Case e.KeyCode
            Case Keys.F3
                'F3 with the lookup open or closed will force a global search mode lookup.
                _currentSearchText = ""
                lupQCODE.Text = ""
                ' Popup-only search lasts until CloseUp restores AutoComplete.
                lupQCODE.Properties.SearchMode = SearchMode.OnlyInPopup
                lupQCODE.ShowPopup()

            Case Keys.Down, Keys.Up
                ' While the popup is closed, arrow keys are swallowed so they cannot change the
                ' selected quick code.
                If Not lupQCODE.IsPopupOpen Then
                    e.Handled = True
                End If

        End Select

    End Sub

    Private Sub lupQCODE_PopupFilter(sender As Object, e As PopupFilterEventArgs) Handles lupQCODE.PopupFilter

        'Dynamically filter the popup window on the two relevant fields instead of changing the SQL select string; a lot more efficient
        Dim fieldsToSearch() As String = {"QCODE", conDescField}
        ' Doubling quotes keeps the search text inside the criteria literal, so O'Neil becomes
        ' 'O''Neil'.
        Dim strSearchText As String = _currentSearchText.Replace("'", "''")

        ' For text "AB" this gives Contains([QCODE], 'AB') OR Contains([DESCRIPTION], 'AB').
        Dim vFilters() As String = Array.ConvertAll(fieldsToSearch, Function(col) $"Contains([{col}], '{strSearchText}')")
        e.Criteria = CriteriaOperator.Parse(String.Join(" OR ", vFilters))

    End Sub

    Private Sub lupQCODE_EditValueChanged(sender As Object, e As EventArgs) Handles lupQCODE.EditValueChanged
        'This enables the save as soon as the user changes the display/text value
        _currentSearchText = lupQCODE.Text
        ' This also fires when FillFields sets EditValue. FillFields disables Save again
        ' afterwards.
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub lupQCODE_CloseUp(sender As Object, e As CloseUpEventArgs) Handles lupQCODE.CloseUp
        'Search is only in picklist. Reset it here so it's globally active after the user selects a value or cancels out.

        'Cancelling out of this dialog without reset of the search mode to global would cause side effects
        'If the user's next keys pressed were alphanumeric it would not filter the collection to begin with the chosen key.
        lupQCODE.Properties.SearchMode = SearchMode.AutoComplete
    End Sub


    Private Sub lupQCODE_QueryPopUp(sender As Object, e As CancelEventArgs) Handles lupQCODE.QueryPopUp

        'We do not want the default behavior which enables the picklist to incrementally search the datasource;
        'We have already performed a filter; forcing the search into the popup only.
        'This is very important and requires _currentSearchText to be set
        If Not String.IsNullOrEmpty(_currentSearchText) Then
            ' Popup-only mode is forced only when there is search text, so the PopupFilter
            ' criteria have something to match.
            lupQCODE.Properties.SearchMode = SearchMode.OnlyInPopup
        End If
    End Sub
    Private Sub lupQCODE_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles lupQCODE.ButtonClick

        Select Case e.Button.Tag 'Click (this form's designer names the buttons in Tag)

            Case "First"
                If cmdSave.Enabled = True Then
                    Select Case MsgBox("You have made changes to this record. Would you like to save first?", MsgBoxStyle.YesNoCancel, "Save changes?")
                        Case MsgBoxResult.Yes
                            SaveFields()
                            If cmdSave.Enabled = True Then Exit Sub
                        Case MsgBoxResult.Cancel
                            Exit Sub
                    End Select
                End If

                ' Row 0 is not reloaded when it is already current.
                If iCurrentRow > 0 Then
                    iCurrentRow = 0
                    FillFields()
                End If

            Case "Previous"
                If cmdSave.Enabled = True Then
                    Select Case MsgBox("You have made changes to this record. Would you like to save first?", MsgBoxStyle.YesNoCancel, "Save changes?")
                        Case MsgBoxResult.Yes
                            SaveFields()
                            If cmdSave.Enabled = True Then Exit Sub
                        Case MsgBoxResult.Cancel
                            Exit Sub
                    End Select
                End If

                If iCurrentRow > 0 Then
                    iCurrentRow -= 1
                    FillFields()
                End If

            Case "Next"
                If cmdSave.Enabled = True Then
                    Select Case MsgBox("You have made changes to this record. Would you like to save first?", MsgBoxStyle.YesNoCancel, "Save changes?")
                        Case MsgBoxResult.Yes
                            SaveFields()
                            If cmdSave.Enabled = True Then Exit Sub
                        Case MsgBoxResult.Cancel
                            Exit Sub
                    End Select
                End If

                ' This stops at the last row. Next on the final record does nothing.
                If iCurrentRow < tblData.Rows.Count - 1 Then
                    iCurrentRow += 1
                    FillFields()
                End If

            Case "Last"
                If cmdSave.Enabled = True Then
                    Select Case MsgBox("You have made changes to this record. Would you like to save first?", MsgBoxStyle.YesNoCancel, "Save changes?")
                        Case MsgBoxResult.Yes
                            SaveFields()
                            If cmdSave.Enabled = True Then Exit Sub
                        Case MsgBoxResult.Cancel
                            Exit Sub
                    End Select
                End If

                ' With no rows the test is 0 <= -1 and nothing loads. Otherwise it jumps to the
                ' last row.
                If iCurrentRow <= tblData.Rows.Count - 1 Then
                    iCurrentRow = tblData.Rows.Count - 1
                    FillFields()
                End If

            Case "Lookup"
                gloLookupFile = conTableName
                frmLookup.ShowDialog()

                If gloLookupResult <> "" Then

                    'find the required item
                    Dim dr As DataRow = tblData.Rows.Find(gloLookupResult)

                    If dr IsNot Nothing Then
                        iCurrentRow = tblData.Rows.IndexOf(dr) 'set the currentrow
                        FillFields() 'fill the controls with the selected record's details
                    End If
                End If
        End Select

    End Sub

    Private Sub cmdSave_Click(eventSender As System.Object, eventArgs As System.EventArgs) Handles cmdSave.Click
        SaveFields()
    End Sub


    Private Sub frmUserSecurityTemplates_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

        If cmdSave.Enabled = True Then
            Select Case MsgBox("You have made changes to this record. Would you like to save first?", MsgBoxStyle.YesNoCancel, "Save changes?")
                Case MsgBoxResult.Yes
                    SaveFields()
                    ' If the save failed, closing is cancelled so the edits are not lost.
                    If cmdSave.Enabled = True Then e.Cancel = True
                Case MsgBoxResult.Cancel
                    e.Cancel = True
            End Select
        End If

    End Sub

    ''' <summary>
    ''' KeyPreview is on, so these keys reach the form before the focused control.
    ''' </summary>
    Private Sub frmUserSecurityTemplates_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.Escape
                'Escape key pressed
                If cmdSave.Enabled = True Then
                    ' DefaultButton3 makes Cancel the default, so Enter does not save or discard.
                    Select Case MsgBox("You have unsaved changes to this template. Would you like to save them first?", MsgBoxStyle.YesNoCancel + MsgBoxStyle.DefaultButton3, "Save Changes?")
                        Case MsgBoxResult.Yes
                            SaveFields()
                            If cmdSave.Enabled Then
                                Exit Sub
                            End If
                        Case MsgBoxResult.Cancel
                            Exit Sub
                    End Select
                    Me.Close()
                End If
            Case Keys.F2
                'F2 (usually Save) pressed
                If cmdSave.Enabled Then
                    cmdSave_Click(sender, e)
                End If
            Case Keys.F3
                'F3 (usually Lookup) pressed
                cmdLookup_Click(sender, e)
            Case Keys.Insert
                'Insert (usually Add) pressed
                If cmdAdd.Enabled Then
                    cmdAdd_Click(sender, e)
                End If
        End Select
    End Sub


    Private Sub frmUserSecurityTemplates_Load(eventSender As System.Object, eventArgs As System.EventArgs) Handles MyBase.Load
        cmdAdd.Enabled = blnCanNew
        cmdSave.Enabled = blnCanSave
        cmdDelete.Enabled = blnCanDelete
        blnDontUpdateAgain = False
        SetupForm()
    End Sub

    Private Sub SetupForm()
        ' Find(...)(0) throws if the designer node named "nodeAllReports" is renamed or removed.
        Dim tn As TreeNode = tvwSecurityProfile.Nodes.Find("nodeAllReports", True)(0)
        LoadReportSecurityNodes(tn)

        ' This overrides the designer's CenterParent start position.
        Me.CenterToScreen()
        tmrGo.Enabled = True
    End Sub
	Private Sub tmrGo_Tick(eventSender As System.Object, eventArgs As System.EventArgs) Handles tmrGo.Tick
		' The timer disables itself first so the load runs once. Deferring it to the first tick
		' lets Load return before the queries run.
		tmrGo.Enabled = False
		
		'Load the ADO data.
		
		tblData = New DataTable 'create a fresh instance of the table
		
		'create the connection and query objects
		da = New SqlDataAdapter("SELECT * FROM USER_SECURITY_TEMPLATES ORDER BY QCODE", cnLocal)
		
		'load a data table and connect to the datasource
		iCurrentRow = 0
		' AddWithKey brings the database key and column lengths into the schema. The QCODE
		' MaxLength read below depends on it.
		da.MissingSchemaAction = MissingSchemaAction.AddWithKey
		da.Fill(tblData)
		' Rows.Find in the lookup handlers searches this key, which is whatever column comes
		' second in SELECT *. Lookup results must be values of that column, and reordering the
		' table's columns changes what Find matches.
		tblData.PrimaryKey = New DataColumn() {tblData.Columns(1)}
		
		'Set up the command builder. (Used for updating. Not necessary for readonly.)
		cmdBuilder = New SqlCommandBuilder(da)
		' The generated commands need a primary key in the SELECT result for update and delete.
		' They are built once and reused by every da.Update.
		da.UpdateCommand = cmdBuilder.GetUpdateCommand
		da.DeleteCommand = cmdBuilder.GetDeleteCommand
		da.InsertCommand = InsertReadingBack(cmdBuilder, "USER_SECURITY_TEMPLATES")

        With lupQCODE.Properties
            ' This needs the AddWithKey schema; without it, MaxLength is -1.
            .MaxLength = tblData.Columns("QCODE").MaxLength
            .DataSource = tblData
            .DisplayMember = "QCODE"
            ' EditValue holds the UID, and Text shows the QCODE.
            .ValueMember = "UID"
            .PopulateColumns()
            ' The token and signature columns stay in the table for saving but are hidden from the
            ' popup.
            .Columns("SECURITY_TOKEN").Visible = False
            .Columns("TOKEN_SIGNATURE").Visible = False
            .BestFitMode = BestFitMode.BestFitResizePopup
        End With

        LoadUserTable()

        If tblData.Rows.Count > 0 Then
            'The current row is 0
            FillFields()
        Else
            ClearFields()
        End If
    End Sub
    Sub LoadUserTable()
        tblUsers = New DataTable("USERS")
        Using cmdGetUsers = New SqlClient.SqlCommand("SELECT PHX_SHARED.dbo.USERS.*, USER_SECURITY.* FROM PHX_SHARED.dbo.USERS INNER JOIN USER_SECURITY ON PHX_SHARED.dbo.USERS.UID = USER_SECURITY.USER_UID ORDER BY QCODE", cnLocal)
            Try
                Using drUsers As SqlClient.SqlDataReader = cmdGetUsers.ExecuteReader
                    tblUsers.Load(drUsers)
                End Using
            Catch ex As SqlClient.SqlException
                ' On a query error the grid is not rebound, and tblUsers is left as an empty
                ' table.
                MsgBox(ex.Message)
                Exit Sub
            End Try
        End Using

        gridUsers.DataSource = tblUsers

        viewUsers.PopulateColumns()
        viewUsers.Columns("UID").Visible = False
        viewUsers.Columns("USER_TYPE").Visible = False
        ' The repository editor is configured only once. On later loads only its DataSource is
        ' replaced, so column settings persist.
        If lupSecurityTemplate.DataSource Is Nothing Then
            lupSecurityTemplate = New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit


            With lupSecurityTemplate
                .DataSource = tblData
                .DisplayMember = "QCODE"
                .ValueMember = "UID"
                .PopulateColumns()
                .Columns("UID").Visible = False
                .BestFitMode = BestFitMode.BestFitResizePopup
                .NullText = ""
                .TextEditStyle = TextEditStyles.Standard
                .AllowMouseWheel = False
                .SelectFirstRowOnEnterKey = True
                .SearchMode = SearchMode.AutoComplete
            End With
            ' These columns are looked up by name. The USERS/USER_SECURITY join must return each
            ' of them, or Columns(...) is Nothing and this line throws.
            viewUsers.Columns("SECURITY_TEMPLATE").ColumnEdit = lupSecurityTemplate
            viewUsers.Columns("QCODE").OptionsColumn.AllowEdit = False
            viewUsers.Columns("FULL_NAME").OptionsColumn.AllowEdit = False
            viewUsers.Columns("LAST_NAME").OptionsColumn.AllowEdit = False
            viewUsers.Columns("FIRST_NAME").OptionsColumn.AllowEdit = False
            viewUsers.Columns("USER_EXPIRES").OptionsColumn.AllowEdit = False
            viewUsers.Columns("EMAIL").OptionsColumn.AllowEdit = False
            viewUsers.Columns("MOBILE").OptionsColumn.AllowEdit = False
            viewUsers.Columns("USER_EXPIRES").OptionsColumn.AllowEdit = False
            viewUsers.Columns("Inactive").OptionsColumn.AllowEdit = False
        Else
            lupSecurityTemplate.DataSource = tblData
        End If

    End Sub

    Private Sub ClearFields()
        'clears the fields and unchecks the whole security tree.

        iUID = -1
        ' -1 matches the new-record marker in iUID.
        lupQCODE.EditValue = -1
        txtDescription.Text = ""

        Dim n As TreeNode
        For Each n In tvwSecurityProfile.Nodes
            TreeviewUnCheckAllRecursive(n)
        Next

    End Sub
    Private Sub FillFields()

        ClearFields()
        Try
            'populates the fields from the current row in the datatable.

            iUID = CInt(tblData.Rows(iCurrentRow).Item("UID").ToString)
            lupQCODE.EditValue = iUID

            txtDescription.Text = tblData.Rows(iCurrentRow).Item(conDescField).ToString
            ' SetupTreeviewRecursively signs with lupQCODE.Text, so EditValue must be set above
            ' first. Otherwise verification runs against the previous record's quick code and
            ' fails.
            SetupTreeviewRecursively(tblData.Rows(iCurrentRow).Item("SECURITY_TOKEN").ToString, tblData.Rows(iCurrentRow).Item("TOKEN_SIGNATURE").ToString)


        Catch ex As Exception
            MsgBox(ex.Message)
            Exit Sub
        End Try

        ' This must stay after the field assignments, because their change events enable Save. An
        ' exception above exits before this line, so Save stays enabled.
        cmdSave.Enabled = False

    End Sub
    Private Sub SaveFields()

        'saves the user to the datatable in memory and updates the database
        Dim strSQL As String
        Dim strSQLExec As String
        Dim strResponseList As String
        Dim iResponse As Integer
        Dim blnIs_Current_user As Boolean
        Dim dr As DataRow
        Dim strSig As String = ""
        Dim dicExecParams As New Dictionary(Of String, String)

        ' A quote in the quick code stops the save and leaves Save enabled.
        If InStr(1, lupQCODE.Text, "'") > 0 Then
            MsgBox("Quick-code cannot contain the character '", , "Invalid Character in Quick-Code")
        ElseIf lupQCODE.Text = "" Then
            ' A template is saved under a quick code: Add's "save first?" answered Yes on a new
            ' template not yet named (Select All ticked) wrote a blank one with every right.
            MsgBox("Please enter a Quick Code", , "Missing Quick Code")
        Else
            'Ensure that this is not a duplicate q-code
            If iUID > -1 Then
                ' For an existing template its own row is excluded, so keeping the same quick code
                ' is not a duplicate.
                strSQL = "SELECT * FROM USER_SECURITY_TEMPLATES WHERE QCODE=@QCODE AND UID <> @UID"
            Else
                strSQL = "SELECT * FROM USER_SECURITY_TEMPLATES WHERE QCODE=@QCODE"
            End If

            Using cmdCheck = New SqlClient.SqlCommand(strSQL, cnLocal)
                cmdCheck.Parameters.AddWithValue("@QCODE", lupQCODE.Text)
                cmdCheck.Parameters.AddWithValue("@UID", iUID)

                Try
                    Using rdrCheck As SqlClient.SqlDataReader = cmdCheck.ExecuteReader

                        If rdrCheck.HasRows Then
                            rdrCheck.Read()
                            ' Only the first conflicting row's description is shown.
                            MsgBox("The Quick-Code '" & lupQCODE.Text & "' has already been used to describe " & conTableName & ": " & rdrCheck.Item((conDescField)).ToString & "'. Please select a unique Quick-Code", , "Quick-Code must be Unique")
                            rdrCheck.Close()
                            Return
                        End If

                        rdrCheck.Close()
                    End Using

                Catch ex As SqlException
                    MsgBox(ex.Message)
                    Exit Sub
                End Try
            End Using

            ' iUID of -1 marks an unsaved template, set by ClearFields.
            If iUID = -1 Then
                dr = tblData.NewRow
                ' DataTable column lookup falls back to a case-insensitive match, so "QCode"
                ' resolves to QCODE.
                dr.Item("QCode") = lupQCODE.Text
                dr.Item(conDescField) = txtDescription.Text

                ' CreateSecurityToken fills strSig through its ByRef argument. The token must be
                ' created before TOKEN_SIGNATURE is assigned, and both come from the same tree
                ' state.
                dr.Item("SECURITY_TOKEN") = CreateSecurityToken(strSig)
                dr.Item("TOKEN_SIGNATURE") = strSig
                tblData.Rows.Add(dr)
                iCurrentRow = tblData.Rows.Count - 1 'set the current row to the row just added
            Else
                tblData.Rows(iCurrentRow).Item("QCode") = lupQCODE.Text
                tblData.Rows(iCurrentRow).Item(conDescField) = txtDescription.Text

                tblData.Rows(iCurrentRow).Item("SECURITY_TOKEN") = CreateSecurityToken(strSig)
                tblData.Rows(iCurrentRow).Item("TOKEN_SIGNATURE") = strSig

                'We cannot just use Me.LookUpEdit1.EditValue because that results in a Nothing value entered into the table wheras the close-up behavior can be set to enter the
                'match based on the text entry (which behaves like a find).
                'The find (close-up default behavior can only work if the complex has SearchMode = AutoComplete and closeupbehavior is much sloppier.
                'So the AutoComplete, all changes save behavior puts us in a new situation where we need to override special user input results attained from looksups
                'So, a local variable may be necessary but our current scheme of updating the datatable which is bound directly to the complex while the complex maintains 
                'a value based on the selected datadata row makes it a little tricky for us.

                strSQLExec = ""
                strResponseList = ""
                iResponse = 0
                blnIs_Current_user = False 'this is for logic later to replace the token for this user so that they do not have to log back in to continue working.
                Using cmdUsers = New SqlCommand("SELECT * FROM USERS WHERE SECURITY_TEMPLATE=@SECURITY_TEMPLATE", cnLocal)
                    cmdUsers.Parameters.AddWithValue("@SECURITY_TEMPLATE", lupQCODE.Text)
                    Try
                        Using rdrUsers As SqlDataReader = cmdUsers.ExecuteReader

                            If rdrUsers.HasRows Then
                                If MsgBox("The Security Template '" & lupQCODE.Text & "' has been used in one or more user accounts. Would you like to update their security profile with the one from this Security Template?", vbYesNo, "Update Users?") = vbYes Then
                                    Do Until rdrUsers.Read = False

                                        If strSQLExec <> "" Then strSQLExec += vbNewLine
                                        If rdrUsers.Item("QCODE") = frmMain2.lblCurrentUser.Text Then blnIs_Current_user = True
                                        ' iResponse numbers the parameters and also counts the
                                        ' users for the message below.
                                        strSQLExec += "UPDATE USERS SET SECURITY_TOKEN=@tok" & iResponse & ", TOKEN_SIGNATURE=@sig" & iResponse & " WHERE QCODE=@qc" & iResponse & ";"
                                        dicExecParams.Add("@tok" & iResponse, CreateSecurityToken(strSig, rdrUsers.Item("QCODE").ToString))
                                        dicExecParams.Add("@sig" & iResponse, strSig)
                                        dicExecParams.Add("@qc" & iResponse, rdrUsers.Item("QCODE").ToString)

                                        If strResponseList <> "" Then strResponseList += vbNewLine
                                        strResponseList += rdrUsers.Item("FULL_NAME").ToString
                                        iResponse += 1
                                    Loop

                                End If
                            End If
                        End Using

                    Catch ex As Exception
                        MsgBox(ex.Message)
                        Exit Sub
                    End Try
                End Using
                ' All per-user updates go in one batch. Parameter names carry the row counter, so
                ' two users give @tok0/@sig0/@qc0 and @tok1/@sig1/@qc1, and each statement binds its own
                ' values.
                If strSQLExec <> "" Then
                    Using cmdexec = New SqlCommand(strSQLExec, cnLocal)
                        For Each kvpParam As KeyValuePair(Of String, String) In dicExecParams
                            cmdexec.Parameters.AddWithValue(kvpParam.Key, kvpParam.Value)
                        Next
                        Try
                            cmdexec.ExecuteNonQuery()

                            If iResponse = 1 Then
                                MsgBox("The following user was successfully updated with the new security template:" & vbNewLine & strResponseList, , "User updated successfully")
                            Else
                                MsgBox("The following " & iResponse & " users were successfully updated with the new security template:" & vbNewLine & strResponseList, , "Users updated successfully")
                            End If

                        Catch ex As Exception
                            MsgBox(ex.Message)
                            Exit Sub
                        End Try
                    End Using

                End If
            End If

            ' The template row is written after any user batch above has run. An exception here
            ' leaves SaveFields with Save still enabled.
            da.Update(tblData)
            ' Read after the insert has read back the UID the server gave a new template.
            iUID = tblData.Rows(iCurrentRow).Item("UID")

            ' tblUsers is the snapshot loaded by LoadUserTable, filtered here by the template's
            ' numeric UID. Each matching user gets a token and signature built with their own
            ' quick code, in one UPDATE per user.
            Dim drUsers2() As DataRow = tblUsers.Select("SECURITY_TEMPLATE=" & iUID)

            If drUsers2.Length > 0 Then

                For i2 = 0 To drUsers2.Length - 1
                    Dim qc As String = drUsers2(i2)("QCODE").ToString
                    Dim tok As String = ""
                    Dim strSig2 As String = ""
                    tok = CreateSecurityToken(strSig2, qc)
                    Using cmdUpdate2 = New SqlCommand("UPDATE USERS SET SECURITY_TOKEN=@tok, TOKEN_SIGNATURE=@sig WHERE QCODE=@qc", cnLocal)
                        cmdUpdate2.Parameters.AddWithValue("@tok", tok)
                        cmdUpdate2.Parameters.AddWithValue("@sig", strSig2)
                        cmdUpdate2.Parameters.AddWithValue("@qc", qc)
                        cmdUpdate2.ExecuteNonQuery()
                    End Using
                Next

            End If
            ' Clearing Save is the success signal for every caller: Add, the navigation buttons,
            ' Escape and FormClosing call SaveFields and then treat a still-enabled Save as a
            ' failed save. Any early exit from this method must leave Save enabled.
            cmdSave.Enabled = False
        End If

    End Sub

    Private Sub SetupTreeviewRecursively(strToken As String, strSignature As String, Optional blnProfile As Boolean = False)

        Dim dicPermission As New Dictionary(Of String, Integer)
        Dim strDecrypted As String = ""

        ' An empty token, or a decryption that yields an empty string, leaves the dictionary
        ' empty, so the tree ends up fully unchecked.
        If strToken <> "" Then
            strDecrypted = AES_Decrypt(strToken, gloAESPassword)

            If strDecrypted <> "" Then
                'Verify signature, then deserialize
                Dim strSigData As String = If(blnProfile, strDecrypted, lupQCODE.Text & Chr(30) & strDecrypted)
                ' Deserialization happens only after the signature verifies. On failure the empty
                ' dictionary is still applied, clearing the tree.
                If VerifySignature(strSigData, strSignature) Then
                    dicPermission = DeserializeToken(strDecrypted)
                Else
                    MsgBox("This template's security settings could not be verified and have been reset. Please re-assign permissions and save.", vbExclamation, "Security Token Issue")
                End If
            End If
        End If

        ApplyPermissionsToTree(tvwSecurityProfile, dicPermission)
    End Sub
    Public Sub LoadReportSecurityNodes(nodReportsParent As System.Windows.Forms.TreeNode)

        ' Existing children are cleared first. On a query error, the parent keeps whatever report
        ' nodes were added before the failure.
        nodReportsParent.Nodes.Clear()
        Dim iUID As Integer
        Dim strName As String
        Using cmdGetReports = New SqlClient.SqlCommand("SELECT UID, NAME FROM REPORT_HEADER WHERE Availability = 'Reports' ORDER BY NAME", cnLocal)
            Try
                'Get the next report
                Using drReports As SqlClient.SqlDataReader = cmdGetReports.ExecuteReader
                    Do Until drReports.Read = False

                        iUID = Convert.ToInt32(drReports("UID"))

                        strName = drReports("NAME").ToString

                        Dim nodReportID As New System.Windows.Forms.TreeNode(strName)

                        ' Report nodes are identified by "RPT_" plus the report UID, e.g. UID 42
                        ' gives "RPT_42".
                        nodReportID.Tag = "RPT_" & iUID.ToString()

                        nodReportsParent.Nodes.Add(nodReportID)

                    Loop
                End Using
            Catch ex As Exception
                MsgBox("Error loading report security nodes: " & ex.Message)
            End Try
        End Using

    End Sub
    Private Sub ApplySecurityToTreeViewRecursive(ByVal n As TreeNode, aToken() As Byte)

        'parse node id field
        'First, is this a permission token? "PWQ" for Policy where Q is the permission letter
        Dim strNumericPart As String = n.Name.Substring(3)
        Dim strPermission As String = strNumericPart.Substring(strNumericPart.Length - 1)
        Dim iToken_index As Integer

        iToken_index = CInt(strNumericPart.Substring(0, strNumericPart.Length - 1))
        If iToken_index <= UBound(aToken) Then
            Select Case strPermission
                Case "V"
                    If (aToken(iToken_index) And PERM_VIEW) <> 0 Then n.Checked = True
                Case "A"
                    If (aToken(iToken_index) And PERM_ADD) <> 0 Then n.Checked = True
                Case "E"
                    If (aToken(iToken_index) And PERM_EDIT) <> 0 Then n.Checked = True
                Case "D"
                    If (aToken(iToken_index) And PERM_DELETE) <> 0 Then n.Checked = True
                Case "X"
                    If (aToken(iToken_index) And 16) <> 0 Then n.Checked = True
                Case "Y"
                    If (aToken(iToken_index) And 32) <> 0 Then n.Checked = True
                Case "Z"
                    If (aToken(iToken_index) And 64) <> 0 Then n.Checked = True
            End Select
        End If

        Dim n2 As TreeNode

        For Each n2 In n.Nodes
            ' Select all of the decendents
            ApplySecurityToTreeViewRecursive(n2, aToken)

        Next

    End Sub

    Private Function CreateSecurityToken(ByRef sSignatureOut As String, Optional strQCode As String = "") As String

        Dim qc = If(strQCode <> "", strQCode, lupQCODE.Text)


        'Gather permissions from tree
        Dim dicPermissions As New Dictionary(Of String, Integer)
        WalkAndBuildPermissions(tvwSecurityProfile, dicPermissions)  'This populates the dictionary.

        'Serialize permissions for storage in db
        Dim strSerialized As String = SerializeToken(dicPermissions)
        ' The signature covers the quick code and the plaintext permissions, not the encrypted
        ' token. The signature is returned through sSignatureOut and the ciphertext as the result.
        Dim strSigData As String = qc & Chr(30) & strSerialized
        sSignatureOut = ComputeSignature(strSigData)  'sSignatureOut is what we store in TOKEN_SIGNATURE

        Return AES_Encrypt(strSerialized, gloAESPassword) 'the encrypted token is what we store in SECURITY_TOKEN

    End Function

    Private Sub lupQCode_KeyPress(sender As Object, e As KeyPressEventArgs)
        Dim gstrAlpha As String = "/\?%*:|<>][{}'"""

        'restrict certain characters
        If gstrAlpha.IndexOf(e.KeyChar) <> -1 Then
            e.Handled = True
        Else
            If lupQCODE.Text.Length > 9 Then
                If e.KeyChar = Chr(8) Then 'allow backspace
                Else
                    e.Handled = True
                End If
            End If
        End If
    End Sub

    Private Sub txtDescription_TextChanged(sender As Object, e As EventArgs) Handles txtDescription.EditValueChanged
        If blnCanSave Then cmdSave.Enabled = True
    End Sub

    Private Sub tvwSecurityProfile_Click(sender As Object, e As EventArgs) Handles tvwSecurityProfile.Click
        If blnCanSave Then cmdSave.Enabled = True
    End Sub

    Private Sub lupQCode_TextChanged(sender As Object, e As EventArgs)
        If blnCanSave Then cmdSave.Enabled = True
    End Sub

    Private Sub tvwSecurityProfile_AfterCheck(sender As Object, e As TreeViewEventArgs) Handles tvwSecurityProfile.AfterCheck
        'When unchecking a node in the treeview, make sure cascades up and down
        If e.Action = TreeViewAction.Unknown Then
            Exit Sub
        End If

        ' Is this an Add, or a Remove event? If this is the thing that just got checked
        ' Go UP the tree, checking any Parents that aren't checked
        If e.Node.Checked Then
            Dim tnParent As TreeNode = e.Node.Parent
            Do While Not tnParent Is Nothing
                If tnParent.Checked = False Then
                    tnParent.Checked = True
                End If
                tnParent = tnParent.Parent
            Loop
            ' If a parent is unchecked, go DOWN the tree, unchecking all children.
        Else
            UncheckChildNodes(e.Node)
        End If
    End Sub

    Private Sub UncheckChildNodes(ByVal nodParent As TreeNode)
        For Each nodCurrent As TreeNode In nodParent.Nodes()
            If nodCurrent.Checked Then
                nodCurrent.Checked = False
            End If
            UncheckChildNodes(nodCurrent)
        Next
    End Sub

End Class
