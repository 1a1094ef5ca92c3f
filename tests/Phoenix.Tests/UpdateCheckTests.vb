' Checks the update check against a local HttpListener that serves one JSON version answer.
' CheckAgainst points the check URL setting and the shared gloLocalDataFolder at its own empty
' temporary folder and port, runs CheckForUpdateIfDueAsync synchronously, then restores the folder
' and deletes it. The two facts serve a version one revision above the application's own, and the
' same version.
Imports System.IO
Imports System.Net
Imports System.Text
Imports System.Threading
Imports Phoenix

''' <summary>
''' modUpdateCheck against a local answer to its version check (the setting UpdateVersionCheckUrl
''' points it there, as a try points it at the update server stand-in).
''' </summary>
Public Class UpdateCheckTests

    Private Shared Function CheckAgainst(sServerVersion As String) As clsUpdateManifestInfo
        ' TickCount And &HFFF is 0 to 4095, so the port falls in 18000 to 22095; low bits of 291
        ' give port 18291.
        Dim iPort As Integer = 18000 + (Environment.TickCount And &HFFF)
        Dim sFolder As String = Path.Combine(Path.GetTempPath(), "phx-update-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(sFolder)
        Using oListener As New HttpListener()
            oListener.Prefixes.Add("http://127.0.0.1:" & iPort & "/updates/")
            oListener.Start()
            ' GetContext blocks until one request arrives, so this thread answers exactly one
            ' check.
            Dim oServer As New Thread(Sub()
                                          Dim oContext = oListener.GetContext()
                                          Dim bytBody = Encoding.UTF8.GetBytes("{""version"": """ & sServerVersion & """, ""filename"": ""PhoenixSetup.exe"", ""releaseNotes"": ""Fixes"", ""mandatory"": false}")
                                          oContext.Response.OutputStream.Write(bytBody, 0, bytBody.Length)
                                          oContext.Response.Close()
                                      End Sub)
            oServer.Start()
            ' The folder is process-wide state, so the old value is saved here and put back in
            ' Finally.
            Dim sOldFolder As String = gloLocalDataFolder
            gloLocalDataFolder = sFolder
            Phoenix.My.MySettings.Default("UpdateVersionCheckUrl") = "http://127.0.0.1:" & iPort & "/updates/version-check.php"
            Try
                Return modUpdateCheck.CheckForUpdateIfDueAsync().Result
            Finally
                gloLocalDataFolder = sOldFolder
                ' The five-second limit keeps the test from hanging if no request reached the
                ' listener.
                oServer.Join(5000)
                Directory.Delete(sFolder, True)
            End Try
        End Using
    End Function

    <Fact>
    Public Sub NewerVersionOnTheServerIsOffered()
        Dim oLocal As Version = Phoenix.My.MyProject.Application.Info.Version
        Dim oManifest = CheckAgainst(New Version(oLocal.Major, oLocal.Minor, oLocal.Build, oLocal.Revision + 1).ToString())
        Assert.NotNull(oManifest)
        Assert.Equal("PhoenixSetup.exe", oManifest.strFilename)
        Assert.Equal("Fixes", oManifest.strReleaseNotes)
    End Sub

    <Fact>
    Public Sub SameVersionOnTheServerIsUpToDate()
        ' An equal version is expected to yield Nothing.
        Assert.Null(CheckAgainst(Phoenix.My.MyProject.Application.Info.Version.ToString()))
    End Sub

End Class
