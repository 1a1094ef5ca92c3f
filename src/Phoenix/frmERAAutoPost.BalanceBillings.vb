' Recomputes each billing's totals in the payment-details grid, compares the selected posting
' total with the check amount, and opens an EOB print form for the focused ERA file.
' BalanceBillings walks the grid rows top to bottom and keeps running totals. A "B" row resets and
' seeds them, selected "P"/"A" and "CB" rows add to them, and a "T" row receives them. Totals are
' only correct when each group's rows come in that order.
Partial Public Class frmERAAutoPost
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs one pass over every row, so it can be called again after selection changes to refresh
    ''' both the group totals and the post-amount label.
    ''' </summary>
    Private Sub BalanceBillings()
        Dim cPostAmount As Decimal = 0.0
        Dim sBillingType As String

        Dim cBilled As Decimal = 0.0
        Dim cPTPaid As Decimal = 0.0
        Dim cPriPaid As Decimal = 0.0
        Dim cSecPaid As Decimal = 0.0
        Dim cTerPaid As Decimal = 0.0
        Dim cAdjustments As Decimal = 0.0

        ' Row order matters: totals carry forward until the next "B" row, so a "T" row always
        ' shows whatever has built up since the latest "B".
        For iRow As Integer = 0 To viewPaymentDetails.RowCount - 1
            sBillingType = Convert.ToString(viewPaymentDetails.GetRowCellValue(iRow, "ROW_TYPE"))

            Select Case sBillingType
                Case "B"
                    ' Each new billing starts its totals from its own stored values. A blank or
                    ' non-numeric cell leaves that total at zero.
                    cBilled = 0.0
                    cPTPaid = 0.0
                    cPriPaid = 0.0
                    cSecPaid = 0.0
                    cTerPaid = 0.0
                    cAdjustments = 0.0
                    If IsNumeric(viewPaymentDetails.GetRowCellValue(iRow, "CHARGE")) Then cBilled = CDec(viewPaymentDetails.GetRowCellValue(iRow, "CHARGE"))
                    If IsNumeric(viewPaymentDetails.GetRowCellValue(iRow, "PT_PAID")) Then cPTPaid = CDec(viewPaymentDetails.GetRowCellValue(iRow, "PT_PAID"))
                    If IsNumeric(viewPaymentDetails.GetRowCellValue(iRow, "PRI_PAID")) Then cPriPaid = CDec(viewPaymentDetails.GetRowCellValue(iRow, "PRI_PAID"))
                    If IsNumeric(viewPaymentDetails.GetRowCellValue(iRow, "SEC_PAID")) Then cSecPaid = CDec(viewPaymentDetails.GetRowCellValue(iRow, "SEC_PAID"))
                    If IsNumeric(viewPaymentDetails.GetRowCellValue(iRow, "TER_PAID")) Then cTerPaid = CDec(viewPaymentDetails.GetRowCellValue(iRow, "TER_PAID"))
                    If IsNumeric(viewPaymentDetails.GetRowCellValue(iRow, "ADJ")) Then cAdjustments = CDec(viewPaymentDetails.GetRowCellValue(iRow, "ADJ"))

                Case "P", "A"
                    ' Only rows whose SELECTED is numeric and equals 1 count. Unselected rows
                    ' change neither the group totals nor the post amount.
                    If IsNumeric(viewPaymentDetails.GetRowCellValue(iRow, "SELECTED")) Then
                        If viewPaymentDetails.GetRowCellValue(iRow, "SELECTED") = 1 Then
                            ' Primary, secondary and tertiary payments add to both the group
                            ' totals and the overall post amount. Adjustments change only the
                            ' group.
                            If IsNumeric(viewPaymentDetails.GetRowCellValue(iRow, "PRI_PAID")) Then
                                ' The cell values are Object, so these additions are late-bound
                                ' and converted at run time.
                                cPostAmount += viewPaymentDetails.GetRowCellValue(iRow, "PRI_PAID")
                                cPriPaid += viewPaymentDetails.GetRowCellValue(iRow, "PRI_PAID")
                            End If
                            If IsNumeric(viewPaymentDetails.GetRowCellValue(iRow, "SEC_PAID")) Then
                                cPostAmount += viewPaymentDetails.GetRowCellValue(iRow, "SEC_PAID")
                                cSecPaid += viewPaymentDetails.GetRowCellValue(iRow, "SEC_PAID")
                            End If
                            If IsNumeric(viewPaymentDetails.GetRowCellValue(iRow, "TER_PAID")) Then
                                cPostAmount += viewPaymentDetails.GetRowCellValue(iRow, "TER_PAID")
                                cTerPaid += viewPaymentDetails.GetRowCellValue(iRow, "TER_PAID")
                            End If
                            If IsNumeric(viewPaymentDetails.GetRowCellValue(iRow, "ADJ")) Then
                                cAdjustments += viewPaymentDetails.GetRowCellValue(iRow, "ADJ")
                            End If
                        End If
                    End If

                ' A selected "CB" row raises the billed total by its charge, which increases the
                ' balance written on the "T" row.
                Case "CB"
                    If IsNumeric(viewPaymentDetails.GetRowCellValue(iRow, "SELECTED")) Then
                        If viewPaymentDetails.GetRowCellValue(iRow, "SELECTED") = 1 Then
                            If IsNumeric(viewPaymentDetails.GetRowCellValue(iRow, "CHARGE")) Then
                                cBilled += viewPaymentDetails.GetRowCellValue(iRow, "CHARGE")
                            End If
                        End If
                    End If

                Case "T"
                    viewPaymentDetails.SetRowCellValue(iRow, "CHARGE", cBilled)
                    viewPaymentDetails.SetRowCellValue(iRow, "PT_PAID", cPTPaid)
                    viewPaymentDetails.SetRowCellValue(iRow, "PRI_PAID", cPriPaid)
                    viewPaymentDetails.SetRowCellValue(iRow, "SEC_PAID", cSecPaid)
                    viewPaymentDetails.SetRowCellValue(iRow, "TER_PAID", cTerPaid)
                    viewPaymentDetails.SetRowCellValue(iRow, "ADJ", cAdjustments)
                    ' For example, charge 100, primary paid 60 and adjustment 30 give a balance of
                    ' 10.
                    viewPaymentDetails.SetRowCellValue(iRow, "BALANCE", cBilled - cPTPaid - cPriPaid - cSecPaid - cTerPaid - cAdjustments)

            End Select
        Next

        lblPostAmountIs.Text = cPostAmount.ToString("c")
        ' The check is on the currency-formatted strings, so both labels must use the same format
        ' for equal amounts to match.
        If lblPostAmountIs.Text <> lblCheckAmountIs.Text Then
            lblPostAmountIs.BackColor = Color.DarkSalmon
        Else
            lblPostAmountIs.BackColor = Color.Transparent
        End If
    End Sub

    Private Sub cmdPrintEOB_Click(sender As Object, e As EventArgs) Handles cmdPrintEOB.Click
        If viewERAFiles.GetFocusedRow() IsNot Nothing Then
            ' Needs both a focused ERA row and a non-empty check number. The number is wrapped in
            ' single quotes before it is passed along with -1.
            If Not Convert.ToString(viewERAFiles.GetFocusedRowCellValue("CHECK_NUMBER")) = "" Then
                Dim p As New frmPrintEOB("'" + Convert.ToString(viewERAFiles.GetFocusedRowCellValue("CHECK_NUMBER")) + "'", -1, Me)
                p.MdiParent = frmMain2
                p.Show()
            End If
        End If
    End Sub

End Class
