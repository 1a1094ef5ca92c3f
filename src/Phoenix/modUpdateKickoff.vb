' Decides at startup whether to offer an update and carries out the user's choice.
' RunStartupUpdateCheckAsync passes any manifest it gets to HandleUpdateAvailableAsync, which
' skips the prompt for a non-mandatory version that was skipped or snoozed, and otherwise shows
' the dialog. Snooze and skip choices persist as KEY=VALUE lines in a prompt-state file, which
' each check re-reads. Installing runs in a fixed order: download, clear prompt state, write the
' status file, start the watcher, then exit the application.
Option Strict On
Option Explicit On
Option Infer Off

Imports System.Diagnostics
Imports System.IO
Imports System.Windows.Forms

Module modUpdateKickoff

    '===========================================================================
    ' Orchestrates what happens once an update is available:
    '   - prompt the user (install now, snooze, skip this version)
    '   - on install: download, write status file, launch watcher, exit PHX.exe
    '===========================================================================

    Private Const STR_PROMPT_STATE_FILE As String = "update_prompt_state.txt"
    Private Const INT_SNOOZE_HOURS As Integer = 24

    ''' <summary>
    ''' These ReadOnly paths are computed once, when the module is first used, so gloLocalDataFolder
    ''' must already hold its final value by then.
    ''' </summary>
    Private ReadOnly STR_UPDATE_FOLDER As String =
        Path.Combine(gloLocalDataFolder, "Updates")
    Private ReadOnly STR_STATUS_FILE_PATH As String =
        Path.Combine(STR_UPDATE_FOLDER, "update_status.txt")
    Private ReadOnly STR_INSTALL_LOG_PATH As String =
        Path.Combine(STR_UPDATE_FOLDER, "install_log.txt")
    Private ReadOnly STR_WATCHER_EXE_PATH As String =
        Path.Combine(Application.StartupPath, "PhoenixUpdateWatcher.exe")

    '-------------------------------------------------------------------------------
    ' Write the status file read by the watcher, and launch the watcher with the
    ' status file path and the path of PHX.exe.
    '-------------------------------------------------------------------------------
    Private Sub WriteStatusFile(ByVal objManifest As clsUpdateManifestInfo)
        If Not Directory.Exists(STR_UPDATE_FOLDER) Then Directory.CreateDirectory(STR_UPDATE_FOLDER)

        ' The status file uses the same KEY=VALUE line format as the prompt state. STATE starts as
        ' PENDING and EXITCODE is left blank. STARTED uses the round-trip "o" format.
        Dim strContents As String =
            "STATE=PENDING" & Environment.NewLine &
            "VERSION=" & objManifest.strVersion & Environment.NewLine &
            "STARTED=" & DateTime.Now.ToString("o") & Environment.NewLine &
            "EXITCODE=" & Environment.NewLine &
            "LOGPATH=" & STR_INSTALL_LOG_PATH & Environment.NewLine

        ' WriteAllText replaces any earlier status file, so only the latest install attempt is
        ' recorded.
        File.WriteAllText(STR_STATUS_FILE_PATH, strContents)
    End Sub

    Private Sub LaunchWatcher()
        Dim objPsi As New ProcessStartInfo(STR_WATCHER_EXE_PATH)
        ' Each path is wrapped in double quotes so that install folders containing spaces still
        ' arrive as exactly two arguments: the status file first, then PHX.exe.
        objPsi.Arguments = """" & STR_STATUS_FILE_PATH & """ """ &
            Path.Combine(Application.StartupPath, "PHX.exe") & """"
        objPsi.WorkingDirectory = Application.StartupPath

        Process.Start(objPsi)
    End Sub

    '-------------------------------------------------------------------------------
    ' Prompt state persistence - avoids pestering user for 24 hours after snooze
    '-------------------------------------------------------------------------------
    Private Function ReadPromptState() As Dictionary(Of String, String)
        Dim dicState As New Dictionary(Of String, String)
        Dim strStateFile As String = Path.Combine(gloLocalDataFolder, STR_PROMPT_STATE_FILE)

        ' A missing file gives an empty dictionary, which reads as "not skipped, not snoozed".
        If Not File.Exists(strStateFile) Then Return dicState

        Try
            Dim astrLines() As String = File.ReadAllLines(strStateFile)
            For i As Integer = 0 To astrLines.Length - 1
                Dim strLine As String = astrLines(i)
                Dim intEq As Integer = strLine.IndexOf("="c)
                ' Lines with no "=" or a leading "=" (empty key) are dropped. For a repeated key
                ' the last line wins, so "SKIP_VERSION=1.2" followed by "SKIP_VERSION=1.3" yields
                ' 1.3.
                If intEq > 0 Then
                    dicState(strLine.Substring(0, intEq).Trim()) = strLine.Substring(intEq + 1).Trim()
                End If
            Next
        Catch ex As Exception
            ' Ignore read errors - treat as no state
        End Try

        Return dicState
    End Function

    Private Sub WritePromptState(ByVal dicState As Dictionary(Of String, String))
        Dim strStateFile As String = Path.Combine(gloLocalDataFolder, STR_PROMPT_STATE_FILE)
        Dim lstLines As New List(Of String)

        For Each strKey As String In dicState.Keys
            lstLines.Add(strKey & "=" & dicState(strKey))
        Next

        ' Rewrites the whole file from the dictionary, so callers must read, modify and write back
        ' to keep the other key.
        File.WriteAllLines(strStateFile, lstLines)
    End Sub

    Private Function IsVersionSkipped(ByVal strVersion As String) As Boolean
        Dim dicState As Dictionary(Of String, String) = ReadPromptState()
        ' Only one skipped version is stored, and it must match the manifest string exactly;
        ' skipping 2.1 after 2.0 makes 2.0 promptable again.
        Return dicState.ContainsKey("SKIP_VERSION") AndAlso
               dicState("SKIP_VERSION") = strVersion
    End Function

    Private Sub SetVersionSkipped(ByVal strVersion As String)
        Dim dicState As Dictionary(Of String, String) = ReadPromptState()
        dicState("SKIP_VERSION") = strVersion
        ' Skipping drops any pending snooze, so the two states never coexist after a skip.
        dicState.Remove("SNOOZE_UNTIL")
        WritePromptState(dicState)
    End Sub

    Private Function IsSnoozeActive() As Boolean
        Dim dicState As Dictionary(Of String, String) = ReadPromptState()
        If Not dicState.ContainsKey("SNOOZE_UNTIL") Then Return False

        Dim dtmUntil As DateTime
        ' An unparseable timestamp counts as no snooze, so the prompt shows rather than staying
        ' silent.
        If Not DateTime.TryParse(dicState("SNOOZE_UNTIL"), dtmUntil) Then Return False

        Return DateTime.Now < dtmUntil
    End Function

    Private Sub SetSnoozeUntilLater()
        Dim dicState As Dictionary(Of String, String) = ReadPromptState()
        ' Snoozing at 09:00 stores 09:00 the following day; prompts before then are suppressed.
        dicState("SNOOZE_UNTIL") = DateTime.Now.AddHours(INT_SNOOZE_HOURS).ToString("o")
        WritePromptState(dicState)
    End Sub

    Private Sub ClearPromptState()
        Dim strStateFile As String = Path.Combine(gloLocalDataFolder, STR_PROMPT_STATE_FILE)
        Try
            If File.Exists(strStateFile) Then File.Delete(strStateFile)
        Catch ex As Exception
            ' Ignore
        End Try
    End Sub

    '-------------------------------------------------------------------------------
    ' Startup entry point.
    '-------------------------------------------------------------------------------
    Public Async Function RunStartupUpdateCheckAsync() As Task
        Try
            ' A null manifest means nothing to offer, so the prompt path is skipped.
            Dim objManifest As clsUpdateManifestInfo = Await CheckForUpdateIfDueAsync()

            If objManifest IsNot Nothing Then
                Await HandleUpdateAvailableAsync(objManifest)
            End If
        Catch ex As Exception
            ' Because the handler is awaited inside this Try, failures in prompting, downloading
            ' or launching the watcher also end up in this message box.
            MessageBox.Show("Update check/kickoff failed: " & ex.Message & Environment.NewLine & Environment.NewLine & ex.StackTrace)
        End Try
    End Function

    '-------------------------------------------------------------------------------
    ' Update available: show prompt, handle result.
    '-------------------------------------------------------------------------------
    Public Async Function HandleUpdateAvailableAsync(ByVal objManifest As clsUpdateManifestInfo) As Task
        ' Check if user already skipped this version or snoozed (unless mandatory)
        If Not objManifest.blnMandatory Then
            ' Mandatory updates bypass both checks and are always prompted.
            If IsVersionSkipped(objManifest.strVersion) Then Exit Function
            If IsSnoozeActive() Then Exit Function
        End If

        ' Show update available prompt
        Dim objPrompt As New frmUpdateAvailable(objManifest)
        objPrompt.ShowDialog()

        ' Handle result
        Select Case objPrompt.PromptResult
            Case enmUpdatePromptResult.InstallNow
                Await InstallUpdateNowAsync(objManifest)

            Case enmUpdatePromptResult.Snooze
                SetSnoozeUntilLater()

            Case enmUpdatePromptResult.SkipThisVersion
                SetVersionSkipped(objManifest.strVersion)
        End Select
    End Function

    '-------------------------------------------------------------------------------
    ' User clicked Install Now: download update, start watcher, exit PHX.exe.
    '-------------------------------------------------------------------------------
    Private Async Function InstallUpdateNowAsync(ByVal objManifest As clsUpdateManifestInfo) As Task
        ' Download update file from manifest URL
        Dim strTempFile As String = Await DownloadUpdateFileAsync(objManifest)

        ' An empty path signals a failed download. Returning here leaves the prompt state
        ' untouched and writes no status file.
        If strTempFile = "" Then
            MessageBox.Show("The update file could not be downloaded. Please check your internet connection and try again later.", "Phoenix Update", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Function
        End If

        ' Prompt state is cleared before exiting so that a stale snooze or skip does not outlive
        ' this install.
        ClearPromptState()
        ' The status file must exist before the watcher starts, because its path is passed to the
        ' watcher on the command line.
        WriteStatusFile(objManifest)
        LaunchWatcher()

        ' Exit PHX to release file locks for the installer
        Application.Exit()
    End Function

End Module
