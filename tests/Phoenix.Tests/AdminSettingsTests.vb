Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports Phoenix

''' <summary>
''' The rest of the Admin page on a test practice (TestDatabase): Preferences, User Preferences,
''' Change Password, Custom Fields, the NPI import, Quotes and EDI Connections, each opened by its
''' ribbon item and driven through the form's own controls.
''' </summary>
Public Class AdminSettingsTests

    Private ReadOnly Property Main As frmMain2
        Get
            Return Global.Phoenix.My.MyProject.Forms.frmMain2
        End Get
    End Property

    ''' <summary>Shows the main window (its start timer off) so the MDI children it opens are shown.</summary>
    Private Sub ShowMain()
        TestDatabase.OpenPractice()
        Main.Show()
        Main.tmrGo.Enabled = False
        Main.Bounds = New Drawing.Rectangle(0, 0, 1280, 1000)
    End Sub

    ''' <summary>Clicks the item of a job that opens a modal form and runs body on that form while it is up.</summary>
    Private Sub WhileModal(Of T As Form)(oItem As DevExpress.XtraBars.BarItem, body As Action(Of T))
        Dim exFailed As Exception = Nothing
        Dim tmr As New Timer With {.Interval = 100}
        AddHandler tmr.Tick, Sub()
                                 Dim frm As T = Application.OpenForms.OfType(Of T)().FirstOrDefault(Function(f) f.Visible)
                                 If frm Is Nothing Then Return
                                 tmr.Dispose()
                                 Try
                                     body(frm)
                                 Catch ex As Exception
                                     exFailed = ex
                                 End Try
                                 If frm.Visible Then frm.Close()
                             End Sub
        tmr.Start()
        MainWindow.ClickItem(oItem)
        If exFailed IsNot Nothing Then Throw New Exception(exFailed.ToString, exFailed)
    End Sub

    ''' <summary>
    ''' Preferences: clicking a page in the accordion opens that group and folds the others, and a
    ''' statement message typed there is saved to PREFERENCES (the saved chart formula lets Save
    ''' pass its Auto Chart check) and shown on reopening. A save that fails keeps the saved row.
    ''' </summary>
    <Fact>
    Public Sub PreferencesAccordionAndSave()
        ShowMain()
        TestDatabase.GrantAllRights()
        Dim tmrAnswer As Timer = Nothing
        Dim lstMsgs As List(Of String) = AnswerMessageBoxes(tmrAnswer)
        Try
            Dim frm As frmPreferences = MainWindow.ClickItem(Main.cmdPreferences)
            Pump(300)
            Dim tvw As TreeView = frm.accSections.Controls.OfType(Of TreeView).First()
            Dim nod As TreeNode = tvw.Nodes.Cast(Of TreeNode).First(Function(n) n.Text = "Statement Messages")
            frm.Activate()
            Dim pt As Drawing.Point = tvw.PointToScreen(New Drawing.Point(nod.Bounds.Left + 5, nod.Bounds.Top + nod.Bounds.Height \ 2))
            Using p As Process = Process.Start("xdotool", "mousemove " & pt.X & " " & pt.Y & " click 1")
                p.WaitForExit()
            End Using
            Pump(500)
            Assert.True(frm.lcgStatementMessages.Expanded)
            Assert.False(frm.lcgPatientChart.Expanded)

            frm.txtStatementTopMessage1.Text = "Thank you for your payment"
            Assert.True(frm.cmdSave.Enabled)
            frm.cmdSave.PerformClick()
            Assert.False(frm.cmdSave.Enabled)
            frm.Close()
            Assert.Empty(lstMsgs)
            Assert.Equal("Thank you for your payment", Scalar("SELECT STATEMENT_TOP_MESSAGE_1 FROM PREFERENCES"))

            frm = MainWindow.ClickItem(Main.cmdPreferences)
            Assert.Equal("Thank you for your payment", frm.txtStatementTopMessage1.Text)
            Assert.Equal("SMITH0001", frm.txtACBExampleChart.Text)

            ' A highest chart number typed with a letter fails the save: the saved preferences
            ' stay as they were and Save stays lit.
            frm.txtHighestChart.Text = "10O0"
            frm.txtStatementTopMessage1.Text = "Please pay by the 1st"
            frm.cmdSave.PerformClick()
            Assert.Single(lstMsgs)
            lstMsgs.Clear()
            Assert.True(frm.cmdSave.Enabled)
            Assert.Equal("Thank you for your payment", Scalar("SELECT STATEMENT_TOP_MESSAGE_1 FROM PREFERENCES"))

            frm.Close()
            Assert.Empty(lstMsgs)
        Finally
            tmrAnswer.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' User Preferences: the current user's saved setting (the menu style chosen on the main
    ''' window, which saves the UI settings) is listed, and Reset removes it.
    ''' </summary>
    <Fact>
    Public Sub UserPreferencesResetRemovesSetting()
        ShowMain()
        Main.mnuUIDefault.Checked = Not Main.mnuUIDefault.Checked
        Dim frm As frmUserPreferences = MainWindow.ClickItem(Main.cmdUserPreferences)
        Try
            Dim row As DataGridViewRow = frm.flxSettings.Rows.Cast(Of DataGridViewRow).Single(Function(r) CStr(r.Cells("AREA").Value) = "UI" AndAlso CStr(r.Cells("SELECTION").Value) = "MENU")
            frm.flxSettings.CurrentCell = row.Cells(0)
            frm.cmdReset.PerformClick()
            Assert.DoesNotContain(frm.flxSettings.Rows.Cast(Of DataGridViewRow), Function(r) CStr(r.Cells("AREA").Value) = "UI" AndAlso CStr(r.Cells("SELECTION").Value) = "MENU")
        Finally
            frm.Close()
        End Try
        Assert.Equal(0, CInt(Scalar("SELECT COUNT(*) FROM USER_SETTINGS WHERE USER_CODE=@P0 AND AREA='UI' AND SELECTION='MENU'", "ADMIN")))
    End Sub

    ''' <summary>
    ''' Change Password: a wrong current password is refused and the dialog stays; the right one
    ''' stores the new password in the code's hash format, and the history gets one row for it.
    ''' The administrator's password is put back afterwards.
    ''' </summary>
    <Fact>
    Public Sub ChangePasswordStoresNewHashOnce()
        ShowMain()
        Dim iUID As Integer = CInt(Scalar("SELECT UID FROM PHX_SHARED.dbo.USERS WHERE QCODE=@P0", "ADMIN"))
        Dim sOldHash As String = CStr(Scalar("SELECT PASSWORD_HASH FROM PHX_SHARED.dbo.USERS WHERE UID=@P0", iUID))
        Dim oOldTag As Object = Main.lblCurrentUser.Tag
        Main.lblCurrentUser.Tag = iUID
        Const sNew As String = "N3w-Passw0rd!x"
        Dim tmrAnswer As Timer = Nothing
        Dim lstMsgs As List(Of String) = AnswerMessageBoxes(tmrAnswer)
        Try
            WhileModal(Of frmChangePassword)(Main.cmdChangePassword,
                Sub(frm)
                    frm.txtCurrentPW.Text = "wrong"
                    frm.txtNewPW.Text = sNew
                    frm.txtConfirmPW.Text = sNew
                    frm.cmdOK.PerformClick()
                    Assert.True(frm.Visible)
                    Assert.Equal({"Your existing password does not match what you put in the current password field."}, lstMsgs)
                    frm.txtCurrentPW.Text = "phoenix"
                    frm.cmdOK.PerformClick()
                    Assert.Equal(DialogResult.OK, frm.DialogResult)
                End Sub)
            Assert.Single(lstMsgs)
            Dim sHash As String = CStr(Scalar("SELECT PASSWORD_HASH FROM PHX_SHARED.dbo.USERS WHERE UID=@P0", iUID))
            Assert.True(modSecurityToken.VerifyPassword(sNew, sHash))
            Assert.Equal(1, CInt(Scalar("SELECT COUNT(*) FROM PHX_SHARED.dbo.USER_PW_HISTORY WHERE UID=@P0 AND PASSWORD_HASH=@P1", iUID, sHash)))
        Finally
            tmrAnswer.Dispose()
            Scalar("UPDATE PHX_SHARED.dbo.USERS SET PASSWORD_HASH=@P1 WHERE UID=@P0", iUID, sOldHash)
            Main.lblCurrentUser.Tag = oOldTag
        End Try
    End Sub

    ''' <summary>
    ''' Custom Fields: a field of the Patient form added there (its Add header button, details, OK)
    ''' is listed on reopening, and closing right after opening asks nothing (the form has no
    ''' unsaved-changes prompt).
    ''' </summary>
    <Fact>
    Public Sub CustomFieldsListAndCloseQuietly()
        ShowMain()
        Dim tmrAnswer As Timer = Nothing
        Dim lstMsgs As List(Of String) = AnswerMessageBoxes(tmrAnswer)
        Try
            Dim frm As frmCustomFields = MainWindow.ClickItem(Main.cmdCustomFields)
            Dim oHandler As [Delegate] = CType(GetType(DevExpress.XtraLayout.LayoutGroup).GetField("CustomButtonClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(frm.lcgFlxFields), [Delegate])
            oHandler.DynamicInvoke(frm.lcgFlxFields, New DevExpress.XtraBars.Docking2010.BaseButtonEventArgs(frm.lcgFlxFields.CustomHeaderButtons(0)))
            frm.txtCaption.Text = "Referral Source"
            frm.txtFieldName.Text = "ReferralSource"
            frm.txtFieldLength.Text = "50"
            Pump(200)
            frm.cmdDetailsOK.PerformClick()
            frm.Close()
            Pump(300)
            Assert.Empty(lstMsgs)

            frm = MainWindow.ClickItem(Main.cmdCustomFields)
            Dim row As DataGridViewRow = frm.flxFields.Rows.Cast(Of DataGridViewRow).Single(Function(r) CStr(r.Cells(frm.colCaption.Index).Value) = "Referral Source")
            Assert.Equal("Textbox", row.Cells(frm.colControlType.Index).Value)
            frm.Close()
            Pump(300)
            Assert.Empty(lstMsgs)
        Finally
            tmrAnswer.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' NPI Database: a small registry file is loaded into NPI_DATA, its last row included; a row
    ''' whose ZIP is too short is skipped, and an empty path is refused. NPI_DATA is the database the
    ''' loader writes to, made with the others (src/Phoenix/db/NPI_DATA.sql, run by the stand-in's start).
    ''' </summary>
    <Fact>
    Public Sub NpiImportLoadsSmallFile()
        ShowMain()
        Dim sRun As String = CStr(New Random().Next(100000, 999999))
        Dim arrNPIs() As String = {"1" & sRun & "001", "1" & sRun & "002", "1" & sRun & "003"}
        Dim lstLines As New List(Of String) From {String.Join(",", Enumerable.Range(0, 48).Select(Function(i) """Column " & i & """"))}
        For Each sNPI As String In arrNPIs
            Dim arrFields(47) As String
            arrFields(0) = sNPI : arrFields(1) = "1" : arrFields(5) = "SMITH" : arrFields(6) = "JOHN"
            arrFields(20) = "1 MAIN ST" : arrFields(22) = "SPRINGFIELD" : arrFields(23) = "IL"
            arrFields(24) = If(sNPI.EndsWith("002"), "627", "627011234") : arrFields(47) = "225100000X"
            lstLines.Add(String.Join(",", arrFields.Select(Function(s) """" & s & """")))
        Next
        Dim sFile As String = IO.Path.Combine(IO.Path.GetTempPath(), "npi-" & sRun & ".csv")
        IO.File.WriteAllLines(sFile, lstLines)
        Dim tmrAnswer As Timer = Nothing
        Dim lstMsgs As List(Of String) = AnswerMessageBoxes(tmrAnswer)
        Try
            Dim frm As frmNPILoader = MainWindow.ClickItem(Main.cmdImportNPIDB)
            frm.cmdImport.PerformClick()
            Assert.Equal({"Please specify a file to import"}, lstMsgs)
            frm.txtCSVFile.Text = sFile
            frm.cmdImport.PerformClick()
            frm.Close()
            Assert.Single(lstMsgs)
            Assert.Equal("SMITH", Scalar("SELECT Provider_Last FROM NPI_DATA.dbo.NPI_DATA WHERE NPI=@P0", arrNPIs(0)))
            Assert.Null(Scalar("SELECT NPI FROM NPI_DATA.dbo.NPI_DATA WHERE NPI=@P0", arrNPIs(1)))
            Assert.Equal("225100000X", Scalar("SELECT Provider_Taxonomy FROM NPI_DATA.dbo.NPI_DATA WHERE NPI=@P0", arrNPIs(2)))
        Finally
            tmrAnswer.Dispose()
            IO.File.Delete(sFile)
            Scalar("DELETE FROM NPI_DATA.dbo.NPI_DATA WHERE NPI LIKE @P0", "1" & sRun & "%")
        End Try
    End Sub

    ''' <summary>
    ''' NPI Database: an insert that fails (here the connection is not open) is reported by a message,
    ''' not dropped without notice while the import carries on.
    ''' </summary>
    <Fact>
    Public Sub NpiImportReportsFailedInsert()
        ShowMain()
        Dim sRun As String = CStr(New Random().Next(100000, 999999))
        Dim lstLines As New List(Of String) From {String.Join(",", Enumerable.Range(0, 48).Select(Function(i) """Column " & i & """"))}
        Dim arrFields(47) As String
        arrFields(0) = "1" & sRun & "001" : arrFields(1) = "1" : arrFields(5) = "SMITH" : arrFields(6) = "JOHN"
        arrFields(20) = "1 MAIN ST" : arrFields(22) = "SPRINGFIELD" : arrFields(23) = "IL"
        arrFields(24) = "627011234" : arrFields(47) = "225100000X"
        lstLines.Add(String.Join(",", arrFields.Select(Function(s) """" & s & """")))
        Dim sFile As String = IO.Path.Combine(IO.Path.GetTempPath(), "npi-" & sRun & ".csv")
        IO.File.WriteAllLines(sFile, lstLines)
        Dim tmrAnswer As Timer = Nothing
        Dim lstMsgs As List(Of String) = AnswerMessageBoxes(tmrAnswer)
        Dim cnKeep As SqlConnection = cnLocal
        Try
            Dim frm As frmNPILoader = MainWindow.ClickItem(Main.cmdImportNPIDB)
            frm.txtCSVFile.Text = sFile
            cnLocal = New SqlConnection(gloConnectionString)
            frm.cmdImport.PerformClick()
            cnLocal = cnKeep
            frm.Close()
            Assert.Single(lstMsgs)
        Finally
            cnLocal = cnKeep
            tmrAnswer.Dispose()
            IO.File.Delete(sFile)
        End Try
    End Sub

    ''' <summary>
    ''' Quotes: a quote added on screen is stored in PHX_SHARED.QUOTES, the table the login reads
    ''' its quote of the day from, with the user who added it.
    ''' </summary>
    <Fact>
    Public Sub QuoteAddedGoesToSharedQuotes()
        ShowMain()
        Dim sQuote As String = "Quote " & Guid.NewGuid().ToString("N")
        Dim tmrAnswer As Timer = Nothing
        Dim lstMsgs As List(Of String) = AnswerMessageBoxes(tmrAnswer)
        Try
            Dim frm As frmQuotes = MainWindow.ClickItem(Main.cmdQuotes)
            frm.cmdAdd.PerformClick()
            frm.txtQuote.Text = sQuote
            frm.txtAuthor.Text = "Anon"
            Assert.True(frm.cmdSave.Enabled)
            frm.cmdSave.PerformClick()
            Assert.Equal(sQuote, frm.txtQuote.Text)
            frm.Close()
            Assert.Empty(lstMsgs)
            Assert.Equal("ADMIN", Scalar("SELECT Added_By FROM PHX_SHARED.dbo.QUOTES WHERE Quote=@P0", sQuote))
        Finally
            tmrAnswer.Dispose()
            Scalar("DELETE FROM PHX_SHARED.dbo.QUOTES WHERE Quote=@P0", sQuote)
        End Try
    End Sub

End Class
