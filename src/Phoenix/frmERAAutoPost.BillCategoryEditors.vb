' Loads the charge lines of the chosen billing, drives the searchable transaction-code lookups in
' the payment detail grid, and keeps the ERA file selection tied to the payment header fields. The
' ERA grid's selection fills check number, pay type, note and dates, then refreshes the preview
' and rechecks whether Next may be enabled. Both bill-category lookups share _currentSearchText:
' EditValueChanged writes it, PopupFilter reads it, and F3 clears it.
' LoadDetailItemsForSelectedBilling replaces tblAllDetailLinesFromBilling on each call and may set
' the patient lookup from the first loaded row.
Imports System.ComponentModel
Imports DevExpress.Data.Filtering
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls

Partial Public Class frmERAAutoPost
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds a fresh detail table for the billing, fills the patient lookup from it when no
    ''' patient is chosen yet, and sets lupBillingDetailLines as the editor of the Match column.
    ''' </summary>
    Private Sub LoadDetailItemsForSelectedBilling()

        'get billing uid 
        '-----------------
        Dim intBilling As Integer = -1

        ' A new table is created on every call, so lines from an earlier billing never stay in it,
        ' even when the query fails.
        tblAllDetailLinesFromBilling = New DataTable("BILLING_DETAIL")

        ' EditValue wins when it is numeric and not negative; otherwise the lookup's text is
        ' tried. If neither qualifies, intBilling stays -1 and the query runs with BILLING = -1.
        If IsNumeric(lupBilling.EditValue) Then
            If lupBilling.EditValue > -1 Then
                intBilling = lupBilling.EditValue
            End If
        End If

        If intBilling = -1 Then
            If IsNumeric(lupBilling.Text) Then
                If lupBilling.Text > -1 Then
                    intBilling = lupBilling.Text
                End If
            End If
        End If

        'get the line items
        '--------------------
        Dim strSQL As String

        ' CHARGE_LINE joins DOS_From as mm/dd/yyyy (style 101), two spaces, then CPT, or QCODE
        ' plus '*' when CPT is blank or null (QCODE X1 gives X1*), then M1 with no separator.
        strSQL = "SELECT BILLING_DETAIL.PTID, BILLING_DETAIL.UID, CONCAT(Convert(nvarchar, BILLING_DETAIL.DOS_From, 101), '  ', CASE WHEN BILLING_DETAIL.CPT = '' OR BILLING_DETAIL.CPT IS NULL THEN CONCAT(TRANSACTION_CODE.QCODE, '*') ELSE  BILLING_DETAIL.CPT END, "
        ' After M2 come Extended as currency and the unit count: Units = 1 gives "(1 Unit)", Units
        ' = 3 gives "(3 Units)".
        strSQL = strSQL & "BILLING_DETAIL.M1, '  ', BILLING_DETAIL.M2, FORMAT(BILLING_DETAIL.Extended, 'C'), '  (', CASE WHEN BILLING_DETAIL.Units = 1 THEN '1 Unit)' ELSE CONCAT(BILLING_DETAIL.Units, ' Units)') END) AS CHARGE_LINE, BILLING_DETAIL.DOS_From AS DOS, BILLING_DETAIL.CPT, BILLING_DETAIL.Amount "
        ' The inner join drops detail lines with no matching transaction code, and only CODE_TYPE
        ' 'C' rows are kept, in ITEM_ORDER order.
        strSQL = strSQL & "FROM BILLING_DETAIL INNER JOIN TRANSACTION_CODE ON BILLING_DETAIL.TRANSACTION_CODE = TRANSACTION_CODE.UID WHERE BILLING = " & intBilling & " AND CODE_TYPE = 'C' ORDER BY ITEM_ORDER "

        Using cmd As New SqlClient.SqlCommand(strSQL, cnLocal)

            ' A failed query only shows its message; the table stays empty or holds whatever rows
            ' loaded before the error.
            Try
                Using dr As SqlClient.SqlDataReader = cmd.ExecuteReader()
                    tblAllDetailLinesFromBilling.Load(dr)
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Using

        ' Only the first row's PTID is used, and only when rows exist and the patient lookup is -1
        ' or Nothing. blnLoading is True only while that assignment runs.
        If tblAllDetailLinesFromBilling.Rows.Count > 0 And (lupPatient.EditValue = -1 Or lupPatient.EditValue Is Nothing) Then
            blnLoading = True
            lupPatient.EditValue = tblAllDetailLinesFromBilling.Rows(0)("PTID")
            blnLoading = False
        End If

        ' PTID is needed only for the patient step above, so it is removed before the table is
        ' used further.
        tblAllDetailLinesFromBilling.Columns.Remove("PTID")

        ' Now bind each row to the corresponding billing code line.
        With lupBillingDetailLines
            .NullText = "-- Select Matching Code --"
        End With

        ' Every cell in the Match column now edits through lupBillingDetailLines, with the
        ' placeholder text shown while no line is picked.
        viewMatchBills.Columns("Match").ColumnEdit = lupBillingDetailLines

    End Sub

    ''' <summary>
    ''' Filters the open popup by the shared search text. Single quotes are doubled so the text
    ''' stays one criteria literal: O'Neil becomes 'O''Neil'. A row matches when QCODE or
    ''' Description contains the text; empty text leaves the popup unfiltered.
    ''' </summary>
    Private Sub lupBillCat1_PopupFilter(sender As Object, e As PopupFilterEventArgs)
        If String.IsNullOrEmpty(_currentSearchText) Then
            Return
        End If
        Dim searchText = _currentSearchText.Replace("'", "''")
        e.Criteria = CriteriaOperator.Parse(String.Format("Contains([QCODE], '{0}') OR Contains([Description], '{0}')", searchText))
    End Sub

    Private Sub lupBillCat1_EditValueChanged(sender As Object, e As EventArgs)
        Dim editor = TryCast(sender, LookUpEdit)
        If editor IsNot Nothing Then
            ' The typed text is stored where the PopupFilter handlers read it, so the popup
            ' follows what the user types.
            _currentSearchText = editor.Text
        End If
    End Sub

    Private Sub lupBillCat1_KeyDown(sender As Object, e As KeyEventArgs)

        Dim intRow As Integer = -1

        Select Case e.KeyCode

            ' F3 turns the grid's active lookup into an AutoSuggest list over tblTransactionCodes.
            ' It clears both its text and the shared search text, so the popup opens showing every
            ' code.
            Case Keys.F3
                Dim ed = TryCast(viewPaymentDetails.ActiveEditor, DevExpress.XtraEditors.LookUpEdit)

                If ed IsNot Nothing Then
                    ed.Properties.SearchMode = DevExpress.XtraEditors.Controls.SearchMode.AutoSuggest
                    ed.Properties.DataSource = tblTransactionCodes
                    ed.Text = ""
                    _currentSearchText = ""
                    ed.ShowPopup()
                End If

            ' CloseEditor commits the pending cell edit first. The new-item row is passed as -1;
            ' any other row is passed by its visible index, not its row handle.
            Case Keys.Insert
                viewPaymentDetails.CloseEditor()
                If viewPaymentDetails.IsNewItemRow(viewPaymentDetails.FocusedRowHandle) Then
                    intRow = -1
                Else
                    intRow = viewPaymentDetails.GetVisibleIndex(viewPaymentDetails.FocusedRowHandle)
                End If
                ' The transaction code form opens as an MDI child of frmMain2 with -2 as its first
                ' argument and is shown without waiting.
                Dim objTransCd As New frmTransactionCodes(-2, Me, intRow)
                objTransCd.MdiParent = My.Forms.frmMain2
                objTransCd.Show()

            Case Keys.E And e.Control
                Dim lue As LookUpEdit

                lue = TryCast(sender, LookUpEdit)
                If Not lue Is Nothing Then
                    ' Opens the transaction code form for the code currently held by the lookup,
                    ' with -2 passed where the Insert branch passes the row.
                    Dim objTransCd As New frmTransactionCodes(lue.EditValue, Me, -2)
                    objTransCd.MdiParent = My.Forms.frmMain2
                    objTransCd.Show()
                End If

            Case Keys.Up, Keys.Down
                Dim lue As LookUpEdit

                lue = TryCast(sender, LookUpEdit)
                If Not lue Is Nothing Then
                    ' With the popup closed, the arrow key is marked handled, so it does not
                    ' change the editor's value.
                    If Not lue.IsPopupOpen Then e.Handled = True
                End If

        End Select
    End Sub

    Private Sub lupBillCat1_CloseUp(sender As Object, e As CloseUpEventArgs)
        ' Once the popup closes, the editor returns to AutoComplete; QueryPopUp switches it back
        ' to AutoSuggest before each opening.
        lupBillCat1.SearchMode = DevExpress.XtraEditors.Controls.SearchMode.AutoComplete
    End Sub

    Private Sub lupBillCat1_QueryPopUp(sender As Object, e As CancelEventArgs)
        lupBillCat1.SearchMode = DevExpress.XtraEditors.Controls.SearchMode.AutoSuggest
    End Sub

    Private Sub lupBillCat1_ProcessNewValue(sender As Object, e As ProcessNewValueEventArgs)
        ' Marking the event handled makes the lookup accept typed text that is not in its list
        ' instead of rejecting it.
        e.Handled = True
    End Sub

    ''' <summary>
    ''' Same filter as lupBillCat1_PopupFilter and reads the same shared search text, so text typed
    ''' in either editor filters both.
    ''' </summary>
    Private Sub lupBillCat2_PopupFilter(sender As Object, e As PopupFilterEventArgs)
        If String.IsNullOrEmpty(_currentSearchText) Then
            Return
        End If
        Dim searchText = _currentSearchText.Replace("'", "''")
        e.Criteria = CriteriaOperator.Parse(String.Format("Contains([QCODE], '{0}') OR Contains([Description], '{0}')", searchText))
    End Sub

    Private Sub lupBillCat2_EditValueChanged(sender As Object, e As EventArgs)
        Dim editor = TryCast(sender, LookUpEdit)
        If editor IsNot Nothing Then
            _currentSearchText = editor.Text
        End If
    End Sub

    ''' <summary>
    ''' Same key handling as lupBillCat1_KeyDown: F3 opens the full code list, Insert opens a new
    ''' code for the focused row, and arrow keys do nothing while the popup is closed.
    ''' </summary>
    Private Sub lupBillCat2_KeyDown(sender As Object, e As KeyEventArgs)

        Dim intRow As Integer = -1

        Select Case e.KeyCode

            Case Keys.F3
                Dim ed = TryCast(viewPaymentDetails.ActiveEditor, DevExpress.XtraEditors.LookUpEdit)

                If ed IsNot Nothing Then
                    ed.Properties.SearchMode = DevExpress.XtraEditors.Controls.SearchMode.AutoSuggest
                    ed.Properties.DataSource = tblTransactionCodes
                    ed.Text = ""
                    _currentSearchText = ""
                    ed.ShowPopup()
                End If

            Case Keys.Insert
                viewPaymentDetails.CloseEditor()
                If viewPaymentDetails.IsNewItemRow(viewPaymentDetails.FocusedRowHandle) Then
                    intRow = -1
                Else
                    intRow = viewPaymentDetails.GetVisibleIndex(viewPaymentDetails.FocusedRowHandle)
                End If
                Dim objTransCd As New frmTransactionCodes(-2, Me, intRow)
                objTransCd.MdiParent = My.Forms.frmMain2
                objTransCd.Show()

            Case Keys.E And e.Control
                Dim lue As LookUpEdit

                lue = TryCast(sender, LookUpEdit)
                If Not lue Is Nothing Then
                    Dim objTransCd As New frmTransactionCodes(lue.EditValue, Me, -2)
                    objTransCd.MdiParent = My.Forms.frmMain2
                    objTransCd.Show()
                End If

            Case Keys.Up, Keys.Down
                Dim lue As LookUpEdit

                lue = TryCast(sender, LookUpEdit)
                If Not lue Is Nothing Then
                    If Not lue.IsPopupOpen Then e.Handled = True
                End If

        End Select
    End Sub

    Private Sub lupBillCat2_CloseUp(sender As Object, e As CloseUpEventArgs)
        lupBillCat2.SearchMode = DevExpress.XtraEditors.Controls.SearchMode.AutoComplete
    End Sub

    Private Sub lupBillCat2_QueryPopUp(sender As Object, e As CancelEventArgs)
        lupBillCat2.SearchMode = DevExpress.XtraEditors.Controls.SearchMode.AutoSuggest
    End Sub

    Private Sub lupBillCat2_ProcessNewValue(sender As Object, e As ProcessNewValueEventArgs)
        e.Handled = True
    End Sub

    ''' <summary>
    ''' Next is enabled only when all twelve combo boxes have a selection and at least one ERA file
    ''' row is selected. The first unmet condition disables it and returns.
    ''' </summary>
    Private Sub CheckToEnableNextButton()

        If cboACB.SelectedIndex = -1 Then
            cmdNext.Enabled = False
            Exit Sub
        End If
        If cboICB.SelectedIndex = -1 Then
            cmdNext.Enabled = False
            Exit Sub
        End If
        If cboNote1.SelectedIndex = -1 Then
            cmdNext.Enabled = False
            Exit Sub
        End If
        If cboNote2.SelectedIndex = -1 Then
            cmdNext.Enabled = False
            Exit Sub
        End If
        If cboPIP.SelectedIndex = -1 Then
            cmdNext.Enabled = False
            Exit Sub
        End If
        If cboPPIP.SelectedIndex = -1 Then
            cmdNext.Enabled = False
            Exit Sub
        End If
        If cboSIP.SelectedIndex = -1 Then
            cmdNext.Enabled = False
            Exit Sub
        End If
        If cboPSIP.SelectedIndex = -1 Then
            cmdNext.Enabled = False
            Exit Sub
        End If
        If cboTIP.SelectedIndex = -1 Then
            cmdNext.Enabled = False
            Exit Sub
        End If
        If cboPTIP.SelectedIndex = -1 Then
            cmdNext.Enabled = False
            Exit Sub
        End If
        If cboWO1.SelectedIndex = -1 Then
            cmdNext.Enabled = False
            Exit Sub
        End If
        If cboWO2.SelectedIndex = -1 Then
            cmdNext.Enabled = False
            Exit Sub
        End If
        If viewERAFiles.SelectedRowsCount = 0 Then
            cmdNext.Enabled = False
            Exit Sub
        End If

        cmdNext.Enabled = True

    End Sub

    Private Sub gridERAFiles_Click(sender As Object, e As EventArgs) Handles gridERAFiles.Click

    End Sub

    ''' <summary>
    ''' Any column filter change on the ERA grid rebuilds the preview.
    ''' </summary>
    Private Sub viewERAFiles_FindFilterChanged(sender As Object, e As EventArgs) Handles viewERAFiles.ColumnFilterChanged
        ShowERAPreview()
    End Sub

    ''' <summary>
    ''' Fills the payment header from the focused row, which may differ from other selected rows.
    ''' When the selection becomes empty nothing is changed here.
    ''' </summary>
    Private Sub viewERAFiles_SelectionChanged(sender As Object, e As DevExpress.Data.SelectionChangedEventArgs) Handles viewERAFiles.SelectionChanged

        If viewERAFiles.SelectedRowsCount > 0 Then

            With viewERAFiles
                txtCheckNumber.EditValue = Convert.ToString(.GetFocusedRowCellValue("CHECK_NUMBER"))

                ckEFT.Checked = False
                txtPayType.EditValue = Convert.ToString(.GetFocusedRowCellValue("PAY_TYPE"))

                ' ACH checks EFT and makes the note "<payer> ACH Payment"; CHK clears EFT and uses
                ' "<payer> Check". NON and any other pay type check EFT and use "<payer> EOB".
                Select Case Convert.ToString(.GetFocusedRowCellValue("PAY_TYPE"))
                    Case "ACH"
                        ckEFT.Checked = True
                        txtNote.EditValue = Convert.ToString(.GetFocusedRowCellValue("PAYER")) & " ACH Payment"
                    Case "CHK"
                        ckEFT.Checked = False
                        txtNote.EditValue = Convert.ToString(.GetFocusedRowCellValue("PAYER")) & " Check"
                    Case "NON"
                        ckEFT.Checked = True
                        txtNote.EditValue = Convert.ToString(.GetFocusedRowCellValue("PAYER")) & " EOB"
                    Case Else
                        ckEFT.Checked = True
                        txtNote.EditValue = Convert.ToString(.GetFocusedRowCellValue("PAYER")) & " EOB"
                End Select

                ' A CHECK_DATE that is not a valid date falls back to today, while the entry date
                ' is always set to today.
                If IsDate(.GetFocusedRowCellValue("CHECK_DATE")) Then
                    dtpPaymentDate.EditValue = .GetFocusedRowCellValue("CHECK_DATE")
                Else
                    dtpPaymentDate.EditValue = Today
                End If

                dtpEntry.EditValue = Today
            End With

            ' The preview is refreshed before Next is rechecked, because the new selection affects
            ' both.
            ShowERAPreview()

            CheckToEnableNextButton()

        End If

    End Sub


End Class
