' Checks an FTP update server for newer program installer packages, downloads the chosen ones to
' the temp folder and starts the installer. Loading reads the last-check and last-update dates
' from database-level extended properties on cnLocal. CheckForUpdates lists the server, compares
' each TRXUP*.msi name's padded version with the running executable's, and adds at most one row to
' lsvFilesToDownload. cmdDownloadUpdate_Click then fetches the checked rows, and
' cmdRunUpdateNow_Click records the update date and opens the package. The caption of cmdCheckNow
' carries state between clicks, and the panels are shown by moving one to the visible area and
' parking the others at Left -1333.
Imports System.Data.SqlClient

Imports Rebex.Net

Public Class frmCheckForUpdates

#Region "Member Variables"
   ''' <summary>
   ''' Padded version (for example "0002.0010.0005") of the newest server package found so far; it
   ''' starts empty so that any newer file beats it.
   ''' </summary>
   Private strHighestExeVersion As String = ""
   ''' <summary>
   ''' File name of that newest package with its ".msi" extension removed; CheckForUpdates adds the
   ''' extension back wherever it uses the name.
   ''' </summary>
   Private sHighestExeFileName As String = ""
   

#Region "Member Variables for SQL Updates"
   Private iHighestSQVersion As Integer = -1
   Private sHighestSQFileName As String = ""
   ''' <summary>
   ''' Running executable's file version after ExeVersionToStringForSorting, set in Load; server
   ''' versions are compared with it as text.
   ''' </summary>
   Private sCurrentExeVersion As String
   Private sSQReleaseNotes As String = ""
   Private sExeReleaseNotes As String = ""

#End Region

#Region "Member Variables for Database query results"
   ''' <summary>
   ''' Both dates stay at Nothing, which is DateTime.MinValue, when the database has no readable
   ''' value; later code takes that to mean "never" and adds the property instead of updating it.
   ''' </summary>
   Private dtpLastCheck As DateTime = Nothing
   Private dtpLastUpdate As DateTime = Nothing
#End Region

#End Region
#Region "Member Variables for FTP PROCESS"
   ''' <summary>
   ''' Raised while an FTP operation runs; cmdAbort_Click only calls Abort while this is True.
   ''' </summary>
   Private blnFTPBusy As Boolean
   Private fileNames() As String
   Private asqfilesToDownload(0) As String
   Private sFileToDownload As String
#End Region

   Private ftpClient As New Ftp ' The Rebex FTP Client implementation
   Private ifileLength As Long  ' used to store file length to be downloaded
   Private _backgroundThread As Threading.Thread ' Used for threads
   Private _totalLength As Long ' used to store length of current download


   ''' <summary>
   ''' Parameterless delegate type with the same shape as OperationDone.
   ''' </summary>
   Delegate Sub OperationDoneDelegate()
   Private Sub SafeInvoke(ByVal method As [Delegate], ByVal args() As Object)
   End Sub

#Region "TransferProgress..."
   Sub TransferProgress(ByVal sender As Object, ByVal e As FtpTransferProgressEventArgs)
   End Sub

   Private Sub TransferProgressChanged_SFTP(ByVal sender As Object, ByVal e As SftpTransferProgressChangedEventArgs)
   End Sub

   ''' <summary>
   ''' Moves the progress bar in thousands of bytes, which matches how cmdDownloadUpdate_Click sets
   ''' pbProgress.Maximum from the file length.
   ''' </summary>
   Private Sub TransferProgressChanged(ByVal sender As Object, ByVal e As FtpTransferProgressEventArgs)
      Dim val As Integer
      If e.State = 0 Then                      ' Skip the progress chang
         Return
         ' For some reason when it spits out the list of files it calls this...
      End If
      Dim bytes As Long
      bytes = e.BytesTransferred

      ' Integer division, so 2,500,999 bytes gives 2500.
      val = CInt(bytes \ 1000)
      ' Needed because Maximum is rounded: a 1,499-byte file gives Maximum 1 while 1,499 \ 1000 is
      ' also 1, but rounding can also leave Maximum below the value reached, and assigning a value
      ' outside the range would throw.
      If val < pbProgress.Minimum Then         'Make sure it's within range.
         val = pbProgress.Minimum
      ElseIf val > pbProgress.Maximum Then
         val = pbProgress.Maximum
      End If
      pbProgress.Value = val
      pbProgress.Refresh()
      sbLabel.Text = "Transferred " & CType(bytes, String) & " bytes"
      statusbar.Refresh()
      Refresh()                                'Refresh the bar.
   End Sub
#End Region

   Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
      Me.Close()
   End Sub

   Private Sub StateChanged(ByVal sender As Object, ByVal e As FtpStateChangedEventArgs)
      statusbar.Text = e.NewState.ToString()
   End Sub

#Region "Check for Updates"
   Private Sub cmdCheckNow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCheckNow.Click
      Dim sAppPathAndFileName As String
      ' The button caption is the form's state: the first click checks, and CheckForUpdates then
      ' renames the button to "Download Update(s)" or "Done", so later clicks go to those cases.
      Select Case cmdCheckNow.Text
         Case "Download Update(s)"
            ' Hands the chosen file name to an external download manager in the application folder
            ' as a FILE= argument, then closes the main form and this one.
            sAppPathAndFileName = EndingSlash(IO.Path.GetDirectoryName(Application.ExecutablePath)) & "SELRABEX_Download_Manager.exe FILE=" & sFileToDownload
            Shell(sAppPathAndFileName, AppWinStyle.MinimizedFocus)
            frmMain2.Close()
            Me.Close()
            Exit Sub
         Case "Done"
            Me.Close()
         Case Else
            CheckForUpdates()
      End Select
   End Sub

   ''' <summary>
   ''' Runs the whole check on the UI thread: it connects and logs in, scans the name list for
   ''' packages newer than the running version, adds the newest as a checked MSI row, writes the
   ''' LastCheck date to the database and sets the caption for the next click.
   ''' </summary>
   Private Sub CheckForUpdates()
      Dim param As SshParameters = New SshParameters()

      Dim sUpdateAvailableMessage As String = ""
      Dim bUpdateAvailable As Boolean = False
      Dim i As Integer


      cmdCheckNow.Enabled = False
      blnFTPBusy = True
      lblCurrentStatus.Text = "Contacting Update Server..."
      ' Lets the label repaint before the FTP call blocks the UI thread; the same pattern follows
      ' each status change.
      Application.DoEvents()

      Try
         ftpClient.Connect("ftp.updates.example", 21)
      Catch ex As Exception
         MsgBox(ex.Message)
         ' On a connect or login failure the busy flag and the button are restored so the user can
         ' try again.
         blnFTPBusy = False
         cmdCheckNow.Enabled = True
         Exit Sub
      End Try

      lblCurrentStatus.Text = "Logging In..."
      Application.DoEvents()

      Try
         ftpClient.Login("UPDATE_FTP_USER", "UPDATE_FTP_PASSWORD")
      Catch ex As Exception
         lblCurrentStatus.Text = ex.Message
         Application.DoEvents()
         DisconnectQuietly()
         blnFTPBusy = False
         cmdCheckNow.Enabled = True
         Exit Sub
      End Try
      lblCurrentStatus.Text = "Login Successful"
      Application.DoEvents()

      fileNames = ftpClient.GetNameList
      For i = 0 To UBound(fileNames)
         If fileNames(i) <> "." And fileNames(i) <> ".." Then
            If fileNames(i).StartsWith("TRXUP") And fileNames(i).EndsWith(".msi") Then
               ' Both sides are padded strings, so a text comparison orders them by number; for
               ' example "0002.0010.0005" is greater than "0002.0009.0012". Names of 10 characters
               ' or fewer give "0", which sorts below any padded version.
               If GetStringVersion(fileNames(i)) > sCurrentExeVersion Then
                  'Greater, is this bigger than highest so far?
                  If GetStringVersion(fileNames(i)) > strHighestExeVersion Then
                     strHighestExeVersion = GetStringVersion(fileNames(i))
                     sHighestExeFileName = fileNames(i).Substring(0, fileNames(i).Length - 4)
                  End If
                  ' Shows the out-of-date marker as soon as any newer package is seen.
                  lblProgStatus.Image = My.Resources.redx
               End If
            End If
         End If
      Next
      If sHighestExeFileName <> "" Then
         If fileNames.Contains(sHighestExeFileName & ".msi") Then
            'automatic version
            Dim item = New ListViewItem
            ' A new item has one subitem, so this grows it to five: description, file name, type,
            ' server date and size. Other handlers find program rows by the "MSI" text in column
            ' 2.
            While item.SubItems.Count <= 4
               item.SubItems.Add("")
            End While
            item.SubItems(0).Text = "New Program Version " & getFreindlyExeVersion(sHighestExeFileName & ".msi")
            item.SubItems(1).Text = sHighestExeFileName & ".msi"
            ' Also recorded for the "Download Update(s)" case of cmdCheckNow_Click, which passes
            ' it to the download manager.
            sFileToDownload = sHighestExeFileName & ".msi"
            item.SubItems(2).Text = "MSI"
            item.SubItems(3).Text = ftpClient.GetFileDateTime(sHighestExeFileName & ".msi")
            item.SubItems(4).Text = ftpClient.GetFileLength(sHighestExeFileName & ".msi")
            item.Checked = True
            lsvFilesToDownload.Items.Add(item)
         End If
      End If

      If strHighestExeVersion <> "" Then
         'There was an update to the exe found, so auto-check that box for us.
         lblCurrentProgramVersion.Text = getFreindlyExeVersion(sHighestExeFileName & ".msi")
         ckUpdateProgram.Checked = True
         bUpdateAvailable = True
      Else
         lblCurrentProgramVersion.Text = lblProgVersion.Text
         lblProgStatus.Image = My.Resources.green_check
      End If

      'mark that we just checked.
      lblLastCheckStatus.Image = My.Resources.green_check
      lblCurrentCheck.Text = Today

      lblCurrentStatus.Text = "Disconnecting"
      Dim sCommand As String
      ' sp_addextendedproperty fails if the property already exists, and sp_updateextendedproperty
      ' fails if it does not, so the date read in Load chooses between them.
      If dtpLastCheck = Nothing Then
         sCommand = "EXECUTE sys.sp_addextendedproperty @name = N'LastCheck', @value = @value;"
      Else
         sCommand = "EXEC sys.sp_updateextendedproperty @name = N'LastCheck',@value = @value"
      End If

      Using oCommand As New SqlCommand(sCommand, cnLocal)
         ' Stored as the date's text in the current culture; Load reads it back through IsDate.
         oCommand.Parameters.AddWithValue("@value", CStr(Today))
         Try
            oCommand.ExecuteNonQuery()
         Catch ex As Exception
            MsgBox(ex.Message)
         End Try
      End Using

      Application.DoEvents()

      'close that down.
      ftpClient.Disconnect()
      'tell the user it was done
      lblCurrentStatus.Text = "All Done!"
      Application.DoEvents()

      If bUpdateAvailable Then
         cmdCheckNow.Text = "Download Update(s)"
      Else
         cmdCheckNow.Text = "Done"
      End If
      cmdCheckNow.Enabled = True
   End Sub

   ''' <summary>
   ''' Refuses to start while a thread is recorded, gives the thread a fresh Ftp client with the
   ''' state handler attached, and minimizes the form until OperationDone restores it.
   ''' </summary>
   Private Sub StartBackgroundThread(ByVal threadStart As Threading.ThreadStart)

      If _backgroundThread IsNot Nothing Then
         MessageBox.Show("Another background transfer is active.", "Error")
         Return
      End If
      ftpClient = New Ftp
      AddHandler ftpClient.StateChanged, AddressOf StateChanged
      _backgroundThread = New Threading.Thread(threadStart)
      _backgroundThread.Start()
      Me.WindowState = FormWindowState.Minimized

   End Sub

   ''' <summary>
   ''' Hides the progress bar, restores the window and swaps the download panel out for the
   ''' run-updates panel.
   ''' </summary>
   Private Sub OperationDone()
      pbProgress.Visible = False
      lblCurrentStatus.Text = "Download Complete!"
      Me.WindowState = FormWindowState.Normal
      pnl2.Left = -1333
      pnl3.Left = 12

   End Sub

#Region "Button clicks"
   ''' <summary>
   ''' Aborts a running transfer if one is marked busy, then closes the form either way; an error
   ''' from Abort is shown but does not stop the close.
   ''' </summary>
   Private Sub cmdAbort_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancelDownload.Click
      'Exit subroutine when FTP class is not busy transfering data.
      If blnFTPBusy = True Then
         Try
            statusbar.Text = "Aborting"
            ftpClient.Abort()
         Catch ex As Exception
            MsgBox(ex.Message)
         End Try
      End If
      Me.Close()
   End Sub

#End Region
#End Region

   ''' <summary>
   ''' Opens a new FTP session, downloads the checked files into the user's temp folder and then
   ''' shows the run-updates panel with fresh counts.
   ''' </summary>
   Private Sub cmdDownloadUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDownloadUpdate.Click
      Dim i As Integer
      blnFTPBusy = True
      'First Check if any checkboxes are checked...
      If lsvFilesToDownload.CheckedItems.Count = 0 Then
         MsgBox("No files selected for download")
         Exit Sub
      End If
      lblCurrentStatus.Text = "Downloading new update file"
      Application.DoEvents()
      ' A new client is created because CheckForUpdates disconnected the previous one.
      ftpClient = New Ftp()
      AddHandler ftpClient.StateChanged, AddressOf StateChanged

      Try
         ftpClient.Connect("ftp.updates.example", 21)
      Catch ex As Exception
         MsgBox(ex.Message)
         Exit Sub
      End Try

      lblCurrentStatus.Text = "Logging In..."
      Application.DoEvents()

      Try
         ftpClient.Login("UPDATE_FTP_USER", "UPDATE_FTP_PASSWORD")
      Catch ex As Exception
         lblCurrentStatus.Text = ex.Message
         Application.DoEvents()
         DisconnectQuietly()
         blnFTPBusy = False
         Exit Sub
      End Try
      lblCurrentStatus.Text = "Login Successful"
      Application.DoEvents()

      Try
      For i = 0 To lsvFilesToDownload.CheckedItems.Count - 1
         sFileToDownload = lsvFilesToDownload.Items(i).SubItems(1).Text
         ifileLength = ftpClient.GetFileLength(sFileToDownload)
         ' Scales the bar to thousands of bytes to match TransferProgressChanged; CType rounds, so
         ' 2,500,500 bytes gives 2500 (half rounds to even).
         pbProgress.Maximum = CType(ifileLength / 1000, Integer)
         pbProgress.Minimum = 0
         pbProgress.Visible = True
         pbProgress.Value = 0
         lblDownloadSize.Text = ifileLength


         ' Removes an older copy of the same name first so that the downloaded file replaces it.
         If IO.File.Exists(EndingSlash(IO.Path.GetTempPath) & sFileToDownload) Then Kill(EndingSlash(IO.Path.GetTempPath) & sFileToDownload)
         lblCurrentStatus.Text = " while downloading " & sFileToDownload
         Application.DoEvents()
         ftpClient.GetFile(sFileToDownload, EndingSlash(IO.Path.GetTempPath()) & sFileToDownload)


      Next
      Catch ex As Exception
         lblCurrentStatus.Text = ex.Message
         Application.DoEvents()
         DisconnectQuietly()
         blnFTPBusy = False
         Exit Sub
      End Try
      'close that down.
      ftpClient.Disconnect()
      blnFTPBusy = False
      sbLabel.Text = "Status:"
      lblCurrentStatus.Text = " Download(s) Complete "
      ' Recounts what is now in the temp folder, which sets the labels and enables the run buttons
      ' on the next panel.
      CheckForUpdateFileCount()
      pnl2.Left = -1333
      pnl3.Left = 4
      Exit Sub
   End Sub

   ''' <summary>
   ''' Takes the first row whose type is "MSI", stamps LastUpdate in the database the same way
   ''' CheckForUpdates stamps LastCheck, opens the downloaded package from the temp folder through
   ''' its file association, and closes the application. If no row has type MSI, nothing happens.
   ''' </summary>
   Private Sub cmdRunUpdateNow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRunProgramUpdateNow.Click
      Dim strProgFile As String = ""
      Dim sCommand As String
      Dim item As ListViewItem
      For Each item In Me.lsvFilesToDownload.Items
         If item.SubItems(2).Text = "MSI" Then
            strProgFile = item.SubItems(1).Text
            Exit For
         End If
      Next
      If strProgFile <> "" Then
         If dtpLastUpdate = Nothing Then
            sCommand = "EXECUTE sys.sp_addextendedproperty @name = N'LastUpdate', @value = @value;"
         Else
            sCommand = "EXEC sys.sp_updateextendedproperty @name = N'LastUpdate',@value = @value"
         End If

         Using oCommand As New SqlCommand(sCommand, cnLocal)
            oCommand.Parameters.AddWithValue("@value", CStr(Today))
            Try
               oCommand.ExecuteNonQuery()
            Catch ex As Exception
               MsgBox(ex.Message)
            End Try
         End Using
         System.Diagnostics.Process.Start(EndingSlash(IO.Path.GetTempPath) & strProgFile)
         frmMain2.Close()
         Me.Close()
      End If


   End Sub

   Private Sub frmCheckForUpdates_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
      Dim sAppPath As String

      ' Shown as a child window of frmMain2, which the update buttons also close.
      Me.MdiParent = frmMain2

      sAppPath = Application.ExecutablePath

      Dim versionInfo As FileVersionInfo = System.Diagnostics.FileVersionInfo.GetVersionInfo(sAppPath)
      lblProgVersion.Text = versionInfo.FileVersion
      ' Padded with "." as the separator so it can be compared as text with versions taken from
      ' file names.
      sCurrentExeVersion = ExeVersionToStringForSorting(versionInfo.FileVersion, ".")
      ' Call the Database:
      Using oCommand As New SqlCommand("SELECT Value FROM sys.extended_properties WHERE class = 0 and name = 'LastCheck'", cnLocal)

         Try

            Using oDataReader As SqlDataReader = oCommand.ExecuteReader

               If oDataReader.HasRows Then
                  oDataReader.Read()
                  ' The value comes back as the text written by CheckForUpdates; a value that is
                  ' not a date leaves the field at Nothing and the label at "Never".
                  If IsDate(oDataReader(0)) Then
                     dtpLastCheck = oDataReader(0)
                  End If

               End If
            End Using

         Catch ex As Exception
            MsgBox(ex.Message)
         End Try
      End Using
      If dtpLastCheck = Nothing Then
         lblLastCheck.Text = "Never"
      Else
         lblLastCheck.Text = dtpLastCheck.ToShortDateString()
      End If

      Using oCommand As New SqlCommand("SELECT Value FROM sys.extended_properties WHERE class = 0 and name = 'LastUpdate'", cnLocal)
         Try
            Using oDataReader As SqlDataReader = oCommand.ExecuteReader

               If oDataReader.HasRows Then
                  oDataReader.Read()
                  If IsDate(oDataReader(0)) Then
                     dtpLastUpdate = oDataReader(0)
                  End If

               End If
            End Using

         Catch ex As Exception
            MsgBox(ex.Message)

         End Try
      End Using
      If dtpLastUpdate = Nothing Then
         lblLastUpdated.Text = "Never"
      Else
         lblLastUpdated.Text = dtpLastUpdate.ToShortDateString()
      End If

      dtpWarnAgain.Value = DateAdd(DateInterval.Day, 30, Today)
      ckDontAsk.Checked = False
      If dtpLastCheck = Nothing Then
         lblItHasBeen.Text = "You have never checked for updates since you installed this program. Press the Check Now Button to Continue"
      Else
         ' Whole days between the last check and today; a stored date later than today gives a
         ' negative count, which matches no case and leaves the label text unchanged.
         Select Case DateDiff(DateInterval.Day, dtpLastCheck, Today)
            Case 0
               lblItHasBeen.Text = "You last checked for updates today. Press the Check Now Button to Continue"
            Case 1
               lblItHasBeen.Text = "It has been one day since you last checked for updates. Press the Check Now Button to Continue"
            Case > 1
               lblItHasBeen.Text = "It has been " & DateDiff(DateInterval.Day, dtpLastCheck, Today) & " days since you last checked for updates. Press the Check Now Button to Continue"
         End Select
      End If
      ' This is called by the startup process rather than the user. so it has a special MDIFORM... 
      If gloFormLoadModifier = "UPDATESFOUND" Then
         ' look and see fi any files have been found
         CheckForUpdateFileCount()
         pnl1.Left = -1333
         pnl2.Left = -1333
         pnl3.Left = 12
      Else
         'Looking for updates mode...
         pnl1.Left = 12
         pnl2.Left = -1333
         pnl3.Left = -1333
      End If


   End Sub

   Private Sub lblCurrentProgramVersion_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblCurrentProgramVersion.LinkClicked
      ' Display Release Notes, which are...
      lblReleaseNotes.Text = "Release Notes for Program Update Version " & strHighestExeVersion
      txtReleaseNotes.Text = sExeReleaseNotes
      ' The release notes panel is shown by moving it into view; cmdBack_Click moves it off again.
      pnlReleaseNotes.Left = 12

   End Sub

#Region "Run Updates Now"
   Private Sub cmdBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBack.Click
      pnlReleaseNotes.Left = -1333
   End Sub
#End Region
   Private Sub lblCurrentDataVersion_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
      ' Display Release Notes, which are...
      lblReleaseNotes.Text = "Release Notes for Data Content Update " & CType(iHighestSQVersion, String)
      txtReleaseNotes.Text = sSQReleaseNotes
      pnlReleaseNotes.Left = 12

   End Sub

   Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
      Me.Close()

   End Sub
#Region "Utilities"

   Private Function ExeVersionToStringForSorting(ByVal strVersion As String, ByVal strSeparator As String) As String
      Dim strVersions As String()
      Dim i As Integer
      strVersions = Split(strVersion, strSeparator)

      For i = 0 To UBound(strVersions)
         Select Case strVersions(i).Length
            Case 0
               strVersions(i) = "0000"
            Case 1
               strVersions(i) = "000" & strVersions(i)
            Case 2
               strVersions(i) = "00" & strVersions(i)
            Case 3
               strVersions(i) = "0" & strVersions(i)
         End Select
      Next

      Return Join(strVersions, ".")
   End Function

   ''' <summary>
   ''' Drops the first five characters and the last four, then converts what is left; for example
   ''' "TRXUP12345.sql" gives 12345. Short or non-numeric names give 0.
   ''' </summary>
   Private Function GetNumericVersion(ByVal strFileName As String) As Integer
      ' Should be TRXUPdddd.sql
      ' Should be TRXUPdddd.exe where ddddd means 5 digit number
      If strFileName.Length > 10 Then
         Dim val As String = strFileName.Substring(5)
         val = val.Substring(0, val.Length - 4)
         If IsNumeric(val) Then
            Return CInt(val)
         End If
      End If
      Return 0
   End Function

   ''' <summary>
   ''' Drops the first six characters and the last five, then pads the "_"-separated parts; for
   ''' example "TRXUP_2_10_5_.msi" gives "2_10_5" and then "0002.0010.0005".
   ''' </summary>
   Private Function GetStringVersion(ByVal strFileName As String) As String
      If strFileName.Length > 10 Then
         Dim val As String = strFileName.Substring(6)
         val = val.Substring(0, val.Length - 5)
         Return ExeVersionToStringForSorting(val, "_")
      End If
      Return "0"
   End Function

   ''' <summary>
   ''' Uses the same slicing as GetStringVersion without padding, so "TRXUP_2_10_5_.msi" gives
   ''' "2.10.5"; names of 10 characters or fewer give an empty string.
   ''' </summary>
   Private Function getFreindlyExeVersion(ByVal strFileName As String) As String
      ' Friendly version
      If strFileName.Length > 10 Then
         strFileName = strFileName.Substring(6)
         strFileName = strFileName.Substring(0, strFileName.Length - 5)
         strFileName = Replace(strFileName, "_", ".")
         Return strFileName
      End If
      Return ""
   End Function
#End Region

#Region "Download Manager Stuff?"
   ''' <summary>
   ''' Keeps the checked state of every MSI row in step with the checkbox, and so decides whether
   ''' cmdDownloadUpdate_Click fetches the program package.
   ''' </summary>
   Private Sub ckUpdateProgram_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckUpdateProgram.CheckedChanged
      Dim i As Integer
      ' For each item in here, update the lsvFilesToDownload.checkeditems.add or .remove
      For i = 0 To lsvFilesToDownload.Items.Count - 1
         If lsvFilesToDownload.Items(i).SubItems(2).Text = "MSI" Then
            If ckUpdateProgram.Checked Then
               lsvFilesToDownload.Items(i).Checked = True
            Else
               lsvFilesToDownload.Items(i).Checked = False

            End If
         End If
      Next
   End Sub

   ''' <summary>
   ''' Unchecks every row whose type is "SQL", whatever the checkbox state is.
   ''' </summary>
   Private Sub ckUpdateData_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
      Dim i As Integer
      ' For each item in here, update the lsvFilesToDownload.checkeditems.add or .remove
      For i = 0 To lsvFilesToDownload.Items.Count - 1
         If lsvFilesToDownload.Items(i).SubItems(2).Text = "SQL" Then
            lsvFilesToDownload.Items(i).Checked = False
         End If
      Next
   End Sub

#End Region

   ''' <summary>
   ''' Counts waiting updates by looking in the temp folder, not in the list, so files left by
   ''' earlier sessions also count.
   ''' </summary>
   Private Sub CheckForUpdateFileCount()
      Dim iFileCount As Integer
      Dim iSQLUpdateCount As Integer

      Dim dir As New IO.DirectoryInfo(EndingSlash(IO.Path.GetTempPath))

      iSQLUpdateCount = dir.GetFiles("*.sql").Count


      iFileCount = dir.GetFiles("TRXUP*.msi").Count
      ' Any number of matching packages shows the text "1 Program Update Found".
      If iFileCount > 0 Then
         gbProgUpdates.Text = "1 Program Update Found"
         cmdRunProgramUpdateNow.Enabled = True
      Else
         gbProgUpdates.Text = "No Program Updates Found"
         cmdRunProgramUpdateNow.Enabled = False
      End If

      Select Case iSQLUpdateCount
         Case 0
            gbDataUpdates.Text = "No Data Updates Were Found"
            cmdRunDataUpdates.Enabled = False
         Case 1
            gbDataUpdates.Text = "One Data Update Was Found"
            cmdRunDataUpdates.Enabled = True
         Case > 1
            gbDataUpdates.Text = iSQLUpdateCount & " Data Updates Were Found"
            cmdRunDataUpdates.Enabled = True
      End Select
   End Sub

   ''' <summary>
   ''' Swallows errors so that cleanup after a failed connect or download cannot replace the error
   ''' the user was already shown.
   ''' </summary>
   Private Sub DisconnectQuietly()
      Try
         ftpClient.Disconnect()
      Catch ex As Exception
      End Try
   End Sub

End Class
