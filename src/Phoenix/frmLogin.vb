' Runs a login dialog against a shared SQL Server users table. It accepts either a password
' checked against a stored hash or a match between the account's stored Windows user name and the
' current Windows session. On load it switches the shared connection to PHX_SHARED, draws a
' rounded frame with a translucent companion border form, and picks and stamps a quote of the day;
' when an account is linked to the current Windows user, it also fills in the user code and runs
' the OK handler at once. The OK handler fills the global gloCurrentUser session, updates the
' invalid-login counter and shows expiry warnings from the site security policy. It ends the
' dialog with OK, with Retry when the password must be changed, or with Cancel. All database work
' goes through the shared cnLocal connection, which must already be open for ChangeDatabase and
' ExecuteReader to work.
Imports System.Data.SqlClient
Imports System.Drawing.Drawing2D

Public Class frmLogin

    ''' <summary>
    ''' A separate borderless form, sized a little larger than this one, that Load shapes into a
    ''' thin rounded ring so it shows as a soft outline. Because it is shown with this form as
    ''' owner, it closes and minimizes along with this form.
    ''' </summary>
    Dim borderForm As New Form()      'a wrapper form to draw the border
    ''' <summary>
    ''' Set True only in Load, when an account linked to the current Windows user is found. While
    ''' True, the OK handler accepts an empty password box and leaves the credential check to that
    ''' account's own Windows-login columns.
    ''' </summary>
    Dim blnTrustWindowsLogin As Boolean = False

#Region "Death and Life Of A Drunkard"

    Private Sub cmdCancel_Click(eventSender As System.Object, eventArgs As System.EventArgs) Handles cmdCancel.Click

        ' Cancel is also the result the Escape key gives, so the caller sees the same outcome
        ' either way.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()

    End Sub

    ' called when OK command button is clicked:  Ok, Let's get something done here
    Private Sub cmdOK_Click(eventSender As System.Object, eventArgs As System.EventArgs) Handles cmdOK.Click

        ' Runs the maintenance procedure before the user row is read, so this attempt sees
        ' whatever the procedure changed. Its errors are shown, but the login goes on.
        Call RunSecurityMaintenance()
        ' A fresh session object is made on every attempt, so nothing from an earlier failed
        ' attempt carries over. IsAuthenticated is set only in the success branch below.
        gloCurrentUser = New clsUserSession

        ' Stays -1 when the user code is not found. The counter updates below run only on paths
        ' where a UID was read from the row.
        Dim iUserID As Integer = -1
        Dim blnResetInvalidLoginCount As Boolean = False
        Dim blnIncrementInvalidLoginCount As Boolean = False
        Dim blnLoginSuccessful As Boolean = False

        'Is something entered in user name field?
        If Len(txtUserName.Text) = 0 Then
            ' Home followed by Shift+End selects the whole field, so the user can type straight
            ' over it.
            txtUserName.Focus()
            SendKeys.Send("{Home}+{End}")
            Exit Sub
        ElseIf Len(txtPassword.Text) = 0 AndAlso blnTrustWindowsLogin = False Then
            txtPassword.Focus()
            SendKeys.Send("{Home}+{End}")
            Exit Sub
        End If

        ' Emptied on each attempt, so entries from a previous attempt are not kept.
        dicUserSecurity.Clear()

        ' ***** RETRIEVE USER INFO FROM DATABASE *****
        Dim strActiveStaff As String = ""
        Dim blUser As New DataTable

        ' The user code is passed as a parameter, and the TextChanged handler has already
        ' upper-cased it. Only the first returned row is used.
        Using CMDSEL As New SqlClient.SqlCommand("SELECT [USERS].* FROM PHX_SHARED.DBO.[USERS] WHERE USERS.QCODE=@QCODE", cnLocal)
            CMDSEL.Parameters.AddWithValue("@QCODE", txtUserName.Text)
            Using sselser As New SqlClient.SqlDataAdapter(CMDSEL)
                sselser.Fill(blUser)
            End Using
        End Using
        If (blUser.Rows.Count > 0) Then
            Dim userRow As DataRow = blUser.Rows(0)

            iUserID = userRow("UID")
            gloCurrentUser.UID = iUserID

            Dim lngAccountStatus As Integer = 0
            ' A null ACCOUNT_STATUS counts as 0 and takes the active branch. Only 1 (locked) and 2
            ' (expired) refuse outright, and neither of them touches the invalid-login counter.
            If Not IsDBNull(userRow("ACCOUNT_STATUS")) Then lngAccountStatus = userRow("ACCOUNT_STATUS")
            gloCurrentUser.AccountStatus = lngAccountStatus

            Select Case lngAccountStatus
                Case 1 ' Locked
                    MsgBox("This account is locked due to too many invalid login attempts. Contact your administrator.", MsgBoxStyle.OkOnly, "Login Incorrect")
                    blnLoginSuccessful = False

                Case 2 ' Expired
                    MsgBox("This account has expired. Contact your administrator.", MsgBoxStyle.OkOnly, "Login Incorrect")
                    blnLoginSuccessful = False

                Case Else ' Active
                    If Not IsDBNull(userRow("LOCKOUT_UNTIL")) Then gloCurrentUser.LockoutUntil = CDate(userRow("LOCKOUT_UNTIL"))
                    ' For example, LOCKOUT_UNTIL at 3:40 PM with the clock at 3:10 PM blocks the
                    ' attempt and shows 3:40 PM; once that time has passed, the login proceeds
                    ' normally. A blocked attempt neither resets nor increments the counter.
                    Dim blnIsCurrentlyLocked As Boolean = gloCurrentUser.LockoutUntil.HasValue AndAlso gloCurrentUser.LockoutUntil.Value > Now

                    If blnIsCurrentlyLocked Then
                        Dim dtmUnlockTime As DateTime = gloCurrentUser.LockoutUntil.Value
                        MsgBox("This account is temporarily locked due to too many invalid login attempts. Try again after " & dtmUnlockTime.ToString("h:mm tt") & ".", MsgBoxStyle.OkOnly, "Login Incorrect")

                    Else

                        ' A null USE_WINDOWS_LOGIN counts as False, which sends the check down the
                        ' password path.
                        Dim blnUseWindowsLogin As Boolean = Not IsDBNull(userRow("USE_WINDOWS_LOGIN")) AndAlso userRow("USE_WINDOWS_LOGIN")

                        Dim blnCredentialsValid As Boolean = False

                        If blnUseWindowsLogin Then
                            Dim strCurrentWindowsUser As String = Environment.UserName
                            Dim strStoredWindowsUser As String = ""

                            If Not IsDBNull(userRow("WINDOWS_USERNAME")) Then strStoredWindowsUser = userRow("WINDOWS_USERNAME").ToString()

                            ' This path ignores the password box entirely. Both names are trimmed
                            ' and upper-cased before comparing, so a stored " ab1 " matches a
                            ' session user "AB1", while a null stored name becomes an empty string
                            ' and fails.
                            blnCredentialsValid = strStoredWindowsUser.Trim().ToUpper() = strCurrentWindowsUser.Trim().ToUpper()

                            If Not blnCredentialsValid Then
                                MsgBox("Windows login does not match the account on file.", MsgBoxStyle.OkOnly, "Login Incorrect")
                            End If

                        Else

                            ' Password checking is delegated to VerifyPassword with the stored
                            ' PASSWORD_HASH text. A null hash reaches it as an empty string,
                            ' because DBNull.ToString returns one.
                            blnCredentialsValid = modSecurityToken.VerifyPassword(txtPassword.Text, userRow("PASSWORD_HASH").ToString())

                            If Not blnCredentialsValid Then
                                MsgBox("Invalid Password", MsgBoxStyle.OkOnly, "Login Incorrect")
                            End If
                        End If

                        If blnCredentialsValid Then  'password is correct
                            ' Valid credentials can still be refused by the concurrent-user check.
                            ' In that case blnLoginSuccessful stays False and the invalid-login
                            ' counter is left unchanged.
                            If Not modUserSession.CanUserLogin(iUserID) Then
                                MsgBox("The licensed number of concurrent users is already in use. Contact your administrator.", MsgBoxStyle.OkOnly, "Login Incorrect")
                                blnLoginSuccessful = False
                            Else
                                blnLoginSuccessful = True
                                ' LoginUser runs before any of the session fields below are filled
                                ' in.
                                LoginUser(iUserID)

                                gloCurrentUser.IsAuthenticated = True
                                gloCurrentUser.UserCode = userRow("QCODE").ToString()
                                gloCurrentUser.FullName = userRow("FULL_NAME").ToString()
                                gloCurrentUserImportPath = userRow("DEFAULT_IMPORT_PATH").ToString()

                                If blnUseWindowsLogin Then gloCurrentUser.WindowsUserCode = Environment.UserName

                                If Not IsDBNull(userRow("LAST_PRACTICE")) Then
                                    ' A null LAST_PRACTICE is stored as -1.
                                    gloCurrentUser.LastPracticeID = userRow("LAST_PRACTICE")
                                Else
                                    gloCurrentUser.LastPracticeID = -1
                                End If

                                strActiveStaff = gloCurrentUser.UserCode

                                ' The IsDate checks leave UserExpires and PwChanged at their
                                ' session defaults when the column holds no date. The expiry
                                ' arithmetic further down reads them either way.
                                If IsDate(userRow("USER_EXPIRES")) Then gloCurrentUser.UserExpires = userRow("USER_EXPIRES")
                                If IsDate(userRow("PW_CHANGED")) Then gloCurrentUser.PwChanged = userRow("PW_CHANGED")
                                If Not IsDBNull(userRow("CHANGE_PW")) Then gloCurrentUser.MustChangePW = userRow("CHANGE_PW")

                                ' Null SA or DB values count as False.
                                gloCurrentUser.IsSA = Not IsDBNull(userRow("SA")) AndAlso userRow("SA")
                                gloCurrentUser.CanCreatePractice = Not IsDBNull(userRow("DB")) AndAlso userRow("DB")
                            End If

                            ' The counter is reset only on a full success, never when the
                            ' concurrent-user check refused the login.
                            If blnLoginSuccessful Then blnResetInvalidLoginCount = True
                        Else 'password is incorrect
                            ' Only a wrong password or a mismatched Windows user reaches here,
                            ' which makes these the only outcomes that raise the counter.
                            blnIncrementInvalidLoginCount = True
                        End If
                    End If
            End Select
        Else 'user code not found
            MsgBox("User Code Not Found", MsgBoxStyle.OkOnly, "Login Incorrect")
            blnLoginSuccessful = False
        End If

        ' ***** UPDATE INVALID PASSWORD COUNT *****
        If blnResetInvalidLoginCount Then
            ' The counter is changed at most once per attempt, after the outcome is known. When
            ' neither flag is set, it is left alone.
            ResetInvalidLoginCount(iUserID)
        ElseIf blnIncrementInvalidLoginCount Then
            IncrementInvalidLoginCount(iUserID)
        End If


        ' ***** FINAL WRAP-UP OF LOGIN PROCESS *****
        If blnLoginSuccessful Then
            Dim lPWExpDays As Integer = -1
            Dim lwPWExpDays As Integer = -1
            Dim lwAcctExpDays As Integer = -1
            Dim lDaysDiff As Integer ' number of days until account expires
            ' Each policy flag must be numeric and equal to 1 before its day count is read. A day
            ' count left at -1 means that check is off. If the table holds several rows, the last
            ' row with a setting enabled supplies its value.
            Using CMDSEL As New SqlClient.SqlCommand("Select * FROM [PHX_SHARED].[dbo].[SITE_SECURITY_POLICY]", cnLocal)
                Try
                    Using sSelser As SqlClient.SqlDataReader = CMDSEL.ExecuteReader()
                        Do While sSelser.Read()
                            If IsNumeric(sSelser("PASS_EXP")) AndAlso sSelser("PASS_EXP") = 1 Then
                                If IsNumeric(sSelser("PASS_EXP_DAYS")) Then
                                    lPWExpDays = CInt(sSelser("PASS_EXP_DAYS"))
                                End If
                            End If
                            If IsNumeric(sSelser("WARN_PASS_EXP")) AndAlso sSelser("WARN_PASS_EXP") = 1 Then
                                If IsNumeric(sSelser("WARN_PASS_EXP_DAYS")) Then
                                    lwPWExpDays = CInt(sSelser("WARN_PASS_EXP_DAYS"))
                                End If
                            End If
                            If IsNumeric(sSelser("WARN_ACCT_EXP")) AndAlso sSelser("WARN_ACCT_EXP") = 1 Then
                                If IsNumeric(sSelser("WARN_ACCT_EXP_DAYS")) Then
                                    lwAcctExpDays = CInt(sSelser("WARN_ACCT_EXP_DAYS"))
                                End If
                            End If
                        Loop
                    End Using
                Catch ex As Exception
                    ' The user is already logged in; the policy only gives the expiry warnings below.
                    MsgBox(ex.Message)
                End Try
            End Using

            ' For example, UserExpires three days ahead with a warning window of 7 gives lDaysDiff
            ' 3, and the warning shows. A date already past gives a negative value, and no warning
            ' shows.
            lDaysDiff = DateDiff("d", Today, gloCurrentUser.UserExpires)
            If lwAcctExpDays > -1 AndAlso lDaysDiff >= 0 AndAlso lDaysDiff <= lwAcctExpDays Then
                MsgBox("This account will expire in " & CStr(lDaysDiff) & " day(s).", , "Account will expire soon!")
            End If

            'Must change password first
            If gloCurrentUser.MustChangePW Then
                ' Retry instead of OK tells the caller that a password change is needed. Leaving
                ' here also skips the password-expiry warning below.
                Me.DialogResult = Windows.Forms.DialogResult.Retry
                Me.Close()
                Exit Sub
            End If

            'recommend users change password because they will expire soon
            If lPWExpDays > -1 Then
                ' For example, PW_CHANGED 85 days ago with PASS_EXP_DAYS 90 puts expiry 5 days
                ' from today. With WARN_PASS_EXP_DAYS 7, the message says 5 day(s). The warning
                ' needs both policy settings switched on.
                Dim lPWDateDiff As DateTime = DateAdd("d", lPWExpDays, gloCurrentUser.PwChanged)
                Dim lDaysDiffToExp As Integer = DateDiff("d", Today, lPWDateDiff)

                If lwPWExpDays > -1 AndAlso lDaysDiffToExp >= 0 AndAlso lDaysDiffToExp <= lwPWExpDays Then
                    MsgBox("Your password will expire in " & CStr(lDaysDiffToExp) & " day(s). Please change it soon.", , "Password will expire soon!")
                End If
            End If

            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        Else
            ' A failed attempt keeps the dialog open and selects the password so it can be
            ' retyped.
            txtPassword.Focus()
            SendKeys.Send("{Home}+{End}")
        End If

    End Sub
#End Region

#Region "Database Communications"

    ''' <summary>
    ''' Calls the stored procedure with no parameters. Any error is shown in a message box and then
    ''' swallowed.
    ''' </summary>
    Private Sub RunSecurityMaintenance()
        Try
            Using cmdUpdate As New SqlCommand("PHX_SHARED.dbo.usp_ProcessSecurityMaintenance", cnLocal)
                cmdUpdate.CommandType = CommandType.StoredProcedure
                cmdUpdate.ExecuteNonQuery()
            End Using
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Returns True only when the PW_CASE_SENSITIVE value in the first returned row is non-zero. No
    ''' rows, a null value or an error all give False.
    ''' </summary>
    Private Function GetPasswordCaseSensitivity() As Boolean
        Dim blnIsCaseSensitive As Boolean = False

        Try
            Using cmdSelect As New SqlCommand("SELECT PW_CASE_SENSITIVE FROM PHX_SHARED.dbo.SITE_SECURITY_POLICY", cnLocal)
                Dim result As Object = cmdSelect.ExecuteScalar()
                If result IsNot Nothing AndAlso Not IsDBNull(result) Then
                    blnIsCaseSensitive = CInt(result) <> 0
                End If
            End Using
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

        Return blnIsCaseSensitive
    End Function

    Private Sub IncrementInvalidLoginCount(iUID As Integer)
        Try
            ' ISNULL makes a null count become 1 rather than staying null. The update is keyed on
            ' UID.
            Using cmdUpdate As New SqlCommand("UPDATE PHX_SHARED.dbo.USERS SET INVALID_LOGIN_COUNT = ISNULL(INVALID_LOGIN_COUNT, 0) + 1 WHERE UID = @UID", cnLocal)
                cmdUpdate.Parameters.AddWithValue("@UID", iUID)
                cmdUpdate.ExecuteNonQuery()
            End Using
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    Private Sub ResetInvalidLoginCount(iUID As Integer)
        Try
            ' Sets the count to 0 for that UID. Errors are shown in a message box and not
            ' rethrown.
            Using cmdUpdate As New SqlCommand("UPDATE PHX_SHARED.dbo.USERS SET INVALID_LOGIN_COUNT = 0 WHERE UID = @UID", cnLocal)
                cmdUpdate.Parameters.AddWithValue("@UID", iUID)
                cmdUpdate.ExecuteNonQuery()
            End Using
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    Private Sub InflateToFullAccess()
        ' The keys are copied first, because assigning through the indexer while enumerating the
        ' live Keys collection can invalidate the enumerator. Every existing key gets &H1F, and no
        ' keys are added.
        Dim keysCopy As New List(Of String)(dicUserSecurity.Keys)
        For Each strKey As String In keysCopy
            dicUserSecurity(strKey) = &H1F
        Next
    End Sub

#End Region

#Region "Session Setup"

    Private Sub frmLogin_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter runs the same handler as the OK button. Marking the key Handled stops further
            ' processing of it.
            cmdOK_Click(sender, e)
            e.Handled = True
        ElseIf e.KeyCode = Keys.Escape Then
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
            Me.Close()
        End If
    End Sub

    Private Sub frmLogin_Load(eventSender As System.Object, eventArgs As System.EventArgs) Handles MyBase.Load

        Me.CenterToParent()

        ' After this switch, the unqualified [QUOTES] queries below resolve in PHX_SHARED.
        cnLocal.ChangeDatabase("PHX_SHARED")

        'Cleanly put form on screen
        Me.FormBorderStyle = Windows.Forms.FormBorderStyle.None  'after creating this form, remove its default border
        ' Clips the form to rounded corners of diameter 50. The Paint handler draws the visible
        ' outline along this edge.
        Me.Region = New Region(RoundedRectangle(Me.ClientRectangle, 50))  'make form rounded, completely transparent

        ' Configure the wrapper form to draw the border around this one.
        With borderForm
            .ShowInTaskbar = False
            .FormBorderStyle = Windows.Forms.FormBorderStyle.None
            .StartPosition = FormStartPosition.Manual
            .BackColor = Color.Black                                         'fill background of wrapper with border color
            .Opacity = 0.25
            Dim rect As Rectangle = Me.Bounds                     'Set the wrapper form to be slightly bigger out all the way around the original one
            ' Inflate(2, 2) grows the rectangle by 2 pixels on each side, so a 300x200 form gets a
            ' 304x204 wrapper placed 2 pixels up and to the left.
            rect.Inflate(2, 2)
            .Bounds = rect
            .Region = New Region(RoundedRectangle(.ClientRectangle, 50))     'make wrapper form rounded
            rect = New Rectangle(3, 3, Me.Width - 4, Me.Height - 4)
            ' Cutting out the inner rounded rectangle leaves only a narrow band. With a black
            ' background and opacity 0.25, that band shows as a faint border around this form.
            .Region.Exclude(RoundedRectangle(rect, 48))                      'this removes bulk of wrapper form so the border is only area left
            .Show(Me)                                                        'show the border form and this one, with only the border left
        End With

        ' ***** Get QUOTE OF THE DAY *****
        Dim strQuote As String = ""
        Dim iQuoteID As Integer = -1
        ' Quotes are chosen in three tiers: one already stamped today or later, else a random
        ' never-shown one (ordered by NEWID), else the least recently shown one. In this first
        ' query the loop overwrites on every row, so the last row read is kept, which is the
        ' earliest Last_Shown not before today.
        Using CMDSEL As New SqlClient.SqlCommand("SELECT [Quote],[Author], [UID] FROM [QUOTES] WHERE [Last_Shown] >= @Today ORDER BY [Last_Shown] DESC", cnLocal)
            CMDSEL.Parameters.AddWithValue("@Today", Today.Date)
            Try
                Using ssel As SqlClient.SqlDataReader = CMDSEL.ExecuteReader()
                    Do While ssel.Read
                        strQuote = ssel(0).ToString & vbCrLf & vbCrLf & " - " & ssel(1).ToString
                        iQuoteID = CInt(ssel(2).ToString)
                    Loop
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Using


        If strQuote = "" Then
            Using CMDSEL As New SqlClient.SqlCommand("SELECT TOP 1 [Quote],[Author], [UID] FROM [QUOTES] WHERE [Last_Shown] IS NULL ORDER BY NEWID()", cnLocal)
                Try
                    Using ssel As SqlClient.SqlDataReader = CMDSEL.ExecuteReader()
                        Do While ssel.Read
                            strQuote = ssel(0).ToString & vbCrLf & vbCrLf & " - " & ssel(1).ToString
                            iQuoteID = CInt(ssel(2).ToString)
                        Loop
                    End Using
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            End Using
        End If

        If strQuote = "" Then
            Using CMDSEL As New SqlClient.SqlCommand("SELECT TOP 1 [Quote],[Author], [UID] FROM [QUOTES] WHERE [Last_Shown] IS NOT NULL ORDER BY [Last_Shown]", cnLocal)
                Try
                    Using ssel As SqlClient.SqlDataReader = CMDSEL.ExecuteReader()
                        Do While ssel.Read
                            strQuote = ssel(0).ToString & vbCrLf & vbCrLf & " - " & ssel(1).ToString
                            iQuoteID = CInt(ssel(2).ToString)
                        Loop
                    End Using
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            End Using
        End If

        'Update last shown date
        If IsNumeric(iQuoteID) Then
            ' Stamping today's date lets later loads on the same day find this quote through the
            ' first query and show it again.
            Using CMDUP As New SqlClient.SqlCommand("UPDATE [QUOTES] SET [Last_Shown] = @Today WHERE UID = @UID", cnLocal)
                CMDUP.Parameters.AddWithValue("@Today", Today.Date)
                CMDUP.Parameters.AddWithValue("@UID", iQuoteID)
                Try
                    CMDUP.ExecuteNonQuery()
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try

            End Using
        End If

        lblQuoteOfTheDay.Text = strQuote

        'across ALL practices is the current user licensed to access the system? Do they have an account?
        Using CMDSEL As New SqlClient.SqlCommand("SELECT QCODE, UID FROM [PHX_SHARED].DBO.[USERS] WHERE WINDOWS_USERNAME = @WUSER and USE_WINDOWS_LOGIN = 'True'", cnLocal)
            CMDSEL.Parameters.AddWithValue("@WUSER", Environment.UserName)
            Try
                Using ssel As SqlClient.SqlDataReader = CMDSEL.ExecuteReader()
                    Do While ssel.Read
                        If ssel(0).ToString <> "" Then
                            blnTrustWindowsLogin = True
                            txtUserName.Text = ssel(0).ToString
                        End If
                    Loop
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
                ' On a query error, leaving here skips the automatic login, so the user must sign
                ' in by hand.
                Exit Sub
            End Try
        End Using

        'with windows integration working we shouldn't require a password, it should log in with them automatically
        If txtUserName.Text <> "" Then
            ' This is the automatic login. With blnTrustWindowsLogin set, the empty password box
            ' passes the first check, and the OK handler then decides from that row's
            ' USE_WINDOWS_LOGIN and WINDOWS_USERNAME columns.
            cmdOK_Click(Me, eventArgs)
        End If

    End Sub
#End Region

#Region "Frame Appearance"

    ''' <summary>
    ''' Builds a closed path from four quarter-circle arcs of diameter diam, going clockwise from
    ''' the top-left corner at 180 degrees. GraphicsPath joins consecutive arcs with straight lines,
    ''' which form the edges. For example, with a 0,0,300,200 rectangle and diam 50, the top-right
    ''' arc's box starts at x 250.
    ''' </summary>
    Private Function RoundedRectangle(rect As RectangleF, diam As Single) As Drawing2D.GraphicsPath

        Dim GFP As New Drawing2D.GraphicsPath
        With GFP
            .AddArc(rect.Left, rect.Top, diam, diam, 180, 90)
            .AddArc(rect.Right - diam, rect.Top, diam, diam, 270, 90)
            .AddArc(rect.Right - diam, rect.Bottom - diam, diam, diam, 0, 90)
            .AddArc(rect.Left, rect.Bottom - diam, diam, diam, 90, 90)
            .CloseFigure()
        End With
        RoundedRectangle = GFP

    End Function

    Private Sub Form1_Paint(sender As Object, e As PaintEventArgs) Handles Me.Paint
        ' The path is inset by 1 pixel with diameter 48, so the 2-pixel pen stroke runs along the
        ' edge of the region clipped in Load.
        e.Graphics.SmoothingMode = SmoothingMode.HighQuality
        Dim rect As New Rectangle(1, 1, Me.Width - 2, Me.Height - 2)
        Using GFP As Drawing2D.GraphicsPath = RoundedRectangle(rect, 48)
            Using pen As New Pen(Color.Black, 2)
                e.Graphics.DrawPath(pen, GFP)
            End Using
        End Using
    End Sub
#End Region

#Region "Text Field Behavior"

    Private Sub txtUserName_GotFocus(sender As Object, e As EventArgs) Handles txtUserName.GotFocus
        'When focus is received, select everything typed in for easy overtype if intended
        'If user clicks again and cursor position changes then this de-selects
        If txtUserName.Text.Length > 0 Then txtUserName.SelectAll()
    End Sub

    Private Sub txtUserName_TextChanged(sender As Object, e As EventArgs) Handles txtUserName.TextChanged
        'Whatever user enters, change to upper case while retaining insertion point position
        Dim pos = txtUserName.SelectionStart
        ' Setting Text moves the caret to the start of the box, so the saved position is put back
        ' afterwards to keep typing in place.
        txtUserName.Text = txtUserName.Text.ToUpper
        txtUserName.SelectionStart = pos
    End Sub

    Private Sub txtPassword_GotFocus(sender As Object, e As EventArgs) Handles txtPassword.GotFocus
        'When the user enters the password they're far more likely to want to overtype it than to insert at the start
        'When focus is received, select everything typed in for easy overtype if intended
        'If user clicks again and cursor position changes then this de-selects
        If txtPassword.Text.Length > 0 Then txtPassword.SelectAll()
    End Sub

#End Region

End Class
