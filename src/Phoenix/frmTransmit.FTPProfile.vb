' Runs one EDI connection profile over SFTP, FTPS or plain FTP: it connects, logs in, uploads
' queued ANSI files, downloads matching remote files into the database, then disconnects.
' RunFTPProfile drives the whole sequence, reading connection details from form controls and the
' tblFTPConnectionInfo table. The shared ftpClient or sftpClient stays connected across every
' step, and blnUseSFTP picks which one each call uses. blnFTPBusy is raised once validation passes
' and is lowered on every later exit. Progress goes to lstStatus through AddListBoxMessage; most
' step failures are logged and skipped rather than ending the run.
Imports System.Text
Imports System.Net.Sockets
Imports System.IO
Imports Rebex.Net
Imports Rebex.IO
Imports System.Security.Cryptography.X509Certificates
Imports System.Net.Security
Imports System.Security.Cryptography

Partial Public Class frmTransmit
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns False only when validation, connection or login fails; once logged in it always
    ''' returns True, even if single uploads, directory changes or downloads failed, since those
    ''' errors are only reported.
    ''' </summary>
    Private Function RunFTPProfile(ByVal iEDIUID As Integer, ByVal lstFilesToUploadUIDs As List(Of Integer)) As Boolean

        Dim blnUseSFTP As Boolean
        Dim blnUseFTPS As Boolean

        Dim strRemoteDirectory As String = ""
        Dim strStartDirectory As String = ""
        Dim strConnectionName As String = ""
        Dim UploadFileType As String = ""
        Dim strSQL As String

        Dim portNum As Integer

        Dim index As Integer
        ' Finds the connection row for iEDIUID and selects the combo item at the same index, so
        ' the combo's items must be in the same order as the table rows. If no row matches, the
        ' remote directory, file type and connection name stay empty.
        For index = 0 To tblFTPConnectionInfo.Rows.Count - 1
            If tblFTPConnectionInfo.Rows(index)("EDI_UID") = iEDIUID Then
                cboEDIConnection.SelectedIndex = index
                strRemoteDirectory = tblFTPConnectionInfo.Rows(index)("UPLOAD_PATH").ToString
                UploadFileType = tblFTPConnectionInfo.Rows(index)("FILE_TYPE").ToString
                strConnectionName = tblFTPConnectionInfo.Rows(index)("CX_NAME").ToString
                Exit For
            End If
        Next

        ' Any index other than 0 or 1, including 2 or no selection (-1), leaves both flags False,
        ' which means plain FTP.
        Select Case cboFTPType.SelectedIndex
            Case 0
                blnUseSFTP = True
                blnUseFTPS = False
            Case 1
                blnUseSFTP = False
                blnUseFTPS = True
            Case 2
                blnUseSFTP = False
                blnUseFTPS = False
        End Select


        ' And binds tighter than Or, so this fails when both password and key file are empty, or
        ' when port or address is empty. A key file with no password passes.
        If txtFTPPassword.Text.Length = 0 And txtFTPKeyFile.Text = "" Or txtFTPPort.Text.Length = 0 Or txtFTPAddress.Text.Length = 0 Then
            MsgBox("In order to connect to " & cboEDIConnection.Text & " via FTP you must set at least an FTP address, user name, password, and port. You can do this in Admin\EDI Connections.")
            Return False
        End If

        AddListBoxMessage("Initiating Connection To: " & strConnectionName)


        Try
            ' A non-numeric port falls back to 22. Text that IsNumeric accepts but Int32.Parse
            ' rejects, such as "22.5" or "1e3", throws and is reported as an invalid port.
            If IsNumeric(txtFTPPort.Text) Then
                'creates port as a number
                portNum = Int32.Parse(txtFTPPort.Text)
            Else
                portNum = 22
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message & vbCrLf & "You can fix this in Admin\EDI Connections", "Invalid Port", MessageBoxButtons.OK, MessageBoxIcon.Error)
            AddListBoxMessage("Invalid Port:" & ex.ToString)

            Return False
        End Try

        ' Set only after the checks above, so the two earlier returns leave it untouched; every
        ' return from here on clears it again.
        blnFTPBusy = True

        Try
            AddListBoxMessage("Attempting Connection to: " & cboEDIConnection.Text)

            If blnUseSFTP = False Then
                If blnUseFTPS Then
                    ' FTPS checks the server certificate with frmBackup.CustomVerifier and
                    ' upgrades the connection with explicit TLS after connecting.
                    ftpClient.Settings.SslServerCertificateVerifier = New frmBackup.CustomVerifier
                    ftpClient.Connect(txtFTPAddress.Text, portNum, SslMode.Explicit)
                Else
                    ftpClient.Connect(txtFTPAddress.Text, portNum)
                End If
            Else
                ' Each combo index maps to one single-flag value. Index 0 and no selection fall to
                ' Case Else. There, 1023 is the sum of every flag used above
                ' (1+2+4+8+16+32+64+128+256+512), so all of them are offered.
                Select Case cboFTPKeyExchange.SelectedIndex
                    Case 1  '"DHGroup14Sha1"
                        sftpClient.Settings.SshParameters.KeyExchangeAlgorithms = CType(1, SshKeyExchangeAlgorithm)
                    Case 2  '"DHGroupExchangeSha1 (Phoenix default)
                        sftpClient.Settings.SshParameters.KeyExchangeAlgorithms = CType(2, SshKeyExchangeAlgorithm)
                    Case 3  '"DHKeyExchangeWithSha1"
                        sftpClient.Settings.SshParameters.KeyExchangeAlgorithms = CType(4, SshKeyExchangeAlgorithm)
                    Case 4  '"None (not recommended)"
                        sftpClient.Settings.SshParameters.KeyExchangeAlgorithms = SshKeyExchangeAlgorithm.None
                    Case 5  '"RsaTransportSha1"
                        sftpClient.Settings.SshParameters.KeyExchangeAlgorithms = CType(128, SshKeyExchangeAlgorithm)
                    Case 6  '"ECDHSha256"
                        sftpClient.Settings.SshParameters.KeyExchangeAlgorithms = CType(8, SshKeyExchangeAlgorithm)
                    Case 7  '"DHGroupExchangeSha256"
                        sftpClient.Settings.SshParameters.KeyExchangeAlgorithms = CType(256, SshKeyExchangeAlgorithm)
                    Case 8  '"DHGroup16Sha512"
                        sftpClient.Settings.SshParameters.KeyExchangeAlgorithms = CType(512, SshKeyExchangeAlgorithm)
                    Case 9  '"ECDHSha384"
                        sftpClient.Settings.SshParameters.KeyExchangeAlgorithms = CType(16, SshKeyExchangeAlgorithm)
                    Case 10 '"ECDHSha521"
                        sftpClient.Settings.SshParameters.KeyExchangeAlgorithms = CType(32, SshKeyExchangeAlgorithm)
                    Case 11 '"ECDHRsaSha256"
                        sftpClient.Settings.SshParameters.KeyExchangeAlgorithms = CType(64, SshKeyExchangeAlgorithm)
                    Case Else 'All of them
                        sftpClient.Settings.SshParameters.KeyExchangeAlgorithms = CType(1023, SshKeyExchangeAlgorithm)
                End Select
                sftpClient.Settings.SshParameters.Compression = False
                sftpClient.Settings.SshParameters.UseLegacyGroupExchange = False
                sftpClient.Connect(txtFTPAddress.Text, portNum)
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
            AddListBoxMessage(ex.Message)
            blnFTPBusy = False
            Return False
        End Try

        Try
            ' The plain password login runs only when user and password are set and no key file is
            ' given. Its SFTP failures go straight to the outer handler, so only the else branch
            ' handles expired passwords.
            If txtFTPUser.Text <> "" And txtFTPPassword.Text <> "" And txtFTPKeyFile.Text = "" Then 'existing process
                AddListBoxMessage("Attempting Login for User:" & txtFTPUser.Text)
                If blnUseSFTP = False Then
                    ftpClient.Login(txtFTPUser.Text, txtFTPPassword.Text)
                Else
                    sftpClient.Login(txtFTPUser.Text, txtFTPPassword.Text)
                End If
            Else
                'attempt NEW process
                AddListBoxMessage("Attempting Login for User:" & txtFTPUser.Text)
                If blnUseSFTP = False Then
                    ftpClient.Login(txtFTPUser.Text, txtFTPPassword.Text)
                Else
                    Try
                        ' A key file that is named but does not exist falls back to password
                        ' login. If it exists, the password text is used as the key's passphrase.
                        If txtFTPKeyFile.Text <> "" And System.IO.File.Exists(txtFTPKeyFile.Text) Then
                            Dim pkey As New SshPrivateKey(txtFTPKeyFile.Text, txtFTPPassword.Text)
                            sftpClient.Login(txtFTPUser.Text, pkey)
                        Else
                            sftpClient.Login(txtFTPUser.Text, txtFTPPassword.Text)
                        End If
                    Catch ex As SftpException
                        'Expired password?
                        Dim sx = TryCast(ex.InnerException, SshException)
                        ' Only an inner SshException with PasswordChangeRequired is recovered. Any
                        ' other login error closes the connection and fails the profile.
                        If sx Is Nothing OrElse sx.Status <> SshExceptionStatus.PasswordChangeRequired Then
                            MsgBox(ex.Message)
                            AddListBoxMessage(ex.Message)
                            CloseConnection(blnUseSFTP)
                            blnFTPBusy = False
                            Return False
                        Else
                            Dim sNewPassword As String = InputBox("The password for " & txtFTPUser.Text & " has expired. Please enter a new password.", "Password Expired")
                            ' Both the Changed and NotChanged results put the new password in the
                            ' text box. The session is then dropped and reopened so the final
                            ' Login uses that text.
                            Dim result = sftpClient.Session.ChangePassword(txtFTPUser.Text, txtFTPPassword.Text, sNewPassword)

                            Select Case (result)

                                Case SshPasswordChangeResult.Changed
                                    ' password changed successfully - you must authenticate again using the new password
                                    sftpClient.Session.Authenticate(txtFTPUser.Text, sNewPassword)
                                    txtFTPPassword.Text = sNewPassword
                                Case SshPasswordChangeResult.NotChanged
                                    ' password not changed - something went wrong (e.g. the new password was not accepted)
                                    txtFTPPassword.Text = sNewPassword
                                ' The exception thrown here is caught by the outer handler, which
                                ' closes the connection and returns False.
                                Case CType(2, SshPasswordChangeResult)
                                    ' password change is not supported, must be changed externally
                                    Throw New ApplicationException("Unable to change password")
                            End Select
                            sftpClient.Disconnect()
                            sftpClient.Connect(txtFTPAddress.Text, portNum)
                            sftpClient.Login(txtFTPUser.Text, txtFTPPassword.Text)
                        End If
                    End Try
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
            AddListBoxMessage(ex.Message)
            CloseConnection(blnUseSFTP)
            blnFTPBusy = False
            Return False
        End Try


        AddListBoxMessage("Login Successful")
        Try
            If blnUseSFTP = False Then
                ' The directory current after login is the base that later directory changes
                ' return to. If this fails it stays empty, and code below falls back to ".." or
                ' skips going back.
                strStartDirectory = ftpClient.GetCurrentDirectory()
            Else
                strStartDirectory = sftpClient.GetCurrentDirectory()
            End If
        Catch ex As Exception
            AddListBoxMessage(ex.Message)
        End Try
        AddListBoxMessage("Getting Remote Files List")

        Try
            ' The download loop below reads lsvRemoteFiles after calls like this one, so the
            ' listing has to match the directory that files are fetched from.
            GetRemoteFileList(lstStatus, lsvRemoteFiles, blnUseSFTP)
        Catch ex As Exception
            AddListBoxMessage(ex.Message)
        End Try


        'EDI Upload-------------------------------------------------------------------------------------------------------
        If Not lstFilesToUploadUIDs.Count = 0 Then
            ' Reuses index from the connection lookup. Each UID is loaded, uploaded and marked on
            ' its own, so one failed file does not stop the rest.
            For index = 0 To lstFilesToUploadUIDs.Count - 1
                'upload files
                Dim strFile As String = ""
                Dim strBatchID = ""
                Dim strFileName = ""

                ' If the query returns no row, strFile stays empty and the file is skipped below.
                ' If several rows come back, the last one read wins.
                Using cmd As New SqlClient.SqlCommand("SELECT FILE_TEXT, BATCHID, FILE_NAME FROM ANSI_FILES WHERE UID = @UID", cnLocal)
                    cmd.Parameters.AddWithValue("@UID", lstFilesToUploadUIDs(index))
                    Try
                        Using dr = cmd.ExecuteReader
                            Do While dr.Read
                                strFile = dr(0).ToString
                                strBatchID = dr(1).ToString
                                strFileName = dr(2).ToString
                            Loop
                        End Using
                    Catch ex As Exception
                        MsgBox(ex.Message)
                    End Try
                End Using

                If Not strFile = "" Then
                    AddListBoxMessage("Profile is Preparing to Upload Batch ID " & strBatchID)

                    ' If the directory change fails it is only reported, and the upload still goes
                    ' to whatever directory is current.
                    If Not strRemoteDirectory = "" Then
                        'change directory
                        AddListBoxMessage("Attempting to Change Remote Directory to " & strRemoteDirectory)
                        'change working folder
                        Try
                            If blnUseSFTP = False Then
                                ftpClient.ChangeDirectory(strRemoteDirectory)
                            Else
                                sftpClient.ChangeDirectory(strRemoteDirectory)
                            End If
                        Catch ex As Exception
                            MsgBox(ex.Message)
                            AddListBoxMessage(ex.Message)
                        End Try
                    End If

                    'Now Upload the file
                    AddListBoxMessage("Preparing to upload file: " & strFileName)
                    Try
                        If blnUseSFTP = False Then
                            ' The stored text is encoded as UTF-8 and uploaded under its stored
                            ' FILE_NAME in the current remote directory.
                            ftpClient.PutFile(StringToStream(strFile, Encoding.UTF8), strFileName)
                        Else
                            sftpClient.PutFile(StringToStream(strFile, Encoding.UTF8), strFileName)
                        End If
                        AddListBoxMessage("Upload Complete")

                        ' Marks every ANSI_FILES row with this BATCHID as sent, not just the
                        ' uploaded UID. This runs only after PutFile succeeded, so a failed upload
                        ' leaves SENT_DATE unset.
                        strSQL = "UPDATE ANSI_FILES SET SENT_DATE=@NOW WHERE BATCHID=@BatchID;" & vbCrLf
                        Using cmd As New SqlClient.SqlCommand(strSQL, cnLocal)
                            cmd.Parameters.AddWithValue("@NOW", Now)
                            cmd.Parameters.AddWithValue("@BatchID", strBatchID)
                            Try
                                cmd.ExecuteNonQuery()
                            Catch ex As Exception
                                MsgBox(ex.Message)
                            End Try
                        End Using

                        ' Uses the FILE_TYPE taken from the matched connection row. An exception
                        ' here is caught below, after SENT_DATE has already been written.
                        WriteBillingHistoryForTransmit(strBatchID, UploadFileType)
                    Catch ex As Exception
                        MsgBox(ex.Message)
                        AddListBoxMessage(ex.Message)
                    End Try
                End If
            Next

            'change folders back
            If Not strRemoteDirectory = "" Then
                ' Returns to the directory that was current after login, or up one level if it is unknown.
                AddListBoxMessage("Attempting to Change Remote Directory Back ")
                Try
                    If blnUseSFTP = False Then
                        ftpClient.ChangeDirectory(If(strStartDirectory = "", "..", strStartDirectory)) 'first one backup
                    Else
                        sftpClient.ChangeDirectory(If(strStartDirectory = "", "..", strStartDirectory))
                    End If
                Catch ex As Exception
                    AddListBoxMessage(ex.Message)
                End Try
            End If
        End If

        'EDI Download -------------------------------------------------------------------------------------------------------
        'Get all our profile info from this EDI UID
        Dim tblEDIInfo As New DataTable("EDI_DOWNLOAD_PATHS") 'local
        ' Download rules are applied in SEQUENCE order. Only SqlException is caught, so a failed
        ' load leaves the table empty and no downloads run.
        Using cmd As New SqlClient.SqlCommand("SELECT * FROM EDI_DOWNLOAD_PATHS WHERE EDI_UID = @EDIUID ORDER BY SEQUENCE", cnLocal)
            cmd.Parameters.AddWithValue("@EDIUID", iEDIUID)
            Try
                Using dr = cmd.ExecuteReader
                    tblEDIInfo.Load(dr) 'fill the table with info from datareader
                End Using
            Catch ex As SqlClient.SqlException
                MsgBox(ex.Message)
            End Try
        End Using


        ' Each rule gives a remote path, a Like pattern and a DELETE_FILE flag.
        If tblEDIInfo.Rows.Count > 0 Then
            For Each row As DataRow In tblEDIInfo.Rows

                'Change to remote directory
                If row.Item("REMOTE_PATH").ToString <> "" Then
                    AddListBoxMessage("Attempting to Change Remote Path To:" & row.Item("REMOTE_PATH").ToString)
                    'change working folder
                    Try
                        ' Going back to the start directory first makes each REMOTE_PATH resolve
                        ' from the same base instead of stacking on the previous rule's path.
                        If strStartDirectory <> "" Then
                            If blnUseSFTP = False Then
                                ftpClient.ChangeDirectory(strStartDirectory)
                            Else
                                sftpClient.ChangeDirectory(strStartDirectory)
                            End If
                        End If
                        If blnUseSFTP = False Then
                            ftpClient.ChangeDirectory(row.Item("REMOTE_PATH").ToString)
                        Else
                            sftpClient.ChangeDirectory(row.Item("REMOTE_PATH").ToString)
                        End If
                        ' The listing is refreshed only when the path change works. With an empty
                        ' REMOTE_PATH or a failed change, the rule matches against the listing
                        ' already loaded.
                        GetRemoteFileList(lstStatus, lsvRemoteFiles, blnUseSFTP)
                    Catch ex As Exception
                        AddListBoxMessage(ex.Message)
                    End Try
                End If

                'download files
                For i = 0 To lsvRemoteFiles.Items.Count - 1
                    ' Only items tagged "file" are candidates, so other entries in the remote list
                    ' are never downloaded.
                    If lsvRemoteFiles.Items(i).Tag = "file" Then
                        Dim strFilePattern As String

                        ' An empty pattern becomes "*", which matches every name.
                        If row.Item("REMOTE_PATTERN").ToString = "" Then
                            strFilePattern = "*"
                        Else
                            strFilePattern = row.Item("REMOTE_PATTERN").ToString
                        End If


                        ' Uses the VB Like operator. For example, "*.835" matches "remit.835" but
                        ' not "remit.835.bak", and "?" stands for exactly one character.
                        If lsvRemoteFiles.Items(i).Text Like strFilePattern Then

                            Try
                                AddListBoxMessage("Downloading file " & lsvRemoteFiles.Items(i).Text)
                                Using msStreamed As New IO.MemoryStream()
                                    Dim filetest As DateTime
                                    AddListBoxMessage("Getting File Modification Date and Time")
                                    If blnUseSFTP = False Then
                                        ' The remote modification time is read before the content
                                        ' and is stored as Report_Date.
                                        filetest = ftpClient.GetFileDateTime(lsvRemoteFiles.Items(i).Text)
                                    Else
                                        filetest = sftpClient.GetFileDateTime(lsvRemoteFiles.Items(i).Text)
                                    End If
                                    AddListBoxMessage("Getting File " & lsvRemoteFiles.Items(i).Text)
                                    If blnUseSFTP = False Then
                                        ftpClient.GetFile(lsvRemoteFiles.Items(i).Text, msStreamed)
                                    Else
                                        sftpClient.GetFile(lsvRemoteFiles.Items(i).Text, msStreamed)
                                    End If

                                    '-----BEGIN SEND TO MASTER DB PROCESS-------------------
                                    Dim blnSaved As Boolean = False

                                    ' The file is stored twice: as text decoded from UTF-8 and as
                                    ' the raw bytes, so content that is not valid UTF-8 is still
                                    ' kept exactly.
                                    strSQL = "INSERT INTO [FILES_RECEIVED] ([EDI_UID],[Name],[Report_Date],[FILE_TEXT],[FILE_BYTES],[DATE_RECEIVED]) "
                                    strSQL &= " VALUES (@EDI_UID,@Name,@Report_Date,@FILE_TEXT,@FILE_BYTES,@DATE_RECEIVED)"

                                    Using cmdReceiveFiles As New SqlClient.SqlCommand(strSQL, cnLocal)
                                        cmdReceiveFiles.Parameters.AddWithValue("@EDI_UID", iEDIUID)
                                        cmdReceiveFiles.Parameters.AddWithValue("@Name", lsvRemoteFiles.Items(i).Text)
                                        cmdReceiveFiles.Parameters.AddWithValue("@Report_Date", filetest)
                                        cmdReceiveFiles.Parameters.AddWithValue("@FILE_TEXT", Encoding.UTF8.GetString(msStreamed.ToArray()))
                                        cmdReceiveFiles.Parameters.AddWithValue("@FILE_BYTES", msStreamed.ToArray)
                                        cmdReceiveFiles.Parameters.AddWithValue("@DATE_RECEIVED", Now)
                                        Try
                                            cmdReceiveFiles.ExecuteNonQuery()
                                            blnSaved = True
                                        Catch ex As SqlClient.SqlException
                                            MsgBox(ex.Message)
                                        End Try
                                    End Using
                                    '-----END SEND TO MASTER DB PROCESS-------------------

                                    'determine if we should delete the file from the FTP server
                                    If blnSaved AndAlso row.Item("DELETE_FILE").ToString = "1" Then
                                        AddListBoxMessage("Deleting file from server" & lsvRemoteFiles.Items(i).Text)
                                        Try
                                            If blnUseSFTP = False Then
                                                ftpClient.DeleteFile(lsvRemoteFiles.Items(i).Text)
                                            Else
                                                sftpClient.DeleteFile(lsvRemoteFiles.Items(i).Text)
                                            End If
                                        Catch ex As Exception
                                            ' A failed delete is only logged. The database row is
                                            ' already saved, so the same file may be downloaded
                                            ' again on a later run.
                                            AddListBoxMessage("Error Deleting File:" & lsvRemoteFiles.Items(i).Text)
                                            AddListBoxMessage(ex.Message)
                                        End Try
                                    End If

                                End Using


                            Catch ex As Exception
                                ' Any download or insert failure is reported for this file only,
                                ' and the loop moves on to the next item.
                                MsgBox(ex.Message & " while downloading " & lsvRemoteFiles.Items(i).Text)
                                AddListBoxMessage(ex.Message)
                            End Try
                        End If
                    End If
                Next

            Next
        End If

        Try
            ' Shows the remote directory as it is after downloads and deletions.
            GetRemoteFileList(lstStatus, lsvRemoteFiles, blnUseSFTP)
        Catch ex As Exception
            AddListBoxMessage(ex.Message)
        End Try

        AddListBoxMessage("FTP has finished")

        'close connections
        AddListBoxMessage("Disconnecting")
        ' Runs before disconnecting, so the local folder view is refreshed whatever happened in
        ' the transfer.
        fillLocalListView()
        ' Unlike CloseConnection, this disconnect is not wrapped in a Try.
        If blnUseSFTP = False Then
            ftpClient.Disconnect()
        Else
            sftpClient.Disconnect()
        End If
        blnFTPBusy = False
        Return True
    End Function 'RunFTPProfile

    ''' <summary>
    ''' Used on failure paths after a connection exists. Disconnect errors are only logged, so the
    ''' caller can still clear blnFTPBusy and return False.
    ''' </summary>
    Private Sub CloseConnection(ByVal blnUseSFTP As Boolean)
        Try
            If blnUseSFTP = False Then
                ftpClient.Disconnect()
            Else
                sftpClient.Disconnect()
            End If
        Catch ex As Exception
            AddListBoxMessage(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Encodes the whole string into a byte array and wraps it in a MemoryStream positioned at 0,
    ''' so the upload reads it from the first byte.
    ''' </summary>
    Private Function StringToStream(ByVal input As String, ByVal textEncoding As Encoding) As Stream
        Dim arr() As Byte = textEncoding.GetBytes(input)
        Dim ms As New MemoryStream(arr)
        Return ms
    End Function 'StringToStream

    ''' <summary>
    ''' Lists the files (not subfolders) directly in txtLocalDir. An empty or missing path leaves
    ''' the list cleared.
    ''' </summary>
    Private Sub fillLocalListView()
        lsvLocalFiles.Items.Clear()

        Dim fileLoc As FileInfo
        Dim fileItem As ListViewItem

        If txtLocalDir.Text.Length > 0 Then
            If Directory.Exists(txtLocalDir.Text) Then

                Dim diToSearch As New DirectoryInfo(txtLocalDir.Text)
                Dim filesLoc() As FileInfo = diToSearch.GetFiles

                'Fill Files side of listview
                For Each fileLoc In filesLoc
                    fileItem = New ListViewItem
                    fileItem.Text = fileLoc.Name
                    ' Size is shown in KB and rounded with Math.Round's default ties-to-even. For
                    ' example, 1536 bytes gives 1.5, which becomes 2, and 2560 bytes gives 2.5,
                    ' which also becomes 2.
                    fileItem.SubItems.Add(Math.Round(fileLoc.Length / 1024)).ToString()
                    fileItem.SubItems.Add(fileLoc.LastWriteTime)
                    fileItem.SubItems.Add("-")
                    fileItem.ImageIndex = 2
                    lsvLocalFiles.Items.Add(fileItem)
                Next fileLoc

            End If
        End If


    End Sub

    ''' <summary>
    ''' Appends a status line and scrolls so the newest line is visible. Refresh repaints at once
    ''' instead of waiting for the next paint message, so progress shows during long blocking
    ''' transfer calls.
    ''' </summary>
    Private Sub AddListBoxMessage(ByVal sMessage As String)
        lstStatus.Items.Add(sMessage)
        lstStatus.TopIndex = lstStatus.Items.Count - 1
        lstStatus.Refresh()
    End Sub

    ''' <summary>
    ''' Hit-tests the double-click and acts only on a row or row cell. A numeric BILLING value opens
    ''' that billing record as an MDI child of frmMain2; empty or non-numeric values are ignored.
    ''' </summary>
    Private Sub viewResults_DoubleClick(sender As Object, e As EventArgs) Handles viewResults.DoubleClick
        Dim eInfo As DevExpress.Utils.DXMouseEventArgs = TryCast(e, DevExpress.Utils.DXMouseEventArgs)
        Dim gridView As DevExpress.XtraGrid.Views.Grid.GridView = TryCast(sender, DevExpress.XtraGrid.Views.Grid.GridView)
        Dim info As DevExpress.XtraGrid.Views.Grid.ViewInfo.GridHitInfo = gridView.CalcHitInfo(eInfo.Location)
        If info.InRow OrElse info.InRowCell Then
            Dim BillingUID = viewResults.GetRowCellValue(info.RowHandle, "BILLING")
            If IsNumeric(BillingUID) Then
                Dim uid = CType(BillingUID, Integer)
                Dim frm As New frmBilling(uid)
                frm.MdiParent = frmMain2
                frm.Show()
            End If
        End If
    End Sub

End Class
