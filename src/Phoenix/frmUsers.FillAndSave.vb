' Loads one user's master row and security row into the form's editors, writes them back, and
' drives the quick-code lookup editor. FillFields reads the tblMasterUsers row at iCurrentRow and
' the tblUserSecurity row whose key is that row's UID. SaveFields validates the input, rejects a
' duplicate quick-code, hashes any new password, updates both tables through daUsers and
' daSecurity, and writes audit entries. When the saved user is the logged-in user, it also
' rebuilds that user's security cache. The methods share iUID, iCurrentRow, sPW,
' _currentSearchText and blnLoading, which stops lupQCODE_EditValueChanged from reloading the form
' while code sets the lookup's value.
Imports System.Data.SqlClient
Imports DevExpress.Data.Filtering
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls

Partial Public Class frmUsers
    Inherits phxBaseForm

    ''' <summary>
    ''' Fill all fields on the selected user
    ''' </summary>
    Private Sub FillFields()
        Dim rowSecurity As DataRow ' Declare a DataRow object
        ' This index goes to optStatus when no security row exists or its STATUS is not numeric.
        ' Any nonzero value also lets the master-table fields below load.
        Dim iStatus As Integer = 4 ' Default to guest

        ClearFields()  '// Clear fields first
        Try  ' In case of data type conversion failure

            ' Held True while loading so that setting lupQCODE.EditValue below makes
            ' lupQCODE_EditValueChanged exit at once instead of calling FillFields again.
            blnLoading = True

            ' This UID is the key searched in tblUserSecurity below, and it is the value
            ' SaveFields later writes security changes against.
            iUID = tblMasterUsers.Rows(iCurrentRow).Item("UID").ToString

            ' Attempt to find the corresponding DataRow in the DataTable
            rowSecurity = tblUserSecurity.Rows.Find(iUID)

            ' With no security row, the security tab and treeview keep whatever ClearFields left,
            ' and iStatus keeps its default.
            If Not rowSecurity Is Nothing Then
                ' Do something with the DataRow if found
                If IsNumeric(rowSecurity("STATUS")) Then iStatus = CInt(rowSecurity("STATUS"))
                ' DBA is assigned straight to the checkbox, so a value that can't convert to
                ' Boolean throws into the Catch below.
                If Not IsDBNull(rowSecurity("DBA")) Then ckDBA.Checked = rowSecurity("DBA")
                '// USER SECURITY TAB
                If IsDate(rowSecurity("INVITED_ON")) Then dtpInvitedOn.EditValue = rowSecurity("INVITED_ON")
                txtInvitedBy.EditValue = rowSecurity("INVITED_BY_QCODE").ToString
                ' Tag holds the inviter's numeric id while EditValue shows their quick-code.
                ' SaveFields writes Tag back to INVITED_BY, or -1 when it isn't numeric.
                If IsNumeric(rowSecurity("INVITED_BY")) Then txtInvitedBy.Tag = rowSecurity("INVITED_BY")
                If IsDate(rowSecurity("INVITATION_EXPIRES")) Then dtpInviteExpires.EditValue = rowSecurity("INVITATION_EXPIRES")
                If IsDate(rowSecurity("DISABLE_ON")) Then dtpDisableOn.EditValue = rowSecurity("DISABLE_ON")
                If IsDate(rowSecurity("FIRST_LOGIN")) Then dtpFirstLogin.EditValue = rowSecurity("FIRST_LOGIN")
                If IsDate(rowSecurity("LAST_LOGIN")) Then dtpLastLogin.EditValue = rowSecurity("LAST_LOGIN")
                ' Assigned without a check, so a DBNull template reaches the editor as its value.
                lupSecurityTemplate.EditValue = rowSecurity("SECURITY_TEMPLATE")
                txtInitialQCode.EditValue = rowSecurity("INITIAL_QCODE").ToString

                '// Populate the treeview from the Security Token
                SetupTreeviewRecursively(tvwSecurityProfile, rowSecurity("SECURITY_TOKEN").ToString, rowSecurity("TOKEN_SIGNATURE").ToString, rowSecurity("USER_QCODE").ToString)

            End If

            ' blnLoading is still True here, so this selection does not trigger a reload.
            lupQCODE.EditValue = iUID
            optStatus.SelectedIndex = iStatus


            ' Status index 0 leaves every master-table field cleared. SaveFields likewise skips
            ' the master update when the index is 0.
            If iStatus <> 0 Then

                txtFullName.Text = tblMasterUsers.Rows(iCurrentRow).Item(conDescField).ToString
                txtConfirmPassword.Text = ""
                txtPassword.Text = ""
                ' An empty sPW matches the emptied password box, so SaveFields sees no new
                ' password unless something is typed. For example, "" compared with "" gives
                ' blNewPassword = False.
                sPW = ""
                txtFirstName.Text = tblMasterUsers.Rows(iCurrentRow).Item("FIRST_NAME").ToString
                txtLastName.Text = tblMasterUsers.Rows(iCurrentRow).Item("LAST_NAME").ToString
                txtMiddleName.Text = tblMasterUsers.Rows(iCurrentRow).Item("MIDDLE_INITIAL").ToString

                If IsDate(tblMasterUsers.Rows(iCurrentRow).Item("USER_EXPIRES")) Then
                    dtpUserAccountExpires.EditValue = tblMasterUsers.Rows(iCurrentRow).Item("USER_EXPIRES")
                End If
                If IsDBNull(tblMasterUsers.Rows(iCurrentRow).Item("User_Pic")) Then
                    picUserImage.Image = Nothing
                Else
                    ' The MemoryStream is not disposed, because an image made by Image.FromStream
                    ' needs its stream kept open for as long as the image is used.
                    Dim bytes As Byte() = tblMasterUsers.Rows(iCurrentRow).Item("User_Pic")
                    Dim ms As New System.IO.MemoryStream(bytes, False)
                    picUserImage.Image = Image.FromStream(ms)
                End If
                ' ACCOUNT_STATUS is stored as an option index, and SaveFields writes
                ' optAccountStatus.SelectedIndex back to the same column.
                If IsNumeric(tblMasterUsers.Rows(iCurrentRow).Item("ACCOUNT_STATUS")) Then optAccountStatus.SelectedIndex = tblMasterUsers.Rows(iCurrentRow).Item("ACCOUNT_STATUS")
                txtCloudWindowsUserName.Text = tblMasterUsers.Rows(iCurrentRow).Item("Windows_Username").ToString
                txtPin.Text = tblMasterUsers.Rows(iCurrentRow).Item("SECURITY_PIN").ToString
                txtEmail.Text = tblMasterUsers.Rows(iCurrentRow).Item("EMAIL").ToString
                txtMobile.Text = tblMasterUsers.Rows(iCurrentRow).Item("MOBILE").ToString
                If Not IsDBNull(tblMasterUsers.Rows(iCurrentRow).Item("USE_WINDOWS_LOGIN")) Then ckUseWindowsLogin.Checked = tblMasterUsers.Rows(iCurrentRow).Item("USE_WINDOWS_LOGIN")
                If Not IsDBNull(tblMasterUsers.Rows(iCurrentRow).Item("CHANGE_PW")) Then ckUserMustChangePW.Checked = tblMasterUsers.Rows(iCurrentRow).Item("CHANGE_PW")  '// If NULL (i.e. new record) they default to Checked per the screen definition
            End If
            blnLoading = False
        Catch ex As Exception
            ' On failure the message is shown and blnLoading is reset. Exit Sub skips the
            ' Save-button line, so its state stays as it was.
            MsgBox(ex.Message)
            blnLoading = False
            Exit Sub
        End Try
        ' Reached only after a successful load. The freshly loaded record starts with Save
        ' disabled.
        cmdSave.Enabled = False
    End Sub

    ''' <summary>
    ''' Save All Fields on the selected record to the database
    ''' </summary>
    Private Sub SaveFields()
        Dim strSQL As String
        Dim sMsg As String = ""
        Dim strPassword As String
        ' FillFields always sets sPW to "", so any non-empty text in the password box counts as a
        ' new password.
        Dim blNewPassword = txtPassword.Text <> sPW
        Dim iPWCaseSensitive As Integer = 0
        Dim ms As System.IO.MemoryStream
        Dim tb As Byte()
        Dim sQCODE As String
        Dim sAuditDiff As String = ""
        Dim rowSecurity As DataRow

        sQCODE = lupQCODE.Text

        ' A single quote is refused here. The lookup filter doubles quotes when it builds its
        ' criteria text.
        If InStr(1, sQCODE, "'") > 0 Then
            MsgBox("Quick-code cannot contain the character '", MsgBoxStyle.OkOnly, "Invalid Character in Quick-Code")
            Exit Sub
        End If
        '// Ensure We Aren't saving an active user without a password
        If optStatus.SelectedIndex > 0 Then
            ' These checks run only for a status index above 0. Status 0 skips the password and
            ' Windows-login checks.
            If blNewPassword Then
                If txtPassword.Text.Length = 0 Then
                    MsgBox("Please supply a password for this user.", MsgBoxStyle.OkOnly, "Blank passwords are not allowed")
                    Exit Sub
                End If
                If txtPassword.Text <> txtConfirmPassword.Text Then
                    MsgBox("Password and Confirm Password do not match.", MsgBoxStyle.OkOnly, "Passwords Don't Match")
                    Exit Sub
                End If
            End If
            If ckUseWindowsLogin.Checked = True And txtCloudWindowsUserName.Text = "" Then
                MsgBox("You must specify a windows username if you want to bypass password security in Phoenix.", MsgBoxStyle.OkOnly, "Please enter a windows user name")
                Exit Sub
            End If
        End If

        ' With iUID = -1, any row with this quick-code counts as a duplicate. Otherwise the
        ' current user's own row is left out by UID: editing UID 12 and keeping "ABC" matches only
        ' other users. A new user (-2) takes the second query, where no stored UID equals -2.
        If iUID = -1 Then
            strSQL = "SELECT * FROM PHX_SHARED.DBO.[USERS] WHERE QCODE=@QCODE"
        Else
            strSQL = "SELECT * FROM PHX_SHARED.DBO.[USERS] WHERE QCODE=@QCODE AND UID <> @UID"
        End If
        '// Check for duplicate Q-Code
        Using cm As New SqlCommand(strSQL, cnLocal)
            cm.Parameters.AddWithValue("@QCODE", sQCODE)
            ' @UID is added for both queries; the first query simply does not reference it.
            cm.Parameters.AddWithValue("@UID", iUID)
            Try

                Using _reader As SqlDataReader = cm.ExecuteReader()
                    ' Only the first matching row is read, so its description can name the owner
                    ' in the message, and the save is abandoned.
                    If _reader.HasRows Then
                        _reader.Read()
                        MsgBox("The Quick-Code '" & sQCODE & "' has already been used to describe User: " & _reader(conDescField).ToString & "'. Please select a unique Quick-Code", vbOKOnly, "Quick-Code must be Unique")
                        _reader.Close()
                        Exit Sub
                    Else
                        _reader.Close()
                    End If
                End Using

            Catch ex As SqlException
                MsgBox(ex.Message)
                Exit Sub
            End Try
        End Using

        '// Save Password
        strPassword = ""

        If blNewPassword Then

            '// First lets see if the Password meets our policy
            Dim reason As String

            ' Step 1: Call ValidateNewPassword function
            reason = ValidateNewPassword(iUID, txtPassword.Text)

            ' Step 2: A non-empty reason means the password was rejected
            If reason <> "" Then
                ' ValidateNewPassword returns an empty string on acceptance. Otherwise its text is
                ' shown, and the box is selected for retyping.
                MsgBox(reason, vbOKOnly + MsgBoxStyle.Exclamation, "Password Requirements Not Met")
                txtPassword.SelectAll()
                txtPassword.Focus()
                Exit Sub
            End If


            '// Check System Configuration for Case-Sensitive Passwords
            Using cmd As New SqlCommand("SELECT [PW_CASE_SENSITIVE] FROM [PHX_SHARED].[dbo].[SITE_SECURITY_POLICY]", cnLocal)
                Try
                    Using reader As SqlDataReader = cmd.ExecuteReader()
                        ' Every row is read and the last one wins. If the table is empty,
                        ' iPWCaseSensitive stays 0.
                        While reader.Read()
                            iPWCaseSensitive = reader.Item(0)
                        End While
                    End Using
                Catch ex As Exception
                    MsgBox(ex.Message)
                    Exit Sub
                End Try
            End Using

            ' The integer setting becomes a Boolean before hashing. strPassword stays "" whenever
            ' no new password was entered.
            Dim isCaseSensitive As Boolean = IsPasswordCaseSensitive(iPWCaseSensitive)

            ' Now pass it to the next function
            strPassword = HashPassword(txtPassword.Text, isCaseSensitive)
        End If

        '// Update Cloud Records
        If optStatus.SelectedIndex > 0 Then

            '// Update Master Recordset
            tblMasterUsers.Rows(iCurrentRow).Item("QCode") = sQCODE
            ' The master row is updated and saved only for a status index above 0.
            tblMasterUsers.Rows(iCurrentRow).Item(conDescField) = txtFullName.EditValue
            If blNewPassword Then
                ' PW_CHANGED is stamped with the local clock only when a new hash is stored.
                tblMasterUsers.Rows(iCurrentRow).Item("PASSWORD_HASH") = strPassword
                tblMasterUsers.Rows(iCurrentRow).Item("PW_CHANGED") = Now()
            End If

            tblMasterUsers.Rows(iCurrentRow).Item("FIRST_NAME") = txtFirstName.EditValue
            tblMasterUsers.Rows(iCurrentRow).Item("LAST_NAME") = txtLastName.EditValue
            tblMasterUsers.Rows(iCurrentRow).Item("MIDDLE_INITIAL") = txtMiddleName.EditValue

            ' USER_EXPIRES is overwritten only when the picker holds a date, so clearing the
            ' picker leaves the stored value unchanged.
            If IsDate(dtpUserAccountExpires.EditValue) Then tblMasterUsers.Rows(iCurrentRow).Item("USER_EXPIRES") = dtpUserAccountExpires.EditValue

            If picUserImage.Image Is Nothing Then
                tblMasterUsers.Rows(iCurrentRow).Item("USER_PIC") = DBNull.Value
            Else
                ms = New System.IO.MemoryStream()
                picUserImage.Image.Save(ms, System.Drawing.Imaging.ImageFormat.Bmp)
                tb = ms.GetBuffer()
                tblMasterUsers.Rows(iCurrentRow).Item("USER_PIC") = tb
            End If
            tblMasterUsers.Rows(iCurrentRow).Item("Windows_Username") = txtCloudWindowsUserName.EditValue
            tblMasterUsers.Rows(iCurrentRow).Item("EMAIL") = txtEmail.EditValue
            tblMasterUsers.Rows(iCurrentRow).Item("MOBILE") = txtMobile.EditValue
            tblMasterUsers.Rows(iCurrentRow).Item("SECURITY_PIN") = txtPin.EditValue
            ' Use_Windows_Login is written as 1 or 0, while CHANGE_PW just below is written as a
            ' Boolean.
            If ckUseWindowsLogin.Checked Then
                tblMasterUsers.Rows(iCurrentRow).Item("Use_Windows_Login") = 1
            Else
                tblMasterUsers.Rows(iCurrentRow).Item("Use_Windows_Login") = 0
            End If
            tblMasterUsers.Rows(iCurrentRow).Item("ACCOUNT_STATUS") = optAccountStatus.SelectedIndex

            tblMasterUsers.Rows(iCurrentRow).Item("CHANGE_PW") = ckUserMustChangePW.Checked


            ' The diff is taken before daUsers.Update, because the adapter accepts the row's
            ' changes during the update and the original values are then gone.
            sAuditDiff = BuildAuditDiff(tblMasterUsers.Rows(iCurrentRow), "UID", "PASSWORD_HASH", "SECURITY_PIN", "TAMPER_HASH")
            '// Save Cloud Record

            daUsers.Update(tblMasterUsers)
        End If

        '// If new record then find out the index of the newly created user
        If iUID = -2 Then   '// -2 indicates a new user
            ' The new UID is found by quick-code, which the duplicate check above has just made
            ' unique.
            Using cmd_UID As New SqlCommand("SELECT UID FROM PHX_SHARED.DBO.USERS WHERE QCODE = @QCODE", cnLocal)
                cmd_UID.Parameters.AddWithValue("@QCODE", sQCODE)

                Dim result As Object = cmd_UID.ExecuteScalar()

                If result IsNot Nothing AndAlso Not IsDBNull(result) Then
                    iUID = CInt(result)
                Else
                    ' Handle the case where no value is returned
                    MsgBox("Unable to retrieve the new user's ID after saving.", MsgBoxStyle.OkOnly, "Save Error")
                    Exit Sub
                End If
            End Using


            ' The UID column is made writable only long enough to store the database id.
            ' AcceptChanges then marks the row unmodified, so the next adapter update does not
            ' treat this assignment as an edit.
            tblMasterUsers.Columns("UID").ReadOnly = False
            tblMasterUsers.Rows(iCurrentRow).Item("UID") = iUID
            tblMasterUsers.Columns("UID").ReadOnly = True
            tblMasterUsers.Rows(iCurrentRow).AcceptChanges()
            ' The guard keeps lupQCODE_EditValueChanged from reloading the form when the lookup
            ' switches to the new UID.
            blnLoading = True
            lupQCODE.EditValue = iUID
            blnLoading = False
        End If

        ' strPassword holds a hash only when blNewPassword is True, and the master row was saved
        ' only for status above 0. History is therefore written only for a hash this save stored.
        If blNewPassword And optStatus.SelectedIndex > 0 Then
            ' Record the new hash so it cannot be reused until rotation.
            '// Save password history for this user (a new user's UID is read back above)
            RecordPasswordHistory(iUID, strPassword)

        End If

        '// Update Security
        rowSecurity = tblUserSecurity.Rows.Find(iUID)
        ' A security row is created when none exists, including for status-0 users whose master
        ' row was not saved.
        If rowSecurity Is Nothing Then
            '//Create the line
            rowSecurity = tblUserSecurity.NewRow
            rowSecurity("USER_UID") = iUID
            rowSecurity("USER_QCODE") = sQCODE
            tblUserSecurity.Rows.Add(rowSecurity)
        End If

        ' This is set again for existing rows so the security row follows a renamed quick-code.
        rowSecurity("USER_QCODE") = sQCODE
        ' A blank initial quick-code takes the current one, so a new user "ABC" gets INITIAL_QCODE
        ' "ABC". Later saves keep the value shown.
        If txtInitialQCode.Text <> "" Then
            rowSecurity("INITIAL_QCODE") = txtInitialQCode.Text
        Else
            rowSecurity("INITIAL_QCODE") = sQCODE
        End If
        rowSecurity("DBA") = ckDBA.Checked
        rowSecurity("STATUS") = optStatus.SelectedIndex
        rowSecurity("INVITED_ON") = If(IsDate(dtpInvitedOn.EditValue), dtpInvitedOn.EditValue, DBNull.Value)
        rowSecurity("INVITED_BY") = If(IsNumeric(txtInvitedBy.Tag), txtInvitedBy.Tag, -1)
        rowSecurity("INVITED_BY_QCODE") = txtInvitedBy.EditValue
        rowSecurity("INVITATION_EXPIRES") = If(IsDate(dtpInviteExpires.EditValue), dtpInviteExpires.EditValue, DBNull.Value)
        rowSecurity("DISABLE_ON") = If(IsDate(dtpDisableOn.EditValue), dtpDisableOn.EditValue, DBNull.Value)
        sMsg = ""

        ' A non-numeric template selection leaves the row's existing SECURITY_TEMPLATE untouched.
        If IsNumeric(lupSecurityTemplate.EditValue) Then rowSecurity("SECURITY_TEMPLATE") = lupSecurityTemplate.EditValue

        '// Create new Security Token of user's access to the sytem 
        rowSecurity("SECURITY_TOKEN") = CreateSecurityToken(tvwSecurityProfile, lupQCODE.Text, sMsg)
        ' sMsg goes in empty, and whatever CreateSecurityToken leaves in it is stored as the
        ' token's signature.
        rowSecurity("TOKEN_SIGNATURE") = sMsg

        ' As with the master diff, this is taken before the adapter update accepts the row's
        ' changes.
        Dim sSecurityDiff As String = BuildAuditDiff(rowSecurity, "USER_UID", "SECURITY_TOKEN", "TOKEN_SIGNATURE")
        daSecurity.Update(tblUserSecurity)

        '////LOG the transaction / change
        AuditTrail(conTableName, "E", conTableName, iUID, "EDITED USER " & txtLastName.Text & ", " & txtFirstName.Text & " | " & sAuditDiff & sSecurityDiff, "", "", "")
        ' The second entry, passed "PHX_SHARED", is written only when the master diff is
        ' non-empty. The entry above is written on every save.
        If sAuditDiff <> "" Then AuditTrail(conTableName, "E", conTableName, iUID, "EDITED USER " & txtLastName.Text & ", " & txtFirstName.Text & " | " & sAuditDiff & sSecurityDiff, "", "PHX_SHARED", "")


        '// Determine If I need to rebuild the Global Security Cache
        Dim strToken As String = ""
        Dim sSig As String = ""
        ' From here strSQL is reused to hold the USER_QCODE read back from USER_SECURITY, not a
        ' query.
        strSQL = ""

        '// Rebuild current user Security Token just in case we changed our status
        If sQCODE.ToUpper = frmMain2.lblCurrentUser.Text.ToUpper Then

            ' This runs only when the saved quick-code matches the logged-in user's label,
            ' compared case-insensitively.
            Using cmd As New SqlCommand("SELECT USER_QCODE, SECURITY_TOKEN, TOKEN_SIGNATURE FROM [USER_SECURITY] WHERE USER_QCODE=@USER_QCODE", cnLocal)
                cmd.Parameters.AddWithValue("@USER_QCODE", frmMain2.lblCurrentUser.Text.ToUpper)

                Try
                    Using rdr As SqlDataReader = cmd.ExecuteReader
                        While rdr.Read()
                            ' If several rows match, the last one read supplies the quick-code,
                            ' token and signature.
                            strSQL = rdr(0).ToString
                            strToken = rdr("SECURITY_TOKEN").ToString
                            sSig = rdr("TOKEN_SIGNATURE").ToString
                        End While
                    End Using
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            End Using
            ' The cache is cleared before verification. A failed read, an empty token or a bad
            ' signature leaves dicUserSecurity empty when ApplySecurity runs.
            dicUserSecurity.Clear()

            '//DESERIALIZE SECURITY TOKEN
            If strToken <> "" Then
                Dim _td As String = AES_Decrypt(strToken, gloAESPassword)
                ' The signed data is the stored quick-code, then character 30, then the decrypted
                ' token. The token is deserialized only if the signature matches that string.
                Dim _data As String = strSQL & ChrW(30) & _td
                If VerifySignature(_data, sSig) Then
                    dicUserSecurity = DeserializeToken(_td)
                End If

            End If

            ' ApplySecurity runs whether or not the token verified.
            frmMain2.ApplySecurity()
        End If

        ' Only a completed save reaches this line. Each earlier Exit Sub leaves Save enabled so
        ' the user can correct the input and retry.
        cmdSave.Enabled = False
    End Sub


    Private Sub lupQCODE_Enter(sender As Object, e As EventArgs) Handles lupQCODE.Enter
        ' BeginInvoke queues SelectAllQCode, so the selection is made after the Enter event has
        ' finished.
        BeginInvoke(New MethodInvoker(AddressOf SelectAllQCode))
    End Sub


    Private Sub SelectAllQCode()
        If lupQCODE.Text.Length > 0 Then lupQCODE.SelectAll()
    End Sub


    Private Sub OnKeyDown_Internal(sender As Object, e As KeyEventArgs) Handles lupQCODE.KeyDown
        Select Case e.KeyCode
            Case Keys.F3
                ' F3 clears the search text and the editor, switches to AutoSearch and opens the
                ' popup. Return skips the arrow-key handling.
                _currentSearchText = ""
                lupQCODE.Text = ""
                lupQCODE.Properties.SearchMode = SearchMode.AutoSearch
                lupQCODE.ShowPopup()
                Return

            Case Keys.Up, Keys.Down
                ' Let DevExpress handle arrow keys only when popup is visible
                If Not lupQCODE.IsPopupOpen Then
                    ' When the popup is closed, Up and Down are marked handled so the lookup does
                    ' not act on them.
                    e.Handled = True
                End If

        End Select
    End Sub


    Private Sub lupQCODE_PopupFilter(sender As Object, e As PopupFilterEventArgs) Handles lupQCODE.PopupFilter
        Dim _arr As String() = {"QCODE", "DESCRIPTION"}
        ' Single quotes are doubled for the criteria literal. Typing O'N gives "[QCODE] LIKE
        ' 'O''N%' OR [DESCRIPTION] LIKE 'O''N%'", a prefix match on either column.
        Dim _search As String = _currentSearchText.Replace("'", "''")
        Dim _arr2 As String() = Array.ConvertAll(_arr, Function(ob As String) String.Format("[{0}] LIKE '{1}%'", ob, _search))

        e.Criteria = CriteriaOperator.Parse(String.Join(" OR ", _arr2))

    End Sub

    Private Sub lupQCODE_EditValueChanged(sender As Object, e As EventArgs) Handles lupQCODE.EditValueChanged

        ' Populate the data fields based on the selection
        ' Find the row to select
        If blnLoading Then Exit Sub
        ' The typed text is kept for the popup filter and for lupQCODE_QueryPopUp.
        _currentSearchText = lupQCODE.Text
        If IsNumeric(lupQCODE.EditValue) Then
            ' Values of -1 and below are ignored. Other values are looked up by primary key, and
            ' an unknown key leaves the form as it is.
            If lupQCODE.EditValue > -1 And Not blnLoading Then
                Dim _row = tblMasterUsers.Rows.Find(lupQCODE.EditValue)
                If Not IsNothing(_row) Then
                    iCurrentRow = tblMasterUsers.Rows.IndexOf(_row)
                Else
                    Exit Sub
                End If
                FillFields()
            End If
        End If
    End Sub

    Private Sub lupQCODE_CloseUp(sender As Object, e As CloseUpEventArgs) Handles lupQCODE.CloseUp
        ' Turn Off Search so that keyboard editing works as expected
        lupQCODE.Properties.SearchMode = SearchMode.AutoComplete
    End Sub

    Private Sub lupQCODE_QueryPopUp(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles lupQCODE.QueryPopUp
        ' AutoSearch comes back only when there is search text. lupQCODE_CloseUp sets AutoComplete
        ' again when the popup closes.
        If Not String.IsNullOrEmpty(_currentSearchText) Then
            lupQCODE.Properties.SearchMode = SearchMode.AutoSearch
        End If
    End Sub

End Class
