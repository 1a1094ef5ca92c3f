' Moves one transaction code row between the tblTransCodes DataTable and the form's DevExpress
' editors, in both directions. FillFields raises blnLoading and resets every editor through
' ClearFields. It then copies the row at iCurrentRow into the editors and finishes with
' FillFeeSchedules and FillCustomFields. SaveCustomFields goes the other way: it reads the
' controls listed in tblCustomFields, writes their values into tblTransCodes through
' UpdateTransactionCodeField, and pushes the table to the database through daTransCode. The state
' these methods share is iCurrentRow, iCodeUID, blnLoading and cmdSave, which each clear or load
' leaves disabled.
Imports DevExpress.XtraEditors
Imports System.Data.SqlClient

Partial Public Class frmTransactionCodes
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each tblCustomFields row names a control type (CONTROL_TYPE), a control in
    ''' layoutControlTransactionCode (CONTROL_NAME), a target column (FIELD) and that column's
    ''' DATATYPE. A row is written only when its control is found and FIELD is a column of
    ''' tblTransCodes; other rows are skipped without a message.
    ''' </summary>
    Private Sub SaveCustomFields()
        ' With no custom field rows, nothing is written and the adapter update is not run.
        If tblCustomFields.Rows.Count > 0 Then
            For Each CustomFieldRow As DataRow In tblCustomFields.Rows
                ' The type is lowercased, so "TXT" and "txt" both match. Control types other than
                ' txt and cbo are ignored.
                Select Case CustomFieldRow("CONTROL_TYPE").ToString.ToLower
                    Case "txt"
                        Dim TextControl As TextEdit = CType(layoutControlTransactionCode.GetControlByName(CustomFieldRow("CONTROL_NAME").ToString), TextEdit)
                        ' A Nothing result from the lookup is skipped, so a layout without that
                        ' control does not stop the remaining fields.
                        If TextControl IsNot Nothing Then
                            If tblTransCodes.Columns.Contains(CustomFieldRow("FIELD").ToString) Then
                                UpdateTransactionCodeField(CustomFieldRow("FIELD").ToString, TextControl.Text)
                            End If
                        End If
                    Case "cbo"
                        Dim ComboControl As ComboBoxEdit = CType(layoutControlTransactionCode.GetControlByName(CustomFieldRow("CONTROL_NAME").ToString), ComboBoxEdit)
                        If ComboControl IsNot Nothing Then
                            If tblTransCodes.Columns.Contains(CustomFieldRow("FIELD").ToString) Then
                                ' For text-typed columns, for example a DATATYPE of
                                ' "nvarchar(50)", the combo's displayed text is stored. For any
                                ' other datatype the position is stored instead: the third item
                                ' gives 2 and no selection gives -1.
                                If CustomFieldRow("DATATYPE").ToString.ToLower.StartsWith("nvar") Then
                                    UpdateTransactionCodeField(CustomFieldRow("FIELD").ToString, ComboControl.Text)
                                Else
                                    UpdateTransactionCodeField(CustomFieldRow("FIELD").ToString, ComboControl.SelectedIndex)
                                End If
                            End If
                        End If
                End Select
            Next
            ' A single adapter update after the loop sends the pending changes of tblTransCodes to
            ' the database for all custom fields at once.
            daTransCode.Update(tblTransCodes)
        End If
    End Sub

    ''' <summary>
    ''' Resets every editor to its blank or default state. Passing False keeps the code lookup
    ''' lupQCODE on its current value while everything else is cleared.
    ''' </summary>
    Private Sub ClearFields(Optional ByVal blnIncludingQCode As Boolean = True)
        iCodeUID = -1
        If blnIncludingQCode Then
            lupQCODE.EditValue = -1
        End If
        txtDescription.EditValue = ""
        ckSendDescription.Checked = False
        cboCodeType.SelectedIndex = 0
        cboPaymentType.SelectedIndex = -1
        ckSendClia.Checked = False
        ckTaxable.Checked = False
        ' A cleared form shows the default place of service when one is set.
        If Not sDefaultPOS = "" Then
            lupPOS.EditValue = sDefaultPOS
        Else
            lupPOS.EditValue = ""
        End If
        txtDefaultCPT.EditValue = ""
        txtM1.EditValue = ""
        txtM2.EditValue = ""
        txtM3.EditValue = ""
        txtM4.EditValue = ""
        txtRevenueCode.EditValue = ""
        txtDefaultCharge.EditValue = ""
        txtExpected.EditValue = ""
        txtAverageReimbursement.EditValue = ""
        lupWarningCode.EditValue = ""
        lupCodeCat1.EditValue = ""
        lupCodeCat2.EditValue = ""
        lupCodeCat3.EditValue = ""
        ' A transparent colour stands for no appointment colour.
        cpeApptBack.EditValue = Color.Transparent
        spinApptHours.EditValue = 0
        spinApptMinutes.EditValue = 0
        ckAutoRecall.Checked = False
        ' The recall count and units start disabled, together with the unchecked Auto Recall box.
        ' Their values are reset a few lines below.
        spinAutoRecallCount.Enabled = False
        cboAutoRecallUnits.Enabled = False
        txtNDC.EditValue = ""
        txtNDCUnits.EditValue = ""
        cboNDCUnitType.SelectedIndex = -1
        spinAutoRecallCount.Value = 0
        cboAutoRecallUnits.SelectedIndex = -1
        txtRetailPrice.EditValue = ""
        txtWholesalePrice.EditValue = ""
        txtQOH.EditValue = ""
        txtReorderPoint.EditValue = ""
        ckWarnReorder.Checked = False
        ' These two boxes default to checked, unlike the other check boxes. FillFields unchecks
        ' them only for an explicit numeric 0.
        ckIncludeOnCMS.Checked = True
        ckIncludeOnUB04.Checked = True
        ckChargePatientOnly.Checked = False
        txtRetailPrice.EditValue = ""
        txtWholesalePrice.EditValue = ""
        ckWarnReorder.Checked = False
        ' The fee schedule grid is emptied and its panel collapsed. FillFeeSchedules repopulates
        ' it during a load.
        flxFeeSchedules.Rows.Clear()
        splitFeeSchedule.Panel2Collapsed = True
        cmdSave.Enabled = False
    End Sub

    Private Sub FillFields()
        ' The loading flag is raised before ClearFields, so the reset and every assignment below
        ' happen while it is set. It is cleared after all fields, fee schedules and custom
        ' fields have been filled, or when the load ends with an exception.
        blnLoading = True
        ClearFields()
        Try
            ' iCurrentRow must be a valid index into tblTransCodes.Rows. An invalid index raises
            ' an exception, which the Catch below reports with the editors still cleared.
            iCodeUID = tblTransCodes.Rows(iCurrentRow)("UID")
            lupQCODE.EditValue = tblTransCodes.Rows(iCurrentRow)("UID")
            ' AndAlso skips the comparison when INACTIVE is DBNull, and a null value reads as
            ' active.
            If Not IsDBNull(tblTransCodes.Rows(iCurrentRow)("INACTIVE")) AndAlso tblTransCodes.Rows(iCurrentRow)("INACTIVE") = 1 Then
                chkInactive.Checked = True
            Else
                chkInactive.Checked = False
            End If
            txtDescription.EditValue = tblTransCodes.Rows(iCurrentRow)("Description").ToString
            ' Only a numeric 1 checks the box. Any other value keeps the unchecked state that
            ' ClearFields set, so no Else branch is needed; the CLIA, TAXABLE and similar flags
            ' below rely on the same rule.
            If IsNumeric(tblTransCodes.Rows(iCurrentRow)("Send_Description")) Then
                If tblTransCodes.Rows(iCurrentRow)("Send_Description") = 1 Then
                    ckSendDescription.Checked = True
                End If
            End If
            ' Maps the stored code letter or digit to a fixed position in cboCodeType, so this
            ' list must follow the combo's item order; for example, "P" selects index 2. An
            ' unlisted or empty value leaves index 0 from ClearFields.
            Select Case tblTransCodes.Rows(iCurrentRow)("CODE_TYPE").ToString
                Case "C"
                    cboCodeType.SelectedIndex = 0
                Case "1"
                    cboCodeType.SelectedIndex = 1
                Case "P"
                    cboCodeType.SelectedIndex = 2
                Case "H"
                    cboCodeType.SelectedIndex = 3
                Case "A"
                    cboCodeType.SelectedIndex = 4
                Case "2"
                    cboCodeType.SelectedIndex = 5
                Case "I"
                    cboCodeType.SelectedIndex = 6
                Case "3"
                    cboCodeType.SelectedIndex = 7
                Case "4"
                    cboCodeType.SelectedIndex = 8
                Case "5"
                    cboCodeType.SelectedIndex = 9
                Case "6"
                    cboCodeType.SelectedIndex = 10
                Case "B"
                    cboCodeType.SelectedIndex = 11
                Case "V"
                    cboCodeType.SelectedIndex = 12
                Case "R"
                    cboCodeType.SelectedIndex = 13
                Case "T"
                    cboCodeType.SelectedIndex = 14
                Case "X"
                    cboCodeType.SelectedIndex = 15
                Case "N"
                    cboCodeType.SelectedIndex = 16
            End Select

            If IsNumeric(tblTransCodes.Rows(iCurrentRow)("Payment_Type")) Then
                ' The stored number is used directly as the list position, so 3 selects the fourth
                ' payment type.
                cboPaymentType.SelectedIndex = tblTransCodes.Rows(iCurrentRow)("Payment_Type")
            End If
            lupCodeCat1.EditValue = tblTransCodes.Rows(iCurrentRow)("CATEGORY1").ToString
            lupCodeCat2.EditValue = tblTransCodes.Rows(iCurrentRow)("CATEGORY2").ToString
            lupCodeCat3.EditValue = tblTransCodes.Rows(iCurrentRow)("CATEGORY3").ToString
            lupPOS.EditValue = tblTransCodes.Rows(iCurrentRow)("POS").ToString
            If Not IsDBNull(tblTransCodes.Rows(iCurrentRow)("Appt_Back_Color")) Then
                ' The colour is stored as a packed ARGB integer.
                cpeApptBack.EditValue = System.Drawing.Color.FromArgb(CType(tblTransCodes.Rows(iCurrentRow)("Appt_Back_Color"), Integer))
            End If
            If IsNumeric(tblTransCodes.Rows(iCurrentRow)("Appt_Duration")) Then
                ' Appt_Duration is in minutes and is split into hours and minutes. For example, 45
                ' gives 0 h 45 m, and 135 gives 135 \ 60 = 2 hours and 135 Mod 60 = 15 minutes.
                If tblTransCodes.Rows(iCurrentRow)("Appt_Duration") < 60 Then
                    'No need to record the hours.
                    spinApptHours.EditValue = 0
                    spinApptMinutes.EditValue = tblTransCodes.Rows(iCurrentRow)("Appt_Duration")
                Else
                    spinApptHours.EditValue = CInt(tblTransCodes.Rows(iCurrentRow)("Appt_Duration") \ 60)
                    spinApptMinutes.EditValue = tblTransCodes.Rows(iCurrentRow)("Appt_Duration") Mod 60
                End If

            End If
            If Not IsDBNull(tblTransCodes.Rows(iCurrentRow)("CLIA")) Then
                If tblTransCodes.Rows(iCurrentRow)("CLIA") = 1 Then
                    ckSendClia.Checked = True
                End If
            End If
            If Not IsDBNull(tblTransCodes.Rows(iCurrentRow)("TAXABLE")) Then
                If tblTransCodes.Rows(iCurrentRow)("TAXABLE") = 1 Then
                    ckTaxable.Checked = True
                End If
            End If
            ' A numeric 0 unchecks the box and any other number checks it. A null or non-numeric
            ' value keeps the checked default.
            If Not IsDBNull(tblTransCodes.Rows(iCurrentRow)("Include_On_CMS")) Then
                If IsNumeric(tblTransCodes.Rows(iCurrentRow)("Include_On_CMS")) Then
                    If tblTransCodes.Rows(iCurrentRow)("Include_On_CMS") = 0 Then
                        ckIncludeOnCMS.Checked = False
                    Else
                        ckIncludeOnCMS.Checked = True
                    End If
                End If
            End If
            If Not IsDBNull(tblTransCodes.Rows(iCurrentRow)("Include_On_UB04")) Then
                If IsNumeric(tblTransCodes.Rows(iCurrentRow)("Include_On_UB04")) Then
                    If tblTransCodes.Rows(iCurrentRow)("Include_On_UB04") = 0 Then
                        ckIncludeOnUB04.Checked = False
                    Else
                        ckIncludeOnUB04.Checked = True
                    End If
                End If
            End If
            If Not IsDBNull(tblTransCodes.Rows(iCurrentRow)("Charge_Patient_Only")) Then
                If tblTransCodes.Rows(iCurrentRow)("Charge_Patient_Only") = 1 Then
                    ckChargePatientOnly.Checked = True
                End If
            End If
            ' The numeric guards on the prices and stock counts leave the box blank when the
            ' column is null or not a number.
            If IsNumeric(tblTransCodes.Rows(iCurrentRow)("Retail")) Then
                txtRetailPrice.EditValue = tblTransCodes.Rows(iCurrentRow)("Retail")
            End If
            If IsNumeric(tblTransCodes.Rows(iCurrentRow)("Wholesale")) Then
                txtWholesalePrice.EditValue = tblTransCodes.Rows(iCurrentRow)("Wholesale")
            End If
            If IsNumeric(tblTransCodes.Rows(iCurrentRow)("On_Hand")) Then
                txtQOH.EditValue = tblTransCodes.Rows(iCurrentRow)("On_Hand")
            End If
            If IsNumeric(tblTransCodes.Rows(iCurrentRow)("Re_Order")) Then
                txtReorderPoint.EditValue = tblTransCodes.Rows(iCurrentRow)("Re_Order")
            End If
            If Not IsDBNull(tblTransCodes.Rows(iCurrentRow)("Inventory_Remind")) Then
                If tblTransCodes.Rows(iCurrentRow)("Inventory_Remind") = 1 Then
                    ckWarnReorder.Checked = True
                End If
            End If
            ' Convert.ToString turns a DBNull column into an empty string, so the code and
            ' modifier boxes show blank rather than failing.
            txtDefaultCPT.EditValue = Convert.ToString(tblTransCodes.Rows(iCurrentRow)("CPT"))
            txtM1.EditValue = Convert.ToString(tblTransCodes.Rows(iCurrentRow)("M1"))
            txtM2.EditValue = Convert.ToString(tblTransCodes.Rows(iCurrentRow)("M2"))
            txtM3.EditValue = Convert.ToString(tblTransCodes.Rows(iCurrentRow)("M3"))
            txtM4.EditValue = Convert.ToString(tblTransCodes.Rows(iCurrentRow)("M4"))
            txtRevenueCode.EditValue = Convert.ToString(tblTransCodes.Rows(iCurrentRow)("REVENUE_CODE"))
            If IsNumeric(tblTransCodes.Rows(iCurrentRow)("CHARGE")) Then
                txtDefaultCharge.EditValue = tblTransCodes.Rows(iCurrentRow)("CHARGE")
            End If
            If IsNumeric(tblTransCodes.Rows(iCurrentRow)("EXPECTED")) Then
                txtExpected.EditValue = tblTransCodes.Rows(iCurrentRow)("EXPECTED")
            End If
            If IsNumeric(tblTransCodes.Rows(iCurrentRow)("Average_Reimbursement")) Then
                txtAverageReimbursement.EditValue = tblTransCodes.Rows(iCurrentRow)("Average_Reimbursement")
            End If
            If Not IsDBNull(tblTransCodes.Rows(iCurrentRow)("Recall")) Then
                If tblTransCodes.Rows(iCurrentRow)("Recall") = 1 Then
                    ckAutoRecall.Checked = True
                End If
            End If
            If IsNumeric(tblTransCodes.Rows(iCurrentRow)("Recall_Amount")) Then
                spinAutoRecallCount.Value = tblTransCodes.Rows(iCurrentRow)("Recall_Amount")
            End If
            If IsNumeric(tblTransCodes.Rows(iCurrentRow)("Recall_Interval")) Then
                ' Recall_Interval, like NDCUnitMeasurement below, is stored as a position in its
                ' combo list.
                cboAutoRecallUnits.SelectedIndex = tblTransCodes.Rows(iCurrentRow)("Recall_Interval")
            End If
            txtNDC.EditValue = Convert.ToString(tblTransCodes.Rows(iCurrentRow)("NDCCode"))
            If IsNumeric(tblTransCodes.Rows(iCurrentRow)("NDCUnitCount")) Then
                txtNDCUnits.EditValue = tblTransCodes.Rows(iCurrentRow)("NDCUnitCount")
            End If
            If IsNumeric(tblTransCodes.Rows(iCurrentRow)("NDCUnitMeasurement")) Then
                cboNDCUnitType.SelectedIndex = tblTransCodes.Rows(iCurrentRow)("NDCUnitMeasurement")
            End If
            If IsNumeric(tblTransCodes.Rows(iCurrentRow)("WARNING_CODE")) Then
                ' A non-numeric warning code leaves the lookup at the empty value ClearFields set.
                lupWarningCode.EditValue = tblTransCodes.Rows(iCurrentRow)("WARNING_CODE")
            End If

            ' Fee schedules and custom fields are filled while blnLoading is still set, so their
            ' assignments count as part of the load.
            FillFeeSchedules()
            FillCustomFields()
            cmdSave.Enabled = False
        Catch ex As Exception
            ' On failure the message is shown and the flag is lowered. Editors keep whatever was
            ' assigned before the failing step, with the rest still cleared.
            MsgBox(ex.Message)
            blnLoading = False
            Exit Sub
        End Try
        blnLoading = False
        ' Save is disabled again after the loading flag drops, so a freshly loaded record starts
        ' with Save unavailable.
        cmdSave.Enabled = False
    End Sub

End Class
