Imports System.Windows.Forms
Imports Phoenix

''' <summary>
''' Admin page and background jobs on the test practice (TestDatabase): EDI Connections, the
''' scheduled backup run (PHX.exe -B) and Preferences, each through the program's own screens.
''' </summary>
Public Class AdminJobsTests

    Private ReadOnly Property Main As frmMain2
        Get
            Return Global.Phoenix.My.MyProject.Forms.frmMain2
        End Get
    End Property

    Private Sub ShowMain()
        TestDatabase.OpenPractice()
        Main.Show()
        Main.tmrGo.Enabled = False
    End Sub

    Private Sub Pump(iMs As Integer)
        Dim sw As Stopwatch = Stopwatch.StartNew()
        Do While sw.ElapsedMilliseconds < iMs
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
    End Sub

    ''' <summary>Deletes the job on its screen (answered Yes), so the other tests' jobs stay first on the practice.</summary>
    Private Sub DeleteLastBackupJob(sId As String)
        Dim tmrYes As New Timer With {.Interval = 100}
        AddHandler tmrYes.Tick, Sub()
                                    For Each frmBox As Form In Application.OpenForms.Cast(Of Form).Where(Function(f) f.GetType.Name = "MessageBoxForm").ToList()
                                        frmBox.Controls.OfType(Of Button).First(Function(b) b.Text.Replace("&", "") = "Yes").PerformClick()
                                    Next
                                End Sub
        tmrYes.Start()
        Try
            Using frm As New frmBackup
                frm.Show()
                frm.cmdLast.PerformClick()
                Assert.Equal(sId, frm.lblID.Text)
                frm.cmdDelete.PerformClick()
            End Using
        Finally
            tmrYes.Dispose()
        End Try
        Assert.Null(Scalar("SELECT UID FROM BACKUP_JOBS WHERE UID=@P0", CInt(sId)))
    End Sub

    ''' <summary>
    ''' EDI Connections: a new connection's details are saved under the UID its insert was given
    ''' (and audited under it); a second new connection with the same Quick-Code is refused with
    ''' the first one's name (EDI_HEADER.CX_NAME), and nothing more is stored.
    ''' </summary>
    <Fact>
    Public Sub EdiConnectionDetailsUnderItsUidAndDuplicateNamed()
        ShowMain()
        TestDatabase.GrantAllRights()
        Dim tmr As Timer = Nothing
        Dim lstMsgs As List(Of String) = AnswerMessageBoxes(tmr)
        Try
            Dim frm As frmEDIConnection = CType(MainWindow.ClickItem(Main.cmdEDIConnections), frmEDIConnection)
            Pump(300)
            For Each sName As String In {"First house", "Second house"}
                frm.cmdAdd.PerformClick()
                frm.txtQCode.Text = "ADMJOBS"
                frm.txtConnectionName.Text = sName
                frm.txtSubmitterID.Text = "PHXJOBS"
                frm.lupFileType.EditValue = "837P"
                frm.cmdSave.PerformClick()
                Pump(200)
            Next
            frm.Close()
            Assert.Equal({"The Quick-Code 'ADMJOBS' has already been used to describe connection 'First house . Please select a unique Quick-Code"}, lstMsgs)
            Dim iEdi As Integer = CInt(Scalar("SELECT UID FROM EDI_HEADER WHERE QCODE='ADMJOBS'"))
            Assert.Equal(1, CInt(Scalar("SELECT COUNT(*) FROM EDI_HEADER WHERE QCODE='ADMJOBS'")))
            Assert.Equal("PHXJOBS", Scalar("SELECT SUBMITTER_ID FROM EDI_DETAIL WHERE EDI_UID=@P0 AND FILE_TYPE='837P'", iEdi))
        Finally
            tmr.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Preferences: saving twice (the second time after reopening) keeps the Auto Chart formula
    ''' as it was, with no empty step added.
    ''' </summary>
    <Fact>
    Public Sub PreferencesSavedTwiceKeepAutoChart()
        ShowMain()
        TestDatabase.GrantAllRights()
        Dim tmr As Timer = Nothing
        Dim lstMsgs As List(Of String) = AnswerMessageBoxes(tmr)
        Try
            For Each sMessage As String In {"Saved once", "Saved twice"}
                Dim frm As frmPreferences = CType(MainWindow.ClickItem(Main.cmdPreferences), frmPreferences)
                Pump(300)
                frm.txtStatementTopMessage1.Text = sMessage
                frm.cmdSave.PerformClick()
                Assert.False(frm.cmdSave.Enabled)
                frm.Close()
            Next
            Assert.Empty(lstMsgs)
            Assert.Equal("Saved twice", Scalar("SELECT STATEMENT_TOP_MESSAGE_1 FROM PREFERENCES"))
            Assert.Equal("First|5|Last Name" & vbCrLf & "4 digits in this Combo +|1|" & vbCrLf, Scalar("SELECT AUTO_CHART FROM PREFERENCES"))
        Finally
            tmr.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Scheduled backup: a job saved on the practice's Backup screen with a schedule and an SFTP
    ''' upload (README's try server) registers its task; the program run as the task says
    ''' (PHX.exe -B&lt;id&gt; and the practice) backs the practice up, uploads the file, logs the run
    ''' as automatic (A) and exits by itself. Run now on the screen, with a second database written
    ''' to a file of the same name, gives that file a counter and succeeds.
    ''' </summary>
    <Fact>
    Public Sub ScheduledBackupRunsTheJobOfItsPracticeAndExits()
        ShowMain()
        SftpServer()
        SaveDatabaseOptions()
        Dim sTasks As String = IO.Path.Combine(IO.Path.GetTempPath(), "phx-jobs-tasks-" & cnLocal.Database)
        Environment.SetEnvironmentVariable("TASKSCHEDULER_FOLDER", sTasks)
        Dim tmr As Timer = Nothing
        Dim lstMsgs As List(Of String) = AnswerMessageBoxes(tmr)
        Dim sId As String = ""
        Try
            Dim frm As New frmBackup
            frm.Show()
            NewJobOfThisPractice(frm, "Nightly", cnLocal.Database)
            frm.ckFTP.Checked = True
            frm.cboFTPType.SelectedIndex = 1
            frm.txtFTPAddress.Text = "127.0.0.1"
            frm.txtFTPPort.Text = "2222"
            frm.txtFTPUser.Text = "phxtry"
            frm.txtFTPPassword.Text = "phxtry-pw"
            frm.tabsBackup.SelectedIndex = 2
            frm.ckSchedule.Checked = True
            frm.cmdSave.PerformClick()
            sId = frm.lblID.Text
            frm.Close()
        Finally
            tmr.Dispose()
        End Try
        Assert.Empty(lstMsgs)
        Dim sArgs As String = IO.File.ReadAllLines(IO.Directory.GetFiles(sTasks, "*.task").Single()).Single(Function(s) s.StartsWith("Action=")).Split(ControlChars.Tab)(1)
        Assert.Equal("-B" & sId & " """ & cnLocal.Database & """", sArgs)

        Using p As Process = Process.Start(New ProcessStartInfo("mono", """" & GetType(frmBackup).Assembly.Location & """ " & sArgs) With {.UseShellExecute = False})
            Assert.True(p.WaitForExit(90000), "the run did not end")
        End Using
        Assert.Equal("A", Scalar("SELECT Backup_Run_Method FROM Backup_Logs WHERE Backup_UID=@P0", CInt(sId)))
        Assert.Equal("", Scalar("SELECT Error_Log FROM Backup_Logs WHERE Backup_UID=@P0", CInt(sId)))
        Assert.Single(IO.Directory.GetFiles("/home/phxtry", cnLocal.Database & "_SelectedDatabases_*.bak"))

        ' Run now on its screen, the job backing up two databases to a file each under one name
        ' (no [DatabaseName] in it): the second file takes a counter before its extension, and the
        ' run succeeds.
        lstMsgs = AnswerMessageBoxes(tmr)
        Try
            Using frm As New frmBackup
                frm.Show()
                frm.cmdLast.PerformClick()
                frm.lstDatabases.SetItemChecked(frm.lstDatabases.Items.IndexOf("PHX_SHARED"), True)
                frm.tabsBackup.SelectedIndex = 1
                frm.ckBackuptoMultipleFiles.Checked = True
                frm.cboFileName3.Text = "Both"
                frm.ckFTP.Checked = False
                frm.cmdSave.PerformClick()
                frm.cmdRunNow.PerformClick()
            End Using
        Finally
            tmr.Dispose()
        End Try
        Assert.Equal("Your backup completed successfully", lstMsgs.Last())
        Assert.Single(IO.Directory.GetFiles("/tmp", cnLocal.Database & "_Both_*(0).bak"))

        DeleteLastBackupJob(sId)
    End Sub

    ''' <summary>
    ''' New on the backup screen: a job backing up this practice's database to /tmp (C:\tmp) under
    ''' sFileName, its Where tab in front.
    ''' </summary>
    Private Sub NewJobOfThisPractice(frm As frmBackup, sDescription As String, sFileName As String)
        frm.cmdNew.PerformClick()
        frm.txtDescription.Text = sDescription
        frm.optBackupSelected.Checked = True
        frm.lstDatabases.SetItemChecked(frm.lstDatabases.Items.IndexOf(cnLocal.Database), True)
        frm.tabsBackup.SelectedIndex = 1
        frm.txtFullPath.Text = "C:\tmp"
        frm.cboFileName1.Text = sFileName
        frm.txtRemoteDir.Text = "/tmp"
    End Sub

    ''' <summary>
    ''' Backup with its zip encrypted (Compress: Encrypt the Zip file, the password typed twice):
    ''' Run now writes the zip under WinZip AES-256, and the password reads the backup back out.
    ''' </summary>
    <Fact>
    Public Sub EncryptedBackupZipIsAesAndOpensWithItsPassword()
        ShowMain()
        Dim sName As String = cnLocal.Database & "_Sealed"
        Dim tmr As Timer = Nothing
        Dim lstMsgs As List(Of String) = AnswerMessageBoxes(tmr)
        Dim sId As String = ""
        Try
            Using frm As New frmBackup
                frm.Show()
                NewJobOfThisPractice(frm, "Sealed", sName)
                frm.tabsBackup.SelectedIndex = 3
                frm.ckCompress.Checked = True
                frm.ckCompressEncryptZipFile.Checked = True
                frm.txtCompressPassword.Text = "zip-pw"
                frm.txtCompressPassword2.Text = "zip-pw"
                frm.cmdSave.PerformClick()
                sId = frm.lblID.Text
                frm.cmdRunNow.PerformClick()
            End Using
        Finally
            tmr.Dispose()
        End Try
        Assert.Equal("Your backup completed successfully", lstMsgs.Last())
        Using zip As Ionic.Zip.ZipFile = Ionic.Zip.ZipFile.Read(IO.Directory.GetFiles("/tmp", sName & "_*.zip").Single())
            Assert.Equal(Ionic.Zip.EncryptionAlgorithm.WinZipAes256, zip(0).Encryption)
            Using ms As New IO.MemoryStream
                zip(0).ExtractWithPassword(ms, "zip-pw")
                Assert.Equal(IO.File.ReadAllBytes(IO.Directory.GetFiles("/tmp", sName & "_*.bak").Single()), ms.ToArray())
            End Using
        End Using

        DeleteLastBackupJob(sId)
    End Sub

    ''' <summary>
    ''' Maintain: set to remove backups older than a number of days (1), a job's run removes its
    ''' own older backup (file and record) and leaves another job's backup of the same age alone.
    ''' </summary>
    <Fact>
    Public Sub DayCountRemovalRemovesOnlyTheJobsOwnOldBackups()
        ShowMain()
        Dim sName As String = cnLocal.Database & "_Aged"
        Dim tmr As Timer = Nothing
        Dim lstMsgs As List(Of String) = AnswerMessageBoxes(tmr)
        Dim sOther As String = ""
        Dim sId As String = ""
        Try
            Using frm As New frmBackup
                frm.Show()
                For Each sJob As String In {"Other", "Own"}
                    NewJobOfThisPractice(frm, "Aged " & sJob, sName & sJob)
                    frm.cmdSave.PerformClick()
                    If sJob = "Other" Then sOther = frm.lblID.Text Else sId = frm.lblID.Text
                    frm.cmdRunNow.PerformClick()
                Next
            End Using
            ' Both runs made two days ago (no screen dates a run); then the second job removes
            ' its backups older than a day, and runs again under another name
            Scalar("UPDATE Backup_Logs SET Backup_Run_Date=@P0 WHERE Backup_UID=@P1 OR Backup_UID=@P2", Now.AddDays(-2), CInt(sOther), CInt(sId))
            Using frm As New frmBackup
                frm.Show()
                frm.cmdLast.PerformClick()
                frm.tabsBackup.SelectedIndex = 1
                frm.cboFileName1.Text = sName & "Again"
                frm.tabsBackup.SelectedIndex = 6
                frm.ckMaintainRemoveFiles.Checked = True
                frm.optRemoveNumberofDaysOld.Checked = True
                frm.udRemoveDays.Value = 1
                frm.cmdSave.PerformClick()
                frm.cmdRunNow.PerformClick()
            End Using
        Finally
            tmr.Dispose()
        End Try
        Assert.Equal("Your backup completed successfully", lstMsgs.Last())
        Assert.Single(IO.Directory.GetFiles("/tmp", sName & "Other_*.bak"))
        Assert.Equal(1, CInt(Scalar("SELECT COUNT(*) FROM Backup_Files WHERE Backup_UID=@P0", CInt(sOther))))
        Assert.Empty(IO.Directory.GetFiles("/tmp", sName & "Own_*.bak"))
        Assert.Single(IO.Directory.GetFiles("/tmp", sName & "Again_*.bak"))
        Assert.Equal(1, CInt(Scalar("SELECT COUNT(*) FROM Backup_Files WHERE Backup_UID=@P0", CInt(sId))))

        DeleteLastBackupJob(sId)
        DeleteLastBackupJob(sOther)
    End Sub

    ''' <summary>
    ''' Maintain: a job backing up to one fixed file name (no date in it), set to keep 1 copy,
    ''' run twice: the older run's record goes, and the file the second run has just written stays.
    ''' </summary>
    <Fact>
    Public Sub CopyCountRemovalKeepsTheFileThisRunWrote()
        ShowMain()
        Dim sName As String = cnLocal.Database & "_Fixed"
        Dim tmr As Timer = Nothing
        Dim lstMsgs As List(Of String) = AnswerMessageBoxes(tmr)
        Dim sId As String = ""
        Try
            Using frm As New frmBackup
                frm.Show()
                NewJobOfThisPractice(frm, "Fixed", sName)
                frm.cboFileName2.Text = ""
                frm.cboFileName3.Text = ""
                frm.cboFileName4.Text = ""
                frm.cboFileName5.Text = ""
                frm.tabsBackup.SelectedIndex = 6
                frm.ckMaintainRemoveFiles.Checked = True
                frm.optRemoveNumberofCopies.Checked = True
                frm.udRemoveCopies.Value = 1
                frm.cmdSave.PerformClick()
                sId = frm.lblID.Text
                frm.cmdRunNow.PerformClick()
                frm.cmdOK.PerformClick()
                frm.cmdRunNow.PerformClick()
            End Using
        Finally
            tmr.Dispose()
        End Try
        Assert.Equal("Your backup completed successfully", lstMsgs.Last())
        Assert.Equal(1, CInt(Scalar("SELECT COUNT(*) FROM Backup_Files WHERE Backup_UID=@P0", CInt(sId))))
        Assert.True(IO.File.Exists("/tmp/" & sName & ".bak"))

        DeleteLastBackupJob(sId)
    End Sub

    ''' <summary>
    ''' Where: a job whose backup folder has a sibling named as its start (..._Fold2 beside
    ''' ..._Fold) reopens on its own folder, in the tree and in the path box.
    ''' </summary>
    <Fact>
    Public Sub BackupFolderReopensBesideASiblingNamedAsItsStart()
        ShowMain()
        Dim sName As String = cnLocal.Database & "_Fold"
        IO.Directory.CreateDirectory("/tmp/" & sName)
        IO.Directory.CreateDirectory("/tmp/" & sName & "2")
        Dim tmr As Timer = Nothing
        Dim lstMsgs As List(Of String) = AnswerMessageBoxes(tmr)
        Dim sId As String = ""
        Try
            Using frm As New frmBackup
                frm.Show()
                NewJobOfThisPractice(frm, "Folder", sName)
                frm.txtFullPath.Text = "C:\tmp\" & sName & "2"
                frm.txtRemoteDir.Text = "/tmp/" & sName & "2"
                frm.cmdSave.PerformClick()
                sId = frm.lblID.Text
            End Using
            Using frm As New frmBackup
                frm.Show()
                frm.cmdLast.PerformClick()
                Assert.Equal(sId, frm.lblID.Text)
                Assert.Equal("C:\tmp\" & sName & "2", frm.txtFullPath.Text)
                Assert.Equal(sName & "2", frm.tvwFiles.SelectedNode.Text)
            End Using
        Finally
            tmr.Dispose()
        End Try
        Assert.Empty(lstMsgs)

        DeleteLastBackupJob(sId)
    End Sub

    ''' <summary>
    ''' Backup with a plain FTP upload (Copy tab, FTP type FTP) to an FTP server that takes any
    ''' login: Run now logs in, stores the backup file under its name, and succeeds.
    ''' </summary>
    <Fact>
    Public Sub PlainFtpBackupUploadsTheFile()
        ShowMain()
        Dim sName As String = cnLocal.Database & "_Ftp"
        Dim oListen As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        oListen.Start()
        Dim dicStored As New Dictionary(Of String, Integer)
        Dim thdServer As New Threading.Thread(Sub()
                                                  Do  ' a connection that only checks the port comes first
                                                      Using oClient As Net.Sockets.TcpClient = oListen.AcceptTcpClient(), oStream As Net.Sockets.NetworkStream = oClient.GetStream()
                                                          Dim oReader As New IO.StreamReader(oStream)
                                                          Dim oWriter As New IO.StreamWriter(oStream) With {.AutoFlush = True, .NewLine = vbCrLf}
                                                          Dim oData As Net.Sockets.TcpListener = Nothing
                                                          oWriter.WriteLine("220 ready")
                                                          Do
                                                              Dim sLine As String = oReader.ReadLine()
                                                              If sLine Is Nothing Then Exit Do
                                                              Dim sVerb As String = sLine.Split(" "c)(0).ToUpper()
                                                              If sVerb = "USER" Then
                                                                  oWriter.WriteLine("331 Password required")
                                                              ElseIf sVerb = "PASS" Then
                                                                  oWriter.WriteLine("230 Logged in")
                                                              ElseIf sVerb = "PWD" Then
                                                                  oWriter.WriteLine("257 ""/"" is the current directory")
                                                              ElseIf sVerb = "SYST" Then
                                                                  oWriter.WriteLine("215 UNIX Type: L8")
                                                              ElseIf sVerb = "EPSV" Or sVerb = "PASV" Then
                                                                  oData = New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
                                                                  oData.Start()
                                                                  Dim iPort As Integer = CType(oData.LocalEndpoint, Net.IPEndPoint).Port
                                                                  oWriter.WriteLine(If(sVerb = "EPSV", "229 Entering Extended Passive Mode (|||" & iPort & "|)", "227 Entering Passive Mode (127,0,0,1," & (iPort \ 256) & "," & (iPort Mod 256) & ")"))
                                                              ElseIf sVerb = "STOR" Then
                                                                  oWriter.WriteLine("150 Opening data connection")
                                                                  Using oDataClient As Net.Sockets.TcpClient = oData.AcceptTcpClient(), ms As New IO.MemoryStream
                                                                      oDataClient.GetStream().CopyTo(ms)
                                                                      dicStored(sLine.Substring(5)) = CInt(ms.Length)
                                                                  End Using
                                                                  oData.Stop()
                                                                  oWriter.WriteLine("226 Transfer complete")
                                                              ElseIf sVerb = "NLST" Or sVerb = "LIST" Then
                                                                  oWriter.WriteLine("150 Here comes the listing")
                                                                  oData.AcceptTcpClient().Close()
                                                                  oData.Stop()
                                                                  oWriter.WriteLine("226 Listing sent")
                                                              ElseIf sVerb = "QUIT" Then
                                                                  oWriter.WriteLine("221 Bye")
                                                                  Exit Do
                                                              ElseIf sVerb = "FEAT" Or sVerb = "SIZE" Or sVerb = "MDTM" Or sVerb = "MLST" Then
                                                                  oWriter.WriteLine("502 Not implemented")
                                                              Else
                                                                  oWriter.WriteLine("200 OK")
                                                              End If
                                                          Loop
                                                      End Using
                                                  Loop
                                              End Sub) With {.IsBackground = True}
        thdServer.Start()
        Dim tmr As Timer = Nothing
        Dim lstMsgs As List(Of String) = AnswerMessageBoxes(tmr)
        Dim sId As String = ""
        Try
            Using frm As New frmBackup
                frm.Show()
                NewJobOfThisPractice(frm, "Plain FTP", sName)
                frm.tabsBackup.SelectedIndex = 4
                frm.ckFTP.Checked = True
                frm.cboFTPType.SelectedIndex = 0
                frm.txtFTPAddress.Text = "127.0.0.1"
                frm.txtFTPPort.Text = CType(oListen.LocalEndpoint, Net.IPEndPoint).Port.ToString
                frm.txtFTPUser.Text = "phx"
                frm.txtFTPPassword.Text = "ftp-pw"
                frm.cmdSave.PerformClick()
                sId = frm.lblID.Text
                frm.cmdRunNow.PerformClick()
            End Using
        Finally
            tmr.Dispose()
        End Try
        Assert.Equal("Your backup completed successfully", lstMsgs.Last())
        Dim sFile As String = IO.Directory.GetFiles("/tmp", sName & "_*.bak").Single()
        Assert.Equal(CInt(New IO.FileInfo(sFile).Length), dicStored(IO.Path.GetFileName(sFile)))

        DeleteLastBackupJob(sId)
    End Sub

    ''' <summary>
    ''' Backup, Notify tab, Test against a mail server that takes mail only after a login: the
    ''' test logs in with the account's user name and password, and the message is sent.
    ''' </summary>
    <Fact>
    Public Sub BackupNotifyTestLogsInToTheMailServer()
        ShowMain()
        Dim oListen As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        oListen.Start()
        Dim lstLines As New List(Of String)
        Dim thdServer As New Threading.Thread(Sub()
                                                  Using oClient As Net.Sockets.TcpClient = oListen.AcceptTcpClient(), oStream As Net.Sockets.NetworkStream = oClient.GetStream()
                                                      Dim oReader As New IO.StreamReader(oStream)
                                                      Dim oWriter As New IO.StreamWriter(oStream) With {.AutoFlush = True, .NewLine = vbCrLf}
                                                      Dim blnAuth As Boolean = False
                                                      oWriter.WriteLine("220 localhost ESMTP")
                                                      Do
                                                          Dim sLine As String = oReader.ReadLine()
                                                          If sLine Is Nothing Then Exit Do
                                                          lstLines.Add(sLine)
                                                          Dim sVerb As String = sLine.Split(" "c)(0).ToUpper()
                                                          If sVerb = "EHLO" Then
                                                              oWriter.WriteLine("250-localhost" & vbCrLf & "250 AUTH PLAIN")
                                                          ElseIf sVerb = "AUTH" Then
                                                              Dim sPlain As String = If(sLine.Split(" "c).Length > 2, sLine.Split(" "c)(2), "")
                                                              If sPlain = "" Then oWriter.WriteLine("334 ") : sPlain = oReader.ReadLine()
                                                              blnAuth = Text.Encoding.UTF8.GetString(Convert.FromBase64String(sPlain)) = vbNullChar & "mailer" & vbNullChar & "mail-pw"
                                                              oWriter.WriteLine(If(blnAuth, "235 2.7.0 Authenticated", "535 5.7.8 Bad credentials"))
                                                          ElseIf sVerb = "MAIL" Then
                                                              oWriter.WriteLine(If(blnAuth, "250 OK", "530 5.7.0 Authentication required"))
                                                          ElseIf sVerb = "DATA" Then
                                                              oWriter.WriteLine("354 Go on")
                                                              Do Until oReader.ReadLine() = "."
                                                              Loop
                                                              lstLines.Add("(message)")
                                                              oWriter.WriteLine("250 Queued")
                                                          ElseIf sVerb = "QUIT" Then
                                                              oWriter.WriteLine("221 Bye")
                                                              Exit Do
                                                          Else
                                                              oWriter.WriteLine("250 OK")
                                                          End If
                                                      Loop
                                                  End Using
                                              End Sub) With {.IsBackground = True}
        thdServer.Start()
        Dim tmr As Timer = Nothing
        Dim lstMsgs As List(Of String) = AnswerMessageBoxes(tmr)
        Try
            Using frm As New frmBackup
                frm.Show()
                frm.cmdNew.PerformClick()
                frm.tabsBackup.SelectedIndex = 5
                frm.ckNotify.Checked = True
                frm.txtNotifyOutboundServer.Text = "127.0.0.1"
                frm.txtNotifyOutboundPort.Text = CType(oListen.LocalEndpoint, Net.IPEndPoint).Port.ToString
                frm.txtNotifyUserName.Text = "mailer"
                frm.txtNotifyPassword.Text = "mail-pw"
                frm.txtNotifyEmailTo.Text = "office@example.com"
                frm.txtNotifySender.Text = "backup@example.com"
                frm.cmdNotifyTestOutbound.PerformClick()
                Assert.Equal({"Message was sent successfully!"}, lstMsgs)
            End Using
        Finally
            tmr.Dispose()
        End Try
        Assert.Contains("(message)", lstLines)
    End Sub

    ''' <summary>
    ''' Backup, Copy tab, Test with SFTP on README's try server: with the default key exchange it
    ''' connects; with DH Group 14 SHA, which that server does not offer (so the job's upload
    ''' fails), the test says so rather than "Connection Successfull".
    ''' </summary>
    <Fact>
    Public Sub BackupSftpTestUsesTheChosenKeyExchange()
        ShowMain()
        SftpServer()
        Dim tmr As Timer = Nothing
        Dim lstMsgs As List(Of String) = AnswerMessageBoxes(tmr)
        Try
            Using frm As New frmBackup
                frm.Show()
                frm.cmdNew.PerformClick()
                frm.tabsBackup.SelectedIndex = 4
                frm.ckFTP.Checked = True
                frm.cboFTPType.SelectedIndex = 1
                frm.txtFTPAddress.Text = "127.0.0.1"
                frm.txtFTPPort.Text = "2222"
                frm.txtFTPUser.Text = "phxtry"
                frm.txtFTPPassword.Text = "phxtry-pw"
                frm.cmdFTPTest.PerformClick()
                Assert.Equal({"Connection Successfull"}, lstMsgs)
                frm.cboKeyAlgorithm.SelectedIndex = 2
                frm.cmdFTPTest.PerformClick()
                Assert.Equal(2, lstMsgs.Count)
                Assert.NotEqual("Connection Successfull", lstMsgs(1))
            End Using
        Finally
            tmr.Dispose()
        End Try
    End Sub

End Class
