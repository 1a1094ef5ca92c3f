' Creates a new practice database on the server reached through cnLocal. It backs up the
' PHX_TEMPLATE database to a uniquely named server-side file, restores that file under the new
' name with its data and log files moved, then records the creating user and registers the
' practice in PHX_SHARED. Each keystroke in the practice-name box rebuilds the database name, and
' OK runs creation, user insert and registration in that order, stopping at the first failure. The
' temporary backup file is deleted whether or not the backup and restore succeed.
Imports System.Data.SqlClient
Imports System.Drawing.Drawing2D

Public Class frmNewPractice

    ''' <summary>
    ''' Filled by enumerate_databases; slot 0 always holds an empty placeholder, so real database
    ''' names start at index 1.
    ''' </summary>
    Private sCurrentPracticeNames() As String
    ''' <summary>
    ''' Source database copied for every new practice, also used as the prefix of the temporary
    ''' backup file name.
    ''' </summary>
    Private Const TEMPLATE_DB_NAME As String = "PHX_TEMPLATE"

    Private Sub frmNewPractice_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        ' Enter acts as OK and Escape as Cancel by calling the button handlers directly.
        If e.KeyCode = Keys.Enter Then
            cmdOK_Click(sender, e)
        ElseIf e.KeyCode = Keys.Escape Then
            cmdCancel_Click(sender, e)
        End If

    End Sub

    Private Sub frmNewPractice_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Focus is moved later by tmrFocus_Tick rather than here in Load.
        Me.tmrFocus.Enabled = True

    End Sub

    ''' <summary>
    ''' Returns the number of non-system databases, which equals UBound because of the placeholder
    ''' slot, or -1 after showing an error; e.g. master, tempdb, model, msdb, A and B give {"", A,
    ''' B} and return 2.
    ''' </summary>
    Private Function enumerate_databases() As Integer

        ReDim sCurrentPracticeNames(0)
        sCurrentPracticeNames(0) = ""

        Using dtCommand As New SqlCommand("Select * from master.dbo.sysdatabases", cnLocal)

            Try

                Using dtReader As SqlDataReader = dtCommand.ExecuteReader(CommandBehavior.Default)

                    While dtReader.Read

                        ' Column 0 of sysdatabases is the database name; the four system databases
                        ' fall into the empty Case and are skipped.
                        Select Case CStr(dtReader(0))
                            Case "master", "tempdb", "model", "msdb"
                            Case Else
                                ' The array grows by one element per user database, preserving
                                ' earlier entries.
                                ReDim Preserve sCurrentPracticeNames(UBound(sCurrentPracticeNames) + 1)
                                sCurrentPracticeNames(UBound(sCurrentPracticeNames)) = dtReader(0).ToString
                        End Select

                    End While

                End Using

            Catch ex As Exception

                MsgBox(ex.Message)
                ' -1 lets callers tell a failed query apart from a server with zero user
                ' databases.
                Return -1

            End Try

        End Using

        Return UBound(sCurrentPracticeNames)

    End Function

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        ' An empty derived name, e.g. a practice name made only of stripped punctuation, does
        ' nothing.
        If txtDBName.Text = "" Then
            Return
        End If
        progBar.Visible = True
        Try
            ' A False result means CreatePracticeDatabase already showed its own message, so the
            ' form stays open; an exception from any of the three steps skips the remaining steps
            ' and is shown by the Catch below.
            If CreatePracticeDatabase(txtDBName.Text) = True Then
                AddCurrentUserToDatabase(txtDBName.Text)
                AddPracticeToPracticeList()
                progBar.Visible = False
                Me.DialogResult = Windows.Forms.DialogResult.OK
                Me.Close()
            End If
        Catch ex As Exception
            progBar.Visible = False
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub txtPracticeName_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPracticeName.KeyPress

        Dim strInvalidChars As String
        strInvalidChars = "/\?%*:|<>"""

        ' Swallows keystrokes of characters not allowed in file names before they reach the box.
        If strInvalidChars.IndexOf(e.KeyChar) <> -1 Then
            e.Handled = True
        End If

    End Sub

    Private Sub txtPracticeName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPracticeName.TextChanged

        Dim I As Integer
        Dim improper, proper As String
        improper = "`~!@#$%^&*()_-+={}[]|\/?><.,:;'"""

        proper = ""

        ' Spaces become underscores, and characters in the improper list, including typed
        ' underscores and hyphens, are dropped; e.g. "St. Mary's Clinic" gives "St_Marys_Clinic",
        ' then "ST_MARYS_CLINIC".
        For I = 1 To Me.txtPracticeName.Text.Length
            If Me.txtPracticeName.Text.Substring(I - 1, 1) = " " Then
                proper = proper + "_"
            Else
                If improper.IndexOf(Me.txtPracticeName.Text.Substring(I - 1, 1)) = -1 Then
                    proper = proper + Me.txtPracticeName.Text.Substring(I - 1, 1)
                End If
            End If
        Next

        ' This derived text is what cmdOK passes as the database name and what
        ' AddPracticeToPracticeList stores as DATABASE_NAME.
        Me.txtDBName.Text = proper.ToUpper

    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click

        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()

    End Sub

    Private Sub tmrFocus_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrFocus.Tick

        ' Disabled first so the tick fires only once after the form is shown.
        Me.tmrFocus.Enabled = False
        Me.txtPracticeName.Focus()

    End Sub

    Private Sub txtUser_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)

        Dim strInvalidChars As String
        ' Same filter as the practice-name box, with space also rejected.
        strInvalidChars = " /\?%*:|<>"""

        If strInvalidChars.IndexOf(e.KeyChar) <> -1 Then
            e.Handled = True
        End If

    End Sub

    Private Function SupportsBackupCompression() As Boolean
        Dim iEngineEdition As Integer

        iEngineEdition = CInt(New SqlCommand("SELECT SERVERPROPERTY('EngineEdition')", cnLocal).ExecuteScalar())

        ' EngineEdition 4 is Express, which cannot create compressed backups, so compression is
        ' used on every other edition.
        Return (iEngineEdition <> 4)
    End Function

    Public Function CreatePracticeDatabase(ByVal sNewPracticeDbName As String) As Boolean
        Dim sServerBackupPath As String
        Dim sServerDataPath As String
        Dim sServerTemplateBackupFile As String
        Dim sBackupOptions As String
        Dim sBackupCommand As String
        Dim dtBackupFileList As DataTable
        Dim oMoveClauses As List(Of String)
        Dim sRestoreCommand As String

        ' The name is spliced into a bracketed identifier and into quoted MOVE paths, so ']' and
        ' "'" are rejected, and 128 is the SQL Server identifier length limit.
        If Not IsValidDatabaseName(sNewPracticeDbName) Then
            MsgBox("Invalid practice database name: " & sNewPracticeDbName)
            Return False
        End If

        If DatabaseExists(sNewPracticeDbName) Then
            MsgBox("A database named '" & sNewPracticeDbName & "' already exists.")
            Return False
        End If

        sServerBackupPath = GetDefaultBackupPath()
        sServerDataPath = GetDefaultDataPath()

        ' The N format gives 32 hex digits without hyphens, so each run writes a distinct file
        ' such as PHX_TEMPLATE_<32 hex>.bak in the server's backup folder; the path is resolved by
        ' the server, not this machine.
        sServerTemplateBackupFile = IO.Path.Combine(sServerBackupPath, String.Format("{0}_{1:N}.bak", TEMPLATE_DB_NAME, Guid.NewGuid()))

        Try
            ' The option is appended after COPY_ONLY inside the WITH list, hence the leading
            ' comma.
            sBackupOptions = If(SupportsBackupCompression(), ", COMPRESSION", "")
            sBackupCommand =
                String.Format(vbCrLf &
                                "            BACKUP DATABASE [{0}]" & vbCrLf &
                                "            TO DISK = @BackupFile" & vbCrLf &
                                "            WITH INIT, COPY_ONLY{1}",
                                TEMPLATE_DB_NAME,
                                sBackupOptions)

            Using oBackup As New SqlCommand(sBackupCommand, cnLocal)
                ' Backup and restore can outlast the default 30-second command timeout, so 300
                ' seconds is allowed.
                oBackup.CommandTimeout = 300
                oBackup.Parameters.AddWithValue("@BackupFile", sServerTemplateBackupFile)
                oBackup.ExecuteNonQuery()
            End Using

            ' FILELISTONLY returns one row per file in the backup, with its logical name, original
            ' path and type.
            dtBackupFileList = GetBackupFileList(sServerTemplateBackupFile)
            oMoveClauses = New List(Of String)

            For Each oRow As DataRow In dtBackupFileList.Rows
                Dim sLogicalName As String
                Dim sPhysicalName As String
                Dim sFileType As String
                Dim sExtension As String
                Dim sNewPhysicalName As String

                sLogicalName = oRow("LogicalName").ToString()
                sPhysicalName = oRow("PhysicalName").ToString()
                sFileType = oRow("Type").ToString()
                ' Type L marks a log file and gets .ldf, while every other type gets .mdf; e.g.
                ' new name ACME with logical file PHX_TEMPLATE_log goes to <data
                ' path>\ACME_PHX_TEMPLATE_log.ldf.
                sExtension = If(sFileType = "L", ".ldf", ".mdf")
                sNewPhysicalName = IO.Path.Combine( _
                                                sServerDataPath, _
                                                String.Format("{0}_{1}{2}", sNewPracticeDbName, sLogicalName, sExtension))

                ' Without a MOVE per file the restore would target the template's own physical
                ' files, which are already in use.
                oMoveClauses.Add(String.Format("MOVE '{0}' TO '{1}'", sLogicalName, sNewPhysicalName))
            Next

            ' RECOVERY brings the restored database online at once; the MOVE clauses are joined
            ' with commas onto separate lines.
            sRestoreCommand =
                String.Format(vbCrLf &
                                "            RESTORE DATABASE [{0}]" & vbCrLf &
                                "            FROM DISK = @BackupFile" & vbCrLf &
                                "            WITH {1}," & vbCrLf &
                                "                 RECOVERY",
                                sNewPracticeDbName,
                                String.Join("," & Environment.NewLine & "                     ", oMoveClauses))

            Using oRestore As New SqlCommand(sRestoreCommand, cnLocal)
                oRestore.CommandTimeout = 300
                oRestore.Parameters.AddWithValue("@BackupFile", sServerTemplateBackupFile)
                oRestore.ExecuteNonQuery()
            End Using

        Finally
            ' Runs after success or an exception; an exception still propagates to cmdOK_Click
            ' once cleanup is done.
            TryDeleteBackupFile(sServerTemplateBackupFile)
        End Try

        ' Reached only when backup and restore both completed without throwing.
        Return True
    End Function

    Private Shared Function GetBackupFileList(ByVal sBackupFile As String) As DataTable
        Dim dtFileList As New DataTable

        Using oCommand As New SqlCommand("RESTORE FILELISTONLY FROM DISK = @BackupFile", cnLocal)
            oCommand.Parameters.AddWithValue("@BackupFile", sBackupFile)

            Using oAdapter As New SqlDataAdapter(oCommand)
                ' The adapter opens a reader on the command and copies every row and column into
                ' the table.
                oAdapter.Fill(dtFileList)
            End Using
        End Using

        Return dtFileList
    End Function

    Private Shared Function GetDefaultDataPath() As String
        ' The server's default data folder is where restored files are placed and the fallback for
        ' backups.
        Using oCommand As New SqlCommand("SELECT SERVERPROPERTY('InstanceDefaultDataPath')", cnLocal)
            Return oCommand.ExecuteScalar().ToString()
        End Using
    End Function

    Private Shared Function GetDefaultBackupPath() As String
        Using oCommand As New SqlCommand("SELECT SERVERPROPERTY('InstanceDefaultBackupPath')", cnLocal)
            Dim oResult As Object = oCommand.ExecuteScalar()

            ' A NULL backup path falls back to the data folder, so the temporary file still has a
            ' server-side location.
            If oResult Is Nothing OrElse oResult Is DBNull.Value Then
                Return GetDefaultDataPath()
            End If

            Return oResult.ToString()
        End Using
    End Function

    Private Shared Function DatabaseExists(ByVal sDbName As String) As Boolean
        ' The name is passed as a parameter, so matching follows the server's collation rules.
        Using oCommand As New SqlCommand("SELECT COUNT(*) FROM sys.databases WHERE name = @DbName", cnLocal)
            oCommand.Parameters.AddWithValue("@DbName", sDbName)
            Return CInt(oCommand.ExecuteScalar()) > 0
        End Using
    End Function

    Private Shared Function IsValidDatabaseName(ByVal sDbName As String) As Boolean
        If String.IsNullOrWhiteSpace(sDbName) Then Return False
        If sDbName.Contains("]") Then Return False
        If sDbName.Contains("'") Then Return False
        If sDbName.Length > 128 Then Return False
        Return True
    End Function

    Private Shared Sub TryDeleteBackupFile(ByVal sBackupFile As String)
        Try
            ' xp_delete_file runs on the server because the backup file lives there; the leading 0
            ' selects backup-file deletion.
            Using oCommand As New SqlCommand("EXEC master.dbo.xp_delete_file 0, @BackupFile", cnLocal)
                oCommand.Parameters.AddWithValue("@BackupFile", sBackupFile)
                oCommand.ExecuteNonQuery()
            End Using
        Catch
            ' Intentionally swallow cleanup issues.
        End Try
    End Sub

    Private Sub frmNewPractice_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint

        e.Graphics.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
        ' Inset by one pixel so the two-pixel pen's stroke stays within the form's bounds.
        Dim rect As New Rectangle(1, 1, Me.Width - 2, Me.Height - 2)

        ' Defines the outline of a rectangle
        Using path As Drawing2D.GraphicsPath = RoundedRectangle(rect, 48)

            Using pen As New Pen(Color.Black, 2)
                e.Graphics.DrawPath(pen, path)
            End Using

        End Using

    End Sub

    ''' <summary>
    ''' Adds four quarter arcs clockwise from the top-left corner; GraphicsPath joins consecutive
    ''' arcs with straight edges and CloseFigure adds the left edge, so a diameter of 48 gives
    ''' corners of radius 24.
    ''' </summary>
    Private Function RoundedRectangle(ByVal rect As RectangleF, _
                                      ByVal diam As Single) As GraphicsPath

        ' Form the GraphicsPath from the drawn ellipses and connecting
        ' straight sides.
        Dim path As New GraphicsPath
        path.AddArc(rect.Left, rect.Top, diam, diam, 180, 90)
        path.AddArc(rect.Right - diam, rect.Top, diam, diam, 270, 90)
        path.AddArc(rect.Right - diam, rect.Bottom - diam, diam, diam, 0, 90)
        path.AddArc(rect.Left, rect.Bottom - diam, diam, diam, 90, 90)
        path.CloseFigure()

        Return path
    End Function

    Private Sub AddCurrentUserToDatabase(ByVal sDBName As String)
        Dim sSQL As String

        ' first add the current user to the security table
        sSQL = "IF NOT EXISTS (SELECT 1 FROM [" & sDBName & "].[dbo].[USER_SECURITY] WHERE USER_UID=@USER_UID) BEGIN "
        ' The IF NOT EXISTS guard turns the insert into a no-op if the user row is already
        ' present, e.g. one carried over from the template; the bracketed name already passed
        ' IsValidDatabaseName during creation.
        sSQL = sSQL & "INSERT INTO [" & sDBName & "].[dbo].[USER_SECURITY] ([USER_UID],[USER_QCODE],[DBA],[STATUS],[INITIAL_QCODE],[INVITED_ON],[INVITED_BY],[INVITED_BY_QCODE],[SECURITY_TEMPLATE])"
        sSQL = sSQL & " VALUES (@USER_UID,@USER_QCODE,@DBA,@STATUS,@INITIAL_QCODE,@INVITED_ON,@INVITED_BY,@INVITED_BY_QCODE,@SECURITY_TEMPLATE) END"

        Using dtCommand As New SqlCommand(sSQL, cnLocal)
            ' The user id comes from the label's Tag and the code from its Text; the creator is
            ' recorded as inviting themselves, with DBA and STATUS set to 1.
            dtCommand.Parameters.AddWithValue("@USER_UID", frmMain2.lblCurrentUser.Tag)
            dtCommand.Parameters.AddWithValue("@USER_QCODE", frmMain2.lblCurrentUser.Text)
            dtCommand.Parameters.AddWithValue("@DBA", 1)
            dtCommand.Parameters.AddWithValue("@STATUS", 1)
            dtCommand.Parameters.AddWithValue("@INITIAL_QCODE", frmMain2.lblCurrentUser.Text)
            dtCommand.Parameters.AddWithValue("@INVITED_ON", Today)
            dtCommand.Parameters.AddWithValue("@INVITED_BY", frmMain2.lblCurrentUser.Tag)
            dtCommand.Parameters.AddWithValue("@INVITED_BY_QCODE", frmMain2.lblCurrentUser.Text)
            dtCommand.Parameters.AddWithValue("@SECURITY_TEMPLATE", -1)
            Try
                dtCommand.ExecuteNonQuery()
            Catch ex As Exception
                ' Rethrowing leaves the error for cmdOK_Click's handler, which hides the progress
                ' bar and shows the message.
                Throw
            End Try
        End Using

    End Sub

    Private Sub AddPracticeToPracticeList()
        Dim sSQL As String

        ' Stores the typed display name alongside the derived database name, marked active with
        ' INACTIVE = 0.
        sSQL = "INSERT INTO [PHX_SHARED].[dbo].[PRACTICES] ([PRACTICE_NAME],[DATABASE_NAME],[INACTIVE])"
        sSQL = sSQL & " VALUES (@PRACTICE_NAME,@DATABASE_NAME,@INACTIVE)"

        Using dtCommand As New SqlCommand(sSQL, cnLocal)
            dtCommand.Parameters.AddWithValue("@PRACTICE_NAME", txtPracticeName.Text)
            dtCommand.Parameters.AddWithValue("@DATABASE_NAME", txtDBName.Text)
            dtCommand.Parameters.AddWithValue("@INACTIVE", 0)
            Try
                dtCommand.ExecuteNonQuery()
            Catch ex As Exception
                Throw
            End Try
        End Using

    End Sub

End Class
