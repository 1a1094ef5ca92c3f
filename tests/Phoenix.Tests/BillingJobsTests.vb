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
            modExpensiveTables.LoadDxCodesAsync()
        End If
        Dim dteUntil As Date = Now.AddSeconds(10)
        Do While (g_tblDxCodes Is Nothing OrElse g_tblDxCodes.Rows.Count = 0) AndAlso Now < dteUntil
            Pump(50)
        Loop
        Return CInt(Scalar("SELECT UID FROM PATIENT WHERE QCODE='BILLPT'"))
    End Function

    ''' <summary>
    ''' Charges and Payments: a line without a code is refused with the form's message; then the
    ''' patient and provider chosen, a diagnosis token, a charge line from the grid's code cell with
    ''' its place of service, a second from More Details (F4), a patient payment line; Save stores the
    ''' bill, and the bill reopened shows its lines and balance.
    ''' </summary>
    <Fact>
    Public Sub ChargesAndPaymentsSavedAndReopened()
        Dim iPtUID As Integer = MakeCodes()
        Dim tmr As Timer = Nothing
        Dim lstBoxes As List(Of String) = TestDatabase.AnswerMessageBoxes(tmr)
        Dim frm As frmBilling = CType(MainWindow.ClickItem(Global.Phoenix.My.MyProject.Forms.frmMain2.cmdChargesAndPayments), frmBilling)
        Dim iBill As Integer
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
            Assert.Equal({"We cannot save ths billing without any valid transaction codes"}, lstBoxes)
            lstBoxes.Clear()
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
            Try
                frm.cmdSave.PerformClick()
            Catch ex As Exception
                Throw New Exception(String.Join(" / ", lstBoxes), ex)
            End Try
            Pump(300)
            Assert.Empty(lstBoxes)
            iBill = CInt(frm.txtBilling.Text)
        Finally
            frm.Close()
        End Try
        Assert.Equal(160D, CDec(Scalar("SELECT CHARGES FROM BILLING_HEADER WHERE BILLING=@P0", iBill)))
        Assert.Equal(135D, CDec(Scalar("SELECT BALANCE FROM BILLING_HEADER WHERE BILLING=@P0", iBill)))
        Assert.Equal("M54.5", Scalar("SELECT DX1 FROM BILLING_HEADER WHERE BILLING=@P0", iBill))
        Assert.Equal("11", Scalar("SELECT POS FROM BILLING_HEADER WHERE BILLING=@P0", iBill))

        frm = New frmBilling(iBill)
        Try
            frm.Show()
            Pump(500)
            Assert.Equal(3, frm.viewDetails.RowCount)
            Assert.Equal({"99213", "72040", ""}, Enumerable.Range(0, 3).Select(Function(i) Convert.ToString(frm.viewDetails.GetRowCellValue(i, "CPT"))))
            Assert.Equal({100D, 60D, 25D}, Enumerable.Range(0, 3).Select(Function(i) CDec(frm.viewDetails.GetRowCellValue(i, "Amount"))))
            Assert.Equal(135D, CDec(frm.txtBillingBalance.EditValue))
            Assert.Empty(lstBoxes)
        Finally
            frm.Close()
            tmr.Dispose()
        End Try
    End Sub

    Private Function UIDOf(sCode As String) As Integer
        Return CInt(Scalar("SELECT UID FROM TRANSACTION_CODE WHERE QCODE=@P0", sCode))
    End Function

End Class
