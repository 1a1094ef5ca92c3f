' Fills a server picker from EDI detail rows whose communication method is below 3. Choosing an
' entry copies that row's settings into the connection fields. Connect then opens an SFTP,
' explicit FTPS or plain FTP session with the Rebex clients and lists the remote directory. The
' combo index doubles as the row index in tblFTPConnectionInfo, so LoadFTPOptions must run before
' a selection is read. cboFTPType picks the client: index 0 uses sftpClient, while 1 and 2 use
' ftpClient, and disconnect applies the same test. blnFTPBusy stays True while a connection
' attempt runs, so repeated clicks return at once, and each failed connect or login clears it.
Imports Rebex
Imports Rebex.Net
Imports Rebex.IO
Imports Rebex.Legacy
Imports System.IO

Partial Public Class frmMain2
    Inherits DevExpress.XtraBars.Ribbon.RibbonForm

    ''' <summary>
    ''' Hiding the flyout unchecks both status-view menu items, so neither stays checked for a panel
    ''' that is no longer shown.
    ''' </summary>
    Private Sub flyPanelInterop_Hiding(sender As Object, e As DevExpress.Utils.FlyoutPanelEventArgs) Handles flyPanelInterop.Hiding
        mnuFTPShowStatus.Checked = False
        mnuFTPShowLargeStatus.Checked = False
    End Sub

    ''' <summary>
    ''' Each call rebuilds tblFTPConnectionInfo and the server list from scratch. The WHERE filter
    ''' keeps rows whose COMM_METHOD is below 3. cboServer_SelectedIndexChanged maps 2 to FTP, 1 to
    ''' FTPS and anything else to SFTP.
    ''' </summary>
    Private Sub LoadFTPOptions()
        Dim strEDIHeaders As String
        strEDIHeaders = "SELECT EDI_HEADER.QCODE, EDI_HEADER.CX_NAME, FILE_TYPES.DESCRIPTION AS FILETYPE, EDI_DETAIL.* FROM EDI_DETAIL INNER JOIN EDI_HEADER "
        strEDIHeaders += "ON EDI_DETAIL.EDI_UID = EDI_HEADER.UID RIGHT OUTER JOIN PHX_SHARED.dbo.FILE_TYPES ON EDI_DETAIL.FILE_TYPE = FILE_TYPES.QCODE WHERE COMM_METHOD < 3"
        tblFTPConnectionInfo = New DataTable("EDI_DETAIL")
        cboServer.Items.Clear()
        Using cmdFTPInfo As New SqlClient.SqlCommand(strEDIHeaders, cnLocal)
            Try
                Using dreader As SqlClient.SqlDataReader = cmdFTPInfo.ExecuteReader()
                    ' DataTable.Load takes its columns from the reader, so every EDI_DETAIL column
                    ' read by name later comes from this query. If the query fails, the message is
                    ' shown and the table stays empty, so the combo box stays empty too.
                    tblFTPConnectionInfo.Load(dreader)
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Using

        If tblFTPConnectionInfo.Rows.Count > 0 Then
            ' Rows are added in table order with no sorting. This keeps combo item i pointing at
            ' row i, which the selection handler relies on.
            For i = 0 To tblFTPConnectionInfo.Rows.Count - 1
                cboServer.Items.Add(tblFTPConnectionInfo.Rows(i).Item("CX_NAME").ToString() & " - " & tblFTPConnectionInfo.Rows(i).Item("FILETYPE").ToString())
            Next

        End If
    End Sub

    Private Sub cboServer_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboServer.SelectedIndexChanged

        ' SelectedIndex is -1 after Items.Clear or when nothing is chosen, and then the fields
        ' keep their current values.
        If cboServer.SelectedIndex > -1 Then

            txtFTPAddress.EditValue = tblFTPConnectionInfo.Rows(cboServer.SelectedIndex).Item("ADDRESS").ToString
            ' ToString on a DBNull column gives an empty string, so a NULL key file, port, user or
            ' password leaves that field blank.
            txtFTPKeyFile.Text = tblFTPConnectionInfo.Rows(cboServer.SelectedIndex).Item("KEY_FILE").ToString
            txtFTPPort.Text = tblFTPConnectionInfo.Rows(cboServer.SelectedIndex).Item("PORT").ToString
            txtFTPUser.Text = tblFTPConnectionInfo.Rows(cboServer.SelectedIndex).Item("USER_NAME").ToString
            txtFTPPassword.Text = tblFTPConnectionInfo.Rows(cboServer.SelectedIndex).Item("PASSWORD").ToString
            ' COMM_METHOD 2 selects FTP and 1 selects FTPS, while 0 or any other value falls to
            ' SFTP. A change of SelectedIndex raises cboFTPType_SelectedIndexChanged, which shows
            ' or hides the key exchange row.
            Select Case tblFTPConnectionInfo.Rows(cboServer.SelectedIndex).Item("COMM_METHOD")
                Case 2
                    cboFTPType.SelectedIndex = 2 'FTP
                Case 1
                    cboFTPType.SelectedIndex = 1 'FTPS
                Case Else
                    cboFTPType.SelectedIndex = 0 'SFTP
            End Select
            ' The local folder is reset to this fixed path on every selection, replacing anything
            ' typed there.
            txtLocalDir.Text = "C:\ProgramData\SELRABEX\PHX\Downloads"
            txtRemoteDir.Text = tblFTPConnectionInfo.Rows(cboServer.SelectedIndex).Item("UPLOAD_PATH").ToString
            ' A numeric KEY_ALGORITHM is used directly as the key exchange combo index, which
            ' cmdConnect_Click later maps to an algorithm. NULL or text picks index 0.
            If IsNumeric(tblFTPConnectionInfo.Rows(cboServer.SelectedIndex).Item("KEY_ALGORITHM")) Then
                cboFTPKeyExchange.SelectedIndex = CInt(tblFTPConnectionInfo.Rows(cboServer.SelectedIndex).Item("KEY_ALGORITHM"))
            Else
                cboFTPKeyExchange.SelectedIndex = 0
            End If

            ' This call covers the combo-based conditions, the server text and the type index,
            ' which no TextChanged handler below watches.
            CheckToEnableConnectButton()
        End If
    End Sub

    Private Sub cboFTPType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboFTPType.SelectedIndexChanged
        ' Only SFTP (index 0) uses the key exchange setting, so its layout item is visible only
        ' then.
        If cboFTPType.SelectedIndex = 0 Then
            lciFTPKeyExchange.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Always
        Else
            lciFTPKeyExchange.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
        End If
    End Sub

    Private Sub CheckToEnableConnectButton()
        ' Connect is enabled when all of these hold: local folder, port and user are filled in,
        ' there is a password or an existing key file, the server text is longer than 6
        ' characters, and a type is chosen. For example, "AB - CLM" is 8 characters and passes.
        ' The green image marks the button as ready to connect.
        If txtLocalDir.Text.Length > 0 And (txtFTPPassword.Text.Length > 0 Or File.Exists(txtFTPKeyFile.Text)) And txtFTPPort.Text.Length > 0 And txtFTPUser.Text.Length > 0 And cboServer.Text.Length > 6 And cboFTPType.SelectedIndex > -1 Then
            cmdConnect.Enabled = True
            cmdConnect.Image = My.Resources.GreenCircle16
        Else
            cmdConnect.Enabled = False
            cmdConnect.Image = My.Resources.RedCircle16
        End If
    End Sub

    Private Sub txtFTPAddress_TextChanged(sender As Object, e As EventArgs) Handles txtFTPAddress.TextChanged
        CheckToEnableConnectButton()
    End Sub

    Private Sub txtFTPKeyFile_TextChanged(sender As Object, e As EventArgs) Handles txtFTPKeyFile.TextChanged
        CheckToEnableConnectButton()
    End Sub

    Private Sub txtFTPPassword_TextChanged(sender As Object, e As EventArgs) Handles txtFTPPassword.TextChanged
        CheckToEnableConnectButton()
    End Sub
    Private Sub txtFTPPort_TextChanged(sender As Object, e As EventArgs) Handles txtFTPPort.TextChanged
        CheckToEnableConnectButton()
    End Sub

    Private Sub txtFTPUser_TextChanged(sender As Object, e As EventArgs) Handles txtFTPUser.TextChanged
        CheckToEnableConnectButton()
    End Sub

    Private Sub cmdConnect_Click(sender As Object, e As EventArgs) Handles cmdConnect.Click
        ' Clicks that arrive during a connection attempt, including ones processed by the DoEvents
        ' loop in GetRemoteFileList, return here.
        If blnFTPBusy = True Then Exit Sub

        ' The button caption holds the connection state. Disconnect picks the client from the
        ' current cboFTPType index, so it reaches the client that connected only if the type has
        ' not changed since.
        If cmdConnect.Text = "Disconnect" Then
            'DisConnect
            If cboFTPType.SelectedIndex = 0 Then
                sftpClient.Disconnect()
            Else
                ftpClient.Disconnect()
            End If

            ' Restores the idle state: the Connect caption with the green image, transfers
            ' disabled and the remote list emptied.
            cmdConnect.Image = My.Resources.GreenCircle16
            cmdConnect.Text = "Connect"
            cmdUpload.Enabled = False
            cmdDownload.Enabled = False
            lsvRemoteFiles.Items.Clear()
            lsvRemoteFiles.Enabled = False

        Else
            'Connect
            lstStatus.Items.Clear()
            ' The remote list is enabled before the attempt, so a failed attempt leaves it enabled
            ' but empty.
            lsvRemoteFiles.Enabled = True
            blnFTPBusy = True

            If cboFTPType.SelectedIndex = 0 Then
                lstStatus.Items.Add("Attempting Connection To:" & cboServer.Text)
                Try
                    ' Each index from 1 to 11 selects one Rebex key exchange algorithm, and index
                    ' 4 sets None. Index 0 and any other value fall to Case Else.
                    Select Case cboFTPKeyExchange.SelectedIndex
                        Case 1
                            sftpClient.Settings.SshParameters.KeyExchangeAlgorithms = SshKeyExchangeAlgorithm.DiffieHellmanGroup1SHA1
                        Case 2
                            sftpClient.Settings.SshParameters.KeyExchangeAlgorithms = SshKeyExchangeAlgorithm.DiffieHellmanGroup14SHA1
                        Case 3
                            sftpClient.Settings.SshParameters.KeyExchangeAlgorithms = SshKeyExchangeAlgorithm.DiffieHellmanGroupExchangeSHA1
                        Case 4
                            sftpClient.Settings.SshParameters.KeyExchangeAlgorithms = SshKeyExchangeAlgorithm.None
                        Case 5
                            sftpClient.Settings.SshParameters.KeyExchangeAlgorithms = SshKeyExchangeAlgorithm.Curve25519
                        Case 6
                            sftpClient.Settings.SshParameters.KeyExchangeAlgorithms = SshKeyExchangeAlgorithm.DiffieHellmanGroupExchangeSHA256
                        Case 7
                            sftpClient.Settings.SshParameters.KeyExchangeAlgorithms = SshKeyExchangeAlgorithm.DiffieHellmanGroup14SHA256
                        Case 8
                            sftpClient.Settings.SshParameters.KeyExchangeAlgorithms = SshKeyExchangeAlgorithm.DiffieHellmanGroup15SHA512
                        Case 9
                            sftpClient.Settings.SshParameters.KeyExchangeAlgorithms = SshKeyExchangeAlgorithm.EllipticCurveDiffieHellmanNistP256
                        Case 10
                            sftpClient.Settings.SshParameters.KeyExchangeAlgorithms = SshKeyExchangeAlgorithm.EllipticCurveDiffieHellmanNistP384
                        Case 11
                            sftpClient.Settings.SshParameters.KeyExchangeAlgorithms = SshKeyExchangeAlgorithm.EllipticCurveDiffieHellmanNistP521

                        Case Else
                            sftpClient.Settings.SshParameters.KeyExchangeAlgorithms = CType(1023, SshKeyExchangeAlgorithm)

                    End Select
                    ' These settings are set before Connect because the SSH handshake, including
                    ' key exchange, happens during Connect.
                    sftpClient.Settings.SshParameters.Compression = False
                    sftpClient.Settings.SshParameters.UseLegacyGroupExchange = False
                    ' Convert.ToInt32 throws on a non-numeric port. That exception is caught below
                    ' like a connection failure, adding its message to the status list and
                    ' clearing the busy flag.
                    sftpClient.Connect(txtFTPAddress.Text, Convert.ToInt32(txtFTPPort.Text))
                    lstStatus.Items.Add("Connection Successful")
                Catch ex As Exception
                    lstStatus.Items.Add(ex.Message)
                    blnFTPBusy = False
                    Exit Sub
                End Try

                'Log-in is a try/catch
                Try
                    lstStatus.Items.Add("Attempting Login for User:" & txtFTPUser.Text)
                    ' A key file is used only when its path is non-empty and the file exists, and
                    ' the password box then supplies the key's passphrase. Otherwise the password
                    ' is sent as a plain login password.
                    If txtFTPKeyFile.Text <> "" And File.Exists(txtFTPKeyFile.Text) Then
                        Dim key As New SshPrivateKey(txtFTPKeyFile.Text, txtFTPPassword.Text) ' set passphrase here in the constructor and never touch it again
                        sftpClient.Login(txtFTPUser.Text, key)
                    Else
                        sftpClient.Login(txtFTPUser.Text, txtFTPPassword.Text)
                    End If

                    lstStatus.Items.Add("Login Successful")
                    lstStatus.Refresh()
                Catch ex As Exception
                    lstStatus.Items.Add(ex.Message)
                    ' The connection itself succeeded, so a failed login disconnects it. The next
                    ' attempt then starts from a closed client.
                    sftpClient.Disconnect()
                    blnFTPBusy = False
                    Exit Sub
                End Try

                ' True selects the SFTP branch of GetRemoteFileList. The FTP and FTPS branches
                ' pass False.
                GetRemoteFileList(lstStatus, lsvRemoteFiles, True)
            ElseIf cboFTPType.SelectedIndex = 1 Then
                lstStatus.Items.Add("Attempting Connection To:" & cboServer.Text)
                Try
                    ' Server certificate checks are handed to frmBackup.CustomVerifier.
                    ' SslMode.Explicit upgrades the plain control connection to TLS after
                    ' connecting.
                    ftpClient.Settings.SslServerCertificateVerifier = New frmBackup.CustomVerifier()
                    ftpClient.Connect(txtFTPAddress.Text, Convert.ToInt32(txtFTPPort.Text), SslMode.Explicit)
                    lstStatus.Items.Add("Connection Successful")
                Catch ex As Exception
                    lstStatus.Items.Add(ex.Message)
                    blnFTPBusy = False
                    Exit Sub
                End Try

                'Log-in is a try/catch
                Try
                    lstStatus.Items.Add("Attempting Login for User:" & txtFTPUser.Text)
                    ftpClient.Login(txtFTPUser.Text, txtFTPPassword.Text)
                    lstStatus.Items.Add("Login Successful")
                    lstStatus.Refresh()
                Catch ex As Exception
                    lstStatus.Items.Add(ex.Message)
                    ftpClient.Disconnect()
                    blnFTPBusy = False
                    Exit Sub
                End Try

                GetRemoteFileList(lstStatus, lsvRemoteFiles, False)
            Else
                lstStatus.Items.Add("Attempting Connection To:" & cboServer.Text)
                Try
                    ' Plain FTP uses the same ftpClient without an SslMode argument.
                    ftpClient.Connect(txtFTPAddress.Text, Convert.ToInt32(txtFTPPort.Text))
                    lstStatus.Items.Add("Connection Successful")
                Catch ex As Exception
                    lstStatus.Items.Add(ex.Message)
                    blnFTPBusy = False
                    Exit Sub
                End Try

                'Log-in is a try/catch
                Try
                    lstStatus.Items.Add("Attempting Login for User:" & txtFTPUser.Text)
                    ftpClient.Login(txtFTPUser.Text, txtFTPPassword.Text)
                    lstStatus.Items.Add("Login Successful")
                    lstStatus.Refresh()
                Catch ex As Exception
                    lstStatus.Items.Add(ex.Message)
                    ftpClient.Disconnect()
                    blnFTPBusy = False
                    Exit Sub
                End Try

                GetRemoteFileList(lstStatus, lsvRemoteFiles, False)
            End If

            ' This is reached only after connect and login succeed. A listing failure does not
            ' stop it, so a session with an empty list still counts as connected.
            cmdConnect.Image = My.Resources.RedCircle16
            cmdConnect.Text = "Disconnect"
            cmdUpload.Enabled = True
            cmdDownload.Enabled = True
            blnFTPBusy = False

        End If

    End Sub

    'Gets Remote File List (OR Directory if we choose to go up)
    Private Sub GetRemoteFileList(ByRef lStatus As ListBox, ByRef lvRemoteFiles As ListView, blnUseSecure As Boolean)
        ' The list is cleared, then a ".." row is added first, followed by the entries. Selecting
        ' the newest status line scrolls to it and, through lstStatus_SelectedIndexChanged, copies
        ' it into lblCurrentActivity.
        lvRemoteFiles.Items.Clear()
        lStatus.Items.Add("Getting File List of Remote Files")
        lStatus.SelectedIndex = lStatus.Items.Count - 1
        lStatus.Refresh()

        Dim itm As ListViewItem
        If blnUseSecure = False Then
            Dim items As FtpItemCollection = Nothing
            Try
                ' BeginGetList is polled with DoEvents so the form keeps repainting and handling
                ' input while the listing runs. Sleep(1) keeps the loop from spinning at full
                ' speed.
                Dim ar As IAsyncResult = ftpClient.BeginGetList(Nothing, Nothing)
                While ar.IsCompleted = False
                    Application.DoEvents()
                    Threading.Thread.Sleep(1)
                End While
                items = ftpClient.EndGetList(ar)
                items.Sort()
            Catch ex As Exception
                lStatus.Items.Add(ex.Message)
                Exit Sub
            End Try
            ' The ".." row has Tag "dir" and blank size and date columns, so it is handled like
            ' any other directory entry.
            itm = New ListViewItem
            itm.Text = ".."
            itm.SubItems.Add("")
            itm.SubItems.Add("")
            itm.SubItems.Add("-")
            itm.Tag = "dir"
            itm.ImageIndex = 1
            lvRemoteFiles.Items.Add(itm)
            ' This count is taken before filtering, so it can be larger than the number of rows
            ' added below.
            lStatus.Items.Add("Listing " & items.Count & " Files for View")
            For i = 0 To items.Count - 1
                ' The FTP branch also skips names beginning with "<<". The SFTP branch below skips
                ' only "." and "..".
                If items(i).Name <> "." And items(i).Name <> ".." And items(i).Name.StartsWith("<<") = False Then
                    itm = New ListViewItem
                    itm.Text = items(i).Name
                    itm.SubItems.Add(FormatSize(items(i).Length))
                    itm.SubItems.Add(items(i).Modified.ToString)
                    itm.SubItems.Add("-")
                    ' The directory test comes before the link test. The Tag records the entry
                    ' kind, and directories and links share image 1 while plain files use image 0.
                    If items(i).IsDirectory Then
                        itm.ImageIndex = 1
                        lStatus.Items.Add("Directory: " & items(i).Name)
                        itm.Tag = "dir"
                    ElseIf items(i).IsLink Then
                        itm.ImageIndex = 1
                        lStatus.Items.Add("Symlink: " & items(i).Name)
                        itm.Tag = "symlink"
                    Else
                        itm.ImageIndex = 0
                        lStatus.Items.Add("File: " & items(i).Name)
                        itm.Tag = "file"
                    End If
                    lStatus.SelectedIndex = lStatus.Items.Count - 1
                    lStatus.Refresh()
                    lvRemoteFiles.Items.Add(itm)
                End If
            Next

            ' The server's current directory replaces the UPLOAD_PATH value that the server
            ' selection put into txtRemoteDir.
            txtRemoteDir.Text = ftpClient.GetCurrentDirectory()
        Else
            Dim itemsL As SftpItemCollection = Nothing
            Try
                Dim ar As IAsyncResult = sftpClient.BeginGetList(Nothing, Nothing, Nothing)
                While ar.IsCompleted = False
                    Application.DoEvents()
                    Threading.Thread.Sleep(1)
                End While
                itemsL = sftpClient.EndGetList(ar)
                itemsL.Sort()
            Catch ex As Exception
                lStatus.Items.Add(ex.Message)
                Exit Sub
            End Try
            itm = New ListViewItem
            itm.Text = ".."
            itm.SubItems.Add("")
            itm.SubItems.Add("")
            itm.SubItems.Add("-")
            itm.Tag = "dir"
            itm.ImageIndex = 1
            lvRemoteFiles.Items.Add(itm)
            For i = 0 To itemsL.Count - 1
                If itemsL(i).Name <> "." And itemsL(i).Name <> ".." Then
                    itm = New ListViewItem
                    itm.Text = itemsL(i).Name
                    itm.SubItems.Add(FormatSize(itemsL(i).Length))
                    itm.SubItems.Add(itemsL(i).Modified.ToString)
                    itm.SubItems.Add("-")
                    If itemsL(i).IsDirectory Then
                        itm.ImageIndex = 1
                        lStatus.Items.Add("Directory: " & itemsL(i).Name)
                        itm.Tag = "dir"
                    ElseIf itemsL(i).IsLink Then
                        itm.ImageIndex = 1
                        lStatus.Items.Add("Symlink: " & itemsL(i).Name)
                        itm.Tag = "symlink"
                    Else
                        itm.ImageIndex = 0
                        lStatus.Items.Add("File: " & itemsL(i).Name)
                        itm.Tag = "file"
                    End If

                    lStatus.SelectedIndex = lStatus.Items.Count - 1
                    lStatus.Refresh()
                    lvRemoteFiles.Items.Add(itm)
                End If
            Next

            txtRemoteDir.Text = sftpClient.GetCurrentDirectory()

        End If

    End Sub

    ''' <summary>
    ''' The thresholds are 1024, 1024² and 1024³, and sizes are divided as Single values. For
    ''' example, 500 gives "500 B", 1536 gives "1.5 KB" and 2621440 gives "2.5 MB".
    ''' </summary>
    Private Function FormatSize(size As Long) As String
        If size < 1024 Then
            Return size & " B"
        ElseIf size < 1048576 Then
            Return String.Format("{0:#.#} KB", size / 1024.0F)
        ElseIf size < 1073741824 Then
            Return String.Format("{0:#.#} MB", size / 1024.0F / 1024.0F)
        Else
            Return String.Format("{0:#.#} GB", size / 1024.0F / 1024.0F / 1024.0F)
        End If
    End Function

    Private Sub lstStatus_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstStatus.SelectedIndexChanged
        ' Clicking any status line shows its full text in lblCurrentActivity, and so does the
        ' automatic selection of the newest line during listing.
        If lstStatus.SelectedIndex > -1 Then
            lblCurrentActivity.Text = lstStatus.SelectedItem.ToString
        End If
    End Sub

    ''' <summary>
    ''' Encodes the string with the given encoding into a fixed-size MemoryStream that starts at
    ''' position 0. The caller owns the stream and disposes it.
    ''' </summary>
    Public Function StringToStream(input As String, encoding As System.Text.Encoding) As Stream
        Dim theBytes As Byte() = encoding.GetBytes(input)
        Return New IO.MemoryStream(theBytes)

    End Function
End Class
