Imports System.Data.SqlClient
Imports Phoenix

''' <summary>
''' The Patients page's code lists (Work Status, Warning Codes, Patient Categories), Check
''' Eligibility, the hidden Clinical page's Quick Pick and Surgical Procedures, and the items placed
''' on no page, each started from its main-window item on the test practice (TestDatabase).
''' </summary>
Public Class PatientCodesAndClinicalTests
    Implements IDisposable

    ' The rights a test sets are put back after it (every right saved again in the Security
    ' Center), so other tests see the ones they started with.
    Private ReadOnly dicRightsBefore As Dictionary(Of String, Integer) = dicUserSecurity
    Private blnRightsSet As Boolean = False

    Public Sub Dispose() Implements IDisposable.Dispose
        If blnRightsSet Then TestDatabase.GrantAllRights()
        dicUserSecurity = dicRightsBefore
    End Sub

    ''' <summary>Runs act, answering each message box it raises with sButton; returns their titles.</summary>
    Private Function AnswerMessageBoxes(sButton As String, act As Action) As List(Of String)
        Dim lstTitles As New List(Of String)
        Using tmr As New Timer With {.Interval = 100}
            AddHandler tmr.Tick, Sub()
                                     For Each frm As Form In Application.OpenForms
                                         Dim btn As Button = frm.Controls.OfType(Of Button)().FirstOrDefault(Function(b) b.Text.Replace("&", "") = sButton)
                                         If btn IsNot Nothing Then
                                             lstTitles.Add(frm.Text)
                                             btn.PerformClick()
                                             Return
                                         End If
                                     Next
                                 End Sub
            tmr.Start()
            act()
        End Using
        Return lstTitles
    End Function

    ''' <summary>Clicks the item with the main window shown (its start timer held), so MDI children load.</summary>
    Private Function Click(oItem As DevExpress.XtraBars.BarItem) As Form
        TestDatabase.OpenPractice()
        Dim frmMain As frmMain2 = Global.Phoenix.My.MyProject.Forms.frmMain2
        If Not frmMain.Visible Then
            frmMain.Show()
            frmMain.tmrGo.Enabled = False
        End If
        Return MainWindow.ClickItem(oItem)
    End Function

    Private Function Scalar(sSQL As String) As Object
        Using cmd As New SqlCommand(sSQL, cnLocal)
            Return cmd.ExecuteScalar()
        End Using
    End Function

    ''' <summary>
    ''' Rights as an administrator sets them on screen: Security Center > Master User List > Edit >
    ''' Practice Settings, only the named forms' nodes of the security tree checked with the named
    ''' leaves, Save; the saved token is then read back as at login.
    ''' </summary>
    Private Sub SetRights(ParamArray sFormAndLeaves() As String)
        blnRightsSet = True
        Dim tmr As Timer = Nothing
        TestDatabase.AnswerMessageBoxes(tmr)
        Dim fsc As frmSecurityCenter = TestDatabase.OpenPracticeSettings("ADMIN")
        Try
            Dim lstAll As New List(Of TreeNode)
            Dim stk As New Stack(Of TreeNode)(fsc.tvwSecurityProfile.Nodes.Cast(Of TreeNode))
            Do While stk.Count > 0
                Dim nod As TreeNode = stk.Pop()
                lstAll.Add(nod)
                nod.Checked = False
                For Each nodChild As TreeNode In nod.Nodes
                    stk.Push(nodChild)
                Next
            Loop
            For Each sEntry As String In sFormAndLeaves
                Dim sParts() As String = sEntry.Split(":"c)
                Dim nodForm As TreeNode = lstAll.First(Function(n) Object.Equals(n.Tag, sParts(0)))
                If nodForm.Parent IsNot Nothing Then nodForm.Parent.Checked = True
                nodForm.Checked = True
                For Each nodLeaf As TreeNode In nodForm.Nodes
                    nodLeaf.Checked = sParts.Skip(1).Contains(nodLeaf.Text)
                Next
            Next
            fsc.cmdSavePracticeSettings.PerformClick()
            Assert.False(fsc.cmdSavePracticeSettings.Enabled, "Practice Settings not saved")
        Finally
            fsc.Close()
            tmr.Dispose()
        End Try
        Dim sToken As String = CStr(TestDatabase.Scalar("SELECT SECURITY_TOKEN FROM USER_SECURITY WHERE USER_QCODE=@P0", "ADMIN"))
        Dim sSignature As String = CStr(TestDatabase.Scalar("SELECT TOKEN_SIGNATURE FROM USER_SECURITY WHERE USER_QCODE=@P0", "ADMIN"))
        Dim sPlain As String = AES_Decrypt(sToken, gloAESPassword)
        Assert.True(modSecurityToken.VerifySignature("ADMIN" & ChrW(30) & sPlain, sSignature))
        dicUserSecurity = modSecurityToken.DeserializeToken(sPlain)
    End Sub

    ''' <summary>
    ''' Work Status: a new code saved through Save reaches WORK_STATUS with its UID and takes a
    ''' later edit; a second code sorts first; a duplicate quick code is refused with a message and
    ''' leaves Save on.
    ''' </summary>
    <Fact>
    Public Sub WorkStatusSavesCodesAndRefusesDuplicate()
        SetRights("frmWorkStatus:Add:Edit:Delete")
        ' Only this test's codes, whichever tests ran before on the shared practice.
        Scalar("DELETE FROM WORK_STATUS")
        Dim frm As frmWorkStatus = Click(Global.Phoenix.My.MyProject.Forms.frmMain2.cmdWorkStatus)
        Try
            frm.txtQCode.Text = "WSOFF"
            frm.txtDescription.Text = "Off work"
            frm.cmdSave.PerformClick()
            Assert.False(frm.cmdSave.Enabled)
            Assert.Equal(CStr(Scalar("SELECT UID FROM WORK_STATUS WHERE QCODE='WSOFF' AND DESCRIPTION='Off work'")), frm.lblID.Text)
            frm.txtDescription.Text = "Off work, light duty"
            frm.cmdSave.PerformClick()
            Assert.Equal("Off work, light duty", Scalar("SELECT DESCRIPTION FROM WORK_STATUS WHERE QCODE='WSOFF'"))

            frm.cmdNew.PerformClick()
            frm.txtQCode.Text = "WSFULL"
            frm.txtDescription.Text = "Full duty"
            frm.cmdSave.PerformClick()
            Assert.Equal("WSFULL", frm.txtQCode.Text)
            frm.cmdFirst.PerformClick()
            Assert.Equal("Full duty", frm.txtDescription.Text)
            frm.cmdNext.PerformClick()
            Assert.Equal("Off work, light duty", frm.txtDescription.Text)

            frm.cmdNew.PerformClick()
            frm.txtQCode.Text = "WSOFF"
            frm.txtDescription.Text = "Again"
            Assert.Equal({"Quick-Code must be Unique"}, AnswerMessageBoxes("OK", AddressOf frm.cmdSave.PerformClick))
            Assert.True(frm.cmdSave.Enabled)
            Assert.Equal(1, CInt(Scalar("SELECT COUNT(*) FROM WORK_STATUS WHERE QCODE='WSOFF'")))
        Finally
            frm.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Work Status opened to add one code, as Lookup's Add opens it: a duplicate quick code is
    ''' refused with its message, and the form stays open on the entry and hands back no code.
    ''' </summary>
    <Fact>
    Public Sub WorkStatusAddNewStaysOpenOnRefusedCode()
        SetRights("frmWorkStatus:Add:Edit:Delete")
        SetupThroughScreens.AddWorkStatus("WSKEEP", "Kept code")
        gloFormLoadModifier = "AddNew"
        gloLookupResult = ""
        Dim frm As New frmWorkStatus
        Try
            frm.Show()
            frm.txtQCode.Text = "WSKEEP"
            frm.txtDescription.Text = "Typed again"
            Assert.Equal({"Quick-Code must be Unique"}, AnswerMessageBoxes("OK", AddressOf frm.cmdSave.PerformClick))
            Assert.True(frm.Visible)
            Assert.Equal("Typed again", frm.txtDescription.Text)
            Assert.Equal("", gloLookupResult)
        Finally
            gloFormLoadModifier = ""
            frm.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Save, New and Delete follow the user's rights from the security tree: Work Status with Edit
    ''' only lets an edit be saved but offers no New or Delete; Warning Codes with View only keeps
    ''' all three off, even after an edit.
    ''' </summary>
    <Fact>
    Public Sub SaveNewDeleteFollowRights()
        SetRights("frmWorkStatus:Edit", "frmWarnings")
        Dim frmW As frmWorkStatus = Click(Global.Phoenix.My.MyProject.Forms.frmMain2.cmdWorkStatus)
        Try
            Assert.False(frmW.cmdNew.Enabled)
            Assert.False(frmW.cmdDelete.Enabled)
            frmW.txtDescription.Text = "Edited"
            Assert.True(frmW.cmdSave.Enabled)
        Finally
            frmW.Close()
        End Try

        Dim frmC As frmWarnings = Click(Global.Phoenix.My.MyProject.Forms.frmMain2.cmdPatientWarningCodes)
        Try
            Assert.False(frmC.cmdNew.Enabled)
            Assert.False(frmC.cmdDelete.Enabled)
            frmC.txtQCode.Text = "NOPE"
            Assert.False(frmC.cmdSave.Enabled)
        Finally
            frmC.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Warning Codes: a warning saved through the form keeps its message, flags, type and colour;
    ''' a duplicate quick code is refused with a message; Delete removes the saved warning, and an
    ''' edited warning deleted leaves the next one as it was.
    ''' </summary>
    <Fact>
    Public Sub WarningCodeSavesAndRefusesDuplicate()
        SetRights("frmWarnings:Add:Edit:Delete")
        Dim frm As frmWarnings = Click(Global.Phoenix.My.MyProject.Forms.frmMain2.cmdPatientWarningCodes)
        Try
            ' The list is empty, so the form opens on a blank new warning.
            frm.txtQCode.Text = "COPAY"
            frm.txtMessage.Text = "Collect copay"
            frm.ckBilling.Checked = True
            frm.cboWarningType.SelectedIndex = 2
            frm.cpeText.EditValue = Drawing.Color.Red
            frm.cmdSave.PerformClick()
            Assert.False(frm.cmdSave.Enabled)
            Assert.Equal("Collect copay|1|0|2|" & Drawing.Color.Red.ToArgb,
                         CStr(Scalar("SELECT MESSAGE + '|' + CAST(DISPLAY_ON_BILL AS varchar) + '|' + CAST(DISPLAY_ON_NOTE AS varchar) + '|' + CAST(WARNING_TYPE AS varchar) + '|' + CAST(TEXT_COLOR AS varchar) FROM PKWARNINGS WHERE QCODE='COPAY'")))

            frm.cmdNew.PerformClick()
            frm.txtQCode.Text = "COPAY"
            Assert.Equal({"Quick-Code must be Unique"}, AnswerMessageBoxes("OK", AddressOf frm.cmdSave.PerformClick))
            Assert.Equal(1, CInt(Scalar("SELECT COUNT(*) FROM PKWARNINGS WHERE QCODE='COPAY'")))

            Assert.Equal({"Save changes?"}, AnswerMessageBoxes("No", AddressOf frm.cmdLast.PerformClick))
            Assert.Equal("COPAY", frm.txtQCode.Text)
            Assert.Equal({"Confirm Delete"}, AnswerMessageBoxes("Yes", AddressOf frm.cmdDelete.PerformClick))
            Assert.Equal(0, CInt(Scalar("SELECT COUNT(*) FROM PKWARNINGS WHERE QCODE='COPAY'")))

            ' Two warnings; the first is edited and then deleted: the edit goes with it, and the
            ' second is kept as it was and shown.
            frm.cmdNew.PerformClick()
            frm.txtQCode.Text = "LATEX"
            frm.txtMessage.Text = "Latex allergy"
            frm.cmdSave.PerformClick()
            frm.cmdNew.PerformClick()
            frm.txtQCode.Text = "ZINC"
            frm.txtMessage.Text = "Zinc allergy"
            frm.cmdSave.PerformClick()
            frm.cmdFirst.PerformClick()
            Assert.Equal("LATEX", frm.txtQCode.Text)
            frm.txtMessage.Text = "Latex gloves"
            Assert.Equal({"Confirm Delete"}, AnswerMessageBoxes("Yes", AddressOf frm.cmdDelete.PerformClick))
            Assert.Equal(0, CInt(Scalar("SELECT COUNT(*) FROM PKWARNINGS WHERE QCODE='LATEX'")))
            Assert.Equal("Zinc allergy", Scalar("SELECT MESSAGE FROM PKWARNINGS WHERE QCODE='ZINC'"))
            Assert.Equal("ZINC", frm.txtQCode.Text)
        Finally
            frm.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Warning Codes: a text colour picker holding no colour (DBNull, as SaveFields reads it) shows
    ''' its text, and the warning is saved with TEXT_COLOR -1.
    ''' </summary>
    <Fact>
    Public Sub WarningWithoutTextColourSaves()
        SetRights("frmWarnings:Add:Edit:Delete")
        Dim sCode As String = "NC" & Guid.NewGuid().ToString("N").Substring(0, 6).ToUpper
        Dim frm As frmWarnings = Click(Global.Phoenix.My.MyProject.Forms.frmMain2.cmdPatientWarningCodes)
        Try
            If frm.txtQCode.Text <> "" Then frm.cmdNew.PerformClick()
            frm.txtQCode.Text = sCode
            frm.txtMessage.Text = "No colour"
            frm.cpeText.EditValue = DBNull.Value
            Assert.NotNull(frm.cpeText.DisplayText)
            frm.cmdSave.PerformClick()
            Assert.False(frm.cmdSave.Enabled)
            Assert.Equal(-1, CInt(TestDatabase.Scalar("SELECT TEXT_COLOR FROM PKWARNINGS WHERE QCODE=@P0", sCode)))
        Finally
            frm.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Patient Categories opens the picklist editor on both category lists it names, showing the
    ''' first with its items.
    ''' </summary>
    <Fact>
    Public Sub PatientCategoriesLoadsBothCategoryLists()
        TestDatabase.GrantAllRights()
        ' A new practice has the CATEGORY1 and CATEGORY2 lists (PHX_TEMPLATE's seed rows); an item
        ' added to the first on Picklists.
        SetupThroughScreens.MakePicklistItems(CInt(Scalar("SELECT UID FROM PICKLIST_HEADERS WHERE QCODE='CATEGORY1'")), "VIP|Very important")
        Dim frm As frmPicklists = Click(Global.Phoenix.My.MyProject.Forms.frmMain2.cmdPatientCategories)
        Try
            Dim tbl As DataTable = frm.lupQCODE.Properties.DataSource
            Assert.Equal({"CATEGORY1", "CATEGORY2"}, tbl.Rows.Cast(Of DataRow).Select(Function(r) r("QCODE").ToString).OrderBy(Function(s) s).ToArray())
            Assert.Equal(Scalar("SELECT DESCRIPTION FROM PICKLIST_HEADERS WHERE QCODE='CATEGORY1'"), frm.txtDescription.Text)
            Assert.Contains("VIP", frm.flxPicklistItems.Rows(0).Cells.Cast(Of DataGridViewCell).Select(Function(c) CStr(c.Value)))
            Assert.False(frm.cmdAdd.Enabled)
        Finally
            frm.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Check Eligibility lists the practice among its providers and builds a 270 for a new patient;
    ''' with no EDI connection for the insurance or the practice, the check stops with its message
    ''' before reaching the clearinghouse.
    ''' </summary>
    <Fact>
    Public Sub EligibilityBuilds270AndStopsWithoutConnection()
        TestDatabase.GrantAllRights()
        SetupThroughScreens.EnterPracticeDetails("Test Clinic", "1234567893", "123456789")
        Dim frm As frmEligibility = Click(Global.Phoenix.My.MyProject.Forms.frmMain2.cmdCheckEligibility)
        Try
            ' Providers saved by other tests may be listed too: the practice is found among them.
            Dim iPractice As Integer = frm.cboProvider.Properties.Items.Cast(Of Object).ToList.FindIndex(Function(o) CStr(o).Contains(" (Practice)"))
            Assert.True(iPractice >= 0)
            frm.cboProvider.SelectedIndex = iPractice
            frm.txtNewPatientInsName.Text = "ACME HEALTH"
            frm.txtNewPatientInsPayerID.Text = "12345"
            frm.txtNewPatientFirst.Text = "JOHN"
            frm.txtNewPatientLast.Text = "SMITH"
            frm.txtNewPatientSubscriberID.Text = "SUB123"
            frm.dtpNewPatientDOB.EditValue = #7/9/1976#
            frm.cboNewPatientGender.SelectedIndex = 0
            Assert.True(frm.cmdNewPatientCheckNow.Enabled)
            Assert.Equal({"Unable to run Real Time Eligibility"}, AnswerMessageBoxes("OK", AddressOf frm.cmdNewPatientCheckNow.PerformClick))
            Assert.Contains("NM1*IL*1*SMITH*JOHN", frm.txt270.Text)
            Assert.Contains("SUB123", frm.txt270.Text)
        Finally
            frm.Close()
        End Try
    End Sub

    ''' <summary>
    ''' The Clinical page's Quick Pick Units and Quick Pick Other list their items in SORT order, and
    ''' Surgical Procedures opens on the first procedure by quick code.
    ''' </summary>
    <Fact>
    Public Sub ClinicalPicklistsShowTheirRows()
        TestDatabase.OpenPractice()
        ' Written by SQL: no screen can save these rows. Their editors (on the hidden Clinical page)
        ' read Save from the security tree, which has no node for them, so no user may save there.
        Using cmd As New SqlCommand("DELETE FROM PK_UNITS; DELETE FROM PK_OTHER; " &
                                    "INSERT INTO PK_UNITS (SORT, ITEM) VALUES (2, 'Minutes'); INSERT INTO PK_UNITS (SORT, ITEM) VALUES (1, 'Units'); " &
                                    "INSERT INTO PK_OTHER (SORT, ITEM) VALUES (0, 'Other A'); " &
                                    "INSERT INTO SURGICAL_PROCEDURES (QCODE, DESCRIPTION) VALUES ('ZACL', 'ACL repair'); INSERT INTO SURGICAL_PROCEDURES (QCODE, DESCRIPTION) VALUES ('AKNEE', 'Knee arthroscopy')", cnLocal)
            cmd.ExecuteNonQuery()
        End Using
        Dim frmMain As frmMain2 = Global.Phoenix.My.MyProject.Forms.frmMain2

        Dim frmU As frmQuickPickUnits = Click(frmMain.mnuUnits)
        Assert.Equal({"Units", "Minutes"}, frmU.lstQP.Items.Cast(Of Object).Select(Function(o) o.ToString).ToArray())
        frmU.Close()
        Dim frmO As frmQuickPickOther = Click(frmMain.mnuPKOther)
        Assert.Equal({"Other A"}, frmO.lstQP.Items.Cast(Of Object).Select(Function(o) o.ToString).ToArray())
        frmO.Close()
        Dim frmS As frmSurgicalProcedures = Click(frmMain.cmdSurgicalProcedures)
        Assert.Equal("AKNEE", frmS.txtQCode.Text)
        Assert.Equal("Knee arthroscopy", frmS.txtDescription.Text)
        frmS.Close()
    End Sub

    ''' <summary>
    ''' The items placed on no page still open their forms: the modeless ones are returned by the
    ''' click; the modal ones (and Test Chart's message) are seen open and closed.
    ''' </summary>
    <Fact>
    Public Sub ItemsOnNoPageOpenTheirForms()
        Dim frmMain As frmMain2 = Global.Phoenix.My.MyProject.Forms.frmMain2
        Dim lstOpened As New List(Of String)
        For Each oItem As DevExpress.XtraBars.BarItem In {frmMain.cmdLocations, frmMain.cmdWarningCodes, frmMain.BarButtonItem13, frmMain.mnuPracticeInfo, frmMain.mnuUsers, frmMain.mnuUserPreferences, frmMain.mnuNewPractice}
            Dim frm As Form = Click(oItem)
            lstOpened.Add(frm.GetType().Name)
            ' Mono's grids may start an edit as a form appears, which turns its Save on: closed unsaved.
            Try
                CObj(frm).cmdSave.Enabled = False
            Catch ex As MissingMemberException
            End Try
            frm.Close()
        Next
        Assert.Equal({"frmAddresses", "frmWarnings", "frmLargeERAParser", "frmPractice", "frmUsers", "frmUserPreferences", "frmNewPractice"}, lstOpened)

        Dim lstModal As New List(Of String)
        Using tmr As New Timer With {.Interval = 200}
            AddHandler tmr.Tick, Sub()
                                     Dim frmTop As Form = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(f) f.Modal)
                                     If frmTop IsNot Nothing Then
                                         lstModal.Add(frmTop.GetType().Name)
                                         frmTop.Close()
                                     End If
                                 End Sub
            tmr.Start()
            For Each oItem As DevExpress.XtraBars.BarItem In {frmMain.mnuPreferences, frmMain.mnuDatabase, frmMain.cmdTestChart}
                Click(oItem)
            Next
        End Using
        Assert.Equal({"frmPreferences", "frmDatabaseOptions", "MessageBoxForm"}, lstModal)
    End Sub

End Class
