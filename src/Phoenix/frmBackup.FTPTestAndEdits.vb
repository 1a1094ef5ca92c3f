' Tests the connection settings entered on the backup form's FTP Upload and Notification tabs, and
' keeps the Save button and the scheduled-task change flag in step with edits. The FTP test checks
' the fields, then uses the selected FTP type to choose plain FTP, SFTP or FTP with explicit TLS.
' Both connect functions parse the port, run ValidateFTPDataEntry, log their progress into
' lstFTPTest, and then connect, log in and disconnect. The mail test checks the notification
' fields, then logs in to the SMTP server and sends one fixed message. Most other handlers set
' cmdSave.Enabled, and schedule-related ones also set blnScheduledTaskChanged, which this form
' shares with its other parts.
Imports Rebex.Mail
Imports Rebex.Net
Imports System.Net.Mail

Partial Public Class frmBackup
    Inherits System.Windows.Forms.Form

#Region "SSL Functions"
    ''' <summary>
    ''' Checks the required FTP fields in a fixed order, and the first one missing shows its message
    ''' and stops. On failure the connect functions show their own error boxes, so this handler only
    ''' reports success.
    ''' </summary>
    Private Sub cmdFTPTest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdFTPTest.Click
        'this will test the credentials given in the FTP Upload Tab'
        If Me.cboFTPType.SelectedIndex < 0 Then
            MsgBox("FTP Type is required to test")
            Exit Sub
        End If

        If Me.txtFTPAddress.Text = "" Then
            MsgBox("FTP Address is required to test")
            Exit Sub
        End If

        If Me.txtFTPPort.Text = "" Then
            MsgBox("FTP Port is required to test")
            Exit Sub
        End If

        If Me.txtFTPUser.Text = "" Then
            MsgBox("FTP User Name is required to test")
            Exit Sub
        End If

        If Me.txtFTPPassword.Text = "" Then
            MsgBox("FTP Password is required to test")
            Exit Sub
        End If

        ' Index 0 is plain FTP, 1 is SFTP and 2 is FTP with explicit TLS. Any other index falls
        ' through with no message.
        If Me.cboFTPType.SelectedIndex = 0 Then
            If FTPConnectSuccess(False) = True Then
                MsgBox("Connection Successfull")
            End If
        ElseIf Me.cboFTPType.SelectedIndex = 1 Then
            If SFTPConnectSuccess() = True Then
                MsgBox("Connection Successfull")
            End If
        ElseIf Me.cboFTPType.SelectedIndex = 2 Then
            If FTPConnectSuccess(True) = True Then
                MsgBox("Connection Successfull")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns True only when both connect and login succeed. Each failure shows its exception
    ''' message and returns False. lstFTPTest is cleared first and then added to step by step, so
    ''' its last line shows how far the test got.
    ''' </summary>
    Private Function SFTPConnectSuccess() As Boolean

        Dim intPort As Integer
        Dim sshparams As SshParameters
        sshparams = New SshParameters

        Try
            ' Integer.Parse throws on empty, non-numeric or too-large text, and the catch turns
            ' that into an "Invalid Port" box. For example, "99999999999" overflows Int32 and
            ' lands here. The 0 to 65535 range is checked afterwards by ValidateFTPDataEntry.
            intPort = Integer.Parse(Me.txtFTPPort.Text)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Invalid Port", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try

        ' ValidateFTPDataEntry parses the port again and checks its range, the host, the user, the
        ' password and the type. Because it runs after the parse above, unparsable text is already
        ' reported there.
        If ValidateFTPDataEntry() = False Then Return False

        Dim SSL_Client = New Sftp

        lstFTPTest.Items.Clear()

        lstFTPTest.Items.Add("Connecting to " & Me.txtFTPAddress.Text)

        ' Key-exchange choice for SSH: indexes 1 to 4 pick a named member. Any other index,
        ' including 0 or no selection (-1), assigns the number 1023 cast to the enum.
        Select Case Me.cboKeyAlgorithm.SelectedIndex
            Case 1
                sshparams.KeyExchangeAlgorithms = SshKeyExchangeAlgorithm.DiffieHellmanGroup1SHA1
            Case 2
                sshparams.KeyExchangeAlgorithms = SshKeyExchangeAlgorithm.DiffieHellmanGroup14SHA1
            Case 3
                sshparams.KeyExchangeAlgorithms = SshKeyExchangeAlgorithm.DiffieHellmanGroupExchangeSHA1
            Case 4
                sshparams.KeyExchangeAlgorithms = SshKeyExchangeAlgorithm.None
            Case Else
                sshparams.KeyExchangeAlgorithms = CType(1023, SshKeyExchangeAlgorithm)
        End Select

        ' These parameters are attached to the client before Connect, since SSH negotiates key
        ' exchange and compression while the connection is being set up.
        sshparams.Compression = False
        SSL_Client.Settings.SshParameters = sshparams

        Try
            ' If connect fails, the list is left ending at the "Connecting to" line and the method
            ' returns False.
            SSL_Client.Connect(Me.txtFTPAddress.Text, intPort)
        Catch ex As Exception
            MsgBox(ex.Message)
            Return False
        End Try

        lstFTPTest.Items.Add("Connection Successful")

        lstFTPTest.Items.Add("Attempting Login for user:" & Me.txtFTPUser.Text)

        Try
            ' A login failure returns False from here, so "Login Successful" and the disconnect
            ' are reached only after a good login.
            SSL_Client.Login(Me.txtFTPUser.Text, Me.txtFTPPassword.Text)
        Catch ex As Exception
            MsgBox(ex.Message)
            Return False
        End Try

        lstFTPTest.Items.Add("Login Successful")
        lstFTPTest.Items.Add("Disconnecting")
        ' Disconnect runs only on this success path, after both steps have been logged.
        SSL_Client.Disconnect()
        Return True

    End Function

    ''' <summary>
    ''' Same sequence as SFTPConnectSuccess, over FTP. blnSSL decides whether the control connection
    ''' is upgraded to TLS, and there are no key-algorithm settings here.
    ''' </summary>
    Private Function FTPConnectSuccess(ByVal blnSSL As Boolean) As Boolean

        Dim intPort As Integer

        Try
            intPort = Integer.Parse(Me.txtFTPPort.Text)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Invalid Port", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try

        If ValidateFTPDataEntry() = False Then Return False

        Dim SSL_Client = New Ftp

        lstFTPTest.Items.Clear()

        lstFTPTest.Items.Add("Connecting to " & Me.txtFTPAddress.Text)

        Try
            If blnSSL = True Then
                'Create parameters object
                Dim parameters As New TlsParameters()
                'Create custom people-friendly verifier
                parameters.CertificateVerifier = New CustomVerifier()
                ' Explicit mode opens a normal FTP control connection to the given port and then
                ' switches it to TLS before login.
                SSL_Client.Connect(Me.txtFTPAddress.Text, intPort, SslMode.Explicit)
            Else
                ' Plain FTP. Login below sends the user name and password over this unencrypted
                ' connection.
                SSL_Client.Connect(Me.txtFTPAddress.Text, intPort)
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
            Return False
        End Try

        lstFTPTest.Items.Add("Connection Successful")

        lstFTPTest.Items.Add("Attempting Login for user:" & Me.txtFTPUser.Text)

        Try
            SSL_Client.Login(Me.txtFTPUser.Text, Me.txtFTPPassword.Text)
        Catch ex As Exception
            MsgBox(ex.Message)
            Return False
        End Try

        lstFTPTest.Items.Add("Login Successful")
        lstFTPTest.Items.Add("Disconnecting")
        SSL_Client.Disconnect()
        Return True

    End Function

    ''' <summary>
    ''' Checks, in order, port format, port range, host, user, password and connection type. The
    ''' first failure shows an error box and returns False, so the user sees one problem at a time.
    ''' Host, user and password are tested with IsNullOrEmpty, so text made only of spaces passes.
    ''' </summary>
    Private Function ValidateFTPDataEntry(Optional ByVal blnTestOnly As Boolean = False) As Boolean

        Dim intPort As Integer

        Try
            intPort = Integer.Parse(Me.txtFTPPort.Text)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Invalid Port", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try

        ' Accepts 0 to 65535 inclusive. For example, 65535 passes, 65536 fails here, and 0 is
        ' accepted.
        If (intPort < 0) OrElse (intPort > 65535) Then
            MessageBox.Show("Invalid port number", "Error", _
               MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End If

        'Verify that mandatory values are present
        If String.IsNullOrEmpty(Me.txtFTPAddress.Text) Then
            MessageBox.Show("Host name cannot be empty", "Error", _
               MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End If

        If String.IsNullOrEmpty(Me.txtFTPUser.Text) Then
            MessageBox.Show("User Name cannot be empty", "Error", _
               MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End If

        If String.IsNullOrEmpty(Me.txtFTPPassword.Text) Then
            MessageBox.Show("Password cannot be empty", "Error", _
               MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End If

        ' The click handler already rejects an unselected type, so this check only matters for
        ' callers that reach this function without that handler.
        If Me.cboFTPType.SelectedIndex < 0 Then
            MessageBox.Show("You must select a conneciton type, either FTP or SFTP", "Error", _
               MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End If

        Return True

    End Function


#End Region

    ''' <summary>
    ''' The remote-removal group box follows the checkbox, both when it is checked and when it is
    ''' cleared. This edit enables Save but does not set blnScheduledTaskChanged.
    ''' </summary>
    Private Sub ckMaintainRemoveFiles_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckMaintainRemoveFiles.CheckedChanged
        gbRemoveRemote.Enabled = Me.ckMaintainRemoveFiles.Checked
        cmdSave.Enabled = True
    End Sub

#Region "Schedule Task Code"

    ''''' General Tab'''''
    Private Sub optRunUsingCredentials_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optRunUsingCredentials.CheckedChanged
        ' CheckedChanged fires both when the option is selected and when it is cleared, so the two
        ' credential boxes are enabled exactly while it is selected. Changing it also marks the
        ' scheduled task as changed.
        Me.txtSTPassword.Enabled = Me.optRunUsingCredentials.Checked
        Me.txtSTUserName.Enabled = Me.optRunUsingCredentials.Checked
        blnScheduledTaskChanged = True
        cmdSave.Enabled = True
    End Sub

    ''' <summary>
    ''' gloListboxTextbox is assigned before the modal ShowDialog, so it already holds this textbox
    ''' for as long as the dialog is open.
    ''' </summary>
    Private Sub cmdLookupMonthlyMonths_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLookupMonthlyMonths.Click
        gloListboxTextbox = Me.txtMonthlyMonths
        frmCheckedListBox.ShowDialog()
    End Sub

    Private Sub cmdLookupMonthlyDays_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLookupMonthlyDays.Click
        ' Selecting the day-of-month option first raises that option's own CheckedChanged, which
        ' sets the change flag and enables Save before the dialog opens.
        Me.optMonthOnDayOfMonth.Checked = True
        gloListboxTextbox = Me.txtMonthlyDays
        frmCheckedListBox.ShowDialog()
    End Sub

    Private Sub cmdLookupMonthlyWeeknumber_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLookupMonthlyWeeknumber.Click
        ' The week-number and weekday lookups both select the day-of-week option, since those two
        ' textboxes work together under it.
        Me.optMonthOnDayOfWeek.Checked = True
        gloListboxTextbox = Me.txtMonthlyWeeks
        frmCheckedListBox.ShowDialog()
    End Sub

    Private Sub cmdLookupMonthlyWeekdays_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLookupMonthlyWeekdays.Click
        Me.optMonthOnDayOfWeek.Checked = True
        gloListboxTextbox = Me.txtMonthlyWeekdays
        frmCheckedListBox.ShowDialog()
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' When checked, this fills in the computer name in upper case and, if the start date does not
    ''' parse as a date, fills it with today's date as MM/dd/yyyy. For example, an empty start date
    ''' becomes today's date. When unchecked, the name is cleared but the date is kept. Setting
    ''' these texts raises their TextChanged handlers as well.
    ''' </summary>
    Private Sub ckSchedule_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckSchedule.CheckedChanged

        If ckSchedule.Checked = True Then
            Me.txtTaskCPUName.Text = My.Computer.Name.ToUpper
        Else : txtTaskCPUName.Text = "" : End If

        If IsDate(Me.txtTaskStartDate.Text) = False And Me.ckSchedule.Checked = True Then Me.txtTaskStartDate.Text = Format(Today, "MM/dd/yyyy")

        ' The four schedule group boxes are enabled or disabled together with the checkbox, so
        ' their values can be edited only while scheduling is on.
        Me.gbTaskOccurranceDetail.Enabled = Me.ckSchedule.Checked
        Me.gbTaskOccurs.Enabled = Me.ckSchedule.Checked
        Me.gbTaskRunOptions.Enabled = Me.ckSchedule.Checked
        Me.gbTaskStartsOn.Enabled = Me.ckSchedule.Checked

        cmdSave.Enabled = True
        blnScheduledTaskChanged = True

    End Sub

#End Region

#Region "Controls that enable the save button"

    ''''' General Tab'''''
    Private Sub optBackupV6Only_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optBackupTrxOnly.CheckedChanged
        ' The Handles clause, not the method name, decides the trigger, and this runs for
        ' optBackupTrxOnly. Handlers in this region either enable Save only, or, for schedule
        ' settings, also set blnScheduledTaskChanged.
        Me.cmdSave.Enabled = True
    End Sub

    ''''' Select Tab'''''
    Private Sub lstDatabases_ItemCheck(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles lstDatabases.ItemCheck
        ' ItemCheck is raised before the item's checked state changes. That doesn't matter here
        ' because this handler never reads the state.
        Me.cmdSave.Enabled = True
    End Sub

    ''''' Local Drive Tab'''''
    Private Sub ckAppend_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckAppend.CheckedChanged
        Me.cmdSave.Enabled = True
    End Sub

    ''' <summary>
    ''' This run option enables Save but does not set blnScheduledTaskChanged, unlike
    ''' optRunUsingCredentials.
    ''' </summary>
    Private Sub optRunIfLoggedIn_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optRunIfLoggedIn.CheckedChanged
        Me.cmdSave.Enabled = True
    End Sub

    Private Sub txtSTUserName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSTUserName.TextChanged
        ' Schedule account fields set the change flag as well as enabling Save, so edits to the
        ' task's credentials are tracked separately from ordinary settings.
        blnScheduledTaskChanged = True : Me.cmdSave.Enabled = True
    End Sub

    Private Sub txtSTPassword_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSTPassword.TextChanged
        blnScheduledTaskChanged = True : Me.cmdSave.Enabled = True
    End Sub

    Private Sub txtTaskStartDate_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTaskStartDate.TextChanged
        blnScheduledTaskChanged = True : Me.cmdSave.Enabled = True
    End Sub

    Private Sub txtTaskEndsOn_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTaskEndsOn.TextChanged
        blnScheduledTaskChanged = True : Me.cmdSave.Enabled = True
    End Sub

    ''' <summary>
    ''' The start-time picker counts as a schedule change, just like the start and end date text.
    ''' </summary>
    Private Sub tmStart_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmStart.ValueChanged
        blnScheduledTaskChanged = True : Me.cmdSave.Enabled = True
    End Sub

    'Occurs Tab

    Private Sub txtMonthlyMonths_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMonthlyMonths.TextChanged
        ' Monthly fields are also filled by the checked-list dialog, and that programmatic change
        ' raises this handler too.
        blnScheduledTaskChanged = True : Me.cmdSave.Enabled = True
    End Sub

    Private Sub txtMonthlyDays_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMonthlyDays.TextChanged
        blnScheduledTaskChanged = True : Me.cmdSave.Enabled = True
    End Sub

    Private Sub txtMonthlyWeeks_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMonthlyWeeks.TextChanged
        blnScheduledTaskChanged = True : Me.cmdSave.Enabled = True
    End Sub

    Private Sub txtMonthlyWeekdays_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMonthlyWeekdays.TextChanged
        blnScheduledTaskChanged = True : Me.cmdSave.Enabled = True
    End Sub

    ''' <summary>
    ''' Both monthly option buttons mark the task as changed. Switching between them raises both
    ''' handlers, one for the button being cleared and one for the button being set.
    ''' </summary>
    Private Sub optMonthOnDayOfMonth_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optMonthOnDayOfMonth.CheckedChanged
        blnScheduledTaskChanged = True : Me.cmdSave.Enabled = True
    End Sub

    Private Sub optMonthOnDayOfWeek_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optMonthOnDayOfWeek.CheckedChanged
        blnScheduledTaskChanged = True : Me.cmdSave.Enabled = True
    End Sub

    ''' <summary>
    ''' Daily recurrence settings, including the interval spinner below, are treated as schedule
    ''' changes.
    ''' </summary>
    Private Sub optDailyEvery_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optDailyEvery.CheckedChanged
        blnScheduledTaskChanged = True : Me.cmdSave.Enabled = True
    End Sub

    Private Sub optWeekdays_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optWeekdays.CheckedChanged
        blnScheduledTaskChanged = True : Me.cmdSave.Enabled = True
    End Sub

    Private Sub udDaily_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles udDaily.ValueChanged
        blnScheduledTaskChanged = True : Me.cmdSave.Enabled = True
    End Sub

    Private Sub udWeeks_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles udWeeks.ValueChanged
        blnScheduledTaskChanged = True : Me.cmdSave.Enabled = True
    End Sub

    ''' <summary>
    ''' Each weekday checkbox marks the schedule as changed when it is checked or unchecked.
    ''' </summary>
    Private Sub ckMonday_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckMonday.CheckedChanged
        blnScheduledTaskChanged = True : Me.cmdSave.Enabled = True
    End Sub

    Private Sub ckTuesday_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckTuesday.CheckedChanged
        blnScheduledTaskChanged = True : Me.cmdSave.Enabled = True
    End Sub

    Private Sub ckWednesday_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckWednesday.CheckedChanged
        blnScheduledTaskChanged = True : Me.cmdSave.Enabled = True
    End Sub

    Private Sub ckThursday_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckThursday.CheckedChanged
        blnScheduledTaskChanged = True : Me.cmdSave.Enabled = True
    End Sub

    Private Sub ckFriday_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckFriday.CheckedChanged
        blnScheduledTaskChanged = True : Me.cmdSave.Enabled = True
    End Sub

    Private Sub ckSaturday_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckSaturday.CheckedChanged
        blnScheduledTaskChanged = True : Me.cmdSave.Enabled = True
    End Sub

    Private Sub ckSunday_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckSunday.CheckedChanged
        blnScheduledTaskChanged = True : Me.cmdSave.Enabled = True
    End Sub

    'Compression Tab
    Private Sub optCompressSingleZipFile_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optCompressSingleZipFile.CheckedChanged
        ' Compression settings only enable Save and do not touch blnScheduledTaskChanged.
        Me.cmdSave.Enabled = True
    End Sub

    Private Sub optCompressMultipleZipFile_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optCompressMultipleZipFile.CheckedChanged
        Me.cmdSave.Enabled = True
    End Sub

    Private Sub ckCompressAppend_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckCompressAppend.CheckedChanged
        Me.cmdSave.Enabled = True
    End Sub

    Private Sub txtCompressPassword_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCompressPassword.TextChanged
        Me.cmdSave.Enabled = True
    End Sub

    Private Sub txtCompressPassword2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCompressPassword2.TextChanged
        Me.cmdSave.Enabled = True
    End Sub

    Private Sub ckCompressRemoveOriginalFiles_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckCompressRemoveOriginalFiles.CheckedChanged
        Me.cmdSave.Enabled = True
    End Sub

    'copy tab
    Private Sub txtRemoteDir_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        cmdSave.Enabled = True
    End Sub

    Private Sub txtCopyFolderName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCopyFolderName.TextChanged
        cmdSave.Enabled = True
    End Sub

    'FTP Upload Tab
    Private Sub cboFTPType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboFTPType.SelectedIndexChanged
        ' The key-algorithm controls are shown only for index 1 (SFTP), the only connection type
        ' whose test reads cboKeyAlgorithm.
        If cboFTPType.SelectedIndex = 1 Then
            lblKeyAlgorithm.Visible = True
            cboKeyAlgorithm.Visible = True
        Else
            lblKeyAlgorithm.Visible = False
            cboKeyAlgorithm.Visible = False
        End If
        Me.cmdSave.Enabled = True

    End Sub

    Private Sub cboKeyAlgorithm_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboKeyAlgorithm.SelectedIndexChanged
        Me.cmdSave.Enabled = True
    End Sub

    Private Sub txtFTPAddress_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFTPAddress.TextChanged
        Me.cmdSave.Enabled = True
    End Sub

    ''' <summary>
    ''' Digits and control characters such as backspace pass through. Setting Handled drops any
    ''' other typed character. Text that is pasted does not go through this per-character check, so
    ''' the port is still parsed and range-checked before use.
    ''' </summary>
    Private Sub txtFTPPort_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFTPPort.KeyPress
        ' Only allow control and digits
        If Not (Char.IsDigit(e.KeyChar) Or Char.IsControl(e.KeyChar)) Then
            e.Handled = True
        End If
    End Sub


    Private Sub txtFTPPort_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFTPPort.TextChanged
        Me.cmdSave.Enabled = True
    End Sub

    Private Sub txtFTPUser_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFTPUser.TextChanged
        Me.cmdSave.Enabled = True
    End Sub

    Private Sub txtFTPPassword_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFTPPassword.TextChanged
        Me.cmdSave.Enabled = True
    End Sub

    Private Sub txtFTPUploadPath_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFTPUploadPath.TextChanged
        Me.cmdSave.Enabled = True
    End Sub

    'Backup Notification Tab
    Private Sub txtNotifyOutboundServer_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNotifyOutboundServer.TextChanged
        Me.cmdSave.Enabled = True
    End Sub

    ''' <summary>
    ''' Same digit-only filter as the FTP port. The value is later converted with CInt inside the
    ''' SMTP connect try block.
    ''' </summary>
    Private Sub txtNotifyOutboundPort_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNotifyOutboundPort.KeyPress
        ' Only allow control and digits
        If Not (Char.IsDigit(e.KeyChar) Or Char.IsControl(e.KeyChar)) Then
            e.Handled = True
        End If
    End Sub

    Private Sub txtNotifyOutboundPort_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNotifyOutboundPort.TextChanged
        Me.cmdSave.Enabled = True
    End Sub

    Private Sub txtNotifyUserName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNotifyUserName.TextChanged
        Me.cmdSave.Enabled = True
    End Sub

    Private Sub txtNotifyPassword_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNotifyPassword.TextChanged
        Me.cmdSave.Enabled = True
    End Sub

    Private Sub txtNotifySender_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNotifySender.TextChanged
        Me.cmdSave.Enabled = True
    End Sub

    Private Sub txtNotifyEmailSubject_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNotifyEmailSubject.TextChanged
        Me.cmdSave.Enabled = True
    End Sub

    Private Sub txtNotifyEmailTo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNotifyEmailTo.TextChanged
        Me.cmdSave.Enabled = True
    End Sub

    ''' <summary>
    ''' Remote-removal settings on this tab only enable Save.
    ''' </summary>
    Private Sub optRemoveNumberofCopies_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optRemoveNumberofCopies.CheckedChanged
        Me.cmdSave.Enabled = True
    End Sub

    Private Sub udRemoveCopies_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles udRemoveCopies.ValueChanged
        Me.cmdSave.Enabled = True
    End Sub

    Private Sub udRemoveDays_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles udRemoveDays.ValueChanged
        Me.cmdSave.Enabled = True
    End Sub

    Private Sub optRemoveAltNumberofCopies_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optRemoveAltNumberofCopies.CheckedChanged
        Me.cmdSave.Enabled = True
    End Sub

    Private Sub udRemoveAltCopies_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles udRemoveAltCopies.ValueChanged
        Me.cmdSave.Enabled = True
    End Sub

    Private Sub optRemoveAltNumberofDaysOld_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optRemoveAltNumberofDaysOld.CheckedChanged
        Me.cmdSave.Enabled = True
    End Sub

    Private Sub udRemoveAltDays_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles udRemoveAltDays.ValueChanged
        Me.cmdSave.Enabled = True
    End Sub

#End Region

    ''' <summary>
    ''' Checks the notification fields in order (port, server, user, password, recipient, sender),
    ''' and the first failure shows its message and exits. After that it connects and logs in,
    ''' builds a fixed test message, and sends it, reporting success or the send error in a message
    ''' box.
    ''' </summary>
    Private Sub cmdNotifyTestOutbound_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNotifyTestOutbound.Click

        If Me.txtNotifyOutboundPort.Text = "" Then
            MsgBox("In order to test the email communications, we need to know which port (usually port 25) your email server communicates on")
            Exit Sub
        End If

        If Me.txtNotifyOutboundServer.Text = "" Then
            MsgBox("In order to test the email communications, we need to know the name of your email server (usually mail.something.com)")
            Exit Sub
        End If

        If Me.txtNotifyUserName.Text = "" Then
            MsgBox("In order to test the email communications, we need to know the user name for this email account")
            Exit Sub
        End If


        If Me.txtNotifyPassword.Text = "" Then
            MsgBox("In order to test the email communications, we need to know the password for this email account")
            Exit Sub
        End If

        ' Either recipient field is enough: the test fails only when both the To field and the
        ' on-error field are empty.
        If Me.txtNotifyEmailTo.Text = "" And Me.txtNotifyEmailsOnError.Text = "" Then
            MsgBox("In order to test the email communications, we need to know what email address you would like to send to")
            Exit Sub
        End If

        ' This only looks for an "@" and fails only when neither field has one. The recipient
        ' choice below still uses the To field whenever it is non-empty, even if only the on-error
        ' field contained the "@".
        If Me.txtNotifyEmailTo.Text.Contains("@") = False And Me.txtNotifyEmailsOnError.Text.Contains("@") = False Then
            MsgBox("In order to test the email communications, we need to know what VALID email address you would like to send to")
            Exit Sub
        End If

        If Me.txtNotifySender.Text = "" Then
            MsgBox("In order to test the email communications, we need to know what email address you would like to to use as the 'Sender' address")
            Exit Sub
        End If


        If Me.txtNotifySender.Text.Contains("@") = False Then
            MsgBox("In order to test the email communications, we need you to use a valid 'sender' address")
            Exit Sub
        End If


        Dim smtp As New Smtp

        Dim mail As New Rebex.Mail.MailMessage
        Try
            ' A connection or login failure exits here, before any message is built or sent.
            smtp.Connect(Me.txtNotifyOutboundServer.Text, CInt(Me.txtNotifyOutboundPort.Text))
            smtp.Login(Me.txtNotifyUserName.Text, Me.txtNotifyPassword.Text)
        Catch ex As Exception
            MsgBox(ex.Message, , "Error Logging into smtp mail server")
            Exit Sub
        End Try

        mail = New Rebex.Mail.MailMessage

        'initialize MailMessage properties
        mail.Subject = "SELRABEX Backup Test Message"
        mail.BodyText = "Hi There!" & vbNewLine & vbTab & "This message was sent as a test message from the SELRABEX automatic backup program. Hopefully, you are the one who hit the 'test' button from within the backup notify tab, in which case this message "
        mail.BodyText &= "doesn't come as a suprise to you. If you are reading this message...well...it worked! Have a great day!" & vbNewLine & "SELRABEX Backup Pro"
        ' From and Sender are both set to the single sender address the user entered.
        mail.From = Me.txtNotifySender.Text
        mail.Sender = Me.txtNotifySender.Text

        ' The To field wins when it is non-empty. Otherwise the on-error field's text is used as
        ' the recipient.
        If Me.txtNotifyEmailTo.Text <> "" Then
            mail.To = Me.txtNotifyEmailTo.Text
        Else : mail.To = Me.txtNotifyEmailsOnError.Text() : End If

        Try
            ' A send failure is caught and shown with the server's exception message. A success
            ' box appears only if Send returns without throwing.
            smtp.Send(mail)
            MsgBox("Message was sent successfully!")
        Catch ex As Exception
            MsgBox("Error sending message" & vbNewLine & ex.Message)
        End Try

    End Sub


End Class
