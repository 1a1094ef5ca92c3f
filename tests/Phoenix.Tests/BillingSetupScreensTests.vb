Imports Phoenix

''' <summary>
''' The Billing setup screens save, reopen and edit their records: each job is opened from the main
''' window on the test practice (TestDatabase), filled through its own controls, saved with its own
''' button and read back from the database and from the form opened again.
''' </summary>
Public Class BillingSetupScreensTests

    Private Shared Function Code(sPrefix As String) As String
        Return sPrefix & New Random().Next(10000, 99999).ToString
    End Function

    ''' <summary>Answers every message box with its first button until tmr is disposed; collects their texts.</summary>
    Private Shared Function Answer(ByRef tmr As Timer) As List(Of String)
        Return TestDatabase.AnswerMessageBoxes(tmr)
    End Function

    ''' <summary>Saves a new transaction code on Transaction Codes and returns its UID.</summary>
    Private Shared Function NewTransactionCode(sCode As String, sDescription As String) As Integer
        Dim frm As frmTransactionCodes = MainWindow.ClickItem(Global.Phoenix.My.MyProject.Forms.frmMain2.cmdTransactionCodes)
        frm.lupQCODE.Text = sCode
        frm.txtDescription.Text = sDescription
        frm.cmdSave.PerformClick()
        frm.Close()
        Return CInt(Scalar("SELECT UID FROM TRANSACTION_CODE WHERE QCODE=@P0", sCode))
    End Function

    ''' <summary>
    ''' Transaction Codes: an existing code given another code's quick code is refused by the
    ''' duplicate check, whose message names the other code's description; nothing is written.
    ''' </summary>
    <Fact>
    Public Sub TransactionCodeEditedToTakenCodeRefused()
        TestDatabase.OpenPractice()
        Dim sFirst As String = Code("TCA"), sSecond As String = Code("TCB")
        Dim tmr As Timer = Nothing
        Dim lstMsgs As List(Of String) = Answer(tmr)
        Try
            Dim frm As frmTransactionCodes = MainWindow.ClickItem(Global.Phoenix.My.MyProject.Forms.frmMain2.cmdTransactionCodes)
            frm.lupQCODE.Text = sFirst
            frm.txtDescription.Text = "Flu shot"
            frm.cmdSave.PerformClick()
            frm.cmdAdd.PerformClick()
            frm.lupQCODE.Text = sSecond
            frm.txtDescription.Text = "Tetanus shot"
            frm.cmdSave.PerformClick()
            frm.Close()
            Assert.Empty(lstMsgs)
            Dim iFirst As Integer = CInt(Scalar("SELECT UID FROM TRANSACTION_CODE WHERE QCODE=@P0", sFirst))

            frm = MainWindow.ClickItem(Global.Phoenix.My.MyProject.Forms.frmMain2.cmdTransactionCodes)
            frm.lupQCODE.EditValue = iFirst
            Assert.Equal("Flu shot", frm.txtDescription.Text)
            ' typed in lower case, the other code's text is no row of the lookup; the database compares without case
            frm.lupQCODE.Text = sSecond.ToLower()
            frm.txtDescription.Text = "Flu shot, adult"
            frm.cmdSave.PerformClick()
            frm.Close()
            Assert.Single(lstMsgs)
            Assert.Contains("Tetanus shot", lstMsgs(0))
            Assert.Equal(sFirst, Scalar("SELECT QCODE FROM TRANSACTION_CODE WHERE UID=@P0", iFirst))
        Finally
            tmr.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Fee Schedules: Add clears the form for a new schedule, which is saved; a fee for a
    ''' transaction code added to it straight away is stored under that schedule and shows again
    ''' when the schedule is reopened; on Transaction Codes a fee row added for one of the
    ''' schedule's date ranges and edited to the other is stored under it, and a double-click on the
    ''' row fills the row's POS box, not the code's.
    ''' </summary>
    <Fact>
    Public Sub FeeScheduleAddedWithFeeAndReopened()
        TestDatabase.OpenPractice()
        Dim sCode As String = Code("ZFS"), sTC As String = Code("FTC")
        Dim tmr As Timer = Nothing
        Dim lstMsgs As List(Of String) = Answer(tmr)
        Try
            Dim iTC As Integer = NewTransactionCode(sTC, "Fee test code")
            Dim frm As frmFeeSchedules = MainWindow.ClickItem(Global.Phoenix.My.MyProject.Forms.frmMain2.cmdFeeScedules)
            frm.cmdAdd.PerformClick()
            Assert.Equal(1, frm.flxDates.Rows.Count)
            frm.txtQCode.Text = sCode
            frm.txtFeeScheduleName.EditValue = "Hand fees"
            frm.cmdSave.PerformClick()
            Dim iFee As Integer = CInt(Scalar("SELECT UID FROM FEE_HEADER WHERE QCODE=@P0", sCode))

            ' the group's Add button, as the layout raises it
            Dim btnAdd As Object = frm.lcgFeeSchedule.CustomHeaderButtons(0)
            GetType(frmFeeSchedules).GetMethod("lcgFeeSchedule_CustomButtonClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(frm, {frm.lcgFeeSchedule, New DevExpress.XtraBars.Docking2010.BaseButtonEventArgs(btnAdd)})
            frm.lupTransactionCode.EditValue = iTC
            frm.txtCharge.EditValue = 85
            frm.cmdFSDOK.PerformClick()
            frm.Close()
            Assert.Empty(lstMsgs)
            Assert.Equal(85D, CDec(Scalar("SELECT CHARGE FROM FEE_DETAIL WHERE FEE_UID=@P0 AND TC_UID=@P1", iFee, iTC)))

            frm = MainWindow.ClickItem(Global.Phoenix.My.MyProject.Forms.frmMain2.cmdFeeScedules)
            frm.cmdLast.PerformClick()
            Application.DoEvents()
            Assert.Equal("Hand fees", frm.txtFeeScheduleName.Text)
            Assert.Contains(frm.flxFeeScheduleDetails.Rows.Cast(Of DataGridViewRow).SelectMany(Function(r) r.Cells.Cast(Of DataGridViewCell)), Function(c) Convert.ToString(c.Value) = sTC)

            ' an effective date range added, then edited to end later: the range is not an overlap with itself
            Dim oDatesClick As Reflection.MethodInfo = GetType(frmFeeSchedules).GetMethod("lcgEffectiveDates_CustomButtonClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
            oDatesClick.Invoke(frm, {frm.lcgEffectiveDates, New DevExpress.XtraBars.Docking2010.BaseButtonEventArgs(frm.lcgEffectiveDates.CustomHeaderButtons(0))})
            frm.dteStart.EditValue = #1/1/2026#
            frm.dteEnd.EditValue = #6/30/2026#
            frm.cmdDateEditOK.PerformClick()
            Dim iRange As Integer = CInt(Scalar("SELECT UID FROM FEE_DATES WHERE FEE_UID=@P0", iFee))
            frm.flxDates.CurrentCell = frm.flxDates.Rows(0).Cells(0)
            oDatesClick.Invoke(frm, {frm.lcgEffectiveDates, New DevExpress.XtraBars.Docking2010.BaseButtonEventArgs(frm.lcgEffectiveDates.CustomHeaderButtons(1))})
            frm.dteEnd.EditValue = #12/31/2026#
            frm.cmdDateEditOK.PerformClick()
            ' the year before as a second range, for the fee row on Transaction Codes below
            oDatesClick.Invoke(frm, {frm.lcgEffectiveDates, New DevExpress.XtraBars.Docking2010.BaseButtonEventArgs(frm.lcgEffectiveDates.CustomHeaderButtons(0))})
            frm.dteStart.EditValue = #1/1/2025#
            frm.dteEnd.EditValue = #12/31/2025#
            frm.cmdDateEditOK.PerformClick()
            frm.Close()
            Assert.Empty(lstMsgs)
            Assert.Equal(#12/31/2026#, CDate(Scalar("SELECT END_DATE FROM FEE_DATES WHERE UID=@P0", iRange)))
            Dim iFirstRange As Integer = CInt(Scalar("SELECT UID FROM FEE_DATES WHERE FEE_UID=@P0 AND START_DATE=@P1", iFee, #1/1/2025#))

            ' Transaction Codes: a fee schedule row added on a code (Office POS) for the 2025 range
            Dim sDatedTC As String = Code("TFS")
            Dim frmCodes As frmTransactionCodes = MainWindow.ClickItem(Global.Phoenix.My.MyProject.Forms.frmMain2.cmdTransactionCodes)
            frmCodes.cmdAdd.PerformClick()
            frmCodes.lupQCODE.Text = sDatedTC
            frmCodes.txtDescription.Text = "Dated fee code"
            frmCodes.lupPOS.EditValue = "11"
            frmCodes.cmdSave.PerformClick()
            Dim iDatedTC As Integer = CInt(Scalar("SELECT UID FROM TRANSACTION_CODE WHERE QCODE=@P0", sDatedTC))
            frmCodes.lupQCODE.EditValue = iDatedTC
            Dim oFeeClick As Reflection.MethodInfo = GetType(frmTransactionCodes).GetMethod("lcgFeeSchedules_CustomButtonClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
            oFeeClick.Invoke(frmCodes, {frmCodes.lcgFeeSchedules, New DevExpress.XtraBars.Docking2010.BaseButtonEventArgs(frmCodes.lcgFeeSchedules.CustomHeaderButtons(0))})
            frmCodes.lupFeeScheduleName.EditValue = iFee
            frmCodes.lupFeeScheduleEffectiveDate.EditValue = iFirstRange
            frmCodes.txtFeeScheduleCharge.EditValue = 40
            frmCodes.lupFeeSchedulePOS.EditValue = "12"
            frmCodes.cmdFSDOK.PerformClick()
            Assert.Equal(iFirstRange, CInt(Scalar("SELECT DATE_UID FROM FEE_DETAIL WHERE TC_UID=@P0", iDatedTC)))

            ' Edit: the row moved to the schedule's other effective date
            frmCodes.flxFeeSchedules.Rows(0).Selected = True
            oFeeClick.Invoke(frmCodes, {frmCodes.lcgFeeSchedules, New DevExpress.XtraBars.Docking2010.BaseButtonEventArgs(frmCodes.lcgFeeSchedules.CustomHeaderButtons(1))})
            frmCodes.lupFeeScheduleEffectiveDate.EditValue = iRange
            frmCodes.cmdFSDOK.PerformClick()
            Assert.Empty(lstMsgs)
            Assert.Equal(iRange, CInt(Scalar("SELECT DATE_UID FROM FEE_DETAIL WHERE TC_UID=@P0", iDatedTC)))

            ' a double-click on the row fills the row's boxes only
            frmCodes.flxFeeSchedules.Rows(0).Selected = True
            GetType(frmTransactionCodes).GetMethod("flxFeeSchedules_CellDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(frmCodes, {frmCodes.flxFeeSchedules, New DataGridViewCellEventArgs(0, 0)})
            Assert.Equal("12", CStr(frmCodes.lupFeeSchedulePOS.EditValue))
            Assert.Equal("11", CStr(frmCodes.lupPOS.EditValue))
            Assert.False(frmCodes.cmdSave.Enabled)
            frmCodes.Close()
            Assert.Empty(lstMsgs)
            Assert.Equal("11", CStr(Scalar("SELECT POS FROM TRANSACTION_CODE WHERE UID=@P0", iDatedTC)))
        Finally
            tmr.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Providers: a saved provider opened and edited keeps the edit when opened again; an ID
    ''' exception on it keeps its SSN, Tax ID, group status and Tax ID choice when edited.
    ''' </summary>
    <Fact>
    Public Sub ProviderEditedAndReopened()
        TestDatabase.OpenPractice()
        Dim sCode As String = Code("PRV")
        Dim tmr As Timer = Nothing
        Dim lstMsgs As List(Of String) = Answer(tmr)
        Try
            Dim frm As frmProvider = MainWindow.ClickItem(Global.Phoenix.My.MyProject.Forms.frmMain2.mnuProviders)
            frm.lupQCODE.Text = sCode
            frm.txtLastName.Text = "Edited"
            frm.txtFirstName.Text = "Eve"
            frm.txtFullName.Text = "Eve Edited MD"
            frm.cmdSave.PerformClick()
            frm.Close()

            frm = MainWindow.ClickItem(Global.Phoenix.My.MyProject.Forms.frmMain2.mnuProviders)
            frm.lupQCODE.EditValue = CInt(Scalar("SELECT UID FROM PROVIDER WHERE QCODE=@P0", sCode))
            frm.txtNPI.Text = "1234567893"
            frm.cmdSave.PerformClick()
            frm.Close()
            Assert.Empty(lstMsgs)
            Assert.Equal(1, CInt(Scalar("SELECT COUNT(*) FROM PROVIDER WHERE QCODE=@P0", sCode)))
            Assert.Equal("1234567893", Scalar("SELECT NPI FROM PROVIDER WHERE QCODE=@P0", sCode))

            frm = MainWindow.ClickItem(Global.Phoenix.My.MyProject.Forms.frmMain2.mnuProviders)
            frm.lupQCODE.EditValue = CInt(Scalar("SELECT UID FROM PROVIDER WHERE QCODE=@P0", sCode))
            Assert.Equal("Eve Edited MD", frm.txtFullName.Text)
            Assert.Equal("1234567893", frm.txtNPI.Text)
            frm.Close()

            ' an ID exception added with its SSN, Tax ID, group status and Tax ID choice, then edited
            ' on a freshly opened screen (only its ID 1 changed), keeps those four values
            Dim iProvider As Integer = CInt(Scalar("SELECT UID FROM PROVIDER WHERE QCODE=@P0", sCode))
            Dim sAdded As String = ""
            Dim sSQL As String = "SELECT SSN + '|' + TAXID + '|' + CONVERT(VARCHAR(10), ENTITY_TYPE) + '|' + CONVERT(VARCHAR(10), USE_TAX_ID) FROM ID_EXCEPTIONS WHERE PROVIDER_UID=" & iProvider
            For Each sStep As String In {"add", "edit"}
                frm = MainWindow.ClickItem(Global.Phoenix.My.MyProject.Forms.frmMain2.mnuProviders)
                Pump(300)
                frm.lupQCODE.EditValue = iProvider
                Dim oHandler As [Delegate] = CType(GetType(DevExpress.XtraLayout.LayoutGroup).GetField("CustomButtonClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(frm.lcgIDExceptions), [Delegate])
                If sStep = "add" Then
                    oHandler.DynamicInvoke(frm.lcgIDExceptions, New DevExpress.XtraBars.Docking2010.BaseButtonEventArgs(frm.lcgIDExceptions.CustomHeaderButtons(0)))
                    Pump(300)
                    frm.txtExID1.Text = "EXC1"
                    frm.txtExSSN.Text = "123456789"
                    frm.txtExTaxID.Text = "987654321"
                    frm.cboExGroupStatus.SelectedIndex = 1
                    frm.cboExUseTaxID.SelectedIndex = 1
                Else
                    frm.flxIDExceptions.Rows(0).Selected = True
                    oHandler.DynamicInvoke(frm.lcgIDExceptions, New DevExpress.XtraBars.Docking2010.BaseButtonEventArgs(frm.lcgIDExceptions.CustomHeaderButtons(2)))
                    Pump(300)
                    Assert.Equal("EXC1", frm.txtExID1.Text)
                    frm.txtExID1.Text = "EXC2"
                End If
                frm.cmdExOK.PerformClick()
                frm.cmdSave.PerformClick()
                frm.Close()
                If sStep = "add" Then sAdded = CStr(Scalar(sSQL))
            Next
            Assert.Empty(lstMsgs)
            Assert.Matches("^123-?45-?6789\|98-?7654321\|2\|1$", sAdded)
            Assert.Equal("EXC2", Scalar("SELECT ID1 FROM ID_EXCEPTIONS WHERE PROVIDER_UID=" & iProvider))
            Assert.Equal(sAdded, Scalar(sSQL))
        Finally
            tmr.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Facilities (frmAddresses "F"): two entries without Address 1 are both saved; a third with
    ''' the first one's quick code is refused with a message naming the first one.
    ''' </summary>
    <Fact>
    Public Sub FacilityDuplicateQuickCodeRefused()
        TestDatabase.OpenPractice()
        Dim sFirst As String = Code("FAC"), sSecond As String = Code("FAD")
        Dim tmr As Timer = Nothing
        Dim lstMsgs As List(Of String) = Answer(tmr)
        Try
            Dim frm As frmAddresses = MainWindow.ClickItem(Global.Phoenix.My.MyProject.Forms.frmMain2.mnuFacilities)
            For Each sEntry As String In {sFirst & "|North Clinic", sSecond & "|South Clinic", sFirst & "|East Clinic"}
                frm.cmdAdd.PerformClick()
                frm.txtQCode.Text = sEntry.Split("|"c)(0)
                frm.txtFullName.Text = sEntry.Split("|"c)(1)
                frm.cmdSave.PerformClick()
            Next
            frm.Close()
            Assert.Contains(lstMsgs, Function(s) s.Contains("has already been used") AndAlso s.Contains("North Clinic"))
            Assert.Equal(2, CInt(Scalar("SELECT COUNT(*) FROM ADDRESS WHERE ADDRESS_TYPE='F' AND QCODE IN (@P0, @P1)", sFirst, sSecond)))
            Assert.Equal("North Clinic", Scalar("SELECT FULL_NAME FROM ADDRESS WHERE QCODE=@P0", sFirst))
        Finally
            tmr.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Practice: an edited name lights Save; the practice's name, NPI and tax id are saved and
    ''' shown when Practice is opened again.
    ''' </summary>
    <Fact>
    Public Sub PracticeSavedAndReopened()
        Dim frmMain As frmMain2 = Global.Phoenix.My.MyProject.Forms.frmMain2
        TestDatabase.OpenPractice()
        Dim sName As String = Code("Hand Practice ")
        Dim tmr As Timer = Nothing
        Dim lstMsgs As List(Of String) = Answer(tmr)
        Try
            Dim frm As frmPractice = MainWindow.ClickItem(frmMain.cmdPractice)
            Assert.False(frm.cmdSave.Enabled)
            frm.txtFullName.Text = sName
            frm.txtNPI.Text = "1234567893"
            frm.txtTaxID.Text = "123456789"
            Assert.True(frm.cmdSave.Enabled)
            frm.cmdSave.PerformClick()
            Assert.Empty(lstMsgs)
            Assert.Equal("1234567893", Scalar("SELECT NPI FROM PRACTICE WHERE NAME=@P0", sName))

            frm = MainWindow.ClickItem(frmMain.cmdPractice)
            Assert.Equal(sName, frm.txtFullName.Text)
            Assert.Equal("1234567893", frm.txtNPI.Text)
            frm.Close()
        Finally
            tmr.Dispose()
        End Try
    End Sub

    ''' <summary>Insurance: Inactive ticked is stored, shows ticked on reopening, and clearing it is stored; deleted from the first row, it is shown no more.</summary>
    <Fact>
    Public Sub InsuranceInactiveSavedAndReopened()
        TestDatabase.OpenPractice()
        Dim sCode As String = Code("0IN")
        Dim tmr As Timer = Nothing
        Dim lstMsgs As List(Of String) = Answer(tmr)
        Try
            Dim frm As frmInsurance = MainWindow.ClickItem(Global.Phoenix.My.MyProject.Forms.frmMain2.mnuInsurance)
            frm.cmdAdd.PerformClick()
            frm.txtQCode.Text = sCode
            frm.txtInsName.Text = "Closed Mutual"
            frm.chkInactive.Checked = True
            frm.cmdSave.PerformClick()
            frm.Close()
            Assert.Equal(1, CInt(Scalar("SELECT INACTIVE FROM INSURANCE WHERE QCODE=@P0", sCode)))

            frm = MainWindow.ClickItem(Global.Phoenix.My.MyProject.Forms.frmMain2.mnuInsurance)
            frm.cmdFirst.PerformClick()
            Assert.Equal(sCode, frm.txtQCode.Text)
            Assert.True(frm.chkInactive.Checked)
            frm.chkInactive.Checked = False
            frm.cmdSave.PerformClick()
            frm.Close()
            Assert.Empty(lstMsgs)
            Assert.Equal(0, CInt(Scalar("SELECT INACTIVE FROM INSURANCE WHERE QCODE=@P0", sCode)))

            ' deleted from the first row (Yes), it is shown no more
            frm = MainWindow.ClickItem(Global.Phoenix.My.MyProject.Forms.frmMain2.mnuInsurance)
            frm.cmdFirst.PerformClick()
            Assert.Equal(sCode, frm.txtQCode.Text)
            frm.cmdDelete.PerformClick()
            Assert.Null(Scalar("SELECT UID FROM INSURANCE WHERE QCODE=@P0", sCode))
            Assert.NotEqual(sCode, frm.txtQCode.Text)
            frm.Close()
        Finally
            tmr.Dispose()
        End Try
    End Sub

End Class
