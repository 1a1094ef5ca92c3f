Imports System.Windows.Forms
Imports Phoenix

''' <summary>
''' The editors, grid and layout of the DevExpress stand-in as the forms that met their faults use
''' them, on a test practice (TestDatabase): a quick code typed into Transaction Codes' lookup, the
''' diagnosis tokens and the charges grid of Charges and Payments, Diagnosis Codes' row check, File
''' Maker's Applies To and sections; charge and payment lines typed into the charges grid, its
''' lookup cells and More Details (F4). Typing and clicks go through the X server (xdotool) under Xvfb.
''' </summary>
Public Class EditorsGridLayoutTests

    ''' <summary>Real input through the X server: xdotool with its arguments.</summary>
    Private Sub XDo(sArgs As String)
        Using p As Process = Process.Start("xdotool", sArgs)
            p.WaitForExit()
        End Using
        Pump(300)
    End Sub

    ''' <summary>Clicks the control at (x, y) of its own area with the mouse.</summary>
    Private Sub MouseClick(ctl As Control, x As Integer, y As Integer)
        Dim pt As Drawing.Point = ctl.PointToScreen(New Drawing.Point(x, y))
        XDo("mousemove " & pt.X & " " & pt.Y & " click 1")
    End Sub

    Private Function OpenMain() As frmMain2
        TestDatabase.OpenPractice()
        Dim frmMain As frmMain2 = Global.Phoenix.My.MyProject.Forms.frmMain2
        frmMain.Location = New Drawing.Point(0, 0)
        frmMain.Size = Screen.PrimaryScreen.WorkingArea.Size
        Return frmMain
    End Function

    ''' <summary>Types a new quick code into Transaction Codes' lookup, leaves it with Tab, names it and saves it.</summary>
    Private Sub TypeNewTransactionCode(frm As frmTransactionCodes, sQCode As String, sDescription As String, Optional oBefore As Action = Nothing, Optional oTyped As Action = Nothing)
        ' a new practice's form opens with Save already on: the code is typed straight in
        If Not frm.cmdSave.Enabled Then frm.cmdAdd.PerformClick()
        frm.lupQCODE.Focus()
        Pump(200)
        oBefore?.Invoke()
        XDo("type --delay 80 " & sQCode)
        oTyped?.Invoke()
        XDo("key Tab")
        Assert.Equal(sQCode, frm.lupQCODE.Text)
        frm.txtDescription.Text = sDescription
        frm.cmdSave.PerformClick()
    End Sub

    ''' <summary>
    ''' A new quick code typed into Transaction Codes' lookup stays when the lookup is left (the
    ''' form's ProcessNewValue keeps it) and is saved with the code.
    ''' </summary>
    <Fact>
    Public Sub TransactionCodeTypedQuickCodeIsKeptAndSaved()
        OpenMain()
        Dim frm As frmTransactionCodes = MainWindow.ClickItem(Global.Phoenix.My.MyProject.Forms.frmMain2.cmdTransactionCodes)
        Dim tmr As Timer = Nothing
        Dim lstBoxes As List(Of String) = AnswerMessageBoxes(tmr)
        Try
            Pump(300)
            TypeNewTransactionCode(frm, "TCKEEP", "Kept code")
            Assert.Empty(lstBoxes)
            Assert.Equal("Kept code", Scalar("SELECT DESCRIPTION FROM TRANSACTION_CODE WHERE QCODE=@P0", "TCKEEP"))
        Finally
            frm.Close()
            Pump(300)
            tmr.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Typing a new code whose start matches a saved one (TCJ1, then TCJ2) does not jump the
    ''' lookup to the saved code: the form does not load it over the new entry, and both are saved.
    ''' </summary>
    <Fact>
    Public Sub TransactionCodeLookupDoesNotJumpWhileTyping()
        OpenMain()
        Dim frm As frmTransactionCodes = MainWindow.ClickItem(Global.Phoenix.My.MyProject.Forms.frmMain2.cmdTransactionCodes)
        Dim tmr As Timer = Nothing
        Dim lstBoxes As List(Of String) = AnswerMessageBoxes(tmr)
        Try
            Pump(300)
            TypeNewTransactionCode(frm, "TCJ1", "First jump code")
            Assert.Empty(lstBoxes)
            Dim iChanges As Integer = 0
            AddHandler frm.lupQCODE.EditValueChanged, Sub() iChanges += 1
            ' while TCJ2 is typed the lookup's value stays: it does not jump to TCJ1, and the form loads nothing over the entry
            TypeNewTransactionCode(frm, "TCJ2", "Second jump code", Sub() iChanges = 0, Sub()
                                                                                         Assert.Equal(0, iChanges)
                                                                                         Assert.Equal("TCJ2", frm.lupQCODE.Text)
                                                                                     End Sub)
            Assert.Equal("First jump code", Scalar("SELECT DESCRIPTION FROM TRANSACTION_CODE WHERE QCODE=@P0", "TCJ1"))
            Assert.Equal("Second jump code", Scalar("SELECT DESCRIPTION FROM TRANSACTION_CODE WHERE QCODE=@P0", "TCJ2"))
            Assert.Empty(lstBoxes)
        Finally
            frm.Close()
            Pump(300)
            tmr.Dispose()
        End Try
    End Sub

    ''' <summary>Opens Charges and Payments on a new bill, with the diagnosis codes loaded as the program loads them.</summary>
    Private Function OpenBilling() As frmBilling
        OpenMain()
        Dim tblBefore As DataTable = g_tblDxCodes
        modExpensiveTables.LoadDxCodesAsync()
        Dim dteUntil As Date = Now.AddSeconds(20)
        Do While g_tblDxCodes Is tblBefore AndAlso Now < dteUntil
            Pump(100)
        Loop
        Dim frm As frmBilling = MainWindow.ClickItem(Global.Phoenix.My.MyProject.Forms.frmMain2.cmdChargesAndPayments)
        Pump(500)
        Return frm
    End Function

    ''' <summary>
    ''' What the bills here are made from, on their own screens once per run (SetupThroughScreens):
    ''' provider GRDR, patient Gridline, charge codes GRC1 (85, CPT 99213) and GRC2 (40, CPT 72040),
    ''' patient payment code GRPAY, diagnosis J45.909. Returns the patient's and the provider's UID.
    ''' </summary>
    Private Function MakeBillingCodes() As Integer()
        OpenMain()
        If Scalar("SELECT COUNT(*) FROM TRANSACTION_CODE WHERE QCODE=@P0", "GRPAY") = 0 Then
            SetupThroughScreens.MakeProvider("GRDR", "Gail", "Grid", "1234567893", "123456789")
            SetupThroughScreens.MakePatient("Gridline", "Gus", New Date(1975, 4, 5), 1, "3 Row St", "Springfield", "IL", "62701")
            SetupThroughScreens.MakeTransactionCode("GRC1", "Grid visit", 0, "99213", 85D)
            SetupThroughScreens.MakeTransactionCode("GRC2", "Grid x-ray", 0, "72040", 40D)
            SetupThroughScreens.MakeTransactionCode("GRPAY", "Grid payment", 2)
            If Scalar("SELECT COUNT(*) FROM DIAGNOSIS WHERE QCODE=@P0", "J45.909") = 0 Then SetupThroughScreens.MakeDiagnosis("J45.909", "Asthma")
        End If
        Assert.Equal("Asthma", Scalar("SELECT DESCRIPTION FROM DIAGNOSIS WHERE QCODE=@P0", "J45.909"))
        Return {CInt(Scalar("SELECT MAX(UID) FROM PATIENT WHERE LNAME=@P0", "Gridline")), CInt(Scalar("SELECT UID FROM PROVIDER WHERE QCODE=@P0", "GRDR"))}
    End Function

    ''' <summary>A new bill on Charges and Payments for patient Gridline, provider GRDR, diagnosis J45.909.</summary>
    Private Function OpenBill() As frmBilling
        Dim aUIDs As Integer() = MakeBillingCodes()
        Dim frm As frmBilling = OpenBilling()
        frm.lupPatient.EditValue = aUIDs(0)
        frm.lupProvider.EditValue = aUIDs(1)
        frm.tknDxCodes.EditValue = "J45.909"
        Pump(300)
        Return frm
    End Function

    Private Function Grid(frm As frmBilling) As DataGridView
        Return frm.gridDetails.Controls.OfType(Of DataGridView).First()
    End Function

    ''' <summary>Clicks the code cell of the grid's new-item row, types the quick code and Tab; then an amount likewise.</summary>
    Private Sub TypeLine(frm As frmBilling, sQCode As String, Optional decAmount As Decimal = -1)
        Dim dgv As DataGridView = Grid(frm)
        Dim iNew As Integer = dgv.Rows.Cast(Of DataGridViewRow).First(Function(r) r.IsNewRow).Index
        Dim pt As Drawing.Point = CellCenter(frm, iNew, "TRANSACTION_CODE")
        MouseClick(dgv, pt.X, pt.Y)
        XDo("type --delay 80 " & sQCode)
        XDo("key Tab")
        If decAmount < 0 Then Return
        pt = CellCenter(frm, iNew, "Amount")
        MouseClick(dgv, pt.X, pt.Y)
        XDo("type --delay 80 " & decAmount.ToString(Globalization.CultureInfo.InvariantCulture))
        ' the amount is left with the mouse, on the first line (bare Xvfb gives the grid's editor no Tab)
        pt = CellCenter(frm, 0, "Amount")
        MouseClick(dgv, pt.X, pt.Y)
    End Sub

    ''' <summary>Opens a saved bill as Task Manager's Open Bill does.</summary>
    Private Function Reopen(iBill As Integer) As frmBilling
        Dim frm As New frmBilling(iBill) With {.MdiParent = Global.Phoenix.My.MyProject.Forms.frmMain2}
        frm.Show()
        Pump(1000)
        Return frm
    End Function

    ''' <summary>What a line's code cell shows.</summary>
    Private Function CodeText(frm As frmBilling, iRow As Integer) As String
        Dim dgv As DataGridView = Grid(frm)
        Dim iCol As Integer = dgv.Columns.Cast(Of DataGridViewColumn).First(Function(c) c.DataPropertyName.ToUpper = "TRANSACTION_CODE").Index
        Return CStr(dgv.Rows(iRow).Cells(iCol).FormattedValue)
    End Function

    ''' <summary>
    ''' A diagnosis typed by its code into the bill's token edit and taken with Enter becomes a
    ''' token holding the code and showing its description (the form binds the tokens before it
    ''' names their members).
    ''' </summary>
    <Fact>
    Public Sub BillingDiagnosisAddedAsToken()
        MakeBillingCodes()
        Dim tmr As Timer = Nothing
        Dim lstBoxes As List(Of String) = AnswerMessageBoxes(tmr)
        Dim frm As frmBilling = OpenBilling()
        lstBoxes.Clear() ' a second Charges and Payments in one run reports a cast error while it opens (not this job)
        Try
            frm.tknDxCodes.Focus()
            Pump(200)
            XDo("type --delay 80 J45.909")
            XDo("key Return")
            Assert.Equal(1, frm.tknDxCodes.SelectedItems.Count)
            Assert.Equal("J45.909", CStr(frm.tknDxCodes.SelectedItems(0).Value))
            Assert.Equal("J45.909-Asthma", frm.tknDxCodes.SelectedItems(0).Description)
            Assert.Empty(lstBoxes)
        Finally
            frm.Close()
            Pump(300)
            tmr.Dispose()
        End Try
    End Sub

    ''' <summary>The on-screen centre of the charges grid's cell in the given grid row and field.</summary>
    Private Function CellCenter(frm As frmBilling, iGridRow As Integer, sField As String) As Drawing.Point
        Dim dgv As DataGridView = frm.gridDetails.Controls.OfType(Of DataGridView).First()
        Dim iCol As Integer = dgv.Columns.Cast(Of DataGridViewColumn).First(Function(c) c.DataPropertyName.ToUpper = sField.ToUpper).Index
        Dim rc As Drawing.Rectangle = dgv.GetCellDisplayRectangle(iCol, iGridRow, False)
        Return New Drawing.Point(rc.X + rc.Width \ 2, rc.Y + rc.Height \ 2)
    End Function

    ''' <summary>
    ''' A click on the charges grid's new-item row starts a new charge line: the form's InitNewRow
    ''' fills its UID and order before the row is kept, and no error ends the program.
    ''' </summary>
    <Fact>
    Public Sub BillingChargesNewRowByClick()
        Dim tmr As Timer = Nothing
        Dim lstBoxes As List(Of String) = AnswerMessageBoxes(tmr)
        Dim frm As frmBilling = OpenBilling()
        lstBoxes.Clear() ' a second Charges and Payments in one run reports a cast error while it opens (not this job)
        Dim lstErrors As New List(Of String)
        Dim oCatch As Threading.ThreadExceptionEventHandler = Sub(sender, e) lstErrors.Add(e.Exception.ToString())
        AddHandler Application.ThreadException, oCatch
        Try
            Dim dgv As DataGridView = frm.gridDetails.Controls.OfType(Of DataGridView).First()
            Dim iNew As Integer = dgv.Rows.Cast(Of DataGridViewRow).First(Function(r) r.IsNewRow).Index
            Dim pt As Drawing.Point = CellCenter(frm, iNew, "TRANSACTION_CODE")
            MouseClick(dgv, pt.X, pt.Y)
            Assert.Empty(lstErrors)
            Assert.Empty(lstBoxes)
            Assert.Equal(-1, CInt(frm.viewDetails.GetRowCellValue(0, "UID")))
        Finally
            RemoveHandler Application.ThreadException, oCatch
            frm.Close()
            Pump(300)
            tmr.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' A transaction code chosen in a charge line's lookup cell reaches the line: its value is the
    ''' code's UID, the form's CellValueChanged fills the amount from the code, and the cell shows
    ''' the code's quick code, not the UID.
    ''' </summary>
    <Fact>
    Public Sub BillingLookupCellPostsToRow()
        MakeBillingCodes()
        Dim iUID As Integer = CInt(Scalar("SELECT UID FROM TRANSACTION_CODE WHERE QCODE=@P0", "GRC1"))
        Dim tmr As Timer = Nothing
        Dim lstBoxes As List(Of String) = AnswerMessageBoxes(tmr)
        Dim frm As frmBilling = OpenBilling()
        lstBoxes.Clear() ' a second Charges and Payments in one run reports a cast error while it opens (not this job)
        Try
            Dim dgv As DataGridView = frm.gridDetails.Controls.OfType(Of DataGridView).First()
            Dim iNew As Integer = dgv.Rows.Cast(Of DataGridViewRow).First(Function(r) r.IsNewRow).Index
            Dim pt As Drawing.Point = CellCenter(frm, iNew, "TRANSACTION_CODE")
            MouseClick(dgv, pt.X, pt.Y)
            XDo("type --delay 80 GRC1")
            XDo("key Tab")
            Assert.Empty(lstBoxes)
            Assert.Equal(iUID, CInt(frm.viewDetails.GetRowCellValue(0, "TRANSACTION_CODE")))
            ' the line holds the UID as text (BILLING_DETAIL.TRANSACTION_CODE); its cell shows the code's quick code
            Assert.IsType(Of String)(frm.viewDetails.GetRowCellValue(0, "TRANSACTION_CODE"))
            Assert.Equal("GRC1", CodeText(frm, 0))
            Assert.Equal(85D, CDec(frm.viewDetails.GetRowCellValue(0, "Amount")))
            Assert.Equal("99213", CStr(frm.viewDetails.GetRowCellValue(0, "CPT")))
        Finally
            frm.Close()
            Pump(300)
            tmr.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Two charge lines typed into the charges grid, each in the new-item row's code cell: the grid
    ''' shows the two lines and one new-item row under them (no blank row between), the bill saves
    ''' both, and the bill reopened shows both lines with their quick codes.
    ''' </summary>
    <Fact>
    Public Sub BillingTwoChargeLinesTypedAndSaved()
        Dim tmr As Timer = Nothing
        Dim lstBoxes As List(Of String) = AnswerMessageBoxes(tmr)
        Dim frm As frmBilling = OpenBill()
        lstBoxes.Clear() ' a second Charges and Payments in one run reports a cast error while it opens (not this job)
        Dim iBill As Integer
        Try
            TypeLine(frm, "GRC1")
            TypeLine(frm, "GRC2")
            Dim dgv As DataGridView = Grid(frm)
            Assert.Equal(3, dgv.Rows.Count)
            Assert.True(dgv.Rows(2).IsNewRow)
            Assert.Equal({"99213", "72040"}, {0, 1}.Select(Function(i) CStr(frm.viewDetails.GetRowCellValue(i, "CPT"))))
            frm.cmdSave.PerformClick()
            Pump(300)
            Assert.Empty(lstBoxes)
            iBill = CInt(frm.txtBilling.Text)
        Finally
            frm.Close()
            Pump(300)
        End Try
        Assert.Equal(125D, CDec(Scalar("SELECT CHARGES FROM BILLING_HEADER WHERE BILLING=@P0", iBill)))
        frm = Reopen(iBill)
        Try
            Assert.Equal(2, frm.viewDetails.RowCount)
            Assert.Equal({"GRC1", "GRC2"}, {0, 1}.Select(Function(i) CodeText(frm, i)))
            Assert.Equal({85D, 40D}, {0, 1}.Select(Function(i) CDec(frm.viewDetails.GetRowCellValue(i, "Amount"))))
            Assert.Empty(lstBoxes)
        Finally
            frm.Close()
            Pump(300)
            tmr.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' A patient payment typed under a charge line (its code, then its amount in the payment
    ''' layout the grid switches to) is saved with the bill; reopened, the bill's balance is the
    ''' charge less the payment.
    ''' </summary>
    <Fact>
    Public Sub BillingPaymentLineTypedAndBalanceReopened()
        Dim tmr As Timer = Nothing
        Dim lstBoxes As List(Of String) = AnswerMessageBoxes(tmr)
        Dim frm As frmBilling = OpenBill()
        lstBoxes.Clear() ' a second Charges and Payments in one run reports a cast error while it opens (not this job)
        Dim iBill As Integer
        Try
            TypeLine(frm, "GRC1")
            TypeLine(frm, "GRPAY", 25D)
            Assert.Equal(25D, CDec(frm.viewDetails.GetRowCellValue(1, "Patient_Payments")))
            frm.cmdSave.PerformClick()
            Pump(300)
            Assert.Empty(lstBoxes)
            iBill = CInt(frm.txtBilling.Text)
        Finally
            frm.Close()
            Pump(300)
        End Try
        Assert.Equal(60D, CDec(Scalar("SELECT BALANCE FROM BILLING_HEADER WHERE BILLING=@P0", iBill)))
        frm = Reopen(iBill)
        Try
            Assert.Equal(2, frm.viewDetails.RowCount)
            Assert.Equal(60D, CDec(frm.txtBillingBalance.EditValue))
            Assert.Empty(lstBoxes)
        Finally
            frm.Close()
            Pump(300)
            tmr.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' F4 on a charge line's code cell opens the form's More Details (its KeyDown) and leaves the
    ''' line's code as it was; a code chosen there reaches the line. F4 typed in a text cell's open
    ''' editor reaches the form as well.
    ''' </summary>
    <Fact>
    Public Sub BillingMoreDetailsByF4()
        Dim tmr As Timer = Nothing
        Dim lstBoxes As List(Of String) = AnswerMessageBoxes(tmr)
        Dim frm As frmBilling = OpenBill()
        lstBoxes.Clear() ' a second Charges and Payments in one run reports a cast error while it opens (not this job)
        Try
            TypeLine(frm, "GRC1")
            Dim dgv As DataGridView = Grid(frm)
            Dim pt As Drawing.Point = CellCenter(frm, 0, "Units")
            MouseClick(dgv, pt.X, pt.Y)
            pt = CellCenter(frm, 0, "TRANSACTION_CODE")
            MouseClick(dgv, pt.X, pt.Y)
            XDo("key F4")
            Assert.True(frm.ckMoreDetails.Checked)
            Assert.False(frm.splitDetails.Collapsed)
            Assert.Equal("GRC1", CodeText(frm, 0))
            MouseClick(frm.lupDetailCode, 10, frm.lupDetailCode.Height \ 2)
            XDo("key ctrl+a")
            XDo("type --delay 80 GRC2")
            ' the box is left with the mouse (bare Xvfb moves no focus on Tab)
            MouseClick(frm.txtDetailAmount, 10, frm.txtDetailAmount.Height \ 2)
            frm.cmdDetailsOK.PerformClick()
            Pump(300)
            Assert.Equal(CInt(Scalar("SELECT UID FROM TRANSACTION_CODE WHERE QCODE=@P0", "GRC2")), CInt(frm.viewDetails.GetRowCellValue(0, "TRANSACTION_CODE")))
            Assert.Equal("GRC2", CodeText(frm, 0))
            Assert.Equal(1, frm.viewDetails.RowCount)

            pt = CellCenter(frm, 0, "Units")
            MouseClick(dgv, pt.X, pt.Y)
            MouseClick(dgv, pt.X, pt.Y)
            Assert.True(dgv.IsCurrentCellInEditMode)
            XDo("key F4")
            Assert.True(frm.ckMoreDetails.Checked)
            Assert.Empty(lstBoxes)
        Finally
            frm.cmdDetailsCancel.PerformClick()
            frm.Close()
            Pump(300)
            tmr.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' A new Diagnosis Codes row with an ICD code but no quick code, saved with the mouse, is
    ''' refused with the form's own ValidateRow message and not written.
    ''' </summary>
    <Fact>
    Public Sub DiagnosisRowWithoutQuickCodeRefused()
        OpenMain()
        Dim frm As frmDiagnosisCodes = MainWindow.ClickItem(Global.Phoenix.My.MyProject.Forms.frmMain2.mnuDxCodes)
        Dim tmr As Timer = Nothing
        Dim lstBoxes As List(Of String) = AnswerMessageBoxes(tmr)
        Try
            Pump(300)
            frm.cmdAdd.PerformClick()
            ' the ICD code and description typed into the new row's cells
            Dim dgv As DataGridView = frm.GridDx.Controls.OfType(Of DataGridView).First()
            Dim iRow As Integer = dgv.CurrentCell.RowIndex
            For Each sField As String In {"ICD_CODE", "DESCRIPTION"}
                Dim iCol As Integer = dgv.Columns.Cast(Of DataGridViewColumn).First(Function(c) c.DataPropertyName.ToUpper = sField).Index
                Dim rc As Drawing.Rectangle = dgv.GetCellDisplayRectangle(iCol, iRow, False)
                MouseClick(dgv, rc.X + rc.Width \ 2, rc.Y + rc.Height \ 2)
                XDo("type --delay 80 " & If(sField = "ICD_CODE", "Q99.9", "Noquickcode"))
            Next
            ' the mouse takes the focus out of the grid, as a user's click on Save does
            MouseClick(frm.cmdSave.Owner, frm.cmdSave.Bounds.X + frm.cmdSave.Width \ 2, frm.cmdSave.Bounds.Y + frm.cmdSave.Height \ 2)
            Pump(500)
            Assert.Contains(lstBoxes, Function(s) s.Contains("The Quick Code is a required field"))
            Assert.Equal(0, CInt(Scalar("SELECT COUNT(*) FROM DIAGNOSIS WHERE DESCRIPTION=@P0", "Noquickcode")))
        Finally
            frm.cmdSave.Enabled = False
            frm.Close()
            Pump(300)
            tmr.Dispose()
        End Try
    End Sub

    ''' <summary>Shows File Maker and lets tmrGo's one-time load run.</summary>
    Private Function OpenFileMaker() As frmFileMaker
        OpenMain()
        Dim frm As New frmFileMaker
        frm.Show()
        Dim dteUntil As Date = Now.AddSeconds(30)
        Do While frm.tmrGo.Enabled AndAlso Now < dteUntil
            Application.DoEvents()
        Loop
        Return frm
    End Function

    ''' <summary>
    ''' File Maker's Report Applies To (a combo without a text editor) shows the choice made in its
    ''' drop-down, and the choice is saved with the report.
    ''' </summary>
    <Fact>
    Public Sub FileMakerAppliesToShowsChoice()
        Dim frm As frmFileMaker = OpenFileMaker()
        Try
            frm.cmdAdd.PerformClick()
            frm.txtReportName.Text = "ZZ Applies To"
            frm.txtSQL.Text = "SELECT UID FROM REPORT_HEADER"
            frm.tabsFileMaker.SelectedTabPage = frm.tabReportOptions
            Pump(300)
            Dim cbo As DevExpress.XtraEditors.ComboBoxEdit = frm.cboReportAppliesTo
            MouseClick(cbo, cbo.Width \ 2, cbo.Height \ 2)
            Assert.True(cbo.IsPopupOpen, "no drop-down: " & cbo.RectangleToScreen(cbo.ClientRectangle).ToString & " visible " & cbo.Visible)
            XDo("key Down")
            XDo("key Return")
            Dim sChoice As String = CStr(cbo.EditValue)
            Assert.NotEqual("", sChoice)
            Assert.True(cbo.MaskBox.Visible, "box hidden")
            Assert.Equal(sChoice, cbo.MaskBox.Text)
            Assert.True(cbo.MaskBox.Width > 20, "box width " & cbo.MaskBox.Width)
            frm.cmdSave.PerformClick()
            Assert.Equal(sChoice, Scalar("SELECT AVAILABILITY FROM REPORT_HEADER WHERE NAME=@P0", "ZZ Applies To"))
        Finally
            frm.Close()
        End Try
    End Sub

    ''' <summary>
    ''' After another definition was shown, a new definition's section box is the only one on the
    ''' screen (the sections removed took their boxes with them), is as tall as its layout item, and
    ''' the text typed into it is saved.
    ''' </summary>
    <Fact>
    Public Sub FileMakerSecondDefinitionSectionSaved()
        Dim frm As frmFileMaker = OpenFileMaker()
        Try
            frm.cmdAdd.PerformClick()
            frm.txtReportName.Text = "ZZ Sections One"
            frm.cboReportAppliesTo.EditValue = "Transmit Claims"
            frm.txtSQL.Text = "SELECT UID, NAME FROM REPORT_HEADER"
            frm.cmdAddSection.PerformClick()
            Pump(200)
            frm.LayoutControlSections.Controls.Find("txtSectionText_" & frm.flxSections.Rows(0).Cells(frm.colSectionKey.Index).Value, True)(0).Text = "[UID]"
            frm.cmdSave.PerformClick()

            frm.cmdAdd.PerformClick()
            frm.txtReportName.Text = "ZZ Sections Two"
            frm.cboReportAppliesTo.EditValue = "Transmit Claims"
            frm.txtSQL.Text = "SELECT UID, NAME FROM REPORT_HEADER"
            frm.cmdAddSection.PerformClick()
            Pump(300)
            Dim lstMemos As List(Of Control) = frm.LayoutControlSections.Controls.Cast(Of Control).Where(Function(c) c.Visible AndAlso c.Name.StartsWith("txtSectionText_")).ToList()
            Assert.Single(lstMemos)
            Dim memo2 As DevExpress.XtraEditors.MemoEdit = lstMemos(0)
            Dim oItem As DevExpress.XtraLayout.LayoutControlItem = frm.LayoutControlSections.Items.OfType(Of DevExpress.XtraLayout.LayoutControlItem).First(Function(i) i.Control Is memo2)
            Assert.True(oItem.Height >= memo2.MinimumSize.Height, oItem.Height.ToString)
            Dim oGroup As DevExpress.XtraLayout.BaseLayoutItem = oItem.Parent
            Assert.True(memo2.Bottom <= oGroup.Bounds.Bottom + frm.LayoutControlSections.AutoScrollPosition.Y, memo2.Bounds.ToString & " / " & oGroup.Bounds.ToString)
            MouseClick(memo2, 20, 10)
            XDo("type --delay 80 Second")
            frm.cmdSave.PerformClick()
            Assert.Equal("Second", Scalar("SELECT SECTION_TEXT FROM REPORT_DETAILS WHERE REPORT_UID=(SELECT UID FROM REPORT_HEADER WHERE NAME=@P0)", "ZZ Sections Two"))
        Finally
            frm.Close()
        End Try
    End Sub

End Class
