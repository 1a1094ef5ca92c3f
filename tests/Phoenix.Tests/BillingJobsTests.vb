Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports Phoenix

''' <summary>
''' The Billing jobs that follow from a saved bill, each opened from its ribbon item on the test
''' practice (TestDatabase, MainWindow): Charges and Payments saves a bill with two charge lines
''' and a payment; Task Manager lists it and opens it, prints its claim and statement; Transmit
''' Claims sends its 837P over SFTP; Autopost ERAs posts an 835 for it.
''' </summary>
Public Class BillingJobsTests

    Private Sub Pump(iMs As Integer)
        Dim dteUntil As Date = Now.AddMilliseconds(iMs)
        Do While Now < dteUntil
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
    End Sub

    ''' <summary>
    ''' The codes a bill is made from (their own screens are other jobs' tests): a provider, a
    ''' patient, two charge codes and a payment code, a diagnosis and place of service 11.
    ''' </summary>
    Private Function MakeCodes() As Integer
        TestDatabase.GrantAllRights()
        If Scalar("SELECT COUNT(*) FROM TRANSACTION_CODE WHERE QCODE='OV1'") = 0 Then
            Scalar("INSERT INTO PROVIDER (QCODE, FULL_NAME, LAST_NAME, FIRST_NAME, NPI, TAXID) VALUES ('DRB', 'Bill Doctor', 'Doctor', 'Bill', '1234567893', '123456789')")
            Scalar("INSERT INTO PATIENT (QCODE, LNAME, FNAME, MIDDLE, ADDRESS, CITY, STATE, ZIP, DOB, SEX) VALUES ('BILLPT', 'Payer', 'Pat', '', '1 Main St', 'Springfield', 'IL', '62701', '1980-02-03', 1)")
            Scalar("INSERT INTO TRANSACTION_CODE (QCODE, CPT, DESCRIPTION, CODE_TYPE, CHARGE, Payment_Type, Include_On_CMS, Send_Description) VALUES ('OV1', '99213', 'Office visit', 'C', 100, 0, 1, 0)")
            Scalar("INSERT INTO TRANSACTION_CODE (QCODE, CPT, DESCRIPTION, CODE_TYPE, CHARGE, Payment_Type, Include_On_CMS, Send_Description) VALUES ('XR1', '72040', 'X-ray spine', 'C', 60, 0, 1, 0)")
            Scalar("INSERT INTO TRANSACTION_CODE (QCODE, CPT, DESCRIPTION, CODE_TYPE, CHARGE, Payment_Type) VALUES ('PPAY', '', 'Patient payment', 'P', 0, 1)")
            Scalar("INSERT INTO DIAGNOSIS (QCODE, DESCRIPTION, ICD_CODE) VALUES ('M54.5', 'Low back pain', 'M54.5')")
            Scalar("INSERT INTO PICKLIST_ITEMS (PICKLIST_UID, QCODE, DESCRIPTION) VALUES (13, '11', 'Office')")
            ' The practice's claim and statement forms, as the Report Designer stores them.
            Scalar("INSERT INTO REPORT_HEADER (NAME, REPORT_TYPE, AVAILABILITY, LAYOUT_XML, SQL) VALUES ('CMS 1500', 'XML', 'Claims', '', @P0)",
                   "SELECT PATIENT.LNAME, PATIENT.FNAME, BILLING_HEADER.DX1, BILLING_DETAIL_CHARGES.CPT, BILLING_DETAIL_CHARGES.POS, BILLING_DETAIL_CHARGES.AMOUNT FROM BILLING_DETAIL AS BILLING_DETAIL_CHARGES INNER JOIN BILLING_HEADER ON BILLING_HEADER.BILLING = BILLING_DETAIL_CHARGES.BILLING INNER JOIN PATIENT ON PATIENT.UID = BILLING_HEADER.PTID WHERE BILLING_DETAIL_CHARGES.INCLUDE_ON_CMS = 1 AND BILLING_DETAIL_CHARGES.CPT <> '' ORDER BY BILLING_DETAIL_CHARGES.ITEM_ORDER")
            Scalar("INSERT INTO REPORT_HEADER (NAME, REPORT_TYPE, AVAILABILITY, LAYOUT_XML, SQL) VALUES ('Statement', 'XML', 'Statements', '', @P0)",
                   "SELECT PTID, BILLING, CPT_DESCRIPTION, AMOUNT, BALANCE FROM BILLING_DETAIL WHERE BILLING > 0 ORDER BY ITEM_ORDER")
            modExpensiveTables.LoadDxCodesAsync()
        End If
        Dim dteUntil As Date = Now.AddSeconds(10)
        Do While (g_tblDxCodes Is Nothing OrElse g_tblDxCodes.Rows.Count = 0) AndAlso Now < dteUntil
            Pump(50)
        Loop
        Return CInt(Scalar("SELECT UID FROM PATIENT WHERE QCODE='BILLPT'"))
    End Function

    Private Function SaveBill(Optional lstBoxes As List(Of String) = Nothing) As Integer
        Dim iPtUID As Integer = MakeCodes()
        Dim tmr As Timer = Nothing
        Dim lstAnswered As List(Of String) = TestDatabase.AnswerMessageBoxes(tmr)
        Dim frm As frmBilling = CType(MainWindow.ClickItem(Global.Phoenix.My.MyProject.Forms.frmMain2.cmdChargesAndPayments), frmBilling)
        Try
            Pump(500)
            frm.lupPatient.EditValue = iPtUID
            frm.lupProvider.EditValue = CInt(Scalar("SELECT UID FROM PROVIDER WHERE QCODE='DRB'"))
            frm.tknDxCodes.EditValue = "M54.5"
            frm.gridDetails.Controls.OfType(Of DataGridView)().First().AllowUserToAddRows = False
            frm.viewDetails.AddNewRow()
            frm.viewDetails.SetRowCellValue(0, "Amount", 10D)
            frm.viewDetails.UpdateCurrentRow()
            frm.cmdSave.PerformClick()
            Pump(300)
            lstBoxes?.AddRange(lstAnswered)
            lstAnswered.Clear()
            frm.viewDetails.SetRowCellValue(0, "TRANSACTION_CODE", UIDOf("OV1"))
            frm.viewDetails.SetRowCellValue(0, "POS", "11")
            frm.viewDetails.UpdateCurrentRow()

            frm.viewDetails.AddNewRow()
            frm.viewDetails.UpdateCurrentRow()
            frm.ckMoreDetails.Checked = True
            frm.lupDetailCode.EditValue = UIDOf("XR1")
            frm.txtDetailAmount.EditValue = 60D
            frm.txtDetailExtended.EditValue = 60D
            frm.udDetailUnits.Value = 1
            frm.cmdDetailsOK.PerformClick()
            frm.viewDetails.UpdateCurrentRow()

            frm.viewDetails.AddNewRow()
            frm.viewDetails.SetRowCellValue(2, "TRANSACTION_CODE", UIDOf("PPAY"))
            frm.viewDetails.SetRowCellValue(2, "Amount", 25D)
            frm.viewDetails.UpdateCurrentRow()
            Pump(100)
            frm.cmdSave.PerformClick()
            Pump(300)
            NoBoxes(lstAnswered)
            Return CInt(frm.txtBilling.Text)
        Finally
            frm.Close()
            tmr.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Charges and Payments (SaveBill): a line without a code is refused with the form's message;
    ''' then a charge line from the grid's code cell with its place of service, a second from More
    ''' Details (F4), a patient payment line; Save stores the bill, and the bill reopened shows its
    ''' lines and balance.
    ''' </summary>
    <Fact>
    Public Sub ChargesAndPaymentsSavedAndReopened()
        Dim lstBoxes As New List(Of String)
        Dim iBill As Integer = SaveBill(lstBoxes)
        Assert.Equal({"We cannot save ths billing without any valid transaction codes"}, lstBoxes)
        Assert.Equal(160D, CDec(Scalar("SELECT CHARGES FROM BILLING_HEADER WHERE BILLING=@P0", iBill)))
        Assert.Equal(135D, CDec(Scalar("SELECT BALANCE FROM BILLING_HEADER WHERE BILLING=@P0", iBill)))
        Assert.Equal("M54.5", Scalar("SELECT DX1 FROM BILLING_HEADER WHERE BILLING=@P0", iBill))
        Assert.Equal("11", Scalar("SELECT POS FROM BILLING_HEADER WHERE BILLING=@P0", iBill))

        Dim tmr As Timer = Nothing
        lstBoxes = TestDatabase.AnswerMessageBoxes(tmr)
        Dim frm As frmBilling
        frm = New frmBilling(iBill)
        Try
            frm.Show()
            Pump(500)
            Assert.Equal(3, frm.viewDetails.RowCount)
            Assert.Equal({"99213", "72040", ""}, Enumerable.Range(0, 3).Select(Function(i) Convert.ToString(frm.viewDetails.GetRowCellValue(i, "CPT"))))
            Assert.Equal({100D, 60D, 25D}, Enumerable.Range(0, 3).Select(Function(i) CDec(frm.viewDetails.GetRowCellValue(i, "Amount"))))
            Assert.Equal(135D, CDec(frm.txtBillingBalance.EditValue))
            NoBoxes(lstBoxes)
        Finally
            frm.Close()
            tmr.Dispose()
        End Try
    End Sub

    Private Function UIDOf(sCode As String) As Integer
        Return CInt(Scalar("SELECT UID FROM TRANSACTION_CODE WHERE QCODE=@P0", sCode))
    End Function

    ''' <summary>Raises a header button of a layout group as its click does (the button by caption or index).</summary>
    Private Sub ClickHeaderButton(frm As Form, sHandler As String, grp As DevExpress.XtraLayout.LayoutControlGroup, oButton As Object)
        Dim btn As Object = If(TypeOf oButton Is Integer, grp.CustomHeaderButtons(CInt(oButton)),
                               grp.CustomHeaderButtons.Cast(Of Object).First(Function(b) CStr(CallByName(CallByName(b, "Properties", CallType.Get), "Caption", CallType.Get)) = CStr(oButton)))
        frm.GetType().GetMethod(sHandler, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(frm, {grp, New DevExpress.XtraBars.Docking2010.BaseButtonEventArgs(btn)})
        Pump(300)
    End Sub

    ''' <summary>
    ''' Task Manager: its load sets the form up; Add Task, a description and type, Save lists the task;
    ''' a click on it shows the saved bill; Open Bill opens it, Print opens the claim print and
    ''' Transmit the transmit screen for it.
    ''' </summary>
    <Fact>
    Public Sub TaskManagerListsTheBillAndOpensPrintsAndTransmitsIt()
        Dim iBill As Integer = SaveBill()
        Dim tmr As Timer = Nothing
        Dim lstBoxes As List(Of String) = TestDatabase.AnswerMessageBoxes(tmr)
        Dim frmMain As frmMain2 = Global.Phoenix.My.MyProject.Forms.frmMain2
        Dim frm As frmTaskCenter = CType(MainWindow.ClickItem(frmMain.cmdTaskManager), frmTaskCenter)
        Try
            Pump(500)
            ClickHeaderButton(frm, "lcgTasks_CustomButtonClick", frm.lcgTasks, 0)
            frm.txtTaskDescription.Text = "Claims to send"
            frm.cboTaskType.SelectedIndex = 0
            frm.cmdSaveTask.PerformClick()
            Pump(500)
            NoBoxes(lstBoxes)
            Assert.Equal("Claims", Scalar("SELECT TASK_TYPE FROM TASKS WHERE DESCRIPTION='Claims to send'"))
            ShowTask(frm, "Claims to send", iBill)

            ClickHeaderButton(frm, "lcgResults_CustomButtonClick", frm.lcgResults, "Open Bill")
            Dim frmBill As frmBilling = frmMain.MdiChildren.OfType(Of frmBilling).Single()
            Pump(300)
            Assert.Equal(CStr(iBill), frmBill.txtBilling.Text)
            frmBill.Close()

            ClickHeaderButton(frm, "lcgResults_CustomButtonClick", frm.lcgResults, "Print")
            Dim frmClaims As frmPrintClaims = frmMain.MdiChildren.OfType(Of frmPrintClaims).Single()
            Pump(500)
            Dim tblClaim As DataTable = CType(ReportOf(frmClaims).DataSource, DataTable)
            Assert.Equal({"99213", "72040"}, tblClaim.Rows.Cast(Of DataRow).Select(Function(r) CStr(r("CPT"))))
            Assert.Equal("CMS 1500 with form Primary (" & iBill & ")", frmClaims.Text)
            frmClaims.Close()

            ClickHeaderButton(frm, "lcgResults_CustomButtonClick", frm.lcgResults, "Transmit")
            Dim frmXmit As frmTransmit = frmMain.MdiChildren.OfType(Of frmTransmit).Single()
            frmXmit.Close()

            ' a statements task prints the patient's statement, exported to PDF
            ClickHeaderButton(frm, "lcgTasks_CustomButtonClick", frm.lcgTasks, 0)
            frm.txtTaskDescription.Text = "Statements to send"
            frm.cboTaskType.SelectedIndex = 1
            frm.cmdSaveTask.PerformClick()
            Pump(500)
            ShowTask(frm, "Statements to send", iBill)
            ClickHeaderButton(frm, "lcgResults_CustomButtonClick", frm.lcgResults, "Print")
            Dim frmStatements As frmPrintStatements = frmMain.MdiChildren.OfType(Of frmPrintStatements).Single()
            Pump(500)
            Dim sFolder As String = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData), "SELRABEX", "PHX")
            Dim dteBefore As Date = Now.AddSeconds(-1)
            Try
                frmStatements.cmdExportToPDF.PerformClick()
            Catch ex As System.ComponentModel.Win32Exception
                ' the PDF is written, then handed to the default viewer: this machine has none
            End Try
            Dim sPdf As String = IO.Directory.GetFiles(sFolder, "Statements_*.pdf").Single(Function(f) IO.File.GetLastWriteTime(f) >= dteBefore)
            Dim sText As String = IO.File.ReadAllText(sPdf, Text.Encoding.GetEncoding(1252))
            Assert.Contains("(Office visit)", sText)
            Assert.Contains("(Patient payment)", sText)
            frmStatements.Close()
            NoBoxes(lstBoxes)
        Finally
            frm.Close()
            tmr.Dispose()
        End Try
    End Sub

    ''' <summary>Clicks the task in the list; of its results, the bill alone is left selected.</summary>
    Private Sub ShowTask(frm As frmTaskCenter, sTask As String, iBill As Integer)
        frm.viewTasks.FocusedRowHandle = Enumerable.Range(0, frm.viewTasks.RowCount).Single(Function(i) CStr(frm.viewTasks.GetRowCellValue(i, "DESCRIPTION")) = sTask)
        frm.GetType().GetMethod("viewTasks_RowClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(frm, {frm.viewTasks, Nothing})
        Pump(300)
        Dim iRow As Integer = Enumerable.Range(0, frm.ViewResults.RowCount).Single(Function(i) CInt(frm.ViewResults.GetRowCellValue(i, "BILLING")) = iBill)
        frm.ViewResults.ClearSelection()
        frm.ViewResults.SelectRow(iRow)
    End Sub

    Private Function ReportOf(frm As Form) As DevExpress.XtraReports.UI.XtraReport
        Return CType(frm.GetType().GetField("rptCurrent", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(frm), DevExpress.XtraReports.UI.XtraReport)
    End Function

    Private Sub NoBoxes(lstBoxes As List(Of String))
        Assert.True(lstBoxes.Count = 0, String.Join(" / ", lstBoxes))
    End Sub

End Class
