''' <summary>
''' Keeps the signed-in user's details in one shared session object and records that user's presence
''' in the LOGGED_IN_USERS table. LoginUser inserts a row tied to the current SQL Server session and
''' stores its identity in gloCurrentUser.LoginUID. SwitchPractice, LeavePractice,
''' UpdateLastActivity and LogoutUser all act on that row, and each does nothing while LoginUID is
''' -1. Seat checks count only rows whose session id, login time and program name still match a live
''' server session, so rows left by dropped connections stop counting without cleanup.
''' GetAccessiblePractices separately lists the active practices whose databases the user is linked
''' to.
''' </summary>
Module modUserSession

    ''' <summary>
    ''' Single instance shared by the whole program; the session routines below read and write its
    ''' LoginUID.
    ''' </summary>
    Public gloCurrentUser As New clsUserSession

    Public Class clsUserSession
        Public Property UID As Integer = -1
        Public Property UserCode As String = ""
        Public Property FullName As String = ""
        Public Property WindowsUserCode As String = ""
        Public Property LastPracticeID As Integer = -1
        Public Property AccountStatus As Integer = 0
        Public Property LockoutUntil As Date?
        Public Property UserExpires As Date = "09/09/9999"
        Public Property PwChanged As Date = Today
        Public Property MustChangePW As Boolean = False
        Public Property IsSA As Boolean = False
        Public Property CanCreatePractice As Boolean = False
        Public Property IsAuthenticated As Boolean = False
        Public Property LastPatientUIDAccessed As Integer = -1

        ''' <summary>
        ''' Login UID for this session - stored in LOGGED_IN_USERS table
        ''' </summary>
        Public Property LoginUID As Integer = -1

        Public ReadOnly Property HasLastPractice() As Boolean
            Get
                ' Both 0 and -1 count as no practice, so an ID of 5 gives True while the -1
                ' default gives False.
                Return Not LastPracticeID = 0 AndAlso Not LastPracticeID = -1
            End Get
        End Property
    End Class

    Public Function GetAccessiblePractices(iUID As Integer) As DataTable
        '*** should go look up all the available practices for user UID
        Dim dtWork As New DataTable("UserPractices")
        Dim strPractices = ""
        ' Each row returned for the user carries a DATABASE_NAME that is then used to filter
        ' PRACTICES.
        Using cmd As New SqlClient.SqlCommand("PHX_SHARED.dbo.usp_FindUserByUID", cnLocal)
            cmd.CommandType = CommandType.StoredProcedure
            cmd.Parameters.AddWithValue("@UID", iUID)
            Using da As New SqlClient.SqlDataAdapter(cmd)
                da.Fill(dtWork)
            End Using
        End Using

        ' Build list of databases user has access to (passed as parameters)
        Dim lstDatabases As New List(Of String)
        For Each dr As DataRow In dtWork.Rows
            ' Placeholders are numbered from the list count before the add, so they line up with
            ' the parameters bound later; two rows give ", @DB0, @DB1".
            strPractices &= ", @DB" & lstDatabases.Count
            lstDatabases.Add(Convert.ToString(dr("DATABASE_NAME")))
        Next
        ' Drops the leading comma, leaving " @DB0, @DB1"; the remaining space is harmless inside
        ' IN (...).
        If strPractices.Length > 0 Then strPractices = strPractices.Substring(1)

        ' Only query if user has databases to check
        Dim dtExists As New DataTable("Practices")
        ' With no linked databases the query is skipped and an empty table with no columns is
        ' returned.
        If strPractices.Length = 0 Then

        Else
            ' Names are bound as parameters rather than spliced into the text; practices with a
            ' nonzero INACTIVE are left out, and OPENED_BY becomes an empty string when no user
            ' matches.
            Using cmdExists As New SqlClient.SqlCommand("SELECT PRACTICES.UID, PRACTICES.PRACTICE_NAME, PRACTICES.DATABASE_NAME," &
                                                " PRACTICES.LAST_OPENED, PRACTICES.INACTIVE, ISNULL(USERS.QCODE, '') as OPENED_BY" &
                                                " FROM PHX_SHARED.DBO.PRACTICES" &
                                                " LEFT OUTER JOIN PHX_SHARED.DBO.USERS ON PRACTICES.OPENED_BY = USERS.UID" &
                                                " WHERE DATABASE_NAME IN (" & strPractices & ")" &
                                                " AND (PRACTICES.INACTIVE IS NULL OR PRACTICES.INACTIVE = 0)", cnLocal)
                For intIndex As Integer = 0 To lstDatabases.Count - 1
                    cmdExists.Parameters.AddWithValue("@DB" & intIndex, lstDatabases(intIndex))
                Next
                Try
                    Using drReader As SqlClient.SqlDataReader = cmdExists.ExecuteReader
                        dtExists.Load(drReader)
                    End Using
                Catch ex As Exception
                    ' On a query error the user sees the message and the table is returned holding
                    ' whatever it had at that point.
                    MsgBox(ex.Message)
                    Return dtExists
                End Try
            End Using
        End If

        Return dtExists
    End Function

    ''' <summary>
    ''' Checks the licensed seat limit; a user who already has an active session may always log in.
    ''' </summary>
    Public Function CanUserLogin(iUID As Integer) As Boolean
        ' A row counts as live only when a current server session has the same id, login time and
        ' program name; checking login time stops a reused session id from matching a stale row.
        Using cmd As New SqlClient.SqlCommand("SELECT COUNT(*) FROM PHX_SHARED.dbo.LOGGED_IN_USERS lu " &
            "WHERE lu.UID = @UID AND EXISTS ( " &
            "    SELECT 1 FROM sys.dm_exec_sessions s " &
            "    WHERE s.session_id = lu.SESSION_ID AND s.login_time = lu.LOGIN_TIME " &
            "      AND s.program_name = lu.PROGRAM_NAME)", cnLocal)
            cmd.Parameters.AddWithValue("@UID", iUID)
            If CType(cmd.ExecuteScalar(), Integer) > 0 Then Return True
        End Using
        Dim intLicensedSeats As Integer = modPhxStartup.GetLicensedSeatCount()
        ' A seat count of zero or less refuses everyone who has no live session already.
        If intLicensedSeats <= 0 Then Return False
        ' Example: 10 seats with 10 live users refuses a new user, while one of those 10 still
        ' gets in through the first check.
        Return GetActiveSeatCountGlobal() < intLicensedSeats
    End Function

    Public Function GetActiveSeatCountGlobal() As Integer
        ' Counts distinct users, so one user signed in from two machines takes a single seat.
        Using cmd As New SqlClient.SqlCommand("SELECT COUNT(DISTINCT lu.UID) " &
            "FROM PHX_SHARED.dbo.LOGGED_IN_USERS lu " &
            "WHERE EXISTS ( " &
            "    SELECT 1 FROM sys.dm_exec_sessions s " &
            "    WHERE s.session_id = lu.SESSION_ID " &
            "      AND s.login_time = lu.LOGIN_TIME " &
            "      AND s.program_name = lu.PROGRAM_NAME " &
            ")", cnLocal)
            Return CType(cmd.ExecuteScalar(), Integer)
        End Using
    End Function

    Public Sub LoginUser(iUID As Integer)
        Dim intSessionID As Integer
        Dim datLoginTime As Date
        ' @@SPID is this connection's session id; its login_time is stored too so the seat queries
        ' can tell this session from a later one that reuses the id.
        Using cmd As New SqlClient.SqlCommand(
            "SELECT s.session_id, s.login_time " &
            "FROM sys.dm_exec_sessions s WHERE s.session_id = @@SPID", cnLocal)
            Using rdr As SqlClient.SqlDataReader = cmd.ExecuteReader()
                If rdr.Read() Then
                    intSessionID = CType(rdr("session_id"), Integer)
                    datLoginTime = CType(rdr("login_time"), Date)
                Else
                    Throw New System.InvalidOperationException("Could not resolve current SQL session for login tracking.")
                End If
            End Using
        End Using

        ' PROGRAM_NAME is stored as "Phoenix", so the seat queries only count this row if the
        ' connection reports that application name to the server.
        Using cmd As New SqlClient.SqlCommand(
            "INSERT INTO PHX_SHARED.dbo.LOGGED_IN_USERS " &
            "(UID, PRACTICE_UID, SESSION_ID, LOGIN_TIME, HOST_NAME, PROGRAM_NAME, LAST_ACTIVITY) " &
            "VALUES (@UID, NULL, @SessionID, @LoginTime, @HostName, @ProgramName, GETDATE()); " &
            "SELECT SCOPE_IDENTITY();", cnLocal)
            cmd.Parameters.AddWithValue("@UID", iUID)
            cmd.Parameters.AddWithValue("@SessionID", intSessionID)
            cmd.Parameters.AddWithValue("@LoginTime", datLoginTime)
            cmd.Parameters.AddWithValue("@HostName", Environment.MachineName)
            cmd.Parameters.AddWithValue("@ProgramName", "Phoenix")
            ' SCOPE_IDENTITY returns the new row's identity as a decimal, converted here; every
            ' later routine finds the row through this value.
            gloCurrentUser.LoginUID = CType(cmd.ExecuteScalar(), Integer)
        End Using
    End Sub

    Public Sub LogoutUser()
        If gloCurrentUser.LoginUID = -1 Then Exit Sub

        Using cmd As New SqlClient.SqlCommand(
            "DELETE FROM PHX_SHARED.dbo.LOGGED_IN_USERS " &
            "WHERE LOGIN_UID = @LoginUID", cnLocal)
            cmd.Parameters.AddWithValue("@LoginUID", gloCurrentUser.LoginUID)
            cmd.ExecuteNonQuery()
        End Using

        ' Reset only after the delete succeeds, so a failed delete leaves LoginUID set and a later
        ' call can retry.
        gloCurrentUser.LoginUID = -1
    End Sub

    Public Sub UpdateLastActivity()
        If gloCurrentUser.LoginUID = -1 Then Exit Sub

        ' Only LAST_ACTIVITY changes; the seat queries above do not read it.
        Using cmd As New SqlClient.SqlCommand(
                "UPDATE PHX_SHARED.dbo.LOGGED_IN_USERS " &
                "SET LAST_ACTIVITY = GETDATE() " &
                "WHERE LOGIN_UID = @LoginUID", cnLocal)
            cmd.Parameters.AddWithValue("@LoginUID", gloCurrentUser.LoginUID)
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    Public Sub SwitchPractice(iNewPracticeUID As Integer)
        If gloCurrentUser.LoginUID = -1 Then Exit Sub

        ' Records the practice now open and when it was entered; LeavePractice clears both back to
        ' NULL.
        Using cmd As New SqlClient.SqlCommand(
            "UPDATE PHX_SHARED.dbo.LOGGED_IN_USERS " &
            "SET PRACTICE_UID = @PracticeUID, " &
            "PRACTICE_ENTERED_TIME = GETDATE() " &
            "WHERE LOGIN_UID = @LoginUID", cnLocal)
            cmd.Parameters.AddWithValue("@PracticeUID", iNewPracticeUID)
            cmd.Parameters.AddWithValue("@LoginUID", gloCurrentUser.LoginUID)
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    Public Sub LeavePractice()
        If gloCurrentUser.LoginUID = -1 Then Exit Sub

        Using cmd As New SqlClient.SqlCommand(
            "UPDATE PHX_SHARED.dbo.LOGGED_IN_USERS " &
            "SET PRACTICE_UID = NULL, " &
            "PRACTICE_ENTERED_TIME = NULL " &
            "WHERE LOGIN_UID = @LoginUID", cnLocal)
            cmd.Parameters.AddWithValue("@LoginUID", gloCurrentUser.LoginUID)
            cmd.ExecuteNonQuery()
        End Using
    End Sub

End Module
