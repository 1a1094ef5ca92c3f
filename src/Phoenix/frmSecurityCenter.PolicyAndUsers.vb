' Loads, edits and saves the site security policy, and loads the user list for the security center
' form. LoadSiteSecurityPolicy fills the policy controls with defaults, overwrites them from the
' database and then disables Save. Each policy control's change handler re-enables Save unless
' blnLoading is set, and cmdSave_Click writes the controls back through SaveSiteSecurityPolicy.
' LoadUsers fills one DataTable that backs both the user grid and the user lookup. LoadUserFields
' copies the focused grid row into the user edit controls and ClearUserFields blanks them; both
' set blnLoading while they write, so handlers that check it ignore those writes.
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors

Partial Public Class frmSecurityCenter
    Inherits System.Windows.Forms.Form

#Region "Set Security Password Variables"

#Region "SiteSecurityPolicy"

    ''' <summary>
    ''' Starts from fixed defaults, then overwrites each one from the table only where the stored
    ''' value is usable, so a missing row or a null column leaves that default on screen.
    ''' </summary>
    Private Sub LoadSiteSecurityPolicy()

        ' Set Defaults
        ' NOTE: It was decided to set our defaults here on load for security center,
        ' so we do not have to worry about hosing 
        '     the existing site security policy, if it does not exist.
        ckPasswordExpires.Checked = True
        ckWarnPassExp.Checked = True
        ckWarnAccountExp.Checked = True
        ckPWHxCount.Checked = True
        ckPWHxDays.Checked = True

        ' The number and character rules start unticked, while the other five policy ticks start
        ' on.
        ckPWNumbers.Checked = False
        ckPWChars.Checked = False

        udPwExpiresDays.Value = 30
        udWarnPWExpires.Value = 5
        udAcctDays.Value = 5
        udReUsePassCount.Value = 5
        udReUsePassDays.Value = 90
        udPasswordLength.Value = 7
        udInValidAttempts.Value = 10
        udInValidAttemptsSA.Value = 10
        udInvitesExpire.Value = 14

        ' The combo index is the stored PW_CASE_SENSITIVE value: it is read back as SelectedIndex
        ' at the end of the loop and saved as SelectedIndex, so the item order in cboPasswordCase
        ' must match the stored numbers.
        cboPasswordCase.SelectedIndex = 1

        ' Load Data if uses had elected to update the settings

        Using cmd As SqlCommand = New SqlCommand("SELECT * FROM PHX_SHARED.DBO.SITE_SECURITY_POLICY", cnLocal)

            Try
                Using rdr As SqlClient.SqlDataReader = cmd.ExecuteReader

                    ' Every row is applied in turn, so if the table held more than one row the
                    ' last one read would win. Save keeps the table to one row by deleting before
                    ' it inserts.
                    While rdr.Read
                        ' Bit columns are checked with IsDBNull and assigned through late binding,
                        ' so a null keeps the default tick.
                        If Not IsDBNull(rdr.Item("PASS_EXP")) Then ckPasswordExpires.Checked = rdr.Item("PASS_EXP")
                        If Not IsDBNull(rdr.Item("WARN_PASS_EXP")) Then ckWarnPassExp.Checked = rdr.Item("WARN_PASS_EXP")
                        If Not IsDBNull(rdr.Item("WARN_ACCT_EXP")) Then ckWarnAccountExp.Checked = rdr.Item("WARN_ACCT_EXP")
                        If Not IsDBNull(rdr.Item("PW_HX")) Then ckPWHxCount.Checked = rdr.Item("PW_HX")
                        If Not IsDBNull(rdr.Item("PW_HX_TIME")) Then ckPWHxDays.Checked = rdr.Item("PW_HX_TIME")
                        If Not IsDBNull(rdr.Item("PW_NUMBERS")) Then ckPWNumbers.Checked = rdr.Item("PW_NUMBERS")
                        If Not IsDBNull(rdr.Item("PW_CHARACTERS")) Then ckPWChars.Checked = rdr.Item("PW_CHARACTERS")

                        ' IsNumeric returns False for DBNull, so a null count keeps its default.
                        ' For example, a null PW_LEN leaves udPasswordLength at 7.
                        If IsNumeric(rdr.Item("PASS_EXP_DAYS")) Then udPwExpiresDays.Value = rdr.Item("PASS_EXP_DAYS")
                        If IsNumeric(rdr.Item("WARN_PASS_EXP_DAYS")) Then udWarnPWExpires.Value = rdr.Item("WARN_PASS_EXP_DAYS")
                        If IsNumeric(rdr.Item("WARN_ACCT_EXP_DAYS")) Then udAcctDays.Value = rdr.Item("WARN_ACCT_EXP_DAYS")
                        If IsNumeric(rdr.Item("PW_HX_COUNT")) Then udReUsePassCount.Value = rdr.Item("PW_HX_COUNT")
                        If IsNumeric(rdr.Item("PW_HX_DAYS")) Then udReUsePassDays.Value = rdr.Item("PW_HX_DAYS")
                        If IsNumeric(rdr.Item("PW_LEN")) Then udPasswordLength.Value = rdr.Item("PW_LEN")
                        If IsNumeric(rdr.Item("DISABLE_COUNT")) Then udInValidAttempts.Value = rdr.Item("DISABLE_COUNT")
                        If IsNumeric(rdr.Item("DISABLE_TIME")) Then udInValidAttemptsSA.Value = rdr.Item("DISABLE_TIME")
                        If IsNumeric(rdr.Item("INVITE_EXPIRES")) Then udInvitesExpire.Value = rdr.Item("INVITE_EXPIRES")
                        If IsNumeric(rdr.Item("PW_CASE_SENSITIVE")) Then cboPasswordCase.SelectedIndex = rdr.Item("PW_CASE_SENSITIVE")
                    End While
                End Using
            Catch ex As Exception
                ' On a read failure the method returns here, which leaves the defaults on screen
                ' with Save disabled.
                MsgBox(ex.Message)
                cmdSave.Enabled = False
                Exit Sub
            End Try
        End Using

        ' Assigning the controls above raises their change handlers, which turn Save on unless
        ' blnLoading is set. Switching Save off here means a fresh load never shows as unsaved.
        cmdSave.Enabled = False

    End Sub

    ''' <summary>
    ''' Replaces the whole policy table with one row built from the current control values.
    ''' </summary>
    Private Sub SaveSiteSecurityPolicy()
        Dim sSQL As String

        ' DELETE and INSERT run as one batch through one command, so after a successful run the
        ' table holds exactly this one row.
        sSQL = "DELETE FROM PHX_SHARED.DBO.SITE_SECURITY_POLICY;" & vbNewLine
        sSQL += "INSERT INTO [PHX_SHARED].[dbo].[SITE_SECURITY_POLICY] " &
                    "([PASS_EXP],[PASS_EXP_DAYS],[WARN_PASS_EXP],[WARN_PASS_EXP_DAYS],[WARN_ACCT_EXP],[WARN_ACCT_EXP_DAYS],[PW_HX],[PW_HX_COUNT],[PW_HX_TIME],[PW_HX_DAYS],[PW_NUMBERS],[PW_CHARACTERS],[PW_LEN],[DISABLE_COUNT],[DISABLE_TIME],[INVITE_EXPIRES],[PW_CASE_SENSITIVE])  "
        sSQL += " VALUES (@PASS_EXP,@PASS_EXP_DAYS,@WARN_PASS_EXP,@WARN_PASS_EXP_DAYS,@WARN_ACCT_EXP,@WARN_ACCT_EXP_DAYS,@PW_HX,@PW_HX_COUNT,@PW_HX_TIME,@PW_HX_DAYS,@PW_NUMBERS,@PW_CHARACTERS,@PW_LEN,@DISABLE_COUNT,@DISABLE_TIME,@INVITE_EXPIRES,@PW_CASE_SENSITIVE) "

        Using cmd As SqlClient.SqlCommand = New SqlClient.SqlCommand(sSQL, cnLocal)
            ' SqlClient matches parameters by name, so their order here need not follow the column
            ' list in the INSERT.
            cmd.Parameters.AddWithValue("@PASS_EXP", ckPasswordExpires.Checked)
            cmd.Parameters.AddWithValue("@WARN_PASS_EXP", ckWarnPassExp.Checked)
            cmd.Parameters.AddWithValue("@WARN_ACCT_EXP", ckWarnAccountExp.Checked)
            cmd.Parameters.AddWithValue("@PW_HX", ckPWHxCount.Checked)
            cmd.Parameters.AddWithValue("@PW_HX_TIME", ckPWHxDays.Checked)
            cmd.Parameters.AddWithValue("@PW_NUMBERS", ckPWNumbers.Checked)
            cmd.Parameters.AddWithValue("@PW_CHARACTERS", ckPWChars.Checked)

            cmd.Parameters.AddWithValue("@PASS_EXP_DAYS", udPwExpiresDays.Value)
            cmd.Parameters.AddWithValue("@WARN_PASS_EXP_DAYS", udWarnPWExpires.Value)
            cmd.Parameters.AddWithValue("@WARN_ACCT_EXP_DAYS", udAcctDays.Value)
            cmd.Parameters.AddWithValue("@PW_HX_COUNT", udReUsePassCount.Value)
            cmd.Parameters.AddWithValue("@PW_HX_DAYS", udReUsePassDays.Value)
            cmd.Parameters.AddWithValue("@PW_LEN", udPasswordLength.Value)
            cmd.Parameters.AddWithValue("@DISABLE_COUNT", udInValidAttempts.Value)
            cmd.Parameters.AddWithValue("@DISABLE_TIME", udInValidAttemptsSA.Value)
            cmd.Parameters.AddWithValue("@INVITE_EXPIRES", udInvitesExpire.Value)

            cmd.Parameters.AddWithValue("@PW_CASE_SENSITIVE", cboPasswordCase.SelectedIndex)


            ' On failure the message is shown and Save stays enabled, so the user can retry
            ' without editing again.
            Try
                cmd.ExecuteNonQuery()
            Catch ex As Exception
                MsgBox(ex.Message)
                Exit Sub
            End Try
        End Using


        ' Reached only after the write succeeded.
        cmdSave.Enabled = False

    End Sub

    ''' <summary>
    ''' Every policy control's change handler below follows this pattern: it does nothing while
    ''' blnLoading is True, and otherwise marks the policy as changed by enabling Save.
    ''' </summary>
    Private Sub ckPasswordExpires_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles ckPasswordExpires.CheckedChanged
        If blnLoading Then Exit Sub
        cmdSave.Enabled = True
    End Sub

    Private Sub ckWarnPassExp_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles ckWarnPassExp.CheckedChanged
        If blnLoading Then Exit Sub
        cmdSave.Enabled = True
    End Sub

    Private Sub ckWarnAccountExp_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles ckWarnAccountExp.CheckedChanged
        If blnLoading Then Exit Sub
        cmdSave.Enabled = True
    End Sub

    Private Sub ckPWHxCount_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles ckPWHxCount.CheckedChanged
        If blnLoading Then Exit Sub
        cmdSave.Enabled = True
    End Sub

    Private Sub ckPWHxDays_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles ckPWHxDays.CheckedChanged
        If blnLoading Then Exit Sub
        cmdSave.Enabled = True
    End Sub

    Private Sub ckPWNumbers_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles ckPWNumbers.CheckedChanged
        If blnLoading Then Exit Sub
        cmdSave.Enabled = True
    End Sub

    Private Sub ckPWChars_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles ckPWChars.CheckedChanged
        If blnLoading Then Exit Sub
        cmdSave.Enabled = True
    End Sub

    Private Sub udPwExpiresDays_EditValueChanged(sender As System.Object, e As System.EventArgs) Handles udPwExpiresDays.EditValueChanged
        If blnLoading Then Exit Sub
        cmdSave.Enabled = True
    End Sub

    Private Sub udWarnPWExpires_EditValueChanged(sender As System.Object, e As System.EventArgs) Handles udWarnPWExpires.EditValueChanged
        If blnLoading Then Exit Sub
        cmdSave.Enabled = True
    End Sub

    Private Sub udAcctDays_EditValueChanged(sender As System.Object, e As System.EventArgs) Handles udAcctDays.EditValueChanged
        If blnLoading Then Exit Sub
        cmdSave.Enabled = True
    End Sub

    Private Sub udReUsePassCount_EditValueChanged(sender As System.Object, e As System.EventArgs) Handles udReUsePassCount.EditValueChanged
        If blnLoading Then Exit Sub
        cmdSave.Enabled = True
    End Sub

    Private Sub udReUsePassDays_EditValueChanged(sender As System.Object, e As System.EventArgs) Handles udReUsePassDays.EditValueChanged
        If blnLoading Then Exit Sub
        cmdSave.Enabled = True
    End Sub

    Private Sub udPasswordLength_EditValueChanged(sender As System.Object, e As System.EventArgs) Handles udPasswordLength.EditValueChanged
        If blnLoading Then Exit Sub
        cmdSave.Enabled = True
    End Sub

    Private Sub udInValidAttempts_EditValueChanged(sender As System.Object, e As System.EventArgs) Handles udInValidAttempts.EditValueChanged
        If blnLoading Then Exit Sub
        cmdSave.Enabled = True
    End Sub

    Private Sub udInValidAttemptsSA_EditValueChanged(sender As System.Object, e As System.EventArgs) Handles udInValidAttemptsSA.EditValueChanged
        If blnLoading Then Exit Sub
        cmdSave.Enabled = True
    End Sub

    Private Sub udInvitesExpire_EditValueChanged(sender As System.Object, e As System.EventArgs) Handles udInvitesExpire.EditValueChanged
        If blnLoading Then Exit Sub
        cmdSave.Enabled = True
    End Sub

    Private Sub cboPasswordCase_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cboPasswordCase.SelectedIndexChanged
        If blnLoading Then Exit Sub
        cmdSave.Enabled = True
    End Sub

    ''' <summary>
    ''' Writes the controls as they stand. Save is disabled again only if the write succeeds.
    ''' </summary>
    Private Sub cmdSave_Click(sender As System.Object, e As System.EventArgs) Handles cmdSave.Click
        SaveSiteSecurityPolicy()
    End Sub

#End Region

#Region "Users"

    ''' <summary>
    ''' Builds a new tblUsers and daUsers on each call, so the grid and the lookup are rebound to a
    ''' fresh table and the previous table's unsaved edits are not carried over.
    ''' </summary>
    Private Sub LoadUsers()
        tblUsers = New DataTable("USERS")
        daUsers = New SqlClient.SqlDataAdapter("SELECT * FROM PHX_SHARED.DBO.USERS ORDER BY QCODE", cnLocal)
        ' AddWithKey copies key and column constraints into tblUsers during Fill, so constraint
        ' checks also happen locally on the table.
        daUsers.MissingSchemaAction = MissingSchemaAction.AddWithKey
        daUsers.Fill(tblUsers)

        ' The key is set to UID explicitly, so lookups by key on tblUsers use UID.
        tblUsers.PrimaryKey = New DataColumn() {tblUsers.Columns("UID")}
        tblUsers.Columns("UID").AutoIncrement = False
        ' NOTE: THE UID WAS AUTO INCREMENTING AND THE INVITE PROCESS HAD A PROBLEM INSERTING HIGHER THEN 30 INT WITH AUTO INCCREMENT SET

        'Create cmd to handle updates
        cmdBuilderUsers = New SqlClient.SqlCommandBuilder(daUsers)
        ' Calling the Get methods makes the builder produce its commands now, so a later
        ' daUsers.Update can write the added, changed and deleted rows of tblUsers.
        daUsers.UpdateCommand = cmdBuilderUsers.GetUpdateCommand()
        daUsers.DeleteCommand = cmdBuilderUsers.GetDeleteCommand()
        daUsers.InsertCommand = cmdBuilderUsers.GetInsertCommand()

        ' The grid and the lookup below both bind to the same tblUsers, so a change made through
        ' one shows in the other.
        gridMasterUsers.DataSource = tblUsers
        viewMasterUsers.PopulateColumns()

        ' Hidden columns stay in the table and are only kept off the grid. These lines index the
        ' columns directly, so each of these fields is expected to be in the SELECT result.
        viewMasterUsers.Columns("UID").Visible = False
        viewMasterUsers.Columns("INITIALS").Visible = False

        viewMasterUsers.Columns("USER_PIC").Visible = False
        viewMasterUsers.Columns("TAMPER_HASH").Visible = False
        viewMasterUsers.Columns("PASSWORD_HASH").Visible = False
        viewMasterUsers.Columns("WINDOWS_USERNAME").Visible = False

        ' LOOKUP EDIT
        With lupUser.Properties
            .DataSource = tblUsers
            .DisplayMember = "QCODE"
            .ValueMember = "UID"
            .PopulateColumns()

            ' Each lookup column is checked for Nothing before it is hidden, so a field absent
            ' from USERS is simply skipped.
            If Not .Columns.Item("SECURITY_PIN") Is Nothing Then .Columns.Item("SECURITY_PIN").Visible = False
            If Not .Columns.Item("MOBILE") Is Nothing Then .Columns.Item("MOBILE").Visible = False
            If Not .Columns.Item("EMAIL") Is Nothing Then .Columns.Item("EMAIL").Visible = False
            If Not .Columns.Item("INITIALS") Is Nothing Then .Columns.Item("INITIALS").Visible = False
            If Not .Columns.Item("USER_PIC") Is Nothing Then .Columns.Item("USER_PIC").Visible = False
            If Not .Columns.Item("WINDOWS_USERNAME") Is Nothing Then .Columns.Item("WINDOWS_USERNAME").Visible = False
            If Not .Columns.Item("USE_WINDOWS_LOGIN") Is Nothing Then .Columns.Item("USE_WINDOWS_LOGIN").Visible = False
            If Not .Columns.Item("PW_CHANGED") Is Nothing Then .Columns.Item("PW_CHANGED").Visible = False
            If Not .Columns.Item("PASSWORD_HASH") Is Nothing Then .Columns.Item("PASSWORD_HASH").Visible = False
            If Not .Columns.Item("TAMPER_HASH") Is Nothing Then .Columns.Item("TAMPER_HASH").Visible = False
            If Not .Columns.Item("INACTIVE") Is Nothing Then .Columns.Item("INACTIVE").Visible = False
            If Not .Columns.Item("INVALID_LOGIN_COUNT") Is Nothing Then .Columns.Item("INVALID_LOGIN_COUNT").Visible = False

        End With

    End Sub

    ''' <summary>
    ''' Puts the user panel into a no-user state; an iUserUID of -1 marks that no existing row is
    ''' selected.
    ''' </summary>
    Private Sub ClearUserFields()
        iUserUID = -1

        ' blnLoading stays raised while the fields are written, so change handlers that check it
        ' ignore these writes. It has to be lowered at the end, or those handlers stay silent
        ' afterwards.
        blnLoading = True
        optAccountStatus.SelectedIndex = 0

        txtQCode.EditValue = ""
        ckUserIsSA.Checked = False
        ckDB.Checked = False

        txtFirstName.EditValue = ""
        txtMiddleName.EditValue = ""
        txtLastName.EditValue = ""
        txtFullName.EditValue = ""
        txtEmail.EditValue = ""
        txtMobile.EditValue = ""

        txtPin.EditValue = ""

        txtPassword.EditValue = ""
        txtConfirmPassword.EditValue = ""
        ckUseWindowsLogin.Checked = False
        txtCloudWindowsUserName.EditValue = ""
        ' An empty string clears the date editor rather than setting a date.
        dtpAccountExpires.EditValue = ""

        ckUserMustChangePassword.Checked = False

        ' sPW is cleared along with the password boxes, so no previous user's value carries over.
        sPW = ""
        blnLoading = False
    End Sub

    Private Sub LoadUserFields()
        ' A negative handle means no data row has focus, so the fields keep what they already
        ' showed.
        If viewMasterUsers.FocusedRowHandle < 0 Then Exit Sub

        blnLoading = True
        Dim rwData As DataRow = viewMasterUsers.GetFocusedDataRow
        ' The UID is kept in iUserUID for later calls, starting with LoadUserPractices at the end.
        iUserUID = rwData.Item("UID")

        ' Convert.ToString turns DBNull into an empty string, so a null text column blanks its box
        ' instead of throwing.
        txtQCode.EditValue = Convert.ToString(rwData.Item("QCODE"))

        If Not IsDBNull(rwData.Item("SA")) Then
            ckUserIsSA.Checked = rwData.Item("SA")
        Else
            ckUserIsSA.Checked = False
        End If

        txtFirstName.EditValue = Convert.ToString(rwData.Item("FIRST_NAME"))
        txtMiddleName.EditValue = Convert.ToString(rwData.Item("MIDDLE_INITIAL"))
        txtLastName.EditValue = Convert.ToString(rwData.Item("LAST_NAME"))
        txtFullName.EditValue = Convert.ToString(rwData.Item("FULL_NAME"))

        txtEmail.EditValue = Convert.ToString(rwData.Item("EMAIL"))
        txtMobile.EditValue = Convert.ToString(rwData.Item("MOBILE"))
        txtPin.EditValue = Convert.ToString(rwData.Item("SECURITY_PIN"))
        txtPassword.EditValue = ""
        txtConfirmPassword.EditValue = ""

        ' sPW is taken from the confirm box that was just cleared, so it is empty after every
        ' load, the same as after ClearUserFields.
        sPW = txtConfirmPassword.EditValue

        ' NOTE: the Use Windows Login is used for the AD Login.
        ' If this is used, then we will look up the user is the AD and validate via the AD. 
        ' Other wise we look up the user and login via phx password.


        If Not IsDBNull(rwData.Item("USE_WINDOWS_LOGIN")) Then ckUseWindowsLogin.Checked = rwData.Item("USE_WINDOWS_LOGIN") Else ckUseWindowsLogin.Checked = False

        ' Only a stored value equal to 1 ticks ckDB; null or any other value, such as 0 or 2,
        ' clears it. AndAlso keeps the comparison from running on DBNull.
        If Not IsDBNull(rwData.Item("DB")) AndAlso rwData.Item("DB") = 1 Then
            ckDB.Checked = True
        Else
            ckDB.Checked = False
        End If


        ' Unlike the other fields, this line has no else branch: a null or non-numeric
        ' ACCOUNT_STATUS leaves optAccountStatus on the selection it already had.
        If IsNumeric(rwData.Item("ACCOUNT_STATUS")) Then optAccountStatus.SelectedIndex = rwData.Item("ACCOUNT_STATUS")

        txtCloudWindowsUserName.EditValue = Convert.ToString(rwData.Item("WINDOWS_USERNAME"))

        ' IsDate is False for DBNull, so a missing expiry clears the editor.
        If IsDate(rwData.Item("USER_EXPIRES")) Then
            dtpAccountExpires.EditValue = rwData.Item("USER_EXPIRES")
        Else
            dtpAccountExpires.EditValue = ""
        End If
        ' A null CHANGE_PW clears the checkbox.
        If Not IsDBNull(rwData.Item("CHANGE_PW")) Then ckUserMustChangePassword.Checked = rwData.Item("CHANGE_PW") Else ckUserMustChangePassword.Checked = False

        ' Called before blnLoading is lowered, so it runs inside the same loading state as the
        ' field writes above.
        LoadUserPractices(iUserUID)

        splitUsers.Collapsed = False
        ' OK starts disabled after each load, so it reflects only changes made after this point.
        cmdOKUser.Enabled = False
        ' Lowered last, after every control above has been written.
        blnLoading = False
    End Sub

#End Region

#End Region

End Class
