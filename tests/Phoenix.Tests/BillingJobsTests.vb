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

    ''' <summary>
    ''' The codes a bill is made from, each through its own screen (SetupThroughScreens): a
    ''' provider, two charge codes and a payment code, a diagnosis, the practice's claim and
    ''' statement forms (Report Designer) and 837P (File Maker), the try clearing house's SFTP
    ''' connection (EDI Connections), the payer sending its claims there (Insurance) and a patient.
    ''' Place of service 11 is the seed's.
    ''' </summary>
    Private Function MakeCodes() As Integer
        TestDatabase.GrantAllRights()
        If Scalar("SELECT COUNT(*) FROM TRANSACTION_CODE WHERE QCODE='OV1'") = 0 Then
            SetupThroughScreens.lstBoxes.Clear()
            MakeProvider("DRB", "Bill", "Doctor", "1234567893", "123456789")
            MakeTransactionCode("OV1", "Office visit", 0, "99213", 100D)
            MakeTransactionCode("XR1", "X-ray spine", 0, "72040", 60D)
            MakeTransactionCode("PPAY", "Patient payment", 2)
            MakeDiagnosis("J02.9", "Acute pharyngitis")
            MakeReport("CMS 1500", "Claims", "SELECT PATIENT.LNAME, PATIENT.FNAME, BILLING_HEADER.DX1, BILLING_DETAIL_CHARGES.CPT, BILLING_DETAIL_CHARGES.POS, BILLING_DETAIL_CHARGES.AMOUNT FROM BILLING_DETAIL AS BILLING_DETAIL_CHARGES INNER JOIN BILLING_HEADER ON BILLING_HEADER.BILLING = BILLING_DETAIL_CHARGES.BILLING INNER JOIN PATIENT ON PATIENT.UID = BILLING_HEADER.PTID WHERE BILLING_DETAIL_CHARGES.INCLUDE_ON_CMS = 1 AND BILLING_DETAIL_CHARGES.CPT <> '' ORDER BY BILLING_DETAIL_CHARGES.ITEM_ORDER")
            MakeReport("Statement", "Statements", "SELECT PTID, BILLING, CPT_DESCRIPTION, AMOUNT, BALANCE FROM BILLING_DETAIL WHERE BILLING > 0 ORDER BY ITEM_ORDER")
            Dim iForm As Integer = MakeFileForm("Professional Claims 837P", "837P",
                "SELECT * FROM (SELECT BH.BILLING, CONVERT(DECIMAL(10,2), BH.CHARGES) AS CHARGES, BH.DX1, P.LNAME, P.FNAME, PR.LAST_NAME AS PROV_LAST, PR.FIRST_NAME AS PROV_FIRST, PR.NPI, PR.TAXID, I.NAME AS PAYER_NAME, I.CLAIM_PAYER_ID, " &
                "BD.ITEM_ORDER, BD.CPT, CONVERT(DECIMAL(10,2), BD.AMOUNT) AS AMOUNT, CONVERT(INT, BD.UNITS) AS UNITS, BD.DOS_FROM, BD.POS FROM BILLING_HEADER BH INNER JOIN PATIENT P ON P.UID = BH.PTID INNER JOIN PROVIDER PR ON PR.UID = BH.PROVIDER " &
                "INNER JOIN INSURANCE I ON I.UID = BH.PRI_INS INNER JOIN BILLING_DETAIL BD ON BD.BILLING = BH.BILLING AND BD.CPT <> '') AS CLAIM_LINES",
                {New String() {"Header", "{START OF FILE}", "0", "ISA*00*          *00*          *ZZ*PHXTEST        *ZZ*ACME01         *{DATEFORMAT(NOW,""yyMMdd"")}*{DATEFORMAT(NOW,""HHmm"")}*^*00501*{BATCH_ID}*0*T*:~GS*HC*PHXTEST*ACME01*{DATEFORMAT(NOW,""yyyyMMdd"")}*{DATEFORMAT(NOW,""HHmm"")}*{BATCH_ID}*X*005010X222A1~ST*837*0001*005010X222A1~BHT*0019*00*{BATCH_ID}*{DATEFORMAT(NOW,""yyyyMMdd"")}*{DATEFORMAT(NOW,""HHmm"")}*CH~NM1*41*2*PHOENIX TEST*****46*PHXTEST~NM1*40*2*ACME HEALTH*****46*ACME01~HL*1**20*1~NM1*85*2*[PROV_LAST]*[PROV_FIRST]****XX*[NPI]~REF*EI*[TAXID]~"},
                 New String() {"Claim", "[BILLING]", "1", "HL*2*1*22*0~NM1*IL*1*[LNAME]*[FNAME]~NM1*PR*2*[PAYER_NAME]*****PI*[CLAIM_PAYER_ID]~CLM*[BILLING]*[CHARGES]***[POS]:B:1*Y*A*Y*Y~HI*ABK:{AlphaNumericOnly([DX1])}~"},
                 New String() {"Line", "", "0", "LX*[ITEM_ORDER]~SV1*HC:[CPT]*[AMOUNT]*UN*[UNITS]***1~DTP*472*D8*{DATEFORMAT([DOS_FROM],""yyyyMMdd"")}~"},
                 New String() {"Trailer", "{END OF FILE}", "0", "SE*0*0001~GE*1*{BATCH_ID}~IEA*1*{BATCH_ID}~"}})
            Dim iEdi As Integer = MakeEdiConnection("TRYSFTP", "Try clearinghouse", "PHXTEST", "837P", "127.0.0.1", "2222", "phxtry", "phxtry-pw", EraFolder())
            Dim iIns As Integer = MakeInsurance("ACME", "Acme Health", "9 Payer Way", "Chicago", "IL", "60601", "ACME01", iForm, iEdi)
            MakePatient("Payer", "Pat", New Date(1980, 2, 3), 1, "1 Main St", "Springfield", "IL", "62701", iIns, "ACM123456")
            ' Patients saves a new patient's first case, then its claim dates with the case key
            ' still unset: that message is the Patients screen's own
            NoBoxes(SetupThroughScreens.lstBoxes.Where(Function(s) s <> "Patients: Please save this patient case before attempting to add dates to it!").ToList())
            modExpensiveTables.LoadDxCodesAsync()
        End If
        Dim dteUntil As Date = Now.AddSeconds(10)
        Do While (g_tblDxCodes Is Nothing OrElse g_tblDxCodes.Rows.Count = 0) AndAlso Now < dteUntil
            Pump(50)
        Loop
        Return CInt(Scalar("SELECT MAX(UID) FROM PATIENT WHERE LNAME='Payer' AND FNAME='Pat'"))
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
            frm.lupPrimaryInsurance.EditValue = CInt(Scalar("SELECT UID FROM INSURANCE WHERE QCODE='ACME'"))
            frm.txtPrimaryID.Text = "ACM123456"
            frm.tknDxCodes.EditValue = "J02.9"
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
    ''' lines and balance; Close on a change saves after Yes and closes, and the bill reopened keeps
    ''' Auto Ready Claims unchecked. A payment entered above its charge is applied to it.
    ''' </summary>
    <Fact>
    Public Sub ChargesAndPaymentsSavedAndReopened()
        Dim lstBoxes As New List(Of String)
        Dim iBill As Integer = SaveBill(lstBoxes)
        Assert.Equal({"We cannot save ths billing without any valid transaction codes"}, lstBoxes)
        Assert.Equal(160D, CDec(Scalar("SELECT CHARGES FROM BILLING_HEADER WHERE BILLING=@P0", iBill)))
        Assert.Equal(135D, CDec(Scalar("SELECT BALANCE FROM BILLING_HEADER WHERE BILLING=@P0", iBill)))
        Assert.Equal("J02.9", Scalar("SELECT DX1 FROM BILLING_HEADER WHERE BILLING=@P0", iBill))
        Assert.Equal("11", Scalar("SELECT POS FROM BILLING_HEADER WHERE BILLING=@P0", iBill))

        Dim tmr As Timer = Nothing
        lstBoxes = TestDatabase.AnswerMessageBoxes(tmr)
        Dim frm As frmBilling
        frm = New frmBilling(iBill) With {.MdiParent = Global.Phoenix.My.MyProject.Forms.frmMain2}
        Try
            frm.Show()
            Pump(1000)
            Assert.Equal(3, frm.viewDetails.RowCount)
            Assert.Equal({"99213", "72040", ""}, Enumerable.Range(0, 3).Select(Function(i) Convert.ToString(frm.viewDetails.GetRowCellValue(i, "CPT"))))
            Assert.Equal({100D, 60D, 25D}, Enumerable.Range(0, 3).Select(Function(i) CDec(frm.viewDetails.GetRowCellValue(i, "Amount"))))
            Assert.Equal(135D, CDec(frm.txtBillingBalance.EditValue))
            NoBoxes(lstBoxes)
            ' Close on a changed bill: Yes saves it and the form closes.
            frm.txtPrimaryID.Text = "ACM654321"
            frm.ckPrimaryAutoReady.Checked = False
            frm.cmdClose.PerformClick()
            Pump(300)
            Assert.True(frm.IsDisposed)
            Assert.Equal("ACM654321", Scalar("SELECT PRIINSID FROM BILLING_HEADER WHERE BILLING=@P0", iBill))
        Finally
            frm.Close()
            tmr.Dispose()
        End Try
        ' Reopened, the bill shows Auto Ready Claims as it was saved, unchecked.
        frm = New frmBilling(iBill) With {.MdiParent = Global.Phoenix.My.MyProject.Forms.frmMain2}
        Try
            frm.Show()
            Pump(1000)
            Assert.Equal(0, CInt(Scalar("SELECT PRI_AUTO_BILL FROM BILLING_HEADER WHERE BILLING=@P0", iBill)))
            Assert.False(frm.ckPrimaryAutoReady.Checked)
        Finally
            frm.Close()
        End Try

        ' A payment entered above the charge is applied to it.
        lstBoxes = TestDatabase.AnswerMessageBoxes(tmr)
        frm = CType(MainWindow.ClickItem(Global.Phoenix.My.MyProject.Forms.frmMain2.cmdChargesAndPayments), frmBilling)
        Try
            Pump(500)
            frm.lupPatient.EditValue = CInt(Scalar("SELECT PTID FROM BILLING_HEADER WHERE BILLING=@P0", iBill))
            frm.lupProvider.EditValue = CInt(Scalar("SELECT UID FROM PROVIDER WHERE QCODE='DRB'"))
            frm.lupPrimaryInsurance.EditValue = CInt(Scalar("SELECT UID FROM INSURANCE WHERE QCODE='ACME'"))
            frm.tknDxCodes.EditValue = "J02.9"
            frm.gridDetails.Controls.OfType(Of DataGridView)().First().AllowUserToAddRows = False
            frm.viewDetails.AddNewRow()
            frm.viewDetails.SetRowCellValue(0, "TRANSACTION_CODE", UIDOf("PPAY"))
            frm.viewDetails.SetRowCellValue(0, "Amount", 25D)
            frm.viewDetails.UpdateCurrentRow()
            frm.viewDetails.AddNewRow()
            frm.viewDetails.SetRowCellValue(1, "TRANSACTION_CODE", UIDOf("OV1"))
            frm.viewDetails.UpdateCurrentRow()
            Pump(100)
            frm.cmdSave.PerformClick()
            Pump(300)
            NoBoxes(lstBoxes)
            Dim iPaidFirst As Integer = CInt(frm.txtBilling.Text)
            Assert.Equal(75D, CDec(Scalar("SELECT BALANCE FROM BILLING_DETAIL WHERE BILLING=@P0 AND CPT='99213'", iPaidFirst)))
            Assert.Equal(25D, CDec(Scalar("SELECT SUM(AMOUNT) FROM PAYMENT_APPLICATION WHERE BILLING=@P0", iPaidFirst)))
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
            AddTask(frm, "Claims to review", 0)
            NoBoxes(lstBoxes)
            Assert.Equal("Claims", Scalar("SELECT TASK_TYPE FROM TASKS WHERE DESCRIPTION='Claims to review'"))
            ShowTask(frm, "Claims to review", iBill)
            ' the selected bill's row is drawn readable: its see-through selection shows the row's back colour under the text
            Dim cellBill As DataGridViewCell = frm.GridResults.Controls.OfType(Of DataGridView).Single().SelectedRows.Cast(Of DataGridViewRow).Single().Cells.Cast(Of DataGridViewCell).Single(Function(c) c.OwningColumn.DataPropertyName = "BILLING")
            Assert.Equal(CStr(iBill), CStr(cellBill.FormattedValue))
            Assert.NotEqual(If(cellBill.InheritedStyle.SelectionBackColor.A = 0, cellBill.InheritedStyle.BackColor, cellBill.InheritedStyle.SelectionBackColor).ToArgb(), cellBill.InheritedStyle.SelectionForeColor.ToArgb())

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
            AddTask(frm, "Statements to send", 1)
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
            IO.File.Delete(sPdf)
            frmStatements.Close()
            NoBoxes(lstBoxes)
            DeleteTask(frm, "Statements to send")
            DeleteTask(frm, "Claims to review")
        Finally
            frm.Close()
            tmr.Dispose()
        End Try
    End Sub

    ''' <summary>Delete Task on the task of that description (its question answered), so later screens meet no leftover task.</summary>
    Private Sub DeleteTask(frm As frmTaskCenter, sTask As String)
        frm.viewTasks.FocusedRowHandle = Enumerable.Range(0, frm.viewTasks.RowCount).Single(Function(i) CStr(frm.viewTasks.GetRowCellValue(i, "DESCRIPTION")) = sTask)
        ClickHeaderButton(frm, "lcgTasks_CustomButtonClick", frm.lcgTasks, 2)
        Assert.Equal(0, CInt(Scalar("SELECT COUNT(*) FROM TASKS WHERE DESCRIPTION=@P0", sTask)))
    End Sub

    ''' <summary>Add Task, its description and type (0 claims, 1 statements), the other fields fillIn fills, Save.</summary>
    Private Sub AddTask(frm As frmTaskCenter, sTask As String, iType As Integer, Optional fillIn As Action = Nothing)
        ClickHeaderButton(frm, "lcgTasks_CustomButtonClick", frm.lcgTasks, 0)
        frm.txtTaskDescription.Text = sTask
        frm.cboTaskType.SelectedIndex = iType
        fillIn?.Invoke()
        frm.cmdSaveTask.PerformClick()
        Pump(500)
    End Sub

    ''' <summary>
    ''' Transmit Claims: an SFTP connection saved on EDI Connections (the README's try server), the
    ''' payer sending its claims through it; the screen lists the claims task's bills, and Transmit
    ''' makes the bill's 837P with the practice's File Maker form and uploads it.
    ''' </summary>
    <Fact>
    Public Sub TransmitClaimsSendsThe837POverSftp()
        Dim iBill As Integer = SaveBill()
        ' the connection saved on EDI Connections and chosen on Insurance (MakeCodes)
        Dim iEdi As Integer = CInt(Scalar("SELECT UID FROM EDI_HEADER WHERE QCODE='TRYSFTP'"))
        Assert.Equal("127.0.0.1", Scalar("SELECT ADDRESS FROM EDI_DETAIL WHERE EDI_UID=@P0 AND FILE_TYPE='837P'", iEdi))
        Assert.Equal(iEdi, CInt(Scalar("SELECT CLAIM_EDI FROM INSURANCE WHERE QCODE='ACME'")))
        ' EDI Connections: a copy of each claim file in a folder given without a closing slash,
        ' zipped under a bare name
        Dim sAnsiFolder As String = IO.Path.Combine(IO.Path.GetTempPath(), "ansi_" & cnLocal.Database.ToLower())
        IO.Directory.CreateDirectory(sAnsiFolder)
        EditTrySftp(Sub(frm)
                        frm.txtFilePath.Text = sAnsiFolder
                        frm.cboFileOptions.SelectedIndex = 1
                        frm.txtCompress.Text = "CLAIMS_####.zip"
                    End Sub)
        Dim sFile As String = TransmitBill(iBill)
        Dim sBatch As String = CStr(Scalar("SELECT BATCHID FROM ANSI_FILES WHERE FILE_NAME=@P0", IO.Path.GetFileName(sFile)))
        Assert.True(IO.File.Exists(IO.Path.Combine(sAnsiFolder, "CLAIMS_" & Right(sBatch, 4) & ".zip")))
        Dim sClaim As String = IO.File.ReadAllText(sFile)
        Assert.StartsWith("ISA*00*", sClaim)
        Assert.Contains("ST*837*0001*005010X222A1~", sClaim)
        Assert.Contains("CLM*" & iBill & "*160.00***11:B:1*Y*A*Y*Y~", sClaim)
        Assert.Contains("NM1*IL*1*PAYER*PAT~", sClaim)
        Assert.Contains("SV1*HC:99213*100.00*UN*1***1~", sClaim)
        Assert.Contains("SV1*HC:72040*60.00*UN*1***1~", sClaim)
        Assert.Contains("HI*ABK:J029~", sClaim)
        Assert.Contains("SE*19*0001~", sClaim)
        Assert.IsType(Of Date)(Scalar("SELECT SENT_DATE FROM ANSI_FILES WHERE FILE_NAME=@P0", IO.Path.GetFileName(sFile)))

        ' a claims task of custom SQL that brings its own EDI_ID and EDI_NAME: Transmit Claims lists its bills under them
        Dim frmMain As frmMain2 = Global.Phoenix.My.MyProject.Forms.frmMain2
        Dim tmr As Timer = Nothing
        Dim lstBoxes As List(Of String) = TestDatabase.AnswerMessageBoxes(tmr)
        Try
            Using frmTasks As frmTaskCenter = CType(MainWindow.ClickItem(frmMain.cmdTaskManager), frmTaskCenter)
                Pump(500)
                AddTask(frmTasks, "Claims by connection", 0, Sub()
                                                                 frmTasks.ckUseCustomSQL.Checked = True
                                                                 frmTasks.txtCustomSQL.Text = "SELECT vwTransmitBill.BILLING, BILLING_HEADER.CHARGES, vwTransmitBill.EDI_CONN AS EDI_ID, EDI_HEADER.CX_NAME AS EDI_NAME, vwTransmitBill.EDI_FORM FROM vwTransmitBill INNER JOIN BILLING_HEADER ON BILLING_HEADER.BILLING = vwTransmitBill.BILLING LEFT OUTER JOIN EDI_HEADER ON vwTransmitBill.EDI_CONN = EDI_HEADER.UID"
                                                             End Sub)
            End Using
            Dim iTask As Integer = CInt(Scalar("SELECT UID FROM TASKS WHERE DESCRIPTION='Claims by connection'"))
            Using frm As frmTransmit = CType(MainWindow.ClickItem(frmMain.cmdTransmit), frmTransmit)
                Pump(500)
                frm.cboTask.SelectedIndex = CType(frm.GetType().GetField("lstTaskUIDs", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(frm), List(Of Integer)).IndexOf(iTask)
                Pump(300)
                Dim iRow As Integer = Enumerable.Range(0, frm.viewResults.DataRowCount).Single(Function(i) Not frm.viewResults.IsGroupRow(i) AndAlso Convert.ToString(frm.viewResults.GetRowCellValue(i, "BILLING")) = CStr(iBill))
                Assert.Equal(iEdi, CInt(frm.viewResults.GetRowCellValue(iRow, "EDI_ID")))
                Assert.Equal("Try clearinghouse", CStr(frm.viewResults.GetRowCellValue(iRow, "EDI_NAME")))
            End Using
            NoBoxes(lstBoxes)
            Using frmTasks As frmTaskCenter = CType(MainWindow.ClickItem(frmMain.cmdTaskManager), frmTaskCenter)
                Pump(500)
                DeleteTask(frmTasks, "Claims by connection")
            End Using
        Finally
            tmr.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' A claims task made on Task Manager and chosen on Transmit Claims; of its results the bill
    ''' alone ticked, Transmit (its 837P uploaded, the connection's downloads taken); the task deleted
    ''' again. Returns the uploaded file.
    ''' </summary>
    Private Function TransmitBill(iBill As Integer) As String
        SftpServer()
        Dim tmr As Timer = Nothing
        Dim lstBoxes As List(Of String) = TestDatabase.AnswerMessageBoxes(tmr)
        Dim frmMain As frmMain2 = Global.Phoenix.My.MyProject.Forms.frmMain2
        Try
            Using frmTasks As frmTaskCenter = CType(MainWindow.ClickItem(frmMain.cmdTaskManager), frmTaskCenter)
                Pump(500)
                AddTask(frmTasks, "Claims to send", 0)
            End Using
            Dim iTask As Integer = CInt(Scalar("SELECT UID FROM TASKS WHERE DESCRIPTION='Claims to send'"))
            Dim lstBefore As String() = IO.Directory.GetFiles("/home/phxtry", "CLAIMS_*")
            Using frm As frmTransmit = CType(MainWindow.ClickItem(frmMain.cmdTransmit), frmTransmit)
                Pump(500)
                frm.cboTask.SelectedIndex = CType(frm.GetType().GetField("lstTaskUIDs", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(frm), List(Of Integer)).IndexOf(iTask)
                Pump(300)
                NoBoxes(lstBoxes)
                Dim iRow As Integer = Enumerable.Range(0, frm.viewResults.DataRowCount).Single(Function(i) Not frm.viewResults.IsGroupRow(i) AndAlso Convert.ToString(frm.viewResults.GetRowCellValue(i, "BILLING")) = CStr(iBill))
                frm.viewResults.ClearSelection()
                frm.viewResults.SelectRow(iRow)
                ClickHeaderButton(frm, "lcgResults_CustomButtonClick", frm.lcgResults, "Transmit")
                NoBoxes(lstBoxes)
            End Using
            Using frmTasks As frmTaskCenter = CType(MainWindow.ClickItem(frmMain.cmdTaskManager), frmTaskCenter)
                Pump(500)
                DeleteTask(frmTasks, "Claims to send")
            End Using
            Return IO.Directory.GetFiles("/home/phxtry", "CLAIMS_*").Except(lstBefore).Single()
        Finally
            tmr.Dispose()
        End Try
    End Function

    ''' <summary>The folder of the try server (under phxtry's home) the practice's 835s are left in.</summary>
    Private Function EraFolder() As String
        Return "era_" & cnLocal.Database.ToLower()
    End Function

    ''' <summary>
    ''' Autopost ERAs: the payer's 835 for the bill left by the clearing house in the connection's
    ''' download folder; Transmit of the bill downloads it and the master database process
    ''' (stubs/MasterDbProcess) makes its ERAS row from the file's segments; the screen lists it; with
    ''' the twelve payment codes chosen (made on Transaction Codes), Review Payments lays out the
    ''' bill's lines, and Post posts the payment and write-offs to the bill: its detail lines and
    ''' balance, ERA_DETAILS and the ERA's POSTED_ON. The later bill's 835, naming no patient ID, is
    ''' posted as the primary payer's too.
    ''' </summary>
    <Fact>
    Public Sub AutopostPostsTheEraToTheBill()
        Dim iBill As Integer = SaveBill()
        Dim iLaterBill As Integer = SaveBill() ' a later bill of the same patient, day and insured ID: the claim's CLP01 names the bill
        Dim aCodes As String()() = {New String() {"INSPAY", "1"}, New String() {"INSPPAY", "8"}, New String() {"SECPAY", "5"}, New String() {"SECPPAY", "9"},
                                    New String() {"TERPAY", "7"}, New String() {"TERPPAY", "10"}, New String() {"WOFF", "6"}, New String() {"WOFF2", "4"},
                                    New String() {"ERANOTE", "16"}, New String() {"ERANOTE2", "16"}, New String() {"INSCB", "11"}, New String() {"ADJCB", "3"}}
        For Each aCode As String() In aCodes
            If Scalar("SELECT COUNT(*) FROM TRANSACTION_CODE WHERE QCODE=@P0", aCode(0)) = 0 Then MakeTransactionCode(aCode(0), aCode(0), CInt(aCode(1)))
        Next
        Dim sDate As String = Today.ToString("yyyyMMdd")
        Dim sERA As String = "ISA*00*          *00*          *ZZ*ACME01         *ZZ*PHXTEST        *" & Today.ToString("yyMMdd") & "*1200*^*00501*000000001*0*T*:~" &
            "GS*HP*ACME01*PHXTEST*" & sDate & "*1200*1*X*005010X221A1~ST*835*0001~BPR*I*120.00*C*CHK************" & sDate & "~TRN*1*CHK" & iBill & "*1123456789~DTM*405*" & sDate & "~" &
            "N1*PR*ACME HEALTH~N3*9 PAYER WAY~N4*CHICAGO*IL*60601~REF*2U*ACME01~N1*PE*BILL DOCTOR*XX*1234567893~LX*1~" &
            "CLP*" & iBill & "*1*160*120**12*ACMECLAIM1~NM1*QC*1*PAYER*PAT****MI*ACM123456~MOA***MA01~DTM*232*" & sDate & "~" &
            "SVC*HC:99213*100*80**1~DTM*472*" & sDate & "~CAS*CO*253*20~SVC*HC:72040*60*40**1~DTM*472*" & sDate & "~CAS*CO*253*20~" &
            "SE*19*0001~GE*1*1~IEA*1*000000001~"
        ' the clearing house leaves the 835 for the connection to take (and delete)
        Dim sFolder As String = IO.Path.Combine("/home/phxtry", EraFolder())
        IO.Directory.CreateDirectory(sFolder)
        Process.Start("chown", "phxtry " & sFolder).WaitForExit()
        IO.File.WriteAllText(IO.Path.Combine(sFolder, "ERA_" & iBill & ".835"), sERA)
        TransmitBill(iBill)
        Assert.False(IO.File.Exists(IO.Path.Combine(sFolder, "ERA_" & iBill & ".835")))
        SaveDatabaseOptions()
        Using p As Process = Process.Start("mono", """" & IO.Path.Combine(RepositoryFolder(), "stubs", "MasterDbProcess", "bin", "Debug", "net48", "MasterDbProcess.exe") & """")
            p.WaitForExit()
            Assert.Equal(0, p.ExitCode)
        End Using
        Dim iEra As Integer = CInt(Scalar("SELECT UID FROM ERAS WHERE FILE_NAME=@P0", "ERA_" & iBill & ".835"))
        Assert.Equal({"ACME HEALTH", "ACME01", "BILL DOCTOR", "1234567893", "CHK" & iBill, "CHK"},
                     {"PAYER", "PAYER_ID", "PAYEE", "PAYEE_NPI", "CHECK_NUMBER", "PAY_TYPE"}.Select(Function(c) CStr(Scalar("SELECT " & c & " FROM ERAS WHERE UID=@P0", iEra))))
        Assert.Equal(120D, CDec(Scalar("SELECT AMOUNT FROM ERAS WHERE UID=@P0", iEra)))
        Assert.Equal(Today, CDate(Scalar("SELECT CHECK_DATE FROM ERAS WHERE UID=@P0", iEra)))
        ' Print EOB for the ERA, before it is posted: the practice's EOB form (Report Designer) shows the check's two lines, each with the claim's remark code
        MakeReport("EOB", "EOBs", "SELECT EOB_DATA.CHECKNUM, EOB_DATA.PAT_NAME, EOB_DATA.CPT, EOB_DATA.BILLED, EOB_DATA.CLM_REM FROM EOB_DATA ORDER BY EOB_DATA.CPT")
        Dim tmrEob As Timer = Nothing
        Dim lstEobBoxes As List(Of String) = TestDatabase.AnswerMessageBoxes(tmrEob)
        Try
            Using frm As frmERAAutoPost = CType(MainWindow.ClickItem(Global.Phoenix.My.MyProject.Forms.frmMain2.cmdAutoPost), frmERAAutoPost)
                Pump(300)
                frm.viewERAFiles.FocusedRowHandle = Enumerable.Range(0, frm.viewERAFiles.RowCount).Single(Function(i) CInt(frm.viewERAFiles.GetRowCellValue(i, "UID")) = iEra)
                frm.cmdPrintEOB.PerformClick()
                Pump(500)
                Using frmEob As frmPrintEOB = Application.OpenForms.OfType(Of frmPrintEOB).Single()
                    Dim rpt As DevExpress.XtraReports.UI.XtraReport = frmEob.docViewer.DocumentSource
                    Assert.Equal({"72040  MA01", "99213  MA01"}, CType(rpt.DataSource, DataSet).Tables("REPORT_DATA").Rows.Cast(Of DataRow).Select(Function(r) r("CPT") & " " & r("CLM_REM")))
                    Assert.True(frmEob.docViewer.PageCount > 0)
                End Using
            End Using
            NoBoxes(lstEobBoxes)
        Finally
            tmrEob.Dispose()
        End Try
        PostEraOnScreen(iEra)
        Assert.IsType(Of Date)(Scalar("SELECT POSTED_ON FROM ERAS WHERE UID=@P0", iEra))
        Assert.True(CInt(Scalar("SELECT COUNT(*) FROM ERA_DETAILS WHERE BILLING=@P0", iBill)) > 0)
        Assert.Equal(120D, CDec(Scalar("SELECT PRIMARY_PAYMENTS FROM BILLING_HEADER WHERE BILLING=@P0", iBill)))
        Assert.Equal(-25D, CDec(Scalar("SELECT BALANCE FROM BILLING_HEADER WHERE BILLING=@P0", iBill)))
        ' the connection's claims now go to the folder of an absolute path (phxtry's home) on EDI
        ' Connections; the 835 is still taken from the download folder below the login folder
        EditTrySftp(Sub(frm) frm.txtUploadPath.Text = "/home/phxtry")
        Assert.Equal("/home/phxtry", CStr(Scalar("SELECT UPLOAD_PATH FROM EDI_DETAIL WHERE FILE_TYPE='837P' AND EDI_UID=(SELECT UID FROM EDI_HEADER WHERE QCODE='TRYSFTP')")))
        ' the later bill's 835 names no patient ID (NM1*QC without NM109) and its patient has no
        ' tertiary insurance: its lines are posted as the primary payer's (P), not the tertiary's
        IO.File.WriteAllText(IO.Path.Combine(sFolder, "ERA_" & iLaterBill & ".835"),
                             sERA.Replace("CLP*" & iBill & "*", "CLP*" & iLaterBill & "*").Replace("TRN*1*CHK" & iBill, "TRN*1*CHK" & iLaterBill).Replace("****MI*ACM123456~", "~"))
        TransmitBill(iLaterBill)
        Assert.False(IO.File.Exists(IO.Path.Combine(sFolder, "ERA_" & iLaterBill & ".835")))
        Using p As Process = Process.Start("mono", """" & IO.Path.Combine(RepositoryFolder(), "stubs", "MasterDbProcess", "bin", "Debug", "net48", "MasterDbProcess.exe") & """")
            p.WaitForExit()
            Assert.Equal(0, p.ExitCode)
        End Using
        PostEraOnScreen(CInt(Scalar("SELECT UID FROM ERAS WHERE FILE_NAME=@P0", "ERA_" & iLaterBill & ".835")))
        Assert.Equal("P", CStr(Scalar("SELECT MAX(PAYER_PRIORITY) FROM ERA_DETAILS WHERE BILLING=@P0", iLaterBill)))
    End Sub

    ''' <summary>
    ''' Autopost ERAs: the post report chosen from the Print Report(s) menu (the older of two ERA
    ''' reports, not the newest the screen offers first) is kept for the user, and the screen opened
    ''' again offers it.
    ''' </summary>
    <Fact>
    Public Sub AutopostPostReportChosenIsKept()
        TestDatabase.GrantAllRights()
        Dim sName As String = "ERA Post " & Guid.NewGuid().ToString("N").Substring(0, 6).ToUpper
        Dim iChosen As Integer = MakeReport(sName, "ERAs", "SELECT * FROM ERAS")
        MakeReport(sName & " Newer", "ERAs", "SELECT * FROM ERAS")
        Dim tmr As Timer = Nothing
        Dim lstBoxes As List(Of String) = TestDatabase.AnswerMessageBoxes(tmr)
        Try
            Using frm As frmERAAutoPost = CType(MainWindow.ClickItem(Global.Phoenix.My.MyProject.Forms.frmMain2.cmdAutoPost), frmERAAutoPost)
                Pump(300)
                frm.viewPostHistory.ClearSelection()
                Dim oItem As DevExpress.XtraBars.BarItem = frm.PopupMenuForPostReports.ItemLinks.Single(Function(l) CStr(l.Item.Tag) = CStr(iChosen)).Item
                oItem.PerformClick()
                Assert.Equal("Print Report(s) - " & sName, frm.cmdPrintReports.Text)
                Pump(300)
            End Using
            Assert.Equal({"Please select one or more ERAs for the report!"}, lstBoxes)
            Assert.Equal(iChosen, CInt(Scalar("SELECT INT_VALUE FROM USER_SETTINGS WHERE AREA='AUTOPOSTING' AND SELECTION='POST_REPORT' AND USER_CODE=@P0", "ADMIN")))
            Using frm As frmERAAutoPost = CType(MainWindow.ClickItem(Global.Phoenix.My.MyProject.Forms.frmMain2.cmdAutoPost), frmERAAutoPost)
                Pump(300)
                Assert.Equal("Print Reports - " & sName, frm.cmdPrintReports.Text)
            End Using
        Finally
            tmr.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' EDI Connections: finds the TRYSFTP connection, makes the edits and saves, with no box.
    ''' </summary>
    Private Sub EditTrySftp(ByVal editFields As Action(Of frmEDIConnection))
        Dim tmrEdi As Timer = Nothing
        Dim lstEdiBoxes As List(Of String) = TestDatabase.AnswerMessageBoxes(tmrEdi)
        Try
            Using frm As frmEDIConnection = CType(MainWindow.ClickItem(Global.Phoenix.My.MyProject.Forms.frmMain2.cmdEDIConnections), frmEDIConnection)
                Pump(300)
                frm.cmdFirst.PerformClick()
                For iStep As Integer = 1 To CInt(Scalar("SELECT COUNT(*) FROM EDI_HEADER"))
                    If frm.txtQCode.Text = "TRYSFTP" Then Exit For
                    frm.cmdNext.PerformClick()
                    Pump(100)
                Next
                Assert.Equal("TRYSFTP", frm.txtQCode.Text)
                editFields(frm)
                frm.cmdSave.PerformClick()
                Pump(300)
            End Using
            NoBoxes(lstEdiBoxes)
        Finally
            tmrEdi.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Autopost ERAs with the ERA (UID) ticked: the twelve payment codes chosen, Review Payments,
    ''' every line selected, Post.
    ''' </summary>
    Private Sub PostEraOnScreen(iEra As Integer)
        Dim tmr As Timer = Nothing
        Dim lstBoxes As List(Of String) = TestDatabase.AnswerMessageBoxes(tmr)
        Dim frm As frmERAAutoPost = CType(MainWindow.ClickItem(Global.Phoenix.My.MyProject.Forms.frmMain2.cmdAutoPost), frmERAAutoPost)
        Try
            Pump(300)
            NoBoxes(lstBoxes)
            Dim iRow As Integer = Enumerable.Range(0, frm.viewERAFiles.RowCount).Single(Function(i) CInt(frm.viewERAFiles.GetRowCellValue(i, "UID")) = iEra)
            frm.viewERAFiles.FocusedRowHandle = iRow
            frm.viewERAFiles.ClearSelection()
            frm.viewERAFiles.SelectRow(iRow)
            For Each cbo As DevExpress.XtraEditors.ComboBoxEdit In {frm.cboPIP, frm.cboPPIP, frm.cboSIP, frm.cboPSIP, frm.cboTIP, frm.cboPTIP, frm.cboWO1, frm.cboWO2, frm.cboNote1, frm.cboNote2, frm.cboICB, frm.cboACB}
                cbo.SelectedIndex = If(cbo Is frm.cboNote2 OrElse cbo Is frm.cboWO2, cbo.Properties.Items.Count - 1, 0)
            Next
            frm.cmdNext.PerformClick()
            Pump(300)
            NoBoxes(lstBoxes)
            Assert.True(frm.viewPaymentDetails.RowCount > 0)
            frm.ckAgree.Checked = True
            frm.viewPaymentDetails.SelectAll()
            frm.cmdPost.PerformClick()
            Pump(300)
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

    ''' <summary>
    ''' EDI Connections on a new practice, which has none: the screen opens on a new connection, and
    ''' the first one, filled in and saved by Save alone (no Add), is stored and shown on reopening.
    ''' </summary>
    <Fact>
    Public Sub FirstEdiConnectionSavedBySaveAlone()
        TestDatabase.GrantAllRights()
        Dim sShared As String = TestDatabase.OpenPractice()
        cnLocal.ChangeDatabase(TestDatabase.MakePractice("PHXEDI_" & Guid.NewGuid().ToString("N").Substring(0, 6).ToUpper))
        Dim tmr As Timer = Nothing
        Dim lstBoxes As List(Of String) = TestDatabase.AnswerMessageBoxes(tmr)
        Try
            Using frm As frmEDIConnection = CType(MainWindow.ClickItem(Global.Phoenix.My.MyProject.Forms.frmMain2.cmdEDIConnections), frmEDIConnection)
                Pump(300)
                frm.txtQCode.Text = "FIRSTCX"
                frm.txtConnectionName.Text = "First clearinghouse"
                frm.txtSubmitterID.Text = "FIRST01"
                frm.txtCommunicationsAddress.Text = "127.0.0.1"
                frm.cmdSave.PerformClick()
                Pump(300)
                Assert.False(frm.cmdSave.Enabled)
            End Using
            Using frm As frmEDIConnection = CType(MainWindow.ClickItem(Global.Phoenix.My.MyProject.Forms.frmMain2.cmdEDIConnections), frmEDIConnection)
                Pump(300)
                Assert.Equal({"FIRSTCX", "First clearinghouse", "FIRST01", "127.0.0.1"}, {frm.txtQCode.Text, frm.txtConnectionName.Text, frm.txtSubmitterID.Text, frm.txtCommunicationsAddress.Text})
            End Using
            NoBoxes(lstBoxes)
            Assert.Equal(1, CInt(Scalar("SELECT COUNT(*) FROM EDI_HEADER")))
            ' a second connection; the first deleted from the first row: the screen shows the second,
            ' and a rename saved there renames the second alone
            Using frm As frmEDIConnection = CType(MainWindow.ClickItem(Global.Phoenix.My.MyProject.Forms.frmMain2.cmdEDIConnections), frmEDIConnection)
                Pump(300)
                frm.cmdAdd.PerformClick()
                frm.txtQCode.Text = "SECONDCX"
                frm.txtConnectionName.Text = "Second clearinghouse"
                frm.cmdSave.PerformClick()
                Pump(300)
                frm.cmdFirst.PerformClick()
                frm.cmdDelete.PerformClick()
                Pump(300)
                frm.txtConnectionName.Text = "Second, renamed"
                frm.cmdSave.PerformClick()
                Pump(300)
            End Using
            Assert.Equal({"Are you sure you wish to delete this patient: FIRSTCX?"}, lstBoxes)
            Assert.Equal("SECONDCX|Second, renamed", CStr(Scalar("SELECT QCODE + '|' + CX_NAME FROM EDI_HEADER")))
        Finally
            tmr.Dispose()
            cnLocal.ChangeDatabase(sShared)
        End Try
    End Sub

    ''' <summary>
    ''' Task Manager: a claims task with a primary insurance range (the bill's payer, ACME to ACME) is
    ''' saved, lists the bill, and Edit Task shows the range again; a date filter row edited keeps
    ''' its dates, and custom SQL with FROM on its own line is saved, failing SQL refused.
    ''' </summary>
    <Fact>
    Public Sub TaskOfAnInsuranceRangeSavedAndListsItsBills()
        Dim iBill As Integer = SaveBill()
        Dim tmr As Timer = Nothing
        Dim lstBoxes As List(Of String) = TestDatabase.AnswerMessageBoxes(tmr)
        Try
            Using frm As frmTaskCenter = CType(MainWindow.ClickItem(Global.Phoenix.My.MyProject.Forms.frmMain2.cmdTaskManager), frmTaskCenter)
                Pump(500)
                AddTask(frm, "Acme claims", 0, Sub()
                                                   frm.sluIns1From.EditValue = "ACME"
                                                   frm.sluIns1To.EditValue = "ACME"
                                               End Sub)
                NoBoxes(lstBoxes)
                Assert.Equal({"ACME", "ACME"}, {CStr(Scalar("SELECT INS1_FROM FROM TASKS WHERE DESCRIPTION='Acme claims'")), CStr(Scalar("SELECT INS1_TO FROM TASKS WHERE DESCRIPTION='Acme claims'"))})
                ShowTask(frm, "Acme claims", iBill)
                ClickHeaderButton(frm, "lcgTasks_CustomButtonClick", frm.lcgTasks, 1)
                Assert.Equal({"ACME", "ACME"}, {CStr(frm.sluIns1From.EditValue), CStr(frm.sluIns1To.EditValue)})
                frm.cmdCancelTask.PerformClick()
                DeleteTask(frm, "Acme claims")

                ' a date filter (BILLING_HEADER.PRI_ISSUE_DATE between two dates) whose row is opened
                ' again and given a later maximum date keeps both dates, in the grid and in TASK_FIELDS
                lstBoxes.Clear()
                AddTask(frm, "Dated claims", 0, Sub()
                                                    ClickHeaderButton(frm, "lcgFields_CustomButtonClick", frm.lcgFields, 0)
                                                    frm.cboTable.SelectedIndex = frm.cboTable.Properties.Items.IndexOf("BILLING_HEADER")
                                                    frm.cboFields.SelectedIndex = frm.cboFields.Properties.Items.IndexOf("PRI_ISSUE_DATE")
                                                    frm.cboFieldOperator.SelectedIndex = 2
                                                    frm.dtpMinDate.EditValue = #1/1/2026#
                                                    frm.dtpMaxDate.EditValue = #6/30/2026#
                                                    frm.cmdFieldsOK.PerformClick()
                                                    frm.flxFields.Rows(0).Selected = True
                                                    ClickHeaderButton(frm, "lcgFields_CustomButtonClick", frm.lcgFields, 1)
                                                    frm.dtpMaxDate.EditValue = #12/31/2026#
                                                    frm.cmdFieldsOK.PerformClick()
                                                    Assert.Equal(FormatDateTime(#12/31/2026#, DateFormat.ShortDate), CStr(frm.flxFields.Rows(0).Cells(frm.colFieldMax.Index).Value))
                                                    ' a new filter starts with empty date boxes
                                                    ClickHeaderButton(frm, "lcgFields_CustomButtonClick", frm.lcgFields, 0)
                                                    Assert.False(IsDate(frm.dtpMinDate.EditValue) OrElse IsDate(frm.dtpMaxDate.EditValue))
                                                End Sub)
                NoBoxes(lstBoxes)
                Dim iTask As Integer = CInt(Scalar("SELECT UID FROM TASKS WHERE DESCRIPTION='Dated claims'"))
                Assert.Equal(FormatDateTime(#1/1/2026#, DateFormat.ShortDate) & "|" & FormatDateTime(#12/31/2026#, DateFormat.ShortDate),
                             CStr(Scalar("SELECT MINVALUE + '|' + MAXVALUE FROM TASK_FIELDS WHERE TASKUID=@P0 AND FIELD_NAME='PRI_ISSUE_DATE'", iTask)))
                DeleteTask(frm, "Dated claims")

                ' custom SQL written with FROM at the start of its own line is saved with that SQL; custom
                ' SQL naming a table the practice has not is refused with the server's message, not saved
                Dim sSQL As String = "SELECT BILLING, PTID, CHARGES" & vbLf & "FROM BILLING_HEADER"
                lstBoxes.Clear()
                AddTask(frm, "Custom claims", 0, Sub()
                                                     frm.ckUseCustomSQL.Checked = True
                                                     frm.txtCustomSQL.Text = sSQL
                                                 End Sub)
                NoBoxes(lstBoxes)
                Assert.Equal(1, CInt(Scalar("SELECT USE_CUSTOM_SQL FROM TASKS WHERE DESCRIPTION='Custom claims'")))
                Assert.Equal(sSQL, CStr(Scalar("SELECT CUSTOM_SQL FROM TASKS WHERE DESCRIPTION='Custom claims'")))
                DeleteTask(frm, "Custom claims")
                lstBoxes.Clear()
                AddTask(frm, "Custom claims elsewhere", 0, Sub()
                                                               frm.ckUseCustomSQL.Checked = True
                                                               frm.txtCustomSQL.Text = "SELECT BILLING, CHARGES FROM NO_SUCH_BILLS"
                                                           End Sub)
                Assert.Single(lstBoxes)
                Assert.StartsWith("Custom SQL could not be executed: ", lstBoxes(0))
                Assert.Equal(0, CInt(Scalar("SELECT COUNT(*) FROM TASKS WHERE DESCRIPTION='Custom claims elsewhere'")))
            End Using
        Finally
            tmr.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Task Manager: a filter on a float column, which holds fractions (a FEE_RATIO column given to
    ''' the practice's BILLING_HEADER for this case), offers the amount boxes for its bounds, as a
    ''' decimal column does, not the whole-number boxes; a bound of 1.25 stays 1.25 there. With both
    ''' bounds entered OK turns on, and the row is added to the task's fields and saved with them.
    ''' </summary>
    <Fact>
    Public Sub TaskFilterOnAFloatColumnTakesAmounts()
        MakeCodes()
        Dim tmr As Timer = Nothing
        Dim lstBoxes As List(Of String) = TestDatabase.AnswerMessageBoxes(tmr)
        Scalar("ALTER TABLE BILLING_HEADER ADD FEE_RATIO FLOAT NULL")
        Try
            Using frm As frmTaskCenter = CType(MainWindow.ClickItem(Global.Phoenix.My.MyProject.Forms.frmMain2.cmdTaskManager), frmTaskCenter)
                Pump(500)
                AddTask(frm, "Ratio claims", 0, Sub()
                                                    ClickHeaderButton(frm, "lcgFields_CustomButtonClick", frm.lcgFields, 0)
                                                    frm.cboTable.SelectedIndex = frm.cboTable.Properties.Items.IndexOf("BILLING_HEADER")
                                                    frm.cboFields.SelectedIndex = frm.cboFields.Properties.Items.IndexOf("FEE_RATIO")
                                                    frm.cboFieldOperator.SelectedIndex = 2
                                                    Assert.True(frm.lciMinAmount.Visible AndAlso frm.lciMaxAmount.Visible)
                                                    Assert.False(frm.lciMinInt.Visible OrElse frm.lciMaxInt.Visible)
                                                    frm.txtMinAmount.EditValue = 1.25D
                                                    Assert.Equal(1.25D, frm.txtMinAmount.EditValue)
                                                    ' with both bounds entered OK turns on and adds the row with them
                                                    frm.txtMaxAmount.EditValue = 2.5D
                                                    Assert.True(frm.cmdFieldsOK.Enabled)
                                                    frm.cmdFieldsOK.PerformClick()
                                                    Assert.Equal(1, frm.flxFields.RowCount)
                                                    Assert.Equal({"FEE_RATIO", "1.25", "2.5"}, {CStr(frm.flxFields.Rows(0).Cells(frm.colFieldName.Index).Value), CStr(frm.flxFields.Rows(0).Cells(frm.colFieldMin.Index).Value), CStr(frm.flxFields.Rows(0).Cells(frm.colFieldMax.Index).Value)})
                                                End Sub)
                NoBoxes(lstBoxes)
                Dim iTask As Integer = CInt(Scalar("SELECT UID FROM TASKS WHERE DESCRIPTION='Ratio claims'"))
                Assert.Equal("1.25|2.5", CStr(Scalar("SELECT MINVALUE + '|' + MAXVALUE FROM TASK_FIELDS WHERE TASKUID=@P0 AND FIELD_NAME='FEE_RATIO'", iTask)))
                DeleteTask(frm, "Ratio claims")
            End Using
        Finally
            tmr.Dispose()
            Scalar("ALTER TABLE BILLING_HEADER DROP COLUMN FEE_RATIO")
        End Try
    End Sub

    Private Function ReportOf(frm As Form) As DevExpress.XtraReports.UI.XtraReport
        Return CType(frm.GetType().GetField("rptCurrent", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(frm), DevExpress.XtraReports.UI.XtraReport)
    End Function

    Private Sub NoBoxes(lstBoxes As List(Of String))
        Assert.True(lstBoxes.Count = 0, String.Join(" / ", lstBoxes))
    End Sub

End Class
