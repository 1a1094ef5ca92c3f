' Runs the first-start restore and the cloning of a new practice against a private server process
' that each test starts and tears down. OnEmptyServer makes sure the shared cluster is up,
' launches a server on a free port with its own backup folder, and points the global cnLocal at
' master there. It then runs the test body and afterwards puts cnLocal back, kills the server,
' drops its PostgreSQL database and deletes the folder. Scalar and TableNames go through whatever
' cnLocal is at the time, so they reach the private server only while a test body runs.
Imports System.Data.SqlClient
Imports System.IO
Imports Phoenix

''' <summary>
''' The first start on an empty server: modPhxStartup.RunStartupChecks restores PHX_SHARED and PHX_TEMPLATE
''' from the seed backups in the server's backup folder, and frmNewPractice.CreatePracticeDatabase clones
''' PHX_TEMPLATE by BACKUP and RESTORE. Each test runs a SQL Server stand-in of its own on a free port (its own
''' PostgreSQL database and backup folder, the seed backups made from src/Phoenix/db), on the cluster that
''' stubs/SqlServer/start.sh runs.
''' </summary>
Public Class SeedRestoreTests

    ' Runs oCheck with cnLocal on master of an empty server; sSharedSeedFrom, when given, is copied over
    ' PHX_SHARED_SEED.bak first.
    Private Shared Sub OnEmptyServer(oCheck As Action, Optional sSharedSeedFrom As String = "")
        Dim sRepo As String = TestDatabase.RepositoryFolder()
        ' The default port is read from PHX_SQL_PORT, else 1433; start.sh is run, and awaited,
        ' only when nothing answers there.
        If Not TestDatabase.ServerAnswers(CInt(If(Environment.GetEnvironmentVariable("PHX_SQL_PORT"), "1433"))) Then
            Process.Start("bash", """" & Path.Combine(sRepo, "stubs", "SqlServer", "start.sh") & """").WaitForExit()
        End If
        ' Binding to port 0 lets the system choose an unused port, and the listener is stopped at
        ' once so the server can take that port.
        Dim oFree As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        oFree.Start()
        Dim iPort As Integer = CType(oFree.LocalEndpoint, Net.IPEndPoint).Port
        oFree.Stop()
        ' A random suffix keeps repeated runs apart; the same name serves as the PostgreSQL
        ' database and the temp folder.
        Dim sName As String = "phx_seedtest_" & Guid.NewGuid().ToString("N").Substring(0, 8)
        Dim sBackupDir As String = Path.Combine(Path.GetTempPath(), sName)
        Dim sScripts As String = Path.Combine(sRepo, "src", "Phoenix", "db")
        Directory.CreateDirectory(sBackupDir)
        ' Each seed entry maps a backup file name to the SQL script it is built from.
        Dim oInfo As New ProcessStartInfo("dotnet", String.Format("""{0}"" --port {1} --pg ""Host=127.0.0.1;Port=5432;Username=postgres;Database={2};Pooling=false"" --backup-dir ""{3}"" --seed-backups ""PHX_SHARED_SEED.bak={4}/PHX_SHARED.sql;PHX_TEMPLATE.bak={4}/PHX_TEMPLATE.sql""",
            Path.Combine(sRepo, "stubs", "SqlServer", "bin", "Debug", "net10.0", "SqlServer.dll"), iPort, sName, sBackupDir, sScripts))
        oInfo.UseShellExecute = False
        Dim oServer As Process = Process.Start(oInfo)
        ' cnLocal is shared by the whole program, so the caller's connection is kept here and
        ' restored in Finally.
        Dim cnKeep As SqlConnection = cnLocal
        Try
            ' Polls every 250 ms for up to 60 seconds; if the server never answers, the Open below
            ' fails and the Finally still cleans up.
            Dim dtUntil As Date = Now.AddSeconds(60)
            Do Until TestDatabase.ServerAnswers(iPort) OrElse Now > dtUntil
                Threading.Thread.Sleep(250)
            Loop
            ' For example, "PHX_TEMPLATE.bak" copied over PHX_SHARED_SEED.bak makes the shared
            ' seed really a template backup.
            If sSharedSeedFrom <> "" Then File.Copy(Path.Combine(sBackupDir, sSharedSeedFrom), Path.Combine(sBackupDir, "PHX_SHARED_SEED.bak"), True)
            cnLocal = New SqlConnection("Data Source=127.0.0.1," & iPort & ";Initial Catalog=master;User ID=sa;Password=Phx!Sa2026;Application Name=Phoenix;Pooling=false")
            cnLocal.Open()
            oCheck()
        Finally
            ' Only a connection made here is disposed; if the failure came before the swap,
            ' cnLocal is still the caller's and is left open.
            If cnLocal IsNot cnKeep Then cnLocal.Dispose()
            cnLocal = cnKeep
            oServer.Kill()
            oServer.WaitForExit()
            ' --force drops the database even if connections are still open.
            Process.Start("/usr/lib/postgresql/15/bin/dropdb", "-h 127.0.0.1 -U postgres --force " & sName).WaitForExit()
            Directory.Delete(sBackupDir, True)
        End Try
    End Sub

    Private Shared Function Scalar(sSQL As String) As Object
        Using cmd As New SqlCommand(sSQL, cnLocal)
            Return cmd.ExecuteScalar()
        End Using
    End Function

    ' The tables of a database, by name, as one line.
    Private Shared Function TableNames(sDatabase As String) As String
        Dim lstNames As New List(Of String)
        cnLocal.ChangeDatabase(sDatabase)
        Using cmd As New SqlCommand("SELECT TABLE_NAME FROM INFORMATION_SCHEMA.TABLES ORDER BY TABLE_NAME", cnLocal)
            Using rdr As SqlDataReader = cmd.ExecuteReader()
                While rdr.Read()
                    lstNames.Add(rdr.GetString(0))
                End While
            End Using
        End Using
        ' Switching back to master leaves the connection where OnEmptyServer put it for the
        ' queries that follow.
        cnLocal.ChangeDatabase("master")
        ' Names arrive sorted, so two databases compare with one string equality, e.g. "A,B"
        ' against "A,B".
        Return String.Join(",", lstNames)
    End Function

    <Fact>
    Public Sub FirstStartRestoresTheSeedsAndNewPracticeClonesTheTemplate()
        OnEmptyServer(Sub()
                          ' No serial yet, so the registration wizard comes next.
                          Assert.Equal(modPhxStartup.StartupDecision.ShowWizard, modPhxStartup.RunStartupChecks().eDecision)
                          Assert.Equal(2, CInt(Scalar("SELECT COUNT(*) FROM sys.databases WHERE name IN ('PHX_SHARED', 'PHX_TEMPLATE')")))
                          Assert.Equal("ADMIN", CStr(Scalar("SELECT QCODE FROM PHX_SHARED.dbo.USERS WHERE UID = 1")))
                          Using frm As New frmNewPractice
                              Assert.True(frm.CreatePracticeDatabase("SEEDTEST_PRACTICE"))
                          End Using
                          Assert.Contains("PICKLIST_HEADERS", TableNames("SEEDTEST_PRACTICE"))
                          ' Equal strings mean the clone has the very same set of tables as the
                          ' template.
                          Assert.Equal(TableNames("PHX_TEMPLATE"), TableNames("SEEDTEST_PRACTICE"))
                          Assert.Equal(CInt(Scalar("SELECT COUNT(*) FROM PHX_TEMPLATE.dbo.PICKLIST_HEADERS")), CInt(Scalar("SELECT COUNT(*) FROM SEEDTEST_PRACTICE.dbo.PICKLIST_HEADERS")))
                      End Sub)
    End Sub

    <Fact>
    Public Sub SeedBackupOfAnotherDatabaseIsRefused()
        OnEmptyServer(Sub()
                          ' The shared seed holds the template's backup here, so startup must
                          ' fail, name the database the backup came from, and create no
                          ' PHX_SHARED.
                          Dim oResult As modPhxStartup.clsStartupResult = modPhxStartup.RunStartupChecks()
                          Assert.Equal(modPhxStartup.StartupDecision.StartupFailed, oResult.eDecision)
                          Assert.Contains("is a backup of 'PHX_TEMPLATE'", oResult.sMessage)
                          Assert.Equal(0, CInt(Scalar("SELECT COUNT(*) FROM sys.databases WHERE name = 'PHX_SHARED'")))
                      End Sub, "PHX_TEMPLATE.bak")
    End Sub

End Class
