' Runs each test against a server process of its own, started in the constructor and stopped in
' Dispose, with the program's shared globals (cnLocal, gloLocalDataFolder, gloCurrentUser) pointed
' at it for the test and put back afterwards. PassTheLicenceCheck connects as sa and takes the
' startup checks from the wizard to provisional access, so the login and practice tests call it
' first. Message boxes are answered by a timer whose handler, added in AnswerMessageBoxes, presses
' each visible box's first button and keeps its text, and the tests then assert on those texts.
Imports System.Data.SqlClient
Imports System.IO
Imports System.Windows.Forms
Imports Phoenix

''' <summary>
''' The first start of PHX.exe as a new user meets it, each test on an empty server of its own (a SQL Server
''' stand-in on a free port with its own PostgreSQL database and backup folder, the seed backups made from
''' src/Phoenix/db): the database options, the licence check (a provisional serial written through
''' modPhxStartup.WriteProvisionalSerial, as the wizard does on success), the seed administrator's login,
''' a new practice made and opened from the main window's own items.
''' </summary>
Public Class StartupTests
    Implements IDisposable

    Private Const sSA_PASSWORD As String = "Phx!Sa2026"
    Private ReadOnly oServer As Process
    Private ReadOnly sDbName As String
    Private ReadOnly sBackupDir As String
    Private ReadOnly iPort As Integer
    ''' <summary>
    ''' These field initialisers run before the constructor body changes cnLocal and
    ''' gloLocalDataFolder, so they hold the values Dispose restores.
    ''' </summary>
    Private ReadOnly cnKeep As SqlConnection = cnLocal
    Private ReadOnly sDataFolderKeep As String = gloLocalDataFolder

    Public Sub New()
        Dim sRepo As String = TestDatabase.RepositoryFolder()
        ' When nothing answers on the port in PHX_SQL_PORT (1433 if unset), the start script is
        ' run and awaited; this server is separate from the per-test one started below.
        If Not TestDatabase.ServerAnswers(CInt(If(Environment.GetEnvironmentVariable("PHX_SQL_PORT"), "1433"))) Then
            Process.Start("bash", """" & Path.Combine(sRepo, "stubs", "SqlServer", "start.sh") & """").WaitForExit()
        End If
        ' A listener on port 0 is given a free port by the system; the port is read and the
        ' listener stopped so the new server can bind it.
        Dim oFree As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        oFree.Start()
        iPort = CType(oFree.LocalEndpoint, Net.IPEndPoint).Port
        oFree.Stop()
        ' Eight hex characters of a new GUID keep the database and folder of one test apart from
        ' any other run.
        sDbName = "phx_starttest_" & Guid.NewGuid().ToString("N").Substring(0, 8)
        sBackupDir = Path.Combine(Path.GetTempPath(), sDbName)
        Directory.CreateDirectory(sBackupDir)
        Dim sScripts As String = Path.Combine(sRepo, "src", "Phoenix", "db")
        Dim oInfo As New ProcessStartInfo("dotnet", String.Format("""{0}"" --port {1} --pg ""Host=127.0.0.1;Port=5432;Username=postgres;Database={2};Pooling=false"" --backup-dir ""{3}"" --seed-backups ""PHX_SHARED_SEED.bak={4}/PHX_SHARED.sql;PHX_TEMPLATE.bak={4}/PHX_TEMPLATE.sql""",
            Path.Combine(sRepo, "stubs", "SqlServer", "bin", "Debug", "net10.0", "SqlServer.dll"), iPort, sDbName, sBackupDir, sScripts))
        oInfo.UseShellExecute = False
        oServer = Process.Start(oInfo)
        ' Polls every 250 ms for up to 60 seconds; if the server never answers, the constructor
        ' still returns and the test fails when it first connects.
        Dim dtUntil As Date = Now.AddSeconds(60)
        Do Until TestDatabase.ServerAnswers(iPort) OrElse Now > dtUntil
            Threading.Thread.Sleep(250)
        Loop
        ' The program writes phx.cfg under this folder, so the file lands where
        ' DatabaseOptionsSavedMeanTryAgain reads it and Dispose deletes it.
        gloLocalDataFolder = sBackupDir
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Only a connection opened during the test is disposed; the one held before the test is
        ' never closed here.
        If cnLocal IsNot cnKeep AndAlso cnLocal IsNot Nothing Then cnLocal.Dispose()
        cnLocal = cnKeep
        ' Kept only when there was one: a main window loaded by the test has set the program's own.
        ' The test's own folder, deleted below, is never left behind.
        If sDataFolderKeep IsNot Nothing OrElse gloLocalDataFolder = sBackupDir Then gloLocalDataFolder = sDataFolderKeep
        ' A fresh session leaves the next test signed out, whatever this one logged in.
        gloCurrentUser = New modUserSession.clsUserSession()
        TestDatabase.Forget()
        ' The server is killed and awaited before its database is dropped and its folder deleted.
        oServer.Kill()
        oServer.WaitForExit()
        Process.Start("/usr/lib/postgresql/15/bin/dropdb", "-h 127.0.0.1 -U postgres --force " & sDbName).WaitForExit()
        Directory.Delete(sBackupDir, True)
    End Sub

    ''' <summary>The connection tmrGo_Tick builds from phx.cfg: sa on master, application name Phoenix.</summary>
    Private Sub ConnectAsTheStartDoes()
        ' With pooling off, each connection really closes, so none is left open against a server
        ' that Dispose stops.
        cnLocal = New SqlConnection("Data Source=127.0.0.1," & iPort & ";Initial Catalog=Master;User ID=sa;Password=" & sSA_PASSWORD & ";Application Name=Phoenix;Pooling=false")
        cnLocal.Open()
    End Sub

    ''' <summary>No serial on a fresh server sends the start to the wizard; a provisional serial then gives access.</summary>
    Private Sub PassTheLicenceCheck()
        ConnectAsTheStartDoes()
        ' The order is checked: with no serial on the fresh server the decision is ShowWizard, and
        ' after a serial expiring in a year is written it is ProvisionalAccess.
        Assert.Equal(modPhxStartup.StartupDecision.ShowWizard, modPhxStartup.RunStartupChecks().eDecision)
        Assert.Equal("", modPhxStartup.WriteProvisionalSerial("TEST-" & Guid.NewGuid().ToString("N").Substring(0, 12).ToUpper, "UNREGISTERED", "SU", Date.Today.AddYears(1)))
        Assert.Equal(modPhxStartup.StartupDecision.ProvisionalAccess, modPhxStartup.RunStartupChecks().eDecision)
    End Sub

    ''' <summary>Answers each message box with its first button, collecting its text, while the timer runs.</summary>
    Private Function AnswerMessageBoxes(tmr As Timer) As List(Of String)
        Dim lstTexts As New List(Of String)
        ' OpenForms is copied with ToList because pressing a box's button closes it and would
        ' change the collection being walked; the box's text is read from its private msgbox_text
        ' field.
        AddHandler tmr.Tick, Sub()
                                 For Each frm As Form In Application.OpenForms.Cast(Of Form).ToList()
                                     If frm.GetType.Name <> "MessageBoxForm" OrElse Not frm.Visible Then Continue For
                                     lstTexts.Add(CStr(frm.GetType.GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(frm)))
                                     frm.Controls.OfType(Of Button).First().PerformClick()
                                 Next
                             End Sub
        ' The caller owns and disposes the timer; its ticks are dispatched by the message loop,
        ' including the loop a modal box runs, so a PerformClick that waits on a box still gets it
        ' answered.
        tmr.Start()
        Return lstTexts
    End Function

    ''' <summary>
    ''' Uses whatever cnLocal is at the time, so after a practice is opened it queries that
    ''' practice's database; shared tables are named through PHX_SHARED.dbo.
    ''' </summary>
    Private Function Scalar(sSQL As String) As Object
        Using cmd As New SqlCommand(sSQL, cnLocal)
            Return cmd.ExecuteScalar()
        End Using
    End Function

    <Fact>
    Public Sub DatabaseOptionsSavedMeanTryAgain()
        Using tmr As New Timer With {.Interval = 100}, frm As New frmDatabaseOptions
            AnswerMessageBoxes(tmr)
            ' Showing the form must clear the preset value, and OK followed by Save Changes must
            ' set it back to TRYAGAIN.
            gloLookupResult = "TRYAGAIN"
            frm.Show()
            Assert.Equal("", gloLookupResult)
            frm.cboInstances.EditValue = "127.0.0.1," & iPort
            frm.txtSQLUser.EditValue = "sa"
            frm.txtSQLPassword.EditValue = sSA_PASSWORD
            frm.cmdOK.PerformClick()
            frm.cmdSaveChanges.PerformClick()
            Assert.Equal("TRYAGAIN", gloLookupResult)
            Assert.Equal(DialogResult.OK, frm.DialogResult)
        End Using
        ' tmrGo_Tick's retry reads the selected connection back from phx.cfg.
        Dim sConfig As String = AES_Decrypt(File.ReadAllText(Path.Combine(sBackupDir, "phx.cfg")), gloAESPassword)
        ' The saved text is split on ChrW(30) and the field at index 1 is dropped, so the four
        ' fields left are compared in order.
        Assert.Equal({"True", "127.0.0.1," & iPort, "sa", sSA_PASSWORD}, sConfig.Split(ChrW(30)).Where(Function(s, i) i <> 1))
    End Sub

    <Fact>
    Public Sub ProvisionalStartReachesTheLogin()
        PassTheLicenceCheck()
        Using tmr As New Timer With {.Interval = 100}
            Dim lstTexts As List(Of String) = AnswerMessageBoxes(tmr)
            Assert.Equal(DialogResult.OK, TryLogin("ADMIN", "phoenix"))
            Assert.Empty(lstTexts)
        End Using
        Assert.True(gloCurrentUser.IsAuthenticated AndAlso gloCurrentUser.IsSA AndAlso gloCurrentUser.CanCreatePractice)
        ' The row's program name matches the Application Name given in the connection string.
        Assert.Equal(1, CInt(Scalar("SELECT COUNT(*) FROM PHX_SHARED.dbo.LOGGED_IN_USERS WHERE PROGRAM_NAME = 'Phoenix' AND UID = 1")))
    End Sub

    ''' <summary>A wrong password is refused and counted; at the policy's count (10) the account is locked, the right password too.</summary>
    <Fact>
    Public Sub WrongPasswordRefusedThenLockedOut()
        PassTheLicenceCheck()
        Using tmr As New Timer With {.Interval = 100}
            Dim lstTexts As List(Of String) = AnswerMessageBoxes(tmr)
            Assert.NotEqual(DialogResult.OK, TryLogin("ADMIN", "phoenixx"))
            Assert.Equal({"Invalid Password"}, lstTexts)
            Assert.False(gloCurrentUser.IsAuthenticated)
            Assert.Equal(1, CInt(Scalar("SELECT INVALID_LOGIN_COUNT FROM PHX_SHARED.dbo.USERS WHERE QCODE = 'ADMIN'")))
            ' Nine more wrong tries (2 to 10) bring the count to the policy's 10; the list is
            ' cleared so only the lock message of the next try is left.
            For i As Integer = 2 To 10
                TryLogin("ADMIN", "wrong")
            Next
            lstTexts.Clear()
            Assert.NotEqual(DialogResult.OK, TryLogin("ADMIN", "phoenix"))
            Assert.StartsWith("This account is temporarily locked", lstTexts.Single())
        End Using
    End Sub

    <Fact>
    Public Sub PracticeCreatedAndOpenedFromTheMainWindow()
        PassTheLicenceCheck()
        Dim frmMain As frmMain2 = Global.Phoenix.My.MyProject.Forms.frmMain2
        frmMain.Show()
        ' The main window's start timer is turned off so its tick does not run alongside the
        ' test's own clicks.
        frmMain.tmrGo.Enabled = False
        Using tmr As New Timer With {.Interval = 100}
            Dim lstTexts As List(Of String) = AnswerMessageBoxes(tmr)
            ' A second handler on the same timer fills the dialogs; Tag "done" marks a form as
            ' handled so a later tick leaves it alone, while message boxes stay with the first
            ' handler.
            AddHandler tmr.Tick, Sub()
                                     For Each frm As Form In Application.OpenForms.Cast(Of Form).ToList()
                                         If Not frm.Visible OrElse frm.Tag IsNot Nothing Then Continue For
                                         If TypeOf frm Is frmLogin Then
                                             frm.Tag = "done"
                                             CType(frm, frmLogin).txtUserName.Text = "ADMIN"
                                             CType(frm, frmLogin).txtPassword.Text = "phoenix"
                                             CType(frm, frmLogin).cmdOK.PerformClick()
                                         ElseIf TypeOf frm Is frmNewPractice Then
                                             frm.Tag = "done"
                                             CType(frm, frmNewPractice).txtPracticeName.Text = "Main Street Clinic"
                                             CType(frm, frmNewPractice).cmdOK.PerformClick()
                                         ElseIf TypeOf frm Is frmOpenPractice Then
                                             frm.Tag = "done"
                                             CType(frm, frmOpenPractice).cmdOpen.PerformClick()
                                         End If
                                     Next
                                 End Sub
            frmMain.cmdLogInUser.PerformClick()
            ' After the login only the no-practices box appears, and Assert.Single below shows
            ' that New Practice and Open Practice raise none.
            Assert.Equal({"You do not currently have access to any practices. Contact your administrator."}, lstTexts)
            frmMain.cmdNewPractice.PerformClick()
            frmMain.cmdOpenPractice.PerformClick()
            Assert.Single(lstTexts)
        End Using
        ' The practice name becomes its database name, "Main Street Clinic" giving
        ' MAIN_STREET_CLINIC, and cnLocal is now connected to it.
        Assert.Equal("MAIN_STREET_CLINIC", cnLocal.Database)
        Assert.Equal("Main Street Clinic", Scalar("SELECT PRACTICE_NAME FROM PHX_SHARED.dbo.PRACTICES WHERE DATABASE_NAME = 'MAIN_STREET_CLINIC'"))
        Assert.Equal(1, CInt(Scalar("SELECT DBA FROM USER_SECURITY WHERE USER_UID = 1")))
        Assert.True(frmMain.ribPatients.Visible AndAlso frmMain.cmdClosePractice.Enabled)
        Assert.EndsWith("- MAIN_STREET_CLINIC", frmMain.Text)
        frmMain.cmdLogOutUser.PerformClick()
    End Sub

End Class
