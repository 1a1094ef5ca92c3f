Imports System.Data.OleDb
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Views.Layout
Imports DevExpress.XtraLayout.Utils
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraGrid.Views.Base
Imports System.Drawing.Printing

Imports DevExpress.XtraReports.UI

Partial Public Class frmBilling
    Inherits System.Windows.Forms.Form

#Region "Form constants, Declares, Etc"   '===============================================================

#End Region


#Region "Form Level ToolTip Routines"   '=================================================================

#End Region

#Region "Form Routines and Functions"   '=================================================================

#End Region

#Region "Form Level Menu Routines"   '=================================================================

#End Region

#Region "Patient Detail Sub and Function"   '===========================================================

#End Region
#Region "Patient Detail Form Events"   '===========================================================

#End Region

#Region "Subs and Functions for Work Flow Processing and Functionality for it's Tabs Found in this Section"   '==========================================================

#Region "Work flow Che list sub and functions"

#End Region
#Region "Exclusions sub and functions"

#End Region
#Region "Display/hide UI elements"


#End Region
#Region "Work Flow Checklist Datagrid View Event routines"   '----------------------------------------------------------------------------


#End Region
#Region "Work Flow Exclusion Datagrid View Event routines"   '----------------------------------------------------------------------------


#End Region
#Region "Work Flow user control Event routines"   '----------------------------------------------------------------------------

#End Region
#Region "routines to open and manipulate the patient's EDI transactions"

#End Region


#End Region

#Region "Subs and Functions for claim lines (tblPatientBillsDetail)"
#End Region

#Region "Sub and function calculating billing balances"   '==============================================================================================

    ''' <summary>
    ''' Recomputes every line's balance from Amount and Units and applies payment, patient payment
    ''' and adjustment lines to the charge lines. Each applied amount is recorded in
    ''' tblPaymentApplication, then payment signs are flipped and the bill totals refreshed.
    ''' </summary>
    Private Sub CalculateLineItemBalances(Optional callingRoutine As String = "")
        Dim PriRowHandle As Integer = -1
        Dim SecRowHandle As Integer = -1
        Dim OrigBal As Decimal = 0.0
        Dim OrigPayment As Decimal = 0.0
        Dim NewOrigBal As Decimal = 0.0
        Dim NewSecBal As Decimal = 0.0
        Dim SecPayment As Decimal = 0.0
        Dim SecOrigBalance As Decimal = 0.0
        Dim SecOrigPayment As Decimal = 0.0
        Dim newPayment As Decimal = 0.0
        Dim TransLine As Integer = 0

        ' callingRoutine:  pass the routine name so that you can figure out any specific things you 
        '        want to do.      

        If Not IsNothing(tblPaymentApplication) Then
            ' The application table is rebuilt on each call, so it holds only this run's rows.
            tblPaymentApplication.Rows.Clear()
        End If

        ' Returning before BeginUpdate means no update is left open when the grid is empty.
        If viewDetails.RowCount <= 0 Then
            Exit Sub
        End If

        viewDetails.BeginUpdate()

        Dim GridCol As DevExpress.XtraGrid.Columns.GridColumn

        ' Make sure charges, visits and test are positive and that the payments etc. are set to zero before application process
        For i As Integer = 0 To viewDetails.RowCount - 1
            ' The payment columns are added to below, so they must start at zero for a rerun to
            ' give the same totals.
            viewDetails.SetRowCellValue(i, "Insurance_Payments", 0)
            viewDetails.SetRowCellValue(i, "Adjustments", 0)
            viewDetails.SetRowCellValue(i, "Patient_Payments", 0)
            If IsNumeric(viewDetails.GetRowCellValue(i, "Amount")) And IsNumeric(viewDetails.GetRowCellValue(i, "Units")) Then
                ' Every line, payment lines included, starts from Amount × Units, e.g. 45.00 × 3 =
                ' 135.00. A line with a non-numeric Amount or Units keeps its previous Balance.
                viewDetails.SetRowCellValue(i, "Balance", viewDetails.GetRowCellValue(i, "Amount") * viewDetails.GetRowCellValue(i, "Units"))
            End If

        Next

        ' Go through each payment line and apply it to the charge line above it.
        For PriRowHandle = 0 To viewDetails.RowCount - 1
            ' Contains is a substring test, so a line with an empty or missing CODE_TYPE also
            ' counts as a charge line here. R lines take payments and are included in the sign
            ' pass below, so their payment columns are negated like other charges.
            If "CHVTR".Contains(Convert.ToString(viewDetails.GetRowCellValue(PriRowHandle, "CODE_TYPE"))) Then
                OrigBal = 0.0
                If IsNumeric(viewDetails.GetRowCellValue(PriRowHandle, "Balance")) Then      ' Check that the balance is numeric
                    OrigBal = viewDetails.GetRowCellValue(PriRowHandle, "Balance")
                End If
                ' Apply any payment
                SecRowHandle = PriRowHandle + 1
                ' A charge at zero or in credit takes no payments. A non-numeric Balance is read
                ' as 0 and is skipped the same way.
                Do Until OrigBal <= 0.0      'if the balance is zero or less then stop 
                    ' The scan wraps past the bottom and stops once it comes back to the charge
                    ' row, so each other row is visited at most once per charge.
                    If SecRowHandle = PriRowHandle Then Exit Do
                    If SecRowHandle > viewDetails.RowCount - 1 Then     'we are at the bottom of the grid

                        If PriRowHandle = 0 Then Exit Do  'If only one row left on bottom then exit
                        SecRowHandle = -1   ' otherwise we go back to the top to finish applying payment (the increment below lands on row 0)

                    Else                     ' not at the bottom of the grid so get the next row

                        If Convert.ToString(viewDetails.GetRowCellValue(SecRowHandle, "CODE_TYPE")) <> "" AndAlso "123456PXAI".Contains(Convert.ToString(viewDetails.GetRowCellValue(SecRowHandle, "CODE_TYPE"))) Then  'Pay only lines with codes  
                            If IsNumeric(viewDetails.GetRowCellValue(SecRowHandle, "Balance")) Then      ' if both rows are numeric
                                GridCol = New DevExpress.XtraGrid.Columns.GridColumn

                                ' The payment line's Balance is its unapplied remainder. Earlier
                                ' charge lines have already reduced it, so each payment is used up
                                ' in the order the charges are processed.
                                SecOrigBalance = viewDetails.GetRowCellValue(SecRowHandle, "Balance")
                                Select Case Convert.ToString(viewDetails.GetRowCellValue(SecRowHandle, "CODE_TYPE"))
                                    Case "1", "2", "3", "4", "5", "6"
                                        GridCol = viewDetails.Columns("Insurance_Payments")
                                    Case "P", "X"
                                        GridCol = viewDetails.Columns("Patient_Payments")
                                    Case "A", "I"
                                        GridCol = viewDetails.Columns("Adjustments")
                                End Select
                                If Not GridCol Is Nothing Then
                                    ' Starting from the charge's current total in this column lets
                                    ' several payment lines of the same kind add up on one charge.
                                    If IsNumeric(viewDetails.GetRowCellValue(PriRowHandle, GridCol)) Then      'Check that the balance is numeric
                                        SecOrigPayment = viewDetails.GetRowCellValue(PriRowHandle, GridCol)
                                    Else
                                        SecOrigPayment = 0.0
                                    End If
                                Else
                                    SecOrigPayment = 0.0
                                End If
                                ' This column on the payment line totals how much of that payment
                                ' has been applied across all charges so far.
                                If IsNumeric(viewDetails.GetRowCellValue(SecRowHandle, GridCol)) Then      'Check that the grid cell is numeric
                                    OrigPayment = viewDetails.GetRowCellValue(SecRowHandle, GridCol)
                                Else
                                    OrigPayment = 0.0
                                End If
                                ' Either the payment fits inside the charge balance or it covers
                                ' it. Example: a charge of 100.00 and a payment of 30.00 apply
                                ' 30.00, leaving the charge at 70.00 and the payment at 0. A
                                ' charge of 20.00 and a payment of 50.00 apply 20.00, leaving the
                                ' charge at 0 and 30.00 of payment for later charges.
                                If OrigBal >= SecOrigBalance Then ' Is the payment more than the balance ?
                                    'yes - Add a new row to the Payment application table.
                                    newPayment = viewDetails.GetRowCellValue(SecRowHandle, "Balance")
                                    ' Values go in by column position: charge row handle, payment
                                    ' row handle, then amount applied. The handles are grid
                                    ' positions and match only while the grid order stays the
                                    ' same. A payment already used up (balance 0) still records a
                                    ' zero amount.
                                    tblPaymentApplication.Rows.Add({PriRowHandle, SecRowHandle, newPayment})
                                    'Update the charge line with the payment applied
                                    NewOrigBal = SecOrigPayment + SecOrigBalance
                                    'Set the payment bakance to zero since the payment is applied completely
                                    viewDetails.SetRowCellValue(SecRowHandle, "Balance", 0)
                                    'Update the charge balance with the amount left over (calculating the remaining balance)
                                    OrigBal = OrigBal - SecOrigBalance
                                    viewDetails.SetRowCellValue(PriRowHandle, "Balance", OrigBal)
                                Else ' it is less
                                    'yes - Add a new row to the Payment application table .... 
                                    newPayment = OrigBal
                                    tblPaymentApplication.Rows.Add({PriRowHandle, SecRowHandle, newPayment})
                                    'Update the charge line with the payment applied
                                    NewOrigBal = SecOrigPayment + OrigBal
                                    'Update the payment bakance to incicate the remaining payment
                                    viewDetails.SetRowCellValue(SecRowHandle, "Balance", SecOrigBalance - OrigBal)
                                    'The balance is set to zero since the payment amount paid off the charge balance
                                    OrigBal = 0.0
                                    viewDetails.SetRowCellValue(PriRowHandle, "Balance", 0)
                                End If
                                'Post the payment applied back to the correct column
                                viewDetails.SetRowCellValue(PriRowHandle, GridCol, NewOrigBal)
                                'Make sure that if the balance and the payment = zero then set to zero
                                If newPayment + OrigPayment = 0.0 Then
                                    viewDetails.SetRowCellValue(SecRowHandle, GridCol, 0)
                                Else
                                    viewDetails.SetRowCellValue(SecRowHandle, GridCol, newPayment + OrigPayment)
                                End If
                            End If
                        End If
                    End If
                    SecRowHandle = SecRowHandle + 1
                Loop

            End If
        Next

        ' Now make all payments negative
        For i As Integer = 0 To viewDetails.RowCount - 1
            ' Payment lines now show their unapplied remainder as a negative amount. On charge
            ' lines only the payment columns are negated.
            If Convert.ToString(viewDetails.GetRowCellValue(i, "CODE_TYPE")) <> "" AndAlso "123456PXAI".Contains(Convert.ToString(viewDetails.GetRowCellValue(i, "CODE_TYPE"))) Then ' So the payments should be negative
                If IsNumeric(viewDetails.GetRowCellValue(i, "BALANCE")) Then
                    viewDetails.SetRowCellValue(i, "BALANCE", viewDetails.GetRowCellValue(i, "BALANCE") * -1)
                End If
            ElseIf "CHVTR".Contains(Convert.ToString(viewDetails.GetRowCellValue(i, "CODE_TYPE"))) Then ' Charges should be positive
                If IsNumeric(viewDetails.GetRowCellValue(i, "BALANCE")) Then
                    viewDetails.SetRowCellValue(i, "BALANCE", viewDetails.GetRowCellValue(i, "BALANCE"))
                End If
                If IsNumeric(viewDetails.GetRowCellValue(i, "Insurance_Payments")) Then
                    viewDetails.SetRowCellValue(i, "Insurance_Payments", viewDetails.GetRowCellValue(i, "Insurance_Payments") * -1)
                End If
                If IsNumeric(viewDetails.GetRowCellValue(i, "Adjustments")) Then
                    viewDetails.SetRowCellValue(i, "Adjustments", viewDetails.GetRowCellValue(i, "Adjustments") * -1)
                End If
                If IsNumeric(viewDetails.GetRowCellValue(i, "Patient_Payments")) Then
                    viewDetails.SetRowCellValue(i, "Patient_Payments", viewDetails.GetRowCellValue(i, "Patient_Payments") * -1)
                End If
            End If
        Next

        ' Calls a sub to populate the billing bulances total fields on the form
        Call CalculateBillingBalances()
        viewDetails.EndUpdate()


    End Sub
#End Region

#Region "Sub and function to display Commissions"   '==============================================================================================

#End Region


#Region "Payment Application Functions"

#End Region
End Class
