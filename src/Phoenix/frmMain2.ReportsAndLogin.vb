' Reads a tab-separated reason-code text file into ERA_REASON_CODES, and handles ribbon commands
' that open MDI child forms, build report buttons from REPORT_HEADER, tile windows and manage the
' user login state. Startup runs from tmrGo_Tick. It reads the encrypted phx.cfg for server
' credentials and opens the shared cnLocal connection. It then applies the licence decision from
' modPhxStartup, diverts scheduled backup runs, awaits the update check and finally calls
' PerformLogin. Login and logout both go through SetPracticeState, modUserSession, gloCurrentUser
' and RefreshLoginState, which keeps the ribbon buttons and user labels in step with the current
' session.
Imports System.IO
Imports Microsoft.Win32
Imports System.Net.Mail
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.Utils.Menu
Imports DevExpress.XtraLayout.Customization
Imports DevExpress.XtraGrid
Imports DevExpress.XtraEditors.DXMenu
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.Utils.Drawing
Imports System.Data.SqlClient
Imports DevExpress.XtraGrid.Columns
Imports Advantage.Data.Provider
Imports System.Data.DataTableExtensions
Imports Phoenix.DAL2.DAO
Imports System.Net.Http
Imports Newtonsoft.Json
Imports Phoenix.DAL2.DTO
Imports DevExpress.XtraBars
Imports System.Threading.Tasks
Imports System.Drawing.Imaging


Partial Public Class frmMain2
    Inherits DevExpress.XtraBars.Ribbon.RibbonForm

    ''' <summary>
    ''' Imports reason codes from a text file with one code per line, split on carriage returns.
    ''' Each line that holds a tab becomes one insert on cnLocal, so the connection must already be
    ''' open.
    ''' </summary>
    Private Sub ProcessRARC()
        Dim sFileContent As String = My.Computer.FileSystem.ReadAllText("C:\Temp\CARC.txt")
        ' Splitting on vbCr leaves the vbLf of a CRLF file at the start of the next line, which is
        ' why each line is stripped of vbLf before it is split on tabs.
        Dim sData() As String = sFileContent.Split(vbCr)

        ' The IF NOT EXISTS guard makes the import repeatable: a QCODE that is already stored is
        ' skipped rather than duplicated or overwritten.
        Dim sSQL As String = "IF NOT EXISTS (SELECT 1 FROM ERA_REASON_CODES WHERE QCODE = @QCODE) INSERT INTO [ERA_REASON_CODES] ([QCODE],[Long_Description],[Short_Description],[Payment_Action],[Adjustment_Action],[Transaction_Code],[Print_On_Statement],[AR],[BCC]) "
        sSQL += " VALUES (@QCODE,@Long_Description,@Short_Description,0,0,-1,1,'','')"

        For i As Integer = 0 To sData.Length - 1
            If sData(i).Contains(vbTab) Then
                ' A line "45<tab>Charge exceeds fee schedule" gives sSplit(0) = "45", stored as
                ' QCODE "CO-45", and sSplit(1) as the description. Because the line is known to
                ' contain a tab, the split always yields at least two elements.
                Dim sSplit() As String = sData(i).Replace(vbLf, "").Split(vbTab)
                If sSplit.Length > 0 Then
                    Using cmd As New SqlClient.SqlCommand(sSQL, cnLocal)
                        cmd.Parameters.AddWithValue("@QCODE", "CO-" & sSplit(0))
                        ' The same text fills both columns, cut to 255 characters for the long
                        ' description and to 100 for the short one. A 150-character description is
                        ' therefore stored whole as long and as its first 100 characters as short.
                        If sSplit(1).Length > 255 Then
                            cmd.Parameters.AddWithValue("@Long_Description", sSplit(1).Substring(0, 255))
                        Else
                            cmd.Parameters.AddWithValue("@Long_Description", sSplit(1))
                        End If
                        If sSplit(1).Length > 100 Then
                            cmd.Parameters.AddWithValue("@Short_Description", sSplit(1).Substring(0, 100))
                        Else
                            cmd.Parameters.AddWithValue("@Short_Description", sSplit(1))
                        End If
                        ' A failed insert only shows its message, and the loop goes on with the
                        ' next line, so one bad row does not stop the import.
                        Try
                            cmd.ExecuteNonQuery()
                        Catch ex As Exception
                            MsgBox(ex.Message)
                        End Try
                    End Using
                End If
            End If
        Next
    End Sub

    Private Sub BarButtonItem15_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs)
    End Sub

    Private Sub cmdBilling2_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs)
        Dim frm As New frmBilling(-1)

        frm.MdiParent = Me
        frm.Show()
    End Sub

    Private Sub cmdTransactionCodes_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdTransactionCodes.ItemClick
        Dim frm As New frmTransactionCodes(-1, Nothing, -2)

        frm.MdiParent = Me
        frm.Show()
    End Sub

    Private Sub cmdChargesAndPayments_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdChargesAndPayments.ItemClick
        Dim frm As New frmBilling(-1)

        frm.MdiParent = Me
        frm.Show()
    End Sub

    ''' <summary>
    ''' The designer gets no MDI parent, so it opens as its own top-level window; the main form is
    ''' passed to its constructor instead.
    ''' </summary>
    Private Sub cmdReportDesigner_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdReportDesigner.ItemClick
        Dim frm As New frmReportDesigner(-1, Me)

        frm.Show()
    End Sub

    Private Sub cmdPrintReports_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdPrintReports.ItemClick
        Dim frm As New frmPrintReports(-1)

        frm.MdiParent = Me
        frm.Show()
    End Sub

    ''' <summary>
    ''' Rebuilds the Core and Favorite ribbon groups from REPORT_HEADER, in name order. Each report
    ''' becomes one BarButtonItem registered with ribbonMain and wired to ReportButton_ItemClick.
    ''' </summary>
    Public Sub LoadReportButtons()
        ' Clear existing buttons
        rpgCoreReports.ItemLinks.Clear()
        rpgFavoriteReports.ItemLinks.Clear()

        ' Query report header for reports marked as Core or Favorite
        Using cmd As New SqlClient.SqlCommand("SELECT UID, NAME, CORE, FAVORITE FROM REPORT_HEADER WHERE CORE = 1 OR FAVORITE = 1 ORDER BY NAME", cnLocal)
            Try
                Using sdr As SqlClient.SqlDataReader = cmd.ExecuteReader()
                    While sdr.Read()
                        Dim reportId As Integer = Convert.ToInt32(sdr("UID"))
                        Dim reportName As String = sdr("NAME").ToString()

                        ' Create button for this report
                        Dim btnReport As New DevExpress.XtraBars.BarButtonItem()
                        btnReport.Caption = reportName
                        ' The "RPT_" & UID tag is the only link back to the report;
                        ' ReportButton_ItemClick strips the prefix to recover the UID.
                        btnReport.Tag = "RPT_" & reportId
                        btnReport.Name = "btnReport_" & reportId.ToString()

                        ' Add button to ribbon
                        Me.ribbonMain.Items.Add(btnReport)

                        ' Add click handler
                        AddHandler btnReport.ItemClick, AddressOf ReportButton_ItemClick

                        ' Add to appropriate page groups based on flags
                        If Convert.ToBoolean(sdr("CORE")) Then
                            rpgCoreReports.ItemLinks.Add(btnReport)
                        End If
                        If Convert.ToBoolean(sdr("FAVORITE")) Then
                            rpgFavoriteReports.ItemLinks.Add(btnReport)
                        End If
                    End While
                End Using
            Catch ex As Exception
                MsgBox("Error loading report buttons: " & ex.Message)
            End Try
        End Using
    End Sub

    ''' <summary>
    ''' Opens frmPrintReports for the report whose UID is carried in the clicked button's tag.
    ''' </summary>
    Private Sub ReportButton_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs)
        Dim reportId As Integer
        Dim tagValue As String = e.Item.Tag.ToString()
        ' The tag "RPT_12" becomes "12", which is converted implicitly to the Integer 12; a tag
        ' that does not reduce to digits would make that conversion throw.
        reportId = tagValue.Replace("RPT_", "")

        ' Open the report viewer with the selected report
        Dim frm As New frmPrintReports(reportId)
        frm.MdiParent = Me
        frm.Show()
    End Sub

    Private Sub cmdRegistrationInfo_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdRegistrationInfo.ItemClick
        Dim frm As New frmRegistrationInfo()

        frm.MdiParent = Me
        frm.Show()
    End Sub

    Private Sub cmdEligibilityResults_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdEligibilityResults.ItemClick
    End Sub

    Private Sub cmdDefaultPatient_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdDefaultPatient.ItemClick
    End Sub

    Private Sub cmdMergePatients_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdMergePatients.ItemClick

    End Sub

    Private Sub cmdArchivePatients_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdArchivePatients.ItemClick
    End Sub

    Private Sub mnuWorkStatus_Click(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdWorkStatus.ItemClick
    End Sub

    Private Sub cmdSecurityTemplates_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdSecurityTemplates.ItemClick
        Dim frm As New frmUserSecurityTemplates()
        frm.MdiParent = Me
        frm.Show()
    End Sub

    Private Sub cmdRemoteAssistance_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdRemoteAssistance.ItemClick
    End Sub

    Private Sub cmdVertical_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdVertical.ItemClick
        ' Tiling and cascading act only while mdiTabManager has no MDI parent; otherwise the click
        ' does nothing.
        If mdiTabManager.MdiParent Is Nothing Then LayoutMdi(MdiLayout.TileVertical)
    End Sub

    Private Sub cmdHorizontal_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdHorizontal.ItemClick
        If mdiTabManager.MdiParent Is Nothing Then LayoutMdi(MdiLayout.TileHorizontal)
    End Sub

    Private Sub cmdCascade_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdCascade.ItemClick
        If mdiTabManager.MdiParent Is Nothing Then LayoutMdi(MdiLayout.Cascade)
    End Sub

    Private Sub cmdChangePassword_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdChangePassword.ItemClick
        ' Shows the default form instance modally, so the main form is blocked until the dialog
        ' closes.
        frmChangePassword.ShowDialog()
    End Sub

    Private Sub cmdSecurityCenter_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdSecurityCenter.ItemClick
        Dim frm As New frmSecurityCenter("", Nothing)
        frm.MdiParent = Me
        frm.Show()
    End Sub

    Private Sub frmMain2_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' Shift+F12 toggles the availability of the ADMIN tab.
        If (e.KeyCode = Keys.F12 And e.Shift = True) Then
            If ribSiteAdmin.Visible = False Then
                ribSiteAdmin.Visible = True
            Else
                ribSiteAdmin.Visible = False
            End If
        End If


    End Sub

    Private Sub cmdNewPractice_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdNewPractice.ItemClick
        frmNewPractice.ShowDialog()
    End Sub

    ''' <summary>
    ''' Closing the main window always ends the user session, whether or not a user logged in.
    ''' </summary>
    Private Sub frmMain2_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Close the User Session
        modUserSession.LogoutUser()
    End Sub

    Private Sub cmdLogInUser_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdLogInUser.ItemClick
        PerformLogin()
    End Sub

    Private Sub cmdLogOutUser_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdLogOutUser.ItemClick
        LogUserOut()
    End Sub

    ''' <summary>
    ''' Logs out in a set order. Practice controls are disabled first, then the session is closed
    ''' and the cached security entries are cleared. gloCurrentUser is then replaced with a blank
    ''' instance, so the RefreshLoginState call at the end reads the new logged-out user when it
    ''' sets the buttons and labels.
    ''' </summary>
    Private Sub LogUserOut()
        'Disable maincontrol right away
        SetPracticeState(False)

        ' Close the User Session
        modUserSession.LogoutUser()

        'Clear our dictionary
        dicUserSecurity.Clear()

        'Set our current user to a blank instance
        gloCurrentUser = New modUserSession.clsUserSession()

        'Refresh login state
        RefreshLoginState()
    End Sub

    ''' <summary>
    ''' Derives every login-related control from gloCurrentUser, so it must run after any change to
    ''' that object. Database options need an authenticated SA user, and New Practice needs an
    ''' authenticated user with CanCreatePractice.
    ''' </summary>
    Private Sub RefreshLoginState()
        cmdLogOutUser.Enabled = gloCurrentUser.IsAuthenticated
        cmdLogInUser.Enabled = Not gloCurrentUser.IsAuthenticated
        cmdDBOptions.Enabled = gloCurrentUser.IsAuthenticated AndAlso gloCurrentUser.IsSA
        cmdNewPractice.Enabled = gloCurrentUser.IsAuthenticated AndAlso gloCurrentUser.CanCreatePractice

        If gloCurrentUser.IsAuthenticated Then
            lblUserName.Text = gloCurrentUser.FullName
            lblCurrentUser.Text = gloCurrentUser.UserCode.ToUpper
            ' The label's Tag keeps the user's UID while logged in and is reset to Nothing on
            ' logout.
            lblCurrentUser.Tag = gloCurrentUser.UID
        Else
            lblUserName.Text = ""
            lblCurrentUser.Text = ""
            lblCurrentUser.Tag = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Shows the login dialog and acts on its result. Only OK, either directly or after a forced
    ''' password change, opens the practice flow. Every other result leaves practice controls
    ''' disabled and the ribbon refreshed.
    ''' </summary>
    Private Sub PerformLogin()
        Dim dlgResult As DialogResult

        Using FL As New frmLogin()
            dlgResult = FL.ShowDialog()
        End Using
        ' Retry: the account must change its password first. The login stands only once it is changed.
        If dlgResult = DialogResult.Retry Then
            RefreshLoginState()
            Using frmPW As New frmChangePassword
                ' If the password dialog is cancelled, the user is logged out and dlgResult stays
                ' Retry, so the check below takes the not-OK path.
                If frmPW.ShowDialog() = DialogResult.OK Then dlgResult = DialogResult.OK Else LogUserOut()
            End Using
        End If

        ' Both paths disable practice controls and refresh the login state. Only the success path
        ' goes on to OpenPracticeFlow, which re-enables what the chosen practice allows.
        If dlgResult <> DialogResult.OK Then
            'disable main control
            SetPracticeState(False)

            'Refresh login state
            RefreshLoginState()
            Exit Sub
        End If

        'disable main control
        SetPracticeState(False)

        'Refresh login state
        RefreshLoginState()

        'Open the practice flow
        modPracticeSession.OpenPracticeFlow()
    End Sub

    Private Sub BarButtonItem15_ItemClick_1(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs)
        frmUpgradeLytec.Show()
    End Sub

    ''' <summary>
    ''' Runs the whole startup once. The timer is switched off at once so the tick cannot fire again
    ''' while dialogs or awaits are pending. Each "try again" path turns the timer back on and
    ''' returns, so the sequence reruns from the top.
    ''' </summary>
    Private Async Sub tmrGo_Tick(eventSender As Object, eventArgs As EventArgs) Handles tmrGo.Tick
        'get info from config file
        'open database
        'open login form
        'Login
        tmrGo.Enabled = False


        Dim sqlLogin As String = "sa"
        Dim sqlPassword As String = "CHANGE_ME"

        Dim sLogin As String = ""
        Dim sPassword As String = ""
        Dim sServer As String = ""

        Dim oWinLogin As String = ""
        Dim oHIPAA As Boolean = True

        Dim f1 As String = ""

        ' With no phx.cfg, the options dialog is shown. OK reruns startup through the timer;
        ' otherwise Close is called, and the existence check below also finds no file and returns.
        If Not System.IO.File.Exists(EndingSlash(gloLocalDataFolder) & "phx.cfg") Then
            If frmDatabaseOptions.ShowDialog = Windows.Forms.DialogResult.OK Then
                tmrGo.Enabled = True
                Return
            Else
                Me.Close()
            End If
        End If
        If System.IO.File.Exists(EndingSlash(gloLocalDataFolder) & "phx.cfg") Then
            Dim objReader As System.IO.StreamReader
            Dim sTemp As String
            objReader = System.IO.File.OpenText(EndingSlash(gloLocalDataFolder) & "phx.cfg")
            sTemp = objReader.ReadToEnd()
            objReader.Close()

            ' The file content is AES-decrypted with modMain.gloAESPassword before it is parsed.
            ' It holds one connection entry per CRLF-separated line.
            Dim sTemp2 As String = modMain.AES_Decrypt(sTemp, modMain.gloAESPassword)

            Dim sTemp3() As String = Split(sTemp2, vbCrLf)
            Dim i1 As Integer

            For i1 = 0 To UBound(sTemp3)
                ' Fields within an entry are separated by ChrW(30). Only lines with exactly five
                ' fields are considered.
                Dim sTemp4() As String = Split(sTemp3(i1), CChar(ChrW(30)))
                If sTemp4.Length = 5 Then
                    ' An entry is used when its first field is "True", or when the file has a
                    ' single line. With entries "False..." and "True<30>x<30>SRV1<30>u<30>p", the
                    ' server becomes SRV1. If several lines match, the last one wins.
                    If sTemp4(0) = "True" Or UBound(sTemp3) = 0 Then
                        sServer = sTemp4(2)
                        sLogin = sTemp4(3)
                        sPassword = sTemp4(4)
                    End If
                End If
            Next
        Else
            Me.Close()
            Return
        End If

        ' If any of server, login or password is empty, the options dialog is shown. Saving there
        ' sets gloLookupResult to "TRYAGAIN", which retries; anything else ends the application.
        If sLogin = "" Or sPassword = "" Or sServer = "" Then
            frmDatabaseOptions.ShowDialog()
            If gloLookupResult = "TRYAGAIN" Then
                tmrGo.Enabled = True
                Return
            Else
                Me.Close()
                Return
            End If


        End If

        ' The credentials build the shared gloConnectionString, which starts on the Master
        ' database.
        Dim LoginConn As New SqlClient.SqlConnectionStringBuilder
        LoginConn.DataSource = sServer
        LoginConn.UserID = sLogin
        LoginConn.Password = sPassword
        LoginConn.InitialCatalog = "Master"
        LoginConn.ApplicationName = "Phoenix"

        gloConnectionString = LoginConn.ConnectionString


        Try
            ' cnLocal is the connection used by the rest of this form's SQL. Only a SqlException
            ' leads to the options dialog and retry path.
            cnLocal = New SqlClient.SqlConnection(gloConnectionString)
            cnLocal.Open()
        Catch ex As SqlException
            MsgBox(ex.Message)
            frmDatabaseOptions.ShowDialog()
            If gloLookupResult = "TRYAGAIN" Then
                tmrGo.Enabled = True
                Return
            Else
                Me.Close()
                Return
            End If
        End Try


        ' args(0) is the executable path, so scanning starts at 1. An argument such as "-B42" sets
        ' gloBackupID to 42 and hides the main window (frmBackup is shown below). CInt throws when the text
        ' after "-B" is not numeric. Startup continues after this loop.
        Dim args() As String = System.Environment.GetCommandLineArgs()
        gloBackupID = -1
        If UBound(args) > 0 Then
            Dim j As Int16 = UBound(args)

            For i = 1 To j
                If args(i).StartsWith("-B") Then
                    If args(i).Length > 2 Then
                        gloBackupID = CInt(args(i).Substring(2))
                        ' The job is in the practice database the Backup screen registered it from (the next argument).
                        If i < j Then cnLocal.ChangeDatabase(args(i + 1))
                        Me.Visible = False
                    End If

                End If
            Next
        End If

        ' The licence check decides how startup proceeds. The Select has no Case Else, so any
        ' decision not listed below lets startup continue unchanged.
        Dim objStartupCheckResult = modPhxStartup.RunStartupChecks()

        Select Case objStartupCheckResult.eDecision
            Case StartupDecision.ShowWizard
                Dim objFrmWelcome As New frmWelcome
                Dim objWizardResult As DialogResult = objFrmWelcome.ShowDialog(Me)
                If Not objWizardResult = DialogResult.OK Then
                    Me.Close()
                    'exit application
                    Return
                End If
                ' After the welcome wizard the checks are run again. Only EnvironmentError or
                ' StartupFailed stop the program here; any other result continues.
                objStartupCheckResult = modPhxStartup.RunStartupChecks


                If objStartupCheckResult.eDecision = StartupDecision.EnvironmentError OrElse objStartupCheckResult.eDecision = StartupDecision.StartupFailed Then
                    MsgBox("Registration could not be completed. Please contact support.", vbCritical, "Phoenix")
                    Me.Close()
                    Return
                End If

                'continue running the app as normal.

            Case StartupDecision.AllowAccess
                Dim serialCopy As String = objStartupCheckResult.sSerial
                ' The serial is copied into a local variable before the lambda captures it. The
                ' check-in runs in the background without being awaited, so startup does not wait
                ' for it.
                Task.Run(Async Function()
                             Await modPhxStartup.SilentCheckInIfDueAsync(serialCopy, sServer)
                         End Function)

            Case StartupDecision.ProvisionalAccess
                Dim currentSerial As String = objStartupCheckResult.sSerial
                ' The provisional check also runs in the background, without being awaited, using
                ' the current serial.
                Task.Run(Async Function()
                             Await modPhxStartup.SilentProvisionalCheckAsync(currentSerial, False)
                         End Function)


            Case StartupDecision.RestrictedAccess

                'formerly known as 'database secured'
                If objStartupCheckResult.blnTampered Then
                    'display message that security token was modified outside of sanctioned method; contact support
                    MsgBox("A registration data integrity error has been detected. Please contact support immediately.", vbCritical, "Phoenix - Registration Error")
                    Me.Close()
                    Return
                Else

                    MsgBox(
                        "Your provisional serial number has expired. You will need to contact support so they can approve the serial. We will load the registration screen for you, but you should not check for updates until after a support representative tells you to!")
                    ' The registration screen is modal. On OK the checks are rerun and startup
                    ' goes on; any other result closes the program.
                    Dim rf As New frmRegistrationInfo
                    If rf.ShowDialog() = DialogResult.OK Then
                        objStartupCheckResult = modPhxStartup.RunStartupChecks
                    Else
                        Me.Close()
                        Return
                    End If
                End If


            Case StartupDecision.StartupFailed
                ' The detail line is added only when the check result carries exception text;
                ' otherwise the message goes straight from sMessage to the support note.
                MsgBox(
                    "A critical error occurred during startup:" & vbNewLine & vbNewLine &
                    objStartupCheckResult.sMessage & vbNewLine & vbNewLine &
                    If(objStartupCheckResult.sException = "", "", "Detail: " & objStartupCheckResult.sException & vbNewLine & vbNewLine) &
                    "Please contact support.",
                    vbCritical,
                    "Phoenix - Startup Error"
                )
                Me.Close()
                Return

        End Select

        ' A scheduled run (-B) shows the Backup screen once the licence is checked, and its timer runs the job
        ' and closes the program: no update check or login (the login would move cnLocal off the practice).
        If gloBackupID > -1 Then frmBackup.Show() : Return

        ' The update check completes before the login dialog appears. Install Now ends the program
        ' (Application.Exit closes this form): the start stops there, with no login.
        Await modUpdateKickoff.RunStartupUpdateCheckAsync()
        If Me.IsDisposed Then Return

        ' A successful login has run OpenPracticeFlow once inside PerformLogin, so the start ends
        ' there. After a cancelled login the ribbon pages are hidden below, only mnuSettings is
        ' forced visible, and OpenPracticeFlow finds no authenticated user.
        PerformLogin()
        If gloCurrentUser.IsAuthenticated Then Return
        Me.ribPatients.Visible = False
        Me.ribClinical.Visible = False
        Me.ribReports.Visible = False
        Me.ribSchedule.Visible = False
        Me.ribBilling.Visible = False
        Me.ribAdmin.Visible = False
        Me.ribWindow.Visible = False
        Me.mnuSettings.Visibility = DevExpress.XtraBars.BarItemVisibility.Always
        modPracticeSession.OpenPracticeFlow()
    End Sub

End Class
