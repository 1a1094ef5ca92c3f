' Runs an EDI connection profile end to end over SFTP, FTPS or plain FTP, and also holds the main
' form's ribbon handlers that open child windows. RunFTPProfile finds the profile row in
' tblFTPConnectionInfo and reads the connection settings from the form's FTP controls. It then
' connects and logs in with ftpClient or sftpClient, uploads each requested ANSI_FILES row, and
' walks the profile's EDI_DOWNLOAD_PATHS rows, storing matching remote files in FILES_RECEIVED.
' Progress is appended to lstStatus throughout, and blnFTPBusy is set True before the connection
' attempt and cleared on each return of False after that point and at the normal end.
' fillLocalListView reloads the local file list at the end of a run, and the MdiChildActivate
' handler resizes toolbar text boxes of each activated child form.
Partial Public Class frmMain2
    Inherits DevExpress.XtraBars.Ribbon.RibbonForm


    ''' <summary>
    ''' Returns False only when validation, the port, the connection or the login fails. Once logged
    ''' in it returns True even if some uploads, downloads or database writes failed, because those
    ''' errors are caught per file. lstFilesToUploadUIDs holds ANSI_FILES UIDs; an empty list skips
    ''' the upload stage, and only downloads run.
    ''' </summary>
    Public Function RunFTPProfile(ByVal iEDIUID As Integer, ByVal lstFilesToUploadUIDs As List(Of Integer)) As Boolean
        Dim i As Integer
        Dim intPort As Integer
        Dim bIsSFTP As Boolean
        Dim bIsFTPS As Boolean
        Dim strUploadPath As String = ""

        Dim ConnectionName As String = ""


        Dim strFile As String
        Dim i1 As Integer
        Dim fileName As String
        Dim strFileText As String
        Dim ReportDate As DateTime
        Dim strINSERT As String
        Dim strFileBatchID As String
        Dim tblPaths As DataTable
        Dim dr1 As DataRow
        Dim strTransmissionType As String = ""
        Dim strUploadStartDir As String = ""


        ' Takes the first row whose EDI_UID matches and moves cboServer to it. Only the upload
        ' path, file type and connection name come from this row; address, port, user, password,
        ' key file, protocol and key exchange are read from the form's controls below. With no
        ' match, those three strings stay empty, so no upload directory change is made and the
        ' status line shows an empty name.
        For i = 0 To tblFTPConnectionInfo.Rows.Count - 1
            If tblFTPConnectionInfo.Rows(i).Item("EDI_UID") = iEDIUID Then
                cboServer.SelectedIndex = i
                strUploadPath = tblFTPConnectionInfo.Rows(i).Item("UPLOAD_PATH").ToString
                strTransmissionType = tblFTPConnectionInfo.Rows(i).Item("FILE_TYPE").ToString
                ConnectionName = tblFTPConnectionInfo.Rows(i).Item("CX_NAME").ToString
                Exit For
            End If
        Next
        ' Index 0 is SFTP, 1 is FTPS with explicit TLS and 2 is plain FTP. Any other index, such
        ' as -1 for no selection, leaves both flags at their False default and so also means plain
        ' FTP.
        Select Case cboFTPType.SelectedIndex
            Case 0
                bIsSFTP = True
                bIsFTPS = False
            Case 1
                bIsSFTP = False
                bIsFTPS = True
            Case 2
                bIsSFTP = False
                bIsFTPS = False
        End Select

        ' A password or a key file is enough for credentials, but the port and address must both
        ' be filled. A key file with an empty password box passes this check.
        If (txtFTPPassword.Text.Length = 0 And txtFTPKeyFile.Text = "") Or txtFTPPort.Text.Length = 0 Or txtFTPAddress.Text.Length = 0 Then
            MsgBox("In order to connect to " & cboServer.Text & " via FTP you must set at least an FTP address, user name, password, and port. You can do this in Admin\EDI Connections.")
            Return False

        End If
        ' lstStatus is cleared at the start of each run, so it shows only this run's progress.
        ' After each message the last item is selected and Refresh repaints the list at once,
        ' rather than waiting for the next paint message.
        lstStatus.Items.Clear()
        lstStatus.Items.Add("Initiating Connection To: " & ConnectionName)
        lstStatus.SelectedIndex = lstStatus.Items.Count - 1
        lstStatus.Refresh()
        ' IsNumeric accepts text that Integer.Parse rejects, such as "21.5" or "99999999999", and
        ' that text reaches the Invalid Port handler. Text that is not numeric at all, such as
        ' "abc", becomes port 22 without any message, whatever the protocol.
        Try
            If IsNumeric(txtFTPPort.Text) Then
                intPort = Integer.Parse(txtFTPPort.Text)
            Else
                intPort = 22
            End If
        Catch exc As Exception
            MessageBox.Show(exc.Message & vbCrLf & "You can fix this in Admin\EDI Connections", "Invalid Port",
                   MessageBoxButtons.OK, MessageBoxIcon.Error)
            lstStatus.Items.Add("Invalid Port:" & exc.ToString)
            lstStatus.SelectedIndex = lstStatus.Items.Count - 1
            lstStatus.Refresh()

            Return False

        End Try

        ' Set only after validation and port parsing, so the two earlier returns leave the flag
        ' untouched. Each later return of False and the normal end clear it again.
        blnFTPBusy = True
        Try
            lstStatus.Items.Add("Attempting Connection to: " & cboServer.Text)
            lstStatus.SelectedIndex = lstStatus.Items.Count - 1
            lstStatus.Refresh()
            If bIsSFTP = False Then
                If bIsFTPS = True Then
                    ' The verifier is attached before Connect because in explicit mode the TLS
                    ' handshake, and with it the server certificate check, happens inside Connect.
                    ftpClient.Settings.SslServerCertificateVerifier = New frmBackup.CustomVerifier ' $AAmpAPI130 
                    ftpClient.Connect(txtFTPAddress.Text, intPort, Rebex.Net.SslMode.Explicit)
                Else
                    ftpClient.Connect(txtFTPAddress.Text, intPort)
                End If

            Else
                ' Indexes 1 to 11 restrict the SSH session to one key exchange algorithm. Index 0,
                ' no selection or any higher index falls to Case Else, which ORs the flags
                ' together so the server may pick any of them.
                Select Case cboFTPKeyExchange.SelectedIndex
                    Case 1
                        sftpClient.Settings.SshParameters.KeyExchangeAlgorithms = Rebex.Net.SshKeyExchangeAlgorithm.DiffieHellmanGroup1SHA1 'Conn
                    Case 2
                        sftpClient.Settings.SshParameters.KeyExchangeAlgorithms = Rebex.Net.SshKeyExchangeAlgorithm.DiffieHellmanGroup14SHA1 'Conn
                    Case 3
                        sftpClient.Settings.SshParameters.KeyExchangeAlgorithms = Rebex.Net.SshKeyExchangeAlgorithm.DiffieHellmanGroupExchangeSHA1
                    Case 4
                        sftpClient.Settings.SshParameters.KeyExchangeAlgorithms = Rebex.Net.SshKeyExchangeAlgorithm.None 'Conn
                    Case 5
                        sftpClient.Settings.SshParameters.KeyExchangeAlgorithms = Rebex.Net.SshKeyExchangeAlgorithm.Curve25519
                    Case 6
                        sftpClient.Settings.SshParameters.KeyExchangeAlgorithms = Rebex.Net.SshKeyExchangeAlgorithm.DiffieHellmanGroupExchangeSHA256
                    Case 7
                        sftpClient.Settings.SshParameters.KeyExchangeAlgorithms = Rebex.Net.SshKeyExchangeAlgorithm.DiffieHellmanGroup14SHA256
                    Case 8
                        sftpClient.Settings.SshParameters.KeyExchangeAlgorithms = Rebex.Net.SshKeyExchangeAlgorithm.DiffieHellmanGroup15SHA512
                    Case 9
                        sftpClient.Settings.SshParameters.KeyExchangeAlgorithms = Rebex.Net.SshKeyExchangeAlgorithm.EllipticCurveDiffieHellmanNistP256 'Conn
                    Case 10
                        sftpClient.Settings.SshParameters.KeyExchangeAlgorithms = Rebex.Net.SshKeyExchangeAlgorithm.EllipticCurveDiffieHellmanNistP384
                    Case 11
                        sftpClient.Settings.SshParameters.KeyExchangeAlgorithms = Rebex.Net.SshKeyExchangeAlgorithm.EllipticCurveDiffieHellmanNistP521
                    Case Else
                        sftpClient.Settings.SshParameters.KeyExchangeAlgorithms = Rebex.Net.SshKeyExchangeAlgorithm.DiffieHellmanGroup1SHA1 Or
                                Rebex.Net.SshKeyExchangeAlgorithm.DiffieHellmanGroup14SHA1 Or
                                Rebex.Net.SshKeyExchangeAlgorithm.DiffieHellmanGroupExchangeSHA1 Or
                                Rebex.Net.SshKeyExchangeAlgorithm.None Or
                                Rebex.Net.SshKeyExchangeAlgorithm.Curve25519 Or
                                Rebex.Net.SshKeyExchangeAlgorithm.DiffieHellmanGroup1SHA1 Or
                                Rebex.Net.SshKeyExchangeAlgorithm.DiffieHellmanGroup14SHA1 Or
                                Rebex.Net.SshKeyExchangeAlgorithm.DiffieHellmanGroupExchangeSHA1 Or
                                Rebex.Net.SshKeyExchangeAlgorithm.None Or
                                Rebex.Net.SshKeyExchangeAlgorithm.Curve25519 Or
                                Rebex.Net.SshKeyExchangeAlgorithm.DiffieHellmanGroupExchangeSHA256 Or
                                Rebex.Net.SshKeyExchangeAlgorithm.DiffieHellmanGroup14SHA256 Or
                                Rebex.Net.SshKeyExchangeAlgorithm.DiffieHellmanGroup15SHA512 Or
                                Rebex.Net.SshKeyExchangeAlgorithm.EllipticCurveDiffieHellmanNistP256 Or
                                Rebex.Net.SshKeyExchangeAlgorithm.EllipticCurveDiffieHellmanNistP384 Or
                                Rebex.Net.SshKeyExchangeAlgorithm.EllipticCurveDiffieHellmanNistP521
                End Select
                ' Compression and the legacy group-exchange request are switched off for every
                ' SFTP connection, whichever key exchange was chosen.
                sftpClient.Settings.SshParameters.Compression = False ' Conn9
                sftpClient.Settings.SshParameters.UseLegacyGroupExchange = False  'Conn9
                sftpClient.Connect(txtFTPAddress.Text, intPort)
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
            lstStatus.Items.Add("" & ex.Message)
            lstStatus.SelectedIndex = lstStatus.Items.Count - 1
            lstStatus.Refresh()
            blnFTPBusy = False
            Return False
        End Try
        Try
            ' Plain password login is used only when user and password are both set and no key
            ' file is given. Every other combination goes to the Else branch, where FTP and FTPS
            ' still log in by password and SFTP tries the key file.
            If (txtFTPUser.Text <> "" And txtFTPPassword.Text <> "" And txtFTPKeyFile.Text = "") Then
                lstStatus.Items.Add("Attempting Login for User:" & txtFTPUser.Text)
                lstStatus.SelectedIndex = lstStatus.Items.Count - 1
                lstStatus.Refresh()
                If bIsSFTP = False Then
                    ftpClient.Login(txtFTPUser.Text, txtFTPPassword.Text)
                Else
                    sftpClient.Login(txtFTPUser.Text, txtFTPPassword.Text)
                End If
            Else

                lstStatus.Items.Add("Attempting Login for User:" & txtFTPUser.Text)
                lstStatus.SelectedIndex = lstStatus.Items.Count - 1
                lstStatus.Refresh()

                If bIsSFTP = False Then
                    ' FTP and FTPS never use the key file, so here they log in with whatever the
                    ' password box holds, even when it is empty.
                    ftpClient.Login(txtFTPUser.Text, txtFTPPassword.Text) 'AAppAPI130
                Else
                    Try
                        ' The key file is used only if it exists on disk, with txtFTPPassword.Text
                        ' as its passphrase. A named but missing file falls back to password
                        ' login.
                        If txtFTPKeyFile.Text <> "" And IO.File.Exists(txtFTPKeyFile.Text) Then
                            Dim privkey As New Rebex.Net.SshPrivateKey(txtFTPKeyFile.Text, txtFTPPassword.Text) 'Conn8

                            sftpClient.Login(txtFTPUser.Text, privkey)
                        Else
                            sftpClient.Login(txtFTPUser.Text, txtFTPPassword.Text)
                        End If
                    Catch exPass As Rebex.Net.SftpException
                        'User may not be required to change password
                        Dim sshException = TryCast(exPass.InnerException, Rebex.Net.SshException)
                        ' Only a PasswordChangeRequired status wrapped inside the SftpException
                        ' starts the password change flow. Any other SFTP login error disconnects
                        ' and ends the run here, and other exception types reach the outer Catch.
                        If sshException Is Nothing OrElse sshException.Status <> Rebex.Net.SshExceptionStatus.PasswordChangeRequired Then
                            ' the error is not related to password change, just display it
                            MsgBox(exPass.Message)
                            lstStatus.Items.Add(exPass.Message)
                            lstStatus.SelectedIndex = lstStatus.Items.Count - 1
                            lstStatus.Refresh()
                            blnFTPBusy = False
                            Try
                                sftpClient.Disconnect()
                            Catch
                            End Try

                            Return False
                        End If
                        ' get old password from the login window
                        Dim oldPassword As String = txtFTPPassword.Text
                        Dim newPassword As String
                        ' InputBox returns an empty string when cancelled, and that value is
                        ' passed to ChangePassword unchanged.
                        newPassword = InputBox("The password for " & txtFTPUser.Text & " has expired. Please enter a new password.", "Password Expired")
                        ' Change password on server (calling ChangePassword on session)
                        Select Case sftpClient.Session.ChangePassword(txtFTPUser.Text, oldPassword, newPassword)
                            Case Rebex.Net.SshPasswordChangeResult.Changed
                                ' Password has been changed, now authenticating
                                sftpClient.Session.Authenticate(txtFTPUser.Text, newPassword)
                                txtFTPPassword.Text = newPassword '' reconnecting with new password

                            Case Rebex.Net.SshPasswordChangeResult.NotChanged
                                ' User entered the same password, disocnnectiong and reconnecting
                                txtFTPPassword.Text = newPassword
                            Case Rebex.Net.SshPasswordChangeResult.Denied
                                ' Password change was denied, disocnnecting
                                Throw New ApplicationException("Unable to change password")
                        End Select

                        ' After Changed or NotChanged the session is dropped and rebuilt with the
                        ' SFTP settings set above. The fresh login uses txtFTPPassword, which now
                        ' holds the entered password.
                        sftpClient.Disconnect()
                        sftpClient.Connect(txtFTPAddress.Text, intPort)
                        sftpClient.Login(txtFTPUser.Text, txtFTPPassword.Text)
                    End Try
                End If
            End If
        Catch ex As Exception
            ' Errors from the cleanup Disconnect are swallowed, so the login error already shown
            ' stays the reported cause and False is still returned.
            MsgBox(ex.Message)
            lstStatus.Items.Add(ex.Message)
            lstStatus.SelectedIndex = lstStatus.Items.Count - 1
            lstStatus.Refresh()
            blnFTPBusy = False
            Try
                If bIsSFTP = False Then
                    ftpClient.Disconnect()
                Else
                    sftpClient.Disconnect()
                End If
            Catch
            End Try

            Return False
        End Try
        lstStatus.Items.Add("Login Successful")
        lstStatus.SelectedIndex = lstStatus.Items.Count - 1
        lstStatus.Refresh()
        lstStatus.Items.Add("Getting Remote Files List")
        lstStatus.SelectedIndex = lstStatus.Items.Count - 1
        lstStatus.Refresh()
        ' Fills lsvRemoteFiles for the directory reached after login. The upload stage does not
        ' read this listing, but a download path row with an empty REMOTE_PATH is matched against
        ' it when no earlier row replaced it.
        GetRemoteFileList(lstStatus, lsvRemoteFiles, bIsSFTP)

        ' Uploads run before downloads, and each UID is handled on its own, so a failed read,
        ' directory change or upload skips only that file.
        If lstFilesToUploadUIDs.Count > 0 Then 'AAppSpeed
            For i1 = 0 To lstFilesToUploadUIDs.Count - 1

                strFileText = ""
                strFileBatchID = ""
                fileName = ""
                ' If the UID has no row, the three values stay empty and the file is skipped. If
                ' the reader yields several rows, the last row's values are kept. A query error is
                ' only shown, so that UID is skipped too.
                Using cmdLocal As New SqlClient.SqlCommand("SELECT FILE_TEXT, BATCHID, FILE_NAME FROM ANSI_FILES WHERE UID = @UID", cnLocal)
                    cmdLocal.Parameters.AddWithValue("@UID", lstFilesToUploadUIDs.Item(i1))
                    Try
                        Using dr = cmdLocal.ExecuteReader()
                            While dr.Read()
                                strFileText = dr.Item(0).ToString
                                strFileBatchID = dr.Item(1).ToString
                                fileName = dr.Item(2).ToString
                            End While
                        End Using

                    Catch ex As Exception
                        MsgBox(ex.Message)
                    End Try
                End Using

                ' An empty FILE_TEXT is treated like a missing row: nothing is uploaded and
                ' SENT_DATE is left unset.
                If strFileText <> "" Then
                    lstStatus.Items.Add("Profile is Preparing to Batch ID " & strFileBatchID)
                    lstStatus.SelectedIndex = lstStatus.Items.Count - 1
                    lstStatus.Refresh()
                    If strUploadPath <> "" Then
                        lstStatus.Items.Add("Attempting to Change Remote Directory to " & strUploadPath)
                        lstStatus.SelectedIndex = lstStatus.Items.Count - 1
                        lstStatus.Refresh()
                        Try
                            If bIsSFTP = False Then
                                ' The starting directory is captured once, at the first file, and
                                ' each file first returns to it so that a relative UPLOAD_PATH
                                ' resolves from the same place every time. For example, with
                                ' UPLOAD_PATH "in" the second file goes to "in" again rather than
                                ' "in/in". If either change fails, only that file is skipped.
                                If strUploadStartDir = "" Then strUploadStartDir = ftpClient.GetCurrentDirectory()
                                ftpClient.ChangeDirectory(strUploadStartDir)
                                ftpClient.ChangeDirectory(strUploadPath)
                            Else
                                If strUploadStartDir = "" Then strUploadStartDir = sftpClient.GetCurrentDirectory()
                                sftpClient.ChangeDirectory(strUploadStartDir)
                                sftpClient.ChangeDirectory(strUploadPath)
                            End If
                        Catch ex As Exception
                            MsgBox(ex.Message)
                            lstStatus.Items.Add(ex.Message)
                            lstStatus.SelectedIndex = lstStatus.Items.Count - 1
                            lstStatus.Refresh()
                            Continue For
                        End Try
                    End If
                    lstStatus.Items.Add("Preparing to upload file: " & fileName)
                    lstStatus.SelectedIndex = lstStatus.Items.Count - 1
                    lstStatus.Refresh()
                    Try
                        If bIsSFTP = False Then
                            ' The text is sent as UTF-8 bytes under the FILE_NAME from ANSI_FILES,
                            ' into the directory entered above, or into the current directory when
                            ' UPLOAD_PATH is empty.
                            ftpClient.PutFile(StringToStream(strFileText, System.Text.Encoding.UTF8), fileName) 'AAppAPI130
                        Else
                            sftpClient.PutFile(StringToStream(strFileText, System.Text.Encoding.UTF8), fileName)
                        End If
                        lstStatus.Items.Add("Upload Complete") 'AApp640
                        lstStatus.SelectedIndex = lstStatus.Items.Count - 1
                        lstStatus.Refresh()
                        ' SENT_DATE is stamped on every ANSI_FILES row that shares the batch ID,
                        ' not only on the uploaded UID, and only after PutFile returned without
                        ' error. A failed update is shown, but the billing history call below
                        ' still runs.
                        strINSERT = "UPDATE ANSI_FILES SET SENT_DATE=@NOW WHERE BATCHID=@BatchID;" & vbCrLf

                        Using cmdSql As New SqlClient.SqlCommand(strINSERT, cnLocal)
                            cmdSql.Parameters.AddWithValue("@NOW", Now())
                            cmdSql.Parameters.AddWithValue("@BatchID", strFileBatchID)
                            Try
                                cmdSql.ExecuteNonQuery()
                            Catch ex As Exception
                                MsgBox(ex.Message)
                            End Try
                        End Using
                        Call WriteBillingHistoryForTransmit(strFileBatchID, strTransmissionType) 'TTT289

                    Catch ex As Exception
                        MsgBox(ex.Message)
                        lstStatus.Items.Add(ex.Message)
                        lstStatus.SelectedIndex = lstStatus.Items.Count - 1
                        lstStatus.Refresh()
                    End Try
                End If
            Next
            ' Return to the starting directory
            If strUploadPath <> "" And strUploadStartDir <> "" Then
                ' Runs only when an upload path was used and a starting directory was captured. A
                ' failure is logged without a message box, and the download stage still begins by
                ' returning to strUploadStartDir for each path.
                lstStatus.Items.Add("Attempting to Change Remote Directory Back ")
                lstStatus.SelectedIndex = lstStatus.Items.Count - 1
                lstStatus.Refresh()
                Try
                    If bIsSFTP = False Then
                        ftpClient.ChangeDirectory(strUploadStartDir)
                    Else
                        sftpClient.ChangeDirectory(strUploadStartDir)
                    End If
                Catch ex As Exception
                    lstStatus.Items.Add(ex.Message)
                    lstStatus.SelectedIndex = lstStatus.Items.Count - 1
                    lstStatus.Refresh()
                End Try
            End If
        End If


        ' Download path rows are processed in SEQUENCE order. A SQL error is only shown, so the
        ' table may hold no rows and the download stage is skipped.
        tblPaths = New DataTable("EDI_DOWNLOAD_PATHS")

        Using cmdSql As New SqlClient.SqlCommand("SELECT * FROM EDI_DOWNLOAD_PATHS WHERE EDI_UID = @EDIUID ORDER BY SEQUENCE", cnLocal)
            cmdSql.Parameters.AddWithValue("@EDIUID", iEDIUID)
            Try
                Using dr = cmdSql.ExecuteReader()
                    tblPaths.Load(dr)
                End Using
            Catch ex As SqlClient.SqlException
                MsgBox(ex.Message)
            End Try
        End Using
        If tblPaths.Rows.Count > 0 Then
            For Each dr1 In tblPaths.Rows
                ' Each path returns to strUploadStartDir before entering REMOTE_PATH, so relative
                ' paths resolve from the login directory; if no upload captured it, the first path
                ' captures it here. A row with an empty REMOTE_PATH skips both the change and the
                ' refresh, so its pattern is matched against the last listing in the last
                ' directory entered.
                If dr1.Item("REMOTE_PATH").ToString <> "" Then
                    lstStatus.Items.Add("Attempting to Change Remote Path To:" & dr1.Item("REMOTE_PATH").ToString)
                    lstStatus.SelectedIndex = lstStatus.Items.Count - 1
                    lstStatus.Refresh()

                    Try
                        If bIsSFTP = False Then
                            If strUploadStartDir = "" Then strUploadStartDir = ftpClient.GetCurrentDirectory()
                            ftpClient.ChangeDirectory(strUploadStartDir)
                            ftpClient.ChangeDirectory(dr1.Item("REMOTE_PATH").ToString)
                        Else
                            If strUploadStartDir = "" Then strUploadStartDir = sftpClient.GetCurrentDirectory()
                            sftpClient.ChangeDirectory(strUploadStartDir)
                            sftpClient.ChangeDirectory(dr1.Item("REMOTE_PATH").ToString)
                        End If
                        ' The listing is refreshed for the new directory before its files are
                        ' matched. A failed change or listing logs the error and skips this path
                        ' row.
                        GetRemoteFileList(lstStatus, lsvRemoteFiles, bIsSFTP)
                    Catch ex As Exception
                        lstStatus.Items.Add(ex.Message)
                        lstStatus.SelectedIndex = lstStatus.Items.Count - 1
                        lstStatus.Refresh()
                        Continue For
                    End Try
                End If
                ' The loop index is the shared modNotepad.i rather than a local variable. Only
                ' items tagged "file" are considered, so directory entries in the listing are
                ' never downloaded.
                For modNotepad.i = 0 To lsvRemoteFiles.Items.Count - 1
                    If lsvRemoteFiles.Items(modNotepad.i).Tag = "file" Then

                        ' An empty REMOTE_PATTERN becomes "*", which matches every name. The
                        ' pattern uses the VB Like operator: "*.txt" matches "a1.txt" but not
                        ' "a1.txt.bak", "?" stands for one character and "#" for one digit, and
                        ' case handling follows Option Compare.
                        If dr1.Item("REMOTE_PATTERN").ToString = "" Then
                            strFile = "*"
                        Else
                            strFile = dr1.Item("REMOTE_PATTERN").ToString
                        End If
                        If lsvRemoteFiles.Items(modNotepad.i).Text Like strFile Then
                            Try
                                lstStatus.Items.Add("Downloading file " & lsvRemoteFiles.Items(modNotepad.i).Text)
                                lstStatus.SelectedIndex = lstStatus.Items.Count - 1
                                lstStatus.Refresh()
                                Using ms As New System.IO.MemoryStream()
                                    lstStatus.Items.Add("Getting File Modification Date and Time")
                                    lstStatus.SelectedIndex = lstStatus.Items.Count - 1
                                    lstStatus.Refresh()
                                    If bIsSFTP = False Then
                                        ' The server's modification time is read first and stored
                                        ' as Report_Date. A failure here or in GetFile jumps to
                                        ' the per-file Catch, so that file is skipped and the next
                                        ' one is tried.
                                        ReportDate = ftpClient.GetFileDateTime(lsvRemoteFiles.Items(modNotepad.i).Text)
                                    Else
                                        ReportDate = sftpClient.GetFileDateTime(lsvRemoteFiles.Items(modNotepad.i).Text)
                                    End If
                                    lstStatus.Items.Add("Getting File " & lsvRemoteFiles.Items(modNotepad.i).Text)
                                    lstStatus.SelectedIndex = lstStatus.Items.Count - 1
                                    lstStatus.Refresh()
                                    If bIsSFTP = False Then
                                        ftpClient.GetFile(lsvRemoteFiles.Items(modNotepad.i).Text, ms) 'AAppAPI130
                                    Else
                                        sftpClient.GetFile(lsvRemoteFiles.Items(modNotepad.i).Text, ms)
                                    End If
                                    ' bFileSaved guards deletion: the remote file is removed only
                                    ' after its INSERT succeeded, so after a database error the
                                    ' file stays on the server and matches again on a later run.
                                    Dim bFileSaved As Boolean = False
                                    strINSERT = "INSERT INTO [FILES_RECEIVED] ([EDI_UID],[Name],[Report_Date],[FILE_TEXT],[FILE_BYTES],[DATE_RECEIVED]) "
                                    strINSERT += " VALUES (@EDI_UID,@Name,@Report_Date,@FILE_TEXT,@FILE_BYTES,@DATE_RECEIVED)"

                                    Using cmdSql As New SqlClient.SqlCommand(strINSERT, cnLocal)
                                        cmdSql.Parameters.AddWithValue("@EDI_UID", iEDIUID)
                                        cmdSql.Parameters.AddWithValue("@Name", lsvRemoteFiles.Items(modNotepad.i).Text)
                                        cmdSql.Parameters.AddWithValue("@Report_Date", ReportDate)
                                        ' FILE_TEXT holds the bytes decoded as UTF-8, while
                                        ' FILE_BYTES keeps the exact bytes, so content that is not
                                        ' valid UTF-8 is still stored unchanged in FILE_BYTES.
                                        cmdSql.Parameters.AddWithValue("@FILE_TEXT", System.Text.Encoding.UTF8.GetString(ms.ToArray())) 'AAppAPI130
                                        cmdSql.Parameters.AddWithValue("@FILE_BYTES", ms.ToArray())
                                        cmdSql.Parameters.AddWithValue("@DATE_RECEIVED", Now())
                                        Try
                                            cmdSql.ExecuteNonQuery()
                                            bFileSaved = True
                                        Catch ex As SqlClient.SqlException
                                            MsgBox(ex.Message)
                                        End Try
                                    End Using
                                    ' Deletion needs DELETE_FILE to read exactly "1" as text. A
                                    ' failed delete is logged and the loop goes on, and the
                                    ' listing is not refreshed after a delete.
                                    If bFileSaved AndAlso dr1.Item("DELETE_FILE").ToString = "1" Then
                                        lstStatus.Items.Add("Deleting file from server" & lsvRemoteFiles.Items(modNotepad.i).Text)
                                        lstStatus.SelectedIndex = lstStatus.Items.Count - 1
                                        lstStatus.Refresh()
                                        Try
                                            If bIsSFTP = False Then
                                                ftpClient.DeleteFile(lsvRemoteFiles.Items(modNotepad.i).Text)
                                            Else
                                                sftpClient.DeleteFile(lsvRemoteFiles.Items(modNotepad.i).Text)
                                            End If
                                        Catch ex As Exception
                                            lstStatus.Items.Add("Error Deleting File:" & lsvRemoteFiles.Items(modNotepad.i).Text)
                                            lstStatus.Items.Add(ex.Message)
                                            lstStatus.SelectedIndex = lstStatus.Items.Count - 1
                                            lstStatus.Refresh()

                                        End Try
                                    End If
                                End Using
                            Catch ex As Exception
                                MsgBox(ex.Message & " while downloading " & lsvRemoteFiles.Items(modNotepad.i).Text)
                                lstStatus.Items.Add(ex.Message)
                                lstStatus.SelectedIndex = lstStatus.Items.Count - 1
                                lstStatus.Refresh()
                            End Try
                        End If
                    End If
                Next


            Next
        End If
        ' After all paths the remote list is refreshed once more in whichever directory the last
        ' path left, then the local list is reloaded and the client disconnected.
        GetRemoteFileList(lstStatus, lsvRemoteFiles, bIsSFTP)
        lstStatus.Items.Add("FTP has finished")
        lstStatus.SelectedIndex = lstStatus.Items.Count - 1
        lstStatus.Refresh()
        lstStatus.Items.Add("Disconnecting")
        lstStatus.SelectedIndex = lstStatus.Items.Count - 1
        lstStatus.Refresh()
        Call fillLocalListView()
        If bIsSFTP = False Then
            ftpClient.Disconnect()
        Else
            sftpClient.Disconnect()
        End If
        lblCurrentAction.Text = ""
        ' The status labels are put back to the default shortcut hint before the busy flag is
        ' cleared.
        lblCurrentActivity.Text = "ESC :Close Window  F2:Save  F3:Search  Insert:Add  Ctrl+E:Edit"
        blnFTPBusy = False

        Return True

    End Function
    ''' <summary>
    ''' Rebuilds lsvLocalFiles from the files directly inside txtLocalDir, without subfolders. An
    ''' empty or missing directory leaves the list cleared. Each row holds the name, size in KB,
    ''' last write time and a "-" placeholder, with image 2.
    ''' </summary>
    Sub fillLocalListView()
        lsvLocalFiles.Items.Clear()
        If txtLocalDir.Text.Length > 0 Then
            If System.IO.Directory.Exists(txtLocalDir.Text) = True Then
                Dim objDirectoryInfo As New System.IO.DirectoryInfo(txtLocalDir.Text)

                Dim objNewLocalDir As System.IO.FileInfo

                Dim ListViewItem As System.Windows.Forms.ListViewItem

                For Each objFile As System.IO.FileInfo In objDirectoryInfo.GetFiles 'loops through all files in directory and gives each file it's properties

                    objNewLocalDir = objFile 'assigns the file in the given order to the FileInfo type variable, then executes lines below

                    ListViewItem = New System.Windows.Forms.ListViewItem

                    ListViewItem.Text = objNewLocalDir.Name 'this file becomes the text portion

                    ' Math.Round rounds halves to even, so 1536 bytes (1.5 KB) shows 2, 2560 bytes
                    ' (2.5 KB) also shows 2, and files of 512 bytes or less show 0.
                    ListViewItem.SubItems.Add(System.Math.Round((objNewLocalDir.Length / 1024))).ToString 'this file becomes the filesize portion, this line and the next are able to show the size of a file, because files stop having a KB size at below 1024 bytes. the subitems is added to add to a column
                    ListViewItem.SubItems.Add(objNewLocalDir.LastWriteTime) 'this changes the date portion because it was copied with the file
                    ListViewItem.SubItems.Add("-")
                    ListViewItem.ImageIndex = 2
                    lsvLocalFiles.Items.Add(ListViewItem)
                Next objFile


            End If
        End If
    End Sub
#Disable Warning IDE1006 ' Naming Styles
    Private Sub cboServer_Click(sender As System.Object, e As System.EventArgs) Handles cboServer.Click
#Enable Warning IDE1006 ' Naming Styles

    End Sub
    ''' <summary>
    ''' This and the ribbon handlers below create a new form on every click and show it as an MDI
    ''' child of this form, so repeated clicks open further copies rather than focusing one already
    ''' open.
    ''' </summary>
    Private Sub cmdPatientCategories_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdPatientCategories.ItemClick
        Dim frm As New frmPicklists("'CATEGORY1', 'CATEGORY2'", Me, -1)
        frm.MdiParent = Me
        frm.Show()
    End Sub

    Private Sub cmdPatientWarningCodes_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdPatientWarningCodes.ItemClick

        Dim frm As New frmWarnings
        frm.MdiParent = Me
        frm.Show()
    End Sub
    ''' <summary>
    ''' In cloud mode any resize is undone by maximizing again once the drag ends.
    ''' </summary>
    Private Sub frmMain2_ResizeEnd(sender As System.Object, e As System.EventArgs) Handles Me.ResizeEnd
        If blnCloudMode = True Then
            WindowState = FormWindowState.Maximized
        End If
    End Sub
    ' Mono 6.8 lays a ToolStripTextBox out at its TextBox's preferred width, 0, whatever its Size: the TextBox's
    ' MinimumSize gives each toolbar text box of an opened form its designer width (Width once AutoSize is off).
    ' The TextBox is first put at its item's place at that width: grown where Mono centred it at 1 px, its window is
    ' moved back there after the toolbar places it, over the next item (EDI Connections' >).
    Private Sub frmMain2_MdiChildActivate(sender As Object, e As EventArgs) Handles Me.MdiChildActivate
        ' Runs on every activation, including for a form whose text boxes were already adjusted.
        ' The event also fires with no active child, for example after the last child closes,
        ' hence the early exit. Only ToolStrips placed directly in the child's Controls are
        ' visited, not those nested inside panels.
        If ActiveMdiChild Is Nothing Then Exit Sub
        For Each ts As ToolStrip In ActiveMdiChild.Controls.OfType(Of ToolStrip)()
            For Each txt As ToolStripTextBox In ts.Items.OfType(Of ToolStripTextBox)()
                txt.AutoSize = False
                txt.TextBox.Bounds = New Rectangle(txt.Bounds.X, txt.TextBox.Top, txt.Width, txt.TextBox.Height)
                txt.TextBox.MinimumSize = New Size(txt.Width, 0)
            Next
        Next
    End Sub
    Private Sub mnuFTPShowFileTransfer_Click(sender As System.Object, e As System.EventArgs) Handles mnuFTPShowFileTransfer.Click

    End Sub
    Private Sub cmdTransmit_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdTransmit.ItemClick
        Dim frm As New frmTransmit("", -1, Nothing)
        frm.MdiParent = Me
        frm.Show()

    End Sub
    Private Sub cmdSheets_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdSheets.ItemClick

        Dim frm As New frmSpreadsheet(Nothing, Nothing)
        frm.MdiParent = Me
        frm.Show()

    End Sub

    Private Sub cmdAutoPost_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdAutoPost.ItemClick
        Dim frm As New frmERAAutoPost
        frm.MdiParent = Me
        frm.Show()

    End Sub
    Private Sub cmdERAReasonCodes_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdERAReasonCodes.ItemClick

        Dim frm As New frmERAReasonCodes
        frm.MdiParent = Me
        frm.Show()

    End Sub
End Class
