Imports System.Reflection
Imports Phoenix

''' <summary>
''' The Patients page's jobs as the program joins them: the first patient of a new practice,
''' patients with a case (found again by F3, edited), guarantors, supporting documents, Patient
''' Notes and Check Eligibility (against stubs/Eligibility), each started from its ribbon item.
''' </summary>
Public Class PatientJobsTests

    Private Shared Function MainForm() As frmMain2
        Return Global.Phoenix.My.MyProject.Forms.frmMain2
    End Function

    Private Shared Sub Pump(Optional iMs As Integer = 100)
        Dim dteUntil As Date = Now.AddMilliseconds(iMs)
        Do
            Application.DoEvents()
            Threading.Thread.Sleep(5)
        Loop While Now < dteUntil
    End Sub

    Private Shared Sub WaitFor(fDone As Func(Of Boolean))
        Dim dteUntil As Date = Now.AddSeconds(30)
        Do Until fDone() OrElse Now > dteUntil
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
        Assert.True(fDone())
    End Sub

    ''' <summary>The texts of the message boxes answered during the last Errors call.</summary>
    Private Shared lstBoxes As New List(Of String)

    ''' <summary>
    ''' Runs act with errors that reach Mono's message loop collected (they would end the program)
    ''' and message boxes answered with their first button (their texts in lstBoxes).
    ''' </summary>
    Private Shared Function Errors(act As Action) As List(Of String)
        Dim lstErrors As New List(Of String)
        Dim oCatch As Threading.ThreadExceptionEventHandler = Sub(sender, e) lstErrors.Add(e.Exception.ToString)
        Dim tmr As Timer = Nothing
        lstBoxes = AnswerMessageBoxes(tmr)
        AddHandler Application.ThreadException, oCatch
        Try
            act()
            Pump()
        Finally
            RemoveHandler Application.ThreadException, oCatch
            tmr.Dispose()
        End Try
        Return lstErrors
    End Function

    ''' <summary>Opens Patients from the ribbon and lets its one-time load (tmrGo) run.</summary>
    Private Shared Function OpenPatients() As frmPatient
        WaitFor(Function() g_tblDxCodes IsNot Nothing)
        Dim frm As frmPatient = Nothing
        Assert.Empty(Errors(Sub()
                                frm = MainWindow.ClickItem(MainForm.cmdPatients)
                                WaitFor(Function() Not frm.tmrGo.Enabled)
                            End Sub))
        Return frm
    End Function

    ''' <summary>Clicks header button iButton of a layout group through the handlers the form joined to it.</summary>
    Private Shared Sub ClickHeaderButton(grp As DevExpress.XtraLayout.LayoutGroup, iButton As Integer)
        Dim oHandler As [Delegate] = CType(GetType(DevExpress.XtraLayout.LayoutGroup).GetField("CustomButtonClick", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(grp), [Delegate])
        Assert.NotNull(oHandler)
        oHandler.DynamicInvoke(grp, New DevExpress.XtraBars.Docking2010.BaseButtonEventArgs(grp.CustomHeaderButtons(iButton)))
    End Sub

    ''' <summary>Adds an insurance company on the Insurance screen, with the plans named typed on its plan grid, and returns its UID.</summary>
    Private Shared Function AddInsurance(sQCode As String, sName As String, ParamArray aPlans() As String) As Integer
        Using frm As frmInsurance = MainWindow.ClickItem(MainForm.mnuInsurance)
            Pump(300)
            frm.cmdAdd.PerformClick()
            frm.txtQCode.Text = sQCode
            frm.txtInsName.Text = sName
            For Each sPlan As String In aPlans
                frm.flxPlans.Rows(frm.flxPlans.Rows.Add()).Cells(frm.colPlanName.Index).Value = sPlan
            Next
            frm.cmdSave.PerformClick()
            Assert.False(frm.cmdSave.Enabled)
            frm.Close()
        End Using
        Return CInt(Scalar("SELECT UID FROM INSURANCE WHERE QCODE=@P0", sQCode))
    End Function

    ''' <summary>Fills a patient's demographics and a case with a primary insurance on the open form.</summary>
    Private Shared Sub TypePatient(frm As frmPatient, sLast As String, sFirst As String, iInsUID As Integer, sMemberID As String)
        frm.txtLastName.Text = sLast
        frm.txtFirstName.Text = sFirst
        frm.dtpDOB.EditValue = New Date(1970, 5, 6)
        frm.cboGender.SelectedIndex = 1
        frm.txtAddress1.Text = "12 Elm St"
        frm.txtCaseDescription.Text = "Back pain"
        frm.lupCasePrimaryInsurance.EditValue = iInsUID
        frm.txtCasePrimaryID.Text = sMemberID
    End Sub

    ''' <summary>
    ''' Rights granted on the test practice, then a new practice (named by the prefix) opened on the
    ''' connection; returns the test practice's name, to go back to.
    ''' </summary>
    Private Shared Function OpenNewPractice(sPrefix As String) As String
        TestDatabase.GrantAllRights()
        Dim sShared As String = TestDatabase.OpenPractice()
        cnLocal.ChangeDatabase(TestDatabase.MakePractice(sPrefix & Guid.NewGuid().ToString("N").Substring(0, 6).ToUpper))
        Return sShared
    End Function

    ''' <summary>
    ''' A new practice has no patients: Patients opens on empty fields and the first patient,
    ''' typed without Add Patient, saves with its first case.
    ''' </summary>
    <Fact>
    Public Sub FirstPatientOfNewPracticeSaves()
        Dim sShared As String = OpenNewPractice("PHXFIRST_")
        Try
            Using frm As frmPatient = OpenPatients()
                frm.txtLastName.Text = "Firstly"
                frm.txtFirstName.Text = "Fiona"
                frm.dtpDOB.EditValue = New Date(1980, 3, 4)
                Assert.Empty(Errors(Sub() frm.cmdSave.PerformClick()))
                Assert.False(frm.cmdSave.Enabled)
                frm.Close()
            End Using
            Assert.Equal(1, CInt(Scalar("SELECT COUNT(*) FROM PATIENT WHERE LNAME='Firstly'")))
            ' the patient's chart number is its own (the preferences' rule: first letters of the last name), not its case's code
            Assert.StartsWith("FIRST", CStr(Scalar("SELECT QCODE FROM PATIENT WHERE LNAME='Firstly'")))
            Assert.Equal(1, CInt(Scalar("SELECT COUNT(*) FROM PATIENT_CASE WHERE PTID=(SELECT UID FROM PATIENT WHERE LNAME='Firstly')")))
        Finally
            cnLocal.ChangeDatabase(sShared)
        End Try
    End Sub

    ''' <summary>
    ''' Two patients, each with a case on an insurance, saved; F3 finds the first again, its case
    ''' shows the insurance, an edit of its address is saved to the same row; an authorization
    ''' added on her case is listed on the case's own screen, and a condition saved there stays
    ''' when a later save of it is refused; authorizations added on its case and edited keep
    ''' their allowed amount and expiry.
    ''' </summary>
    <Fact>
    Public Sub PatientsWithCasesFoundByLookupAndEdited()
        TestDatabase.GrantAllRights()
        Dim iIns As Integer = AddInsurance("CASEINS", "Case Mutual")
        Dim frm As frmPatient = OpenPatients()
        Try
            For Each a In {({"Casey", "Carla", "CM100"}), ({"Dunn", "Dora", "CM200"})}
                frm.cmdSave.Enabled = False
                frm.cmdAdd.PerformClick()
                TypePatient(frm, a(0), a(1), iIns, a(2))
                Assert.Empty(Errors(Sub() frm.cmdSave.PerformClick()))
                Assert.False(frm.cmdSave.Enabled)
            Next
            Dim iCasey As Integer = CInt(Scalar("SELECT UID FROM PATIENT WHERE LNAME='Casey'"))
            Assert.Equal(iIns, CInt(Scalar("SELECT PRI_INS FROM PATIENT_CASE WHERE PTID=@P0", iCasey)))
            Assert.Equal("CM100", Scalar("SELECT PRIINSID FROM PATIENT_CASE WHERE PTID=@P0", iCasey))

            ' F3: the lookup lists the patients; the first one is taken.
            Dim tmr As New Timer With {.Interval = 100}
            AddHandler tmr.Tick, Sub()
                                     Dim frmLook As frmLookup2 = Application.OpenForms.OfType(Of frmLookup2).FirstOrDefault()
                                     ' the lookup reads its rows on its own timer once shown
                                     If frmLook Is Nothing OrElse Not frmLook.Visible OrElse frmLook.gridViewLookup.RowCount = 0 Then Exit Sub
                                     tmr.Stop()
                                     Dim v = frmLook.gridViewLookup
                                     For i As Integer = 0 To v.RowCount - 1
                                         If CStr(v.GetRowCellValue(i, "LNAME")) = "Casey" Then v.FocusedRowHandle = i
                                     Next
                                     frmLook.cmdOK.PerformClick()
                                 End Sub
            tmr.Start()
            Assert.Empty(Errors(Sub() frm.cmdLookup.PerformClick()))
            tmr.Dispose()
            Assert.Equal("Casey", frm.txtLastName.Text)
            Assert.Equal(iIns, CInt(frm.lupCasePrimaryInsurance.EditValue))
            Assert.Equal("CM100", frm.txtCasePrimaryID.Text)

            frm.txtAddress1.Text = "99 Oak Ave"
            Assert.Empty(Errors(Sub() frm.cmdSave.PerformClick()))
            Assert.Equal("99 Oak Ave", Scalar("SELECT ADDRESS FROM PATIENT WHERE UID=@P0", iCasey))
            Assert.Equal(1, CInt(Scalar("SELECT COUNT(*) FROM PATIENT WHERE LNAME='Casey'")))

            ' An authorization added on her case here is listed on her case's own screen, opened
            ' as Charges and Payments opens it.
            ClickHeaderButton(frm.lcgAuthorizations, 0)
            frm.txtAuthNumber.Text = "AU-100"
            frm.txtAuthAllowedAmount.Text = "150.60"
            Assert.Empty(Errors(Sub() frm.cmdAuthOK.PerformClick()))
            Dim iCase As Integer = CInt(Scalar("SELECT UID FROM PATIENT_CASE WHERE PTID=@P0", iCasey))
            Dim frmC As New frmCase(iCasey, iCase) With {.MdiParent = MainForm()}
            Try
                Assert.Empty(Errors(Sub()
                                        frmC.Show()
                                        WaitFor(Function() Not frmC.tmrGo.Enabled)
                                    End Sub))
                Assert.Equal({"AU-100"}, frmC.flxAuth.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(frmC.colAuthNum.Index).Value)))
            Finally
                frmC.Close()
            End Try

            ' With the medical history shown (Preferences), a condition saved on her case stays
            ' saved when a later save of it, with an onset that is not a date, is refused.
            Assert.Empty(Errors(Sub()
                                    Dim frmPref As frmPreferences = MainWindow.ClickItem(MainForm.cmdPreferences)
                                    Pump(300)
                                    frmPref.ckShowPMHx.Checked = True
                                    frmPref.cmdSave.PerformClick()
                                    frmPref.Close()
                                End Sub))
            For Each sOnset As String In {"01/05/2010", "childhood"}
                frmC = New frmCase(iCasey, iCase) With {.MdiParent = MainForm()}
                Assert.Empty(Errors(Sub()
                                        frmC.Show()
                                        WaitFor(Function() Not frmC.tmrGo.Enabled)
                                        With frmC.flxMedicalHistory
                                            If .Rows.Count = 0 OrElse .Rows(0).IsNewRow Then .Rows.Insert(0, 1)
                                            .Rows(0).Cells(frmC.colHxCondition.Index).Value = "Asthma"
                                            .Rows(0).Cells(frmC.colHxOnset.Index).Value = sOnset
                                        End With
                                        frmC.txtCaseChiefComplaint.EditValue = "Wheezing " & sOnset
                                        frmC.cmdSave.PerformClick()
                                        frmC.Close()
                                    End Sub))
                Assert.Equal(1, CInt(Scalar("SELECT COUNT(*) FROM PATIENT_PMHX WHERE PTID=@P0 AND CONDITION='Asthma'", iCasey)))
            Next

            ' Her case's authorizations: one with cents and an expiry, one without expiry; each
            ' edited (its note) and OK'd keeps its allowed amount and its own expiry.
            For Each a In {({"AUTH1", "150.50"}), ({"AUTH2", "80"})}
                Assert.Empty(Errors(Sub() ClickHeaderButton(frm.lcgAuthorizations, 0)))
                frm.txtAuthNumber.Text = a(0)
                frm.txtAuthAllowedAmount.Text = a(1)
                frm.dtpAuthExpires.EditValue = If(a(0) = "AUTH1", CObj(New Date(2027, 3, 1)), Nothing)
                frm.txtAuthNote.Text = "Approved"
                Assert.Empty(Errors(Sub() frm.cmdAuthOK.PerformClick()))
            Next
            Assert.Equal(2, CInt(Scalar("SELECT COUNT(*) FROM AUTHS WHERE PTID=@P0 AND AUTHNUM LIKE 'AUTH_'", iCasey)))
            For Each sAuth As String In {"AUTH1", "AUTH2"}
                For i As Integer = 0 To frm.viewAuths.RowCount - 1
                    If CStr(frm.viewAuths.GetRowCellValue(i, "AUTHNUM")) = sAuth Then frm.viewAuths.FocusedRowHandle = i
                Next
                Assert.Empty(Errors(Sub() ClickHeaderButton(frm.lcgAuthorizations, 1)))
                frm.txtAuthNote.Text = "Approved again"
                Assert.Empty(Errors(Sub() frm.cmdAuthOK.PerformClick()))
            Next
            Assert.Equal(150.5D, CDec(Scalar("SELECT ALLOWED_AMOUNT FROM AUTHS WHERE AUTHNUM='AUTH1'")))
            Assert.Equal(New Date(2027, 3, 1), CDate(Scalar("SELECT EXPIRES FROM AUTHS WHERE AUTHNUM='AUTH1'")))
            Assert.IsType(Of DBNull)(Scalar("SELECT EXPIRES FROM AUTHS WHERE AUTHNUM='AUTH2'"))
            Assert.Equal(2, CInt(Scalar("SELECT COUNT(*) FROM AUTHS WHERE NOTE='Approved again'")))
        Finally
            frm.cmdSave.Enabled = False
            frm.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Two patients of one last name added on Patients with no chart code typed: each is saved,
    ''' under a chart code of its own (the stored codes are upper case, the name as typed is not).
    ''' </summary>
    <Fact>
    Public Sub PatientsOfOneLastNameGetTheirOwnChartCodes()
        Dim sShared As String = OpenNewPractice("PHXTWAIN_")
        Try
            Using frm As frmPatient = OpenPatients()
                For Each sFirst As String In {"Tom", "Tia"}
                    frm.cmdSave.Enabled = False
                    frm.cmdAdd.PerformClick()
                    frm.txtLastName.Text = "Twain"
                    frm.txtFirstName.Text = sFirst
                    frm.dtpDOB.EditValue = New Date(1980, 1, 2)
                    Assert.Empty(Errors(Sub() frm.cmdSave.PerformClick()))
                Next
                frm.cmdSave.Enabled = False
            End Using
            Assert.Equal(2, CInt(Scalar("SELECT COUNT(DISTINCT QCODE) FROM PATIENT WHERE LNAME='Twain'")))
        Finally
            cnLocal.ChangeDatabase(sShared)
        End Try
    End Sub

    ''' <summary>
    ''' A patient's case opened on its own screen, its chief complaint edited, then Cancel: the
    ''' prompt asks whether to save the edit before leaving, and Yes saves it and leaves.
    ''' </summary>
    <Fact>
    Public Sub CaseCancelAnsweredYesSavesAndLeaves()
        TestDatabase.GrantAllRights()
        Using frm As frmPatient = OpenPatients()
            frm.cmdSave.Enabled = False
            frm.cmdAdd.PerformClick()
            frm.txtLastName.Text = "Quill"
            frm.txtFirstName.Text = "Quinn"
            frm.dtpDOB.EditValue = New Date(1975, 7, 8)
            Assert.Empty(Errors(Sub() frm.cmdSave.PerformClick()))
            frm.cmdSave.Enabled = False
            frm.Close()
        End Using
        Dim iPt As Integer = CInt(Scalar("SELECT UID FROM PATIENT WHERE LNAME='Quill'"))
        Dim iCase As Integer = CInt(Scalar("SELECT UID FROM PATIENT_CASE WHERE PTID=@P0", iPt))
        Dim frmC As New frmCase(iPt, iCase) With {.MdiParent = MainForm()}
        Assert.Empty(Errors(Sub()
                                frmC.Show()
                                WaitFor(Function() Not frmC.tmrGo.Enabled)
                                frmC.txtCaseChiefComplaint.EditValue = "Sore knee"
                                frmC.cmdCancel.PerformClick()
                            End Sub))
        Assert.Contains("Would you like to save them before you leave?", Assert.Single(lstBoxes))
        Assert.True(frmC.IsDisposed)
        Assert.Equal("Sore knee", Convert.ToString(Scalar("SELECT CASE_CHIEF FROM PATIENT_CASE WHERE UID=@P0", iCase)))
    End Sub

    ''' <summary>
    ''' Two claim dates typed on a saved patient's case, each with its own date type (from the Claim
    ''' Date Types picklist): each row takes its own type's qualifier, whichever row is current,
    ''' and the patient's save stores each date with it.
    ''' </summary>
    <Fact>
    Public Sub CaseClaimDatesTakeTheirOwnRowsQualifier()
        Dim sShared As String = OpenNewPractice("PHXDATES_")
        Try
            SetupThroughScreens.MakePicklistItems(2, "431|Onset of Current Symptoms", "454|Initial Treatment")
            Using frm As frmPatient = OpenPatients()
                frm.txtLastName.Text = "Dates"
                frm.txtFirstName.Text = "Dana"
                frm.dtpDOB.EditValue = New Date(1982, 4, 5)
                Assert.Empty(Errors(Sub() frm.cmdSave.PerformClick()))
                Dim grd As DataGridView = frm.flxCaseClaimDates
                Assert.Empty(Errors(Sub()
                                        For Each a In {({"01/02/2024", "Onset of Current Symptoms"}), ({"03/04/2024", "Initial Treatment"})}
                                            Dim iRow As Integer = grd.Rows.Add()
                                            grd.Rows(iRow).Cells(frm.colDateFrom.Index).Value = a(0)
                                            grd.Rows(iRow).Cells(frm.colDateType.Index).Value = a(1)
                                        Next
                                    End Sub))
                Assert.Equal({"431", "454"}, grd.Rows.Cast(Of DataGridViewRow).Take(2).Select(Function(r) CStr(r.Cells(frm.colDateQualifiers.Index).Value)))
                frm.txtAddress1.Text = "7 Date Ln"
                Assert.Empty(Errors(Sub() frm.cmdSave.PerformClick()))
                frm.cmdSave.Enabled = False
                frm.Close()
            End Using
            Assert.Equal("431", Scalar("SELECT DATE_TYPE FROM CLAIM_DATES WHERE DATE_FROM=@P0", New Date(2024, 1, 2)))
            Assert.Equal("454", Scalar("SELECT DATE_TYPE FROM CLAIM_DATES WHERE DATE_FROM=@P0", New Date(2024, 3, 4)))
        Finally
            cnLocal.ChangeDatabase(sShared)
        End Try
    End Sub

    ''' <summary>
    ''' A guarantor added on Guarantors is offered on a patient's case as its responsible party,
    ''' kept there, and shown again when Guarantors is reopened; a second one of the same name,
    ''' its code left blank, is saved with a code of its own; the first, named by the case, is not deleted.
    ''' </summary>
    <Fact>
    Public Sub GuarantorAddedLinkedToPatientAndReopened()
        TestDatabase.GrantAllRights()
        Using frmG As frmGuarantor = MainWindow.ClickItem(MainForm.cmdGuarantors)
            Pump(300)
            frmG.cmdAdd.PerformClick()
            frmG.txtLastName.Text = "Payne"
            frmG.txtFirstName.Text = "Gary"
            frmG.txtAddress1.Text = "5 Bank St"
            frmG.txtHomePhone.Text = "5551234567"
            Assert.Empty(Errors(Sub() frmG.cmdSave.PerformClick()))
            Assert.False(frmG.cmdSave.Enabled)
            frmG.Close()
        End Using
        Dim iGuar As Integer = CInt(Scalar("SELECT UID FROM GUARANTOR WHERE LNAME='Payne'"))

        Dim frm As frmPatient = OpenPatients()
        Try
            frm.cmdSave.Enabled = False
            frm.cmdAdd.PerformClick()
            frm.txtLastName.Text = "Ward"
            frm.txtFirstName.Text = "Willa"
            frm.dtpDOB.EditValue = New Date(2010, 1, 2)
            frm.cboCaseResponsibleParty.SelectedIndex = 2
            frm.lupRPGuarantor.EditValue = iGuar
            Assert.Empty(Errors(Sub() frm.cmdSave.PerformClick()))
            Assert.Equal(iGuar, CInt(Scalar("SELECT RESPONSIBLE_GUARANTOR FROM PATIENT_CASE WHERE PTID=(SELECT UID FROM PATIENT WHERE LNAME='Ward')")))
        Finally
            frm.cmdSave.Enabled = False
            frm.Close()
        End Try

        Using frmG As frmGuarantor = MainWindow.ClickItem(MainForm.cmdGuarantors)
            Pump(300)
            Do Until frmG.txtLastName.Text = "Payne" OrElse Not frmG.cmdNext.Enabled
                frmG.cmdNext.PerformClick()
            Loop
            Assert.Equal("Payne", frmG.txtLastName.Text)
            Assert.Equal("5 Bank St", frmG.txtAddress1.Text)
            ' Delete of the guarantor that the case names is refused, and the guarantor stays
            Assert.Empty(Errors(Sub() frmG.cmdDelete.PerformClick()))
            Assert.StartsWith("This guarantor has been referenced in 1 patient cases", Assert.Single(lstBoxes))
            Assert.Equal(1, CInt(Scalar("SELECT COUNT(*) FROM GUARANTOR WHERE UID=@P0", iGuar)))
            frmG.Close()
        End Using

        ' a second guarantor of the same name, its code left blank, gets a code of its own and is saved
        Using frmG As frmGuarantor = MainWindow.ClickItem(MainForm.cmdGuarantors)
            Pump(300)
            frmG.cmdAdd.PerformClick()
            frmG.txtLastName.Text = "Payne"
            frmG.txtFirstName.Text = "Gary"
            Assert.Empty(Errors(Sub() frmG.cmdSave.PerformClick()))
            Assert.Empty(lstBoxes)
            frmG.Close()
        End Using
        Assert.Equal(2, CInt(Scalar("SELECT COUNT(DISTINCT QCODE) FROM GUARANTOR WHERE LNAME='Payne'")))
    End Sub

    ''' <summary>
    ''' On a patient's case, Insert on the responsible party's patient box opens a quick add; the
    ''' patient typed and saved there is shown by its code in that box.
    ''' </summary>
    <Fact>
    Public Sub ResponsiblePatientQuickAddedShownInItsBox()
        TestDatabase.GrantAllRights()
        Dim frm As frmPatient = OpenPatients()
        Try
            frm.cmdSave.Enabled = False
            frm.cmdAdd.PerformClick()
            frm.txtLastName.Text = "Young"
            frm.txtFirstName.Text = "Yara"
            frm.dtpDOB.EditValue = New Date(2012, 4, 5)
            Dim frmAdd As frmPatient = Nothing
            Assert.Empty(Errors(Sub()
                                    Dim oHandler As [Delegate] = CType(GetType(phxLookupEdit).GetField("QuickAddEvent", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(frm.lupRPPatient), [Delegate])
                                    oHandler.DynamicInvoke(frm.lupRPPatient, New DevExpress.XtraEditors.Controls.AddNewValueEventArgs())
                                    frmAdd = Application.OpenForms.OfType(Of frmPatient).Last()
                                    WaitFor(Function() Not frmAdd.tmrGo.Enabled)
                                    frmAdd.txtLastName.Text = "Olds"
                                    frmAdd.txtFirstName.Text = "Oscar"
                                    frmAdd.dtpDOB.EditValue = New Date(1960, 2, 3)
                                    frmAdd.cmdSave.PerformClick()
                                End Sub))
            Assert.NotSame(frm, frmAdd)
            Assert.True(frmAdd.IsDisposed)
            Dim iOlds As Integer = CInt(Scalar("SELECT UID FROM PATIENT WHERE LNAME='Olds'"))
            Assert.Equal(iOlds, CInt(frm.lupRPPatient.EditValue))
            Assert.Equal(CStr(Scalar("SELECT QCODE FROM PATIENT WHERE UID=@P0", iOlds)), frm.lupRPPatient.Text)
        Finally
            frm.cmdSave.Enabled = False
            frm.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Patient Notes: a patient chosen, Add, a title and a body typed, Save; a double click on
    ''' the note's row shows its title and body again.
    ''' </summary>
    <Fact>
    Public Sub PatientNoteSavedAndShownAgain()
        TestDatabase.GrantAllRights()
        Dim frmP As frmPatient = OpenPatients()
        frmP.cmdSave.Enabled = False
        frmP.cmdAdd.PerformClick()
        frmP.txtLastName.Text = "Noted"
        frmP.txtFirstName.Text = "Nell"
        frmP.dtpDOB.EditValue = New Date(1990, 7, 8)
        Assert.Empty(Errors(Sub() frmP.cmdSave.PerformClick()))
        frmP.Close()
        Dim iPt As Integer = CInt(Scalar("SELECT UID FROM PATIENT WHERE LNAME='Noted'"))

        Using frm As frmPatientNotes = MainWindow.ClickItem(MainForm.cmdPatientNotes)
            Pump(300)
            frm.sluPatient.EditValue = iPt
            ClickHeaderButton(frm.lcgPatientNotes, 0)
            Dim sTitle As String = "Phone call with the patient's employer about the return to work date"
            frm.txtTitle.Text = sTitle
            frm.rtfNote.Text = "Employer agrees to light duty from Monday."
            Assert.True(frm.cmdSaveNote.Enabled)
            Assert.Empty(Errors(Sub() frm.cmdSaveNote.PerformClick()))
            Assert.Equal(sTitle, Scalar("SELECT TITLE FROM PATIENT_NOTES WHERE PTID=@P0", iPt))
            ' Add after a save opens the editor again.
            ClickHeaderButton(frm.lcgPatientNotes, 0)
            Assert.False(frm.splitPatientNotes.Panel2Collapsed)

            frm.txtTitle.Text = ""
            frm.rtfNote.Text = ""
            frm.cmdSaveNote.Enabled = False
            Assert.Equal(1, frm.flxPatientNotes.Rows.Count - If(frm.flxPatientNotes.AllowUserToAddRows, 1, 0))
            frm.flxPatientNotes.Rows(0).Selected = True
            Assert.Empty(Errors(Sub() GetType(DataGridView).GetMethod("OnCellDoubleClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(frm.flxPatientNotes, {New DataGridViewCellEventArgs(1, 0)})))
            Assert.Equal(sTitle, frm.txtTitle.Text)
            Assert.Contains("Employer agrees to light duty from Monday.", frm.rtfNote.Text)

            ' Deleting the note open in the editor (Yes) leaves the editor no longer holding it.
            Assert.Empty(Errors(Sub() ClickHeaderButton(frm.lcgPatientNotes, 2)))
            Assert.Equal(0, CInt(Scalar("SELECT COUNT(*) FROM PATIENT_NOTES WHERE PTID=@P0", iPt)))
            Assert.Equal("", frm.txtTitle.Text)
            frm.Close()
        End Using
    End Sub

    ''' <summary>Checks eligibility on the New Patient tab for one subscriber and returns the stored ELIGIBILITY row's UID.</summary>
    Private Shared Function CheckNewPatient(frm As frmEligibility, iIns As Integer, sLast As String, sFirst As String, sMemberID As String) As Integer
        frm.txtProviderLast.Text = "Healer"
        frm.txtProviderFirst.Text = "Hana"
        frm.txtProviderNPI.Text = "1234567893"
        frm.txtProviderTaxID.Text = "123456789"
        frm.lupInsurance.EditValue = iIns
        frm.txtNewPatientLast.Text = sLast
        frm.txtNewPatientFirst.Text = sFirst
        frm.dtpNewPatientDOB.EditValue = New Date(1970, 1, 1)
        frm.cboNewPatientGender.SelectedIndex = 1
        frm.txtNewPatientSubscriberID.Text = sMemberID
        Assert.Empty(Errors(Sub() frm.cmdNewPatientCheckNow.PerformClick()))
        Assert.Empty(lstBoxes)
        Return CInt(Scalar("SELECT MAX(UID) FROM ELIGIBILITY WHERE PATIENT_ID=@P0", sMemberID))
    End Function

    ''' <summary>
    ''' Check Eligibility against the clearing-house stand-in (stubs/Eligibility), reached by the
    ''' address of the practice's real-time EDI connection set on EDI Connections and Preferences:
    ''' a subscriber in its coverage file comes back covered, one who is not comes back without
    ''' coverage; both answers are shown and kept with the check.
    ''' </summary>
    <Fact>
    Public Sub EligibilityCheckedAgainstClearingHouse()
        TestDatabase.GrantAllRights()
        Dim sCoverage As String = IO.Path.GetTempFileName()
        IO.File.WriteAllText(sCoverage, "ELG111, COVERED, CARL, GOLD PPO, 25, 20260101" & vbLf & "ELG222, CENTS, CELIA, SILVER HMO, 12.50, 20260115" & vbLf)
        Dim iPort As Integer
        Dim oServer As Process = TestDatabase.StartStandIn(IO.Path.Combine("Eligibility", "eligibility_server.py"), "--coverage " & sCoverage, iPort)
        Try
            Assert.True(TestDatabase.ServerAnswers(iPort))
            Dim iIns As Integer = AddInsurance("ELIGINS", "Eligible Health")

            Using frmEDI As frmEDIConnection = MainWindow.ClickItem(MainForm.cmdEDIConnections)
                Pump(300)
                frmEDI.cmdAdd.PerformClick()
                Assert.Empty(Errors(Sub() frmEDI.lupFileType.EditValue = "270"))
                frmEDI.txtQCode.Text = "RTSTANDIN"
                frmEDI.txtConnectionName.Text = "Real-time stand-in"
                frmEDI.cboCommMethod.SelectedIndex = 4
                frmEDI.txtCommunicationsAddress.Text = "http://127.0.0.1:" & iPort & "/"
                Assert.Empty(Errors(Sub() frmEDI.cmdSave.PerformClick()))
                frmEDI.Close()
            End Using
            Dim iEDI As Integer = CInt(Scalar("SELECT UID FROM EDI_HEADER WHERE QCODE='RTSTANDIN'"))
            Assert.Equal("http://127.0.0.1:" & iPort & "/", Scalar("SELECT ADDRESS FROM EDI_DETAIL WHERE EDI_UID=@P0 AND FILE_TYPE='270'", iEDI))

            Using frmPref As frmPreferences = MainWindow.ClickItem(MainForm.cmdPreferences)
                Pump(300)
                frmPref.lupRTEligConnection.EditValue = iEDI
                Assert.Empty(Errors(Sub() frmPref.cmdSave.PerformClick()))
                frmPref.Close()
            End Using

            Using frm As frmEligibility = MainWindow.ClickItem(MainForm.cmdCheckEligibility)
                Pump(300)
                Dim iCovered As Integer = CheckNewPatient(frm, iIns, "Covered", "Carl", "ELG111")
                Assert.Contains("EB*1*IND*30**GOLD PPO", frm.txt271.Text)
                Assert.Contains("Active coverage", Scalar("SELECT RESPONSE_HTML FROM ELIGIBILITY WHERE UID=@P0", iCovered).ToString)
                Assert.Contains("EB*1*IND*30**GOLD PPO", Scalar("SELECT FILE_271 FROM ELIGIBILITY WHERE UID=@P0", iCovered).ToString)
                Assert.Equal("1", Scalar("SELECT BENEFIT_CODE FROM ELIGIBILITY_DETAILS WHERE HEADER_UID=@P0 AND SERVICE_TYPE_CODE='30'", iCovered).ToString)

                Dim iNone As Integer = CheckNewPatient(frm, iIns, "Nobody", "Nora", "ELG999")
                Assert.Contains("EB*6*IND*30", frm.txt271.Text)
                Assert.Contains("No active coverage", Scalar("SELECT RESPONSE_HTML FROM ELIGIBILITY WHERE UID=@P0", iNone).ToString)
                Assert.Equal("6", Scalar("SELECT BENEFIT_CODE FROM ELIGIBILITY_DETAILS WHERE HEADER_UID=@P0 AND SERVICE_TYPE_CODE='30'", iNone).ToString)
                frm.Close()
            End Using

            ' a co-pay with cents keeps them; the patient created from the result gets a case under the insurer's code
            Using frm As frmEligibility = MainWindow.ClickItem(MainForm.cmdCheckEligibility)
                Pump(300)
                Dim iCents As Integer = CheckNewPatient(frm, iIns, "Cents", "Celia", "ELG222")
                Assert.Equal(12.5D, CDec(Scalar("SELECT COPAY FROM ELIGIBILITY WHERE UID=@P0", iCents)))
                Assert.True(frm.cmdCreatePatient.Enabled)
                Assert.Empty(Errors(Sub() frm.cmdCreatePatient.PerformClick()))
                Assert.Empty(lstBoxes)
                Dim iPt As Integer = CInt(Scalar("SELECT PTID FROM ELIGIBILITY WHERE UID=@P0", iCents))
                Assert.Equal("ELIGINS", Scalar("SELECT QCODE FROM PATIENT_CASE WHERE PTID=@P0", iPt))
                Assert.Equal(iIns, CInt(Scalar("SELECT PRI_INS FROM PATIENT_CASE WHERE PTID=@P0", iPt)))
                For Each frmPt As frmPatient In MainForm.MdiChildren.OfType(Of frmPatient).ToList()
                    Errors(Sub() frmPt.Close())
                Next
            End Using
        Finally
            ' the practice's real-time connection is taken off again on Preferences (the stand-in stops here)
            Using frmPref As frmPreferences = MainWindow.ClickItem(MainForm.cmdPreferences)
                Pump(300)
                frmPref.lupRTEligConnection.EditValue = Nothing
                Errors(Sub() frmPref.cmdSave.PerformClick())
                frmPref.Close()
            End Using
            oServer.Kill()
            oServer.Dispose()
            IO.File.Delete(sCoverage)
        End Try
    End Sub

    Private Shared Function AllControls(ctl As Control) As IEnumerable(Of Control)
        Return ctl.Controls.Cast(Of Control).SelectMany(Function(c) {c}.Concat(AllControls(c)))
    End Function

    ''' <summary>
    ''' Answers the dialogs an attach opens as the user does: the file dialog gets sFile typed as
    ''' its file name and Open, the description box (InputBox) its OK; the texts of message boxes
    ''' are collected (and answered with their first button).
    ''' </summary>
    Private Shared Function AnswerAttachDialogs(ByRef tmr As Timer, sFile As String) As List(Of String)
        Dim lstSeen As New List(Of String)
        ' Mono's file dialog rewrites its history ~/.recently-used on Open without truncating it, so
        ' a shorter list leaves the file unreadable and the next Open throws: it starts empty here.
        IO.File.Delete(IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.Personal), ".recently-used"))
        tmr = New Timer With {.Interval = 100}
        AddHandler tmr.Tick, Sub()
                                 ' a message box first: the file dialog itself may show one (Mono's, for a missing Desktop folder)
                                 Dim lstOpen As List(Of Form) = Application.OpenForms.Cast(Of Form).Where(Function(f) f.Visible).ToList()
                                 Dim frmBox As Form = lstOpen.FirstOrDefault(Function(f) f.GetType.Name = "MessageBoxForm")
                                 If frmBox IsNot Nothing Then
                                     Dim sText As String = CStr(frmBox.GetType.GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(frmBox))
                                     If Not sText.Contains("does not exist") Then lstSeen.Add(sText)
                                     frmBox.Controls.OfType(Of Button).First().PerformClick()
                                     Exit Sub
                                 End If
                                 For Each frm As Form In lstOpen
                                     If Not frm.Modal Then Continue For
                                     Dim lstAll As List(Of Control) = AllControls(frm).ToList()
                                     Dim cboName As ComboBox = lstAll.OfType(Of ComboBox).FirstOrDefault(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown)
                                     If cboName IsNot Nothing Then
                                         lstSeen.Add("file dialog")
                                         cboName.Text = sFile
                                         lstAll.OfType(Of Button).First(Function(b) b.Text.Replace("&", "") = "Open").PerformClick()
                                     ElseIf lstAll.OfType(Of TextBox).Any() Then
                                         lstSeen.Add("input: " & frm.Text)
                                         lstAll.OfType(Of Button).First(Function(b) b.Text.Replace("&", "") = "OK").PerformClick()
                                     End If
                                 Next
                             End Sub
        tmr.Start()
        Return lstSeen
    End Function

    ''' <summary>
    ''' Supporting documents: the Documents group's Add attaches a JPG, a text file and a PDF to a
    ''' saved patient (the folder they came from becomes the user's import path), and its Edit
    ''' button opens each in its viewer.
    ''' </summary>
    <Fact>
    Public Sub DocumentsAttachedAndOpenedInTheirViewers()
        TestDatabase.GrantAllRights()
        ' The administrator signs in (the login reads the user's import path); its OK handler is
        ' called on the unshown form, whose Load would move the connection to PHX_SHARED.
        Using frmL As New frmLogin
            frmL.txtUserName.Text = "ADMIN"
            frmL.txtPassword.Text = "phoenix"
            Assert.Empty(Errors(Sub() GetType(frmLogin).GetMethod("cmdOK_Click", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(frmL, {frmL.cmdOK, EventArgs.Empty})))
            Assert.NotNull(gloCurrentUserImportPath)
        End Using
        ' as the main window does after a login (the signed-in user's code names the user whose import path is stored)
        GetType(frmMain2).GetMethod("RefreshLoginState", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(MainForm, Nothing)
        Dim sFolder As String = IO.Path.Combine(IO.Path.GetTempPath(), "phxdocs" & Guid.NewGuid().ToString("N").Substring(0, 6))
        IO.Directory.CreateDirectory(sFolder)
        Using bmp As New Drawing.Bitmap(40, 30)
            Using g As Drawing.Graphics = Drawing.Graphics.FromImage(bmp)
                g.Clear(Drawing.Color.SteelBlue)
            End Using
            bmp.Save(IO.Path.Combine(sFolder, "xray.jpg"), Drawing.Imaging.ImageFormat.Jpeg)
        End Using
        IO.File.WriteAllText(IO.Path.Combine(sFolder, "referral.txt"), "Referral for physical therapy.")
        IO.File.WriteAllText(IO.Path.Combine(sFolder, "report.pdf"), "%PDF-1.4" & vbLf & "1 0 obj << /Type /Catalog >> endobj" & vbLf & "%%EOF" & vbLf)

        Dim frm As frmPatient = OpenPatients()
        Try
            frm.cmdSave.Enabled = False
            frm.cmdAdd.PerformClick()
            frm.txtLastName.Text = "Papers"
            frm.txtFirstName.Text = "Pia"
            frm.dtpDOB.EditValue = New Date(1985, 2, 3)
            Assert.Empty(Errors(Sub() frm.cmdSave.PerformClick()))
            Dim iPt As Integer = CInt(Scalar("SELECT UID FROM PATIENT WHERE LNAME='Papers'"))
            ' no document yet: Remove and View have no row to act on
            Assert.Empty(Errors(Sub() ClickHeaderButton(frm.lcgDocs, 1)))
            Assert.Empty(Errors(Sub() ClickHeaderButton(frm.lcgDocs, 2)))

            For Each sName As String In {"xray.jpg", "referral.txt", "report.pdf"}
                Dim tmr As Timer = Nothing
                Dim lstSeen As List(Of String) = AnswerAttachDialogs(tmr, IO.Path.Combine(sFolder, sName))
                Try
                    Assert.Empty(Errors(Sub() ClickHeaderButton(frm.lcgDocs, 0)))
                Finally
                    tmr.Dispose()
                End Try
                Assert.Equal(2, lstSeen.Count)
            Next
            Assert.Equal(sFolder, Scalar("SELECT DEFAULT_IMPORT_PATH FROM PHX_SHARED.dbo.USERS WHERE QCODE='ADMIN'"))
            Assert.Equal("Image Document PDF", String.Join(" ", frm.flxSupportingDocs.Rows.Cast(Of DataGridViewRow).Where(Function(r) Not r.IsNewRow).Select(Function(r) CStr(r.Cells(frm.colDocumentType.Index).Value))))
            Assert.Equal(3, CInt(Scalar("SELECT COUNT(*) FROM PATIENT_DOCUMENTS WHERE PATIENT_UID=@P0", iPt)))

            Dim lstBefore As List(Of Form) = MainForm.MdiChildren.ToList()
            For i As Integer = 0 To 2
                frm.flxSupportingDocs.CurrentCell = frm.flxSupportingDocs.Rows(i).Cells(frm.colDocumentName.Index)
                Assert.Empty(Errors(Sub() ClickHeaderButton(frm.lcgDocs, 2)))
            Next
            Dim lstViewers As List(Of Form) = MainForm.MdiChildren.Where(Function(f) Not lstBefore.Contains(f)).ToList()
            Dim frmImage As frmImageViewer = lstViewers.OfType(Of frmImageViewer).Single()
            Assert.Equal(40, frmImage.picImage.Image.Width)
            Dim frmDoc As frmDocumentViewer = lstViewers.OfType(Of frmDocumentViewer).Single()
            Assert.Contains("Referral for physical therapy.", frmDoc.rtfDocument.Text)
            Dim frmPdf As frmPDFViewer = lstViewers.OfType(Of frmPDFViewer).Single()
            Assert.EndsWith("report.pdf", frmPdf.lnkFile.Text)
            Assert.Equal("PDF for Papers, Pia", frmPdf.Text)
            For Each f As Form In lstViewers
                f.Close()
            Next
        Finally
            frm.cmdSave.Enabled = False
            frm.Close()
            IO.Directory.Delete(sFolder, True)
            ' the administrator logs out again: a login left behind holds the provisional licence's one seat
            modUserSession.LogoutUser()
        End Try
    End Sub

    ''' <summary>
    ''' Insurance: a new practice's first insurance, saved with two plans typed on its plan grid,
    ''' keeps both under its UID with all providers participating; a case on it offers both as its
    ''' Plan Name.
    ''' </summary>
    <Fact>
    Public Sub InsurancePlansSavedAndOfferedOnCase()
        Dim sShared As String = OpenNewPractice("PHXPLANS_")
        Try
            Dim iIns As Integer
            Assert.Empty(Errors(Sub() iIns = AddInsurance("PLANINS", "Plan Mutual", "PPO Gold", "HMO Silver")))
            Assert.Empty(lstBoxes)
            Assert.Equal(2, CInt(Scalar("SELECT COUNT(*) FROM INSURANCE_PLANS WHERE INSURANCE_UID=@P0 AND PARTICIPATING='ALL'", iIns)))
            Using frm As frmPatient = OpenPatients()
                frm.lupCasePrimaryInsurance.EditValue = iIns
                Assert.Equal({"HMO Silver", "PPO Gold"}, frm.cboCasePrimaryPlan.Properties.Items.Cast(Of Object).Select(Function(o) CStr(o)).OrderBy(Function(t) t))
                frm.cmdSave.Enabled = False
                frm.Close()
            End Using
        Finally
            cnLocal.ChangeDatabase(sShared)
        End Try
    End Sub

    ''' <summary>
    ''' On a patient's case, Insert on the primary insurance box opens a quick add; the insurance
    ''' typed and saved there is shown by its name in that box.
    ''' </summary>
    <Fact>
    Public Sub PrimaryInsuranceQuickAddedShownInItsBox()
        Dim sShared As String = OpenNewPractice("PHXQUICK_")
        Try
            Dim frm As frmPatient = OpenPatients()
            Try
                Dim frmIns As frmInsurance = Nothing
                Assert.Empty(Errors(Sub()
                                        Dim oHandler As [Delegate] = CType(GetType(phxLookupEdit).GetField("QuickAddEvent", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(frm.lupCasePrimaryInsurance), [Delegate])
                                        oHandler.DynamicInvoke(frm.lupCasePrimaryInsurance, New DevExpress.XtraEditors.Controls.AddNewValueEventArgs())
                                        frmIns = Application.OpenForms.OfType(Of frmInsurance).Last()
                                        Pump(300)
                                        frmIns.txtQCode.Text = "QUICKINS"
                                        frmIns.txtInsName.Text = "Quick Mutual"
                                        frmIns.cmdSave.PerformClick()
                                    End Sub))
                Assert.True(frmIns.IsDisposed)
                Assert.Equal(CInt(Scalar("SELECT UID FROM INSURANCE WHERE QCODE='QUICKINS'")), CInt(frm.lupCasePrimaryInsurance.EditValue))
                Assert.Equal("Quick Mutual", frm.lupCasePrimaryInsurance.Text)
            Finally
                frm.cmdSave.Enabled = False
                frm.Close()
            End Try
        Finally
            cnLocal.ChangeDatabase(sShared)
        End Try
    End Sub

    ''' <summary>Clicks a cell of the grid with the mouse (xdotool).</summary>
    Private Shared Sub ClickCell(grd As DataGridView, iColumn As Integer, iRow As Integer)
        Dim rc As Drawing.Rectangle = grd.GetCellDisplayRectangle(iColumn, iRow, False)
        Dim pt As Drawing.Point = grd.PointToScreen(New Drawing.Point(rc.X + rc.Width \ 2, rc.Y + rc.Height \ 2))
        Using p As Process = Process.Start("xdotool", "mousemove " & pt.X & " " & pt.Y & " click 1")
            p.WaitForExit()
        End Using
        Pump(300)
    End Sub

    ''' <summary>
    ''' Insurance plans for chosen providers, each plan's "..." then its providers' boxes clicked:
    ''' a plan with one provider shows "1 Provider" and is stored as that UID, one with two shows "2
    ''' Providers"; opened again, each plan shows its count and ticks its own providers only.
    ''' </summary>
    <Fact>
    Public Sub InsurancePlanForOneProviderKeepsIt()
        Dim sShared As String = OpenNewPractice("PHXPLAN1_")
        Try
            Dim iOther As Integer = MakeProvider("PLANDOC", "Ada", "Doc", "", "")
            Dim iOne As Integer = MakeProvider("PLANONE", "Una", "One", "", "")
            Dim frm As frmInsurance = Nothing
            Dim fCounts As Func(Of String) = Function() String.Join(",", frm.flxPlans.Rows.Cast(Of DataGridViewRow).Take(2).Select(Function(r) r.Cells(frm.colPlanParticipating.Index).Value))
            Dim fTicked As Func(Of String) = Function() String.Join(",", frm.flxPlanParticipatingProviders.Rows.Cast(Of DataGridViewRow).Where(Function(r) CBool(r.Cells(frm.colPPPSelect.Index).Value)).Select(Function(r) r.Cells(frm.colPPPQCode.Index).Value))
            Assert.Empty(Errors(Sub()
                                    frm = MainWindow.ClickItem(MainForm.mnuInsurance)
                                    Pump(300)
                                    frm.cmdAdd.PerformClick()
                                    frm.txtQCode.Text = "ONEPLAN"
                                    frm.txtInsName.Text = "One Plan Mutual"
                                    frm.flxPlans.Rows(frm.flxPlans.Rows.Add()).Cells(frm.colPlanName.Index).Value = "HMO Silver"
                                    frm.flxPlans.Rows(frm.flxPlans.Rows.Add()).Cells(frm.colPlanName.Index).Value = "PPO Gold"
                                    ClickCell(frm.flxPlans, frm.colPlanSelectPP.Index, 0)
                                    ClickCell(frm.flxPlanParticipatingProviders, frm.colPPPSelect.Index, 2)
                                    ClickCell(frm.flxPlanParticipatingProviders, frm.colPPPSelect.Index, 3)
                                    ClickCell(frm.flxPlans, frm.colPlanSelectPP.Index, 1)
                                    ClickCell(frm.flxPlanParticipatingProviders, frm.colPPPSelect.Index, 3)
                                    Assert.Equal("2 Providers,1 Provider", fCounts())
                                    frm.cmdSave.PerformClick()
                                    frm.Close()
                                End Sub))
            Assert.Empty(lstBoxes)
            Assert.Equal(iOther & "|" & iOne, Scalar("SELECT PARTICIPATING FROM INSURANCE_PLANS WHERE NAME='HMO Silver'"))
            Assert.Equal(CStr(iOne), Scalar("SELECT PARTICIPATING FROM INSURANCE_PLANS WHERE NAME='PPO Gold'"))
            Assert.Empty(Errors(Sub()
                                    frm = MainWindow.ClickItem(MainForm.mnuInsurance)
                                    Pump(300)
                                    Assert.Equal("2 Providers,1 Provider", fCounts())
                                    ClickCell(frm.flxPlans, frm.colPlanSelectPP.Index, 0)
                                    Assert.Equal("PLANDOC,PLANONE", fTicked())
                                    ClickCell(frm.flxPlans, frm.colPlanSelectPP.Index, 1)
                                    Assert.Equal("PLANONE", fTicked())
                                    frm.Close()
                                End Sub))
        Finally
            cnLocal.ChangeDatabase(sShared)
        End Try
    End Sub

    ''' <summary>
    ''' Custom Fields: a Patient field added there (its Add header button, caption, field name, OK)
    ''' gets its box on the patient screen below Patient Notes, where scrolling brings it into view;
    ''' a value typed in it is saved with a new patient and shown when that patient is opened again.
    ''' An Insurance dropdown field's chosen item is saved with a new insurance and shown again.
    ''' </summary>
    <Fact>
    Public Sub PatientCustomFieldTypedSavedAndReadBack()
        TestDatabase.GrantAllRights()
        Dim frmFields As frmCustomFields = MainWindow.ClickItem(MainForm.cmdCustomFields)
        ClickHeaderButton(frmFields.lcgFlxFields, 0)
        frmFields.txtCaption.Text = "Favorite Color"
        frmFields.txtFieldName.Text = "FavColor"
        Pump(200)
        frmFields.cmdDetailsOK.PerformClick()
        frmFields.Close()
        Dim iPt As Integer
        Using frm As frmPatient = OpenPatients()
            Dim lc As DevExpress.XtraLayout.LayoutControl = frm.LayoutControlPatients
            Dim txt As Control = lc.GetControlByName("txtFavColor")
            Assert.True(lc.Items.FindByName("lciFavColor").Bounds.Top >= frm.lcgPatientNotes.Bounds.Bottom)
            lc.ScrollControlIntoView(txt)
            Pump()
            Assert.True(lc.ClientRectangle.Contains(txt.Bounds), txt.Bounds.ToString & " outside " & lc.ClientRectangle.ToString)
            frm.cmdSave.Enabled = False
            frm.cmdAdd.PerformClick()
            frm.txtLastName.Text = "Hue"
            frm.txtFirstName.Text = "Hana"
            frm.dtpDOB.EditValue = New Date(1990, 7, 8)
            txt.Text = "Teal"
            Assert.Empty(Errors(Sub() frm.cmdSave.PerformClick()))
            iPt = CInt(Scalar("SELECT UID FROM PATIENT WHERE LNAME='Hue'"))
            Assert.Equal("Teal", Scalar("SELECT FavColor FROM PATIENT WHERE UID=@P0", iPt))
            frm.Close()
        End Using
        ' opened for that patient, as Billing opens a bill's patient
        Using frm As New frmPatient(iPt)
            frm.MdiParent = MainForm()
            Assert.Empty(Errors(Sub()
                                    frm.Show()
                                    WaitFor(Function() Not frm.tmrGo.Enabled)
                                End Sub))
            Assert.Equal("Teal", frm.LayoutControlPatients.GetControlByName("txtFavColor").Text)
            frm.cmdSave.Enabled = False
            frm.Close()
        End Using

        ' an Insurance field, a dropdown of text items: the item picked is saved with a new insurance
        ' and shown when Insurance is opened again
        frmFields = MainWindow.ClickItem(MainForm.cmdCustomFields)
        frmFields.cboDataEntryForm.SelectedIndex = 2
        ClickHeaderButton(frmFields.lcgFlxFields, 0)
        frmFields.txtCaption.Text = "Network"
        frmFields.txtFieldName.Text = "NetworkTier"
        frmFields.cboControlType.SelectedIndex = 1
        frmFields.txtComboboxItems.Text = "In" & vbCrLf & "Out"
        Pump(200)
        frmFields.cmdDetailsOK.PerformClick()
        frmFields.Close()
        Using frm As frmInsurance = MainWindow.ClickItem(MainForm.mnuInsurance)
            Pump(300)
            frm.cmdAdd.PerformClick()
            frm.txtQCode.Text = "INETW"
            frm.txtInsName.Text = "Network Mutual"
            Dim cbo As DevExpress.XtraEditors.ComboBoxEdit = frm.layoutControlInsurance.GetControlByName("cboNetworkTier")
            Assert.NotNull(cbo)
            cbo.SelectedIndex = 1
            Assert.Empty(Errors(Sub() frm.cmdSave.PerformClick()))
            frm.Close()
        End Using
        Assert.Equal("Out", Convert.ToString(Scalar("SELECT NetworkTier FROM INSURANCE WHERE QCODE='INETW'")))
        Using frm As frmInsurance = MainWindow.ClickItem(MainForm.mnuInsurance)
            Pump(300)
            Do Until frm.txtQCode.Text = "INETW" OrElse Not frm.cmdNext.Enabled
                frm.cmdNext.PerformClick()
            Loop
            Assert.Equal("Out", frm.layoutControlInsurance.GetControlByName("cboNetworkTier").Text)
            frm.Close()
        End Using
    End Sub

End Class
