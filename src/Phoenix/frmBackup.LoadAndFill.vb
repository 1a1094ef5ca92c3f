' Loads saved backup job definitions into this form and moves between them. On load it fills the
' database checklist and drive tree from the SQL Server connection, then reads BACKUP_JOBS into
' tblData through an adapter whose insert, update and delete commands come from a command builder.
' iCurrentRow is the shared index into tblData: FillFields resets every control with ClearFields
' and then copies that row's columns into them. FillFields finishes by disabling cmdSave, and
' cmdPrev_Click reads an enabled cmdSave as unsaved edits. Keyboard shortcuts call the same button
' handlers.
Imports Phoenix.modMain
Imports Phoenix.DBUtil
Imports Phoenix.modExtensions
Imports System.Data.SqlClient
Imports System.Runtime.InteropServices
Imports Advantage.Data.Provider
Imports DevExpress.XtraScheduler
Imports DevExpress.XtraEditors.Repository
Imports Newtonsoft.Json
Imports System.Net.Http

Partial Public Class frmBackup
    Inherits System.Windows.Forms.Form

#Region "Manage records"

    ''' <summary>
    ''' Moves to the previous job. If there are unsaved edits it asks first: Yes saves, No discards
    ''' them (FillFields overwrites the controls), and Cancel stops. Only then does it step back one
    ''' row.
    ''' </summary>
    Private Sub cmdPrev_Click(sender As System.Object, e As System.EventArgs) Handles cmdPrev.Click
        If cmdSave.Enabled Then
            Select Case MsgBox("You have made changes to this record. Would you like to save first?", vbYesNoCancel, "Save changes?")

                Case MsgBoxResult.Yes
                    SaveFields()
                    ' If cmdSave is still enabled after SaveFields, the save is treated as not
                    ' completed, and the user stays on the current record with the edits intact.
                    If cmdSave.Enabled Then Return

                Case MsgBoxResult.No

                Case MsgBoxResult.Cancel
                    Exit Sub

            End Select
        End If
        ' Row 0 is the first job, so nothing moves from there. For example, iCurrentRow 3 becomes
        ' 2 and is shown, while 0 exits.
        If iCurrentRow <= 0 Then Exit Sub

        iCurrentRow -= 1
        FillFields()

    End Sub

    Private Sub cmdSave_Click(sender As System.Object, e As System.EventArgs) Handles cmdSave.Click
        SaveFields()
    End Sub

#End Region

#Region "Keyboard Shortcuts"

    ''' <summary>
    ''' F2 and Insert run only while their buttons are enabled, which mirrors what a click could do.
    ''' Escape, PageDown, PageUp and F3 call their handlers without that check.
    ''' </summary>
    Private Sub frmBackup_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.Escape
                cmdClose_Click(sender, e)
            Case Keys.F2
                If cmdSave.Enabled = True Then
                    cmdSave_Click(sender, e)
                End If
            Case Keys.PageDown
                cmdNext_Click(sender, e)
            Case Keys.PageUp
                cmdPrev_Click(sender, e)
            Case Keys.F3
                cmdLookup_Click(sender, e)
            Case Keys.Insert
                If cmdNew.Enabled = True Then
                    cmdNew_Click(sender, e)
                End If
        End Select
    End Sub

#End Region

#Region "Data Manipulation"

    ''' <summary>
    ''' Load order matters: the database list and drive tree must exist before FillFields, because
    ''' it checks databases against the list and positions the tree. A drive-query failure ends the
    ''' load before any job is read.
    ''' </summary>
    Private Sub frmBackup_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Dim cmd As SqlCommand
        Dim DR As SqlDataReader

        lstDatabases.Items.Clear()
        ' Moves the run log panel far off the left edge and puts the settings panel at the left,
        ' so settings show first.
        pnlRunLog.Left = -1333
        pnlSettings.Left = 3

        'get database list
        cmd = New SqlCommand("SELECT name FROM master.dbo.sysdatabases WHERE name <> 'master' and name <> 'tempdb' and name <> 'model' and name <> 'msdb' order by name", cnLocal)
        ' Lists every database except master, tempdb, model and msdb, sorted by name. An error
        ' here is only reported, so the load goes on with an empty checklist.
        Using cmd
            Try
                DR = cmd.ExecuteReader()
                Using DR
                    If DR.HasRows = True Then
                        Do While DR.Read
                            ' Each name becomes a checklist item; FillFields later matches stored
                            ' names against these items without regard to case.
                            lstDatabases.Items.Add(DR.Item(0).ToString)
                        Loop
                    End If
                End Using
            Catch exErr As Exception
                MsgBox(exErr.Message)
            End Try

        End Using

        'get drive list
        tvwFiles.Nodes.Clear()
        ' This extended procedure returns one row per fixed drive, with the drive letter in the
        ' first column.
        cmd = New SqlCommand("master.dbo.XP_FIXEDDRIVES", cnLocal)
        Using cmd
            Try
                DR = cmd.ExecuteReader()
                Using DR
                    Do While DR.Read
                        ' Each node has key "C:", text "C:\" and image index 2 (for drive C).
                        ' Unlike the database query, a failure here exits the whole load.
                        tvwFiles.Nodes.Add(CStr(DR.Item(0) & ":"), CStr(DR.Item(0) & ":\"), 2)
                    Loop
                End Using
            Catch exErr As Exception
                MsgBox(exErr.Message)
                ' Leaving here skips loading BACKUP_JOBS, so tblData, DA and the command builder
                ' stay unset for this form.
                Exit Sub
            End Try

        End Using

        'get operate table information
        ClearFields()
        tblData = New DataTable
        ' Rows come back in ascending UID order, so iCurrentRow steps through jobs by UID.
        DA = New SqlDataAdapter("SELECT * FROM BACKUP_JOBS ORDER BY UID", cnLocal)
        ' AddWithKey also loads key and column size metadata; the MaxLength used for
        ' txtDescription below depends on it.
        DA.MissingSchemaAction = MissingSchemaAction.AddWithKey
        DA.Fill(tblData)
        ' The first column becomes the table's primary key. The command builder derives update and
        ' delete commands from the select's key metadata, and requesting them here raises an error
        ' at load if none can be built.
        tblData.PrimaryKey = New DataColumn() {tblData.Columns(0)}
        cmdBuilder = New SqlCommandBuilder(DA)
        DA.UpdateCommand = cmdBuilder.GetUpdateCommand()
        DA.DeleteCommand = cmdBuilder.GetDeleteCommand()
        DA.InsertCommand = cmdBuilder.GetInsertCommand()
        ' Limits typing to the Description column's size so a saved description fits the column.
        txtDescription.MaxLength = tblData.Columns("Description").MaxLength

        ' With no jobs the form stays in its cleared state, and the background run timer is never
        ' started. iCurrentRow is used as it stands; it is not reset here.
        If tblData.Rows.Count <= 0 Then Exit Sub
        FillFields()

        ' if frmbackups was called in background to catch run from db
        If gloBackupID > -1 Then
            ' Starts the timer only when gloBackupID holds a job id, meaning the form was opened
            ' to run a job rather than to edit.
            tmrRunBackup.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' Puts every control back to its default for an empty record. FillFields relies on this
    ''' because its database and weekday steps only ever check boxes and never uncheck them.
    ''' </summary>
    Private Sub ClearFields()
        Dim i As Integer

        lblID.Text = ""
        txtDescription.Text = ""
        For i = 0 To lstDatabases.Items.Count - 1
            lstDatabases.SetItemChecked(i, False)
        Next

        optBackupTrxOnly.Checked = True
        txtFullPath.Text = ""
        ' The default backup name is built from six pieces: instance token, separator, database
        ' token, separator, date-time token and extension.
        cboFileName1.Text = "[Instance]"
        cboFileName2.Text = "_"
        cboFileName3.Text = "[DatabaseName]"
        cboFileName4.Text = "_"
        cboFileName5.Text = "[DateAndTime]"
        cboFileName6.Text = ".bak"
        ckBackuptoMultipleFiles.Checked = False
        ckAppend.Checked = False

        ckSchedule.Checked = False
        txtTaskCPUName.Text = ""
        optRunIfLoggedIn.Checked = True
        txtSTPassword.Text = ""
        txtSTUserName.Text = ""
        txtTaskStartDate.Text = ""
        txtTaskEndsOn.Text = ""

        optOccursOnce.Checked = True
        optMonthOnDayOfMonth.Checked = False
        optMonthOnDayOfWeek.Checked = False
        txtMonthlyDays.Text = ""
        txtMonthlyMonths.Text = ""
        txtMonthlyWeekdays.Text = ""
        txtMonthlyWeeks.Text = ""
        optDailyEvery.Checked = True
        udDaily.Value = 1
        udWeeks.Value = 1
        ckMonday.Checked = False
        ckTuesday.Checked = False
        ckWednesday.Checked = False
        ckThursday.Checked = False
        ckFriday.Checked = False
        ckSaturday.Checked = False
        ckSunday.Checked = False

        ckCompress.Checked = False
        optCompressSingleZipFile.Checked = True
        ckCompressNameZipFile.Checked = False
        cboZipName1.Text = "[Instance]"
        cboZipName2.Text = "_"
        cboZipName3.Text = "[DatabaseName]"
        cboZipName4.Text = "_"
        cboZipName5.Text = "[DateAndTime]"
        cboZipName6.Text = ".zip"
        ckCompressAppend.Checked = False
        ckCompressEncryptZipFile.Checked = False
        txtCompressPassword.Text = ""
        txtCompressPassword2.Text = ""
        ckCompressRemoveOriginalFiles.Checked = False

        txtRemoteDir.Text = ""

        ckCopyBackupToAlternateFolder.Checked = False
        txtCopyFolderName.Text = ""

        ckFTP.Checked = False
        cboFTPType.SelectedIndex = -1
        cboKeyAlgorithm.SelectedIndex = -1
        txtFTPAddress.Text = ""
        txtFTPPort.Text = ""
        txtFTPUser.Text = ""
        txtFTPPassword.Text = ""
        txtFTPUploadPath.Text = ""
        lstFTPTest.Items.Clear()

        ckNotify.Checked = False
        txtNotifyOutboundServer.Text = ""
        ' Port 25 is the standard SMTP port, used as the default for notifications.
        txtNotifyOutboundPort.Text = "25"
        txtNotifyUserName.Text = ""
        txtNotifyPassword.Text = ""
        txtNotifySender.Text = ""
        txtNotifyEmailSubject.Text = ""
        txtNotifyEmailTo.Text = ""
        txtNotifyEmailsOnError.Text = ""

        ckMaintainRemoveFiles.Checked = False
        optRemoveNumberofCopies.Checked = True
        ' Retention defaults to 7 copies or 30 days; FillFields keeps these whenever a stored
        ' count is null or out of range.
        udRemoveCopies.Value = 7
        udRemoveDays.Value = 30


        ckMaintainRemoveAlternateFiles.Checked = False
        optRemoveAltNumberofCopies.Checked = True
        udRemoveAltCopies.Value = 7
        udRemoveAltDays.Value = 30

        ' Selects the first drive so the tree always has a selection when the record has no
        ' folder.
        If tvwFiles.Nodes.Count > 0 Then
            tvwFiles.SelectedNode = tvwFiles.Nodes(0)
        End If

    End Sub

    ''' <summary>
    ''' Shows the tblData row at iCurrentRow in the controls. Every value is read inside one Try, so
    ''' the first bad value stops the fill. Fields after it keep their cleared defaults, and the
    ''' schedule and save-button steps at the end are skipped.
    ''' </summary>
    Private Sub FillFields()
        Dim iDB As Integer
        Dim i As Integer
        Dim strBackupDB() As String

        ClearFields()

        Try
            lblID.Text = tblData.Rows(CInt(iCurrentRow)).Item("UID").ToString
            txtDescription.Text = tblData.Rows(CInt(iCurrentRow)).Item("Description").ToString
            ' BackupType 2 means selected databases and 1 means all; any other value falls back to
            ' the default option.
            Select Case tblData.Rows(CInt(iCurrentRow)).Item("BackupType")
                Case 2
                    optBackupSelected.Checked = True
                Case 1
                    optBackupAll.Checked = True
                Case Else
                    optBackupTrxOnly.Checked = True
            End Select

            'get selected databases
            If lstDatabases.Items.Count > 0 Then
                ' The stored list separates names with ChrW(30). For example, "Sales" + ChrW(30) +
                ' "HR" gives two names; empty pieces are skipped, and names no longer on the
                ' server are ignored.
                strBackupDB = tblData.Rows(CInt(iCurrentRow)).Item("Databases").ToString.Split(ChrW(30))
                For iDB = 0 To UBound(strBackupDB)
                    If strBackupDB(iDB) = "" Then Continue For
                    For i = 0 To lstDatabases.Items.Count - 1
                        ' Checks the first item that matches ignoring case, then stops searching
                        ' for that name.
                        If lstDatabases.Items(i).ToString.ToUpper = strBackupDB(iDB).ToUpper Then
                            lstDatabases.SetItemChecked(i, True)
                            Exit For
                        End If
                    Next
                Next
            End If

            txtFullPath.Text = tblData.Rows(CInt(iCurrentRow)).Item("BackupFolder").ToString
            SelectServerPath(txtFullPath.Text)
            ' CBool on a string accepts "True", "False" or a number. A null column gives an empty
            ' string, which throws and ends the fill through the Catch.
            ckBackuptoMultipleFiles.Checked = CBool(tblData.Rows(CInt(iCurrentRow)).Item("MultipleBackupFiles").ToString)
            cboFileName1.Text = tblData.Rows(CInt(iCurrentRow)).Item("BackupFile1").ToString
            cboFileName2.Text = tblData.Rows(CInt(iCurrentRow)).Item("BackupFile2").ToString
            cboFileName3.Text = tblData.Rows(CInt(iCurrentRow)).Item("BackupFile3").ToString
            cboFileName4.Text = tblData.Rows(CInt(iCurrentRow)).Item("BackupFile4").ToString
            cboFileName5.Text = tblData.Rows(CInt(iCurrentRow)).Item("BackupFile5").ToString
            cboFileName6.Text = tblData.Rows(CInt(iCurrentRow)).Item("BackupFile6").ToString
            ckAppend.Checked = CBool(tblData.Rows(CInt(iCurrentRow)).Item("Append").ToString)

            ckSchedule.Checked = CBool(tblData.Rows(CInt(iCurrentRow)).Item("Schedule"))
            txtTaskCPUName.Text = tblData.Rows(CInt(iCurrentRow)).Item("TaskCPU").ToString
            optRunIfLoggedIn.Checked = CBool(tblData.Rows(CInt(iCurrentRow)).Item("Login").ToString)
            txtSTUserName.Text = tblData.Rows(CInt(iCurrentRow)).Item("UserName").ToString
            txtSTPassword.Text = tblData.Rows(CInt(iCurrentRow)).Item("Password").ToString
            txtTaskStartDate.Text = tblData.Rows(CInt(iCurrentRow)).Item("TaskStart").ToString
            ' tmStart is not reset by ClearFields, so it keeps the previous job's time until this
            ' line assigns it.
            tmStart.Text = tblData.Rows(CInt(iCurrentRow)).Item("TaskStartTime").ToString
            txtTaskEndsOn.Text = tblData.Rows(CInt(iCurrentRow)).Item("TaskEnd").ToString

            ' Occurance codes: 4 when the computer starts, 3 monthly, 2 weekly, 1 daily, and
            ' anything else once.
            Select Case tblData.Rows(CInt(iCurrentRow)).Item("Occurance")
                Case 4
                    optOccursComputerStarts.Checked = True
                Case 3
                    optOccursMonthly.Checked = True
                Case 2
                    optOccursWeekly.Checked = True
                Case 1
                    optOccursDaily.Checked = True
                Case Else
                    optOccursOnce.Checked = True
            End Select

            'set daily choice
            If tblData.Rows(CInt(iCurrentRow)).Item("DailyOpt") = 1 Then
                optWeekdays.Checked = True
            Else
                optDailyEvery.Checked = True
            End If
            udDaily.Value = CDec(tblData.Rows(CInt(iCurrentRow)).Item("DailyDays"))
            udWeeks.Value = CDec(tblData.Rows(CInt(iCurrentRow)).Item("WeeklyWeeks"))
            ' Weekdays are stored as letters: U Sunday, M Monday, T Tuesday, W Wednesday, H
            ' Thursday, F Friday, S Saturday. For example, "MWF" checks Monday, Wednesday and
            ' Friday. Contains is case-sensitive, so lowercase letters check nothing.
            If tblData.Rows(CInt(iCurrentRow)).Item("WeeklyWeekdays").ToString.Contains("U") Then ckSunday.Checked = True
            If tblData.Rows(CInt(iCurrentRow)).Item("WeeklyWeekdays").ToString.Contains("M") Then ckMonday.Checked = True
            If tblData.Rows(CInt(iCurrentRow)).Item("WeeklyWeekdays").ToString.Contains("T") Then ckTuesday.Checked = True
            If tblData.Rows(CInt(iCurrentRow)).Item("WeeklyWeekdays").ToString.Contains("W") Then ckWednesday.Checked = True
            If tblData.Rows(CInt(iCurrentRow)).Item("WeeklyWeekdays").ToString.Contains("H") Then ckThursday.Checked = True
            If tblData.Rows(CInt(iCurrentRow)).Item("WeeklyWeekdays").ToString.Contains("F") Then ckFriday.Checked = True
            If tblData.Rows(CInt(iCurrentRow)).Item("WeeklyWeekdays").ToString.Contains("S") Then ckSaturday.Checked = True

            'monthly options
            If tblData.Rows(CInt(iCurrentRow)).Item("MonthlyOpt") = 1 Then
                optMonthOnDayOfWeek.Checked = True
            Else
                optMonthOnDayOfMonth.Checked = True
            End If
            txtMonthlyMonths.Text = tblData.Rows(CInt(iCurrentRow)).Item("MonthlyMonths").ToString
            txtMonthlyDays.Text = tblData.Rows(CInt(iCurrentRow)).Item("MonthlyDays").ToString
            txtMonthlyWeeks.Text = tblData.Rows(CInt(iCurrentRow)).Item("MonthlyWeekNumbers").ToString
            txtMonthlyWeekdays.Text = tblData.Rows(CInt(iCurrentRow)).Item("MonthlyWeekDays").ToString

            ckCompress.Checked = CBool(tblData.Rows(CInt(iCurrentRow)).Item("Compress").ToString)
            ' CompressMulti 1 makes one zip per file; any other value makes a single zip.
            If tblData.Rows(CInt(iCurrentRow)).Item("CompressMulti") = 1 Then
                optCompressMultipleZipFile.Checked = True
            Else
                optCompressSingleZipFile.Checked = True
            End If

            ckCompressNameZipFile.Checked = CBool(tblData.Rows(CInt(iCurrentRow)).Item("RenameZip"))
            cboZipName1.Text = tblData.Rows(CInt(iCurrentRow)).Item("ZipName1").ToString
            cboZipName2.Text = tblData.Rows(CInt(iCurrentRow)).Item("ZipName2").ToString
            cboZipName3.Text = tblData.Rows(CInt(iCurrentRow)).Item("ZipName3").ToString
            cboZipName4.Text = tblData.Rows(CInt(iCurrentRow)).Item("ZipName4").ToString
            cboZipName5.Text = tblData.Rows(CInt(iCurrentRow)).Item("ZipName5").ToString
            cboZipName6.Text = tblData.Rows(CInt(iCurrentRow)).Item("ZipName6").ToString
            ckCompressAppend.Checked = CBool(tblData.Rows(CInt(iCurrentRow)).Item("ZipAppend"))
            ckCompressEncryptZipFile.Checked = CBool(tblData.Rows(CInt(iCurrentRow)).Item("ZipEncrypt"))
            txtCompressPassword.Text = tblData.Rows(CInt(iCurrentRow)).Item("ZipPassword").ToString
            ' The same stored password fills both the entry and the confirmation boxes, so they
            ' match on load.
            txtCompressPassword2.Text = tblData.Rows(CInt(iCurrentRow)).Item("ZipPassword").ToString
            ckCompressRemoveOriginalFiles.Checked = CBool(tblData.Rows(CInt(iCurrentRow)).Item("ZipRemove"))

            txtRemoteDir.Text = tblData.Rows(CInt(iCurrentRow)).Item("RemoteFolder").ToString

            ckCopyBackupToAlternateFolder.Checked = CBool(tblData.Rows(CInt(iCurrentRow)).Item("CopyToAlternate"))
            txtCopyFolderName.Text = tblData.Rows(CInt(iCurrentRow)).Item("CopyLocalFolder").ToString

            ckFTP.Checked = CBool(tblData.Rows(CInt(iCurrentRow)).Item("FTP"))
            ' The stored number is used directly as a list index. A value outside the list raises
            ' an error, which ends the fill.
            cboFTPType.SelectedIndex = CInt(tblData.Rows(CInt(iCurrentRow)).Item("FTPType"))
            cboKeyAlgorithm.SelectedIndex = CInt(tblData.Rows(CInt(iCurrentRow)).Item("FTPAlgorythm").ToString)
            txtFTPAddress.Text = tblData.Rows(CInt(iCurrentRow)).Item("FTPAddress").ToString
            txtFTPPort.Text = tblData.Rows(CInt(iCurrentRow)).Item("FTPPort").ToString
            txtFTPUser.Text = tblData.Rows(CInt(iCurrentRow)).Item("FTPUser").ToString
            txtFTPPassword.Text = tblData.Rows(CInt(iCurrentRow)).Item("FTPPassword").ToString
            txtFTPUploadPath.Text = tblData.Rows(CInt(iCurrentRow)).Item("FTPUploadPath").ToString

            ckNotify.Checked = CBool(tblData.Rows(CInt(iCurrentRow)).Item("Notify"))
            txtNotifyOutboundServer.Text = tblData.Rows(CInt(iCurrentRow)).Item("NotifyOutboundServer").ToString
            txtNotifyOutboundPort.Text = tblData.Rows(CInt(iCurrentRow)).Item("NotifyPort").ToString
            txtNotifyUserName.Text = tblData.Rows(CInt(iCurrentRow)).Item("NotifyOutboundUser").ToString
            txtNotifyPassword.Text = tblData.Rows(CInt(iCurrentRow)).Item("NotifyOutboundPassword").ToString
            txtNotifySender.Text = tblData.Rows(CInt(iCurrentRow)).Item("NotifySender").ToString
            txtNotifyEmailSubject.Text = tblData.Rows(CInt(iCurrentRow)).Item("NotifySubject").ToString
            txtNotifyEmailTo.Text = tblData.Rows(CInt(iCurrentRow)).Item("NotifyEmails").ToString
            txtNotifyEmailsOnError.Text = tblData.Rows(CInt(iCurrentRow)).Item("NotifyEmailsOnError").ToString

            ckMaintainRemoveFiles.Checked = CBool(tblData.Rows(CInt(iCurrentRow)).Item("RemoveBackup").ToString)
            ' RemoveBackupOpt 1 removes by age in days; any other value keeps a number of copies.
            If tblData.Rows(CInt(iCurrentRow)).Item("RemoveBackupOpt") = 1 Then optRemoveNumberofDaysOld.Checked = True Else optRemoveNumberofCopies.Checked = True
            ' A null count, or one outside the control's Minimum to Maximum range, leaves the
            ' default in place. Assigning such a value to a NumericUpDown would throw.
            If Not IsDBNull(tblData.Rows(CInt(iCurrentRow)).Item("RemoveBackupCopyCount")) Then
                If CBool(tblData.Rows(CInt(iCurrentRow)).Item("RemoveBackupCopyCount") >= udRemoveCopies.Minimum And tblData.Rows(CInt(iCurrentRow)).Item("RemoveBackupCopyCount") <= udRemoveCopies.Maximum) Then
                    udRemoveCopies.Value = CDec(tblData.Rows(CInt(iCurrentRow)).Item("RemoveBackupCopyCount"))
                End If
            End If
            If Not IsDBNull(tblData.Rows(CInt(iCurrentRow)).Item("RemoveBackupDayCount")) Then
                If CBool(tblData.Rows(CInt(iCurrentRow)).Item("RemoveBackupDayCount") >= udRemoveDays.Minimum And tblData.Rows(CInt(iCurrentRow)).Item("RemoveBackupDayCount") <= udRemoveDays.Maximum) Then
                    udRemoveDays.Value = CDec(tblData.Rows(CInt(iCurrentRow)).Item("RemoveBackupDayCount"))
                End If
            End If

            ' The alternate folder's retention follows the same rules as the main backup retention
            ' above.
            ckMaintainRemoveAlternateFiles.Checked = CBool(tblData.Rows(CInt(iCurrentRow)).Item("RemoveAlternate"))
            If tblData.Rows(CInt(iCurrentRow)).Item("RemoveAlternateOpt") = 1 Then optRemoveAltNumberofDaysOld.Checked = True Else optRemoveAltNumberofCopies.Checked = True
            If Not IsDBNull(tblData.Rows(CInt(iCurrentRow)).Item("RemoveAlternateCopyCount")) Then
                If CBool(tblData.Rows(CInt(iCurrentRow)).Item("RemoveAlternateCopyCount") >= udRemoveAltCopies.Minimum And tblData.Rows(CInt(iCurrentRow)).Item("RemoveAlternateCopyCount") <= udRemoveAltCopies.Maximum) Then
                    udRemoveAltCopies.Value = CDec(tblData.Rows(CInt(iCurrentRow)).Item("RemoveAlternateCopyCount"))
                End If
            End If
            If Not IsDBNull(tblData.Rows(CInt(iCurrentRow)).Item("RemoveAlternateDayCount")) Then
                If CBool(tblData.Rows(CInt(iCurrentRow)).Item("RemoveAlternateDayCount") >= udRemoveAltDays.Minimum And tblData.Rows(CInt(iCurrentRow)).Item("RemoveAlternateDayCount") <= udRemoveAltDays.Maximum) Then
                    udRemoveAltDays.Value = CDec(tblData.Rows(CInt(iCurrentRow)).Item("RemoveAlternateDayCount"))
                End If
            End If

        Catch ex As Exception
            ' Reports the error and exits. The rows already filled remain, and cmdSave and
            ' ckSchedule are left as they were.
            MsgBox(ex.Message)
            Exit Sub
        End Try

        'turn off schedule if cpu does not match this computer
        ckSchedule.Enabled = True
        ' The stored computer name is compared with this machine's name in uppercase, so it must
        ' be stored in uppercase to match. An empty name leaves scheduling enabled.
        If txtTaskCPUName.Text <> "" Then
            If txtTaskCPUName.Text <> My.Computer.Name.ToUpper Then
                ckSchedule.Enabled = False
            End If
        End If
        ' The controls now match the stored schedule, so no scheduled-task change is pending.
        blnScheduledTaskChanged = False

        ' Disabling save last marks the freshly loaded record as unchanged, which cmdPrev_Click
        ' reads as having no edits to save.
        cmdSave.Enabled = False

    End Sub

#End Region

End Class
