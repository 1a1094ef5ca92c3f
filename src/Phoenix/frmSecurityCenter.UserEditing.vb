' Edits shared user accounts and each user's per-practice security from the security center form.
' SaveUserFields checks the editor panel, copies it into the bound tblUsers row and takes an audit
' diff through BuildAuditDiff before daUsers.Update writes the row. For a new user it then reads
' the UID back by quick code, and it writes the audit entry and password history. The change
' handlers enable cmdOKUser only while blnLoading is False, so filling fields from code does not
' mark the panel dirty. Deleting builds one SQL batch over the shared tables and every practice
' database. SavePracticeSecurity signs a token from the profile tree and writes it to the current
' practice's USER_SECURITY row, which must already be loaded into tblUserSecurity.
Imports System.Data.SqlClient
Imports System.Text
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base

Partial Public Class frmSecurityCenter
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every validation runs before tblUsers is touched, so a rejected entry shows a message and
    ''' leaves the cached row and the database unchanged.
    ''' </summary>
    Private Sub SaveUserFields()
        Dim ms As System.IO.MemoryStream
        Dim strAuditTrailKey As String
        Dim strQCode As String

        Dim blnPasswordChanged As Boolean
        Dim iPasswordPolicy As Integer

        strAuditTrailKey = ""
        strQCode = txtQCode.Text

        ' sPW holds the password text that was loaded into the panel. A new user (iUserUID = -1)
        ' counts as changed even if the box still matches sPW, so a new account always goes
        ' through the blank, match and policy checks.
        blnPasswordChanged = txtPassword.Text <> sPW Or iUserUID = -1 ' Only update password if it has changed
        iPasswordPolicy = 0

        ' check quick code has no single quote
        If InStr(1, txtQCode.Text, "'", CompareMethod.Binary) > 0 Then
            MsgBox("Quick-code cannot contain the character '", MsgBoxStyle.OkOnly, "Invalid Character in Quick-Code")
            Exit Sub
        End If

        If blnPasswordChanged Then
            ' Check for blank password before hashing (which wouldn't be blank)
            If txtPassword.Text.Length = 0 Then
                MsgBox("Please supply a password for this user.", MsgBoxStyle.OkOnly, "Blank passwords are not allowed")
                Exit Sub
            End If

            ' The confirmation is compared only when the password changed, so editing other fields
            ' of a loaded user does not require retyping it.
            If txtPassword.Text <> txtConfirmPassword.Text Then
                MsgBox("Password and Confirm Password do not match.", MsgBoxStyle.OkOnly, "Passwords Don't Match")
                Exit Sub
            End If
        End If

        ' Only an empty string fails this check; the username is not checked any further here.
        If ckUseWindowsLogin.Checked And txtCloudWindowsUserName.Text = "" Then
            MsgBox("You must specify a windows username if you want to bypass password security in Phoenix.", MsgBoxStyle.OkOnly, "Please enter a windows user name")
            Exit Sub
        End If

        ' Index 0 of optAccountStatus is Active. A blank or future expiry passes. For example, an
        ' expiry of yesterday with Active selected is refused until the date is cleared or moved
        ' forward.
        If optAccountStatus.SelectedIndex = 0 Then ' Active
            ' Don't let us do re-set 'Active' if the date value is set in the past

            If IsDate(dtpAccountExpires.EditValue) AndAlso CDate(dtpAccountExpires.EditValue) <= Now Then
                MsgBox("This account's expiration date has already passed. Clear or update 'Account Expires On' before reactivating.", MsgBoxStyle.OkOnly, "Cannot Reactivate")
                Exit Sub
            End If
        End If

        Dim strPwHash As String = "" ' When blank we don't change the password value on the SQL table

        If blnPasswordChanged Then
            ' Run password validation against rules
            Dim vResult As String = modSecurityToken.ValidateNewPassword(iUserUID, txtPassword.Text)

            If vResult <> "" Then
                MsgBox(vResult, MsgBoxStyle.Exclamation, "Password Requirements Not Met")
                txtPassword.SelectAll()
                txtPassword.Focus()
                Exit Sub
            End If

            Dim blnCS As Boolean ' case-sensitive password policy?
            ' now let's generate the hashed password
            ' get password policy for password creation

            Using cmd As New SqlClient.SqlCommand("SELECT [PW_CASE_SENSITIVE] FROM [PHX_SHARED].[dbo].[SITE_SECURITY_POLICY]", cnLocal)
                Try
                    Using reader As SqlClient.SqlDataReader = cmd.ExecuteReader
                        While reader.Read
                            iPasswordPolicy = reader(0)

                        End While
                    End Using
                Catch ex As Exception
                    MsgBox(ex.Message)
                    Exit Sub
                End Try
            End Using

            blnCS = modSecurityToken.IsPasswordCaseSensitive(iPasswordPolicy)
            ' strPwHash becomes non-empty only here, and it is written only when
            ' blnPasswordChanged is True.
            strPwHash = modSecurityToken.HashPassword(txtPassword.Text, blnCS)


        End If


        ' all set to save :)

        Dim row As DataRow = Nothing

        ' Rows.Find searches on tblUsers' primary key (UID). A UID that is not in the cached table
        ' returns Nothing, and the code then adds a fresh row as for a new user.
        If iUserUID > -1 Then
            row = tblUsers.Rows.Find(iUserUID)
        End If

        If row Is Nothing Then ' new user or row not found
            row = tblUsers.NewRow
            row("UID") = iUserUID ' a temporary key (-1) until the database gives the new user its UID below

            tblUsers.Rows.Add(row)
        End If

        row("QCODE") = strQCode
        row("FULL_NAME") = txtFullName.EditValue
        row("LAST_NAME") = txtLastName.EditValue
        row("FIRST_NAME") = txtFirstName.EditValue
        row("MIDDLE_INITIAL") = txtMiddleName.EditValue
        row("EMAIL") = txtEmail.EditValue
        row("MOBILE") = txtMobile.EditValue

        ' Any non-date value, including a cleared editor, is stored as NULL, which removes the
        ' expiry.
        If IsDate(dtpAccountExpires.EditValue) Then
            row("USER_EXPIRES") = dtpAccountExpires.EditValue
        Else
            row("USER_EXPIRES") = System.DBNull.Value
        End If
        row("SECURITY_PIN") = txtPin.EditValue
        If picUserImage.Image Is Nothing Then
            row("User_Pic") = System.DBNull.Value
        Else
            ' The image is re-encoded as BMP whatever its source format, so the stored bytes are
            ' an uncompressed bitmap.
            ms = New System.IO.MemoryStream()
            picUserImage.Image.Save(ms, System.Drawing.Imaging.ImageFormat.Bmp)
            row("User_Pic") = ms.ToArray()
        End If
        ' The radio group's index is stored directly, so the order of its items defines the stored
        ' status codes.
        row("ACCOUNT_STATUS") = optAccountStatus.SelectedIndex
        row("WINDOWS_USERNAME") = txtCloudWindowsUserName.Text
        row("USE_WINDOWS_LOGIN") = If(ckUseWindowsLogin.Checked, 1, 0)
        ' Without a password change the column keeps its existing hash, because the row is edited
        ' in place.
        If blnPasswordChanged Then row("PASSWORD_HASH") = strPwHash
        row("SA") = ckUserIsSA.Checked
        row("DB") = ckDB.Checked
        ' The signature covers the quick code, then Chr(30) (the ASCII record separator), then the
        ' literal text "SA" for an administrator, or an empty string otherwise. Changing the quick
        ' code changes the stored value.
        row("TAMPER_HASH") = modSecurityToken.ComputeSignature(strQCode & Chr(30) & If(ckUserIsSA.Checked, "SA", ""))
        row("CHANGE_PW") = ckUserMustChangePassword.Checked

        ' The diff must be taken before daUsers.Update, because a DataAdapter update accepts the
        ' row's changes and the original values would then equal the current ones. The hash, PIN
        ' and tamper columns are excluded so that secrets never reach the audit text. A newly
        ' added row yields "CREATED".
        strAuditTrailKey = BuildAuditDiff(row, "UID", "PASSWORD_HASH", "SECURITY_PIN", "TAMPER_HASH")

        ' Update sends the cached table's added or modified rows through the adapter's insert and
        ' update commands.
        daUsers.Update(tblUsers)
        If iUserUID = -1 Then
            'Record UID
            Using cmd As New SqlClient.SqlCommand("SELECT UID FROM PHX_SHARED.DBO.USERS WHERE QCODE=@QCODE", cnLocal)
                cmd.Parameters.AddWithValue("@QCODE", strQCode)
                Dim v As Object = cmd.ExecuteScalar()
                If v Is Nothing OrElse IsDBNull(v) Then
                    MsgBox("Unable to retrieve the new user's ID after saving.", MsgBoxStyle.OkOnly, "Save Error")
                    ' At this point the row has already been saved, but iUserUID stays -1 and no
                    ' audit entry or password history is written.
                    Exit Sub
                End If
                iUserUID = CInt(v)
            End Using

            ' UID is read-only in the cached table. The lock is lifted only to replace the -1
            ' placeholder with the real key and is then restored.
            tblUsers.Columns("UID").ReadOnly = False
            row("UID") = iUserUID
            tblUsers.Columns("UID").ReadOnly = True
            ' AcceptChanges marks the row Unchanged, so a later Update does not insert it again
            ' with the new UID.
            row.AcceptChanges()
            AuditTrail("USERS", "A", "USERS", iUserUID, "ADDED USER " & Me.txtLastName.Text & ", " & Me.txtFirstName.Text & " | " & strAuditTrailKey, "", "PHX_SHARED", sCurrentUser)
        Else
            ' this is an edit
            AuditTrail("USERS", "E", "USERS", iUserUID, "EDITED USER " & Me.txtLastName.Text & ", " & Me.txtFirstName.Text & " | " & strAuditTrailKey, "", "PHX_SHARED", sCurrentUser)
        End If

        ' This runs after the UID lookup, so a new user's history is recorded under the real UID
        ' rather than -1.
        If blnPasswordChanged Then modSecurityToken.RecordPasswordHistory(iUserUID, strPwHash)

        ' sPW is cleared and the panel is collapsed. The next load must set these again before
        ' another edit.
        sPW = ""
        cmdOKUser.Enabled = False
        splitUsers.Collapsed = True

    End Sub

    ''' <summary>
    ''' For a Modified row, builds one "COLUMN: 'old' -&gt; 'new'; " fragment per changed column. It
    ''' returns an empty string when nothing changed and "CREATED" for an Added row. The row must
    ''' have an Original version, which Modified and Unchanged rows do.
    ''' </summary>
    Private Function BuildAuditDiff(ByVal row As DataRow,
                                    ByVal ParamArray colsToExclude() As String) As String
        Dim sb As New StringBuilder()

        If row.RowState = DataRowState.Added Then
            Return "CREATED"
        End If

        For Each col As DataColumn In row.Table.Columns
            ' 1) Skip excluded columns
            If Array.IndexOf(colsToExclude, col.ColumnName) >= 0 Then
                Continue For
            End If

            ' 2) Skip BLOBs or MAX types (binary or string with MaxLength = -1)
            If col.DataType Is GetType(Byte()) Then
                ' skip image/binary columns
                Continue For
            End If
            ' MaxLength is -1 on any string column with no length limit set, which is its default.
            ' Such columns are skipped together with the true MAX types.
            If col.DataType Is GetType(String) AndAlso col.MaxLength = -1 Then
                ' skip varchar(MAX)/nvarchar(MAX)
                Continue For
            End If

            ' 3) Fetch original vs current (values as text)
            Dim oldVal As Object = row(col, DataRowVersion.Original)
            Dim newVal As Object = row(col, DataRowVersion.Current)

            ' A NULL cell comes back as DBNull, whose text is empty, so a null value appears as
            ' ''.
            Dim oldText As String = oldVal.ToString()
            Dim newText As String = newVal.ToString()

            ' 4) Truncate each to 100 chars if longer
            If oldText.Length > 100 Then
                ' Only the displayed text is shortened. A 150-character value shows its first 100
                ' characters followed by "...", while the comparison below still uses the full
                ' values.
                oldText = oldText.Substring(0, 100) & "..."
            End If
            If newText.Length > 100 Then
                newText = newText.Substring(0, 100) & "..."
            End If

            ' 5) Compare full values and only record if there's actually a change
            Try
                ' Equals compares the boxed values. DBNull equals DBNull, but DBNull does not
                ' equal "", so clearing a field to NULL is recorded. If the comparison throws,
                ' that column is left out of the diff.
                If Not oldVal.Equals(newVal) Then
                    sb.Append(col.ColumnName & ": '" & oldText & "' -> '" & newText & "'; ")
                End If
            Catch ex As Exception
            End Try
        Next

        Return sb.ToString()
    End Function

    Private Sub cmdAdd_Click(sender As System.Object, e As System.EventArgs) Handles cmdAdd.Click
        ClearUserFields()
        ' ClearUserFields runs before the panel opens, so the editor starts empty for the new
        ' account.
        splitUsers.Collapsed = False
    End Sub

    Private Sub cmdEdit_Click(sender As System.Object, e As System.EventArgs) Handles cmdEdit.Click
        LoadUserFields()
    End Sub

    Private Sub viewMasterUsers_DoubleClick(sender As Object, e As EventArgs) Handles viewMasterUsers.DoubleClick
        LoadUserFields()
    End Sub

    Private Sub cmdDelete_Click(sender As System.Object, e As System.EventArgs) Handles cmdDelete.Click
        Dim result As MsgBoxResult
        Dim sUsers() As DataRow

        Dim sSQL As String

        ' The count only gates the action. Every value below is read from the focused row.
        If viewMasterUsers.SelectedRowsCount > 0 Then

            ' Refuses to delete the last administrator. For example, if tblUsers holds one row
            ' with SA=1 and it is focused, the delete stops; with two such rows it goes ahead.
            If viewMasterUsers.GetFocusedRowCellValue("SA") = True Then
                sUsers = tblUsers.Select("SA=1")
                If sUsers.Count = 1 Then
                    MsgBox("This is the only Security Administrator account on this site. You cannot delete this account until you have assigned this role to another user", MsgBoxStyle.OkOnly, "Well this is a bad idea!")
                    Exit Sub
                End If
            End If

            ' DefaultButton3 makes Cancel the default, and any answer other than Yes leaves
            ' without deleting.
            result = MsgBox("Are you sure you want to permanently delete the following user: " & viewMasterUsers.GetFocusedRowCellValue("QCODE") & "? This will remove access for ALL practices on this server!", MsgBoxStyle.YesNoCancel + MsgBoxStyle.DefaultButton3, "Confirm Delete")
            If result = MsgBoxResult.Yes Then

                ' OK - delete the user

                ' First we need to find which databases to remove the user from!

                sSQL = "DELETE FROM [PHX_SHARED].[dbo].[USER_PRACTICE] WHERE USER_UID=@UID;" & vbCrLf
                sSQL = sSQL & "DELETE FROM PHX_SHARED.DBO.USERS WHERE UID=@UID;" & vbCrLf

                Dim practiceList As New List(Of String)

                ' The same procedure that LoadUserPractices uses supplies every practice database
                ' this user belongs to, read from its DATABASE_NAME column.
                Using cmd As SqlClient.SqlCommand = New SqlClient.SqlCommand("PHX_SHARED.dbo.usp_FindUserByUID", cnLocal)
                    cmd.CommandType = CommandType.StoredProcedure
                    cmd.Parameters.AddWithValue("@UID", viewMasterUsers.GetFocusedRowCellValue("UID"))
                    Try
                        Using reader = cmd.ExecuteReader
                            While reader.Read
                                practiceList.Add(reader("DATABASE_NAME").ToString) ' add practice database to list
                            End While
                        End Using
                    Catch ex As Exception
                        MsgBox(ex.Message)
                        Exit Sub
                    End Try
                End Using
                ' Loop thru each row and delete
                If practiceList.Count > 0 Then

                    For i As Integer = 0 To practiceList.Count - 1 ' loop thru list
                        ' The database name is wrapped in brackets with "]" doubled, so a name
                        ' containing "]" stays a single identifier. Each practice's audit entry is
                        ' written here, before the batch executes.
                        sSQL = sSQL & "DELETE FROM [" & practiceList(i).Replace("]", "]]") & "].DBO.USER_SECURITY WHERE USER_UID=@UID;" & vbCrLf
                        AuditTrail("USERS", "D", "USERS", CInt(viewMasterUsers.GetFocusedRowCellValue("UID")), "DELETED USER " & txtLastName.Text & ", " & txtFirstName.Text, " From Security Center", practiceList(i), sCurrentUser)
                    Next
                End If

                ' Now we delete the user from the sharedData tables
                Using cmd As New SqlClient.SqlCommand(sSQL, cnLocal)
                    cmd.Parameters.AddWithValue("@UID", viewMasterUsers.GetFocusedRowCellValue("UID"))
                    Try
                        ' If the batch fails, a message is shown and the method stops before the
                        ' final shared audit entry and the grid reload.
                        cmd.ExecuteNonQuery()
                    Catch ex As Exception
                        MsgBox(ex.Message)
                        Exit Sub
                    End Try
                End Using
                ' Forget about the UID changing, this is permanent assuming it can't be re-used and is globally unique

                AuditTrail("USERS", "D", "USERS", CInt(viewMasterUsers.GetFocusedRowCellValue("UID")), "DELETED USER " & txtLastName.Text & ", " & txtFirstName.Text, "From Security Center", "PHX_SHARED", "")
                ' The user grid is reloaded so that it no longer shows the deleted account.
                LoadUsers()
            Else
                ' do nothing (no)
                Exit Sub
            End If
        End If

    End Sub

    Private Sub cmdOKUser_Click(sender As System.Object, e As System.EventArgs) Handles cmdOKUser.Click
        SaveUserFields()
    End Sub

    Private Sub cmdCancelUser_Click(sender As System.Object, e As System.EventArgs)
        ' Closes the panel without saving. The field values stay in the editors.
        splitUsers.Collapsed = True
    End Sub

    Private Sub cmdClearImage_Click(sender As System.Object, e As System.EventArgs) Handles cmdClearImage.Click
        ' The image handlers skip the blnLoading check because they run only from button clicks.
        picUserImage.Image = Nothing
        cmdOKUser.Enabled = True
    End Sub

    Private Sub cmdLoadImage_Click(sender As System.Object, e As System.EventArgs) Handles cmdLoadImage.Click
        picUserImage.LoadImage()
        cmdOKUser.Enabled = True
    End Sub

    Private Sub txtQCode_EditValueChanged(sender As System.Object, e As System.EventArgs) Handles txtQCode.EditValueChanged
        ' blnLoading is True while code fills the editors, so only changes typed by the user
        ' enable the save button. The handlers below follow the same pattern.
        If blnLoading = True Then Exit Sub
        cmdOKUser.Enabled = True
    End Sub

    Private Sub ckUserIsSA_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles ckUserIsSA.CheckedChanged
        If blnLoading = True Then Exit Sub
        cmdOKUser.Enabled = True
    End Sub

    Private Sub ckDB_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles ckDB.CheckedChanged
        If blnLoading = True Then Exit Sub
        cmdOKUser.Enabled = True
    End Sub

    ''' <summary>
    ''' EditValueChanging fires before the new value is committed, so setting e.Cancel keeps the box
    ''' checked.
    ''' </summary>
    Private Sub ckUserIsSA_EditValueChanging(sender As System.Object, e As ChangingEventArgs) Handles ckUserIsSA.EditValueChanging
        Dim sUsers() As DataRow

        If blnLoading = True Then Exit Sub

        If e.NewValue = False And e.OldValue = True Then ' we are trying to uncheck SA
            ' Counts administrators other than this user. For a new user (iUserUID = -1) every SA
            ' row counts. If none remain, unchecking is refused.
            sUsers = tblUsers.Select("SA=1 AND UID<>" & iUserUID)
            If sUsers.Length = 0 Then
                MsgBox("You cannot remove the Security Administrator role from this user without first assigning it to someone else", MsgBoxStyle.OkOnly, "This is a bad idea!")
                e.Cancel = True
            End If
        End If
    End Sub

    Private Sub ckInactive_CheckedChanged(sender As System.Object, e As System.EventArgs)
        If blnLoading = True Then Exit Sub
        cmdOKUser.Enabled = True

    End Sub

    Private Sub txtFirstName_EditValueChanged(sender As System.Object, e As System.EventArgs) Handles txtFirstName.EditValueChanged
        If blnLoading = True Then Exit Sub
        ' Rebuilds the full name with single spaces. An empty middle name gives two spaces, as in
        ' "Ann  Lee". Setting the text also fires txtFullName's own change handler.
        txtFullName.Text = txtFirstName.Text & " " & txtMiddleName.Text & " " & txtLastName.Text
        cmdOKUser.Enabled = True
    End Sub

    Private Sub txtMiddleName_EditValueChanged(sender As System.Object, e As System.EventArgs) Handles txtMiddleName.EditValueChanged
        If blnLoading = True Then Exit Sub
        txtFullName.Text = txtFirstName.Text & " " & txtMiddleName.Text & " " & txtLastName.Text
        cmdOKUser.Enabled = True
    End Sub

    Private Sub txtLastName_EditValueChanged(sender As System.Object, e As System.EventArgs) Handles txtLastName.EditValueChanged
        If blnLoading = True Then Exit Sub
        txtFullName.Text = txtFirstName.Text & " " & txtMiddleName.Text & " " & txtLastName.Text
        cmdOKUser.Enabled = True
    End Sub

    Private Sub txtFullName_EditValueChanged(sender As Object, e As EventArgs) Handles txtFullName.EditValueChanged
        If blnLoading = True Then Exit Sub
        cmdOKUser.Enabled = True
    End Sub

    Private Sub txtEmail_EditValueChanged(sender As System.Object, e As System.EventArgs) Handles txtEmail.EditValueChanged
        If blnLoading = True Then Exit Sub
        cmdOKUser.Enabled = True
    End Sub

    Private Sub txtMobile_EditValueChanged(sender As System.Object, e As System.EventArgs) Handles txtMobile.EditValueChanged
        If blnLoading = True Then Exit Sub
        cmdOKUser.Enabled = True
    End Sub

    Private Sub txtPassword_EditValueChanged(sender As System.Object, e As System.EventArgs) Handles txtPassword.EditValueChanged
        If blnLoading = True Then Exit Sub
        cmdOKUser.Enabled = True
    End Sub

    Private Sub txtConfirmPassword_EditValueChanged(sender As System.Object, e As System.EventArgs) Handles txtConfirmPassword.EditValueChanged
        If blnLoading = True Then Exit Sub
        cmdOKUser.Enabled = True
    End Sub

    Private Sub txtPin_EditValueChanged(sender As System.Object, e As System.EventArgs) Handles txtPin.EditValueChanged
        If blnLoading = True Then Exit Sub
        cmdOKUser.Enabled = True
    End Sub


    Private Sub ckUseWindowsLogin_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles ckUseWindowsLogin.CheckedChanged
        If blnLoading = True Then Exit Sub
        cmdOKUser.Enabled = True
    End Sub

    Private Sub txtCloudWindowsUserName_EditValueChanged(sender As System.Object, e As System.EventArgs) Handles txtCloudWindowsUserName.EditValueChanged
        If blnLoading = True Then Exit Sub
        cmdOKUser.Enabled = True
    End Sub

    Private Sub txtDocImportPath_EditValueChanged(sender As System.Object, e As System.EventArgs)
        If blnLoading = True Then Exit Sub
        cmdOKUser.Enabled = True
    End Sub

    Private Sub dtpAccountExpires_EditValueChanged(sender As Object, e As EventArgs) Handles dtpAccountExpires.EditValueChanged
        If blnLoading = True Then Exit Sub
        cmdOKUser.Enabled = True
    End Sub

    Private Sub optAccountStatus_EditValueChanged(sender As Object, e As EventArgs) Handles optAccountStatus.EditValueChanged
        If blnLoading = True Then Exit Sub
        cmdOKUser.Enabled = True
    End Sub

    ' Practice user security code

    Private Sub ClearPracticeSecurityFields()

        blnLoading = True

        ' clear all fields on the form

        ' security template
        lupSecurityTemplate.EditValue = ""

        ' awesome power
        ckDBA.Checked = False

        ' Uncheck ALL tree nodes
        For Each n As TreeNode In tvwSecurityProfile.Nodes
            TreeviewUnCheckAllRecursive(n)
        Next

        ' Index 3 is the cleared default. In SavePracticeSecurity, index 1 is Active.
        optStatus.SelectedIndex = 3

        txtInitialQCode.EditValue = ""
        txtInvitedBy.EditValue = ""
        dtpFirstLogin.EditValue = ""
        dtpInvitedOn.EditValue = ""
        dtpInviteExpires.EditValue = ""
        dtpLastLogin.EditValue = ""
        dtpDisableOn.EditValue = ""

        blnLoading = False
    End Sub

    ''' <summary>
    ''' Works depth-first, unchecking the node and then every descendant at any depth.
    ''' </summary>
    Private Sub TreeviewUnCheckAllRecursive(ByVal n As TreeNode)
        n.Checked = False

        For Each t As TreeNode In n.Nodes
            TreeviewUnCheckAllRecursive(t)
        Next
    End Sub

    Private Sub LoadUserPractices(ByVal iUID As Integer)
        ' Each call replaces the table with a new one, so practices from the previous user are not
        ' carried over.
        tblUserPractices = New DataTable("USER_PRACTICES")

        Using cmd As SqlClient.SqlCommand = New SqlClient.SqlCommand("PHX_SHARED.dbo.usp_FindUserByUID", cnLocal)
            cmd.CommandType = CommandType.StoredProcedure
            cmd.Parameters.AddWithValue("@UID", iUID)
            Try
                Using reader = cmd.ExecuteReader()
                    tblUserPractices.Load(reader)
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
                Exit Sub
            End Try
        End Using

        blnLoading = True

        Dim lup As RepositoryItemLookUpEdit = lupPracticeForUser.Properties
        lup.DataSource = tblUserPractices
        lup.DisplayMember = "PRACTICE_NAME"
        ' The value member is DATABASE_NAME, so the lookup's EditValue is a database name, not the
        ' practice name shown.
        lup.ValueMember = "DATABASE_NAME"
        lup.PopulateColumns()
        lup.BestFitMode = DevExpress.XtraEditors.Controls.BestFitMode.BestFitResizePopup
        lup = Nothing

        ' No practice is selected after loading, and the security fields are cleared until one is
        ' chosen.
        lupPracticeForUser.EditValue = Nothing

        ClearPracticeSecurityFields()
        blnLoading = False

    End Sub

    ''' <summary>
    ''' Assumes tblUserSecurity row 0 belongs to this user in sCurrentPracticeDB. It applies the
    ''' same reactivation rule as the account check, but here Active is index 1.
    ''' </summary>
    Private Sub SavePracticeSecurity()

        If optStatus.SelectedIndex = 1 Then ' Active
            ' Don't let us do re-set 'Active' if the date value is set in the past

            If IsDate(dtpDisableOn.EditValue) AndAlso CDate(dtpDisableOn.EditValue) <= Now Then
                MsgBox("This practice access expired on the date shown. Clear or update 'Disable Access On' before reactivating.", MsgBoxStyle.OkOnly, "Cannot Reactivate")
                Exit Sub
            End If
        End If

        Dim row As DataRow

        row = tblUserSecurity.Rows(0)

        Dim strTokenSignature As String = ""

        ' The token is built from the profile tree and the current quick code, and its signature
        ' comes back through the third argument.
        row("SECURITY_TOKEN") = modSecurityToken.CreateSecurityToken(Me.tvwSecurityProfile, txtQCode.Text, strTokenSignature)
        row("TOKEN_SIGNATURE") = strTokenSignature

        row("DBA") = ckDBA.Checked
        row("STATUS") = optStatus.SelectedIndex

        ' A non-numeric template value, such as the "" set when the fields are cleared, is stored
        ' as NULL.
        row("SECURITY_TEMPLATE") = If(IsNumeric(lupSecurityTemplate.EditValue), lupSecurityTemplate.EditValue, DBNull.Value)

        ' The diff is taken before row.AcceptChanges below. The token columns are excluded and are
        ' never written into the audit text.
        Dim strAuditTrailKey As String = BuildAuditDiff(row, "USER_UID", "SECURITY_TOKEN", "TOKEN_SIGNATURE")

        ' now let's do an update query

        Using cmd As New SqlClient.SqlCommand("UPDATE [" & sCurrentPracticeDB.Replace("]", "]]") & "].dbo.USER_SECURITY SET DBA=@DBA, STATUS=@STATUS, SECURITY_TEMPLATE=@SECURITY_TEMPLATE, SECURITY_TOKEN=@SECURITY_TOKEN, TOKEN_SIGNATURE=@TOKEN_SIGNATURE WHERE USER_UID=@UID", cnLocal)

            cmd.Parameters.AddWithValue("@DBA", row("DBA"))
            cmd.Parameters.AddWithValue("@STATUS", row("STATUS"))
            cmd.Parameters.AddWithValue("@SECURITY_TEMPLATE", If(IsDBNull(row("SECURITY_TEMPLATE")), DBNull.Value, row("SECURITY_TEMPLATE")))
            cmd.Parameters.AddWithValue("@SECURITY_TOKEN", row("SECURITY_TOKEN"))
            cmd.Parameters.AddWithValue("@TOKEN_SIGNATURE", row("TOKEN_SIGNATURE"))
            cmd.Parameters.AddWithValue("@UID", iUserUID)

            Try
                cmd.ExecuteNonQuery()
            Catch ex As Exception
                MsgBox(ex.Message)
                Exit Sub
            End Try

        End Using

        ' The token is signed with this quick code, and the login verifies it against USER_QCODE
        ' (a user given access from Practices For User has none yet).
        Using cmdQCode As New SqlClient.SqlCommand("UPDATE [" & sCurrentPracticeDB.Replace("]", "]]") & "].dbo.USER_SECURITY SET USER_QCODE=@USER_QCODE WHERE USER_UID=@UID", cnLocal)
            cmdQCode.Parameters.AddWithValue("@USER_QCODE", txtQCode.Text)
            cmdQCode.Parameters.AddWithValue("@UID", iUserUID)
            ' This command has no Try, so an error here goes to the caller after the first update
            ' has already been applied.
            cmdQCode.ExecuteNonQuery()
        End Using

        ' Accepting the changes makes the next diff compare against the values just saved.
        row.AcceptChanges()

        AuditTrail("USERS", "E", "USERS", iUserUID, "EDITED PRACTICE SECURITY | " & strAuditTrailKey, "", sCurrentPracticeDB, sCurrentUser)

        cmdSavePracticeSettings.Enabled = False
    End Sub

End Class
