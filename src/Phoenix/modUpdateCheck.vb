Imports System.IO
Imports System.Net.Http
Imports Newtonsoft.Json.Linq

Module modUpdateCheck

	Private ReadOnly STR_UPDATE_FOLDER As String = Path.Combine(gloLocalDataFolder, "Updates")
	Private Const STR_LAST_CHECK_MARKER_FILE As String = "last_update_check.txt"
	Private Const INT_CHECK_INTERVAL_DAYS As Integer = 1

	''' <summary>
	'''     Returns True if at least INT_CHECK_INTERVAL_DAYS have elapsed since the last update check.
	'''     Always returns True if the marker file does not exist (fresh install / reset).
	''' </summary>
	Private Function IsUpdateCheckDue() As Boolean
		Dim strMarkerPath As String = Path.Combine(gloLocalDataFolder, STR_LAST_CHECK_MARKER_FILE)
		If Not File.Exists(strMarkerPath) Then Return True
		Try
			Dim strContent As String = File.ReadAllText(strMarkerPath).Trim()
			Dim dtmLastCheck As DateTime
			If Not DateTime.TryParse(strContent, dtmLastCheck) Then Return True
			Return DateTime.Now.Subtract(dtmLastCheck).TotalDays >= INT_CHECK_INTERVAL_DAYS
		Catch ex As Exception
			Return True
		End Try
	End Function

	''' <summary>
	'''     Persists the current datetime to the local data folder so the interval check survives restarts.
	''' </summary>
	Private Sub WriteLastCheckMarker()
		Try
			Dim strMarkerPath As String = Path.Combine(gloLocalDataFolder, STR_LAST_CHECK_MARKER_FILE)
			File.WriteAllText(strMarkerPath, DateTime.Now.ToString("o"))
		Catch ex As Exception
		End Try
	End Sub

	''' <summary>
	'''     Returns True only when the server version is strictly greater than the running executable version.
	''' </summary>
	Private Function IsServerVersionNewer(strServerVersion As String) As Boolean
		Try
			Dim objServerVersion As New Version(strServerVersion)
			Dim objLocalVersion As Version = My.Application.Info.Version
			Return objServerVersion > objLocalVersion
		Catch ex As Exception
			Return False
		End Try
	End Function

	''' <summary>
	'''     Downloads the update file described by <paramref name="objManifest"/> from the server's
	'''     updates folder to <see cref="STR_UPDATE_FOLDER"/> inside PHX_Data and returns the local
	'''     full path of the saved file on success. Returns an empty string on failure.
	''' </summary>
	Public Async Function DownloadUpdateFileAsync(objManifest As clsUpdateManifestInfo) As Task(Of String)
		Try
			If Not Directory.Exists(STR_UPDATE_FOLDER) Then
				Directory.CreateDirectory(STR_UPDATE_FOLDER)
			End If
			Dim strSourceUrl As String = My.Settings.UpdateBaseUrl & objManifest.strFilename
			Dim strFolderFull As String = Path.GetFullPath(STR_UPDATE_FOLDER).TrimEnd(Path.DirectorySeparatorChar, Path.AltDirectorySeparatorChar) & Path.DirectorySeparatorChar
			Dim strLocalPath As String = Path.GetFullPath(Path.Combine(STR_UPDATE_FOLDER, objManifest.strFilename))
			If Not strLocalPath.StartsWith(strFolderFull, StringComparison.OrdinalIgnoreCase) Then Return ""
			Using objClient As New HttpClient()
				objClient.Timeout = TimeSpan.FromMinutes(5)
				objClient.DefaultRequestHeaders.Add("User-Agent", "Phoenix/" & My.Application.Info.Version.ToString())
				Dim bytContent As Byte() = Await objClient.GetByteArrayAsync(strSourceUrl)
				File.WriteAllBytes(strLocalPath, bytContent)
			End Using
			Return strLocalPath
		Catch ex As Exception
			Return ""
		End Try
	End Function

	''' <summary>
	'''     Checks for a newer version on the server at most once per day.
	'''     Returns a populated <see cref="clsUpdateManifestInfo"/> when an update is available,
	'''     or Nothing when up-to-date or not yet due.
	''' </summary>
	Public Async Function CheckForUpdateIfDueAsync() As Task(Of clsUpdateManifestInfo)
		If Not IsUpdateCheckDue() Then Return Nothing
		Dim objManifest As clsUpdateManifestInfo = Await FetchUpdateManifestAsync()
		WriteLastCheckMarker()
		If objManifest Is Nothing Then Return Nothing
		If Not IsServerVersionNewer(objManifest.strVersion) Then Return Nothing
		Return objManifest
	End Function

	''' <summary>
	'''     Calls the version-check endpoint on the update server and returns the manifest
	'''     values for the single active update, or nothing on any error.
	'''     The expected JSON format is:
	'''     { "version": "1.0.0.0", "filename": "Patch.zip", "releaseNotes": "...", "mandatory": false }
	''' </summary>
	Private Async Function FetchUpdateManifestAsync() As Task(Of clsUpdateManifestInfo)
		Try
			Dim strResponse As String
			Using objClient As New HttpClient()
				objClient.Timeout = TimeSpan.FromSeconds(10)
				objClient.DefaultRequestHeaders.Add("User-Agent", "Phoenix/" & My.Application.Info.Version.ToString())
				objClient.DefaultRequestHeaders.Add("Accept", "application/json")
				strResponse = Await objClient.GetStringAsync(My.Settings.UpdateVersionCheckUrl)
			End Using
			Dim objRoot As JObject = JObject.Parse(strResponse)
			Dim objResult As New clsUpdateManifestInfo()
			objResult.strVersion = CStr(objRoot("version"))
			objResult.strFilename = CStr(objRoot("filename"))
			objResult.strReleaseNotes = CStr(objRoot("releaseNotes"))
			If objRoot("mandatory") IsNot Nothing Then
				objResult.blnMandatory = CBool(objRoot("mandatory"))
			End If
			Return objResult
		Catch ex As Exception
			Return Nothing
		End Try
	End Function

End Module
