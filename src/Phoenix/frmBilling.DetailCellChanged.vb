' Fills in or recomputes the dependent columns of a billing detail grid row whenever one of its
' cells changes. Entering a numeric transaction code copies that code's attributes from
' tblTransactionCodes and defaults empty service dates. When iFeeSchedule is set, it then looks up
' a matching fee-date range and fee line in the database for CPT, modifiers and charges, and
' otherwise falls back to the code's own values. Editing units or amount spreads their product
' across the payment, adjustment and extended columns by code type, and editing extended copies it
' to the balance for some code types. The shared blnLoading flag makes the handler ignore the cell
' events raised by its own writes, and blnRecalcNeeded is set when the row ends with a code type
' and a nonzero extended value.
Imports DevExpress.Utils
Imports DevExpress.Utils.Menu
Imports DevExpress.XtraEditors.Mask
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraPrinting.Control
Imports Newtonsoft.Json
Imports System.ComponentModel
Imports System.Data.SqlClient
Imports System.Deployment.Internal.CodeSigning
Imports System.Net.Http

Partial Public Class frmBilling
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' SetRowCellValue raises CellValueChanged again, so every write below re-enters this handler.
    ''' The transaction-code branch sets blnLoading first, so those nested calls do nothing. The
    ''' units/amount branch does not, so its write to Extended runs the EXTENDED case as a nested
    ''' call.
    ''' </summary>
    Private Sub viewDetails_CellValueChanged(sender As Object, e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles viewDetails.CellValueChanged
        Dim blBalanceSet = False
        ' Becomes True only when a fee detail row was read. It decides whether the transaction
        ' code's own CPT, modifiers and charge are used instead.
        Dim blnQuickbilling As Boolean
        ' Nested calls made while the transaction-code branch is writing cells fall through to the
        ' Save button refresh at the end.
        If blnLoading = False Then
            ' The field name is upper-cased, so matching works whatever casing the column's
            ' FieldName uses.
            Select Case e.Column.FieldName.ToUpper
                Case "TRANSACTION_CODE"
                    ' A non-numeric or empty code leaves the row untouched.
                    If IsNumeric(viewDetails.GetRowCellValue(e.RowHandle, e.Column)) Then
                        ' The flag must be cleared again on every exit path. The two Catch blocks
                        ' do this, so the grid does not stay deaf to later edits.
                        blnLoading = True
                        ' Paired with EndUpdate on every exit path, including both error exits, so
                        ' the grid is never left frozen.
                        viewDetails.BeginUpdate()
                        Dim iUID As Integer = CInt(viewDetails.GetRowCellValue(e.RowHandle, e.Column))
                        ' The filter is built from the converted integer, so it always compares
                        ' UID to a number. An unknown code gives an empty array, and every step
                        ' that reads rowarray is then skipped.
                        Dim rowarray As DataRow() = tblTransactionCodes.Select("UID=" & iUID)

                        If rowarray.Length > 0 Then
                            viewDetails.SetRowCellValue(e.RowHandle, "CODE_TYPE", Convert.ToString(rowarray(0)("CODE_TYPE")))
                            viewDetails.SetRowCellValue(e.RowHandle, "Payment_Type", Convert.ToString(rowarray(0)("Payment_Type")))
                            viewDetails.SetRowCellValue(e.RowHandle, "POS", Convert.ToString(rowarray(0)("POS")))
                            viewDetails.SetRowCellValue(e.RowHandle, "CPT_Description", Convert.ToString(rowarray(0)("Description")))
                        End If

                        ' Both dates are defaulted before the fee lookup, which needs a DOS_From
                        ' date to run at all.
                        If IsDate(viewDetails.GetRowCellValue(e.RowHandle, "DOS_From")) = False Then
                            viewDetails.SetRowCellValue(e.RowHandle, "DOS_From", dtpDefaultEntryDate)
                        End If
                        If IsDate(viewDetails.GetRowCellValue(e.RowHandle, "DOS_To")) = False Then
                            viewDetails.SetRowCellValue(e.RowHandle, "DOS_To", dtpDefaultEntryDate)
                        End If
                        Dim dateUid As Integer
                        ' A negative iFeeSchedule skips both database queries, so the row keeps
                        ' only the transaction code defaults.
                        If iFeeSchedule > -1 And IsDate(viewDetails.GetRowCellValue(e.RowHandle, "DOS_From")) Then
                            ' If no date range matches, dateUid stays -1 and that value is still
                            ' passed to the FEE_DETAIL query.
                            dateUid = -1
                            ' A NULL START_DATE or END_DATE counts as open-ended. For example, a
                            ' range with a NULL START_DATE and an END_DATE of the thirtieth of
                            ' June matches any DOS_From on or before that day, as long as DOS_To
                            ' is not after it.
                            Using cmdQuery As SqlCommand = New SqlCommand("SELECT UID FROM FEE_DATES WHERE (START_DATE <=@DOS1 OR START_DATE IS NULL) AND (END_DATE>=@DOS2 OR END_DATE IS NULL) AND FEE_UID=@FEEUID", cnLocal)
                                cmdQuery.Parameters.AddWithValue("@DOS1", viewDetails.GetRowCellValue(e.RowHandle, "DOS_From"))
                                ' If DOS_To is not a date, the range must cover DOS_From alone.
                                If IsDate(viewDetails.GetRowCellValue(e.RowHandle, "DOS_To")) Then
                                    cmdQuery.Parameters.AddWithValue("@DOS2", viewDetails.GetRowCellValue(e.RowHandle, "DOS_To"))
                                Else
                                    cmdQuery.Parameters.AddWithValue("@DOS2", viewDetails.GetRowCellValue(e.RowHandle, "DOS_From"))
                                End If
                                cmdQuery.Parameters.AddWithValue("@FEEUID", iFeeSchedule)
                                Try
                                    Using reader As SqlDataReader = cmdQuery.ExecuteReader
                                        ' When several ranges overlap the dates, the UID of the
                                        ' last row read is used.
                                        While reader.Read
                                            dateUid = reader(0)
                                        End While
                                    End Using
                                Catch Ex As Exception
                                    ' On a query failure the message is shown, the flag and update
                                    ' lock are released, and the row keeps only the values already
                                    ' copied above.
                                    MsgBox(Ex.Message)
                                    blnLoading = False
                                    viewDetails.EndUpdate()
                                    Exit Sub
                                End Try
                            End Using
                            Using cmdQuery As SqlCommand = New SqlCommand("SELECT * FROM [FEE_DETAIL] WHERE DATE_UID =@DUID and TC_UID=@TUID", cnLocal)
                                cmdQuery.Parameters.AddWithValue("@DUID", dateUid)
                                cmdQuery.Parameters.AddWithValue("@TUID", viewDetails.GetRowCellValue(e.RowHandle, "TRANSACTION_CODE"))
                                Try
                                    Using reader As SqlDataReader = cmdQuery.ExecuteReader
                                        ' Every matching fee line overwrites the cells, so the
                                        ' last row read wins. Amount, Balance and Extended all
                                        ' take the same CHARGE value.
                                        While reader.Read
                                            viewDetails.SetRowCellValue(e.RowHandle, "CPT", Convert.ToString(reader("CPT").ToString))
                                            viewDetails.SetRowCellValue(e.RowHandle, "M1", Convert.ToString(reader("M1").ToString))
                                            viewDetails.SetRowCellValue(e.RowHandle, "M2", Convert.ToString(reader("M2").ToString))
                                            viewDetails.SetRowCellValue(e.RowHandle, "M3", Convert.ToString(reader("M3").ToString))
                                            viewDetails.SetRowCellValue(e.RowHandle, "M4", Convert.ToString(reader("M4").ToString))
                                            viewDetails.SetRowCellValue(e.RowHandle, "Amount", reader("CHARGE"))
                                            viewDetails.SetRowCellValue(e.RowHandle, "Balance", reader("CHARGE"))
                                            viewDetails.SetRowCellValue(e.RowHandle, "Extended", reader("CHARGE"))
                                            viewDetails.SetRowCellValue(e.RowHandle, "Expected", reader("EXPECTED"))
                                            blnQuickbilling = True
                                        End While
                                    End Using
                                Catch ex As Exception
                                    ' Same cleanup as the first query's error exit.
                                    ' blnQuickbilling may already be True if rows were read before
                                    ' the failure.
                                    MsgBox(ex.Message)
                                    blnLoading = False
                                    viewDetails.EndUpdate()
                                    Exit Sub
                                End Try
                            End Using
                        End If
                        ' Used when no fee line was found, or the fee schedule was skipped, and
                        ' the code exists in tblTransactionCodes.
                        If blnQuickbilling = False And rowarray.Length > 0 Then
                            viewDetails.SetRowCellValue(e.RowHandle, "CPT", Convert.ToString(rowarray(0)("CPT")))
                            viewDetails.SetRowCellValue(e.RowHandle, "M1", Convert.ToString(rowarray(0)("M1")))
                            viewDetails.SetRowCellValue(e.RowHandle, "M2", Convert.ToString(rowarray(0)("M2")))
                            viewDetails.SetRowCellValue(e.RowHandle, "M3", Convert.ToString(rowarray(0)("M3")))
                            viewDetails.SetRowCellValue(e.RowHandle, "M4", Convert.ToString(rowarray(0)("M4")))

                            Dim decExtended As Decimal = 0
                            ' A CHARGE that is not numeric, such as DBNull, gives 0.
                            If IsNumeric(rowarray(0)("CHARGE")) Then decExtended = rowarray(0)("CHARGE")
                            viewDetails.SetRowCellValue(e.RowHandle, "Extended", decExtended)
                            viewDetails.SetRowCellValue(e.RowHandle, "Units", 1)
                            ' The code type picks which payment or adjustment column mirrors the
                            ' charge. For example, type "P" with CHARGE 25 sets Amount, Balance
                            ' and Patient_Payments to 25 and Extended to 25. Because blnLoading is
                            ' True here, the units/amount recalculation does not run and make
                            ' Extended negative.
                            Select Case Convert.ToString(rowarray(0)("CODE_TYPE"))
                                Case "1", "2", "3", "4", "5", "6"
                                    viewDetails.SetRowCellValue(e.RowHandle, "Amount", decExtended)
                                    viewDetails.SetRowCellValue(e.RowHandle, "Balance", decExtended)
                                    viewDetails.SetRowCellValue(e.RowHandle, "Insurance_Payments", decExtended)
                                    blBalanceSet = True
                                Case "P"
                                    viewDetails.SetRowCellValue(e.RowHandle, "Amount", decExtended)
                                    viewDetails.SetRowCellValue(e.RowHandle, "Balance", decExtended)
                                    viewDetails.SetRowCellValue(e.RowHandle, "Patient_Payments", decExtended)
                                    blBalanceSet = True
                                Case "A", "I"
                                    viewDetails.SetRowCellValue(e.RowHandle, "Amount", decExtended)
                                    viewDetails.SetRowCellValue(e.RowHandle, "Balance", decExtended)
                                    viewDetails.SetRowCellValue(e.RowHandle, "Adjustments", decExtended)
                                    blBalanceSet = True
                                Case "X"
                                    viewDetails.SetRowCellValue(e.RowHandle, "Amount", decExtended)
                                    viewDetails.SetRowCellValue(e.RowHandle, "Balance", decExtended)
                                    viewDetails.SetRowCellValue(e.RowHandle, "Patient_Payments", decExtended)
                                    blBalanceSet = True
                                ' For these types, CPT_Description is replaced by DESCRIPTION only
                                ' when Send_Description is numeric and equal to 1. The NDC and
                                ' claim-form inclusion fields are then copied from the code.
                                Case "C", "H", "V", "T"
                                    If IsNumeric(rowarray(0)("Send_Description")) Then
                                        If rowarray(0)("Send_Description") = 1 Then

                                            viewDetails.SetRowCellValue(e.RowHandle, "CPT_Description", rowarray(0)("DESCRIPTION").ToString)
                                        End If
                                    End If
                                    If blnQuickbilling = False Then
                                        viewDetails.SetRowCellValue(e.RowHandle, "Amount", decExtended)
                                        viewDetails.SetRowCellValue(e.RowHandle, "Balance", decExtended)
                                        viewDetails.SetRowCellValue(e.RowHandle, "Extended", decExtended)
                                    End If
                                    viewDetails.SetRowCellValue(e.RowHandle, "NDC_Code", Convert.ToString(rowarray(0)("NDCCode")))
                                    ' NDC units and unit type are copied without conversion, so a
                                    ' missing value goes into the grid as DBNull.
                                    viewDetails.SetRowCellValue(e.RowHandle, "NDC_Units", rowarray(0)("NDCUnitCount"))
                                    viewDetails.SetRowCellValue(e.RowHandle, "NDC_Unit_Type", rowarray(0)("NDCUnitMeasurement"))
                                    If IsNumeric(rowarray(0)("Include_On_CMS")) Then
                                        viewDetails.SetRowCellValue(e.RowHandle, "Include_On_CMS", rowarray(0)("Include_On_CMS"))
                                    End If
                                    If IsNumeric(rowarray(0)("Include_On_UB04")) Then
                                        viewDetails.SetRowCellValue(e.RowHandle, "Include_On_UB04", rowarray(0)("Include_On_UB04"))
                                    End If
                                    blBalanceSet = False
                                ' B and R write the same cells as P here. The sign difference
                                ' between these types appears only later, when units or amount are
                                ' edited.
                                Case "B"
                                    viewDetails.SetRowCellValue(e.RowHandle, "Units", 1)
                                    viewDetails.SetRowCellValue(e.RowHandle, "Amount", decExtended)
                                    viewDetails.SetRowCellValue(e.RowHandle, "Balance", decExtended)
                                    viewDetails.SetRowCellValue(e.RowHandle, "Patient_Payments", decExtended)
                                Case "R"
                                    viewDetails.SetRowCellValue(e.RowHandle, "Units", 1)
                                    viewDetails.SetRowCellValue(e.RowHandle, "Amount", decExtended)
                                    viewDetails.SetRowCellValue(e.RowHandle, "Balance", decExtended)
                                    viewDetails.SetRowCellValue(e.RowHandle, "Patient_Payments", decExtended)
                                ' Type "N" gets only the CPT, modifiers, Extended and Units
                                ' already written above.
                                Case "N"
                            End Select
                        End If

                        ' Column layout changes when ckColumnsSwitchNew is checked and the focused
                        ' row is the new-item row, or for any row when ckColumnsSwitchAll is
                        ' checked. The check uses the focused row, not e.RowHandle.
                        If ckColumnsSwitchNew.Checked Then
                            If viewDetails.IsNewItemRow(viewDetails.FocusedRowHandle) Then
                                ChangeDetailColumns()

                            End If
                        Else
                            If ckColumnsSwitchAll.Checked Then
                                ChangeDetailColumns()
                            End If
                        End If
                        ' The recalculation flag is set only for a row whose code type is known
                        ' and whose Extended is numeric and nonzero.
                        If Convert.ToString(viewDetails.GetRowCellValue(e.RowHandle, "CODE_TYPE")) <> "" Then
                            If IsNumeric(viewDetails.GetRowCellValue(e.RowHandle, "Extended")) Then
                                If CDec(viewDetails.GetRowCellValue(e.RowHandle, "Extended")) <> 0 Then
                                    blnRecalcNeeded = True
                                End If
                            End If
                        End If

                        ' The flag is cleared before EndUpdate, PostEditor and UpdateCurrentRow.
                        ' Any cell events those commits raise are therefore handled normally.
                        blnLoading = False
                        viewDetails.EndUpdate()
                        viewDetails.PostEditor()
                        viewDetails.UpdateCurrentRow()
                    End If
                ' Amount is multiplied by Units. For example, Amount 40 and Units 3 give 120. A
                ' "P" line then gets Patient_Payments 120 and Extended -120, a "B" line gets
                ' Insurance_Payments -120 and Extended 120, and a "C" line gets Extended 120.
                Case "UNITS", "AMOUNT"
                    Dim decTemp As Decimal = 0
                    ' If either value is not numeric, no column changes.
                    If IsNumeric(viewDetails.GetRowCellValue(e.RowHandle, "Amount")) And IsNumeric(viewDetails.GetRowCellValue(e.RowHandle, "Units")) Then
                        ' Both cell values are Objects, so the multiplication is late-bound and
                        ' its result is converted to Decimal.
                        decTemp = viewDetails.GetRowCellValue(e.RowHandle, "Amount") * viewDetails.GetRowCellValue(e.RowHandle, "Units")
                        ' An empty code type matches no list below, so such a line is handled as a charge.
                        Dim sCodeType As String = Convert.ToString(viewDetails.GetRowCellValue(e.RowHandle, "CODE_TYPE"))
                        ' The empty-string guard is needed because String.Contains("") returns
                        ' True, so an empty code type would otherwise match the first list.
                        If sCodeType <> "" AndAlso "PX".Contains(sCodeType) Then
                            viewDetails.SetRowCellValue(e.RowHandle, "Patient_Payments", decTemp)
                            viewDetails.SetRowCellValue(e.RowHandle, "Insurance_Payments", 0)
                            viewDetails.SetRowCellValue(e.RowHandle, "Adjustments", 0)
                            ' For P, X, the numbered types, A and I, the positive product goes in
                            ' its own column and Extended takes its negative.
                            viewDetails.SetRowCellValue(e.RowHandle, "Extended", decTemp * -1)
                        ElseIf sCodeType <> "" AndAlso "123456".Contains(sCodeType) Then
                            viewDetails.SetRowCellValue(e.RowHandle, "Insurance_Payments", decTemp)
                            viewDetails.SetRowCellValue(e.RowHandle, "Patient_Payments", 0)
                            viewDetails.SetRowCellValue(e.RowHandle, "Adjustments", 0)
                            viewDetails.SetRowCellValue(e.RowHandle, "Extended", decTemp * -1)
                        ElseIf sCodeType <> "" AndAlso "AI".Contains(sCodeType) Then
                            viewDetails.SetRowCellValue(e.RowHandle, "Adjustments", decTemp)
                            viewDetails.SetRowCellValue(e.RowHandle, "Insurance_Payments", 0)
                            viewDetails.SetRowCellValue(e.RowHandle, "Patient_Payments", 0)
                            viewDetails.SetRowCellValue(e.RowHandle, "Extended", decTemp * -1)
                        ElseIf sCodeType <> "" AndAlso "B".Contains(sCodeType) Then
                            ' B and R reverse the signs: the payment column gets the negative
                            ' product and Extended keeps it positive.
                            viewDetails.SetRowCellValue(e.RowHandle, "Insurance_Payments", decTemp * -1)
                            viewDetails.SetRowCellValue(e.RowHandle, "Patient_Payments", 0)
                            viewDetails.SetRowCellValue(e.RowHandle, "Adjustments", 0)
                            viewDetails.SetRowCellValue(e.RowHandle, "Extended", decTemp)
                        ElseIf sCodeType <> "" AndAlso "R".Contains(sCodeType) Then
                            viewDetails.SetRowCellValue(e.RowHandle, "Patient_Payments", decTemp * -1)
                            viewDetails.SetRowCellValue(e.RowHandle, "Insurance_Payments", 0)
                            viewDetails.SetRowCellValue(e.RowHandle, "Adjustments", 0)
                            viewDetails.SetRowCellValue(e.RowHandle, "Extended", decTemp)
                        Else
                            ' N, C, H, V, T
                            viewDetails.SetRowCellValue(e.RowHandle, "Insurance_Payments", 0)
                            viewDetails.SetRowCellValue(e.RowHandle, "Adjustments", 0)
                            viewDetails.SetRowCellValue(e.RowHandle, "Patient_Payments", 0)
                            ' Writing Extended here re-enters the handler in the EXTENDED case,
                            ' which may copy it to Balance and set blnRecalcNeeded.
                            viewDetails.SetRowCellValue(e.RowHandle, "Extended", decTemp)
                        End If

                    End If
                ' Reached both from user edits and from the nested call raised by the units/amount
                ' branch.
                Case "EXTENDED"

                    ' Only C, H, V and T lines keep Balance equal to Extended. Other types leave
                    ' Balance as it was.
                    Select Case Convert.ToString(viewDetails.GetRowCellValue(e.RowHandle, "CODE_TYPE"))
                        Case "C", "H", "V", "T"
                            Dim decTemp As Decimal = 0
                            If IsNumeric(viewDetails.GetRowCellValue(e.RowHandle, "Extended")) Then
                                decTemp = viewDetails.GetRowCellValue(e.RowHandle, "Extended")
                                viewDetails.SetRowCellValue(e.RowHandle, "Balance", decTemp)
                            End If
                    End Select

                    If blnLoading = False Then
                        If Convert.ToString(viewDetails.GetRowCellValue(e.RowHandle, "CODE_TYPE")) <> "" Then
                            ' Unlike the transaction-code branch, this check also requires a
                            ' numeric Amount before flagging a recalculation.
                            If IsNumeric(viewDetails.GetRowCellValue(e.RowHandle, "Amount")) Then
                                If IsNumeric(viewDetails.GetRowCellValue(e.RowHandle, "Extended")) Then
                                    If CDec(viewDetails.GetRowCellValue(e.RowHandle, "Extended")) <> 0 Then
                                        blnRecalcNeeded = True
                                    End If
                                End If
                            End If
                        End If
                    End If

                ' Edits to any other column only refresh the Save button below.
                Case Else
            End Select
        End If
        ' Runs on every call, nested ones included, so the button always reflects the current
        ' blnCanSave.
        cmdSave.Enabled = blnCanSave
    End Sub


End Class
