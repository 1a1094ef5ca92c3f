' Checks the backup form's option tabs by index, keeps dependent controls enabled or disabled in
' step with their checkboxes, and enables cmdSave whenever a setting changes. Each file-name and
' zip-name combo box rejects forbidden keystrokes through CheckCharacters. Each also refreshes a
' preview label through CalculateBackupFileName, which fills bracketed placeholders from cnLocal's
' data source, this machine, the current user and the clock. The recurrence radio buttons slide
' the matching schedule panel into view, and CreateScheduledTask turns the same choices into a
' Windows Task Scheduler task. cnLocal is shared by the folder check, the name preview and the
' remote-folder guess, so its DataSource must be set before these handlers run.
Partial Public Class frmBackup
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Validates one tab, chosen by its index, and returns False after showing a message for the
    ''' first rule that fails. Checks within a tab run in order, so a call shows at most one
    ''' message.
    ''' </summary>
    Private Function VerifyTabContents(ByVal iWhichTab As Integer) As Boolean

        ' Tabs 2 and 6 have no checks here, and an index outside 0–6 matches no case, so all of
        ' these fall through to Return True.
        Select Case iWhichTab
            Case 0 'database selection
                ' With the back-up-all option chosen this tab always passes; only the selected
                ' mode needs at least one ticked database.
                If optBackupSelected.Checked = True And lstDatabases.CheckedItems.Count = 0 Then
                    MsgBox("You must specify which database(s) you would like to back up to continue...", , "Failed Validation Check")
                    Return False
                End If

            Case 1 'backup location
                If txtFullPath.Text = "" Then
                    MsgBox("You must specify where you would like your files to backup to...", , "Failed Validation Check")
                    Return False
                Else
                    ' The folder test runs as an extended stored procedure on SQL Server through
                    ' cnLocal. The path is therefore resolved on the database server's file
                    ' system, not on this PC, and a drive letter means a drive of the server.
                    Using cmdFileExist As New SqlClient.SqlCommand("xp_fileexist @Folder", cnLocal)
                        cmdFileExist.Parameters.AddWithValue("@Folder", txtFullPath.Text)
                        Try
                            ' An unopened connection, a missing procedure or a permissions error
                            ' throws here; the Catch shows the exception text and fails the tab
                            ' instead of letting the error escape.
                            Using readFileExist As SqlClient.SqlDataReader = cmdFileExist.ExecuteReader
                                Do While readFileExist.Read
                                    ' The row's second column (index 1) must equal 1. xp_fileexist
                                    ' sets that column for an existing directory, so an existing
                                    ' plain file or a missing path both fail.
                                    If readFileExist.Item(1) <> 1 Then
                                        MsgBox("You must specify a valid folder ON THE DATA SERVER where you would like your files to backup to. The folder you enteres was not found on the server where the data resides", , "Failed Validation Check")
                                        Return False
                                    End If
                                Loop
                            End Using
                        Catch ex As Exception
                            MsgBox(ex.Message)
                            Return False
                        End Try
                    End Using
                End If

            Case 2 'multiple backups

            Case 3 'compress
                If ckCompress.Checked = True Then
                    ' When compression is on, one of the two layout options must be chosen; both
                    ' radio buttons unchecked is the only failing state.
                    If optCompressSingleZipFile.Checked = False And optCompressMultipleZipFile.Checked = False Then
                        MsgBox("You indicated you would like us to compress your backup, but you did not indicate if we are to create one backup file or multiple. Please choose one of the two options.", , "Failed Validation Check")
                        Return False
                    End If
                End If

            Case 4 'ftp site
                ' Only the presence of each FTP field is checked, in the order type, address,
                ' port, user, password. The port text is not tested for being a number, and a
                ' SelectedIndex below 0 means no type was picked.
                If ckFTP.Checked = True Then
                    If cboFTPType.SelectedIndex < 0 Then
                        MsgBox("To use the FTP feature, the FTP Type is required")
                        Return False
                    End If

                    If txtFTPAddress.Text = "" Then
                        MsgBox("To use the FTP feature, the FTP Address is required")
                        Return False
                    End If

                    If txtFTPPort.Text = "" Then
                        MsgBox("To use the FTP feature, the FTP Port is required")
                        Return False
                    End If

                    If txtFTPUser.Text = "" Then
                        MsgBox("To use the FTP feature, the FTP User Name is required")
                        Return False
                    End If

                    If txtFTPPassword.Text = "" Then
                        MsgBox("To use the FTP feature, the FTP Password is required")
                        Return False
                    End If
                End If

            Case 5 'email notify
                ' The checks run in order: port, server, user name, password, recipients and
                ' sender. Only the first missing item is reported.
                If ckNotify.Checked = True Then
                    If txtNotifyOutboundPort.Text = "" Then
                        MsgBox("In order to send email, we need to know which port (usually port 25) your email server communicates on")
                        Return False
                    End If

                    If txtNotifyOutboundServer.Text = "" Then
                        MsgBox("In order to send email, we need to know the name of your email server (usually mail.something.com)")
                        Return False
                    End If

                    If txtNotifyUserName.Text = "" Then
                        MsgBox("In order to send email, we need to know the user name for this email account")
                        Return False
                    End If

                    If txtNotifyPassword.Text = "" Then
                        MsgBox("In order to send email, we need to know the password for this email account")
                        Return False
                    End If

                    ' The tab passes if either the To box or the on-error box has text; it fails
                    ' only when both are empty.
                    If txtNotifyEmailTo.Text = "" And txtNotifyEmailsOnError.Text = "" Then
                        MsgBox("In order to send email, we need to know what email address you would like to send to.")
                        Return False
                    End If

                    If txtNotifySender.Text = "" Then
                        MsgBox("In order to send email, we need to know what email address you would like to to use as the 'Sender' address")
                        Return False
                    End If

                    ' The sender test only looks for an "@" anywhere in the text, so "a@" passes
                    ' and "user.example" fails.
                    If txtNotifySender.Text.Contains("@") = False Then
                        MsgBox("In order to send email, we need you to use a valid 'sender' address")
                        Return False
                    End If
                End If

            Case 6 'schedule

        End Select

        Return True

    End Function

    ''' <summary>
    ''' Each recurrence handler just re-runs ShowCorrectRecurrancePanel, which reads every option.
    ''' The outcome depends only on the final radio state, not on which button raised the event.
    ''' </summary>
    Private Sub optOccursOnce_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optOccursOnce.CheckedChanged
        ShowCorrectRecurrancePanel()
    End Sub

    ''' <summary>
    ''' Panels are shown by position rather than by Visible: all four are parked off the left edge
    ''' at -1333, then the chosen one moves to x = 10. checkToEnableRecurranceOptions sets Visible
    ''' separately, so a panel is seen only when both allow it.
    ''' </summary>
    Private Sub ShowCorrectRecurrancePanel()
        pnlDaily.Left = -1333
        pnlMonthly.Left = -1333
        pnlWeekly.Left = -1333
        pnlOnce.Left = -1333

        ' Start-up has no recurrence panel, so all four stay off screen. When none of the other
        ' four options is checked, the Once panel is the fallback.
        If optOccursComputerStarts.Checked = True Then
            'it occurs at computer start up, so the recurrance options are irrelivent

        ElseIf optOccursDaily.Checked Then
            pnlDaily.Left = 10

        ElseIf optOccursMonthly.Checked Then
            pnlMonthly.Left = 10

        ElseIf optOccursWeekly.Checked Then
            pnlWeekly.Left = 10

        Else
            pnlOnce.Left = 10

        End If

        ' A radio switch raises CheckedChanged on both the old and the new button. Both calls set
        ' the changed flag and enable saving, ending in the same state.
        blnScheduledTaskChanged = True
        cmdSave.Enabled = True

    End Sub

    Private Sub optOccursDaily_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optOccursDaily.CheckedChanged
        ShowCorrectRecurrancePanel()
    End Sub

    Private Sub optOccursWeekly_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optOccursWeekly.CheckedChanged
        ShowCorrectRecurrancePanel()
    End Sub

    Private Sub optOccursMonthly_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optOccursMonthly.CheckedChanged
        ShowCorrectRecurrancePanel()

    End Sub

    Private Sub optOccursComputerStarts_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optOccursComputerStarts.CheckedChanged
        ShowCorrectRecurrancePanel()
    End Sub

    Private Sub optRunNow_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        checkToEnableRecurranceOptions()
    End Sub

    ''' <summary>
    ''' Mirrors ckSchedule.Checked onto the schedule group boxes, the recurrence options and the
    ''' Visible flag of each recurrence panel. Unticking it hides every panel, whatever positions
    ''' ShowCorrectRecurrancePanel left them in.
    ''' </summary>
    Private Sub checkToEnableRecurranceOptions()
        gbTaskOccurranceDetail.Enabled = ckSchedule.Checked
        gbTaskOccurs.Enabled = ckSchedule.Checked
        gbTaskRunOptions.Enabled = ckSchedule.Checked
        gbTaskStartsOn.Enabled = ckSchedule.Checked
        optOccursDaily.Enabled = ckSchedule.Checked
        optOccursMonthly.Enabled = ckSchedule.Checked
        optOccursOnce.Enabled = ckSchedule.Checked
        optOccursWeekly.Enabled = ckSchedule.Checked
        pnlDaily.Visible = ckSchedule.Checked
        pnlMonthly.Visible = ckSchedule.Checked
        pnlOnce.Visible = ckSchedule.Checked
        pnlWeekly.Visible = ckSchedule.Checked

    End Sub

    Private Sub optRunLater_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        checkToEnableRecurranceOptions()
    End Sub

    ''' <summary>
    ''' Handles cboFileName2. The typed Char is widened to a one-character string for
    ''' CheckCharacters, and a rejected key is swallowed by setting Handled, so it never reaches the
    ''' box.
    ''' </summary>
    Private Sub cboFileNameSep1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboFileName2.KeyPress
        If Not CheckCharacters(e.KeyChar) Then
            e.Handled = True
        Else
            ' KeyPress fires before the key is applied, so this preview shows the text as it was
            ' before this keystroke; TextChanged then shows it with the key applied.
            lblExampleBackupFileName.Text = CalculateBackupFileName("")

        End If

    End Sub


    ''' <summary>
    ''' Picking a list item raises no KeyPress, so the whole text is checked here. The result is not
    ''' used: a bad item only brings up the message, and the preview still refreshes.
    ''' </summary>
    Private Sub cboFileNameSep1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboFileName2.SelectedIndexChanged
        CheckCharacters(cboFileName2.Text)
        lblExampleBackupFileName.Text = CalculateBackupFileName("")

    End Sub

    ''' <summary>
    ''' Returns False after showing the message when a forbidden character is present, and True
    ''' otherwise. The KeyPress handlers use the result to block the key; the text handlers only use
    ''' the message.
    ''' </summary>
    Private Function CheckCharacters(ByVal sInput As String) As Boolean

        ' An empty string always passes. IndexOfAny finds any character of the input, whether a
        ' single key or pasted text, that is one of the characters in sInvalidFileNameCharacters.
        If sInput <> "" AndAlso sInput.IndexOfAny(sInvalidFileNameCharacters.ToCharArray()) > -1 Then
            MsgBox("A filename cannot contain any of the following characters:" & vbCrLf & "\ / : * ?   < > |", , "Invalid Character Detected")
            Return False
        Else
            Return True
        End If

    End Function

    ''' <summary>
    ''' Pasted text raises TextChanged but no KeyPress, so this is where it gets checked.
    ''' </summary>
    Private Sub cboFileNameSep1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboFileName2.TextChanged
        CheckCharacters(cboFileName2.Text)
        lblExampleBackupFileName.Text = CalculateBackupFileName("")

    End Sub

    ''' <summary>
    ''' Builds and registers a task from the schedule options; Using disposes the TaskService after
    ''' registration. Only the first checked option in the chain gets a trigger, and with none
    ''' checked the task has no trigger. The two-argument RegisterTaskDefinition creates or updates,
    ''' so saving again under the same fixed name replaces the earlier task.
    ''' </summary>
    Private Sub CreateScheduledTask()
        Using ts As New Microsoft.Win32.TaskScheduler.TaskService
            Dim newTask As Microsoft.Win32.TaskScheduler.TaskDefinition = ts.NewTask()
            newTask.RegistrationInfo.Description = "This task is used to automatically run the backups for Lytec Backup Pro"
            newTask.RegistrationInfo.Author = "Example Vendor Ltd."

            If optOccursComputerStarts.Checked = True Then
                ' Create a new trigger at boot time
                Dim aTrigger As New Microsoft.Win32.TaskScheduler.BootTrigger()
                ' Today is midnight of the current date, so the boot trigger is active from today
                ' onward.
                aTrigger.StartBoundary = Today
                newTask.Triggers.Add(aTrigger)

            ElseIf optOccursDaily.Checked Then
                ' The constructor's interval of 1 is replaced from udDaily, so udDaily = 3 runs
                ' the task every third day, starting at midnight today.
                Dim aTrigger As New Microsoft.Win32.TaskScheduler.DailyTrigger(1)
                aTrigger.StartBoundary = Today
                aTrigger.DaysInterval = udDaily.Value
                newTask.Triggers.Add(aTrigger)

            ElseIf optOccursMonthly.Checked Then
                ' The constructor's argument is the day of the month, so the task runs on day 1 of
                ' every month, with the start boundary at midnight today.
                Dim aTrigger As New Microsoft.Win32.TaskScheduler.MonthlyTrigger(1)
                aTrigger.StartBoundary = Today
                newTask.Triggers.Add(aTrigger)

            ElseIf optOccursOnce.Checked Then
                ' A one-time trigger whose start boundary is midnight of the current date.
                Dim aTrigger As New Microsoft.Win32.TaskScheduler.TimeTrigger()
                aTrigger.StartBoundary = Today
                newTask.Triggers.Add(aTrigger)

            ElseIf optOccursWeekly.Checked Then
                ' The Sunday passed to the constructor is overwritten on the next line. The task
                ' runs on the ticked weekdays every udWeeks weeks, starting now.
                Dim aTrigger As New Microsoft.Win32.TaskScheduler.WeeklyTrigger(Microsoft.Win32.TaskScheduler.DaysOfTheWeek.Sunday)
                aTrigger.DaysOfWeek = SelectedWeekdays()
                ' With udWeeks = 2 and Monday and Thursday ticked, the task runs on those two days
                ' every other week.
                aTrigger.WeeksInterval = udWeeks.Value
                aTrigger.StartBoundary = Now
                newTask.Triggers.Add(aTrigger)

            End If

            ' The action starts an executable in this application's own folder with a fixed
            ' argument. EndingSlash is applied to the folder path before the file name is
            ' appended.
            newTask.Actions.Add(New Microsoft.Win32.TaskScheduler.ExecAction(EndingSlash(My.Application.Info.DirectoryPath) & "V6.exe", "-ST1", Nothing))

            ' Register the task in the root folder
            ts.RootFolder.RegisterTaskDefinition("Lytec Backup Pro Task", newTask)

        End Using

    End Sub


    ''' <summary>
    ''' Starts from zero and ORs in one flag per ticked day box. Sunday and Wednesday ticked give
    ''' Sunday Or Wednesday; no ticks give a value with no day set.
    ''' </summary>
    Private Function SelectedWeekdays() As Microsoft.Win32.TaskScheduler.DaysOfTheWeek
        Dim days As Microsoft.Win32.TaskScheduler.DaysOfTheWeek
        If ckSunday.Checked Then days = days Or Microsoft.Win32.TaskScheduler.DaysOfTheWeek.Sunday
        If ckMonday.Checked Then days = days Or Microsoft.Win32.TaskScheduler.DaysOfTheWeek.Monday
        If ckTuesday.Checked Then days = days Or Microsoft.Win32.TaskScheduler.DaysOfTheWeek.Tuesday
        If ckWednesday.Checked Then days = days Or Microsoft.Win32.TaskScheduler.DaysOfTheWeek.Wednesday
        If ckThursday.Checked Then days = days Or Microsoft.Win32.TaskScheduler.DaysOfTheWeek.Thursday
        If ckFriday.Checked Then days = days Or Microsoft.Win32.TaskScheduler.DaysOfTheWeek.Friday
        If ckSaturday.Checked Then days = days Or Microsoft.Win32.TaskScheduler.DaysOfTheWeek.Saturday
        Return days
    End Function

    ''' <summary>
    ''' Sets only Monday to Friday; the weekend boxes are left to the two Days buttons.
    ''' </summary>
    Private Sub cmdCheckAllWeekdays_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ckMonday.Checked = True
        ckTuesday.Checked = True
        ckWednesday.Checked = True
        ckThursday.Checked = True
        ckFriday.Checked = True

    End Sub

    Private Sub cmdCheckNoneWeekdays_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ckMonday.Checked = False
        ckTuesday.Checked = False
        ckWednesday.Checked = False
        ckThursday.Checked = False
        ckFriday.Checked = False

    End Sub

    ''' <summary>
    ''' Sets just the two weekend boxes, leaving the weekdays as they are.
    ''' </summary>
    Private Sub cmdCheckAllDays_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ckSaturday.Checked = True
        ckSunday.Checked = True

    End Sub

    Private Sub cmdCheckNoneDays_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ckSaturday.Checked = False
        ckSunday.Checked = False

    End Sub

    ''' <summary>
    ''' These option handlers enable cmdSave as the sign of an unsaved change. The
    ''' selected-versus-all rule itself is enforced by tab 0 of VerifyTabContents.
    ''' </summary>
    Private Sub optBackupAll_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optBackupAll.CheckedChanged
        cmdSave.Enabled = True

    End Sub

    Private Sub ckBackuptoMultipleFiles_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ckBackuptoMultipleFiles.CheckedChanged
        cmdSave.Enabled = True

    End Sub

    ''' <summary>
    ''' Disabling ckCompressNameZipFile here raises its EnabledChanged handler, which also disables
    ''' the six zip-name boxes. Re-enabling it restores them only if that box is ticked.
    ''' </summary>
    Private Sub ckCompress_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ckCompress.CheckedChanged
        optCompressMultipleZipFile.Enabled = ckCompress.Checked
        optCompressSingleZipFile.Enabled = ckCompress.Checked
        ckCompressEncryptZipFile.Enabled = ckCompress.Checked
        ckCompressNameZipFile.Enabled = ckCompress.Checked
        ckCompressRemoveOriginalFiles.Enabled = ckCompress.Checked
        cmdSave.Enabled = True

    End Sub

    ''' <summary>
    ''' The folder box and its browse button are usable only while copying to an alternate folder is
    ''' ticked.
    ''' </summary>
    Private Sub ckCopyBackupToAlternateFolder_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ckCopyBackupToAlternateFolder.CheckedChanged
        txtCopyFolderName.Enabled = ckCopyBackupToAlternateFolder.Checked
        cmdCopyFolderBrowse.Enabled = ckCopyBackupToAlternateFolder.Checked
        cmdSave.Enabled = True

    End Sub

    ''' <summary>
    ''' All FTP inputs follow the checkbox. Their contents are validated by tab 4 of
    ''' VerifyTabContents only when it is ticked.
    ''' </summary>
    Private Sub ckFTP_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ckFTP.CheckedChanged
        cboFTPType.Enabled = ckFTP.Checked
        cboKeyAlgorithm.Enabled = ckFTP.Checked
        txtFTPAddress.Enabled = ckFTP.Checked
        txtFTPPassword.Enabled = ckFTP.Checked
        txtFTPUploadPath.Enabled = ckFTP.Checked
        txtFTPUser.Enabled = ckFTP.Checked
        txtFTPPort.Enabled = ckFTP.Checked
        cmdFTPTest.Enabled = ckFTP.Checked
        cmdSave.Enabled = True

    End Sub

    ''' <summary>
    ''' The three email group boxes follow the checkbox; tab 5 of VerifyTabContents checks their
    ''' fields only when it is ticked.
    ''' </summary>
    Private Sub ckNotify_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ckNotify.CheckedChanged
        gbEmailMailToAddresses.Enabled = ckNotify.Checked
        gbEmailSenderInfo.Enabled = ckNotify.Checked
        gbEmailServerInfo.Enabled = ckNotify.Checked
        cmdSave.Enabled = True

    End Sub

    ''' <summary>
    ''' The local-removal group is usable only while this option is ticked.
    ''' </summary>
    Private Sub ckMaintainRemoveAlternateFiles_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ckMaintainRemoveAlternateFiles.CheckedChanged
        gbRemoveLocal.Enabled = ckMaintainRemoveAlternateFiles.Checked
        cmdSave.Enabled = True
    End Sub


#Region "All of the backup file formatting stuff"

    ''' <summary>
    ''' Same key filter as the other name boxes. The preview is refreshed by TextChanged, which
    ''' follows an accepted key.
    ''' </summary>
    Private Sub cboFileNameVariable1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboFileName1.KeyPress
        If Not CheckCharacters(e.KeyChar) Then
            e.Handled = True
        Else
        End If

    End Sub

    Private Sub cboFileNameVariable1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboFileName1.TextChanged
        lblExampleBackupFileName.Text = CalculateBackupFileName("")
    End Sub

    Private Sub cboFileNameVariable1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboFileName1.SelectedIndexChanged
        lblExampleBackupFileName.Text = CalculateBackupFileName("")

    End Sub


    ''' <summary>
    ''' Builds a file name from a template and then replaces each bracketed placeholder. With no
    ''' template, the five name boxes are joined and a dot plus the extension box are appended. For
    ''' example, "[DatabaseName]", "_", "[Date]", "", "" and ".bak" give
    ''' "[DatabaseName]_[Date].bak". Replace is case-sensitive, so "[date]" stays literal.
    ''' </summary>
    Private Function CalculateBackupFileName(Optional ByVal sStartingFileName As String = "") As String
        Dim newBackupName As String

        If sStartingFileName = "" Then
            ' Every dot in the extension is dropped, so ".bak" and "bak" both give "bak". An empty
            ' extension leaves the name ending in ".".
            newBackupName = Me.cboFileName1.Text & Me.cboFileName2.Text & Me.cboFileName3.Text & Me.cboFileName4.Text & Me.cboFileName5.Text & "." & Me.cboFileName6.Text.Replace(".", "")
        Else
            newBackupName = sStartingFileName
        End If

        ' Only the first ticked database feeds the name. With the all option chosen or nothing
        ' ticked, the fixed text is used instead.
        If optBackupSelected.Checked = True And lstDatabases.CheckedItems.Count > 0 Then
            newBackupName = newBackupName.Replace("[DatabaseName]", lstDatabases.CheckedItems(0).ToString)
        Else
            newBackupName = newBackupName.Replace("[DatabaseName]", "V6")
        End If
        ' The brackets keep the placeholders apart, so the replacement order does not matter.
        ' "[Date]" cannot match inside "[DateAndTime]", and "[Instance]" cannot match inside
        ' "[Server_Instance]".
        newBackupName = newBackupName.Replace("[Date]", Format(Today, "yyyyMMdd"))
        ' The pattern gives eight date digits, an underscore, then hour and minute with no
        ' separator. "HH" is the hour on a 24-hour clock.
        newBackupName = newBackupName.Replace("[DateAndTime]", Format(Now, "yyyyMMdd") & "_" & Format(Now, "HH") & Format(Now, "mm"))

        ' For a data source "HOST\SQLEXPRESS", [Instance] becomes "SQLEXPRESS", [Server_Instance]
        ' becomes "HOST_SQLEXPRESS" and [ServerName] becomes "HOST". Without a backslash, all
        ' three become the whole data source text.
        If cnLocal.DataSource.Contains("\") Then
            newBackupName = newBackupName.Replace("[Instance]", cnLocal.DataSource.Substring(cnLocal.DataSource.IndexOf("\") + 1))
        Else
            newBackupName = newBackupName.Replace("[Instance]", cnLocal.DataSource)
        End If
        newBackupName = newBackupName.Replace("[PCName]", My.Computer.Name)
        If cnLocal.DataSource.Contains("\") Then
            newBackupName = newBackupName.Replace("[Server_Instance]", cnLocal.DataSource.Replace("\", "_"))
        Else
            newBackupName = newBackupName.Replace("[Server_Instance]", cnLocal.DataSource)
        End If
        If cnLocal.DataSource.Contains("\") Then
            newBackupName = newBackupName.Replace("[ServerName]", cnLocal.DataSource.Substring(0, cnLocal.DataSource.IndexOf("\")))
        Else
            newBackupName = newBackupName.Replace("[ServerName]", cnLocal.DataSource)
        End If


        ' At 14:05, [Time] becomes "1405", the same four digits that follow the underscore in
        ' [DateAndTime].
        newBackupName = newBackupName.Replace("[Time]", Format(Now, "HH") & Format(Now, "mm"))
        newBackupName = newBackupName.Replace("[User]", My.User.Name.ToString)

        Return newBackupName

    End Function

    Private Sub cboFileNameVariable2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboFileName3.KeyPress
        If Not CheckCharacters(e.KeyChar) Then
            e.Handled = True
        Else
        End If

    End Sub


    Private Sub cboFileNameVariable2_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboFileName3.SelectedIndexChanged
        lblExampleBackupFileName.Text = CalculateBackupFileName("")
    End Sub

    Private Sub cboFileNameVariable2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboFileName3.TextChanged
        lblExampleBackupFileName.Text = CalculateBackupFileName("")

    End Sub

    Private Sub cboFileNameSep2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboFileName4.KeyPress
        If Not CheckCharacters(e.KeyChar) Then
            e.Handled = True
        Else

        End If

    End Sub

    Private Sub cboFileNameSep2_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboFileName4.SelectedIndexChanged
        lblExampleBackupFileName.Text = CalculateBackupFileName("")

    End Sub

    Private Sub cboFileNameSep2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboFileName4.TextChanged
        lblExampleBackupFileName.Text = CalculateBackupFileName("")

    End Sub

    Private Sub cboFileNameVariable3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboFileName5.KeyPress
        If Not CheckCharacters(e.KeyChar) Then
            e.Handled = True
        Else
        End If

    End Sub

    Private Sub cboFileNameVariable3_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboFileName5.SelectedIndexChanged
        lblExampleBackupFileName.Text = CalculateBackupFileName("")

    End Sub

    Private Sub cboFileNameVariable3_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboFileName5.TextChanged
        lblExampleBackupFileName.Text = CalculateBackupFileName("")

    End Sub

    Private Sub cboFileNameExtension_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboFileName6.KeyPress
        If Not CheckCharacters(e.KeyChar) Then
            e.Handled = True
        Else
        End If

    End Sub


    Private Sub cboFileNameExtension_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboFileName6.SelectedIndexChanged
        lblExampleBackupFileName.Text = CalculateBackupFileName("")

    End Sub


    Private Sub cboFileNameExtension_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboFileName6.TextChanged
        lblExampleBackupFileName.Text = CalculateBackupFileName("")

    End Sub
#End Region

#Region "All of the Zipped File Name Stuff"

    ''' <summary>
    ''' Uses the six zip-name boxes as the template for CalculateBackupFileName, so the same
    ''' placeholders apply. The template always contains the dot and so is never empty, which means
    ''' the backup-name boxes are never used as a fallback here.
    ''' </summary>
    Private Function CalculateZipFileName() As String
        Return CalculateBackupFileName(Me.cboZipName1.Text & Me.cboZipName2.Text & Me.cboZipName3.Text & Me.cboZipName4.Text & Me.cboZipName5.Text & "." & Me.cboZipName6.Text.Replace(".", ""))
    End Function

    ''' <summary>
    ''' Same key filter as the backup-name boxes; each zip box's text and selection handlers refresh
    ''' the zip preview label.
    ''' </summary>
    Private Sub cboZipFilenameVariable1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboZipName1.KeyPress
        If Not CheckCharacters(e.KeyChar) Then
            e.Handled = True
        Else
        End If

    End Sub

    Private Sub cboZipFilenameVariable1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboZipName1.SelectedIndexChanged
        lblExampleZipFileName.Text = CalculateZipFileName()

    End Sub

    Private Sub cboZipFilenameVariable1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboZipName1.TextChanged
        lblExampleZipFileName.Text = CalculateZipFileName()

    End Sub

    Private Sub cboZipFileNameSep1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboZipName2.KeyPress
        If Not CheckCharacters(e.KeyChar) Then
            e.Handled = True
        Else
        End If

    End Sub

    Private Sub cboZipFileNameSep1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboZipName2.SelectedIndexChanged
        lblExampleZipFileName.Text = CalculateZipFileName()

    End Sub

    Private Sub cboZipFileNameSep1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboZipName2.TextChanged
        lblExampleZipFileName.Text = CalculateZipFileName()

    End Sub

    Private Sub cboZipFileNameVariable2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboZipName3.KeyPress
        If Not CheckCharacters(e.KeyChar) Then
            e.Handled = True
        Else
        End If

    End Sub

    Private Sub cboZipFileNameVariable2_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboZipName3.SelectedIndexChanged
        lblExampleZipFileName.Text = CalculateZipFileName()

    End Sub

    Private Sub cboZipFileNameVariable2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboZipName3.TextChanged
        lblExampleZipFileName.Text = CalculateZipFileName()

    End Sub

    Private Sub cboZipFileNameSep2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboZipName4.KeyPress
        If Not CheckCharacters(e.KeyChar) Then
            e.Handled = True
        Else
        End If

    End Sub

    Private Sub cboZipFileNameSep2_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboZipName4.SelectedIndexChanged
        lblExampleZipFileName.Text = CalculateZipFileName()

    End Sub

    Private Sub cboZipFileNameSep2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboZipName4.TextChanged
        lblExampleZipFileName.Text = CalculateZipFileName()

    End Sub

    Private Sub cboZipFileNameVariable3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboZipName5.KeyPress
        If Not CheckCharacters(e.KeyChar) Then
            e.Handled = True
        Else
        End If

    End Sub

    Private Sub cboZipFileNameVariable3_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboZipName5.SelectedIndexChanged
        lblExampleZipFileName.Text = CalculateZipFileName()

    End Sub

    Private Sub cboZipFileNameVariable3_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboZipName5.TextChanged
        lblExampleZipFileName.Text = CalculateZipFileName()

    End Sub

    Private Sub cboZipFileNameExtension_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboZipName6.KeyPress
        If Not CheckCharacters(e.KeyChar) Then
            e.Handled = True
        Else
        End If

    End Sub

    Private Sub cboZipFileNameExtension_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboZipName6.SelectedIndexChanged
        lblExampleZipFileName.Text = CalculateZipFileName()

    End Sub

    Private Sub cboZipFileNameExtension_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboZipName6.TextChanged
        lblExampleZipFileName.Text = CalculateZipFileName()

    End Sub

    ''' <summary>
    ''' The password and confirmation fields and their labels are usable only while encryption is
    ''' ticked.
    ''' </summary>
    Private Sub ckCompressEncryptZipFile_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ckCompressEncryptZipFile.CheckedChanged
        txtCompressPassword.Enabled = ckCompressEncryptZipFile.Checked
        txtCompressPassword2.Enabled = ckCompressEncryptZipFile.Checked
        lblZipPassword.Enabled = ckCompressEncryptZipFile.Checked
        lblConfirmPassword.Enabled = ckCompressEncryptZipFile.Checked
        cmdSave.Enabled = True

    End Sub

    ''' <summary>
    ''' The six zip-name boxes are enabled only when this box is both enabled and ticked. If
    ''' compression is off, they stay disabled even with this box ticked.
    ''' </summary>
    Private Sub ckCompressNameZipFile_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ckCompressNameZipFile.CheckedChanged
        If ckCompressNameZipFile.Enabled = True Then
            cboZipName6.Enabled = ckCompressNameZipFile.Checked
            cboZipName2.Enabled = ckCompressNameZipFile.Checked
            cboZipName4.Enabled = ckCompressNameZipFile.Checked
            cboZipName1.Enabled = ckCompressNameZipFile.Checked
            cboZipName3.Enabled = ckCompressNameZipFile.Checked
            cboZipName5.Enabled = ckCompressNameZipFile.Checked
        Else
            cboZipName6.Enabled = False
            cboZipName2.Enabled = False
            cboZipName4.Enabled = False
            cboZipName1.Enabled = False
            cboZipName3.Enabled = False
            cboZipName5.Enabled = False
        End If
        cmdSave.Enabled = True

    End Sub

    ''' <summary>
    ''' Applies the same rule as CheckedChanged, re-run when ckCompress toggles this box's Enabled.
    ''' It does not touch cmdSave, because ckCompress's handler already enables it.
    ''' </summary>
    Private Sub ckCompressNameZipFile_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ckCompressNameZipFile.EnabledChanged
        If ckCompressNameZipFile.Enabled = True Then
            cboZipName6.Enabled = ckCompressNameZipFile.Checked
            cboZipName2.Enabled = ckCompressNameZipFile.Checked
            cboZipName4.Enabled = ckCompressNameZipFile.Checked
            cboZipName1.Enabled = ckCompressNameZipFile.Checked
            cboZipName3.Enabled = ckCompressNameZipFile.Checked
            cboZipName5.Enabled = ckCompressNameZipFile.Checked
        Else
            cboZipName6.Enabled = False
            cboZipName2.Enabled = False
            cboZipName4.Enabled = False
            cboZipName1.Enabled = False
            cboZipName3.Enabled = False
            cboZipName5.Enabled = False
        End If

    End Sub

#End Region

    ''' <summary>
    ''' Guesses how this PC reaches the backup folder. The host is the data source text before any
    ''' backslash, compared with this computer's name in upper case so that case differences don't
    ''' matter.
    ''' </summary>
    Private Sub txtFullPath_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFullPath.TextChanged
        Dim sCompName As String
        If cnLocal.DataSource.Contains("\") Then
            sCompName = cnLocal.DataSource.Substring(0, cnLocal.DataSource.IndexOf("\")).ToUpper
        Else
            sCompName = cnLocal.DataSource.ToUpper
        End If

        ' When the server is this machine, its folder path is also valid here, so the remote
        ' folder is kept equal to it on every edit.
        If sCompName = My.Computer.Name.ToUpper Then
            txtRemoteDir.Text = txtFullPath.Text
        Else
            ' When the server is another machine, a UNC prefix such as "\\HOST\" is seeded only
            ' while the box is empty, so a path already typed there is kept.
            If txtRemoteDir.Text = "" Then
                txtRemoteDir.Text = "\\" & sCompName & "\"
            Else
            End If
        End If

        cmdSave.Enabled = True

    End Sub

    ''' <summary>
    ''' Opens the dialog at the current folder when that folder exists. The dialog result is not
    ''' read: on Cancel, SelectedPath keeps its earlier value, so the box may be rewritten with that
    ''' value. If the selected path does not exist, the box is left unchanged.
    ''' </summary>
    Private Sub cmdBrowseRemoteDir_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdBrowseRemoteDir.Click
        If txtRemoteDir.Text <> "" Then
            If System.IO.Directory.Exists(txtRemoteDir.Text) Then
                cdlRemoteFolder.SelectedPath = txtRemoteDir.Text
            End If
        End If
        cdlRemoteFolder.ShowDialog()

        If System.IO.Directory.Exists(cdlRemoteFolder.SelectedPath) Then
            txtRemoteDir.Text = cdlRemoteFolder.SelectedPath
        Else
        End If

    End Sub

    ''' <summary>
    ''' Same pattern for the alternate copy folder, using the separate cdlLocalFolder dialog.
    ''' </summary>
    Private Sub cmdCopyFolderBrowse_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCopyFolderBrowse.Click
        If txtCopyFolderName.Text <> "" Then
            If System.IO.Directory.Exists(txtCopyFolderName.Text) Then
                cdlLocalFolder.SelectedPath = txtCopyFolderName.Text
            End If
        End If
        cdlLocalFolder.ShowDialog()

        If System.IO.Directory.Exists(cdlLocalFolder.SelectedPath) Then
            txtCopyFolderName.Text = cdlLocalFolder.SelectedPath
        Else
        End If

    End Sub

End Class
