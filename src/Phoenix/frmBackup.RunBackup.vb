' Runs one saved backup job from start to finish. RunBackup loads the job's row from BACKUP_JOBS
' and opens a Backup_Logs row for the run. It then works out which databases to back up and which
' file names to use, and runs BACKUP DATABASE for each one. After that, as the job's columns ask,
' it zips, copies, uploads by SFTP, FTPS or FTP, records the file names in Backup_Files, prunes
' older backups, emails the log and writes the log back. lstCurrentActivity serves as the running
' log, asBackupErrors collects one entry per error, and iRunID links every record to the run. A
' failure up to and including the BACKUP step ends the run at once, while later steps log their
' errors and carry on.
Imports System.IO
Imports System.Data
Imports System.Data.SqlClient
Imports DevExpress.Export.Xl
Imports DevExpress.Spreadsheet
Imports System.Net.Webrequestmethods


Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors
Imports DevExpress.XtraReports.UI
Imports DevExpress.Utils
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.DataAccess.Sql

Imports Ionic
Imports Ionic.Zip

Imports Newtonsoft.Json

Imports Rebex.Net
Imports Rebex.Security.Certificates
Imports Rebex.Mail

Partial Public Class frmBackup
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns the number of errors logged, which is UBound(asBackupErrors) on every exit path.
    ''' blnAutomaticmode sets the run method stored in the log row ("A" or "M"), minimizes the form
    ''' at the start and closes both this form and frmMain2 at the end.
    ''' </summary>
    Public Function RunBackup(ByVal iBackupUID As Integer, Optional ByVal blnAutomaticmode As Boolean = False) As Integer
        Dim dt As New DataTable(conTableName)
        Dim dr As DataRow
        Dim sCode As String = ""
        Dim sBackupFileQty As String = ""
        Dim sBackups() As String
        Dim sDatabases() As String
        ' sZipNames starts as one Nothing slot and is resized only when compression runs, so the
        ' later Array.IndexOf checks always have an array to search.
        Dim sZipNames(0) As String

        ' Slot 0 stays empty and each error is appended after it, so UBound always equals the
        ' error count: after two failures the array holds three items and UBound is 2. Every error
        ' path below uses the same steps: add the message to the list, grow the array, copy the
        ' last list item into it.
        asBackupErrors = New String(0) {}
        ' From the insert below until the final log update succeeds, iRunID holds the UID of this
        ' run's Backup_Logs row; it then returns to -1.
        iRunID = -1
        blnCancel = False

        Dim x As Integer
        Dim y As Integer
        ' Index 0 is a placeholder, and run IDs picked for pruning are appended from index 1, so
        ' UBound(iRunIDS) > 0 means at least one was found.
        Dim iRunIDS() As Integer = New Integer() {0}

        If blnAutomaticmode Then
            Me.WindowState = FormWindowState.Minimized
        End If

        ' The list's items are copied into error entries, the email body and the Backup_Log
        ' column, so it must start empty for each run.
        Me.lstCurrentActivity.Items.Clear()

        ' Every later step reads the job's settings from this row through dr.
        Using cmd As SqlCommand = New SqlCommand("SELECT * FROM BACKUP_JOBS WHERE UID=@UID", cnLocal)
            cmd.Parameters.AddWithValue("@UID", iBackupUID)
            Try
                Using readr As SqlDataReader = cmd.ExecuteReader()
                    ' An unknown job ends the run before any Backup_Logs row is made, so iRunID
                    ' stays -1.
                    If readr.HasRows Then
                        dt.Load(readr)
                    Else
                        Me.lstCurrentActivity.Items.Add("The backup Job with ID: " & iBackupUID & " could not be found in the database, and thus cannot be run")
                        Me.lstCurrentActivity.TopIndex = Me.lstCurrentActivity.Items.Count - 1
                        ReDim Preserve asBackupErrors(UBound(asBackupErrors) + 1)
                        asBackupErrors(UBound(asBackupErrors)) = Me.lstCurrentActivity.Items(Me.lstCurrentActivity.Items.Count - 1)
                        ' This returns 1, for the single error just added.
                        Return UBound(asBackupErrors)
                    End If
                End Using
            Catch ex As Exception
                Me.lstCurrentActivity.Items.Add("Error Reading Backup Job: " & ex.Message)
                Me.lstCurrentActivity.TopIndex = Me.lstCurrentActivity.Items.Count - 1
                ReDim Preserve asBackupErrors(UBound(asBackupErrors) + 1)
                asBackupErrors(UBound(asBackupErrors)) = Me.lstCurrentActivity.Items(Me.lstCurrentActivity.Items.Count - 1)
                Return UBound(asBackupErrors)
            End Try
        End Using
        ' DoEvents lets the form handle pending messages, so the activity list repaints and a
        ' click that sets blnCancel is processed before the check below. Each early stage ends
        ' with the same DoEvents-then-check step.
        Application.DoEvents()

        '----Check if cancel Button is clicked
        If blnCancel Then
            CancelBackup()
            Return UBound(asBackupErrors)
        End If

        ' Row 0 exists here, because a reader with no rows returned above; only this first row is
        ' used.
        dr = dt.Rows(0)

        ' The insert and SELECT @@IDENTITY run as one batch on cnLocal, so ExecuteScalar returns
        ' the identity just created. That value becomes iRunID and ties the later Backup_Files
        ' rows and the final update to this run.
        sCode = "INSERT INTO [Backup_Logs] ([Backup_UID],[Backup_Run_Method],[Backup_Run_Date],[Backup_Run_CPU],[Backup_Log])"
        sCode &= " VALUES (@Backup_UID,@Backup_Run_Method,@Backup_Run_Date,@Backup_Run_CPU,@Backup_Log);" & vbCrLf
        sCode &= "SELECT @@IDENTITY"
        Using cmd As SqlCommand = New SqlCommand(sCode, cnLocal)
            cmd.Parameters.AddWithValue("@Backup_UID", iBackupUID)
            If blnAutomaticmode Then
                cmd.Parameters.AddWithValue("@Backup_Run_Method", "A")
            Else
                cmd.Parameters.AddWithValue("@Backup_Run_Method", "M")
            End If
            cmd.Parameters.AddWithValue("@Backup_Run_Date", Now)
            cmd.Parameters.AddWithValue("@Backup_Run_CPU", My.Computer.Name.ToUpper)
            ' The log column holds "Initiated" until the final update near the end replaces it;
            ' the error returns below leave it that way.
            cmd.Parameters.AddWithValue("@Backup_Log", "Initiated")
            Try
                ' ExecuteScalar returns an Object, which is converted to Integer on assignment.
                iRunID = cmd.ExecuteScalar
            Catch ex As Exception
                MsgBox(ex.Message)
                Me.lstCurrentActivity.Items.Add("Error Creating Backup Log: " & ex.Message)
                Me.lstCurrentActivity.TopIndex = Me.lstCurrentActivity.Items.Count - 1
                ReDim Preserve asBackupErrors(UBound(asBackupErrors) + 1)
                asBackupErrors(UBound(asBackupErrors)) = Me.lstCurrentActivity.Items(Me.lstCurrentActivity.Items.Count - 1)
                Return UBound(asBackupErrors)
            End Try
        End Using

        Me.lstCurrentActivity.Items.Add("Initiating Backup Job: " & dr(conDescField).ToString)
        Me.lstCurrentActivity.TopIndex = Me.lstCurrentActivity.Items.Count - 1

        '---Determine the number of databases
        Try
            ReDim sDatabases(0)
            ' BackupType picks the database list. 2 takes the names stored in the Databases
            ' column, 1 takes every entry in lstDatabases, and any other value backs up only the
            ' database cnLocal is connected to.
            Select Case dr("BackupType")
                Case 2
                    Me.lstCurrentActivity.Items.Add("Backing up the following SQL Databases")
                    Me.lstCurrentActivity.TopIndex = Me.lstCurrentActivity.Items.Count - 1
                    ' The names are stored joined by ChrW(30). Blank entries are left out of this
                    ' listing only; sDatabases itself keeps them.
                    sDatabases = dr("Databases").ToString.Split(ChrW(30))
                    For x = 0 To UBound(sDatabases)
                        If sDatabases(x).Trim <> "" Then
                            Me.lstCurrentActivity.Items.Add("[" & sDatabases(x) & "]")
                            Me.lstCurrentActivity.TopIndex = Me.lstCurrentActivity.Items.Count - 1
                        End If
                    Next
                Case 1
                    Me.lstCurrentActivity.Items.Add("Backing up ALL SQL Databases")
                    Me.lstCurrentActivity.TopIndex = Me.lstCurrentActivity.Items.Count - 1
                    ' ReDim Preserve grows the array by one slot per item, so sDatabases ends with
                    ' exactly lstDatabases.Items.Count names.
                    For x = 0 To Me.lstDatabases.Items.Count - 1
                        ReDim Preserve sDatabases(x)
                        sDatabases(x) = Me.lstDatabases.Items(x).ToString
                        Me.lstCurrentActivity.Items.Add("[" & sDatabases(x) & "]")
                        Me.lstCurrentActivity.TopIndex = Me.lstCurrentActivity.Items.Count - 1
                    Next
                Case Else
                    Me.lstCurrentActivity.Items.Add("Backing up V6 Database")
                    Me.lstCurrentActivity.TopIndex = Me.lstCurrentActivity.Items.Count - 1
                    sDatabases(0) = cnLocal.Database
            End Select
        Catch ex As Exception
            Me.lstCurrentActivity.Items.Add("Error Getting Database Names: " & ex.Message)
            Me.lstCurrentActivity.TopIndex = Me.lstCurrentActivity.Items.Count - 1
            ReDim Preserve asBackupErrors(UBound(asBackupErrors) + 1)
            asBackupErrors(UBound(asBackupErrors)) = Me.lstCurrentActivity.Items(Me.lstCurrentActivity.Items.Count - 1)
            Return UBound(asBackupErrors)
        End Try
        Application.DoEvents()

        '----Check if cancel Button is clicked
        If blnCancel Then
            CancelBackup()
            Return UBound(asBackupErrors)
        End If

        '---Determine the backup file names
        Try
            ' There is one file name per database, so the indexes line up: sBackups(x) is the file
            ' for sDatabases(x).
            ReDim sBackups(UBound(sDatabases))
            ' The pattern is BackupFile1 to BackupFile5 joined, then a dot, then BackupFile6 with
            ' its dots removed. For example, "Nightly_" and "[DatabaseName]" with "bak" give
            ' "Nightly_[DatabaseName].bak". A BackupFile6 of ".bak" gives the same result, since
            ' its own dot is stripped before the one added here.
            sBackupFileQty = dr("BackupFile1").ToString & dr("BackupFile2").ToString & dr("BackupFile3").ToString & dr("BackupFile4").ToString & dr("BackupFile5").ToString & "." & dr("BackupFile6").ToString.Replace(".", "")
            For x = 0 To UBound(sDatabases)
                ' The [DatabaseName] token becomes one of three things: the connected database for
                ' type 0, the fixed word AllDatabases or SelectedDatabases when all databases
                ' share one file, or each database's own name when MultipleBackupFiles is 1. With
                ' one shared file every slot gets the same name, and the backup, zip and copy
                ' steps use only slot 0.
                If dr("BackupType") = 0 Then  '---Shadow Backup - Netwrk Path to Database name
                    sBackups(x) = CalculateBackupFileName(sBackupFileQty.Replace("[DatabaseName]", cnLocal.Database))
                Else
                    If dr("MultipleBackupFiles") = 0 Then
                        If dr("BackupType") = 1 Then
                            sBackups(x) = CalculateBackupFileName(sBackupFileQty.Replace("[DatabaseName]", "AllDatabases"))
                        Else
                            sBackups(x) = CalculateBackupFileName(sBackupFileQty.Replace("[DatabaseName]", "SelectedDatabases"))
                        End If
                    Else
                        sBackups(x) = CalculateBackupFileName(sBackupFileQty.Replace("[DatabaseName]", sDatabases(x).ToString))
                    End If
                End If
            Next
        Catch ex As Exception
            Me.lstCurrentActivity.Items.Add("Error Getting Backup File Names: " & ex.Message)
            Me.lstCurrentActivity.TopIndex = Me.lstCurrentActivity.Items.Count - 1
            ReDim Preserve asBackupErrors(UBound(asBackupErrors) + 1)
            asBackupErrors(UBound(asBackupErrors)) = Me.lstCurrentActivity.Items(Me.lstCurrentActivity.Items.Count - 1)
            Return UBound(asBackupErrors)
        End Try
        Application.DoEvents()

        '----Check if cancel Button is clicked
        If blnCancel Then
            CancelBackup()
            Return UBound(asBackupErrors)
        End If

        Me.lstCurrentActivity.Items.Add("Making Sure backup file names are unique")
        Me.lstCurrentActivity.TopIndex = Me.lstCurrentActivity.Items.Count - 1
        ' Only per-database files can collide. Each name is compared, ignoring case, with the
        ' earlier names, nearest first. On the first match, ChangeBackupFileName receives the
        ' whole array and the index to rename. Renamed entries are written back in place, so later
        ' names are checked against the changed ones. With A.bak, a.bak and B.bak, index 1 matches
        ' index 0 and is renamed; index 2 is then compared with the new index 1 and with index 0.
        If dr("MultipleBackupFiles") = 1 Then
            If UBound(sBackups) > 0 Then
                For x = 1 To UBound(sBackups)
                    For y = x - 1 To 0 Step -1
                        If sBackups(x).ToUpper = sBackups(y).ToUpper Then
                            sBackups(x) = ChangeBackupFileName(sBackups(x), sBackups, x)
                            Exit For
                        End If
                    Next
                Next
            End If
        End If
        Application.DoEvents()
        '----Check if cancel Button is clicked
        If blnCancel Then
            CancelBackup()
            Return UBound(asBackupErrors)
        End If

        '-----Remove Prior Files with the same name, if Append not selected
        If dr("Append") <> 1 Then
            Me.lstCurrentActivity.Items.Add("Append Not Selected. Checking for Prior Files with the same name")
            Me.lstCurrentActivity.TopIndex = Me.lstCurrentActivity.Items.Count - 1
            For x = 0 To UBound(sBackups)
                If IO.File.Exists(sBackups(x)) Then
                    Me.lstCurrentActivity.Items.Add("Removing Prior SQL Backup file: " & sBackups(x))
                    Me.lstCurrentActivity.TopIndex = Me.lstCurrentActivity.Items.Count - 1
                    IO.File.Delete(sBackups(x))
                End If
            Next
        End If
        Application.DoEvents()

        '----Check if cancel Button is clicked
        If blnCancel Then
            CancelBackup()
            Return UBound(asBackupErrors)
        End If

        Me.lstCurrentActivity.Items.Add("Performing SQL Backup " & Now.ToString)
        Me.lstCurrentActivity.TopIndex = Me.lstCurrentActivity.Items.Count - 1

        ' The databases are backed up in turn. The first failure logs one error and returns at
        ' once, which skips compression, copying, upload, file records, pruning, email and the
        ' final log update.
        For x = 0 To UBound(sDatabases)
            Using Cmd2 As New SqlCommand
                ' The database name goes in brackets with any ] doubled, so a name such as a]b
                ' becomes [a]]b] and stays one identifier. The file path is passed as the
                ' @BackupFilename parameter.
                sCode = "BACKUP DATABASE [" & sDatabases(x).Replace("]", "]]") & "] TO DISK = @BackupFilename;" & vbCrLf
                ' With MultipleBackupFiles at 0, every database is written to sBackups(0). BACKUP
                ' TO DISK appends a backup set to an existing file unless told to overwrite, so
                ' that one file ends up holding one set per database.
                If dr("MultipleBackupFiles") = 1 Then
                    Cmd2.Parameters.AddWithValue("@BackupFilename", EndingSlash(dr("BackupFolder").ToString) & sBackups(x))
                    Me.lstCurrentActivity.Items.Add("Backing up Database: [" & sDatabases(x) & "] to file " & EndingSlash(dr("BackupFolder").ToString) & sBackups(x) & " at " & Now.ToString)
                    Me.lstCurrentActivity.TopIndex = Me.lstCurrentActivity.Items.Count - 1
                Else
                    Cmd2.Parameters.AddWithValue("@BackupFilename", EndingSlash(dr("BackupFolder").ToString) & sBackups(0))
                    Me.lstCurrentActivity.Items.Add("Backing up Database: [" & sDatabases(x) & "] to file " & EndingSlash(dr("BackupFolder").ToString) & sBackups(0) & " at " & Now.ToString)
                    Me.lstCurrentActivity.TopIndex = Me.lstCurrentActivity.Items.Count - 1
                End If
                ' A CommandTimeout of 0 means no time limit, so a long backup is waited on to the
                ' end.
                Cmd2.CommandTimeout = 0
                Cmd2.CommandText = sCode
                Cmd2.Connection = cnLocal

                Try
                    Cmd2.ExecuteNonQuery()
                    Me.lstCurrentActivity.Items.Add("SQL Backup for " & sDatabases(x) & " Completed" & Now.ToString)
                    Me.lstCurrentActivity.TopIndex = Me.lstCurrentActivity.Items.Count - 1
                Catch ex As Exception
                    Me.lstCurrentActivity.Items.Add("Error Backing Up Databases: " & ex.Message)
                    ReDim Preserve asBackupErrors(UBound(asBackupErrors) + 1)
                    asBackupErrors(UBound(asBackupErrors)) = Me.lstCurrentActivity.Items(Me.lstCurrentActivity.Items.Count - 1)
                    Return UBound(asBackupErrors)
                End Try
            End Using
        Next
        Application.DoEvents()
        '----Check if cancel Button is clicked
        If blnCancel Then
            CancelBackup()
            Return UBound(asBackupErrors)
        End If

        ' From here on, each stage catches its own errors, logs them and lets the run go on, so a
        ' failed zip or copy still reaches the upload, file records, pruning, email and log
        ' update.
        Try
            '---Compress File
            If dr("COMPRESS") = 1 Then
                Me.lstCurrentActivity.Items.Add("Compressing Backup Files")
                Me.lstCurrentActivity.TopIndex = Me.lstCurrentActivity.Items.Count - 1
                ' Resizing sZipNames to match sBackups makes sZipNames(x) the archive for
                ' sBackups(x).
                ReDim sZipNames(UBound(sBackups))
                For x = 0 To UBound(sZipNames)
                    ' With RenameZip set, the archive name is built from ZipName1 to ZipName6 the
                    ' same way the backup name was built. Otherwise the extension of the backup
                    ' name is swapped, so Nightly_Sales.bak becomes Nightly_Sales.zip.
                    If dr("RenameZip") = 1 Then
                        sBackupFileQty = dr("ZipName1").ToString & dr("ZipName2").ToString & dr("ZipName3").ToString & dr("ZipName4").ToString & dr("ZipName5").ToString & "." & dr("ZipName6").ToString.Replace(".", "")
                        sZipNames(x) = CalculateBackupFileName(sBackupFileQty.Replace("[DatabaseName]", sDatabases(x)))
                    Else
                        sZipNames(x) = IO.Path.ChangeExtension(sBackups(x), ".zip")
                    End If
                Next

                If dr("MultipleBackupFiles") = 1 Then
                    For x = 0 To UBound(sZipNames)
                        Me.lstCurrentActivity.Items.Add("Compressing " & sBackups(x) & " into " & sZipNames(x))
                        Me.lstCurrentActivity.TopIndex = Me.lstCurrentActivity.Items.Count - 1
                        ' The backup is read from RemoteFolder and the archive is saved beside it
                        ' in that folder. The empty directory argument puts the file at the root
                        ' of the zip, with no folder path.
                        Using zipper As New ZipFile
                            ' Encryption needs both ZipEncrypt set to 1 and a non-empty
                            ' ZipPassword. If either is missing, the archive is saved without a
                            ' password.
                            If dr("ZipEncrypt") = 1 Then
                                If dr("ZipPassword").ToString <> "" Then
                                    zipper.Password = dr("ZipPassword").ToString
                                    zipper.Encryption = EncryptionAlgorithm.WinZipAes256
                                End If
                            End If
                            zipper.AddFile(EndingSlash(dr("RemoteFolder").ToString) & sBackups(x), "")
                            zipper.Save(EndingSlash(dr("RemoteFolder").ToString) & sZipNames(x))
                        End Using
                        ' The original file is deleted only after Save has returned. A failed Save
                        ' throws first and leaves the backup where it is.
                        If dr("ZipRemove") = 1 Then
                            Me.lstCurrentActivity.Items.Add("Removing Backup File " & sBackups(x))
                            Me.lstCurrentActivity.TopIndex = Me.lstCurrentActivity.Items.Count - 1
                            IO.File.Delete(EndingSlash(dr("RemoteFolder").ToString) & sBackups(x))
                        End If
                    Next
                Else
                    'Zip up the single backup file
                    Me.lstCurrentActivity.Items.Add("Compressing " & sBackups(0) & " into " & sZipNames(0))
                    Me.lstCurrentActivity.TopIndex = Me.lstCurrentActivity.Items.Count - 1
                    Using zipper As New ZipFile
                        If dr("ZipEncrypt") = 1 Then
                            If dr("ZipPassword").ToString <> "" Then
                                zipper.Password = dr("ZipPassword").ToString
                                zipper.Encryption = EncryptionAlgorithm.WinZipAes256
                            End If
                        End If
                        zipper.AddFile(EndingSlash(dr("RemoteFolder").ToString) & sBackups(0), "")
                        zipper.Save(EndingSlash(dr("RemoteFolder").ToString) & sZipNames(0))
                        If dr("ZipRemove") = 1 Then
                            Me.lstCurrentActivity.Items.Add("Removing Backup File " & sBackups(0))
                            Me.lstCurrentActivity.TopIndex = Me.lstCurrentActivity.Items.Count - 1
                            IO.File.Delete(EndingSlash(dr("RemoteFolder").ToString) & sBackups(0))
                        End If
                    End Using
                End If
            End If
        Catch ex As Exception
            Me.lstCurrentActivity.Items.Add("Error Compressing: " & ex.Message)
            Me.lstCurrentActivity.TopIndex = Me.lstCurrentActivity.Items.Count - 1
            ReDim Preserve asBackupErrors(UBound(asBackupErrors) + 1)
            asBackupErrors(UBound(asBackupErrors)) = Me.lstCurrentActivity.Items(Me.lstCurrentActivity.Items.Count - 1)
        End Try

        ' Files are copied from RemoteFolder to CopyLocalFolder under the same names. File.Copy is
        ' called without overwrite, so an existing file at the destination throws; the catch below
        ' then ends the rest of the copy step with one logged error.
        Try
            '-----Copy the file to a secondary local folder
            If dr("CopyToAlternate") = 1 Then
                If dr("MultipleBackupFiles") = 1 Then
                    For x = 0 To UBound(sBackups)
                        ' The Exists test skips files that are not there, such as backups already
                        ' removed after zipping.
                        If System.IO.File.Exists(EndingSlash(dr("RemoteFolder").ToString) & sBackups(x)) Then
                            Me.lstCurrentActivity.Items.Add("Copying " & sBackups(x) & " from " & dr("RemoteFolder").ToString & " to " & dr("CopyLocalFolder").ToString)
                            Me.lstCurrentActivity.TopIndex = Me.lstCurrentActivity.Items.Count - 1
                            System.IO.File.Copy(EndingSlash(dr("RemoteFolder").ToString) & sBackups(x), EndingSlash(dr("CopyLocalFolder").ToString) & sBackups(x))
                        End If
                    Next
                Else
                    Me.lstCurrentActivity.Items.Add("Copying " & sBackups(0) & " from " & dr("RemoteFolder").ToString & " to " & dr("CopyLocalFolder").ToString)
                    Me.lstCurrentActivity.TopIndex = Me.lstCurrentActivity.Items.Count - 1
                    If System.IO.File.Exists(EndingSlash(dr("RemoteFolder").ToString) & sBackups(0)) Then
                        System.IO.File.Copy(EndingSlash(dr("RemoteFolder").ToString) & sBackups(0), EndingSlash(dr("CopyLocalFolder").ToString) & sBackups(0))
                    End If
                End If
                ' When compression is on, the archives are copied too, each one only if it exists.
                If dr("COMPRESS") = 1 Then
                    If dr("MultipleBackupFiles") = 1 Then
                        For x = 0 To UBound(sZipNames)
                            Me.lstCurrentActivity.Items.Add("Copying " & sZipNames(x).ToString & " from " & dr("RemoteFolder").ToString & " to " & dr("CopyLocalFolder").ToString)
                            Me.lstCurrentActivity.TopIndex = Me.lstCurrentActivity.Items.Count - 1
                            If System.IO.File.Exists(EndingSlash(dr("RemoteFolder").ToString) & sZipNames(x).ToString) Then
                                System.IO.File.Copy(EndingSlash(dr("RemoteFolder").ToString) & sZipNames(x).ToString, EndingSlash(dr("CopyLocalFolder").ToString) & sZipNames(x).ToString)
                            End If
                        Next
                    Else
                        Me.lstCurrentActivity.Items.Add("Copying " & sZipNames(0).ToString & " from " & dr("RemoteFolder").ToString & " to " & dr("CopyLocalFolder").ToString)
                        Me.lstCurrentActivity.TopIndex = Me.lstCurrentActivity.Items.Count - 1
                        If System.IO.File.Exists(EndingSlash(dr("RemoteFolder").ToString) & sZipNames(0).ToString) Then
                            System.IO.File.Copy(EndingSlash(dr("RemoteFolder").ToString) & sZipNames(0).ToString, EndingSlash(dr("CopyLocalFolder").ToString) & sZipNames(0).ToString)
                        End If
                    End If
                End If
            End If
        Catch ex As Exception
            Me.lstCurrentActivity.Items.Add("Error Copying: " & ex.Message)
            Me.lstCurrentActivity.TopIndex = Me.lstCurrentActivity.Items.Count - 1
            ReDim Preserve asBackupErrors(UBound(asBackupErrors) + 1)
            asBackupErrors(UBound(asBackupErrors)) = Me.lstCurrentActivity.Items(Me.lstCurrentActivity.Items.Count - 1)
        End Try

        '--FTP the file
        Try
            ' FTPType picks the protocol: 1 is SFTP, 2 is FTP over explicit TLS, and any other
            ' value is plain FTP. Each branch logs in, moves to FTPUploadPath if one is set, and
            ' uploads every name in sBackups from RemoteFolder under the same file name.
            If dr("FTP") = 1 Then
                '----Log into the FTP Site
                Me.lstCurrentActivity.Items.Add("Attempting to Log Into FTP Server")
                Me.lstCurrentActivity.TopIndex = Me.lstCurrentActivity.Items.Count - 1
                If dr("FTPType") = 1 Then
                    Dim ftpsFTP As New Rebex.Net.Sftp()
                    ' FTPAlgorythm chooses the SSH key exchange algorithms. A value outside 1 to 4
                    ' allows any algorithm the library supports.
                    Select Case dr("FTPAlgorythm")
                        Case 1 : ftpsFTP.Settings.SshParameters.KeyExchangeAlgorithms = SshKeyExchangeAlgorithm.DiffieHellmanGroup1SHA1
                        Case 2 : ftpsFTP.Settings.SshParameters.KeyExchangeAlgorithms = SshKeyExchangeAlgorithm.DiffieHellmanGroup14SHA1
                        Case 3 : ftpsFTP.Settings.SshParameters.KeyExchangeAlgorithms = SshKeyExchangeAlgorithm.DiffieHellmanGroupExchangeSHA1
                        Case 4 : ftpsFTP.Settings.SshParameters.KeyExchangeAlgorithms = SshKeyExchangeAlgorithm.None
                        Case Else : ftpsFTP.Settings.SshParameters.KeyExchangeAlgorithms = SshKeyExchangeAlgorithm.Any
                    End Select
                    ftpsFTP.Settings.SshParameters.Compression = False
                    ' This inner catch covers connect, login and transfer. A failure stops the
                    ' remaining uploads and adds a single error.
                    Try
                        ftpsFTP.Connect(dr("FTPAddress"), dr("FTPPort"))
                        ftpsFTP.Login(dr("FTPUser"), dr("FTPPassword"))
                        If dr("FTPUploadPath").ToString <> "" Then
                            ftpsFTP.ChangeDirectory(dr("FTPUploadPath"))
                        End If
                        For x = 0 To UBound(sBackups)
                            ftpsFTP.PutFile(EndingSlash(dr("RemoteFolder").ToString) & sBackups(x), sBackups(x))
                        Next
                    Catch ex As Exception
                        Me.lstCurrentActivity.Items.Add("Error With SFTP: " & ex.Message)
                        Me.lstCurrentActivity.TopIndex = Me.lstCurrentActivity.Items.Count - 1
                        ReDim Preserve asBackupErrors(UBound(asBackupErrors) + 1)
                        asBackupErrors(UBound(asBackupErrors)) = Me.lstCurrentActivity.Items(Me.lstCurrentActivity.Items.Count - 1)
                    End Try

                ElseIf dr("FTPType") = 2 Then
                    Dim ftpsFTP As New Rebex.Net.Ftp
                    Dim parameters2 As New Rebex.Net.TlsParameters()
                    parameters2.CertificateVerifier = New CustomVerifier()

                    Try
                        ' Checking the server certificate is handed to CustomVerifier.
                        ftpsFTP.Settings.SslServerCertificateVerifier = New CustomVerifier()
                        ' Explicit mode connects on the given port and then upgrades the session
                        ' to TLS before login.
                        ftpsFTP.Connect(dr("FTPAddress"), dr("FTPPort"), SslMode.Explicit)
                        ftpsFTP.Login(dr("FTPUser"), dr("FTPPassword"))
                        If dr("FTPUploadPath").ToString <> "" Then
                            ftpsFTP.ChangeDirectory(dr("FTPUploadPath"))
                        End If
                        '---Send Each File up to the FTPS location
                        For x = 0 To UBound(sBackups)
                            ftpsFTP.PutFile(EndingSlash(dr("RemoteFolder").ToString) & sBackups(x), sBackups(x))
                        Next
                    Catch ex As Exception
                        Me.lstCurrentActivity.Items.Add("Error with FTPS: " & ex.Message)
                        Me.lstCurrentActivity.TopIndex = Me.lstCurrentActivity.Items.Count - 1
                        ReDim Preserve asBackupErrors(UBound(asBackupErrors) + 1)
                        asBackupErrors(UBound(asBackupErrors)) = Me.lstCurrentActivity.Items(Me.lstCurrentActivity.Items.Count - 1)
                    End Try

                Else
                    Dim ftp As New Rebex.Net.Ftp
                    Try
                        ftp.Connect(dr("FTPAddress"), dr("FTPPort"))
                        ftp.Login(dr("FTPUser"), dr("FTPPassword"))
                        If dr("FTPUploadPath").ToString <> "" Then
                            ftp.ChangeDirectory(dr("FTPUploadPath"))
                        End If
                        For x = 0 To UBound(sBackups)
                            ftp.PutFile(EndingSlash(dr("RemoteFolder").ToString) & sBackups(x), sBackups(x))
                        Next
                    Catch ex As Exception
                        Me.lstCurrentActivity.Items.Add("Error with FTP" & ex.Message)
                        Me.lstCurrentActivity.TopIndex = Me.lstCurrentActivity.Items.Count - 1
                        ReDim Preserve asBackupErrors(UBound(asBackupErrors) + 1)
                        asBackupErrors(UBound(asBackupErrors)) = Me.lstCurrentActivity.Items(Me.lstCurrentActivity.Items.Count - 1)
                    End Try
                End If
            End If
        Catch ex As Exception
            ' This outer catch takes errors raised outside the protocol branches, such as reading
            ' or converting the FTP columns of dr.
            Me.lstCurrentActivity.Items.Add("Error getting FTP Info: " & ex.Message)
            Me.lstCurrentActivity.TopIndex = Me.lstCurrentActivity.Items.Count - 1
            ReDim Preserve asBackupErrors(UBound(asBackupErrors) + 1)
            asBackupErrors(UBound(asBackupErrors)) = Me.lstCurrentActivity.Items(Me.lstCurrentActivity.Items.Count - 1)
        End Try

        ' Backup_Files gets one row per file this run leaves behind, tied to it by run ID, and the
        ' pruning below reads these rows to find old files. Backup names are recorded unless they
        ' were zipped and then removed, so with COMPRESS at 1 and ZipRemove at 0 both the backup
        ' and the archive are recorded.
        If (dr("COMPRESS") = 0) Or (dr("ZipRemove") = 0) Then
            '--Add file to backup files
            '----use number of databases for file copy count
            If dr("MultipleBackupFiles") = 0 Then
                Using cmd3 As New SqlCommand("INSERT INTO [Backup_Files] ([Backup_UID],[Backup_RunID],[Backup_File_Name]) VALUES (@Backup_UID,@Backup_RunID,@Backup_File_Name)", cnLocal)
                    cmd3.Parameters.AddWithValue("@Backup_UID", iBackupUID)
                    cmd3.Parameters.AddWithValue("@Backup_RunID", iRunID)
                    cmd3.Parameters.AddWithValue("@Backup_File_Name", sBackups(0))
                    Try
                        cmd3.ExecuteNonQuery()
                    Catch ex As Exception
                        Me.lstCurrentActivity.Items.Add("Error adding backup file name: " & ex.Message)
                        Me.lstCurrentActivity.TopIndex = Me.lstCurrentActivity.Items.Count - 1
                        ReDim Preserve asBackupErrors(UBound(asBackupErrors) + 1)
                        asBackupErrors(UBound(asBackupErrors)) = Me.lstCurrentActivity.Items(Me.lstCurrentActivity.Items.Count - 1)
                    End Try
                End Using
            Else
                For x = 0 To UBound(sBackups)
                    Using cmd3 As New SqlCommand("INSERT INTO [Backup_Files] ([Backup_UID],[Backup_RunID],[Backup_File_Name]) VALUES (@Backup_UID,@Backup_RunID,@Backup_File_Name)", cnLocal)
                        cmd3.Parameters.AddWithValue("@Backup_UID", iBackupUID)
                        cmd3.Parameters.AddWithValue("@Backup_RunID", iRunID)
                        cmd3.Parameters.AddWithValue("@Backup_File_Name", sBackups(x))
                        Try
                            cmd3.ExecuteNonQuery()
                        Catch ex As Exception
                            Me.lstCurrentActivity.Items.Add("Error adding backup file names: " & ex.Message)
                            Me.lstCurrentActivity.TopIndex = Me.lstCurrentActivity.Items.Count - 1
                            ReDim Preserve asBackupErrors(UBound(asBackupErrors) + 1)
                            asBackupErrors(UBound(asBackupErrors)) = Me.lstCurrentActivity.Items(Me.lstCurrentActivity.Items.Count - 1)
                        End Try
                    End Using
                Next
            End If
        End If
        ' Whenever compression ran, the archive names get their own rows: one for the shared file,
        ' or one per database.
        If dr("COMPRESS") = 1 Then
            If dr("MultipleBackupFiles") = 0 Then
                Using cmd3 As New SqlCommand("INSERT INTO [Backup_Files] ([Backup_UID],[Backup_RunID],[Backup_File_Name]) VALUES (@Backup_UID,@Backup_RunID,@Backup_File_Name)", cnLocal)
                    cmd3.Parameters.AddWithValue("@Backup_UID", iBackupUID)
                    cmd3.Parameters.AddWithValue("@Backup_RunID", iRunID)
                    cmd3.Parameters.AddWithValue("@Backup_File_Name", sZipNames(0).ToString)
                    Try
                        cmd3.ExecuteNonQuery()
                    Catch ex As Exception
                        Me.lstCurrentActivity.Items.Add("Error adding zip file name: " & ex.Message)
                        Me.lstCurrentActivity.TopIndex = Me.lstCurrentActivity.Items.Count - 1
                        ReDim Preserve asBackupErrors(UBound(asBackupErrors) + 1)
                        asBackupErrors(UBound(asBackupErrors)) = Me.lstCurrentActivity.Items(Me.lstCurrentActivity.Items.Count - 1)
                    End Try
                End Using
            Else
                For x = 0 To UBound(sBackups)
                    Using cmd3 As New SqlCommand("INSERT INTO [Backup_Files] ([Backup_UID],[Backup_RunID],[Backup_File_Name]) VALUES (@Backup_UID,@Backup_RunID,@Backup_File_Name)", cnLocal)
                        cmd3.Parameters.AddWithValue("@Backup_UID", iBackupUID)
                        cmd3.Parameters.AddWithValue("@Backup_RunID", iRunID)
                        cmd3.Parameters.AddWithValue("@Backup_File_Name", sZipNames(x).ToString)
                        Try
                            cmd3.ExecuteNonQuery()
                        Catch ex As Exception
                            Me.lstCurrentActivity.Items.Add("Error adding zip file names: " & ex.Message)
                            Me.lstCurrentActivity.TopIndex = Me.lstCurrentActivity.Items.Count - 1
                            ReDim Preserve asBackupErrors(UBound(asBackupErrors) + 1)
                            asBackupErrors(UBound(asBackupErrors)) = Me.lstCurrentActivity.Items(Me.lstCurrentActivity.Items.Count - 1)
                        End Try
                    End Using
                Next
            End If
        End If

        '------Remove All Prior Files if requested
        If dr("RemoveBackup") = 1 Then
            ' RemoveBackupOpt 1 prunes by age, and any other value prunes by the number of runs
            ' kept. Both paths delete only files whose names differ from this run's backups and
            ' archives. They delete from RemoteFolder, and from CopyLocalFolder when it is set,
            ' then remove the matching Backup_Files rows.
            If dr("RemoveBackupOpt") = 1 Then '--Remove by Day Count
                If IsNumeric(dr("RemoveBackupDayCount")) Then
                    ' Rows are chosen by the date of their run in Backup_Logs. The cutoff is
                    ' midnight today minus RemoveBackupDayCount days: with a count of 7, runs
                    ' dated on or before midnight seven days ago are pruned.
                    Dim sSQL As String = "Select * from Backup_Files WHERE Backup_UID=@JobID AND Backup_RunID IN (SELECT UID FROM Backup_Logs WHERE Backup_Run_Date <=@CompareDate)"
                    Using cmd3 As New SqlCommand(sSQL, cnLocal)
                        cmd3.Parameters.AddWithValue("@JobID", iBackupUID)
                        cmd3.Parameters.AddWithValue("@CompareDate", Today.AddDays(dr("RemoveBackupDayCount") * -1))
                        Try
                            Using readr As SqlDataReader = cmd3.ExecuteReader()
                                Do While readr.Read
                                    ' And here evaluates all three tests, with no short-circuit. A
                                    ' name that matches one used by this run is kept, because the
                                    ' file on disk is now this run's output.
                                    If readr("Backup_File_Name").ToString <> "" And Array.IndexOf(sBackups, readr("Backup_File_Name").ToString) < 0 And Array.IndexOf(sZipNames, readr("Backup_File_Name").ToString) < 0 Then
                                        If System.IO.File.Exists(EndingSlash(dr("RemoteFolder").ToString) & readr("Backup_File_Name").ToString) Then
                                            System.IO.File.Delete(EndingSlash(dr("RemoteFolder").ToString) & readr("Backup_File_Name").ToString)
                                        End If
                                        If dr("CopyLocalFolder").ToString <> "" Then
                                            If System.IO.File.Exists(EndingSlash(dr("CopyLocalFolder").ToString) & readr("Backup_File_Name").ToString) Then
                                                System.IO.File.Delete(EndingSlash(dr("CopyLocalFolder").ToString) & readr("Backup_File_Name").ToString)
                                            End If
                                        End If
                                    End If
                                Loop
                            End Using
                        Catch ex As Exception
                            Me.lstCurrentActivity.Items.Add("Error Deleting file by Date: " & ex.Message)
                            Me.lstCurrentActivity.TopIndex = Me.lstCurrentActivity.Items.Count - 1
                            ReDim Preserve asBackupErrors(UBound(asBackupErrors) + 1)
                            asBackupErrors(UBound(asBackupErrors)) = Me.lstCurrentActivity.Items(Me.lstCurrentActivity.Items.Count - 1)
                        End Try
                    End Using
                    ' The rows are deleted with the same filter even when reading them or deleting
                    ' their files failed above.
                    sSQL = "DELETE from Backup_Files WHERE Backup_UID=@JobID AND Backup_RunID IN (SELECT UID FROM Backup_Logs WHERE Backup_Run_Date <=@CompareDate)"
                    Using cmd3 As New SqlCommand(sSQL, cnLocal)
                        cmd3.Parameters.AddWithValue("@JobID", iBackupUID)
                        cmd3.Parameters.AddWithValue("@CompareDate", Today.AddDays(dr("RemoveBackupDayCount") * -1))
                        Try
                            cmd3.ExecuteNonQuery()
                        Catch ex As Exception
                            Me.lstCurrentActivity.Items.Add("Error Deleting filenames by Date: " & ex.Message)
                            Me.lstCurrentActivity.TopIndex = Me.lstCurrentActivity.Items.Count - 1
                            ReDim Preserve asBackupErrors(UBound(asBackupErrors) + 1)
                            asBackupErrors(UBound(asBackupErrors)) = Me.lstCurrentActivity.Items(Me.lstCurrentActivity.Items.Count - 1)
                        End Try
                    End Using
                End If
            Else
                If IsNumeric(dr("RemoveBackupCopyCount")) Then '---Remove an Exact Count
                    ' Run IDs come back highest first, and the first RemoveBackupCopyCount of them
                    ' are kept while the rest are collected. With a count of 3 and runs 10, 9, 8,
                    ' 7 and 6, runs 7 and 6 go into iRunIDS. This run's rows were written above,
                    ' so it counts as one of the runs kept.
                    Using cmd2 As New SqlCommand("Select Distinct Backup_RunID from Backup_Files WHERE Backup_UID = @JobID ORDER BY Backup_RunID DESC", cnLocal)
                        cmd2.Parameters.AddWithValue("@JobID", iBackupUID)
                        Try
                            ' x is reused here to count the rows read.
                            x = 0
                            Using readr As SqlDataReader = cmd2.ExecuteReader()
                                Do While readr.Read
                                    If x >= dr("RemoveBackupCopyCount") Then
                                        ReDim Preserve iRunIDS(UBound(iRunIDS) + 1)
                                        iRunIDS(UBound(iRunIDS)) = readr(0)
                                    End If
                                    x += 1
                                Loop
                            End Using
                        Catch ex As Exception
                            Me.lstCurrentActivity.Items.Add("Error reading prior runs by number: " & ex.Message)
                            Me.lstCurrentActivity.TopIndex = Me.lstCurrentActivity.Items.Count - 1
                            ReDim Preserve asBackupErrors(UBound(asBackupErrors) + 1)
                            asBackupErrors(UBound(asBackupErrors)) = Me.lstCurrentActivity.Items(Me.lstCurrentActivity.Items.Count - 1)
                        End Try
                    End Using
                    If UBound(iRunIDS) > 0 Then
                        sCode = ""
                        ' The filter is built as " OR Backup_RunID=7 OR Backup_RunID=6", and
                        ' Substring(3) drops the leading " OR", which gives " WHERE
                        ' Backup_RunID=7 OR Backup_RunID=6". Every value is an integer run ID read
                        ' from the database. Each run ID names one Backup_Logs row, so these IDs
                        ' pick out only the collected runs' file rows.
                        For x = 1 To UBound(iRunIDS)
                            sCode &= " OR Backup_RunID=" & iRunIDS(x)
                        Next
                        sCode = " WHERE " & sCode.Substring(3)
                        Using cmd2 As New SqlCommand("Select * from Backup_Files" & sCode, cnLocal)
                            cmd2.Parameters.AddWithValue("@RunID", iRunID - dr("RemoveBackupCopyCount"))
                            Try
                                Using readr As SqlDataReader = cmd2.ExecuteReader()
                                    Do While readr.Read
                                        If readr("Backup_File_Name").ToString <> "" And Array.IndexOf(sBackups, readr("Backup_File_Name").ToString) < 0 And Array.IndexOf(sZipNames, readr("Backup_File_Name").ToString) < 0 Then
                                            If System.IO.File.Exists(EndingSlash(dr("RemoteFolder").ToString) & readr("Backup_File_Name").ToString) Then
                                                System.IO.File.Delete(EndingSlash(dr("RemoteFolder").ToString) & readr("Backup_File_Name").ToString)
                                            End If
                                            If dr("CopyLocalFolder").ToString <> "" Then
                                                If System.IO.File.Exists(EndingSlash(dr("CopyLocalFolder").ToString) & readr("Backup_File_Name").ToString) Then
                                                    System.IO.File.Delete(EndingSlash(dr("CopyLocalFolder").ToString) & readr("Backup_File_Name").ToString)
                                                End If
                                            End If
                                        End If
                                    Loop
                                End Using
                            Catch ex As Exception
                                Me.lstCurrentActivity.Items.Add("Error Deleting files by number: " & ex.Message)
                                Me.lstCurrentActivity.TopIndex = Me.lstCurrentActivity.Items.Count - 1
                                ReDim Preserve asBackupErrors(UBound(asBackupErrors) + 1)
                                asBackupErrors(UBound(asBackupErrors)) = Me.lstCurrentActivity.Items(Me.lstCurrentActivity.Items.Count - 1)
                            End Try
                        End Using

                        ' The rows for the collected runs are deleted whether or not the file
                        ' deletions above succeeded.
                        Using cmd2 As New SqlCommand("DELETE from Backup_Files" & sCode, cnLocal)
                            Try
                                cmd2.ExecuteNonQuery()
                            Catch ex As Exception
                                Me.lstCurrentActivity.Items.Add("Error Deleting filenames by count: " & ex.Message)
                                Me.lstCurrentActivity.TopIndex = Me.lstCurrentActivity.Items.Count - 1
                                ReDim Preserve asBackupErrors(UBound(asBackupErrors) + 1)
                                asBackupErrors(UBound(asBackupErrors)) = Me.lstCurrentActivity.Items(Me.lstCurrentActivity.Items.Count - 1)
                            End Try
                        End Using
                    End If
                End If
            End If
        End If


        '----Send the email to the relavant people if requested
        If dr("Notify") = 1 Then
            ' And binds tighter than Or. Mail therefore goes out when NotifyEmails is set, or when
            ' only NotifyEmailsOnError is set and at least one error was logged.
            If dr("NotifyEmails").ToString <> "" Or dr("NotifyEmailsOnError").ToString <> "" And UBound(asBackupErrors) > 0 Then
                '--create the log as a single message
                sCode = ""
                ' The body is the activity list as it stands now, so the result of sending and the
                ' final summary line are not in it.
                For x = 0 To Me.lstCurrentActivity.Items.Count - 1
                    sCode &= Me.lstCurrentActivity.Items(x).ToString & vbCrLf
                Next
                ' Failures in Connect or Login land in the outer catch, and a Send failure lands
                ' in the inner one. Either way the error is added after the email text was built,
                ' so it appears in the stored log but not in the mail.
                Dim Client As New Rebex.Net.Smtp()
                Dim Message As New Rebex.Mail.MailMessage()
                Try
                    'Attempt to connect to the SMTP server
                    Client.Connect(dr("NotifyOutboundServer").ToString, dr("NotifyPort"))
                    'Login to the SMTP server
                    Client.Login(dr("NotifyOutboundUser").ToString, dr("NotifyOutboundPassword").ToString)
                    'Create new MailMessage

                    Message = New Rebex.Mail.MailMessage

                    ' A UBound above 0 means at least one error was logged, and that picks the
                    ' subject.
                    If UBound(asBackupErrors) > 0 Then
                        Message.Subject = "Backup job completed with errors!"
                    Else
                        Message.Subject = "Your backup is complete"
                    End If
                    Message.BodyText = "Hi There!" & vbCrLf & _
                      vbTab & "We thought you would like to know that your backup job has completed!!!" & vbCrLf & _
                     "A copy of the Backup Log can be viewed below. Have a great day!" & vbCrLf & vbCrLf & _
                       sCode '--put the complete log into the email
                    'Set the sender
                    Message.From = dr("NotifySender").ToString
                    Message.Sender = dr("NotifySender").ToString
                    ' When NotifyEmails is set, it is the To list, and NotifyEmailsOnError is
                    ' added as Bcc only when there were errors. When NotifyEmails is empty, the
                    ' error list becomes To, which the check above allows only after an error.
                    If dr("NotifyEmails").ToString <> "" Then
                        Message.To = dr("NotifyEmails").ToString
                        If dr("NotifyEmailsOnError").ToString <> "" And UBound(asBackupErrors) > 0 Then
                            Message.Bcc = dr("NotifyEmailsOnError").ToString
                        End If
                    Else
                        Message.To = dr("NotifyEmailsOnError").ToString

                    End If
                    'Attempt to Send the MailMessage
                    Try
                        Client.Send(Message)
                        Me.lstCurrentActivity.Items.Add("Message was sent successfully!")
                    Catch ex As Exception
                        Me.lstCurrentActivity.Items.Add("Error sending message" & vbCrLf & ex.Message)
                        Me.lstCurrentActivity.TopIndex = Me.lstCurrentActivity.Items.Count - 1
                        ReDim Preserve asBackupErrors(UBound(asBackupErrors) + 1)
                        asBackupErrors(UBound(asBackupErrors)) = Me.lstCurrentActivity.Items(Me.lstCurrentActivity.Items.Count - 1)
                    End Try
                Catch ex As Exception
                    Me.lstCurrentActivity.Items.Add("Error Logging into smtp mail server: " & ex.Message)
                    Me.lstCurrentActivity.TopIndex = Me.lstCurrentActivity.Items.Count - 1
                    ReDim Preserve asBackupErrors(UBound(asBackupErrors) + 1)
                    asBackupErrors(UBound(asBackupErrors)) = Me.lstCurrentActivity.Items(Me.lstCurrentActivity.Items.Count - 1)
                End Try
            End If
        End If
        '--Update the backup job log
        sCode = ""
        ' The stored log is rebuilt after the email step, so it includes the send result or the
        ' send error.
        For x = 0 To Me.lstCurrentActivity.Items.Count - 1
            sCode &= Me.lstCurrentActivity.Items(x).ToString & vbCrLf
        Next
        Using cmd2 As New SqlCommand("UPDATE Backup_Logs SET Backup_Log=@Log, Error_Log=@ErrLog WHERE UID=@UID", cnLocal)
            cmd2.Parameters.AddWithValue("@Log", sCode)
            ' Join includes the empty slot 0, so the stored error text starts with a line break.
            ' Errors "", "E1" and "E2" give a leading break, then E1, another break and E2.
            If UBound(asBackupErrors) = 0 Then
                cmd2.Parameters.AddWithValue("@ErrLog", "")
            Else
                cmd2.Parameters.AddWithValue("@ErrLog", Join(asBackupErrors, vbCrLf))
            End If
            cmd2.Parameters.AddWithValue("@UID", iRunID)
            Try
                cmd2.ExecuteNonQuery()
                ' iRunID returns to -1 only once the log row has been updated.
                iRunID = -1
            Catch ex As Exception
                Me.lstCurrentActivity.Items.Add("Error updating the backup log" & vbCrLf & ex.Message)
                Me.lstCurrentActivity.TopIndex = Me.lstCurrentActivity.Items.Count - 1
                ReDim Preserve asBackupErrors(UBound(asBackupErrors) + 1)
                asBackupErrors(UBound(asBackupErrors)) = Me.lstCurrentActivity.Items(Me.lstCurrentActivity.Items.Count - 1)
            End Try
        End Using
        ' This summary line is added after the log was saved, so it shows on screen but is not in
        ' Backup_Log.
        Select Case UBound(asBackupErrors)
            Case 0
                Me.lstCurrentActivity.Items.Add("Backup Job Completed with zero errors!")
            Case 1
                Me.lstCurrentActivity.Items.Add("Backup Job Completed with " & UBound(asBackupErrors) & " error!")
            Case Else
                Me.lstCurrentActivity.Items.Add("Backup Job Completed with " & UBound(asBackupErrors) & " errors!")
        End Select

        Me.lstCurrentActivity.TopIndex = Me.lstCurrentActivity.Items.Count - 1
        ' Reaching the end enables cmdOK; the early error returns above leave it as it was.
        cmdOK.Enabled = True
        ' In automatic mode the run closes frmMain2 and then this form once the error count is
        ' known; the count is still returned below.
        If blnAutomaticmode Then
            frmMain2.Close()
            Me.Close()
        End If
        ' The error count is returned, 0 when nothing failed.
        Return UBound(asBackupErrors)
    End Function

End Class
