' Runs a transfer screen that connects to a remote server over SFTP, explicit FTPS or plain FTP
' and lists its current directory. It also turns the selected result-grid rows into claim files
' and sends each file through the stored EDI profile it belongs to. The connect handler must open
' the session and log in before GetRemoteFileList reads from the same sftpClient or ftpClient. The
' blnFTPBusy flag and the caption of cmdConnect are the state shared between clicks. Transmit
' groups the selected rows, asks GenerateClaimFile for one file per group, and hands each file to
' RunFTPProfile after looking up its connection row in EDI_DETAIL.
Imports System.Globalization.CultureInfo

Imports System.IO
Imports System.Net.Mail
Imports System.Security.Cryptography.X509Certificates
Imports Rebex.IO
Imports Rebex.Mail
Imports Rebex.Net
Imports Rebex.Security.Certificates
Imports System.Net.Http

Partial Public Class frmTransmit
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Toggles between connecting and disconnecting, using the button caption as the record of
    ''' whether a session is open.
    ''' </summary>
    Private Sub cmdConnect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdConnect.Click
        ' Ignores clicks while a connect attempt is running; every exit path of the connect branch
        ' clears blnFTPBusy again.
        If blnFTPBusy = True Then Exit Sub
        
        ' A "Disconnect" caption is set only after a successful connect and login, so this branch
        ' closes the session of the protocol selected in cboFTPType.
        If cmdConnect.Text = "Disconnect" Then
            ' Index 0 of cboFTPType is SFTP and uses sftpClient; every other index is handled by
            ' ftpClient.
            If cboFTPType.SelectedIndex = 0 Then
                sftpClient.Disconnect()
            Else
                ftpClient.Disconnect()
            End If
            cmdConnect.Image = My.Resources.GreenCircle16
            cmdConnect.Text = "Test Connect"
            cmdUpload.Enabled = False
            cmdDownload.Enabled = False
            lsvRemoteFiles.Items.Clear()
            lsvRemoteFiles.Enabled = False
            
        Else
            lstStatus.Items.Clear()
            lsvRemoteFiles.Enabled = True
            ' Set before any network call so that a second click during the attempt is ignored by
            ' the guard above.
            blnFTPBusy = True

            If cboFTPType.SelectedIndex = 0 Then
                lstStatus.Items.Add("Attempting Connection To:" + cboEDIConnection.Text)
                Try
                    ' Maps the combo index to one key exchange algorithm; index 0 and any index
                    ' above 11 fall to Case Else, which allows all algorithms.
                    Select Case cboFTPKeyExchange.SelectedIndex
                        Case 1 'diffie-hellman-group-exchange-shal
                            sftpClient.Settings.SshParameters.KeyExchangeAlgorithms = SshKeyExchangeAlgorithm.DiffieHellmanGroupExchangeSha1
                        Case 2 'diffie-hellman-group14-sha1
                            sftpClient.Settings.SshParameters.KeyExchangeAlgorithms = SshKeyExchangeAlgorithm.DiffieHellmanGroup14Sha1
                        Case 3 'diffie-hellman-group1-sha1
                            sftpClient.Settings.SshParameters.KeyExchangeAlgorithms = SshKeyExchangeAlgorithm.DiffieHellmanGroup1Sha1
                        Case 4 'None
                            sftpClient.Settings.SshParameters.KeyExchangeAlgorithms = SshKeyExchangeAlgorithm.None
                        Case 5 'ecdh-sha2-nistp521
                            sftpClient.Settings.SshParameters.KeyExchangeAlgorithms = SshKeyExchangeAlgorithm.EllipticCurveDiffieHellmanSha2Nistp521
                        Case 6 'diffie-hellman-group-exchange-sha-256
                            sftpClient.Settings.SshParameters.KeyExchangeAlgorithms = SshKeyExchangeAlgorithm.DiffieHellmanGroupExchangeSha256
                        Case 7 'diffie-hellman-group15-sha-512
                            sftpClient.Settings.SshParameters.KeyExchangeAlgorithms = SshKeyExchangeAlgorithm.DiffieHellmanGroup15Sha512
                        Case 8 'diffie-hellman-group16-sha-512
                            sftpClient.Settings.SshParameters.KeyExchangeAlgorithms = SshKeyExchangeAlgorithm.DiffieHellmanGroup16Sha512
                        Case 9 'ecdh-sha-nistp256
                            sftpClient.Settings.SshParameters.KeyExchangeAlgorithms = SshKeyExchangeAlgorithm.EllipticCurveDiffieHellmanSha2Nistp256
                        Case 10 'ecdh-sha-nistp384
                            sftpClient.Settings.SshParameters.KeyExchangeAlgorithms = SshKeyExchangeAlgorithm.EllipticCurveDiffieHellmanSha2Nistp384
                        Case 11
                            sftpClient.Settings.SshParameters.KeyExchangeAlgorithms = SshKeyExchangeAlgorithm.DiffieHellmanGroupExchangeSha512
                        Case Else
                            sftpClient.Settings.SshParameters.KeyExchangeAlgorithms = SshKeyExchangeAlgorithm.All
                    End Select
                    ' These two settings are applied on every SFTP connect, whichever algorithm
                    ' was chosen above.
                    sftpClient.Settings.SshParameters.Compression = False
                    sftpClient.Settings.SshParameters.UseLegacyGroupExchange = False

                    ' The port text must convert to Int32. A non-numeric value throws here and
                    ' is shown as a connection failure.
                    sftpClient.Connect(txtFTPAddress.Text, Convert.ToInt32(txtFTPPort.Text))
                    lstStatus.Items.Add("Connection Successful")

                Catch ex As Exception
                    ' On connect failure the error text is the only feedback, and the button keeps
                    ' its "Test Connect" state.
                    lstStatus.Items.Add(ex.Message)
                    blnFTPBusy = False
                    Exit Sub
                End Try

                Try
                    lstStatus.Items.Add("Attempting Login for User:" + txtFTPUser.Text)

                    ' A key file is used only when the path is non-empty and the file exists; the
                    ' password field then serves as the key's passphrase. Otherwise the password
                    ' is sent as the login secret.
                    If txtFTPKeyFile.Text <> "" And IO.File.Exists(txtFTPKeyFile.Text) Then
                        sftpClient.Login(txtFTPUser.Text, New Rebex.Net.SshPrivateKey(txtFTPKeyFile.Text, txtFTPPassword.Text))
                    Else
                        sftpClient.Login(txtFTPUser.Text, txtFTPPassword.Text)
                    End If

                    lstStatus.Items.Add("Login Successful")
                    lstStatus.Refresh()
                Catch ex2 As Exception
                    lstStatus.Items.Add(ex2.Message)
                    ' The connection opened above is closed when login fails, so a retry starts
                    ' with a fresh Connect.
                    sftpClient.Disconnect()
                    blnFTPBusy = False
                    Exit Sub
                End Try

                ' True selects the SFTP listing; both FTP modes pass False because they share
                ' ftpClient.
                GetRemoteFileList(lstStatus, lsvRemoteFiles, True)
            ElseIf cboFTPType.SelectedIndex = 1 Then
                lstStatus.Items.Add("Attempting Connection To:" + cboEDIConnection.Text)
                Try
                    ' The certificate verifier is assigned before Connect so it is in place for
                    ' the TLS handshake that explicit mode starts.
                    ftpClient.Settings.SslServerCertificateVerifier = New frmBackup.CustomVerifier()
                    ftpClient.Connect(txtFTPAddress.Text, Convert.ToInt32(txtFTPPort.Text), SslMode.Explicit)
                    lstStatus.Items.Add("Connection Successful")
                Catch ex As Exception 'SslException
                    lstStatus.Items.Add(ex.Message)
                    blnFTPBusy = False
                    Exit Sub
                End Try
                Try
                    lstStatus.Items.Add("Attempting Login for User:" + txtFTPUser.Text)

                    ftpClient.Login(txtFTPUser.Text, txtFTPPassword.Text)

                    lstStatus.Items.Add("Login Successful")
                    lstStatus.Refresh()

                Catch ex2 As Exception
                    lstStatus.Items.Add(ex2.Message)
                    ftpClient.Disconnect()
                    blnFTPBusy = False
                    Exit Sub
                End Try
                GetRemoteFileList(lstStatus, lsvRemoteFiles, False)
            Else
                ' Any index other than 0 or 1 connects as plain FTP with no TLS mode.
                lstStatus.Items.Add("Attempting Connection To:" + cboEDIConnection.Text)
                Try
                    ftpClient.Connect(txtFTPAddress.Text, Convert.ToInt32(txtFTPPort.Text))
                    lstStatus.Items.Add("Connection Successful")

                Catch ex As Exception
                    lstStatus.Items.Add(ex.Message)
                    blnFTPBusy = False
                    Exit Sub
                End Try

                Try
                    lstStatus.Items.Add("Attempting Login for User:" + txtFTPUser.Text)

                    ftpClient.Login(txtFTPUser.Text, txtFTPPassword.Text)
                    
                    lstStatus.Items.Add("Login Successful")
                    lstStatus.Refresh()
                Catch ex2 As Exception
                    lstStatus.Items.Add(ex2.Message)
                    ftpClient.Disconnect()
                    blnFTPBusy = False
                    Exit Sub
                End Try
               
                GetRemoteFileList(lstStatus, lsvRemoteFiles, False)
            End If

            ' Reached only after connect and login both succeed. A listing failure inside
            ' GetRemoteFileList is only logged and does not stop the upload and download buttons
            ' from being enabled.
            cmdConnect.Image = My.Resources.RedCircle16
            cmdConnect.Text = "Disconnect"
            cmdUpload.Enabled = True
            cmdDownload.Enabled = True
            blnFTPBusy = False
        End If


    End Sub

    ''' <summary>
    ''' Fills the remote file view from the session already opened by cmdConnect_Click. blnUseSecure
    ''' picks sftpClient when True and ftpClient when False. Each row carries four columns (name,
    ''' formatted size, modified time, "-") and a Tag of "dir", "symlink" or "file". On a listing
    ''' error the view is left holding nothing, and txtRemoteDir is not updated.
    ''' </summary>
    Private Sub GetRemoteFileList(ByRef lStatus As ListBox, ByRef lvRemoteFiles As ListView, ByVal blnUseSecure As Boolean)
        lvRemoteFiles.Items.Clear()

        lStatus.Items.Add("Getting List of Remote Files")
        ' Selecting the last status line scrolls the list to it, and Refresh repaints it while the
        ' listing is still running.
        lStatus.SelectedIndex = lStatus.Items.Count - 1
        lStatus.Refresh()


        If blnUseSecure = False Then
            Dim remoteFileList As FtpItemCollection = Nothing
            Try 'Get Remote List with our FTP Object
                remoteFileList = ftpClient.GetList()
                remoteFileList.Sort()
            Catch ex As Exception
                lStatus.Items.Add(ex.Message)
                Exit Sub

            End Try

            ' A synthetic ".." row always heads the view, tagged "dir" with the folder icon like
            ' real directories.
            Dim lstItem As New ListViewItem
            lstItem.Text = ".."
            lstItem.SubItems.Add("")
            lstItem.SubItems.Add("")
            lstItem.SubItems.Add("-")

            lstItem.Tag = "dir"
            lstItem.ImageIndex = conFolderIcon
            lvRemoteFiles.Items.Add(lstItem)
            ' This count covers every item the server returned, including "." and ".." and the
            ' "<<" entries that the loop below skips.
            lStatus.Items.Add("Listing " & remoteFileList.Count & " Files for View")

            For i = 0 To remoteFileList.Count - 1
                ' Besides "." and "..", FTP entries whose names start with "<<" are left out.
                If remoteFileList.Item(i).Name <> "." And remoteFileList.Item(i).Name <> ".." And remoteFileList.Item(i).Name.StartsWith("<<") = False Then
                    lstItem = New ListViewItem
                    lstItem.Text = remoteFileList.Item(i).Name
                    lstItem.SubItems.Add(FormatSize(remoteFileList.Item(i).Length))
                    lstItem.SubItems.Add(remoteFileList.Item(i).Modified.ToString())
                    lstItem.SubItems.Add("-")
                    ' Directory is tested before link, so an entry flagged as both appears as a
                    ' directory.
                    If remoteFileList.Item(i).IsDirectory = True Then
                        lstItem.ImageIndex = conFolderIcon
                        lStatus.Items.Add("Directory: " & remoteFileList.Item(i).Name)
                        lstItem.Tag = "dir"
                    ElseIf remoteFileList.Item(i).IsLink = True Then
                        lstItem.ImageIndex = conSymlinkIcon
                        lStatus.Items.Add("Symlink: " & remoteFileList.Item(i).Name)
                        lstItem.Tag = "symlink"
                    Else
                        lstItem.ImageIndex = conFileIcon
                        lStatus.Items.Add("File: " & remoteFileList.Item(i).Name)
                        lstItem.Tag = "file"

                    End If
                    lStatus.SelectedIndex = lStatus.Items.Count - 1
                    lStatus.Refresh()
                    lvRemoteFiles.Items.Add(lstItem)
                End If
            Next

            ' The path box is updated after the rows are added, and only when the listing
            ' succeeded.
            txtRemoteDir.Text = ftpClient.GetCurrentDirectory
        Else

            Dim remoteFileList As SftpItemCollection = Nothing
            Try 'Get Remote List with our SFTP Object
                remoteFileList = sftpClient.GetList
                remoteFileList.Sort()
            Catch ex As Exception
                lStatus.Items.Add(ex.Message)
                Exit Sub

            End Try

            Dim lstItem As New ListViewItem
            lstItem.Text = ".."
            lstItem.SubItems.Add("")
            lstItem.SubItems.Add("")
            lstItem.SubItems.Add("-")

            lstItem.Tag = "dir"
            lstItem.ImageIndex = conFolderIcon
            lvRemoteFiles.Items.Add(lstItem)

            For i = 0 To remoteFileList.Count - 1
                ' The SFTP branch filters only "." and ".."; unlike the FTP branch, it has no "<<"
                ' rule and no count message.
                If remoteFileList.Item(i).Name <> "." And remoteFileList.Item(i).Name <> ".." Then
                    lstItem = New ListViewItem
                    lstItem.Text = remoteFileList.Item(i).Name
                    lstItem.SubItems.Add(FormatSize(remoteFileList.Item(i).Length))
                    lstItem.SubItems.Add(remoteFileList.Item(i).Modified.ToString())
                    lstItem.SubItems.Add("-")
                    If remoteFileList.Item(i).IsDirectory = True Then
                        lstItem.ImageIndex = conFolderIcon
                        lStatus.Items.Add("Directory: " & remoteFileList.Item(i).Name)
                        lstItem.Tag = "dir"
                    ElseIf remoteFileList.Item(i).IsLink = True Then
                        lstItem.ImageIndex = conSymlinkIcon
                        lStatus.Items.Add("Symlink: " & remoteFileList.Item(i).Name)
                        lstItem.Tag = "symlink"
                    Else
                        lstItem.ImageIndex = conFileIcon
                        lStatus.Items.Add("File: " & remoteFileList.Item(i).Name)
                        lstItem.Tag = "file"

                    End If
                    lStatus.SelectedIndex = lStatus.Items.Count - 1
                    lStatus.Refresh()
                    lvRemoteFiles.Items.Add(lstItem)
                End If
            Next

            txtRemoteDir.Text = sftpClient.GetCurrentDirectory

        End If

    End Sub


    ''' <summary>
    ''' Scales a byte count by powers of 1024 and uses the current culture for the decimal
    ''' separator. Examples: 500 gives "500 B", 1536 gives "1.5 KB", and 1048576 gives "1 MB",
    ''' because the "#.#" pattern drops a zero fraction.
    ''' </summary>
    Private Function FormatSize(ByVal size As Long) As String
        ' Byte counts below 1024, including 0 and negative values, are shown as whole numbers with
        ' no scaling.
        If size < 1024 Then Return size & " B"
        If size < 1048576 Then Return String.Format("{0:#.#} KB", size / 1024.0F)
        If size < 1073741824 Then Return String.Format("{0:#.#} MB", size / 1048576.0F)
        Return String.Format("{0:#.#} GB", size / CType(1073741824, Single))
    End Function

    ''' <summary>
    ''' Dispatches on the caption text of the clicked group button, so a caption that matches no
    ''' Case does nothing.
    ''' </summary>
    Private Sub lcgResults_CustomButtonClick(sender As Object, e As DevExpress.XtraBars.Docking2010.BaseButtonEventArgs) Handles lcgResults.CustomButtonClick
        Select Case e.Button.Properties.Caption
            Case "Excel"
                'Initialize Variables
                Dim strReport, strReportFile As String
                Dim appDirectory As String = System.Environment.GetFolderPath(System.Environment.SpecialFolder.CommonApplicationData)
                ' Creates the report folder under the common application data path if it is
                ' missing, so that ExportToXlsx has a directory to write into.
                If IO.Directory.Exists(EndingSlash(appDirectory) & "SELRABEX\PHX\") = False Then
                    appDirectory = System.Environment.GetFolderPath(System.Environment.SpecialFolder.CommonApplicationData)
                    IO.Directory.CreateDirectory(EndingSlash(appDirectory) & "SELRABEX\PHX\")
                End If

                appDirectory = System.Environment.GetFolderPath(System.Environment.SpecialFolder.CommonApplicationData)
                strReport = EndingSlash(appDirectory) & "SELRABEX\PHX\"
                ' The timestamp has one-second resolution, so two exports within the same second
                ' produce the same file name.
                strReportFile = "Transmit_Claims_(" & Date.Now.ToString("yyyyMMdd HHmmss") & ".xlsx"

                gridResults.ExportToXlsx(strReport + strReportFile)

                'Open the exported file.
                Using Process As New Process
                    ' UseShellExecute lets the operating system open the workbook with whatever
                    ' application is registered for .xlsx.
                    Process.StartInfo.FileName = strReport & strReportFile
                    Process.StartInfo.UseShellExecute = True
                    Process.Start()
                End Using
            Case "Print"
                gridResults.ShowPrintPreview()
            Case "Transmit"
                Transmit()

            Case "Open Bill"
                ' Opens a billing form only when the focused row's BILLING value is numeric; the
                ' form is shown as an MDI child of frmMain2.
                If IsNumeric(viewResults.GetRowCellValue(viewResults.FocusedRowHandle, "BILLING")) Then
                    Dim intBillUID As Integer = viewResults.GetRowCellValue(viewResults.FocusedRowHandle, "BILLING")
                    Dim frmOpen As New frmBilling(intBillUID)
                    frmOpen.MdiParent = frmMain2
                    frmOpen.Show()
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Builds claim files from the selected grid rows and sends them. A new group starts whenever
    ''' EDI_ID or EDI_FORM differs from the previous selected row, so the grid order decides the
    ''' grouping. For example, selected rows (5,2,bill 10), (5,2,bill 11), (5,3,bill 12) give a file
    ''' for "10,11" under (5,2) and a file for "12" under (5,3).
    ''' </summary>
    Private Sub Transmit()
        Dim lstEDI_BILL As New List(Of Integer)
        Dim intRow As Integer
        ' The -1 starting values make sure the first selected row always opens a group.
        Dim intEDI_ID As Integer = -1
        Dim intEDI_FORM As Integer = -1
        Dim strClaims As String = ""
        ' These three lists are filled together and indexed together: the file returned by
        ' GenerateClaimFile, its EDI_ID and its EDI_FORM.
        Dim lstEDI_FILE As New List(Of Integer)
        Dim lstEDI_UID As New List(Of Integer)
        Dim lstREPORTUID As New List(Of Integer)

        tabsEDIConnectionInfo.SelectedTabPage = lcgStatus
        lstStatus.Items.Clear()

        'Loop through the result grid and generate claim files for each EDI ID / Bill Form combination.
        If viewResults.DataRowCount > 0 Then
            ' Group rows are skipped, and so are unselected rows. An unselected row between two
            ' rows of the same pair does not split their group.
            For intRow = 0 To viewResults.DataRowCount - 1
                If viewResults.IsGroupRow(intRow) = False Then
                    If viewResults.IsRowSelected(intRow) = True Then
                        If intEDI_ID <> viewResults.GetRowCellValue(intRow, "EDI_ID") Or intEDI_FORM <> viewResults.GetRowCellValue(intRow, "EDI_FORM") Then
                            If strClaims <> "" Then
                                'generate transmission file here
                                strClaims = strClaims.Substring(1)
                                ' The leading comma added by each append is removed before the
                                ' list is passed on. A group with no numeric BILLING values leaves
                                ' strClaims empty and produces no file.
                                lstEDI_FILE.Add(GenerateClaimFile(strClaims, intEDI_FORM, intEDI_ID))
                                lstEDI_UID.Add(intEDI_ID)
                                lstREPORTUID.Add(intEDI_FORM)

                                strClaims = ""
                            End If

                            intEDI_ID = viewResults.GetRowCellValue(intRow, "EDI_ID")
                            intEDI_FORM = viewResults.GetRowCellValue(intRow, "EDI_FORM")
                        End If
                        If IsNumeric(viewResults.GetRowCellValue(intRow, "BILLING")) Then
                            strClaims &= "," & Convert.ToString(viewResults.GetRowCellValue(intRow, "BILLING"))
                        End If
                    End If
                End If
            Next

            ' Flushes the last group, which the loop itself never closes because no further row
            ' changes the pair.
            If strClaims <> "" Then
                strClaims = strClaims.Substring(1)
                lstEDI_FILE.Add(GenerateClaimFile(strClaims, intEDI_FORM, intEDI_ID))
                lstEDI_UID.Add(intEDI_ID)
                lstREPORTUID.Add(intEDI_FORM)
            End If

            ' No message is logged when no claim file was produced.
            If lstEDI_FILE.Count > 0 Then
                If lstEDI_FILE.Count = 1 Then
                    AddListBoxMessage("One claim file created")
                Else
                    AddListBoxMessage(lstEDI_FILE.Count & " claim files created!")
                End If
            End If

            'Loop through the list of created EDI files, and get the info to send them!
            For intFile As Integer = 0 To lstEDI_FILE.Count - 1
                ' A fresh table is used for each file, so a failed query leaves it empty and that
                ' file is skipped.
                Dim dt As New DataTable("EDI")

                ' Takes one EDI_DETAIL row for the profile whose FILE_TYPE is '837P' or equals the
                ' report header's FILE_TYPE. When both exist, the descending sort on FILE_TYPE
                ' decides which row is used.
                Using cmdDirect As New SqlClient.SqlCommand("SELECT TOP 1 * FROM EDI_DETAIL WHERE EDI_UID=@EDI_UID AND (FILE_TYPE = '837P' OR FILE_TYPE = (SELECT FILE_TYPE FROM REPORT_HEADER WHERE UID=@REPORTUID)) ORDER BY FILE_TYPE DESC", cnLocal)
                    cmdDirect.Parameters.AddWithValue("@EDI_UID", lstEDI_UID(intFile))
                    cmdDirect.Parameters.AddWithValue("@REPORTUID", lstREPORTUID(intFile))
                    Try
                        Using dRead As SqlClient.SqlDataReader = cmdDirect.ExecuteReader
                            dt.Load(dRead)
                        End Using
                    Catch exCL As Exception
                        ' A query error is shown to the user, and the loop continues with the next
                        ' file.
                        MsgBox(exCL.Message)
                    End Try
                End Using
                If dt.Rows.Count > 0 Then
                    Dim dataloadall As DataRow = dt.Rows(0)
                    ' COMM_METHOD values 0 to 2 are the transfer methods; values 3 and 4 take no
                    ' action in this loop.
                    Select Case dataloadall("COMM_METHOD")
                        Case 0, 1, 2 'SFTP, FTP and FTPS
                            ' The file is sent only when the profile has an address, a user name
                            ' and either a password or a key file.
                            If dataloadall("ADDRESS").ToString <> "" And dataloadall("USER_NAME").ToString <> "" And (dataloadall("PASSWORD").ToString <> "" Or dataloadall("KEY_FILE").ToString <> "") Then
                                Dim lstFileUIDS As New List(Of Integer)
                                lstFileUIDS.Add(lstEDI_FILE(intFile))
                                ' Each call sends a single file, even when several files belong to
                                ' the same EDI profile.
                                RunFTPProfile(CInt(dataloadall("EDI_UID")), lstFileUIDS)
                            End If
                        Case 3 'Email
                        Case 4 'LOCAL
                    End Select
                End If
            Next
        End If
    End Sub


End Class
