Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports Phoenix

''' <summary>
''' The first jobs of the Billing page, started from their ribbon items on a test practice
''' (TestDatabase, MainWindow): ERA Reason Codes, Charges and Payments, Task Manager, Transmit
''' Claims, Autopost ERAs and Transaction Codes.
''' </summary>
Public Class BillingTests

    ''' <summary>
    ''' Runs a job while closing any message box it raises, and returns the boxes' texts with any
    ''' exception a form's event let out: the forms report a failed query only by a message box.
    ''' </summary>
    Private Function MessageBoxesDuring(oJob As Action) As List(Of String)
        Dim lstTexts As New List(Of String)
        Dim tmr As New Timer With {.Interval = 100}
        AddHandler tmr.Tick, Sub()
                                 For Each frm As Form In Application.OpenForms.Cast(Of Form).ToList()
                                     If frm.GetType().Name.Contains("MessageBox") Then
                                         lstTexts.Add(String.Join(" ", frm.Controls.Cast(Of Control).Select(Function(c) c.Text)))
                                         frm.Close()
                                     End If
                                 Next
                             End Sub
        Dim oCatch As Threading.ThreadExceptionEventHandler = Sub(sender, e) lstTexts.Add(e.Exception.ToString)
        AddHandler Application.ThreadException, oCatch
        tmr.Start()
        Try
            oJob()
            Application.DoEvents()
        Finally
            tmr.Dispose()
            RemoveHandler Application.ThreadException, oCatch
        End Try
        Return lstTexts
    End Function

    ''' <summary>
    ''' Clicks the ribbon item with the main window shown, as its MDI children need; the start its
    ''' Load hands to tmrGo is left out (the test practice is already open).
    ''' </summary>
    Private Function Open(oItem As DevExpress.XtraBars.BarItem) As Form
        Return MainWindow.ClickItem(oItem)
    End Function

    Private Function Scalar(sSQL As String) As Object
        Using cmd As New SqlCommand(sSQL, cnLocal)
            Return cmd.ExecuteScalar()
        End Using
    End Function

    ''' <summary>
    ''' ERA Reason Codes lists the codes in QCODE order; a column sorts them; focusing a row loads
    ''' it into the editor; a cell edited in a new exception row is stored by Save Exceptions
    ''' under the code, with its billing categories.
    ''' </summary>
    <Fact>
    Public Sub ReasonCodesListSortFocusAndExceptionSave()
        TestDatabase.OpenPractice()
        SetupThroughScreens.lstBoxes.Clear()
        MakeReasonCode("PR-1", "Deductible amount", "Deductible", 1, 2, True)
        MakeReasonCode("CO-45", "Charge exceeds fee schedule", "Fee schedule", 0, 0, True)
        MakeReasonCode("CO-97", "Included in another service", "Bundled", 2, 8, False)
        Assert.Empty(SetupThroughScreens.lstBoxes)
        Dim frm As frmERAReasonCodes = Nothing
        Dim lstBoxes As List(Of String) = MessageBoxesDuring(Sub() frm = CType(Open(Global.Phoenix.My.MyProject.Forms.frmMain2.cmdERAReasonCodes), frmERAReasonCodes))
        Try
            Assert.Empty(lstBoxes)
            With frm.viewReasonCodes
                Assert.Equal(3, .RowCount)
                Assert.Equal({"CO-45", "CO-97", "PR-1"}, Enumerable.Range(0, 3).Select(Function(i) CStr(.GetRowCellValue(i, "QCODE"))))
                Assert.Equal("Do Not Post", .GetRowCellValue(1, "Adjustment_Action"))
                .Columns("QCODE").SortOrder = DevExpress.Data.ColumnSortOrder.Descending
                Assert.Equal("PR-1", .GetRowCellValue(0, "QCODE"))
                .FocusedRowHandle = 1
                Application.DoEvents()
                Assert.Equal("CO-97", .GetFocusedRowCellValue("QCODE"))
            End With
            Assert.Equal("CO-97", frm.txtReasonCode.Text)
            Assert.Equal("Bundled", frm.txtShortDescription.Text)

            Assert.Empty(MessageBoxesDuring(Sub()
                                                frm.cmdEditReasonCode.PerformClick()
                                                frm.cmdAddException.PerformClick()
                                                Dim dgv As DataGridView = frm.gridExceptions.Controls.OfType(Of DataGridView)().First()
                                                Dim cell As DataGridViewCell = dgv.Rows(0).Cells(dgv.Columns.Cast(Of DataGridViewColumn).First(Function(c) c.DataPropertyName = "PAYMENT_TYPE").Index)
                                                dgv.CurrentCell = cell
                                                cell.Value = 2
                                                frm.cmdSaveExceptions.PerformClick()
                                            End Sub))
        Finally
            frm.Close()
        End Try
        Assert.Equal(2, CInt(Scalar("SELECT PAYMENT_TYPE FROM ERA_REASON_EXCEPTIONS WHERE REASON_CODE_UID = (SELECT UID FROM ERA_REASON_CODES WHERE QCODE = 'CO-97')")))
        Assert.Equal("", Scalar("SELECT BC1 FROM ERA_REASON_EXCEPTIONS"))
    End Sub

    ''' <summary>
    ''' ERA Reason Codes: a new exception row saved by Save Exceptions, then edited and saved again,
    ''' is one stored exception of the code, with the edit; Add then gives an empty exceptions grid,
    ''' so a row edited there and saved leaves that code's exception as it was, and is stored under
    ''' the new code when the code is saved, never under no code (on a practice of its own).
    ''' </summary>
    <Fact>
    Public Sub ReasonCodeExceptionSavedTwiceIsOneRow()
        Dim sShared As String = TestDatabase.OpenPractice()
        cnLocal.ChangeDatabase(TestDatabase.MakePractice("PHXRC_" & Guid.NewGuid().ToString("N").Substring(0, 6).ToUpper))
        Dim frm As frmERAReasonCodes = Nothing
        Try
            SetupThroughScreens.lstBoxes.Clear()
            MakeReasonCode("OA-23", "Prior payer adjudication", "Prior payer", 0, 0, True)
            Assert.Empty(SetupThroughScreens.lstBoxes)
            Assert.Empty(MessageBoxesDuring(Sub() frm = CType(Open(Global.Phoenix.My.MyProject.Forms.frmMain2.cmdERAReasonCodes), frmERAReasonCodes)))
            frm.viewReasonCodes.FocusedRowHandle = Enumerable.Range(0, frm.viewReasonCodes.RowCount).Single(Function(i) CStr(frm.viewReasonCodes.GetRowCellValue(i, "QCODE")) = "OA-23")
            Application.DoEvents()
            Assert.Empty(MessageBoxesDuring(Sub()
                                                frm.cmdEditReasonCode.PerformClick()
                                                frm.cmdAddException.PerformClick()
                                                Dim dgv As DataGridView = frm.gridExceptions.Controls.OfType(Of DataGridView)().First()
                                                Dim iCol As Integer = dgv.Columns.Cast(Of DataGridViewColumn).First(Function(c) c.DataPropertyName = "PAYMENT_TYPE").Index
                                                For Each iType As Integer In {2, 3}
                                                    dgv.CurrentCell = dgv.Rows(0).Cells(iCol)
                                                    dgv.CurrentCell.Value = iType
                                                    frm.cmdSaveExceptions.PerformClick()
                                                Next
                                            End Sub))
            Assert.Equal("1 3", CStr(Scalar("SELECT CAST(COUNT(*) AS VARCHAR(10)) + ' ' + CAST(MAX(PAYMENT_TYPE) AS VARCHAR(10)) FROM ERA_REASON_EXCEPTIONS WHERE REASON_CODE_UID = (SELECT UID FROM ERA_REASON_CODES WHERE QCODE = 'OA-23')")))
            Assert.Empty(MessageBoxesDuring(Sub()
                                                frm.cmdAddReasonCode.PerformClick()
                                                frm.cmdAddException.PerformClick()
                                                Dim dgv As DataGridView = frm.gridExceptions.Controls.OfType(Of DataGridView)().First()
                                                dgv.CurrentCell = dgv.Rows(0).Cells(dgv.Columns.Cast(Of DataGridViewColumn).First(Function(c) c.DataPropertyName = "PAYMENT_TYPE").Index)
                                                dgv.CurrentCell.Value = 2
                                                frm.cmdSaveExceptions.PerformClick()
                                            End Sub))
            Assert.Equal("1 3", CStr(Scalar("SELECT CAST(COUNT(*) AS VARCHAR(10)) + ' ' + CAST(MAX(PAYMENT_TYPE) AS VARCHAR(10)) FROM ERA_REASON_EXCEPTIONS WHERE REASON_CODE_UID = (SELECT UID FROM ERA_REASON_CODES WHERE QCODE = 'OA-23')")))
            ' that new code's exception is stored with no code (-1) by none of this; the code's Save
            ' stores the code and then its exception under the code's UID
            Assert.Equal(0, CInt(Scalar("SELECT COUNT(*) FROM ERA_REASON_EXCEPTIONS WHERE REASON_CODE_UID = -1")))
            Assert.Empty(MessageBoxesDuring(Sub()
                                                frm.txtReasonCode.EditValue = "OA-94"
                                                frm.txtOfficialDescription.EditValue = "Processed in excess of charges"
                                                frm.txtShortDescription.EditValue = "Excess"
                                                frm.cmdSave.PerformClick()
                                            End Sub))
            Assert.Equal("1 2", CStr(Scalar("SELECT CAST(COUNT(*) AS VARCHAR(10)) + ' ' + CAST(MAX(PAYMENT_TYPE) AS VARCHAR(10)) FROM ERA_REASON_EXCEPTIONS WHERE REASON_CODE_UID = (SELECT UID FROM ERA_REASON_CODES WHERE QCODE = 'OA-94')")))
            Assert.Equal(0, CInt(Scalar("SELECT COUNT(*) FROM ERA_REASON_EXCEPTIONS WHERE REASON_CODE_UID = -1")))
        Finally
            frm?.Close()
            cnLocal.ChangeDatabase(sShared)
        End Try
    End Sub

    ''' <summary>
    ''' Charges and Payments opens a new bill (its load deletes an expired default entry date with
    ''' IF EXISTS ... BEGIN ... END) with each field of the layout in its own place: no two shown
    ''' fields overlap.
    ''' </summary>
    <Fact>
    Public Sub ChargesAndPaymentsOpensWithFieldsApart()
        Dim frm As Form = Nothing
        Dim lstBoxes As List(Of String) = MessageBoxesDuring(Sub() frm = Open(Global.Phoenix.My.MyProject.Forms.frmMain2.cmdChargesAndPayments))
        Try
            Assert.Empty(lstBoxes)
            Assert.IsType(Of frmBilling)(frm)
            Dim lstFields As List(Of Drawing.Rectangle) = frm.GetType().GetFields(Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public) _
                .Where(Function(f) f.FieldType Is GetType(DevExpress.XtraLayout.LayoutControlItem)) _
                .Select(Function(f) CType(f.GetValue(frm), DevExpress.XtraLayout.LayoutControlItem).Control) _
                .Where(Function(c) c IsNot Nothing AndAlso c.Visible AndAlso c.Width > 0) _
                .Select(Function(c) c.RectangleToScreen(c.ClientRectangle)).ToList()
            Assert.True(lstFields.Count > 20)
            For i As Integer = 0 To lstFields.Count - 1
                For j As Integer = i + 1 To lstFields.Count - 1
                    Assert.False(lstFields(i).IntersectsWith(lstFields(j)), lstFields(i).ToString & " / " & lstFields(j).ToString)
                Next
            Next
        Finally
            frm?.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Task Manager, Transmit Claims, Autopost ERAs and Transaction Codes open from their ribbon
    ''' items with every load query answered and no exception (Autopost hides ERA_DETAILS columns by
    ''' name, Transaction Codes the TRANSACTION_CODE columns of its code list).
    ''' </summary>
    <Fact>
    Public Sub OtherBillingScreensOpenAndLoad()
        Dim oMain As frmMain2 = Global.Phoenix.My.MyProject.Forms.frmMain2
        For Each oItem As DevExpress.XtraBars.BarItem In {oMain.cmdTaskManager, oMain.cmdTransmit, oMain.cmdAutoPost, oMain.cmdTransactionCodes}
            Dim frm As Form = Nothing
            Dim lstBoxes As List(Of String) = MessageBoxesDuring(Sub() frm = Open(oItem))
            Try
                Assert.True(lstBoxes.Count = 0, oItem.Caption & ": " & String.Join(" / ", lstBoxes))
                Assert.NotNull(frm)
            Finally
                frm?.Close()
            End Try
        Next
    End Sub

End Class
