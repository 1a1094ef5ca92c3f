' Computes the billing form's totals from the detail grid rows and decides which payer (primary,
' secondary, tertiary or patient) is shown as carrying the remaining balance. It also combines
' that balance with the total of the patient's other bills. The billing number box stores its text
' in Tag on entry. On leave, it reloads the bill only when the number has changed, then stores the
' sum of the patient's other bill balances in txtAccountBalance.Tag, which
' CalculateBillingBalances adds to this bill's balance. The file also builds the diagnosis group
' caption from the selected tokens.
Imports System.Data.SqlClient

Partial Public Class frmBilling
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Totals the Extended column by CODE_TYPE. Payment, adjustment and copay rows hold negative
    ''' amounts and are negated, so an Extended of -80 adds 80 to a total. Only the per-tier *Total
    ''' variables and cdblPrimaryCharges feed the text boxes and the balance.
    ''' </summary>
    Private Sub CalculateBillingBalances()
        ' While the form is loading nothing is recalculated, so the balance boxes keep their
        ' previous text.
        If blnLoading Then Exit Sub

        Dim cdblPatientPayments As Decimal = 0
        Dim cdblPrimaryPayments As Decimal = 0
        Dim cdblAdjustments As Decimal = 0
        Dim cdblSecondaryPayments As Decimal = 0
        Dim cdblPatientBalance As Decimal = 0.00
        Dim clngRow As Integer
        Dim cblnPrimaryClaim As Boolean = False
        Dim cblnSecondaryClaim As Boolean = False
        Dim cblnTertiaryClaim As Boolean = False
        Dim cdblPrimaryCharges As Decimal = 0
        Dim cdblPatientPaymentsTotal As Decimal = 0
        Dim cdblPrimaryPaymentsTotal As Decimal = 0
        Dim cdblSecondaryPaymentsTotal As Decimal = 0
        Dim cdblTertiaryPaymentsTotal As Decimal = 0
        Dim cdblAdjustmentsTotal As Decimal = 0
        Dim cdblPrimaryBalance As Decimal = 0.00
        Dim cdblBillingBalance As Decimal = 0
        Dim cdblCopayTotal As Decimal = 0
        ' Static, so each font is created on the first call and reused by every later call instead
        ' of a new Font being built each time.
        Static fontBold As Font
        Static fontRegular As Font

        If viewDetails.RowCount > 0 Then
            For clngRow = viewDetails.RowCount - 1 To 0 Step -1
                ' Convert.ToString yields an empty string for a null cell, so such rows, like any
                ' code not listed below, match no Case and add nothing.
                Dim code_type As String = Convert.ToString(viewDetails.GetRowCellValue(clngRow, "CODE_TYPE"))

                Select Case code_type
                    ' Besides adding to the primary total, this marks that a primary claim row
                    ' exists, which stops the primary tier from receiving the balance below.
                    Case "1" 'Insurance Payments
                        If IsNumeric(viewDetails.GetRowCellValue(clngRow, "Extended")) Then
                            cdblPrimaryPayments = cdblPrimaryPayments + (viewDetails.GetRowCellValue(clngRow, "Extended") * (-1))
                            cdblPrimaryPaymentsTotal = cdblPrimaryPaymentsTotal + (viewDetails.GetRowCellValue(clngRow, "Extended") * (-1))
                        End If
                        cblnPrimaryClaim = True

                    ' Counts toward the primary total like code 1, but does not set
                    ' cblnPrimaryClaim.
                    Case "4" ' Insurance Denial File
                        If IsNumeric(viewDetails.GetRowCellValue(clngRow, "Extended")) Then
                            cdblPrimaryPayments = cdblPrimaryPayments + (viewDetails.GetRowCellValue(clngRow, "Extended") * (-1))
                            cdblPrimaryPaymentsTotal = cdblPrimaryPaymentsTotal + (viewDetails.GetRowCellValue(clngRow, "Extended") * (-1))
                        End If

                    ' Codes 2 and 5 feed the secondary total; only code 2 sets cblnSecondaryClaim.
                    Case "2" 'Insuracne Payments (secondary)
                        If IsNumeric(viewDetails.GetRowCellValue(clngRow, "Extended")) Then
                            cdblPrimaryPayments = cdblPrimaryPayments + (viewDetails.GetRowCellValue(clngRow, "Extended") * (-1))
                            cdblSecondaryPaymentsTotal = cdblSecondaryPaymentsTotal + (viewDetails.GetRowCellValue(clngRow, "Extended") * (-1))
                        End If
                        cblnSecondaryClaim = True

                    Case "5" 'Insuracne Payments (secondary)
                        If IsNumeric(viewDetails.GetRowCellValue(clngRow, "Extended")) Then
                            cdblPrimaryPayments = cdblPrimaryPayments + (viewDetails.GetRowCellValue(clngRow, "Extended") * (-1))
                            cdblSecondaryPaymentsTotal = cdblSecondaryPaymentsTotal + (viewDetails.GetRowCellValue(clngRow, "Extended") * (-1))
                        End If

                    ' Codes 3 and 6 feed the tertiary total; only code 3 sets cblnTertiaryClaim.
                    Case "3" 'Insurance Payments (tertiary)
                        If IsNumeric(viewDetails.GetRowCellValue(clngRow, "Extended")) Then
                            cdblPrimaryPayments = cdblPrimaryPayments + (viewDetails.GetRowCellValue(clngRow, "Extended") * (-1))
                            cdblTertiaryPaymentsTotal = cdblTertiaryPaymentsTotal + (viewDetails.GetRowCellValue(clngRow, "Extended") * (-1))
                        End If
                        cblnTertiaryClaim = True

                    Case "6" 'Insurance Payments (tertiary)
                        If IsNumeric(viewDetails.GetRowCellValue(clngRow, "Extended")) Then
                            cdblPrimaryPayments = cdblPrimaryPayments + (viewDetails.GetRowCellValue(clngRow, "Extended") * (-1))
                            cdblTertiaryPaymentsTotal = cdblTertiaryPaymentsTotal + (viewDetails.GetRowCellValue(clngRow, "Extended") * (-1))
                        End If

                    Case "P" ' Patient Payments
                        If IsNumeric(viewDetails.GetRowCellValue(clngRow, "Extended")) Then
                            cdblPatientPayments = cdblPatientPayments + (viewDetails.GetRowCellValue(clngRow, "Extended") * (-1))
                            cdblPatientPaymentsTotal = cdblPatientPaymentsTotal + (viewDetails.GetRowCellValue(clngRow, "Extended") * (-1))
                        End If

                    Case "I", "A" ' Debit adjustments
                        If IsNumeric(viewDetails.GetRowCellValue(clngRow, "Extended")) Then
                            cdblAdjustments = cdblAdjustments + (viewDetails.GetRowCellValue(clngRow, "Extended") * (-1))
                            cdblAdjustmentsTotal = cdblAdjustmentsTotal + (viewDetails.GetRowCellValue(clngRow, "Extended") * (-1))
                        End If

                    ' Copay rows are counted into the same patient payment totals as code P rows.
                    Case "X" ' Copay
                        If IsNumeric(viewDetails.GetRowCellValue(clngRow, "Extended")) Then
                            cdblPatientPayments = cdblPatientPayments + (viewDetails.GetRowCellValue(clngRow, "Extended") * (-1))
                            cdblPatientPaymentsTotal = cdblPatientPaymentsTotal + (viewDetails.GetRowCellValue(clngRow, "Extended") * (-1))
                        End If

                    ' Charges are added with the sign they are stored with; they are not negated.
                    Case "C", "H", "V", "T" ' Charges
                        If IsNumeric(viewDetails.GetRowCellValue(clngRow, "Extended")) Then
                            cdblPrimaryCharges = cdblPrimaryCharges + viewDetails.GetRowCellValue(clngRow, "Extended")
                        End If

                    ' Code B changes only cdblPrimaryPayments, which feeds no display or balance,
                    ' so it leaves the shown figures unchanged.
                    Case "B"
                        If IsNumeric(viewDetails.GetRowCellValue(clngRow, "Extended")) Then
                            cdblPrimaryPayments = cdblPrimaryPayments - viewDetails.GetRowCellValue(clngRow, "Extended")
                        End If

                    ' Refunds are subtracted unnegated, so a refund stored as 25 lowers the
                    ' patient payment total by 25.
                    Case "R" ' Refund
                        If IsNumeric(viewDetails.GetRowCellValue(clngRow, "Extended")) Then
                            cdblPatientPayments = cdblPatientPayments - viewDetails.GetRowCellValue(clngRow, "Extended")
                            cdblPatientPaymentsTotal = cdblPatientPaymentsTotal - viewDetails.GetRowCellValue(clngRow, "Extended")
                        End If

                    ' Cancellation fee rows are matched but add nothing to any total.
                    Case "N" ' Cancellation Fee
                End Select
            Next
        End If

        txtCharges.Text = FormatCurrency(cdblPrimaryCharges, 2)
        txtPatientPayments.Text = FormatCurrency(cdblPatientPaymentsTotal, 2)
        txtPrimaryPayments.Text = FormatCurrency(cdblPrimaryPaymentsTotal, 2)
        txtSecondaryPayments.Text = FormatCurrency(cdblSecondaryPaymentsTotal, 2)
        txtTertiaryPayments.Text = FormatCurrency(cdblTertiaryPaymentsTotal, 2)
        txtAdjustments.Text = FormatCurrency(cdblAdjustmentsTotal, 2)

        ' Example: charges 200, patient 20, primary 100, secondary 0, tertiary 0, adjustments 30
        ' gives a billing balance of 50. That value is displayed before the copay is taken out.
        cdblBillingBalance = cdblPrimaryCharges - cdblPatientPaymentsTotal - cdblPrimaryPaymentsTotal - cdblSecondaryPaymentsTotal - cdblTertiaryPaymentsTotal - cdblAdjustmentsTotal
        txtBillingBalance.Text = FormatCurrency(cdblBillingBalance, 2)

        ' A numeric copay field moves that amount out of the insurer's share and into the
        ' patient's. With a balance of 50 and a copay of 15, 35 remains for a payer tier and 15 is
        ' assigned to the patient.
        If IsNumeric(txtCoPay.Text) Then
            cdblCopayTotal = cdblCopayTotal + CDbl(txtCoPay.Text)
            cdblBillingBalance = cdblBillingBalance - CDbl(txtCoPay.Text)
        End If

        ' Modify billing balances based on various conditions ------------------------------
        If fontBold Is Nothing Then fontBold = New Font("Tahoma", 8.25F, System.Drawing.FontStyle.Bold)
        If fontRegular Is Nothing Then fontRegular = New Font("Tahoma", 8.25F, System.Drawing.FontStyle.Regular)
        ' All three captions are reset to regular first, so at most one tier ends up bold after
        ' the checks below.
        lblPrimaryName.AppearanceItemCaption.Font = fontRegular
        lblSecondaryName.AppearanceItemCaption.Font = fontRegular
        lblTertiaryName.AppearanceItemCaption.Font = fontRegular

        ' The tiers are checked in order, and the first that qualifies gets the whole remaining
        ' balance while the patient gets only the copay. A tier qualifies when its
        ' accept-assignment combo is on index 0, it has no claim row, and its status is "Ready" or
        ' its bill history box is not empty. And/Or do not short-circuit, so every part of each
        ' condition is evaluated.
        If (cboPrimaryAcceptAssignment.SelectedIndex = 0 And cblnPrimaryClaim = False) And _
            (cboPrimaryStatus.EditValue = "Ready" Or txtBillHxPri.Text <> "") _
        Then
            txtPrimaryBalance.Text = FormatCurrency(cdblBillingBalance, 2)
            lblPrimaryName.AppearanceItemCaption.Font = fontBold

            txtSecondaryBalance.Text = FormatCurrency(0, 2)
            txtTertiaryBalance.Text = FormatCurrency(0, 2)
            txtPatientBalance.Text = FormatCurrency(cdblCopayTotal, 2)
        ElseIf (cboSecondaryAcceptAssignment.SelectedIndex = 0 And cblnSecondaryClaim = False) And _
            (cboSecondaryStatus.EditValue = "Ready" Or txtBillHxSec.Text <> "") Then

            txtPrimaryBalance.Text = FormatCurrency(0, 2)
            txtSecondaryBalance.Text = FormatCurrency(cdblBillingBalance, 2)
            lblSecondaryName.AppearanceItemCaption.Font = fontBold

            txtTertiaryBalance.Text = FormatCurrency(0, 2)
            txtPatientBalance.Text = FormatCurrency(cdblCopayTotal, 2)
        ElseIf (cboTertiaryAcceptAssignment.SelectedIndex = 0 And cblnTertiaryClaim = False) And _
            (cboTertiaryStatus.EditValue = "Ready" Or txtBillHXTert.Text <> "") Then

            txtPrimaryBalance.Text = FormatCurrency(0, 2)
            txtSecondaryBalance.Text = FormatCurrency(0, 2)
            txtTertiaryBalance.Text = FormatCurrency(cdblBillingBalance, 2)
            lblTertiaryName.AppearanceItemCaption.Font = fontBold
            txtPatientBalance.Text = FormatCurrency(cdblCopayTotal, 2)
        Else
            txtPrimaryBalance.Text = FormatCurrency(0, 2)
            txtSecondaryBalance.Text = FormatCurrency(0, 2)
            txtTertiaryBalance.Text = FormatCurrency(0, 2)
            txtPatientBalance.Text = FormatCurrency(cdblBillingBalance + cdblCopayTotal, 2)
        End If

        ' The Tag holds the summed balance of the patient's other bills, set in txtBilling_Leave.
        ' Example: Tag 120, balance 35 and copay 15 show 170.
        If IsNumeric(txtAccountBalance.Tag) Then
            cdblPatientBalance = txtAccountBalance.Tag
            cdblPatientBalance += cdblBillingBalance + cdblCopayTotal
            txtAccountBalance.Text = FormatCurrency(cdblPatientBalance, 2)
        Else
            ' Without a numeric Tag, only this bill's balance plus copay is shown.
            txtAccountBalance.Text = FormatCurrency(cdblBillingBalance + cdblCopayTotal, 2)
        End If

    End Sub

    ''' <summary>
    ''' Builds the diagnosis caption with a letter label for each selected token, in selection
    ''' order. Only the first twelve get labels A to L; any later token's value is appended
    ''' directly, with no label or spacing.
    ''' </summary>
    Private Sub UpdateDiagnosisNames()

        Dim strDiagnosisDescriptions As String = ""
        Dim intCount As Integer = 0
        For Each token As DevExpress.XtraEditors.TokenEditToken In tknDxCodes.SelectedItems
            Select Case intCount
                Case 0
                    strDiagnosisDescriptions = strDiagnosisDescriptions + " A: "
                Case 1
                    strDiagnosisDescriptions = strDiagnosisDescriptions + "   B: "
                Case 2
                    strDiagnosisDescriptions = strDiagnosisDescriptions + "   C: "
                Case 3
                    strDiagnosisDescriptions = strDiagnosisDescriptions + "   D: "
                Case 4
                    strDiagnosisDescriptions = strDiagnosisDescriptions + "   E: "
                Case 5
                    strDiagnosisDescriptions = strDiagnosisDescriptions + "   F: "
                Case 6
                    strDiagnosisDescriptions = strDiagnosisDescriptions + "   G: "
                Case 7
                    strDiagnosisDescriptions = strDiagnosisDescriptions + "   H: "
                Case 8
                    strDiagnosisDescriptions = strDiagnosisDescriptions + "   I: "
                Case 9
                    strDiagnosisDescriptions = strDiagnosisDescriptions + "   J: "
                Case 10
                    strDiagnosisDescriptions = strDiagnosisDescriptions + "   K: "
                Case 11
                    strDiagnosisDescriptions = strDiagnosisDescriptions + "   L: "
            End Select
            strDiagnosisDescriptions = strDiagnosisDescriptions + token.Value.ToString()
            intCount += 1
        Next

        ' With no tokens selected the caption is just "Diagnosis Codes", with no parentheses.
        If strDiagnosisDescriptions <> "" Then
            lcgDiagnosisCodes.Text = "Diagnosis Codes (" + strDiagnosisDescriptions + ")"
        Else
            lcgDiagnosisCodes.Text = "Diagnosis Codes"
        End If

        ' Save is enabled only as far as blnCanSave allows, after each caption rebuild.
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub txtBilling_Enter(sender As Object, e As EventArgs) Handles txtBilling.Enter
        ' The text on entry is kept in Tag so that Leave can tell whether the bill number was
        ' changed.
        txtBilling.Tag = txtBilling.Text
        txtBilling.SelectAll()
    End Sub

    Private Sub lupProvider_Enter(sender As Object, e As EventArgs) Handles lupProvider.Enter
        lupProvider.SelectAll()
    End Sub

    Private Sub lupFacility_EditValueChanged(sender As Object, e As EventArgs) Handles lupFacility.EditValueChanged
        lupFacility.SelectAll()
        ' A facility change sets the save button from blnCanSave again.
        cmdSave.Enabled = blnCanSave
    End Sub


    Private Sub txtBilling_Leave(sender As Object, e As EventArgs) Handles txtBilling.Leave
        ' The bill is reloaded only when the text is numeric and differs from the value saved on
        ' entry, so tabbing through the box without editing it causes no reload.
        If IsNumeric(txtBilling.Text) And txtBilling.Text <> txtBilling.Tag Then
            LoadBill(CInt(txtBilling.Text))
            ' get patient summary data
            If lupPatient.EditValue > -1 Then
                ' get patients billing balance
                Using cmd As New SqlCommand("SELECT ISNULL(SUM(BALANCE), 0) FROM [Billing_Header] WHERE PTID = @PTID And BILLING <> @BILLING", cnLocal)
                    ' The query sums the balances of the patient's bills other than the one just
                    ' loaded. ISNULL makes it return 0 when there are none, so the Tag stays
                    ' numeric.
                    With cmd
                        .Parameters.AddWithValue("@PTID", lupPatient.EditValue)
                        .Parameters.AddWithValue("@BILLING", txtBilling.Text)

                        Try
                            Using reader As SqlDataReader = .ExecuteReader()
                                ' The aggregate returns one row, so this loop stores a single
                                ' value in the Tag.
                                While reader.Read()
                                    txtAccountBalance.Tag = reader(0)
                                End While
                            End Using
                        Catch ex As Exception
                            ' On failure the exception text is shown, and the Tag keeps whatever
                            ' value it held before.
                            MsgBox(ex.ToString, MsgBoxStyle.Exclamation, "Error Loading Practice Names")
                        End Try
                    End With
                End Using
            End If
        End If
    End Sub

    Private Sub txtBilling_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtBilling.KeyPress
        If e.KeyChar <> ControlChars.Back Then
            ' Only digits and Backspace are let through; any other key is marked handled and so
            ' discarded.
            e.Handled = "0123456789".IndexOf(e.KeyChar) = -1
        End If

    End Sub

End Class
