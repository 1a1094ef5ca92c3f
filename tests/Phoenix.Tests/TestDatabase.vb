Imports System.Data.SqlClient
Imports Phoenix

''' <summary>
''' A practice database for the tests that touch data, made once per run through PHX's own start,
''' behind its licence check: the seeded SQL Server stand-in on 127.0.0.1 (its start.sh is
''' run when nothing answers), modPhxStartup.RunStartupChecks (restores PHX_SHARED and PHX_TEMPLATE
''' from the seed backups), a provisional serial through modPhxStartup.WriteProvisionalSerial when
''' none is there, then a new practice through Phoenix > New Practice (frmNewPractice). cnLocal is
''' left open on that practice with the seed administrator as the current user. PHX_SQL_PORT and
''' PHX_SA_PASSWORD are read as start.sh reads them.
''' </summary>
Public Module TestDatabase

    Private sPracticeDbName As String = ""

    ''' <summary>Opens the test practice (made on the first call) and returns its database name.</summary>
    Public Function OpenPractice() As String
        If sPracticeDbName <> "" Then Return sPracticeDbName
        Dim iPort As Integer = CInt(If(Environment.GetEnvironmentVariable("PHX_SQL_PORT"), "1433"))
        If Not ServerAnswers(iPort) Then
            Dim sStart As String = IO.Path.Combine(RepositoryFolder(), "stubs", "SqlServer", "start.sh")
            Using oStart As Process = Process.Start("bash", """" & sStart & """")
                oStart.WaitForExit()
            End Using
        End If

        Dim csb As New SqlConnectionStringBuilder
        csb.DataSource = "127.0.0.1," & iPort
        csb.UserID = "sa"
        csb.Password = If(Environment.GetEnvironmentVariable("PHX_SA_PASSWORD"), "Phx!Sa2026")
        csb.InitialCatalog = "Master"
        csb.ApplicationName = "Phoenix"
        gloConnectionString = csb.ConnectionString
        cnLocal = New SqlConnection(gloConnectionString)
        cnLocal.Open()

        Dim oResult As modPhxStartup.clsStartupResult = modPhxStartup.RunStartupChecks()
        If oResult.eDecision = modPhxStartup.StartupDecision.ShowWizard Then
            Assert.Equal("", modPhxStartup.WriteProvisionalSerial("TEST-" & Guid.NewGuid().ToString("N").Substring(0, 12).ToUpper, "UNREGISTERED", "SU", Date.Today.AddYears(1)))
            oResult = modPhxStartup.RunStartupChecks()
        End If
        Assert.True(oResult.eDecision = modPhxStartup.StartupDecision.ProvisionalAccess, oResult.eDecision.ToString & ": " & oResult.sMessage & " " & oResult.sException)

        ' As the program: the main window is loaded (its start timer off: the practice is open), the
        ' seed administrator signed in, and Phoenix > New Practice makes the practice (its OK button
        ' restores it, gives its creator a USER_SECURITY row and lists it in PRACTICES); then the
        ' practice is opened as ConnectToPractice ends (this starts loading the diagnosis codes).
        Dim frmMain As frmMain2 = Global.Phoenix.My.MyProject.Forms.frmMain2
        frmMain.Show()
        frmMain.tmrGo.Enabled = False
        frmMain.lblCurrentUser.Text = "ADMIN"
        frmMain.lblCurrentUser.Tag = CInt(Scalar("SELECT UID FROM PHX_SHARED.dbo.USERS WHERE QCODE=@P0", "ADMIN"))
        Dim sName As String = MakePractice("PHXTEST_" & Guid.NewGuid().ToString("N").Substring(0, 8).ToUpper)
        cnLocal.ChangeDatabase(sName)
        frmMain.SetPracticeState(True)
        sPracticeDbName = sName
        Return sPracticeDbName
    End Function

    ''' <summary>
    ''' Phoenix &gt; New Practice: a practice named sName with its _ as spaces (the screen names its
    ''' database sName), made by the screen's OK; returns the database name.
    ''' </summary>
    Public Function MakePractice(sName As String) As String
        Using frm As New frmNewPractice
            frm.Show()
            frm.txtPracticeName.Text = sName.Replace("_", " ")
            frm.cmdOK.PerformClick()
            Assert.Equal(DialogResult.OK, frm.DialogResult)
        End Using
        Return sName
    End Function

    ''' <summary>
    ''' When the data folder has no phx.cfg: the database options saved with the test connection's
    ''' server, sa and password, as the first start saves them (what the programs that read phx.cfg
    ''' connect with).
    ''' </summary>
    Public Sub SaveDatabaseOptions()
        If IO.File.Exists(IO.Path.Combine(gloLocalDataFolder, "phx.cfg")) Then Return
        Using frmOptions As New frmDatabaseOptions
            Dim csb As New SqlConnectionStringBuilder(gloConnectionString)
            frmOptions.Show()
            frmOptions.cboInstances.EditValue = csb.DataSource
            frmOptions.txtSQLUser.EditValue = "sa"
            frmOptions.txtSQLPassword.EditValue = csb.Password
            frmOptions.cmdOK.PerformClick()
            frmOptions.cmdSaveChanges.PerformClick()
        End Using
    End Sub

    ''' <summary>
    ''' Gives the seed administrator every right on the test practice as the administrator does:
    ''' Security Center > Master User List > Edit > Practice Settings on the test practice, every
    ''' node of its security tree ticked, DBA ticked, Save. The signed-in user's cache is then read
    ''' back from the saved USER_SECURITY row (as frmUsers does after a save) before ApplySecurity.
    ''' </summary>
    Public Sub GrantAllRights()
        OpenPractice()
        Dim tmrAnswer As Timer = Nothing
        AnswerMessageBoxes(tmrAnswer)
        Dim frm As frmSecurityCenter = OpenPracticeSettings("ADMIN")
        Try
            Dim stkNodes As New Stack(Of TreeNode)(frm.tvwSecurityProfile.Nodes.Cast(Of TreeNode))
            Do While stkNodes.Count > 0
                Dim nod As TreeNode = stkNodes.Pop()
                nod.Checked = True
                For Each nodChild As TreeNode In nod.Nodes
                    stkNodes.Push(nodChild)
                Next
            Loop
            frm.ckDBA.Checked = True
            frm.cmdSavePracticeSettings.PerformClick()
            Assert.False(frm.cmdSavePracticeSettings.Enabled, "Practice Settings not saved")
        Finally
            frm.Close()
            tmrAnswer.Dispose()
        End Try
        Dim sToken As String = CStr(Scalar("SELECT SECURITY_TOKEN FROM USER_SECURITY WHERE USER_QCODE=@P0", "ADMIN"))
        Dim sSignature As String = CStr(Scalar("SELECT TOKEN_SIGNATURE FROM USER_SECURITY WHERE USER_QCODE=@P0", "ADMIN"))
        Dim sPlain As String = AES_Decrypt(sToken, gloAESPassword)
        Assert.True(modSecurityToken.VerifySignature("ADMIN" & ChrW(30) & sPlain, sSignature))
        dicUserSecurity = modSecurityToken.DeserializeToken(sPlain)
        Global.Phoenix.My.MyProject.Forms.frmMain2.ApplySecurity()
    End Sub

    ''' <summary>
    ''' Opens the Security Center from its ribbon item, edits the user in Master User List and
    ''' chooses the test practice under Practice Settings; the caller closes the form.
    ''' </summary>
    Public Function OpenPracticeSettings(sQCode As String) As frmSecurityCenter
        Dim sDb As String = OpenPractice()
        Dim frm As frmSecurityCenter = MainWindow.ClickItem(Global.Phoenix.My.MyProject.Forms.frmMain2.cmdSecurityCenter)
        frm.tabsTop.SelectedTabPage = frm.lcgMasterUserList
        Application.DoEvents()
        For i As Integer = 0 To frm.viewMasterUsers.RowCount - 1
            If CStr(frm.viewMasterUsers.GetRowCellValue(i, "QCODE")) = sQCode Then frm.viewMasterUsers.FocusedRowHandle = i
        Next
        frm.cmdEdit.PerformClick()
        frm.tabsUserDetails.SelectedTabPage = frm.lcgTabPracticeSettings
        frm.lupPracticeForUser.EditValue = sDb
        Application.DoEvents()
        Return frm
    End Function

    ''' <summary>The login screen shown, the user code and password typed, OK; returns its result (OK: logged in).</summary>
    Public Function TryLogin(sUser As String, sPassword As String) As DialogResult
        Using frm As New frmLogin
            frm.Show()
            frm.txtUserName.Text = sUser
            frm.txtPassword.Text = sPassword
            frm.cmdOK.PerformClick()
            Return frm.DialogResult
        End Using
    End Function

    ''' <summary>Makes the next OpenPractice start over, after a test that logged out or closed the practice.</summary>
    Public Sub Forget()
        sPracticeDbName = ""
    End Sub

    ''' <summary>
    ''' The README's SFTP try server on 127.0.0.1:2222 (openssh's sshd, login phxtry), started with
    ''' the README's settings when nothing answers there.
    ''' </summary>
    Public Sub SftpServer()
        If TestDatabase.ServerAnswers(2222) Then Return
        For Each sCommand As String In {"id phxtry >/dev/null 2>&1 || (useradd -m phxtry && echo 'phxtry:phxtry-pw' | chpasswd)",
                                        "mkdir -p /run/sshd && printf 'ListenAddress 127.0.0.1\nPort 2222\nPasswordAuthentication yes\nSubsystem sftp internal-sftp\nPidFile /tmp/sshd_try.pid\n' > /tmp/sshd_try.conf && /usr/sbin/sshd -f /tmp/sshd_try.conf"}
            Using p As Process = Process.Start("bash", "-c """ & sCommand & """")
                p.WaitForExit()
            End Using
        Next
        Dim dteUntil As Date = Now.AddSeconds(10)
        Do Until TestDatabase.ServerAnswers(2222) OrElse Now > dteUntil
            Threading.Thread.Sleep(100)
        Loop
    End Sub

    ''' <summary>
    ''' Starts a Python stand-in of stubs/ (sScript, its path there) with its arguments on a free port
    ''' of 127.0.0.1, returned in iPort, and waits until it answers; the caller ends the process.
    ''' </summary>
    Public Function StartStandIn(sScript As String, sArgs As String, ByRef iPort As Integer) As Process
        Dim oListen As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        oListen.Start()
        iPort = CType(oListen.LocalEndpoint, Net.IPEndPoint).Port
        oListen.Stop()
        Dim oServer As Process = Process.Start(New ProcessStartInfo("python3", """" & IO.Path.Combine(RepositoryFolder(), "stubs", sScript) & """ " & sArgs & " --port " & iPort) With {.UseShellExecute = False})
        Dim dteUntil As Date = Now.AddSeconds(30)
        Do Until ServerAnswers(iPort) OrElse Now > dteUntil
            Threading.Thread.Sleep(100)
        Loop
        Return oServer
    End Function

    Public Function ServerAnswers(iPort As Integer) As Boolean
        Try
            Using oClient As New Net.Sockets.TcpClient("127.0.0.1", iPort)
                Return True
            End Using
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>The folder that holds Phoenix.sln, found upward from the test assembly.</summary>
    Public Function RepositoryFolder() As String
        Dim sFolder As String = IO.Path.GetDirectoryName(GetType(TestDatabase).Assembly.Location)
        Do Until IO.File.Exists(IO.Path.Combine(sFolder, "Phoenix.sln"))
            sFolder = IO.Path.GetDirectoryName(sFolder.TrimEnd(IO.Path.DirectorySeparatorChar))
        Loop
        Return sFolder
    End Function

    ''' <summary>Runs SQL on the test connection with @P0, @P1... bound to the values, and returns the first value.</summary>
    Public Function Scalar(sSQL As String, ParamArray aValues() As Object) As Object
        Using cmd As New SqlCommand(sSQL, cnLocal)
            For i As Integer = 0 To aValues.Length - 1
                cmd.Parameters.AddWithValue("@P" & i, aValues(i))
            Next
            Return cmd.ExecuteScalar()
        End Using
    End Function

    ''' <summary>Answers every message box with its first button until tmr is disposed; the list collects their texts.</summary>
    Public Function AnswerMessageBoxes(ByRef tmr As Timer) As List(Of String)
        Dim lstTexts As New List(Of String)
        tmr = New Timer With {.Interval = 100}
        AddHandler tmr.Tick, Sub()
                                 For Each frm As Form In Application.OpenForms.Cast(Of Form).ToList()
                                     If frm.GetType.Name <> "MessageBoxForm" Then Continue For
                                     lstTexts.Add(CStr(frm.GetType.GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(frm)))
                                     frm.Controls.OfType(Of Button).First().PerformClick()
                                 Next
                             End Sub
        tmr.Start()
        Return lstTexts
    End Function

    ''' <summary>Lets the message loop run for iMs milliseconds, so forms draw and timers tick.</summary>
    Public Sub Pump(iMs As Integer)
        Dim dteUntil As Date = Now.AddMilliseconds(iMs)
        Do While Now < dteUntil
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
    End Sub

End Module
