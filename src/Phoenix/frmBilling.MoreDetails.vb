' Manages a "more details" pane beside the billing detail grid, plus an F3 lookup on the billing
' box. Checking ckMoreDetails copies the focused row of viewDetails into the pane's controls,
' locks the grid and expands splitDetails. Unchecking it can write the pane back to the row and
' then restores the grid. Between load and save, txtDetailModifyingRow carries the row handle
' being edited. The enabled state of cmdDetailsOK acts as the pending-changes flag: both loading
' and saving turn it off.
Imports DevExpress.XtraGrid.Views.Grid

Partial Public Class frmBilling
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Only F3 does anything here; every other key passes through untouched.
    ''' </summary>
    Private Sub txtBilling_KeyDown(sender As Object, e As KeyEventArgs) Handles txtBilling.KeyDown
        If e.KeyCode = Keys.F3 Then LookupBilling()
    End Sub

    Private Sub ckMoreDetails_CheckedChanged(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles ckMoreDetails.CheckedChanged
        If ckMoreDetails.Checked Then
            ' With no focused row the handler returns while the check stays on, so the pane is
            ' neither filled nor expanded and the grid stays editable.
            If viewDetails.GetFocusedRow Is Nothing Then Exit Sub
            Call LoadMoreDetailsFields(viewDetails.FocusedRowHandle)
            ' In order to collapse the top grid, we need to get
            ' rid of the focused cell (the green rectangle) and set
            ' all the cells to ReadOnly
            viewDetails.OptionsSelection.EnableAppearanceFocusedCell = False
            viewDetails.FocusRectStyle = DrawFocusRectStyle.CellFocus
            viewDetails.OptionsBehavior.ReadOnly = True
            splitDetails.Collapsed = False
            ' Returning here keeps the collapse steps below from undoing what was just set up.
            Exit Sub
        End If

        ' If we made changes, we need to ask if the user wants to save them
        If cmdDetailsOK.Enabled = True Then
            ' The row number shown is the handle LoadMoreDetailsFields stored as text, not a
            ' position recomputed now.
            Select Case MsgBox("You have made changes to the details of row " & txtDetailModifyingRow.Text & ". Do you want to save these changes?", MsgBoxStyle.YesNoCancel, "Save Detail Changes?")
                ' Yes writes the pane back, which also turns OK off, and then falls through to
                ' collapse the pane.
                Case MsgBoxResult.Yes : Call SaveMoreDetailsFields()
                Case MsgBoxResult.No
                    ' nothing to do, code carries on to collapse the pane
                Case Else
                    ' .Cancel, so keep the details pane open
                    ckMoreDetails.Checked = True
                    ' Leaving here skips the reset below, so the grid stays read-only and the
                    ' split stays expanded.
                    Exit Sub
            End Select
        End If

        ' Reverses the checked branch: focus is drawn per row again, the grid becomes editable and
        ' the pane collapses.
        viewDetails.OptionsSelection.EnableAppearanceFocusedCell = True
        viewDetails.FocusRectStyle = DrawFocusRectStyle.RowFocus
        viewDetails.OptionsBehavior.ReadOnly = False
        splitDetails.Collapsed = True

    End Sub

    ''' <summary>
    ''' Cancel only unchecks the box, and the change handler decides what follows, so pending edits
    ''' still bring up the save prompt rather than being dropped silently.
    ''' </summary>
    Private Sub cmdDetailsCancel_Click(sender As Object, e As EventArgs) Handles cmdDetailsCancel.Click
        ckMoreDetails.Checked = False
    End Sub

    ''' <summary>
    ''' Order matters: saving first turns OK off, so the unchecking that follows finds nothing
    ''' pending and collapses without asking.
    ''' </summary>
    Private Sub cmdDetailsOK_Click(sender As Object, e As EventArgs) Handles cmdDetailsOK.Click
        Call SaveMoreDetailsFields()
        ckMoreDetails.Checked = False
    End Sub

    ''' <summary>
    ''' Returns the pane to a blank state: text boxes empty, spinners at 0, the four include and
    ''' print boxes checked, taxable unchecked, and combos with no selection. Clearing
    ''' txtDetailModifyingRow makes a later SaveMoreDetailsFields do nothing, because "" is not
    ''' numeric and its row index stays -1.
    ''' </summary>
    Private Sub ClearMoreDetailsFields()
        Me.txtDetailCheckNumber.Text = ""
        Me.txtDetailCPT.Text = ""
        Me.txtDetailCPTDescription.Text = ""
        Me.txtDetailCPTUB04.Text = ""
        Me.txtDetailDxPointers.Text = ""
        Me.txtDetailExpected.Text = ""
        Me.txtDetailExtended.Text = ""
        Me.txtDetailM1.Text = ""
        Me.txtDetailM2.Text = ""
        Me.txtDetailM3.Text = ""
        Me.txtDetailM4.Text = ""
        Me.txtDetailNDCBatchNumber.Text = ""
        Me.txtDetailNDCCode.Text = ""
        Me.txtDetailNDCRxNumber.Text = ""
        Me.txtDetailNDCUnitPrice.Text = ""
        Me.txtDetailPatientPortion.Text = ""
        Me.txtDetailPOS.Text = ""
        Me.txtDetailReasonCode.Text = ""
        Me.txtDetailRevenueCode.Text = ""
        Me.txtDetailRVU.Text = ""
        Me.udDetailAnesthesiaMinutes.Value = 0
        Me.udDetailNDCUnits.Value = 0
        Me.udDetailUnits.Value = 0

        Me.ckDetailIncludeOnCMSClaims.Checked = True
        Me.ckDetailPrintNoteOnClaim.Checked = True
        Me.ckDetailPrintNoteOnStatement.Checked = True
        Me.ckDetailsIncludeOnUB04Claims.Checked = True
        Me.ckDetailTaxable.Checked = False

        Me.cboDetailsPayType.EditValue = ""
        Me.cboDetailNDCRxType.SelectedIndex = -1
        Me.cboDetailNDCUnitType.SelectedIndex = -1
        Me.cboDetailPaymentMethod.SelectedIndex = -1

        Me.dtpDetailDateFrom.Text = ""
        Me.dtpDetailDateTo.Text = ""
        Me.dtpDetailNDCRxDate.Text = ""

        Me.txtDetailModifyingRow.Text = ""

    End Sub

    ''' <summary>
    ''' Copies each column of the given row handle into its matching control. Dates, numbers, combo
    ''' text and payment method are assigned only when their check passes, so a control whose check
    ''' fails keeps what it showed before. The method ends by storing the handle and turning OK off.
    ''' </summary>
    Private Sub LoadMoreDetailsFields(iDetailRow As Integer)

        ' Dates are copied as text through CStr, so the date editor parses their string form.
        If IsDate(viewDetails.GetRowCellValue(iDetailRow, "DOS_From")) Then
            Me.dtpDetailDateFrom.Text = CStr(viewDetails.GetRowCellValue(iDetailRow, "DOS_From"))
        End If

        If IsDate(viewDetails.GetRowCellValue(iDetailRow, "DOS_To")) Then
            Me.dtpDetailDateTo.Text = CStr(viewDetails.GetRowCellValue(iDetailRow, "DOS_To"))
        End If

        If IsDate(viewDetails.GetRowCellValue(iDetailRow, "NDC_Rx_Date")) Then
            Me.dtpDetailNDCRxDate.Text = CStr(viewDetails.GetRowCellValue(iDetailRow, "NDC_Rx_Date"))
        End If

        If IsNumeric(viewDetails.GetRowCellValue(iDetailRow, "Amount")) Then
            Me.txtDetailAmount.Text = CStr(CDec(viewDetails.GetRowCellValue(iDetailRow, "Amount")))
        End If

        ' Convert.ToString turns Nothing and DBNull into "", so an empty cell blanks the box
        ' instead of throwing.
        Me.txtDetailCheckNumber.Text = Convert.ToString(viewDetails.GetRowCellValue(iDetailRow, "Check_Number"))
        Me.txtDetailCPT.Text = Convert.ToString(viewDetails.GetRowCellValue(iDetailRow, "CPT"))
        Me.txtDetailCPTDescription.Text = Convert.ToString(viewDetails.GetRowCellValue(iDetailRow, "CPT_Description"))
        Me.txtDetailCPTUB04.Text = Convert.ToString(viewDetails.GetRowCellValue(iDetailRow, "CPT_UB04"))
        Me.txtDetailDxPointers.Text = Convert.ToString(viewDetails.GetRowCellValue(iDetailRow, "DXPointers"))
        Me.txtDetailExpected.Text = Convert.ToString(viewDetails.GetRowCellValue(iDetailRow, "Expected"))
        Me.txtDetailExtended.Text = Convert.ToString(viewDetails.GetRowCellValue(iDetailRow, "Extended"))
        Me.txtDetailM1.Text = Convert.ToString(viewDetails.GetRowCellValue(iDetailRow, "M1"))
        Me.txtDetailM2.Text = Convert.ToString(viewDetails.GetRowCellValue(iDetailRow, "M2"))
        Me.txtDetailM3.Text = Convert.ToString(viewDetails.GetRowCellValue(iDetailRow, "M3"))
        Me.txtDetailM4.Text = Convert.ToString(viewDetails.GetRowCellValue(iDetailRow, "M4"))
        Me.txtDetailNDCBatchNumber.Text = Convert.ToString(viewDetails.GetRowCellValue(iDetailRow, "NDC_Batch_Number"))
        Me.txtDetailNDCCode.Text = Convert.ToString(viewDetails.GetRowCellValue(iDetailRow, "NDC_Code"))
        Me.txtDetailNDCRxNumber.Text = Convert.ToString(viewDetails.GetRowCellValue(iDetailRow, "NDC_Rx_Number"))
        Me.txtDetailNDCUnitPrice.Text = Convert.ToString(viewDetails.GetRowCellValue(iDetailRow, "NDC_Unit_Price"))
        Me.txtDetailPatientPortion.Text = Convert.ToString(viewDetails.GetRowCellValue(iDetailRow, "Patient_Portion"))
        Me.txtDetailPOS.Text = Convert.ToString(viewDetails.GetRowCellValue(iDetailRow, "POS"))
        Me.txtDetailReasonCode.Text = Convert.ToString(viewDetails.GetRowCellValue(iDetailRow, "Reason_Code"))
        Me.txtDetailRevenueCode.Text = Convert.ToString(viewDetails.GetRowCellValue(iDetailRow, "Revenue_Code"))
        Me.txtDetailRVU.Text = Convert.ToString(viewDetails.GetRowCellValue(iDetailRow, "RVU"))

        ' Spinners are set only from numeric cells, so a blank cell leaves the spinner's prior
        ' value in place.
        If IsNumeric(viewDetails.GetRowCellValue(iDetailRow, "Anesthesia_Minutes")) Then
            Me.udDetailAnesthesiaMinutes.Value = CDec(viewDetails.GetRowCellValue(iDetailRow, "Anesthesia_Minutes"))
        End If

        If IsNumeric(viewDetails.GetRowCellValue(iDetailRow, "NDC_Units")) Then
            Me.udDetailNDCUnits.Value = CDec(viewDetails.GetRowCellValue(iDetailRow, "NDC_Units"))
        End If

        If IsNumeric(viewDetails.GetRowCellValue(iDetailRow, "Units")) Then
            Me.udDetailUnits.Value = CDec(viewDetails.GetRowCellValue(iDetailRow, "Units"))
        End If


        ' Each flag column drives its check box both ways, so unlike the guarded fields above,
        ' these never keep the previous row's state.
        If viewDetails.GetRowCellValue(iDetailRow, "Include_On_Claim_CMS") = True Then
            Me.ckDetailIncludeOnCMSClaims.Checked = True
        Else
            Me.ckDetailIncludeOnCMSClaims.Checked = False
        End If

        If viewDetails.GetRowCellValue(iDetailRow, "Print_Note_Claim") = True Then
            Me.ckDetailPrintNoteOnClaim.Checked = True
        Else
            Me.ckDetailPrintNoteOnClaim.Checked = False
        End If

        If viewDetails.GetRowCellValue(iDetailRow, "Print_Note_Statement") = True Then
            Me.ckDetailPrintNoteOnStatement.Checked = True
        Else
            Me.ckDetailPrintNoteOnStatement.Checked = False
        End If

        If viewDetails.GetRowCellValue(iDetailRow, "Include_On_Claim_UB04") = True Then
            Me.ckDetailsIncludeOnUB04Claims.Checked = True
        Else
            Me.ckDetailsIncludeOnUB04Claims.Checked = False
        End If

        If viewDetails.GetRowCellValue(iDetailRow, "Taxable") = True Then
            Me.ckDetailTaxable.Checked = True
        Else
            Me.ckDetailTaxable.Checked = False
        End If

        ' Combo text is set only when the cell is non-empty and matches one of the combo's items;
        ' otherwise the selection is left as it was.
        If Convert.ToString(viewDetails.GetRowCellValue(iDetailRow, "NDC_Prescription_Type")) <> "" Then
            If Me.cboDetailNDCRxType.Properties.Items.Contains(Convert.ToString(viewDetails.GetRowCellValue(iDetailRow, "NDC_Prescription_Type"))) Then
                Me.cboDetailNDCRxType.Text = Convert.ToString(viewDetails.GetRowCellValue(iDetailRow, "NDC_Prescription_Type"))
            End If
        End If

        If Convert.ToString(viewDetails.GetRowCellValue(iDetailRow, "NDC_Unit_Type")) <> "" Then
            If Me.cboDetailNDCUnitType.Properties.Items.Contains(Convert.ToString(viewDetails.GetRowCellValue(iDetailRow, "NDC_Unit_Type"))) Then
                Me.cboDetailNDCUnitType.Text = Convert.ToString(viewDetails.GetRowCellValue(iDetailRow, "NDC_Unit_Type"))
            End If
        End If

        ' Payment_Method holds a list index. With 4 items, a value of 2 selects index 2, and 4
        ' fails the less-than-Count test and is skipped. The -1 that SaveMoreDetailsFields writes
        ' for no method passes the test and clears the selection.
        If IsNumeric(viewDetails.GetRowCellValue(iDetailRow, "Payment_Method")) Then
            If viewDetails.GetRowCellValue(iDetailRow, "Payment_Method") < Me.cboDetailPaymentMethod.Properties.Items.Count Then
                Me.cboDetailPaymentMethod.SelectedIndex = CInt(viewDetails.GetRowCellValue(iDetailRow, "Payment_Method"))
            End If
        End If

        ' PAY_TYPE and TRANSACTION_CODE are assigned without a guard, so an empty cell gives "" in
        ' the editor.
        Me.cboDetailsPayType.EditValue = Convert.ToString(viewDetails.GetRowCellValue(iDetailRow, "PAY_TYPE"))

        Me.lupDetailCode.EditValue = Convert.ToString(viewDetails.GetRowCellValue(iDetailRow, "TRANSACTION_CODE"))

        ' A numeric Provider goes in as the raw cell object; anything else becomes -1, which
        ' SaveMoreDetailsFields later writes back as whatever the lookup holds.
        If IsNumeric(viewDetails.GetRowCellValue(iDetailRow, "Provider")) Then
            Me.lupDetailProvider.EditValue = viewDetails.GetRowCellValue(iDetailRow, "Provider")
        Else
            Me.lupDetailProvider.EditValue = -1
        End If

        If IsNumeric(viewDetails.GetRowCellValue(iDetailRow, "Units")) Then
            Me.udDetailUnits.Value = CDec(viewDetails.GetRowCellValue(iDetailRow, "Units"))
        End If

        ' The handle stored as text is the only link to SaveMoreDetailsFields, which parses it
        ' back with IsNumeric and CInt.
        Me.txtDetailModifyingRow.Text = CStr(iDetailRow)

        ' Set last so the pane opens with OK off; unchecking while it is still off collapses
        ' without a prompt.
        cmdDetailsOK.Enabled = False

    End Sub

    ''' <summary>
    ''' Writes each pane control back into the stored row. Non-numeric amounts become 0, check boxes
    ''' become 1 or 0, combos with no selection become "" (or -1 for payment method), and non-dates
    ''' become "".
    ''' </summary>
    Private Sub SaveMoreDetailsFields()
        ' Saves the info in the More Details pane to the row being 
        ' edited in the grid

        Dim iRow As Integer = -1
        ' For example, "7" gives row 7, while "" or "abc" leaves -1, and the next line exits.
        If IsNumeric(txtDetailModifyingRow.Text) Then iRow = CInt(txtDetailModifyingRow.Text)

        If iRow <= -1 Then Exit Sub


        ' With RowCount 5, handles 0 to 4 are written and handle 5 is skipped. When skipped,
        ' nothing is written and OK stays on.
        If viewDetails.RowCount > iRow Then

            ' BeginUpdate batches every cell write below into one repaint at EndUpdate. The pair
            ' must stay balanced, because any early return between them would leave the view
            ' locked.
            viewDetails.BeginUpdate()
            ' The pane's code goes in first, as one typed in the grid's code cell (its type and defaults).
            viewDetails.SetRowCellValue(iRow, "TRANSACTION_CODE", lupDetailCode.EditValue)
            ' blnLoading is a form-level flag that stays True across every remaining write and is
            ' dropped just before EndUpdate; the code cell is the only one written while it is
            ' False. Every later cell is written after the code, so the pane's values replace any
            ' defaults the code brought into the row.
            blnLoading = True

            viewDetails.SetRowCellValue(iRow, "Check_Number", txtDetailCheckNumber.Text)
            viewDetails.SetRowCellValue(iRow, "CPT", txtDetailCPT.Text)
            viewDetails.SetRowCellValue(iRow, "CPT_Description", txtDetailCPTDescription.Text)
            viewDetails.SetRowCellValue(iRow, "CPT_UB04", txtDetailCPTUB04.Text)
            viewDetails.SetRowCellValue(iRow, "DXPointers", txtDetailDxPointers.Text)

            ' Amounts fall back to 0 when not numeric; for example, "" stores 0 and "12.5" is
            ' kept.
            If IsNumeric(txtDetailAmount.EditValue) Then
                viewDetails.SetRowCellValue(iRow, "Amount", txtDetailAmount.EditValue)
            Else
                viewDetails.SetRowCellValue(iRow, "Amount", 0)
            End If

            If IsNumeric(txtDetailExpected.EditValue) Then
                viewDetails.SetRowCellValue(iRow, "Expected", txtDetailExpected.EditValue)
            Else
                viewDetails.SetRowCellValue(iRow, "Expected", 0)
            End If

            If IsNumeric(txtDetailExtended.EditValue) Then
                viewDetails.SetRowCellValue(iRow, "Extended", txtDetailExtended.EditValue)
            Else
                viewDetails.SetRowCellValue(iRow, "Extended", 0)
            End If

            viewDetails.SetRowCellValue(iRow, "M1", txtDetailM1.Text)
            viewDetails.SetRowCellValue(iRow, "M2", txtDetailM2.Text)
            viewDetails.SetRowCellValue(iRow, "M3", txtDetailM3.Text)
            viewDetails.SetRowCellValue(iRow, "M4", txtDetailM4.Text)
            viewDetails.SetRowCellValue(iRow, "NDC_Batch_Number", txtDetailNDCBatchNumber.Text)
            viewDetails.SetRowCellValue(iRow, "NDC_Code", txtDetailNDCCode.Text)
            viewDetails.SetRowCellValue(iRow, "NDC_Rx_Number", txtDetailNDCRxNumber.Text)
            viewDetails.SetRowCellValue(iRow, "NDC_Unit_Price", txtDetailNDCUnitPrice.Text)
            If IsNumeric(txtDetailPatientPortion.EditValue) Then
                viewDetails.SetRowCellValue(iRow, "Patient_Portion", txtDetailPatientPortion.EditValue)
            Else
                viewDetails.SetRowCellValue(iRow, "Patient_Portion", 0)
            End If
            viewDetails.SetRowCellValue(iRow, "POS", txtDetailPOS.Text)
            viewDetails.SetRowCellValue(iRow, "Reason_Code", txtDetailReasonCode.Text)
            viewDetails.SetRowCellValue(iRow, "Revenue_Code", txtDetailRevenueCode.Text)
            viewDetails.SetRowCellValue(iRow, "RVU", txtDetailRVU.Text)
            viewDetails.SetRowCellValue(iRow, "Anesthesia_Minutes", udDetailAnesthesiaMinutes.Value)
            viewDetails.SetRowCellValue(iRow, "NDC_Units", udDetailNDCUnits.Value)
            viewDetails.SetRowCellValue(iRow, "Units", udDetailUnits.Value)

            ' Check boxes are stored as 1 or 0 rather than True or False.
            If ckDetailIncludeOnCMSClaims.Checked = True Then
                viewDetails.SetRowCellValue(iRow, "Include_On_Claim_CMS", 1)
            Else
                viewDetails.SetRowCellValue(iRow, "Include_On_Claim_CMS", 0)
            End If

            If ckDetailPrintNoteOnClaim.Checked = True Then
                viewDetails.SetRowCellValue(iRow, "Print_Note_Claim", 1)
            Else
                viewDetails.SetRowCellValue(iRow, "Print_Note_Claim", 0)
            End If

            If ckDetailPrintNoteOnStatement.Checked = True Then
                viewDetails.SetRowCellValue(iRow, "Print_Note_Statement", 1)
            Else
                viewDetails.SetRowCellValue(iRow, "Print_Note_Statement", 0)
            End If

            If ckDetailsIncludeOnUB04Claims.Checked = True Then
                viewDetails.SetRowCellValue(iRow, "Include_On_Claim_UB04", 1)
            Else
                viewDetails.SetRowCellValue(iRow, "Include_On_Claim_UB04", 0)
            End If

            If ckDetailTaxable.Checked = True Then
                viewDetails.SetRowCellValue(iRow, "Taxable", 1)
            Else
                viewDetails.SetRowCellValue(iRow, "Taxable", 0)
            End If

            ' NDC combos are written from their Text only when an item is selected; otherwise the
            ' cell gets "".
            If cboDetailNDCRxType.SelectedIndex > -1 Then
                viewDetails.SetRowCellValue(iRow, "NDC_Prescription_Type", cboDetailNDCRxType.Text)
            Else
                viewDetails.SetRowCellValue(iRow, "NDC_Prescription_Type", "")
            End If

            If cboDetailNDCUnitType.SelectedIndex > -1 Then
                viewDetails.SetRowCellValue(iRow, "NDC_Unit_Type", cboDetailNDCUnitType.Text)
            Else
                viewDetails.SetRowCellValue(iRow, "NDC_Unit_Type", "")
            End If

            ' The method is kept only when an item is selected and lcgDetailPayments is enabled,
            ' so with the payments group disabled any selection is stored as -1. Because VB's And
            ' evaluates both sides, both conditions are always read.
            If cboDetailPaymentMethod.SelectedIndex > -1 And lcgDetailPayments.Enabled = True Then
                viewDetails.SetRowCellValue(iRow, "Payment_Method", cboDetailPaymentMethod.SelectedIndex)
            Else
                viewDetails.SetRowCellValue(iRow, "Payment_Method", -1)
            End If

            viewDetails.SetRowCellValue(iRow, "PAY_TYPE", Me.cboDetailsPayType.EditValue)

            ' A value that is not a date is stored as "" rather than left unchanged.
            If IsDate(dtpDetailDateFrom.EditValue) Then
                viewDetails.SetRowCellValue(iRow, "DOS_From", dtpDetailDateFrom.EditValue)
            Else
                viewDetails.SetRowCellValue(iRow, "DOS_From", "")
            End If

            If IsDate(dtpDetailDateTo.EditValue) Then
                viewDetails.SetRowCellValue(iRow, "DOS_To", dtpDetailDateTo.EditValue)
            Else
                viewDetails.SetRowCellValue(iRow, "DOS_To", "")
            End If

            ' The Rx date is tested and written as the editor's text, not as its EditValue.
            If IsDate(dtpDetailNDCRxDate.Text) Then
                viewDetails.SetRowCellValue(iRow, "NDC_Rx_Date", dtpDetailNDCRxDate.Text)
            Else
                viewDetails.SetRowCellValue(iRow, "NDC_Rx_Date", "")
            End If

            ' Provider is written as-is, so a -1 set at load goes back into the row if the lookup
            ' was left untouched.
            viewDetails.SetRowCellValue(iRow, "Provider", Me.lupDetailProvider.EditValue)
            blnLoading = False
            viewDetails.EndUpdate()
            ' Turning OK off marks the pane as saved, so the next unchecking collapses without a
            ' prompt.
            cmdDetailsOK.Enabled = False

            ' The form's main save button follows blnCanSave, form-level state this method does
            ' not change.
            cmdSave.Enabled = blnCanSave

        End If


    End Sub

End Class
