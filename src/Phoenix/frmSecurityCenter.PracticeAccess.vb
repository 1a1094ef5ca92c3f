' Manages per-practice security in the security center form: picking a practice for the current
' user loads that practice database's USER_SECURITY row into the DBA box, status options, template
' lookup and security tree, and two grid tabs show access from either side, all practices for one
' user or all users for one practice. Each grid is built by copying a cached table (tblPractices
' or tblUsers), adding a HAS_ACCESS column computed from practice data and accepting changes, so
' only the user's later ticks show up as modified rows. Saving walks those modified rows and calls
' GrantBareAccess or RevokeAccess for each, which write to the named practice database and the
' audit trail. Shared fields link the handlers: blnLoading mutes change events while code fills
' controls, iUserUID and sCurrentPracticeDB preselect the grid tabs, and each save button's
' Enabled state serves as its unsaved-changes flag.
Partial Public Class frmSecurityCenter
    Inherits System.Windows.Forms.Form

    Private Sub lupPracticeForUser_EditValueChanged(sender As Object, e As EventArgs) Handles lupPracticeForUser.EditValueChanged
        ' Code that sets the lookup while filling controls raises this event too, so it is ignored
        ' then to avoid reloading the form in the middle of a load.
        If blnLoading = True Then Exit Sub
        ' The save button being enabled is the only record that the current practice's settings
        ' were edited.
        If cmdSavePracticeSettings.Enabled = True Then
            Select Case MsgBox("You have unsaved changes to this practice's security settings. Save first?", vbYesNoCancel, "Save Changes?")
                Case MsgBoxResult.Yes
                    SavePracticeSecurity()
                    ' If the save left the button enabled it did not complete, so the switch is
                    ' abandoned and the unsaved edits stay on screen; answering No falls through
                    ' and the new practice's record replaces them.
                    If cmdSavePracticeSettings.Enabled = True Then Exit Sub
                Case MsgBoxResult.Cancel
                    Exit Sub
            End Select

        End If
        ' Convert.ToString turns Nothing into an empty string, so a cleared lookup loads nothing
        ' and keeps the previous practice's settings shown.
        If Convert.ToString(lupPracticeForUser.EditValue) <> "" Then
            LoadPracticeSecurityForEdit(lupPracticeForUser.EditValue.ToString, iUserUID)
        End If
    End Sub

    Private Sub LoadPracticeSecurityForEdit(ByVal sPracticeDB As String, ByVal iUID As Integer)
        '2025.11 - Loads security record from chosen practice database into user interface
        '2016.9>2016.13 - Imports SECURITY_TEMPLATE
        sCurrentPracticeDB = sPracticeDB 'Save into module level variable
        ' Find with searchAllChildren True searches the whole tree; taking element 0 requires a
        ' node keyed nodeAllReports to exist.
        Dim nodAllReports As TreeNode = tvwSecurityProfile.Nodes.Find("nodeAllReports", True)(0)
        ' Reports differ between practice databases, so the report nodes are rebuilt before the
        ' saved token is applied to the tree.
        LoadReportSecurityNodesForPractice(nodAllReports, sPracticeDB)
        tblUserSecurity = New DataTable("USER_SECURITY")
        ' A database name cannot be passed as a parameter, so it is bracket-quoted with any
        ' closing bracket doubled; for example a]b becomes [a]]b]. Only the user UID goes in as a
        ' parameter.
        Using sp As New SqlClient.SqlCommand("SELECT * FROM [" & sPracticeDB.Replace("]", "]]") & "].dbo.USER_SECURITY WHERE USER_UID=@UID", cnLocal)
            sp.Parameters.AddWithValue("@UID", iUID)
            Try
                Using dr As SqlClient.SqlDataReader = sp.ExecuteReader
                    tblUserSecurity.Load(dr)
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
                ' On failure the controls keep whatever the previous practice showed, and the save
                ' button is not reset.
                Exit Sub
            End Try
        End Using
        ' Raised only after the query succeeds, so every control assignment below runs with change
        ' handlers muted.
        blnLoading = True
        If tblUserSecurity.Rows.Count > 0 Then
            With tblUserSecurity.Rows(0)
                ' A NULL DBA column reads as unchecked rather than failing the Boolean conversion.
                ckDBA.Checked = If(IsDBNull(.Item("DBA")), False, .Item("DBA"))
                ' A NULL or non-numeric STATUS leaves the status option at its previous selection.
                If IsNumeric(.Item("STATUS")) Then
                    optStatus.SelectedIndex = .Item("STATUS")
                End If
                lupSecurityTemplate.EditValue = If(IsDBNull(.Item("SECURITY_TEMPLATE")), Nothing, .Item("SECURITY_TEMPLATE"))
                ' The token, its signature and the QCode are passed as text, so NULL columns
                ' arrive as empty strings.
                SetupTreeviewRecursively(tvwSecurityProfile, .Item("SECURITY_TOKEN").ToString, .Item("TOKEN_SIGNATURE").ToString, .Item("USER_QCODE").ToString)
            End With
        Else
            '2020.17 - Changed default status to 4 - No Access
            ckDBA.Checked = False
            ' A user with no row in this practice shows status index 4, matching the No Access
            ' default noted above.
            optStatus.SelectedIndex = 4
            lupSecurityTemplate.EditValue = Nothing
            SetupTreeviewRecursively(tvwSecurityProfile, "", "", "")
        End If
        blnLoading = False
        ' Loading is not an edit, so the save button starts disabled until a control change
        ' enables it.
        cmdSavePracticeSettings.Enabled = False

    End Sub

    ''' <summary>
    ''' Fills the given parent with one node per report in the practice database, in name order.
    ''' </summary>
    Private Sub LoadReportSecurityNodesForPractice(ByVal nodReportsParent As TreeNode, ByVal sPracticeDB As String)
        ' Load reports into All Reports node
        nodReportsParent.Nodes.Clear()

        ' Only REPORT_HEADER rows whose Availability is exactly Reports are listed.
        Using sp As New SqlClient.SqlCommand("SELECT UID, NAME FROM [" & sPracticeDB.Replace("]", "]]") & "].dbo.REPORT_HEADER WHERE Availability = 'Reports' ORDER BY NAME", cnLocal)
            Try
                Using dr As SqlClient.SqlDataReader = sp.ExecuteReader
                    While dr.Read
                        Dim nodTemp As New TreeNode(dr("NAME").ToString)
                        ' The tag carries the report UID with an RPT_ prefix; a report with UID 17
                        ' gets the tag RPT_17.
                        nodTemp.Tag = "RPT_" & Convert.ToInt32(dr("UID")).ToString
                        nodReportsParent.Nodes.Add(nodTemp)
                    End While
                End Using
            Catch ex As Exception
                ' An error leaves the parent with only the nodes read before the failure, possibly
                ' none, since it was cleared first.
                MsgBox("Error loading report security nodes: " & ex.Message)
            End Try
        End Using
    End Sub


    ''' <summary>
    ''' Letters pass whether or not Shift is held, while shifted top-row digits produce symbols and
    ''' are rejected.
    ''' </summary>
    Private Sub txtQCode_KeyDown(sender As Object, e As KeyEventArgs) Handles txtQCode.KeyDown
        '2024.17 - Ensure we only accept certain keys in the user QCode box. 

        Dim blnValid As Boolean = False
        'Only letters and numbers (A-Z and 0-9)
        If e.KeyCode >= Keys.A AndAlso e.KeyCode <= Keys.Z Then blnValid = True
        ' Shift with a top-row digit types a symbol such as an exclamation mark, hence the Not
        ' e.Shift test.
        If e.KeyCode >= Keys.D0 AndAlso e.KeyCode <= Keys.D9 AndAlso Not e.Shift Then blnValid = True
        'Also handle numpad digits
        If e.KeyCode >= Keys.NumPad0 AndAlso e.KeyCode <= Keys.NumPad9 Then blnValid = True
        'Allow basic motion/editing keys
        If e.KeyCode = Keys.Back OrElse e.KeyCode = Keys.Delete Then blnValid = True
        ' Keys.Left through Keys.Down is a contiguous range covering the four arrow keys.
        If e.KeyCode >= Keys.Left AndAlso e.KeyCode <= Keys.Down Then blnValid = True
        If e.KeyCode = Keys.Home OrElse e.KeyCode = Keys.End Then blnValid = True
        If e.KeyCode = Keys.Tab Then blnValid = True
        ' Any key held with Control passes, which lets paste bring in characters the other tests
        ' would reject.
        If e.Control Then blnValid = True 'Allow control-combination (copy, paste, etc)


        If blnValid = False Then
            ' SuppressKeyPress also stops the KeyPress event, so the rejected character never
            ' reaches the text box.
            e.SuppressKeyPress = True
        End If

    End Sub


    ''' <summary>
    ''' F2 saves whichever tab is showing; Escape works through each area with unsaved changes
    ''' before closing the form.
    ''' </summary>
    Private Sub frmSecurityCenter_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.F2
                ' Tabs are matched by their page name, so a renamed tab page would no longer save
                ' on F2.
                Select Case tabsTop.SelectedTabPageName
                    Case "lcgMasterUserList"
                        SaveUserFields()
                    Case "lcgTabPracticesForUser"
                        cmdSavePracticesForUser_Click(sender, e)
                    Case "lcgTabUsersForPractice"
                        cmdSaveUsersForPractice_Click(sender, e)
                End Select
            Case Keys.Escape
                ' Each check below uses the matching save button's Enabled state as its
                ' unsaved-changes flag.
                If cmdSave.Enabled = True Then
                    Select Case MsgBox("You have unsaved user password policy changes. Save those now?", MsgBoxStyle.OkCancel Or MsgBoxStyle.DefaultButton3 Or vbAbortRetryIgnore, "Save Changes?")
                        Case MsgBoxResult.Yes
                            SaveSiteSecurityPolicy()
                            If cmdSave.Enabled = False Then
                                Me.Close()
                            End If
                        Case MsgBoxResult.Cancel
                            ' Cancel on any prompt abandons closing entirely, leaving all areas as
                            ' they are.
                            Exit Sub
                    End Select
                End If
                ' User field edits are only prompted for while the user detail panel is expanded.
                If cmdOKUser.Enabled = True And splitUsers.Collapsed = False Then
                    'Save those record changes if they are changed
                    Select Case MsgBox("You have unsaved user changes. Save those now?", MsgBoxStyle.OkCancel Or MsgBoxStyle.DefaultButton3 Or vbAbortRetryIgnore, "Save Changes?")
                        Case MsgBoxResult.Yes
                            SaveUserFields()
                            If cmdOKUser.Enabled = False Then
                                Me.Close()
                            End If
                        Case MsgBoxResult.Cancel
                            Exit Sub
                    End Select
                End If
                If cmdSavePracticesForUser.Enabled = True Then
                    Select Case MsgBox("You have unsaved practices for user changes. Save those now?", MsgBoxStyle.OkCancel Or MsgBoxStyle.DefaultButton3 Or vbAbortRetryIgnore, "Save Changes?")
                        Case MsgBoxResult.Yes
                            cmdSavePracticesForUser_Click(sender, e)
                            If cmdSavePracticesForUser.Enabled = False Then
                                Me.Close()
                            End If
                        Case MsgBoxResult.Cancel
                            Exit Sub
                    End Select
                End If
                If cmdSaveUsersForPractice.Enabled = True Then
                    Select Case MsgBox("You have unsaved user for practices changes. Save those now?", MsgBoxStyle.OkCancel Or MsgBoxStyle.DefaultButton3 Or vbAbortRetryIgnore, "Save Changes?")
                        Case MsgBoxResult.Yes
                            cmdSaveUsersForPractice_Click(sender, e)
                            If cmdSaveUsersForPractice.Enabled = False Then
                                Me.Close()
                            End If
                        Case MsgBoxResult.Cancel
                            Exit Sub
                    End Select
                End If
                ' Reached once every prompt has been answered without Cancel.
                Me.Close()

        End Select
    End Sub


    Private Sub lcgTabPracticesForUser_Showing(sender As Object, e As EventArgs) Handles lcgTabPracticesForUser.Showing


    End Sub

    ''' <summary>
    ''' Fills tblPractices from the shared PRACTICES table; LoadPracticesGridForUser copies this
    ''' table, so it must be loaded first.
    ''' </summary>
    Private Sub LoadPractices()

        tblPractices = New DataTable("PRACTICES")
        Using sp As New SqlClient.SqlCommand("SELECT * FROM PHX_SHARED.DBO.PRACTICES ORDER BY PRACTICE_NAME", cnLocal)
            Try
                Using dr As SqlClient.SqlDataReader = sp.ExecuteReader
                    tblPractices.Load(dr)
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
                ' On failure the lookup keeps its earlier data source.
                Exit Sub
            End Try
        End Using

        With lupPractice.Properties
            .DataSource = tblPractices
            .DisplayMember = "PRACTICE_NAME"
            ' DATABASE_NAME is the value, so the lookup's EditValue is the practice database name
            ' that LoadUsersGridForPractice queries.
            .ValueMember = "DATABASE_NAME"
            .PopulateColumns()
        End With

    End Sub

    Private Sub viewPractices_CellValueChanged(sender As Object, e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles viewPractices.CellValueChanged
        If blnLoading = True Then Exit Sub
        ' Only a HAS_ACCESS tick marks the grid dirty, and only when the user makes it, not while
        ' code is loading.
        If e.Column.FieldName = "HAS_ACCESS" Then
            cmdSavePracticesForUser.Enabled = True
        End If
    End Sub

    Private Sub viewUsers_CellValueChanged(sender As Object, e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles viewUsers.CellValueChanged
        If blnLoading = True Then Exit Sub
        ' Mirrors the practices grid: a user's HAS_ACCESS tick enables the save button for this
        ' practice.
        If e.Column.FieldName = "HAS_ACCESS" Then
            cmdSaveUsersForPractice.Enabled = True
        End If

    End Sub

    Private Sub lupPractice_EditValueChanged(sender As Object, e As EventArgs) Handles lupPractice.EditValueChanged
        ' Muted while tabsTop_SelectedPageChanged sets the lookup, since that handler loads the
        ' grid itself.
        If blnLoading = True Then Exit Sub

        If Convert.ToString(lupPractice.EditValue) <> "" Then
            LoadUsersGridForPractice(lupPractice.EditValue.ToString())
        End If

    End Sub

    ''' <summary>
    ''' Builds the practice list for one user, ticking each practice where the user holds a row
    ''' whose status is not 3.
    ''' </summary>
    Private Sub LoadPracticesGridForUser(ByVal iUID As Integer)

        tblPracticesForUser = New DataTable("PRACTICES_FOR_USER")
        ' This command has no Try block, so a failing stored procedure throws to whichever handler
        ' called this method.
        Using sp As New SqlClient.SqlCommand("PHX_SHARED.dbo.usp_FindUserByUID", cnLocal)
            sp.CommandType = CommandType.StoredProcedure
            sp.Parameters.AddWithValue("@UID", iUID)
            Using dr As SqlClient.SqlDataReader = sp.ExecuteReader
                tblGrantedPractices = New DataTable
                tblGrantedPractices.Load(dr)
            End Using
        End Using

        ' Get a list of all practices
        tblPracticesForUser = tblPractices.Copy

        ' Add 'HAS_ACCESS' column 
        tblPracticesForUser.Columns.Add("HAS_ACCESS", GetType(Boolean))

        ' Populate HAS_ACCESS for each practice - check user access for each practice
        For Each row As DataRow In tblPracticesForUser.Rows
            Dim sDBName As String = row("DATABASE_NAME").ToString
            ' The name is quoted for the DataTable filter with single quotes doubled, so O'Neil
            ' becomes 'O''Neil'. Example: granted rows A with status 0 and B with status 3 tick A
            ' only; B and practices with no row stay unticked.
            row("HAS_ACCESS") = (tblGrantedPractices.Select("DATABASE_NAME='" & sDBName.Replace("'", "''") & "' AND STATUS <> 3").Length > 0)
        Next row

        ' Accepting the computed values makes the rows Unchanged, so the save handler's GetChanges
        ' returns only rows the user has since ticked or unticked.
        tblPracticesForUser.AcceptChanges()
        gridPractices.DataSource = tblPracticesForUser

        ' Enable/disable editing
        For Each col As DevExpress.XtraGrid.Columns.GridColumn In viewPractices.Columns
            ' Only the HAS_ACCESS checkbox can be edited; every other copied column is read-only.
            col.OptionsColumn.AllowEdit = (col.FieldName = "HAS_ACCESS")
        Next

        ' A fresh load has nothing to save.
        cmdSavePracticesForUser.Enabled = False

    End Sub
    Private Sub lupUser_EditValueChanged(sender As Object, e As EventArgs) Handles lupUser.EditValueChanged
        If blnLoading = True Then Exit Sub

        If lupUser.EditValue IsNot Nothing Then
            ' EditValue is expected to be a user UID; CInt throws on anything that cannot be
            ' converted to an integer.
            LoadPracticesGridForUser(CInt(lupUser.EditValue))
        End If

    End Sub

    Private Sub tabsTop_SelectedPageChanged(sender As Object, e As DevExpress.XtraLayout.LayoutTabPageChangedEventArgs) Handles tabsTop.SelectedPageChanged
        ' Opening either grid tab preselects the user or practice already being edited elsewhere
        ' on the form.
        If tabsTop.SelectedTabPage Is lcgTabPracticesForUser Then
            ' A UID of -1 or lower means no user is selected, so the grid is left as it was.
            If iUserUID > -1 Then
                ' The lookup is set with events muted and the grid is loaded once explicitly,
                ' instead of twice through its change handler.
                blnLoading = True
                Me.lupUser.EditValue = iUserUID
                blnLoading = False
                LoadPracticesGridForUser(iUserUID)
            End If
        ElseIf tabsTop.SelectedTabPage Is lcgTabUsersForPractice Then
            ' An empty database name means no practice has been opened for editing yet.
            If sCurrentPracticeDB <> "" Then
                blnLoading = True
                Me.lupPractice.EditValue = sCurrentPracticeDB
                blnLoading = False
                LoadUsersGridForPractice(sCurrentPracticeDB)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Builds the user list for one practice from the cached tblUsers, ticking users whose
    ''' USER_SECURITY row there has a status other than 3.
    ''' </summary>
    Private Sub LoadUsersGridForPractice(ByVal sPracticeDB As String)

        ' Get a list of all users who have access to this practice
        Dim GrantedData As New DataTable
        ' Reads every user's row in the practice at once, then matches in memory rather than
        ' querying per user.
        Using sp As New SqlClient.SqlCommand("SELECT USER_UID, STATUS FROM [" & sPracticeDB.Replace("]", "]]") & "].dbo.USER_SECURITY", cnLocal)
            Try
                Using dr As SqlClient.SqlDataReader = sp.ExecuteReader
                    GrantedData.Load(dr)
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
                ' On failure the grid keeps the previous practice's data.
                Exit Sub
            End Try
        End Using

        ' Get a list of all users 
        tblUsersForPractice = tblUsers.Copy()

        ' Add 'HAS_ACCESS' column 
        tblUsersForPractice.Columns.Add("HAS_ACCESS", GetType(Boolean))

        ' Populate HAS_ACCESS for each user - check user access for each practice
        For Each row As DataRow In tblUsersForPractice.Rows
            Dim iUID As Integer = CInt(row("UID"))
            ' The UID is an integer, so the filter needs no quoting; a user whose only row has
            ' status 3 shows as unticked.
            row("HAS_ACCESS") = (GrantedData.Select("USER_UID=" & iUID & " AND STATUS <> 3").Length > 0)
        Next row

        ' As in the practices grid, accepting here leaves only the user's own edits as Modified
        ' rows.
        tblUsersForPractice.AcceptChanges()
        gridUsers.DataSource = tblUsersForPractice

        ' Enable/disable editing
        For Each col As DevExpress.XtraGrid.Columns.GridColumn In viewUsers.Columns
            col.OptionsColumn.AllowEdit = (col.FieldName = "HAS_ACCESS")
            Select Case col.FieldName
                ' These columns come along with the copy of tblUsers but are hidden, which keeps
                ' hashes, PINs and contact details out of this grid.
                Case "UID", "INITIALS", "USER_PIC", "USE_WINDOWS_LOGIN", "PW_CHANGED", "PASSWORD_HASH", "TAMPER_HASH", "INACTIVE", "INVALID_LOGIN_COUNT", "EMAIL", "MOBILE", "SECURITY_PIN", "DEFAULT_IMPORT_PATH"
                    col.Visible = False
            End Select
        Next

        cmdSaveUsersForPractice.Enabled = False
    End Sub

    ''' <summary>
    ''' Leaves the user in status 0 in the practice without assigning permissions; failures are not
    ''' caught here and reach the caller's Try block.
    ''' </summary>
    Private Sub GrantBareAccess(iUID As Integer, sPracticeDB As String)

        'If access already granted, just reset the status to Invited instead of wiping out all records for user

        Dim iCount As Integer
        ' The count decides between updating an existing row and inserting a new one, so a user
        ' never gets a second row from this method.
        Using sp As New SqlClient.SqlCommand("SELECT COUNT(*) FROM [" & sPracticeDB.Replace("]", "]]") & "].dbo.USER_SECURITY WHERE USER_UID=@UID", cnLocal)
            sp.Parameters.AddWithValue("@UID", iUID)
            iCount = CInt(sp.ExecuteScalar())
        End Using

        If iCount > 0 Then
            ' Only STATUS changes, so a previously revoked user gets back the permissions and
            ' template stored in their old row.
            Using sp As New SqlClient.SqlCommand("UPDATE [" & sPracticeDB.Replace("]", "]]") & "].dbo.USER_SECURITY SET STATUS=0 WHERE USER_UID=@UID", cnLocal)
                sp.Parameters.AddWithValue("@UID", iUID)
                sp.ExecuteNonQuery()
            End Using
            ' Logged as an edit (E), while a first-time grant is logged as an add (A).
            AuditTrail("USERS", "E", "USERS", iUID, "RE-GRANTED PRACTICE ACCESS (STATUS reset to Invited)", "", sPracticeDB, sCurrentUser)
        Else
            ' The new row sets only UID, status 0 and DBA off; its other columns are left to the
            ' database.
            Using sp As New SqlClient.SqlCommand("INSERT INTO [" & sPracticeDB.Replace("]", "]]") & "].dbo.USER_SECURITY (USER_UID, STATUS, DBA) VALUES (@UID, 0, 0)", cnLocal)
                sp.Parameters.AddWithValue("@UID", iUID)
                sp.ExecuteNonQuery()
            End Using
            AuditTrail("USERS", "A", "USERS", iUID, "GRANTED ACCESS TO PRACTICE (no permissions assigned yet)", "", sPracticeDB, sCurrentUser)
        End If

    End Sub

    ''' <summary>
    ''' Sets STATUS to 3, which both grids read as no access, and keeps the rest of the row so a
    ''' later grant can restore it.
    ''' </summary>
    Private Sub RevokeAccess(iUID As Integer, sPracticeDB As String)
        'Revoking access (soft delete) by setting status to inactive rather than wiping out all credentials for user

        Using sp As New SqlClient.SqlCommand("UPDATE [" & sPracticeDB.Replace("]", "]]") & "].dbo.USER_SECURITY SET STATUS=3 WHERE USER_UID=@UID", cnLocal)
            sp.Parameters.AddWithValue("@UID", iUID)
            ' If the user has no row in that practice, no row changes, but the audit entry below
            ' is still written.
            sp.ExecuteNonQuery()
        End Using
        AuditTrail("USERS", "E", "USERS", iUID, "REVOKED ACCESS TO PRACTICE (STATUS set to Inactive)", "", sPracticeDB, sCurrentUser)

    End Sub

    ''' <summary>
    ''' Applies each ticked or unticked practice for the user chosen in the lookup, then refreshes
    ''' that user's practice list.
    ''' </summary>
    Private Sub cmdSavePracticesForUser_Click(sender As Object, e As EventArgs) Handles cmdSavePracticesForUser.Click
        ' Save the current user's practice permissions

        viewPractices.PostEditor()
        ' Posting the editor and updating the row push a checkbox still being edited into the
        ' DataTable, so GetChanges can see it.
        viewPractices.UpdateCurrentRow()

        If IsNumeric(lupUser.EditValue) Then
            ' Saving also makes the chosen user the form's current user, which later tab switches
            ' and reloads use.
            iUserUID = CInt(lupUser.EditValue)
        Else
            Exit Sub
        End If

        ' GetChanges returns Nothing when no row is Modified, which ends the save with nothing
        ' written.
        Dim changedRows As DataTable = tblPracticesForUser.GetChanges(DataRowState.Modified)
        If changedRows Is Nothing Then Exit Sub
        Dim blnFailed As Boolean = False

        ' Handle each changed practice (granting or revoking)
        For Each row As DataRow In changedRows.Rows
            Dim sDBName As String = row("DATABASE_NAME").ToString
            Try
                ' Handle each change
                If CBool(row("HAS_ACCESS")) Then
                    ' GRANT NEW ACCESS
                    GrantBareAccess(iUserUID, sDBName)
                Else
                    ' REVOKE ACCESS
                    RevokeAccess(iUserUID, sDBName)
                End If
                ' changedRows holds copies, so the matching row in the bound table must be
                ' accepted itself; a practice that succeeds then drops out of the next save
                ' attempt.
                For Each rOrig As DataRow In tblPracticesForUser.Select("DATABASE_NAME='" & sDBName.Replace("'", "''") & "'")
                    rOrig.AcceptChanges()
                Next
            Catch ex As Exception
                ' One practice failing does not stop the rest; each failure shows its own message.
                MsgBox("Error updating access for " & row("PRACTICE_NAME").ToString & ": " & ex.Message)
                blnFailed = True
            End Try
        Next row

        ' After a failure the failed rows stay Modified, so pressing save again retries only
        ' those.
        If Not blnFailed Then tblPracticesForUser.AcceptChanges()
        LoadUserPractices(iUserUID)
        ' The button stays enabled exactly when some practice failed to save.
        cmdSavePracticesForUser.Enabled = blnFailed

    End Sub

    ''' <summary>
    ''' Applies each ticked or unticked user for the practice in the lookup, writing to that
    ''' practice database.
    ''' </summary>
    Private Sub cmdSaveUsersForPractice_Click(sender As Object, e As EventArgs) Handles cmdSaveUsersForPractice.Click
        ' Save who has access to this practice
        viewUsers.PostEditor()
        ' Commits a pending checkbox edit into tblUsersForPractice before its changes are read.
        viewUsers.UpdateCurrentRow()

        ' Without a practice database name there is nowhere to write, so nothing is saved.
        If lupPractice.EditValue Is Nothing OrElse Convert.ToString(lupPractice.EditValue) = "" Then Exit Sub
        Dim sPracticeDB As String = lupPractice.EditValue.ToString

        Dim changedRows As DataTable = tblUsersForPractice.GetChanges(DataRowState.Modified)
        If changedRows Is Nothing Then Exit Sub

        Dim reloadCurrentUser As Boolean = False
        Dim blnFailed As Boolean = False
        ' Handle each changed user (granting or revoking)
        For Each row As DataRow In changedRows.Rows
            Dim iUID As Integer = CInt(row("UID"))
            Try

                ' Handle each change
                If CBool(row("HAS_ACCESS")) Then
                    ' GRANT NEW ACCESS
                    GrantBareAccess(iUID, sPracticeDB)
                Else
                    ' REVOKE ACCESS
                    RevokeAccess(iUID, sPracticeDB)
                End If
                ' Accepting the bound row after each success keeps a partial failure from
                ' resending users that already saved.
                For Each rOrig As DataRow In tblUsersForPractice.Select("UID=" & iUID)
                    rOrig.AcceptChanges()
                Next

                ' If current user, set flag to trigger a reload of their practice visibility
                If iUID = iUserUID Then reloadCurrentUser = True

            Catch ex As Exception
                ' A failing user is reported by FULL_NAME and the loop continues with the next
                ' user.
                MsgBox("Error updating access for " & row("FULL_NAME").ToString & ": " & ex.Message)
                blnFailed = True
            End Try
        Next row

        If Not blnFailed Then tblUsersForPractice.AcceptChanges()

        'If current user was changed, reload top bar with their current practices
        If reloadCurrentUser Then
            LoadUserPractices(iUserUID)
        End If

        ' Left enabled only when some user failed, leaving those rows pending for another attempt.
        cmdSaveUsersForPractice.Enabled = blnFailed

    End Sub


End Class
