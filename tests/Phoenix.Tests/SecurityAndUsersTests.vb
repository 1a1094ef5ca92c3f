Imports System.Reflection
Imports System.Windows.Forms
Imports Phoenix

''' <summary>
''' Rights and users on a test practice (TestDatabase): the Security Center (Site Admin page), Users
''' and User Security Templates (Admin page), and Customize Look's Tabs item, each driven through
''' the form's own controls; message boxes are answered so that no run waits on one.
''' </summary>
Public Class SecurityAndUsersTests

    Private ReadOnly Property Main As frmMain2
        Get
            Return Global.Phoenix.My.MyProject.Forms.frmMain2
        End Get
    End Property

    Private Sub ShowMain()
        TestDatabase.OpenPractice()
        Main.Show()
        Main.tmrGo.Enabled = False
        Main.Bounds = New Drawing.Rectangle(0, 0, 1280, 1000)
    End Sub

    Private Sub WaitForLoad(tmrGo As Timer)
        Dim dteUntil As Date = Now.AddSeconds(30)
        Do While tmrGo.Enabled AndAlso Now < dteUntil
            Application.DoEvents()
        Loop
    End Sub

    Private Function AllNodes(tvw As TreeView) As List(Of TreeNode)
        Dim lstNodes As New List(Of TreeNode)
        Dim stkNodes As New Stack(Of TreeNode)(tvw.Nodes.Cast(Of TreeNode))
        Do While stkNodes.Count > 0
            Dim nod As TreeNode = stkNodes.Pop()
            lstNodes.Add(nod)
            For Each nodChild As TreeNode In nod.Nodes
                stkNodes.Push(nodChild)
            Next
        Loop
        Return lstNodes
    End Function

    ''' <summary>Raises an event of a control as the control itself does (e.g. a click on a part it draws).</summary>
    Private Sub RaiseEventOf(oControl As Object, tDeclaring As Type, sEvent As String, e As EventArgs)
        CType(tDeclaring.GetField(sEvent, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(oControl), [Delegate]).DynamicInvoke(oControl, e)
    End Sub

    ''' <summary>
    ''' Security Center > Master User List > Edit > Practice Settings: loading the practice leaves
    ''' Save off, ticking rights in the tree turns it on, and Save writes a token signed for the
    ''' user's quick code; applied as the login applies it, the ticked item is enabled and an
    ''' unticked one stays disabled.
    ''' </summary>
    <Fact>
    Public Sub PracticeSettingsTickedAndSavedEnableTheItems()
        ShowMain()
        Dim tmrAnswer As Timer = Nothing
        Dim lstMsgs As List(Of String) = AnswerMessageBoxes(tmrAnswer)
        Try
            Dim frm As frmSecurityCenter = TestDatabase.OpenPracticeSettings("ADMIN")
            Try
                Assert.False(frm.cmdSavePracticeSettings.Enabled)
                Dim lstNodes As List(Of TreeNode) = AllNodes(frm.tvwSecurityProfile)
                For Each nod As TreeNode In lstNodes
                    nod.Checked = False
                Next
                Dim nodUsers As TreeNode = lstNodes.First(Function(n) Equals(n.Tag, "frmUsers"))
                nodUsers.Parent.Checked = True
                nodUsers.Checked = True
                Assert.True(frm.cmdSavePracticeSettings.Enabled)
                frm.cmdSavePracticeSettings.PerformClick()
                Assert.False(frm.cmdSavePracticeSettings.Enabled)
            Finally
                frm.Close()
            End Try
            Dim sToken As String = CStr(Scalar("SELECT SECURITY_TOKEN FROM USER_SECURITY WHERE USER_QCODE=@P0", "ADMIN"))
            Dim sSignature As String = CStr(Scalar("SELECT TOKEN_SIGNATURE FROM USER_SECURITY WHERE USER_QCODE=@P0", "ADMIN"))
            Dim sPlain As String = AES_Decrypt(sToken, gloAESPassword)
            Assert.True(modSecurityToken.VerifySignature("ADMIN" & ChrW(30) & sPlain, sSignature))
            dicUserSecurity = modSecurityToken.DeserializeToken(sPlain)
            Main.ApplySecurity()
            Assert.True(Main.cmdUsers.Enabled)
            Assert.False(Main.cmdPreferences.Enabled)
        Finally
            tmrAnswer.Dispose()
            TestDatabase.GrantAllRights()
        End Try
    End Sub

    ''' <summary>
    ''' Security Center > Master User List > Add: a new user typed in and saved with OK is written
    ''' to USERS, the list shows it under the UID the database gave it, and its first password is in
    ''' its password history; its access to the test practice, ticked on Practices For User and saved
    ''' with F2, gives it a USER_SECURITY row there, and Save goes off.
    ''' </summary>
    <Fact>
    Public Sub UserAddedInMasterUserListIsSaved()
        ShowMain()
        Dim sQCode As String = "SC" & Guid.NewGuid().ToString("N").Substring(0, 6).ToUpper
        Dim tmrAnswer As Timer = Nothing
        AnswerMessageBoxes(tmrAnswer)
        Dim frm As frmSecurityCenter = MainWindow.ClickItem(Main.cmdSecurityCenter)
        Try
            AddMasterUser(frm, sQCode, "Nina", "Ward")
            Assert.False(frm.cmdOKUser.Enabled)
            Dim iUID As Integer = CInt(Scalar("SELECT UID FROM PHX_SHARED.dbo.USERS WHERE QCODE=@P0", sQCode))
            Dim tbl As DataTable = CType(frm.gridMasterUsers.DataSource, DataTable)
            Assert.Equal(iUID, CInt(tbl.Select("QCODE='" & sQCode & "'").Single()("UID")))
            Assert.Equal(1, CInt(Scalar("SELECT COUNT(*) FROM PHX_SHARED.dbo.USER_PW_HISTORY WHERE UID=@P0", iUID)))

            Dim sDb As String = TestDatabase.OpenPractice()
            frm.tabsTop.SelectedTabPage = frm.lcgTabPracticesForUser
            Application.DoEvents()
            frm.lupUser.EditValue = iUID
            Application.DoEvents()
            For i As Integer = 0 To frm.viewPractices.RowCount - 1
                If CStr(frm.viewPractices.GetRowCellValue(i, "DATABASE_NAME")) = sDb Then frm.viewPractices.SetRowCellValue(i, "HAS_ACCESS", True)
            Next
            Assert.True(frm.cmdSavePracticesForUser.Enabled)
            GetType(Control).GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(frm, {New KeyEventArgs(Keys.F2)})
            Assert.False(frm.cmdSavePracticesForUser.Enabled)
            Assert.Equal(0, CInt(Scalar("SELECT STATUS FROM USER_SECURITY WHERE USER_UID=@P0", iUID)))
        Finally
            frm.Close()
            tmrAnswer.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Users (Admin page): a new user's quick code typed into the lookup, a password and Save; the
    ''' first password-history row is under the user's UID from the database. Another new user typed
    ''' in, then the window closed and "save first?" answered Cancel: the window stays open with the
    ''' edits, and nothing is saved.
    ''' </summary>
    <Fact>
    Public Sub UsersNewUserPasswordHistoryUnderItsUID()
        ShowMain()
        TestDatabase.GrantAllRights()
        Dim sQCode As String = "US" & Guid.NewGuid().ToString("N").Substring(0, 6).ToUpper
        Dim tmrAnswer As Timer = Nothing
        AnswerMessageBoxes(tmrAnswer)
        Dim frm As frmUsers = MainWindow.ClickItem(Main.cmdUsers)
        Try
            WaitForLoad(frm.tmrGo)
            frm.cmdAdd.PerformClick()
            ' The quick code of a user not yet on file, as the lookup hands it on when the box is left.
            RaiseEventOf(frm.lupQCODE, GetType(DevExpress.XtraEditors.LookUpEditBase), "ProcessNewValue", New DevExpress.XtraEditors.Controls.ProcessNewValueEventArgs(sQCode))
            frm.txtFirstName.Text = "Ann"
            frm.txtLastName.Text = "Lee"
            frm.txtPassword.Text = "Secret123"
            frm.txtConfirmPassword.Text = "Secret123"
            frm.cmdSave.PerformClick()
            Dim iUID As Integer = CInt(Scalar("SELECT UID FROM PHX_SHARED.dbo.USERS WHERE QCODE=@P0", sQCode))
            Assert.Equal(CStr(Scalar("SELECT PASSWORD_HASH FROM PHX_SHARED.dbo.USERS WHERE UID=@P0", iUID)),
                         CStr(Scalar("SELECT PASSWORD_HASH FROM PHX_SHARED.dbo.USER_PW_HISTORY WHERE UID=@P0", iUID)))

            Dim sQCodeCancel As String = "UC" & Guid.NewGuid().ToString("N").Substring(0, 6).ToUpper
            frm.cmdAdd.PerformClick()
            RaiseEventOf(frm.lupQCODE, GetType(DevExpress.XtraEditors.LookUpEditBase), "ProcessNewValue", New DevExpress.XtraEditors.Controls.ProcessNewValueEventArgs(sQCodeCancel))
            frm.txtFirstName.Text = "Cal"
            frm.txtLastName.Text = "Moss"
            Assert.True(frm.cmdSave.Enabled)
            ' the catcher would answer Yes (its first button): held while this box is answered Cancel
            tmrAnswer.Stop()
            Using tmrCancel As New Timer With {.Interval = 100}
                AddHandler tmrCancel.Tick, Sub()
                                               For Each frmBox As Form In Application.OpenForms.Cast(Of Form).ToList()
                                                   If frmBox.GetType.Name <> "MessageBoxForm" Then Continue For
                                                   frmBox.Controls.OfType(Of Button).First(Function(b) b.Text.Replace("&", "") = "Cancel").PerformClick()
                                               Next
                                           End Sub
                tmrCancel.Start()
                frm.Close()
            End Using
            tmrAnswer.Start()
            Assert.False(frm.IsDisposed)
            Assert.Equal("Moss", frm.txtLastName.Text)
            Assert.Equal(0, CInt(Scalar("SELECT COUNT(*) FROM PHX_SHARED.dbo.USERS WHERE QCODE=@P0", sQCodeCancel)))
        Finally
            If Not frm.IsDisposed Then
                frm.cmdSave.Enabled = False
                frm.Close()
            End If
            tmrAnswer.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' User Security Templates: the header buttons Select All and Expand All tick and open the
    ''' whole tree; two templates saved, the record buttons First and Last open each again with
    ''' its own rights.
    ''' </summary>
    <Fact>
    Public Sub TemplatesHeaderButtonsAndRecordButtons()
        ShowMain()
        TestDatabase.GrantAllRights()
        Dim sCode As String = Guid.NewGuid().ToString("N").Substring(0, 6).ToUpper
        Dim tmrAnswer As Timer = Nothing
        AnswerMessageBoxes(tmrAnswer)
        Dim frm As frmUserSecurityTemplates = MainWindow.ClickItem(Main.cmdSecurityTemplates)
        Try
            WaitForLoad(frm.tmrGo)
            Dim grp As DevExpress.XtraLayout.LayoutControlGroup = frm.lcgSecurityTemplate
            Dim tHeader As Type = GetType(DevExpress.XtraLayout.LayoutGroup)
            RaiseEventOf(grp, tHeader, "CustomButtonClick", New DevExpress.XtraBars.Docking2010.BaseButtonEventArgs(grp.CustomHeaderButtons(0)))
            RaiseEventOf(grp, tHeader, "CustomButtonClick", New DevExpress.XtraBars.Docking2010.BaseButtonEventArgs(grp.CustomHeaderButtons(2)))
            Assert.All(AllNodes(frm.tvwSecurityProfile), Sub(n) Assert.True(n.Checked, n.FullPath))
            Assert.All(AllNodes(frm.tvwSecurityProfile).Where(Function(n) n.Nodes.Count > 0), Sub(n) Assert.True(n.IsExpanded, n.FullPath))
            frm.lupQCODE.Text = "A" & sCode
            frm.txtDescription.Text = "All rights"
            frm.cmdSave.PerformClick()
            Assert.False(frm.cmdSave.Enabled)

            frm.cmdAdd.PerformClick()
            frm.lupQCODE.Text = "B" & sCode
            frm.txtDescription.Text = "No rights"
            frm.cmdSave.PerformClick()
            Assert.Equal(2, CInt(Scalar("SELECT COUNT(*) FROM USER_SECURITY_TEMPLATES WHERE QCODE IN (@P0, @P1)", "A" & sCode, "B" & sCode)))

            Dim oButtonClick As MethodInfo = GetType(DevExpress.XtraEditors.ButtonEdit).GetMethod("OnEditorButtonClick", BindingFlags.NonPublic Or BindingFlags.Instance)
            Dim btnFirst = frm.lupQCODE.Properties.Buttons.Cast(Of DevExpress.XtraEditors.Controls.EditorButton).Single(Function(b) Equals(b.Tag, "First"))
            Dim btnLast = frm.lupQCODE.Properties.Buttons.Cast(Of DevExpress.XtraEditors.Controls.EditorButton).Single(Function(b) Equals(b.Tag, "Last"))
            oButtonClick.Invoke(frm.lupQCODE, {btnFirst})
            Assert.Equal("A" & sCode, frm.lupQCODE.Text)
            Assert.All(AllNodes(frm.tvwSecurityProfile), Sub(n) Assert.True(n.Checked, n.FullPath))
            oButtonClick.Invoke(frm.lupQCODE, {btnLast})
            Assert.Equal("B" & sCode, frm.lupQCODE.Text)
            Assert.All(AllNodes(frm.tvwSecurityProfile), Sub(n) Assert.False(n.Checked, n.FullPath))
        Finally
            frm.cmdSave.Enabled = False
            frm.Close()
            tmrAnswer.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Customize Look > Tabs clicked off is saved as separate windows and is still off when the
    ''' practice is opened again (the next start); clicked on again, tabs come back.
    ''' </summary>
    <Fact>
    Public Sub TabsOffIsRemembered()
        ShowMain()
        Dim tmrAnswer As Timer = Nothing
        AnswerMessageBoxes(tmrAnswer)
        Try
            If Not Main.ckTabs.Checked Then Main.ckTabs.PerformClick()
            Main.ckTabs.PerformClick()
            Assert.Equal(1, CInt(Scalar("SELECT INT_VALUE FROM USER_SETTINGS WHERE AREA='UI' AND SELECTION='WINDOWS' AND USER_CODE=@P0", "ADMIN")))
            ' Tabs put back behind the item's back, then the practice opened as at the next start.
            Main.mdiTabManager.MdiParent = Main
            Main.SetPracticeState(True)
            Assert.False(Main.ckTabs.Checked)
            Assert.Null(Main.mdiTabManager.MdiParent)
            Main.ckTabs.PerformClick()
            Assert.Equal(0, CInt(Scalar("SELECT INT_VALUE FROM USER_SETTINGS WHERE AREA='UI' AND SELECTION='WINDOWS' AND USER_CODE=@P0", "ADMIN")))
        Finally
            tmrAnswer.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' User Security Templates opened from the Admin page, rights granted, on a new template (one
    ''' that opens on a saved template gets Add).
    ''' </summary>
    Private Function OpenTemplatesOnNew() As frmUserSecurityTemplates
        ShowMain()
        TestDatabase.GrantAllRights()
        Dim frm As frmUserSecurityTemplates = MainWindow.ClickItem(Main.cmdSecurityTemplates)
        WaitForLoad(frm.tmrGo)
        If frm.lupQCODE.Text <> "" Then frm.cmdAdd.PerformClick()
        Return frm
    End Function

    ''' <summary>The node of the security tree with that caption.</summary>
    Private Function TreeNodeNamed(tvw As TreeView, sText As String) As TreeNode
        Return AllNodes(tvw).First(Function(n) n.Text = sText)
    End Function

    ''' <summary>Security Center, Master User List: Add, a user sQCode with password Secret123, OK.</summary>
    Private Sub AddMasterUser(frm As frmSecurityCenter, sQCode As String, sFirst As String, sLast As String)
        frm.tabsTop.SelectedTabPage = frm.lcgMasterUserList
        Application.DoEvents()
        frm.cmdAdd.PerformClick()
        Application.DoEvents()
        frm.txtQCode.Text = sQCode
        frm.txtFirstName.Text = sFirst
        frm.txtLastName.Text = sLast
        frm.txtPassword.Text = "Secret123"
        frm.txtConfirmPassword.Text = "Secret123"
        frm.cmdOKUser.PerformClick()
    End Sub

    ''' <summary>Users (Admin page): a new user sUser, password Secret123, given the template sTemplate, saved.</summary>
    Private Sub MakeTemplateUser(sUser As String, sTemplate As String)
        Dim frmU As frmUsers = MainWindow.ClickItem(Main.cmdUsers)
        WaitForLoad(frmU.tmrGo)
        frmU.cmdAdd.PerformClick()
        RaiseEventOf(frmU.lupQCODE, GetType(DevExpress.XtraEditors.LookUpEditBase), "ProcessNewValue", New DevExpress.XtraEditors.Controls.ProcessNewValueEventArgs(sUser))
        frmU.txtFirstName.Text = "Tia"
        frmU.txtLastName.Text = "Desk"
        frmU.txtPassword.Text = "Secret123"
        frmU.txtConfirmPassword.Text = "Secret123"
        frmU.lupSecurityTemplate.EditValue = CInt(Scalar("SELECT UID FROM USER_SECURITY_TEMPLATES WHERE QCODE=@P0", sTemplate))
        frmU.cmdSave.PerformClick()
        frmU.Close()
    End Sub

    ''' <summary>
    ''' User Security Templates: a template (Change Password) given to a new user on Users, then
    ''' edited (Custom Fields ticked) and saved with Yes to updating its users: the user's rights in
    ''' the practice, read as the login reads them (USER_SECURITY's token, signed for the user's
    ''' quick code), include Custom Fields.
    ''' </summary>
    <Fact>
    Public Sub TemplateEditedGivesItsUsersTheNewRights()
        ' a code that sorts first, so that the screen opens on this template
        Dim sCode As String = "0" & Guid.NewGuid().ToString("N").Substring(0, 6).ToUpper
        Dim sUser As String = "T" & sCode
        Dim frm As frmUserSecurityTemplates = OpenTemplatesOnNew()
        Dim tmrAnswer As Timer = Nothing
        Dim lstMsgs As List(Of String) = AnswerMessageBoxes(tmrAnswer)
        Try
            TreeNodeNamed(frm.tvwSecurityProfile, "Change Password").Checked = True
            frm.lupQCODE.Text = sCode
            frm.txtDescription.Text = "Front desk"
            frm.cmdSave.PerformClick()
            frm.Close()

            MakeTemplateUser(sUser, sCode)

            frm = MainWindow.ClickItem(Main.cmdSecurityTemplates)
            WaitForLoad(frm.tmrGo)
            Assert.Equal(sCode, frm.lupQCODE.Text)
            Dim nodFields As TreeNode = TreeNodeNamed(frm.tvwSecurityProfile, "Custom Fields")
            nodFields.Checked = True
            frm.txtDescription.Text = "Front desk, fields"
            frm.cmdSave.PerformClick()
            Assert.False(frm.cmdSave.Enabled)
            frm.Close()
            Assert.Contains(lstMsgs, Function(t) t.StartsWith("The following user was successfully updated"))
            Assert.Equal("Front desk, fields", Scalar("SELECT DESCRIPTION FROM USER_SECURITY_TEMPLATES WHERE QCODE=@P0", sCode))
            Dim sPlain As String = AES_Decrypt(CStr(Scalar("SELECT SECURITY_TOKEN FROM USER_SECURITY WHERE USER_QCODE=@P0", sUser)), gloAESPassword)
            Assert.True(modSecurityToken.VerifySignature(sUser & ChrW(30) & sPlain, CStr(Scalar("SELECT TOKEN_SIGNATURE FROM USER_SECURITY WHERE USER_QCODE=@P0", sUser))))
            Assert.NotEqual(0, modSecurityToken.DeserializeToken(sPlain)(CStr(nodFields.Tag)))
        Finally
            tmrAnswer.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' User Security Templates: Select All on a new template not yet named, then Add answered Yes
    ''' to "save first?", writes no template without a quick code (the save asks for one); named,
    ''' saved, and saved again after an edit on the same screen, it is one template.
    ''' </summary>
    <Fact>
    Public Sub TemplateWithoutQuickCodeIsNotSaved()
        Dim sCode As String = "C" & Guid.NewGuid().ToString("N").Substring(0, 6).ToUpper
        Dim frm As frmUserSecurityTemplates = OpenTemplatesOnNew()
        Dim tmrAnswer As Timer = Nothing
        Dim lstMsgs As List(Of String) = AnswerMessageBoxes(tmrAnswer)
        Try
            RaiseEventOf(frm.lcgSecurityTemplate, GetType(DevExpress.XtraLayout.LayoutGroup), "CustomButtonClick", New DevExpress.XtraBars.Docking2010.BaseButtonEventArgs(frm.lcgSecurityTemplate.CustomHeaderButtons(0)))
            frm.cmdAdd.PerformClick()
            Assert.Equal(0, CInt(Scalar("SELECT COUNT(*) FROM USER_SECURITY_TEMPLATES WHERE ISNULL(QCODE, '') = ''")))
            Assert.Contains("Please enter a Quick Code", lstMsgs)
            frm.lupQCODE.Text = sCode
            frm.cmdSave.PerformClick()
            frm.txtDescription.Text = "Every right"
            frm.cmdSave.PerformClick()
            Assert.False(frm.cmdSave.Enabled)
            Assert.Equal("Every right", Scalar("SELECT DESCRIPTION FROM USER_SECURITY_TEMPLATES WHERE QCODE=@P0", sCode))
        Finally
            frm.cmdSave.Enabled = False
            frm.Close()
            tmrAnswer.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' User Security Templates kept open on a saved template (Change Password) while a user is made
    ''' with it on Users, then Custom Fields ticked and saved with Yes to updating its users: the
    ''' user logs in and the practice opens with the template's rights, Custom Fields among them.
    ''' </summary>
    <Fact>
    Public Sub TemplateUserMadeWhileOpenLogsInWithItsRights()
        Dim sCode As String = "N" & Guid.NewGuid().ToString("N").Substring(0, 6).ToUpper
        Dim sUser As String = "U" & sCode
        Dim oUserKeep As modUserSession.clsUserSession = gloCurrentUser
        Dim frm As frmUserSecurityTemplates = OpenTemplatesOnNew()
        Dim tmrAnswer As Timer = Nothing
        Dim lstMsgs As List(Of String) = AnswerMessageBoxes(tmrAnswer)
        Try
            TreeNodeNamed(frm.tvwSecurityProfile, "Change Password").Checked = True
            frm.lupQCODE.Text = sCode
            frm.txtDescription.Text = "Front desk"
            frm.cmdSave.PerformClick()
            MakeTemplateUser(sUser, sCode)
            Dim nodFields As TreeNode = TreeNodeNamed(frm.tvwSecurityProfile, "Custom Fields")
            nodFields.Checked = True
            frm.txtDescription.Text = "Front desk, fields"
            frm.cmdSave.PerformClick()
            frm.Close()
            Assert.Contains(lstMsgs, Function(t) t.StartsWith("The following user was successfully updated"))
            ' the administrator logs out first: the provisional licence has one seat
            modUserSession.LogoutUser()
            ' a new user of Users must change its password at the first login: the login screen answers Retry
            Assert.Equal(DialogResult.Retry, TryLogin(sUser, "Secret123"))
            ' as the main window's Log In goes on once the password is changed
            modPracticeSession.OpenPracticeFlow()
            Assert.NotEqual(0, dicUserSecurity(CStr(nodFields.Tag)))
        Finally
            modUserSession.LogoutUser()
            gloCurrentUser = oUserKeep
            cnLocal.ChangeDatabase(TestDatabase.OpenPractice())
            tmrAnswer.Dispose()
            TestDatabase.GrantAllRights()
        End Try
    End Sub

    ''' <summary>
    ''' A user added in the Security Center and locked by wrong passwords at the login screen (the
    ''' policy's 10, then one more try), set Active there and saved, logs in with the right one.
    ''' </summary>
    <Fact>
    Public Sub LockedUserSetActiveLogsIn()
        ShowMain()
        Dim sQCode As String = "LK" & Guid.NewGuid().ToString("N").Substring(0, 6).ToUpper
        Dim oUserKeep As modUserSession.clsUserSession = gloCurrentUser
        Dim tmrAnswer As Timer = Nothing
        Dim lstMsgs As List(Of String) = AnswerMessageBoxes(tmrAnswer)
        Try
            Dim frm As frmSecurityCenter = MainWindow.ClickItem(Main.cmdSecurityCenter)
            AddMasterUser(frm, sQCode, "Lou", "Kent")
            frm.Close()
            ' the administrator logs out first: the provisional licence has one seat
            modUserSession.LogoutUser()
            For i As Integer = 0 To 10
                TryLogin(sQCode, "wrong")
            Next
            Assert.StartsWith("This account is locked", lstMsgs.Last())
            cnLocal.ChangeDatabase(TestDatabase.OpenPractice())
            frm = TestDatabase.OpenPracticeSettings(sQCode)
            frm.optAccountStatus.SelectedIndex = 0
            frm.cmdOKUser.PerformClick()
            frm.Close()
            Assert.Equal(DialogResult.OK, TryLogin(sQCode, "Secret123"))
        Finally
            modUserSession.LogoutUser()
            gloCurrentUser = oUserKeep
            cnLocal.ChangeDatabase(TestDatabase.OpenPractice())
            tmrAnswer.Dispose()
        End Try
    End Sub

End Class
