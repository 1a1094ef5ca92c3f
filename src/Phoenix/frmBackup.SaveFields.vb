' Saves a backup job from the form's controls into a DataTable row and pushes it to SQL Server
' through a data adapter. It also lets the user browse server-side folders in a tree that is
' filled lazily with xp_dirtree. SaveFields first checks every tab with VerifyTabContents and
' removes any existing scheduled task when the schedule changed. It then writes either a new row
' or the row at iCurrentRow, and re-creates the task when scheduling is on. The folder tree grows
' one level at a time: selecting a node, or walking a path in SelectServerPath, queries its
' subfolders only when it has no children yet, and the chosen path lands in txtFullPath. Tab
' changes are checked the same way as a save, keeping the user on a tab that fails.
Imports System.Data.SqlClient

Partial Public Class frmBackup
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Written from tvwFiles.ImageIndex just before each tree selection changes.
    ''' </summary>
    Private iImageIndex As Integer
    ''' <summary>
    ''' Backup jobs, one row per job; filled and saved through DA, and indexed by iCurrentRow when
    ''' an existing job is edited.
    ''' </summary>
    Private tblData As DataTable
    ''' <summary>
    ''' Index into tblData.Rows of the job the form is editing; the update branch of SaveFields
    ''' writes into this row, and after an insert it is moved to the last row.
    ''' </summary>
    Private iCurrentRow As Int64
    ''' <summary>
    ''' Adapter used both to write tblData back with Update and to reload it with Fill after a new
    ''' job is inserted.
    ''' </summary>
    Private DA As SqlDataAdapter
    ''' <summary>
    ''' Column name of the job description, used by both the insert and the update branch so the two
    ''' write the same column.
    ''' </summary>
    Private Const conDescField As String = "DESCRIPTION"

    ''' <summary>
    ''' Copies every setting on the form into tblData and saves it. Nothing is written unless all
    ''' tabs pass VerifyTabContents; the loop stops at the first tab that fails and leaves cmdSave
    ''' enabled so the user can correct it and retry. An empty lblID means a job not yet in the
    ''' database, so a new row is built; otherwise the row at iCurrentRow is overwritten in place.
    ''' Both branches store the same columns with the same codes, so a change to one must be
    ''' repeated in the other.
    ''' </summary>
    Private Sub SaveFields()

        Dim i As Integer
        Dim j As Integer
        Dim sTemp As String = ""

        For j = 0 To tabsBackup.TabCount - 1
            ' Verify Contents for each Tab
            If VerifyTabContents(j) = False Then
                Exit Sub
            End If
        Next

        ' If the task is changed and we already have an scheduled task existing for this task
        ' Then we need to delete the existing task.

        If blnScheduledTaskChanged = True And lblID.Text <> "" Then
            ' Done before the row is saved so the old task is gone before AddScheduledTask, at the
            ' end, creates it again from the new settings; if ckSchedule is now unchecked the old
            ' task is removed and none replaces it.
            DeleteScheduledTask()
        End If

        ' Adding New Record
        If lblID.Text = "" Then
            ' NewRow only creates a row with the table's schema; it joins tblData at Rows.Add
            ' below, after every column is set.
            Dim nrowNew As DataRow = tblData.NewRow

            nrowNew(conDescField) = txtDescription.Text

            ' The radio choice becomes a code: 2 for selected databases, 1 for all databases, 0
            ' when neither is checked.
            If optBackupSelected.Checked = True Then
                nrowNew.Item("BackupType") = 2
            ElseIf optBackupAll.Checked = True Then
                nrowNew.Item("BackupType") = 1
            Else
                nrowNew.Item("BackupType") = 0
            End If

            ' Checked database names are joined with Chr(30), the ASCII record separator, a
            ' character that does not normally appear in a name. With master and msdb checked the
            ' loop builds "master" & Chr(30) & "msdb" & Chr(30).
            If lstDatabases.Items.Count > 0 Then
                For i = 0 To lstDatabases.Items.Count - 1
                    If lstDatabases.GetItemChecked(i) = True Then
                        sTemp = sTemp & lstDatabases.Items.Item(i).ToString & Chr(30)
                    End If
                Next
            End If

            ' Drops the trailing separator, so the example above becomes "master" & Chr(30) &
            ' "msdb". With nothing checked sTemp stays empty and an empty string is stored.
            If sTemp.Length > 1 Then sTemp = sTemp.Substring(0, sTemp.Length - 1)
            nrowNew.Item("Databases") = sTemp

            nrowNew.Item("BackupFolder") = txtFullPath.Text
            nrowNew.Item("MultipleBackupFiles") = ckBackuptoMultipleFiles.Checked
            nrowNew.Item("BackupFile1") = cboFileName1.Text
            nrowNew.Item("BackupFile2") = cboFileName2.Text
            nrowNew.Item("BackupFile3") = cboFileName3.Text
            nrowNew.Item("BackupFile4") = cboFileName4.Text
            nrowNew.Item("BackupFile5") = cboFileName5.Text
            nrowNew.Item("BackupFile6") = cboFileName6.Text
            nrowNew.Item("Append") = ckAppend.Checked
            nrowNew.Item("RemoteFolder") = txtRemoteDir.Text
            nrowNew.Item("Schedule") = ckSchedule.Checked
            nrowNew.Item("TaskCPU") = txtTaskCPUName.Text

            ' If the scheduled task should run if the user is logged in
            nrowNew.Item("Login") = optRunIfLoggedIn.Checked
            nrowNew.Item("UserName") = txtSTUserName.Text
            nrowNew.Item("Password") = txtSTPassword.Text

            ' A start date that IsDate rejects, including an empty box, is stored as database NULL
            ' rather than as text.
            If IsDate(txtTaskStartDate.Text) Then
                nrowNew.Item("TaskStart") = txtTaskStartDate.Text
            Else
                nrowNew.Item("TaskStart") = System.DBNull.Value
            End If
            ' In this branch the start time is stored as typed even when the box is empty.
            nrowNew.Item("TaskStartTime") = tmStart.Text

            If IsDate(txtTaskEndsOn.Text) Then
                nrowNew.Item("TaskEnd") = txtTaskEndsOn.Text
            Else
                nrowNew.Item("TaskEnd") = System.DBNull.Value
            End If

            ' Checked in this order, so the first checked option wins: 4 at computer start, 3
            ' monthly, 2 weekly, 1 daily, and 0 when none is checked.
            If optOccursComputerStarts.Checked = True Then
                nrowNew.Item("Occurance") = 4
            ElseIf optOccursMonthly.Checked = True Then
                nrowNew.Item("Occurance") = 3
            ElseIf optOccursWeekly.Checked = True Then
                nrowNew.Item("Occurance") = 2
            ElseIf optOccursDaily.Checked = True Then
                nrowNew.Item("Occurance") = 1
            Else
                nrowNew.Item("Occurance") = 0
            End If

            If optWeekdays.Checked = True Then
                nrowNew.Item("DailyOpt") = 1
            Else
                nrowNew.Item("DailyOpt") = 0
            End If

            nrowNew.Item("DailyDays") = udDaily.Value
            nrowNew.Item("WeeklyWeeks") = udWeeks.Value

            ' Reset because sTemp still holds the database list. Each checked day adds one letter
            ' in Sunday-to-Saturday order, with U for Sunday and H for Thursday so no two days
            ' share a letter; Monday and Friday give "MF", and no day checked gives an empty
            ' string.
            sTemp = ""
            If ckSunday.Checked = True Then sTemp = sTemp & "U"
            If ckMonday.Checked = True Then sTemp = sTemp & "M"
            If ckTuesday.Checked = True Then sTemp = sTemp & "T"
            If ckWednesday.Checked = True Then sTemp = sTemp & "W"
            If ckThursday.Checked = True Then sTemp = sTemp & "H"
            If ckFriday.Checked = True Then sTemp = sTemp & "F"
            If ckSaturday.Checked = True Then sTemp = sTemp & "S"
            nrowNew.Item("WeeklyWeekdays") = sTemp

            If optMonthOnDayOfWeek.Checked = True Then
                nrowNew.Item("MonthlyOpt") = 1
            Else
                nrowNew.Item("MonthlyOpt") = 0
            End If

            nrowNew.Item("MonthlyMonths") = txtMonthlyMonths.Text
            nrowNew.Item("MonthlyDays") = txtMonthlyDays.Text
            nrowNew.Item("MonthlyWeekNumbers") = txtMonthlyWeeks.Text
            nrowNew.Item("MonthlyWeekDays") = txtMonthlyWeekdays.Text
            nrowNew.Item("Compress") = ckCompress.Checked

            If optCompressMultipleZipFile.Checked = True Then
                nrowNew.Item("CompressMulti") = 1
            Else
                nrowNew.Item("CompressMulti") = 0
            End If

            nrowNew.Item("RenameZip") = ckCompressNameZipFile.Checked
            nrowNew.Item("ZipName1") = cboZipName1.Text
            nrowNew.Item("ZipName2") = cboZipName2.Text
            nrowNew.Item("ZipName3") = cboZipName3.Text
            nrowNew.Item("ZipName4") = cboZipName4.Text
            nrowNew.Item("ZipName5") = cboZipName5.Text
            nrowNew.Item("ZipName6") = cboZipName6.Text
            nrowNew.Item("ZipAppend") = ckCompressAppend.Checked
            nrowNew.Item("ZipEncrypt") = ckCompressEncryptZipFile.Checked

            ' If the user wishes to encrypt and we lose a single character, they cannot retreive the original file.
            ' If it is a valuable backup how would they recreate the file?
            nrowNew.Item("ZipPassword") = txtCompressPassword.Text
            nrowNew.Item("ZipPassword") = txtCompressPassword2.Text

            nrowNew.Item("ZipRemove") = ckCompressRemoveOriginalFiles.Checked
            nrowNew.Item("CopyToAlternate") = ckCopyBackupToAlternateFolder.Checked
            nrowNew.Item("CopyLocalFolder") = txtCopyFolderName.Text
            nrowNew.Item("FTP") = ckFTP.Checked
            ' The selected index is stored, so these columns depend on the order of items in
            ' cboFTPType and cboKeyAlgorithm; -1 is stored when nothing is selected.
            nrowNew.Item("FTPType") = cboFTPType.SelectedIndex
            nrowNew.Item("FTPAlgorythm") = cboKeyAlgorithm.SelectedIndex
            nrowNew.Item("FTPAddress") = txtFTPAddress.Text
            ' A non-numeric or empty port falls back to 22, the standard SSH port; a numeric entry
            ' is stored as its text.
            If IsNumeric(txtFTPPort.Text) Then
                nrowNew.Item("FTPPort") = txtFTPPort.Text
            Else
                nrowNew.Item("FTPPort") = 22
            End If
            nrowNew.Item("FTPUser") = txtFTPUser.Text
            nrowNew.Item("FTPPassword") = txtFTPPassword.Text
            nrowNew.Item("FTPUploadPath") = txtFTPUploadPath.Text

            nrowNew.Item("Notify") = ckNotify.Checked
            nrowNew.Item("NotifyOutboundServer") = txtNotifyOutboundServer.Text
            ' Same fallback for the mail port, using 25, the standard SMTP port.
            If IsNumeric(txtNotifyOutboundPort.Text) Then
                nrowNew.Item("NotifyPort") = txtNotifyOutboundPort.Text
            Else
                nrowNew.Item("NotifyPort") = 25
            End If
            nrowNew.Item("NotifyOutboundUser") = txtNotifyUserName.Text
            nrowNew.Item("NotifyOutboundPassword") = txtNotifyPassword.Text
            nrowNew.Item("NotifySender") = txtNotifySender.Text
            nrowNew.Item("NotifySubject") = txtNotifyEmailSubject.Text
            nrowNew.Item("NotifyEmails") = txtNotifyEmailTo.Text
            nrowNew.Item("NotifyEmailsOnError") = txtNotifyEmailsOnError.Text
            nrowNew.Item("RemoveBackup") = ckMaintainRemoveFiles.Checked

            ' Stores 1 when the days-old option is checked and 0 otherwise; the copy count and the
            ' day count are both saved whichever option is chosen.
            If optRemoveNumberofDaysOld.Checked = True Then
                nrowNew.Item("RemoveBackupOpt") = 1
            Else
                nrowNew.Item("RemoveBackupOpt") = 0
            End If

            nrowNew.Item("RemoveBackupCopyCount") = udRemoveCopies.Value
            nrowNew.Item("RemoveBackupDayCount") = udRemoveDays.Value
            nrowNew.Item("RemoveAlternate") = ckMaintainRemoveAlternateFiles.Checked

            If optRemoveAltNumberofDaysOld.Checked = True Then
                nrowNew.Item("RemoveAlternateOpt") = 1
            Else
                nrowNew.Item("RemoveAlternateOpt") = 0
            End If

            nrowNew.Item("RemoveAlternateCopyCount") = udRemoveAltCopies.Value
            nrowNew.Item("RemoveAlternateDayCount") = udRemoveAltDays.Value

            ' Update sends the pending insert to the server. The table is then cleared and
            ' refilled so the new row carries the values the server assigned before the form shows
            ' it.
            tblData.Rows.Add(nrowNew)
            DA.Update(tblData)
            ' Read back, so the new job shows the UID the server gave it.
            tblData.Clear()
            DA.Fill(tblData)

            ' When iCurrentRow is within the reloaded rows, the form moves to the last row, taken
            ' as the job just added, and FillFields redisplays it.
            If iCurrentRow > tblData.Rows.Count - 1 Then
            Else
                ' Select the last added record
                iCurrentRow = tblData.Rows.Count - 1
                FillFields()
            End If

        Else
            ' Updating existing record
            tblData.Rows(iCurrentRow).Item(conDescField) = txtDescription.Text

            If optBackupSelected.Checked = True Then
                tblData.Rows(iCurrentRow).Item("BackupType") = 2
            ElseIf optBackupAll.Checked = True Then
                tblData.Rows(iCurrentRow).Item("BackupType") = 1
            Else
                tblData.Rows(iCurrentRow).Item("BackupType") = 0
            End If

            ' sTemp is still empty at this point, so the database list is built exactly as in the
            ' insert branch.
            If lstDatabases.Items.Count > 0 Then
                For i = 0 To lstDatabases.Items.Count - 1
                    If lstDatabases.GetItemChecked(i) = True Then
                        sTemp = sTemp & lstDatabases.Items.Item(i).ToString & Chr(30)
                    End If
                Next
            End If

            If sTemp.Length > 1 Then sTemp = sTemp.Substring(0, sTemp.Length - 1)
            tblData.Rows(iCurrentRow).Item("Databases") = sTemp

            tblData.Rows(iCurrentRow).Item("BackupFolder") = txtFullPath.Text
            tblData.Rows(iCurrentRow).Item("MultipleBackupFiles") = ckBackuptoMultipleFiles.Checked
            tblData.Rows(iCurrentRow).Item("BackupFile1") = cboFileName1.Text
            tblData.Rows(iCurrentRow).Item("BackupFile2") = cboFileName2.Text
            tblData.Rows(iCurrentRow).Item("BackupFile3") = cboFileName3.Text
            tblData.Rows(iCurrentRow).Item("BackupFile4") = cboFileName4.Text
            tblData.Rows(iCurrentRow).Item("BackupFile5") = cboFileName5.Text
            tblData.Rows(iCurrentRow).Item("BackupFile6") = cboFileName6.Text
            tblData.Rows(iCurrentRow).Item("Append") = ckAppend.Checked
            tblData.Rows(iCurrentRow).Item("RemoteFolder") = txtRemoteDir.Text
            tblData.Rows(iCurrentRow).Item("TaskCPU") = txtTaskCPUName.Text
            tblData.Rows(iCurrentRow).Item("Schedule") = ckSchedule.Checked

            tblData.Rows(iCurrentRow).Item("Login") = optRunIfLoggedIn.Checked
            tblData.Rows(iCurrentRow).Item("UserName") = txtSTUserName.Text
            tblData.Rows(iCurrentRow).Item("Password") = txtSTPassword.Text

            If IsDate(txtTaskStartDate.Text) Then
                tblData.Rows(iCurrentRow).Item("TaskStart") = txtTaskStartDate.Text
            Else
                tblData.Rows(iCurrentRow).Item("TaskStart") = System.DBNull.Value
            End If

            ' Here an empty time box is saved as NULL.
            If tmStart.Text <> "" Then
                tblData.Rows(iCurrentRow).Item("TaskStartTime") = tmStart.Text
            Else
                tblData.Rows(iCurrentRow).Item("TaskStartTime") = System.DBNull.Value
            End If

            If IsDate(txtTaskEndsOn.Text) Then
                tblData.Rows(iCurrentRow).Item("TaskEnd") = txtTaskEndsOn.Text
            Else
                tblData.Rows(iCurrentRow).Item("TaskEnd") = System.DBNull.Value
            End If

            If optOccursComputerStarts.Checked = True Then
                tblData.Rows(iCurrentRow).Item("Occurance") = 4
            ElseIf optOccursMonthly.Checked = True Then
                tblData.Rows(iCurrentRow).Item("Occurance") = 3
            ElseIf optOccursWeekly.Checked = True Then
                tblData.Rows(iCurrentRow).Item("Occurance") = 2
            ElseIf optOccursDaily.Checked = True Then
                tblData.Rows(iCurrentRow).Item("Occurance") = 1
            Else
                tblData.Rows(iCurrentRow).Item("Occurance") = 0
            End If

            If optWeekdays.Checked = True Then
                tblData.Rows(iCurrentRow).Item("DailyOpt") = 1
            Else
                tblData.Rows(iCurrentRow).Item("DailyOpt") = 0
            End If

            tblData.Rows(iCurrentRow).Item("DailyDays") = udDaily.Value
            tblData.Rows(iCurrentRow).Item("WeeklyWeeks") = udWeeks.Value

            sTemp = ""
            If ckSunday.Checked = True Then sTemp = sTemp & "U"
            If ckMonday.Checked = True Then sTemp = sTemp & "M"
            If ckTuesday.Checked = True Then sTemp = sTemp & "T"
            If ckWednesday.Checked = True Then sTemp = sTemp & "W"
            If ckThursday.Checked = True Then sTemp = sTemp & "H"
            If ckFriday.Checked = True Then sTemp = sTemp & "F"
            If ckSaturday.Checked = True Then sTemp = sTemp & "S"
            tblData.Rows(iCurrentRow).Item("WeeklyWeekdays") = sTemp

            If optMonthOnDayOfWeek.Checked = True Then
                tblData.Rows(iCurrentRow).Item("MonthlyOpt") = 1
            Else
                tblData.Rows(iCurrentRow).Item("MonthlyOpt") = 0
            End If

            tblData.Rows(iCurrentRow).Item("MonthlyMonths") = txtMonthlyMonths.Text
            tblData.Rows(iCurrentRow).Item("MonthlyDays") = txtMonthlyDays.Text
            tblData.Rows(iCurrentRow).Item("MonthlyWeekNumbers") = txtMonthlyWeeks.Text
            tblData.Rows(iCurrentRow).Item("MonthlyWeekDays") = txtMonthlyWeekdays.Text
            tblData.Rows(iCurrentRow).Item("Compress") = ckCompress.Checked
            If optCompressMultipleZipFile.Checked = True Then
                tblData.Rows(iCurrentRow).Item("CompressMulti") = 1
            Else
                tblData.Rows(iCurrentRow).Item("CompressMulti") = 0
            End If

            tblData.Rows(iCurrentRow).Item("RenameZip") = ckCompressNameZipFile.Checked
            tblData.Rows(iCurrentRow).Item("ZipName1") = cboZipName1.Text
            tblData.Rows(iCurrentRow).Item("ZipName2") = cboZipName2.Text
            tblData.Rows(iCurrentRow).Item("ZipName3") = cboZipName3.Text
            tblData.Rows(iCurrentRow).Item("ZipName4") = cboZipName4.Text
            tblData.Rows(iCurrentRow).Item("ZipName5") = cboZipName5.Text
            tblData.Rows(iCurrentRow).Item("ZipName6") = cboZipName6.Text
            tblData.Rows(iCurrentRow).Item("ZipAppend") = ckCompressAppend.Checked
            tblData.Rows(iCurrentRow).Item("ZipEncrypt") = ckCompressEncryptZipFile.Checked

            ' If the user wishes to encrypt and we lose a single character, they cannot retreive the original file.
            ' If it is a valuable backup how would they recreate the file?
            tblData.Rows(iCurrentRow).Item("ZipPassword") = txtCompressPassword.Text
            tblData.Rows(iCurrentRow).Item("ZipPassword") = txtCompressPassword2.Text

            tblData.Rows(iCurrentRow).Item("ZipRemove") = ckCompressRemoveOriginalFiles.Checked
            tblData.Rows(iCurrentRow).Item("CopyToAlternate") = ckCopyBackupToAlternateFolder.Checked
            tblData.Rows(iCurrentRow).Item("CopyLocalFolder") = txtCopyFolderName.Text
            tblData.Rows(iCurrentRow).Item("FTP") = ckFTP.Checked
            tblData.Rows(iCurrentRow).Item("FTPType") = cboFTPType.SelectedIndex
            tblData.Rows(iCurrentRow).Item("FTPAlgorythm") = cboKeyAlgorithm.SelectedIndex
            tblData.Rows(iCurrentRow).Item("FTPAddress") = txtFTPAddress.Text
            ' In this branch the port text is stored as typed, with no numeric fallback.
            tblData.Rows(iCurrentRow).Item("FTPPort") = txtFTPPort.Text
            tblData.Rows(iCurrentRow).Item("FTPUser") = txtFTPUser.Text
            tblData.Rows(iCurrentRow).Item("FTPPassword") = txtFTPPassword.Text
            tblData.Rows(iCurrentRow).Item("FTPUploadPath") = txtFTPUploadPath.Text
            tblData.Rows(iCurrentRow).Item("Notify") = ckNotify.Checked
            tblData.Rows(iCurrentRow).Item("NotifyOutboundServer") = txtNotifyOutboundServer.Text
            tblData.Rows(iCurrentRow).Item("NotifyPort") = txtNotifyOutboundPort.Text
            tblData.Rows(iCurrentRow).Item("NotifyOutboundUser") = txtNotifyUserName.Text
            tblData.Rows(iCurrentRow).Item("NotifyOutboundPassword") = txtNotifyPassword.Text
            tblData.Rows(iCurrentRow).Item("NotifySender") = txtNotifySender.Text
            tblData.Rows(iCurrentRow).Item("NotifySubject") = txtNotifyEmailSubject.Text
            tblData.Rows(iCurrentRow).Item("NotifyEmails") = txtNotifyEmailTo.Text
            tblData.Rows(iCurrentRow).Item("NotifyEmailsOnError") = txtNotifyEmailsOnError.Text
            tblData.Rows(iCurrentRow).Item("RemoveBackup") = ckMaintainRemoveFiles.Checked

            If optRemoveNumberofDaysOld.Checked = True Then
                tblData.Rows(iCurrentRow).Item("RemoveBackupOpt") = 1
            Else
                tblData.Rows(iCurrentRow).Item("RemoveBackupOpt") = 0
            End If

            tblData.Rows(iCurrentRow).Item("RemoveBackupCopyCount") = udRemoveCopies.Value
            tblData.Rows(iCurrentRow).Item("RemoveBackupDayCount") = udRemoveDays.Value
            tblData.Rows(iCurrentRow).Item("RemoveAlternate") = ckMaintainRemoveAlternateFiles.Checked

            If optRemoveAltNumberofDaysOld.Checked = True Then
                tblData.Rows(iCurrentRow).Item("RemoveAlternateOpt") = 1
            Else
                tblData.Rows(iCurrentRow).Item("RemoveAlternateOpt") = 0
            End If

            tblData.Rows(iCurrentRow).Item("RemoveAlternateCopyCount") = udRemoveAltCopies.Value
            tblData.Rows(iCurrentRow).Item("RemoveAlternateDayCount") = udRemoveAltDays.Value

            ' No reload follows because the edited row already exists in tblData with its key.
            DA.Update(tblData)
        End If

        ' Runs after both branches, so the task is created from the settings just saved; the
        ' changed flag and cmdSave are reset only once a save has gone through.
        If ckSchedule.Checked Then AddScheduledTask()
        blnScheduledTaskChanged = False
        cmdSave.Enabled = False

    End Sub

    ''' <summary>
    ''' Fills a folder node the first time it is selected and copies its path into txtFullPath. A
    ''' node with no children is queried through xp_dirtree with depth 1 and file flag 0, which
    ''' lists only the immediate subfolders as the SQL Server service sees them, not as this
    ''' computer does. A folder that really has no subfolders is queried again on every selection
    ''' and stays empty.
    ''' </summary>
    Private Sub tvwFiles_AfterSelect(sender As Object, e As TreeViewEventArgs) Handles tvwFiles.AfterSelect

        If e.Node.Nodes.Count = 0 Then

            Using cm As New SqlCommand("xp_dirtree @Folder, 1, 0", cnLocal)
                ' FullPath joins node texts with a backslash; replacing doubled backslashes with
                ' one means a root such as C:\ with child Data gives C:\Data rather than C:\\Data.
                cm.Parameters.AddWithValue("@Folder", e.Node.FullPath.Replace("\\", "\"))

                Try
                    Using rsFiles As SqlDataReader = cm.ExecuteReader
                        While rsFiles.Read
                            ' Each subfolder name is used as both key and text, with image 0.
                            e.Node.Nodes.Add(rsFiles.Item(0).ToString, rsFiles.Item(0).ToString, 0)
                        End While
                    End Using
                Catch ex As Exception
                    ' On a query error the message is shown and the method returns before the path
                    ' is copied to txtFullPath.
                    MsgBox(ex.Message)
                    Exit Sub
                End Try
            End Using

        End If

        ' Root nodes show image 2 when selected, and all deeper nodes show image 1.
        If e.Node.Level = 0 Then
            e.Node.SelectedImageIndex = 2
        Else
            e.Node.SelectedImageIndex = 1
        End If

        txtFullPath.Text = e.Node.FullPath.Replace("\\", "\")

    End Sub

    Private Sub tvwFiles_BeforeSelect(sender As Object, e As TreeViewCancelEventArgs) Handles tvwFiles.BeforeSelect

        iImageIndex = tvwFiles.ImageIndex

    End Sub

    ''' <summary>
    ''' Walks the tree from the roots toward sServerPath and selects the node for it, loading each
    ''' level on demand. Comparisons are upper-case, so paths that differ only in case match. At
    ''' each level the first node whose path equals the target is selected; otherwise the first node
    ''' whose path, passed through EndingSlash, begins the target is entered through GoTo Redo,
    ''' which restarts the loop over that node's children.
    ''' </summary>
    Private Sub SelectServerPath(sServerPath As String)

        Dim cnCurrentNodes As TreeNodeCollection = tvwFiles.Nodes
        Dim sTreePath As String = ""
        Dim nodParent As TreeNode = Nothing

        ' pass in \\Server\ShareName\Key Folder
        ' find \\Server Level 
        ' Find Matching Child Node and Recurse

Redo:

        For Each nodCurrent As TreeNode In cnCurrentNodes

            ' Check to see if the current node is the one we want
            sTreePath = nodCurrent.FullPath.Replace("\\", "\").ToUpper
            If sTreePath = sServerPath.ToUpper Then

                tvwFiles.SelectedNode = nodCurrent
                Exit Sub

            ElseIf sServerPath.ToUpper.StartsWith(EndingSlash(sTreePath)) Then

                ' We need to recurse to the next level. 

                ' If we have a node with a + sign but the nodes have not been
                ' populated, then we need to populate

                If nodCurrent.Nodes.Count = 0 Then
                    ' Same lazy load as tvwFiles_AfterSelect, so nodes the user never expanded can
                    ' still be searched.
                    Using cmFiles As New SqlCommand("xp_dirtree @Folder, 1, 0", cnLocal)
                        cmFiles.Parameters.AddWithValue("@Folder", nodCurrent.FullPath.Replace("\\", "\"))
                        Try
                            Using rsFiles As SqlDataReader = cmFiles.ExecuteReader
                                While rsFiles.Read
                                    nodCurrent.Nodes.Add(rsFiles.Item(0).ToString, rsFiles.Item(0).ToString, 0)
                                End While
                            End Using
                        Catch ex As Exception
                            MsgBox(ex.Message)
                            Exit Sub
                        End Try
                    End Using

                End If

                ' If the node does not have any children, then we are done, 
                ' otherwise redo

                If nodCurrent.Nodes.Count = 0 Then
                    tvwFiles.SelectedNode = nodCurrent
                    Exit Sub
                Else
                    cnCurrentNodes = nodCurrent.Nodes
                    nodParent = nodCurrent
                    GoTo Redo
                End If

            End If

        Next

        ' We will probably hit this if they probably have a non-existant day folder
        If nodParent Is Nothing = False Then
            tvwFiles.SelectedNode = nodParent
        End If


    End Sub

    Private Sub SelectNode(nodToSelect As TreeNode)
    End Sub

    Private Sub OK_Button_Click(sender As System.Object, e As System.EventArgs)
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(sender As System.Object, e As System.EventArgs)
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' The list and its all and none buttons are usable only while the selected-databases option is
    ''' on; any change to this option enables cmdSave.
    ''' </summary>
    Private Sub optBackupSelected_CheckedChanged(sender As Object, e As EventArgs) Handles optBackupSelected.CheckedChanged

        lstDatabases.Enabled = optBackupSelected.Checked
        cmdAllDatabases.Enabled = optBackupSelected.Checked
        cmdNoneDatabases.Enabled = optBackupSelected.Checked

        cmdSave.Enabled = True

    End Sub

    Private Sub cmdAllDatabases_Click(sender As Object, e As EventArgs) Handles cmdAllDatabases.Click

        Dim i As Integer

        For i = 0 To lstDatabases.Items.Count - 1
            lstDatabases.SetItemChecked(i, True)
        Next

    End Sub

    Private Sub cmdNoneDatabases_Click(sender As Object, e As EventArgs) Handles cmdNoneDatabases.Click

        Dim i As Integer

        For i = 0 To lstDatabases.Items.Count - 1
            lstDatabases.SetItemChecked(i, False)
        Next

    End Sub

    ''' <summary>
    ''' Keeps the user on a tab whose contents fail VerifyTabContents. An iCurrentTab of -1 means no
    ''' tab has been recorded yet, so the first change is not checked. Setting SelectedIndex back
    ''' raises this event again; iCurrentTab then equals the selected index, so the check is skipped
    ''' and the event does not loop.
    ''' </summary>
    Private Sub tabBackup_SelectedIndexChanged(sender As Object, e As EventArgs) Handles tabsBackup.SelectedIndexChanged
        If iCurrentTab > -1 And iCurrentTab <> tabsBackup.SelectedIndex Then
            ' Verify Contents for current Tab
            If VerifyTabContents(iCurrentTab) = False Then
                tabsBackup.SelectedIndex = iCurrentTab
                Exit Sub
            End If
        End If

        iCurrentTab = tabsBackup.SelectedIndex
    End Sub

End Class
