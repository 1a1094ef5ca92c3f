' Edits and maintains transaction code records on this form. UpdateTransactionCodeField writes one
' text value into the row of tblTransCodes at iCurrentRow, converting it by column type and
' appending a line to sAuditDetails. The delete, add, layout and keyboard handlers act on that
' same current row and on the shared connection cnLocal. Most control change handlers only copy
' blnCanSave into cmdSave.Enabled or cmdFSDOK.Enabled, so an enabled button doubles as the flag
' for unsaved edits that cmdAdd_Click and F2 check. The fee schedule editor panel is filled from
' the selected grid row and drives its own OK button the same way.
Imports DevExpress.XtraEditors.Controls

Partial Public Class frmTransactionCodes
    Inherits Form

    ''' <summary>
    ''' Writes sValue into column sFieldName of the current row only when it differs from the stored
    ''' value, then records the change in sAuditDetails. Both values are compared as text, so the
    ''' stored value is first turned into a string and checkbox text is normalized. For example, a
    ''' checked box sends "True" to an Int16 column holding 1: sValue becomes "1", it matches the
    ''' old "1", and nothing is written or audited.
    ''' </summary>
    Private Sub UpdateTransactionCodeField(sFieldName As String, sValue As String)
        If tblTransCodes.Columns.Contains(sFieldName) Then
            Dim sOldValue As String
            ' A null column reads as "", so an empty input against a null value counts as
            ' unchanged and is not written.
            If IsDBNull(tblTransCodes.Rows(iCurrentRow)(sFieldName)) Then
                sOldValue = ""
            Else
                ' Implicit conversion turns the typed column value into text so it can be compared
                ' with sValue below.
                sOldValue = tblTransCodes.Rows(iCurrentRow)(sFieldName)
            End If
            ' Boolean text is mapped to "1" or "0" before the comparison so that it matches how
            ' these numeric columns read back as text.
            Select Case tblTransCodes.Columns(sFieldName).DataType.ToString
                Case "System.Byte", "System.Int32", "System.Int16", "System.Decimal"
                    If sValue = "True" Then
                        sValue = 1
                    ElseIf sValue = "False" Then
                        sValue = 0
                    End If
            End Select
            If sOldValue <> sValue Then
                Select Case tblTransCodes.Columns(sFieldName).DataType.ToString
                    Case "System.DateTime"
                        ' Text that is not a valid date, including "", stores DBNull and clears
                        ' the date.
                        If IsDate(sValue) Then
                            tblTransCodes.Rows(iCurrentRow)(sFieldName) = sValue
                        Else
                            tblTransCodes.Rows(iCurrentRow)(sFieldName) = DBNull.Value
                        End If
                    Case "System.Byte", "System.Int32", "System.Int16", "System.Decimal", "System.Single"
                        ' Boolean text is stored as 1 or 0 here as well; this covers Single
                        ' columns, which the normalizing step above does not.
                        If sValue = "True" Then
                            tblTransCodes.Rows(iCurrentRow)(sFieldName) = 1
                        ElseIf sValue = "False" Then
                            tblTransCodes.Rows(iCurrentRow)(sFieldName) = 0
                        ElseIf IsNumeric(sValue) Then
                            ' The dollar sign is stripped before storing, so text such as "$12.50"
                            ' passes IsNumeric and is stored as "12.50".
                            If sValue.Contains("$") Then
                                tblTransCodes.Rows(iCurrentRow)(sFieldName) = sValue.Replace("$", "")
                            Else
                                tblTransCodes.Rows(iCurrentRow)(sFieldName) = sValue
                            End If

                        Else
                            ' Rejected text leaves the row untouched, and Exit Sub also skips the
                            ' audit entry.
                            MsgBox("Unexpected Value of " & sValue & " for " & sFieldName)
                            Exit Sub
                        End If
                    Case "System.String"
                        ' Over-long text is cut to the column's MaxLength. With a MaxLength of 10,
                        ' a 14-character value keeps its first 10 characters, while the audit line
                        ' still records the full sValue.
                        If tblTransCodes.Columns(sFieldName).MaxLength < sValue.Length Then
                            tblTransCodes.Rows(iCurrentRow)(sFieldName) = sValue.Substring(0, tblTransCodes.Columns(sFieldName).MaxLength)
                        Else
                            tblTransCodes.Rows(iCurrentRow)(sFieldName) = sValue
                        End If
                    Case Else
                        ' The value is still written after the warning, and the conversion is left
                        ' to the DataRow.
                        MsgBox(tblTransCodes.Columns(sFieldName).DataType.ToString & " was an unexpected data type")
                        tblTransCodes.Rows(iCurrentRow)(sFieldName) = sValue
                End Select
                ' Audit lines build up one per changed field, separated by new lines, and they
                ' hold the normalized value, such as "1" rather than "True".
                If sAuditDetails = "" Then
                    sAuditDetails = "Changed " & sFieldName & " from " & sOldValue & " to " & sValue
                Else
                    sAuditDetails = sAuditDetails + vbNewLine & "Changed " & sFieldName & " from " & sOldValue & " to " & sValue
                End If
            End If
        Else
            MsgBox(sFieldName & " does not belong to the Transaction Code table")
        End If
    End Sub


    ''' <summary>
    ''' Deletes the current code only when no BILLING_DETAIL row references its UID and the user
    ''' confirms. The audit entry is written first, then the row is marked deleted and
    ''' daTransCode.Update sends the delete to the database.
    ''' </summary>
    Private Sub cmdDelete_Click(sender As Object, e As EventArgs) Handles cmdDelete.Click
        Dim iReferences As Integer = 0
        ' A negative iCodeUID returns at once, before any query is run.
        If iCodeUID < 0 Then Return
        Using selCommand As New SqlClient.SqlCommand("SELECT COUNT(1) FROM BILLING_DETAIL WHERE TRANSACTION_CODE=@UID", cnLocal)
            selCommand.Parameters.AddWithValue("@UID", iCodeUID)
            Try
                Using drSource As SqlClient.SqlDataReader = selCommand.ExecuteReader
                    If drSource.HasRows Then
                        While drSource.Read
                            ' COUNT(1) returns a single row, so this loop assigns the reference
                            ' count once.
                            iReferences = drSource(0)
                        End While
                    End If
                End Using
            Catch ex As Exception
                ' A failed count query aborts the delete rather than treating the count as zero.
                MsgBox(ex.Message)
                Return
            End Try
        End Using
        If iReferences > 0 Then
            MsgBox("This Transaction Code has been referenced in " & iReferences & " patient cases, and thus cannot be deleted. You can make this insurance inactive, but to maintain referential integrity we cannot delete them!")
        Else
            ' Only Yes proceeds. No and Cancel both leave the record in place.
            If MsgBox("Are you sure you wish to delete this Transaction Code: " & lupQCODE.Text & "?", MsgBoxStyle.YesNoCancel, "Confirm Delete") = vbYes Then
                AuditTrail("Transaction Code", "E", "Transaction Code", iCodeUID, "DELETED INSURANCE " & txtDescription.Text & " with QCODE " & lupQCODE.Text, "", "", "")
                tblTransCodes.Rows(iCurrentRow).Delete()
                daTransCode.Update(tblTransCodes)
                ' After the update, the form moves to the previous record rather than showing the
                ' deleted row.
                NavigatePreviousRecord()

            End If
        End If

    End Sub

    ''' <summary>
    ''' Offers to save pending edits before clearing the form for a new record, and uses
    ''' cmdSave.Enabled as the unsaved-changes flag.
    ''' </summary>
    Private Sub cmdAdd_Click(sender As Object, e As EventArgs) Handles cmdAdd.Click
        If cmdSave.Enabled Then
            Dim response As Integer
            response = MsgBox("You have made changes to this record. Would you like to save first?", MsgBoxStyle.YesNoCancel, "Save changes?")
            If response = vbYes Then
                SaveFields()
                ' If Save is still enabled after SaveFields, the save did not complete, so the
                ' fields are kept rather than cleared.
                If cmdSave.Enabled = True Then
                    Exit Sub
                End If
            ElseIf response = vbCancel Then
                Exit Sub
            End If
        End If
        ' Reached on No, on a completed save, or when nothing was pending. No discards the edits.
        ClearFields(True)

    End Sub

    ''' <summary>
    ''' Serializes the current layout to Layout.xml under the common application data folder, reads
    ''' the file back as text, and passes that text with iCurrentLayoutUID to frmLayouts for saving.
    ''' </summary>
    Private Sub mnuSaveLayout_Click(sender As Object, e As EventArgs) Handles cmdSaveLayout.ItemClick
        Dim sFolder, sFilePath, XMLString As String
        sFolder = EndingSlash(Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData)) & "SELRABEX\Phoenix"
        sFilePath = sFolder & "\Layout.xml"
        XMLString = ""
        If Not System.IO.Directory.Exists(sFolder) Then
            System.IO.Directory.CreateDirectory(sFolder)
        End If
        ' Any old file is deleted first so that the text read back is only the layout just saved.
        If System.IO.File.Exists(sFilePath) Then
            System.IO.File.Delete(sFilePath)
        End If
        layoutControlTransactionCode.SaveLayoutToXml(sFilePath)
        XMLString = System.IO.File.ReadAllText(sFilePath)
        frmLayouts.InitializeValues("Save", Me, iCurrentLayoutUID, XMLString)
        frmLayouts.ShowDialog()
    End Sub

    ''' <summary>
    ''' Asks frmLayouts, which is handed this form, for a layout choice and reads the chosen UID
    ''' from this form's Tag. It then fetches that layout's XML from FORM_LAYOUTS and applies it.
    ''' </summary>
    Private Sub mnuLoadLayout_Click(sender As Object, e As EventArgs) Handles cmdLoadLayout.ItemClick
        Dim iNewUID As Integer = -1
        Dim sXML As String = ""
        frmLayouts.InitializeValues("Load", Me, -1, "")
        If frmLayouts.ShowDialog = System.Windows.Forms.DialogResult.OK Then
            ' A Tag that is not numeric leaves iNewUID at -1, so nothing is loaded.
            If IsNumeric(Tag) Then
                iNewUID = CInt(Tag)
            End If
        End If
        If iNewUID > -1 Then
            ' Set before the query so that a later layout save passes the loaded layout's UID to
            ' frmLayouts.
            iCurrentLayoutUID = iNewUID
            Using selCommand As New SqlClient.SqlCommand("SELECT XML FROM FORM_LAYOUTS WHERE UID = @UID;", cnLocal)
                selCommand.Parameters.AddWithValue("@UID", iNewUID)
                Try
                    Using drSource As SqlClient.SqlDataReader = selCommand.ExecuteReader
                        While drSource.Read
                            sXML = drSource(0)
                        End While
                    End Using
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            End Using
            LoadThisXMLLayout(sXML)
        End If
    End Sub

    ''' <summary>
    ''' The title shows the description and reflects the mode: "Quick Edit" when the first lupQCODE
    ''' button is disabled. The title is left alone during a grid quick add.
    ''' </summary>
    Private Sub txtDescription_TextChanged(sender As Object, e As EventArgs) Handles txtDescription.TextChanged
        If Not IsGridQuickAdd() Then
            If Not lupQCODE.Properties.Buttons(0).Enabled Then
                Me.Text = "Quick Edit Transaction Code - " & txtDescription.Text
            Else
                Me.Text = "Transaction Codes - " & txtDescription.Text
            End If
        End If
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub chkInactive_CheckedChanged(sender As Object, e As EventArgs) Handles chkInactive.CheckedChanged
        ' The same single statement appears in the change handlers that follow, so any edit
        ' enables Save whenever blnCanSave allows it.
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub lupCodeCat1_EditValueChanged(sender As Object, e As EventArgs) Handles lupCodeCat1.EditValueChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub lupCodeCat2_EditValueChanged(sender As Object, e As EventArgs) Handles lupCodeCat2.EditValueChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub lupCodeCat3_EditValueChanged(sender As Object, e As EventArgs) Handles lupCodeCat3.EditValueChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub mnuCustomizeLayout_Click(sender As Object, e As EventArgs) Handles cmdCustomizeLayout.ItemClick
        layoutControlTransactionCode.ShowCustomizationForm()
    End Sub

    Private Sub cmdSave_Click(sender As Object, e As EventArgs) Handles cmdSave.Click
        SaveFields()
    End Sub

    ''' <summary>
    ''' Escape closes the form. F2 saves, but only while Save is enabled, so it never saves an
    ''' unchanged record.
    ''' </summary>
    Private Sub frmTransactionCodes_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.Escape
                Me.Close()
            Case Keys.F2
                If cmdSave.Enabled Then
                    cmdSave_Click(sender, e)
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Shows a readable name for the chosen color instead of its raw value. Every KnownColor is
    ''' checked by its ARGB value, and system colors are skipped. The last non-system match wins;
    ''' with no match the text stays as Color.ToString, such as "Color [A=255, R=1, G=2, B=3]".
    ''' </summary>
    Private Sub cpeApptBack_CustomDisplayText(sender As Object, e As CustomDisplayTextEventArgs) Handles cpeApptBack.CustomDisplayText

        Dim selectedColor As Color = e.Value

        Dim colorname As String = selectedColor.ToString()

        For Each kc As KnownColor In [Enum].GetValues(GetType(KnownColor))

            Dim candidateColor As New Color
            candidateColor = Color.FromKnownColor(kc)

            ' Comparing by ARGB matches colors by their value whatever name they carry.
            If selectedColor.ToArgb() = candidateColor.ToArgb() Then
                If Not candidateColor.IsSystemColor Then
                    colorname = candidateColor.Name
                End If
            End If
        Next

        e.DisplayText = colorname
    End Sub

    Private Sub cpeApptBack_EditValueChanged(sender As Object, e As EventArgs) Handles cpeApptBack.EditValueChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    ''' <summary>
    ''' Enables the payment type list only for the code types marked True below. An index outside 0
    ''' to 16, such as -1 with nothing selected, leaves its enabled state unchanged.
    ''' </summary>
    Private Sub cboCodeType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboCodeType.SelectedIndexChanged
        Select Case cboCodeType.SelectedIndex
            Case 0 'Insurance Check
                cboPaymentType.Enabled = False
            Case 1 'Patient check
                cboPaymentType.Enabled = True
            Case 2 'Cash
                cboPaymentType.Enabled = True
            Case 3 'Fee
                cboPaymentType.Enabled = False
            Case 4 'Category Header
                cboPaymentType.Enabled = False
            Case 5 'Patient Adjustment
                cboPaymentType.Enabled = True
            Case 6 'Adjust Charge
                cboPaymentType.Enabled = False
            Case 7 'Insurance Adjustment
                cboPaymentType.Enabled = True
            Case 8 'Credit Card
                cboPaymentType.Enabled = True
            Case 9 'Care Credit
                cboPaymentType.Enabled = True
            Case 10 'Roll Losses
                cboPaymentType.Enabled = True
            Case 11 'Credit Balance
                cboPaymentType.Enabled = False
            Case 12 'Credit Insurance
                cboPaymentType.Enabled = False
            Case 13 'Credit Patient
                cboPaymentType.Enabled = False
            Case 14 'RX Charge
                cboPaymentType.Enabled = False
            Case 15 'FSA Reimbursement
                cboPaymentType.Enabled = True
            Case 16 'Products
                cboPaymentType.Enabled = False
        End Select
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub txtDescription_EditValueChanged(sender As Object, e As EventArgs) Handles txtDescription.EditValueChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub cboPaymentType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboPaymentType.SelectedIndexChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub ckSendDescription_CheckedChanged(sender As Object, e As EventArgs) Handles ckSendDescription.CheckedChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub ckSendClia_CheckedChanged(sender As Object, e As EventArgs) Handles ckSendClia.CheckedChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub cboPrintOnClaims_SelectedIndexChanged(sender As Object, e As EventArgs)
        cmdSave.Enabled = True
    End Sub

    Private Sub ckChargePatientOnly_CheckedChanged(sender As Object, e As EventArgs) Handles ckChargePatientOnly.CheckedChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub ckTaxable_CheckedChanged(sender As Object, e As EventArgs) Handles ckTaxable.CheckedChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub TextEdit1_EditValueChanged(sender As Object, e As EventArgs) Handles TextEdit1.EditValueChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub lupPOS_EditValueChanged(sender As Object, e As EventArgs) Handles lupPOS.EditValueChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub txtDefaultCPT_EditValueChanged(sender As Object, e As EventArgs) Handles txtDefaultCPT.EditValueChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub txtDefaultCharge_EditValueChanged(sender As Object, e As EventArgs) Handles txtDefaultCharge.EditValueChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub lupWarningCode_EditValueChanged(sender As Object, e As EventArgs) Handles lupWarningCode.EditValueChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub txtNDC_EditValueChanged(sender As Object, e As EventArgs) Handles txtNDC.EditValueChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub txtNDCUnits_EditValueChanged(sender As Object, e As EventArgs) Handles txtNDCUnits.EditValueChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub cboNDCUnitType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboNDCUnitType.SelectedIndexChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub cboDuration_SelectedIndexChanged(sender As Object, e As EventArgs)
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub ckAutoRecall_CheckedChanged(sender As Object, e As EventArgs) Handles ckAutoRecall.CheckedChanged
        ' The recall count and units take input only while auto recall is checked.
        spinAutoRecallCount.Enabled = ckAutoRecall.Checked
        cboAutoRecallUnits.Enabled = ckAutoRecall.Checked
        cmdSave.Enabled = blnCanSave

    End Sub

    Private Sub spinAutoRecallCount_EditValueChanged(sender As Object, e As EventArgs) Handles spinAutoRecallCount.EditValueChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub cboAutoRecallUnits_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboAutoRecallUnits.SelectedIndexChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub txtRetailPrice_EditValueChanged(sender As Object, e As EventArgs) Handles txtRetailPrice.EditValueChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub txtWholesalePrice_EditValueChanged(sender As Object, e As EventArgs) Handles txtWholesalePrice.EditValueChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub txtQOH_EditValueChanged(sender As Object, e As EventArgs) Handles txtQOH.EditValueChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub txtReorderPoint_EditValueChanged(sender As Object, e As EventArgs) Handles txtReorderPoint.EditValueChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub ckWarnReorder_CheckedChanged(sender As Object, e As EventArgs) Handles ckWarnReorder.CheckedChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub spinApptHours_EditValueChanged(sender As Object, e As EventArgs) Handles spinApptHours.EditValueChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub spinApptMinutes_EditValueChanged(sender As Object, e As EventArgs) Handles spinApptMinutes.EditValueChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub flxFeeSchedules_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles flxFeeSchedules.CellDoubleClick
        EditFeeSchedule()
    End Sub
    ''' <summary>
    ''' Loads the first selected fee schedule row into the editor panel by column index, keeps its
    ''' UID in iFSUID, and opens the panel.
    ''' </summary>
    Private Sub EditFeeSchedule()

        If flxFeeSchedules.SelectedRows.Count > 0 Then
            ClearFeeScheduleEditFields()
            iFSUID = flxFeeSchedules.SelectedRows.Item(0).Cells(colUID.Index).Value
            ' Setting the name first fires lupFeeScheduleName_EditValueChanged, which reloads the
            ' effective-date lookup, so the date UID on the next line can be found in the new
            ' list.
            lupFeeScheduleName.EditValue = flxFeeSchedules.SelectedRows.Item(0).Cells(colFSUID.Index).Value
            lupFeeScheduleEffectiveDate.EditValue = flxFeeSchedules.SelectedRows.Item(0).Cells(colDateUID.Index).Value
            ' With the name and effective date locked, this row's fee schedule and date range
            ' cannot be changed from the panel.
            lupFeeScheduleName.Enabled = False ' i want to create a new one if they try to change it or clear it.. so disable it.
            lupFeeScheduleEffectiveDate.Enabled = False ' Same as above; changing or clearing data would warrant a NEW fee schedule
            txtFeeScheduleCPT.EditValue = flxFeeSchedules.SelectedRows.Item(0).Cells(colCPT.Index).Value
            txtFeeScheduleRevenueCode.EditValue = flxFeeSchedules.SelectedRows.Item(0).Cells(colRevenueCode.Index).Value
            txtFeeScheduleM1.EditValue = flxFeeSchedules.SelectedRows.Item(0).Cells(colM1.Index).Value
            txtFeeScheduleM2.EditValue = flxFeeSchedules.SelectedRows.Item(0).Cells(colM2.Index).Value
            txtFeeScheduleM3.EditValue = flxFeeSchedules.SelectedRows.Item(0).Cells(colM3.Index).Value
            txtFeeScheduleM4.EditValue = flxFeeSchedules.SelectedRows.Item(0).Cells(colM4.Index).Value
            txtFeeScheduleCharge.EditValue = flxFeeSchedules.SelectedRows.Item(0).Cells(colCharge.Index).Value
            txtFeeScheduleExpected.EditValue = flxFeeSchedules.SelectedRows.Item(0).Cells(colExpected.Index).Value
            lupFeeSchedulePOS.EditValue = flxFeeSchedules.SelectedRows.Item(0).Cells(colPOS.Index).Value
            ' Must come after all the field loads, because each EditValue assignment above fires a
            ' handler that sets cmdFSDOK to blnCanSave. OK then stays disabled until the user
            ' changes a field.
            cmdFSDOK.Enabled = False
            splitFeeSchedule.Panel2Collapsed = False
        End If

    End Sub
    ''' <summary>
    ''' Blanks every editor field, including CoPay, which EditFeeSchedule does not reload, so CoPay
    ''' stays empty after an edit. Blanking the name also reruns the date lookup query.
    ''' </summary>
    Private Sub ClearFeeScheduleEditFields()
        lupFeeScheduleName.EditValue = ""
        lupFeeScheduleEffectiveDate.EditValue = ""
        txtFeeScheduleCPT.EditValue = ""
        txtFeeScheduleRevenueCode.EditValue = ""
        txtFeeScheduleM1.EditValue = ""
        txtFeeScheduleM2.EditValue = ""
        txtFeeScheduleM3.EditValue = ""
        txtFeeScheduleM4.EditValue = ""
        txtFeeScheduleCharge.EditValue = ""
        txtFeeScheduleExpected.EditValue = ""
        txtFeeScheduleCoPay.EditValue = ""
        lupFeeSchedulePOS.EditValue = ""
    End Sub

    ''' <summary>
    ''' Rebuilds the effective-date lookup for the chosen fee schedule each time the name changes.
    ''' Style 101 formats dates as mm/dd/yyyy, and missing ends show as text: a range with neither
    ''' date shows "Beginning - Present Day". SQL Server sorts a null START_DATE first.
    ''' </summary>
    Private Sub lupFeeScheduleName_EditValueChanged(sender As Object, e As EventArgs) Handles lupFeeScheduleName.EditValueChanged
        tblFeeDates = New DataTable
        Using cmdFeeDates As New SqlClient.SqlCommand("Select UID, Concat(ISNULL(Convert(nvarchar, START_DATE, 101), 'Beginning'), ' - ', ISNULL(Convert(nvarchar, END_DATE, 101), 'Present Day')) as EFFECTIVE_DATES from FEE_DATES WHERE FEE_UID=@FEEUID ORDER BY START_DATE", cnLocal)
            cmdFeeDates.Parameters.AddWithValue("@FEEUID", lupFeeScheduleName.EditValue)
            Try
                Using drSource As SqlClient.SqlDataReader = cmdFeeDates.ExecuteReader
                    tblFeeDates.Load(drSource)
                End Using
            Catch ex As Exception
                ' On a query error the new table stays empty, so the date lookup shows no choices.
                MsgBox(ex.Message)
            End Try
        End Using
        lupFeeScheduleEffectiveDate.Properties.DataSource = tblFeeDates
        lupFeeScheduleEffectiveDate.Properties.DisplayMember = "EFFECTIVE_DATES"
        lupFeeScheduleEffectiveDate.Properties.ValueMember = "UID"
        cmdFSDOK.Enabled = blnCanSave
    End Sub

    Private Sub lupFeeScheduleEffectiveDate_EditValueChanged(sender As Object, e As EventArgs) Handles lupFeeScheduleEffectiveDate.EditValueChanged
        cmdFSDOK.Enabled = blnCanSave
    End Sub

    Private Sub txtFeeScheduleCPT_EditValueChanged(sender As Object, e As EventArgs) Handles txtFeeScheduleCPT.EditValueChanged
        cmdFSDOK.Enabled = blnCanSave
    End Sub

    Private Sub txtFeeScheduleRevenueCode_EditValueChanged(sender As Object, e As EventArgs) Handles txtFeeScheduleRevenueCode.EditValueChanged
        cmdFSDOK.Enabled = blnCanSave
    End Sub

    Private Sub txtFeeScheduleM1_EditValueChanged(sender As Object, e As EventArgs) Handles txtFeeScheduleM1.EditValueChanged
        cmdFSDOK.Enabled = blnCanSave
    End Sub

    Private Sub txtFeeScheduleM2_EditValueChanged(sender As Object, e As EventArgs) Handles txtFeeScheduleM2.EditValueChanged
        cmdFSDOK.Enabled = blnCanSave
    End Sub

    Private Sub txtFeeScheduleM3_EditValueChanged(sender As Object, e As EventArgs) Handles txtFeeScheduleM3.EditValueChanged
        cmdFSDOK.Enabled = blnCanSave
    End Sub

    Private Sub txtFeeScheduleM4_EditValueChanged(sender As Object, e As EventArgs) Handles txtFeeScheduleM4.EditValueChanged
        cmdFSDOK.Enabled = blnCanSave
    End Sub

    Private Sub txtFeeScheduleCharge_EditValueChanged(sender As Object, e As EventArgs) Handles txtFeeScheduleCharge.EditValueChanged
        cmdFSDOK.Enabled = blnCanSave
    End Sub

    Private Sub txtFeeScheduleExpected_EditValueChanged(sender As Object, e As EventArgs) Handles txtFeeScheduleExpected.EditValueChanged
        cmdFSDOK.Enabled = blnCanSave
    End Sub

    Private Sub lupFeeSchedulePOS_EditValueChanged(sender As Object, e As EventArgs) Handles lupFeeSchedulePOS.EditValueChanged
        cmdFSDOK.Enabled = blnCanSave
    End Sub

    ''' <summary>
    ''' Only hides the panel. The values already in the editor fields are not written anywhere.
    ''' </summary>
    Private Sub cmdFSDCancel_Click(sender As Object, e As EventArgs) Handles cmdFSDCancel.Click
        splitFeeSchedule.Panel2Collapsed = True
    End Sub

End Class
