' Lets the user maintain the detail rows of the selected fee schedule and date range, shown in
' flxFeeScheduleDetails, and bulk-adjust their amounts. Header buttons on lcgFeeSchedule add,
' edit, delete, fill in missing transaction codes, or copy rows from another schedule. Add and
' edit load the edit fields and uncover splitFeeSchedule.Panel2, where cmdFSDOK turns on once a
' field changes. The form-level iCodeUID and iDateUID pick the schedule and date range, iFSUID
' marks the row being edited, and cnLocal carries every SQL command. Database changes other than a
' delete end with FillFeeSchedules reloading the grid.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraBars
Imports System.Data.SqlClient
Imports DevExpress.XtraBars.Docking2010
Imports DevExpress.Utils

Partial Public Class frmFeeSchedules
    Inherits System.Windows.Forms.Form

#Region "Fee Schedule Details Layout:"
    ''' <summary>
    ''' The custom header buttons are matched by their position in CustomHeaderButtons: 0 add, 1
    ''' edit, 2 delete, 3 fill in missing codes, 4 copy from another schedule.
    ''' </summary>
    Private Sub lcgFeeSchedule_CustomButtonClick(sender As Object, e As BaseButtonEventArgs) Handles lcgFeeSchedule.CustomButtonClick
        'ADD BUTTON:
        If e.Button Is lcgFeeSchedule.CustomHeaderButtons(0) Then
            ' An iCodeUID of -1 means the fee schedule header has not been saved yet, so there is
            ' no FEE_UID for new detail rows.
            If iCodeUID = -1 Then
                MsgBox("Please save this fee schedule before adding rows to it!")
                Exit Sub
            End If

            ' An iFSUID of -1 marks the edit panel as holding a new row rather than an existing
            ' FEE_DETAIL row.
            iFSUID = -1

            ClearFeeScheduleEditFields()
            ' Clearing the fields raises the EditValueChanged handlers, which can enable OK, so it
            ' is switched off again until the user types.
            cmdFSDOK.Enabled = False
            splitFeeSchedule.Panel2Collapsed = False
            'EDIT BUTTON:
        ElseIf e.Button Is lcgFeeSchedule.CustomHeaderButtons(1) Then
            If flxFeeScheduleDetails.SelectedRows.Count > 0 Then
                ClearFeeScheduleEditFields()

                ' Keeps the row's UID from column 0 so that a later save of the panel refers to
                ' this FEE_DETAIL row.
                iFSUID = CInt(flxFeeScheduleDetails.SelectedRows(0).Cells(0).Value)
                ' Grid column layout relied on here: 1 transaction code, 3 CPT, 4 to 7 modifiers
                ' M1 to M4, 8 revenue code, 9 charge, 10 expected, 11 co-pay, 12 POS.
                lupTransactionCode.EditValue = Convert.ToString(flxFeeScheduleDetails.SelectedRows(0).Cells(1).Value)
                txtCPT.EditValue = Convert.ToString(flxFeeScheduleDetails.SelectedRows(0).Cells(3).Value)
                txtRevenueCode.EditValue = Convert.ToString(flxFeeScheduleDetails.SelectedRows(0).Cells(8).Value)
                txtM1.EditValue = Convert.ToString(flxFeeScheduleDetails.SelectedRows(0).Cells(4).Value)
                txtM2.EditValue = Convert.ToString(flxFeeScheduleDetails.SelectedRows(0).Cells(5).Value)
                txtM3.EditValue = Convert.ToString(flxFeeScheduleDetails.SelectedRows(0).Cells(6).Value)
                txtM4.EditValue = Convert.ToString(flxFeeScheduleDetails.SelectedRows(0).Cells(7).Value)
                ' The amount fields are filled only from numeric cells, so a null or blank cell
                ' leaves the field empty as cleared above.
                If IsNumeric(flxFeeScheduleDetails.SelectedRows(0).Cells(9).Value) Then
                    txtCharge.EditValue = flxFeeScheduleDetails.SelectedRows(0).Cells(9).Value
                End If
                If IsNumeric(flxFeeScheduleDetails.SelectedRows(0).Cells(11).Value) Then
                    txtCoPay.EditValue = flxFeeScheduleDetails.SelectedRows(0).Cells(11).Value
                End If
                If IsNumeric(flxFeeScheduleDetails.SelectedRows(0).Cells(10).Value) Then
                    txtExpected.EditValue = flxFeeScheduleDetails.SelectedRows(0).Cells(10).Value
                End If
                lupPOS.EditValue = Convert.ToString(flxFeeScheduleDetails.SelectedRows(0).Cells(12).Value)
                ' Loading the values fired the change handlers, so OK is disabled again; it comes
                ' back only when the user actually edits a field.
                cmdFSDOK.Enabled = False
                splitFeeSchedule.Panel2Collapsed = False
            End If
            'DELETE BUTTON
        ElseIf e.Button Is lcgFeeSchedule.CustomHeaderButtons(2) Then
            If flxFeeScheduleDetails.SelectedRows.Count > 0 Then
                ' DefaultButton3 makes Cancel the default, so pressing Enter does not confirm the
                ' delete; only Yes proceeds.
                If MsgBox("Are you sure you wish to permanently delete the row for transaction code " &
                      Convert.ToString(flxFeeScheduleDetails.SelectedRows(0).Cells(2).Value) & "?",
                      MsgBoxStyle.YesNoCancel + MsgBoxStyle.DefaultButton3, "Confirm Delete") = MsgBoxResult.Yes Then
                    ' Deletes by the row's UID from column 0, so only the selected detail row is
                    ' removed.
                    Using sqlComm As New SqlCommand("DELETE FROM FEE_DETAIL WHERE UID=@UID", cnLocal)
                        sqlComm.Parameters.AddWithValue("@UID", flxFeeScheduleDetails.SelectedRows(0).Cells(0).Value)
                        Try
                            sqlComm.ExecuteNonQuery()
                            ' This runs only once the delete has succeeded.
                            flxFeeScheduleDetails.Rows.RemoveAt(flxFeeScheduleDetails.SelectedRows(0).Index)
                        Catch ex As Exception
                            ' On failure the grid row stays in place, because RemoveAt is skipped.
                            MsgBox(ex.Message)
                        End Try
                    End Using
                End If
            End If
            'INSERT TRANSACTION CODES NOT USED IN THIS FEE SCHEDULE BUTTON:
        ElseIf e.Button Is lcgFeeSchedule.CustomHeaderButtons(3) Then
            ' The insert below needs a saved FEE_UID, just as the add button does.
            If iCodeUID = -1 Then
                MsgBox("Please save this fee schedule before adding rows to it!")
                Exit Sub
            End If

            ' Like the other confirmations, Cancel is the default button and only Yes runs the
            ' insert.
            If MsgBox("Are you sure you wish to fill in this fee schedule with all of the missing transaction codes and their defaults? This cannot be undone!",
               MsgBoxStyle.YesNoCancel + MsgBoxStyle.DefaultButton3, "Confirm Fee Schedule Insertion") = MsgBoxResult.Yes Then
                'These date UIDs should match for this, we only want to add missing trasaction codes and not
                'other date ranges for that transaction code.
                Dim sSQL As String = "INSERT INTO FEE_DETAIL ([FEE_UID],[DATE_UID],[TC_UID],[CPT],[M1],[M2],[M3],[M4],[REVENUE_CODE],[CHARGE],[EXPECTED],[COPAY],[POS])"
                ' Copies defaults from TRANSACTION_CODE for codes of type C, H or V with a charge
                ' above zero that have no row yet in this schedule and date range. Modifiers are
                ' set blank and co-pay to 0. The insert values and the NOT IN filter take separate
                ' but equal parameter pairs.
                sSQL = sSQL & " SELECT @FEEUID1, @DATEUID1, UID, CPT, '', '', '', '', Revenue_Code, Charge, [Expected], 0, POS FROM TRANSACTION_CODE WHERE CODE_TYPE IN ('C', 'H', 'V') AND CHARGE > 0 AND UID NOT IN (SELECT TC_UID FROM FEE_DETAIL WHERE FEE_UID=@FEEUID AND DATE_UID =@DATEUID)"
                Using sqlComm As New SqlCommand(sSQL, cnLocal)
                    sqlComm.Parameters.AddWithValue("@FEEUID1", iCodeUID)
                    sqlComm.Parameters.AddWithValue("@DATEUID1", iDateUID)
                    sqlComm.Parameters.AddWithValue("@FEEUID", iCodeUID)
                    sqlComm.Parameters.AddWithValue("@DATEUID", iDateUID)
                    Try
                        sqlComm.ExecuteNonQuery()
                    Catch ex As Exception
                        ' A failed insert is shown to the user, and the grid is still reloaded
                        ' below.
                        MsgBox(ex.Message)
                    End Try
                End Using
                ' Reloads the grid whether or not the insert succeeded, so it shows what the
                ' database now holds.
                FillFeeSchedules()
            End If
            'COPY FROM ANOTHER FEE SCHEDULE CODES
        ElseIf e.Button Is lcgFeeSchedule.CustomHeaderButtons(4) Then
            If iCodeUID = -1 Then
                MsgBox("Please save this fee schedule before adding rows to it!")
                Exit Sub
            End If

            ' Lists every fee schedule date range except the current one, labelled by name and
            ' dates in style 101 (mm/dd/yyyy). A missing start shows as 'beginning' and a missing
            ' end as 'present'. iDateUID is an integer, so it is concatenated directly.
            gloLookupSQL = "SELECT FEE_HEADER.QCODE, Concat(FEE_HEADER.NAME,' ',isnull(Convert(nvarchar, FEE_DATES.START_DATE, 101), 'beginning'),' to ', Isnull(Convert(nvarchar, FEE_DATES.END_DATE, 101),'present')) AS Fee_Schedule, FEE_HEADER.UID AS FEE_UID, FEE_DATES.UID AS DATE_UID FROM FEE_HEADER INNER JOIN FEE_DATES ON FEE_HEADER.UID = FEE_DATES.FEE_UID WHERE FEE_DATES.UID <> " & iDateUID & " ORDER BY FEE_HEADER.QCODE, FEE_DATES.START_DATE"
            ' Asks the lookup for two columns joined by Chr(30); the result is split on the same
            ' separator below.
            gloLookupReturnColumn = "FEE_UID" & Chr(30) & "DATE_UID"
            ' Any dialog result other than Cancel counts as a pick, but an empty gloLookupResult
            ' still stops the copy.
            If frmLookupBySQL.ShowDialog <> Windows.Forms.DialogResult.Cancel Then
                If gloLookupResult <> "" Then
                    If MsgBox("Are you sure you wish to copy missing transaction codes from the selected fee schedule into this one? This cannot be undone!",
                    MsgBoxStyle.YesNoCancel + MsgBoxStyle.DefaultButton3, "Confirm Fee Schedule Copy") = MsgBoxResult.Yes Then
                        ' For example, a result of "12" & Chr(30) & "34" yields iCopyFEEUID 12 and
                        ' iCopyDateUID 34. If there is no second part, the date UID stays -1.
                        Dim sSplit() As String = gloLookupResult.Split(Chr(30))
                        Dim iCopyFEEUID As Integer = -1
                        Dim iCopyDateUID As Integer = -1
                        If IsNumeric(sSplit(0)) Then
                            iCopyFEEUID = CInt(sSplit(0))
                        End If
                        If UBound(sSplit) > 0 Then
                            If IsNumeric(sSplit(1)) Then
                                iCopyDateUID = CInt(sSplit(1))
                            End If
                        End If
                        ' Only the fee UID is checked here; a date UID left at -1 goes into the
                        ' query as it is.
                        If iCopyFEEUID > -1 Then
                            'These date UIDs should match for this, we only want to add missing trasaction codes and not
                            'other date ranges for that transaction code.
                            Dim sSQL As String = "INSERT INTO FEE_DETAIL ([FEE_UID],[DATE_UID],[TC_UID],[CPT],[M1],[M2],[M3],[M4],[REVENUE_CODE],[CHARGE],[EXPECTED],[COPAY],[POS])"
                            ' Copies the source range's rows but writes the current iCodeUID and
                            ' iDateUID into FEE_UID and DATE_UID. The NOT IN clause skips
                            ' transaction codes already in the current range, so existing rows are
                            ' never overwritten or duplicated.
                            sSQL = sSQL & "SELECT " & iCodeUID & "AS FEE_UID," & iDateUID & "AS DATE_UID,[TC_UID],[CPT],[M1],[M2],[M3],[M4],[REVENUE_CODE],[CHARGE],[EXPECTED],[COPAY],[POS] FROM FEE_DETAIL WHERE FEE_UID=@COPY_FEE_UID and DATE_UID=@COPY_DATE_UID "
                            sSQL = sSQL & "AND [TC_UID] NOT IN (SELECT [TC_UID] FROM FEE_DETAIL WHERE FEE_UID=@CURRENT_FEE_UID and DATE_UID=@CURRENT_DATE_UID)"
                            Using sqlComm As New SqlCommand(sSQL, cnLocal)
                                sqlComm.Parameters.AddWithValue("@COPY_FEE_UID", iCopyFEEUID)
                                sqlComm.Parameters.AddWithValue("@COPY_DATE_UID", iCopyDateUID)
                                sqlComm.Parameters.AddWithValue("@CURRENT_FEE_UID", iCodeUID)
                                sqlComm.Parameters.AddWithValue("@CURRENT_DATE_UID", iDateUID)
                                Try
                                    sqlComm.ExecuteNonQuery()
                                Catch ex As Exception
                                    MsgBox(ex.Message)
                                End Try
                            End Using
                            ' Reloads the grid even when the copy failed, just as after the
                            ' fill-in insert.
                            FillFeeSchedules()
                        Else
                            MsgBox("Unable to copy from this fee schedule. The Unique ID might be incorrect")
                            Exit Sub
                        End If
                    End If
                End If
            End If

        End If
    End Sub

    ''' <summary>
    ''' Blanks every edit field, amounts included, so that values from a previously edited row do
    ''' not carry over into an add or an edit.
    ''' </summary>
    Private Sub ClearFeeScheduleEditFields()
        lupTransactionCode.EditValue = ""
        txtCPT.EditValue = ""
        txtRevenueCode.EditValue = ""
        txtM1.EditValue = ""
        txtM2.EditValue = ""
        txtM3.EditValue = ""
        txtM4.EditValue = ""
        txtCharge.EditValue = ""
        txtCoPay.EditValue = ""
        txtExpected.EditValue = ""
        lupPOS.EditValue = ""
    End Sub

    Private Sub lupTransactionCode_EditValueChanged(sender As Object, e As EventArgs) Handles lupTransactionCode.EditValueChanged
        ' Every edit field shares this rule: any change enables OK, but only while blnCanSave is
        ' True.
        cmdFSDOK.Enabled = blnCanSave
    End Sub

    Private Sub txtCPT_EditValueChanged(sender As Object, e As EventArgs) Handles txtCPT.EditValueChanged
        cmdFSDOK.Enabled = blnCanSave
    End Sub

    Private Sub txtRevenueCode_EditValueChanged(sender As Object, e As EventArgs) Handles txtRevenueCode.EditValueChanged
        cmdFSDOK.Enabled = blnCanSave
    End Sub

    Private Sub txtM1_EditValueChanged(sender As Object, e As EventArgs) Handles txtM1.EditValueChanged
        cmdFSDOK.Enabled = blnCanSave
    End Sub

    Private Sub txtM2_EditValueChanged(sender As Object, e As EventArgs) Handles txtM2.EditValueChanged
        cmdFSDOK.Enabled = blnCanSave
    End Sub

    Private Sub txtM3_EditValueChanged(sender As Object, e As EventArgs) Handles txtM3.EditValueChanged
        cmdFSDOK.Enabled = blnCanSave
    End Sub

    Private Sub txtM4_EditValueChanged(sender As Object, e As EventArgs) Handles txtM4.EditValueChanged
        cmdFSDOK.Enabled = blnCanSave
    End Sub

    Private Sub txtCharge_EditValueChanged(sender As Object, e As EventArgs) Handles txtCharge.EditValueChanged
        cmdFSDOK.Enabled = blnCanSave
    End Sub

    Private Sub txtCoPay_EditValueChanged(sender As Object, e As EventArgs) Handles txtCoPay.EditValueChanged
        cmdFSDOK.Enabled = blnCanSave
    End Sub

    Private Sub txtEXPECTED_EditValueChanged(sender As Object, e As EventArgs) Handles txtExpected.EditValueChanged
        cmdFSDOK.Enabled = blnCanSave
    End Sub

    Private Sub lupPOS_EditValueChanged(sender As Object, e As EventArgs) Handles lupPOS.EditValueChanged
        cmdFSDOK.Enabled = blnCanSave
    End Sub

    ''' <summary>
    ''' Double-clicking a cell does the same as the edit header button: it loads the selected row
    ''' into the edit panel and opens it.
    ''' </summary>
    Private Sub flxFeeScheduleDetails_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles flxFeeScheduleDetails.CellDoubleClick
        If flxFeeScheduleDetails.SelectedRows.Count > 0 Then
            ClearFeeScheduleEditFields()

            ' As in the edit button, iFSUID ties the panel to this row and the column indices
            ' follow the same layout.
            iFSUID = CInt(flxFeeScheduleDetails.SelectedRows(0).Cells(0).Value)
            lupTransactionCode.EditValue = Convert.ToString(flxFeeScheduleDetails.SelectedRows(0).Cells(1).Value)
            txtCPT.EditValue = Convert.ToString(flxFeeScheduleDetails.SelectedRows(0).Cells(3).Value)
            txtRevenueCode.EditValue = Convert.ToString(flxFeeScheduleDetails.SelectedRows(0).Cells(8).Value)
            txtM1.EditValue = Convert.ToString(flxFeeScheduleDetails.SelectedRows(0).Cells(4).Value)
            txtM2.EditValue = Convert.ToString(flxFeeScheduleDetails.SelectedRows(0).Cells(5).Value)
            txtM3.EditValue = Convert.ToString(flxFeeScheduleDetails.SelectedRows(0).Cells(6).Value)
            txtM4.EditValue = Convert.ToString(flxFeeScheduleDetails.SelectedRows(0).Cells(7).Value)
            If IsNumeric(flxFeeScheduleDetails.SelectedRows(0).Cells(9).Value) Then
                txtCharge.EditValue = flxFeeScheduleDetails.SelectedRows(0).Cells(9).Value
            End If
            If IsNumeric(flxFeeScheduleDetails.SelectedRows(0).Cells(11).Value) Then
                txtCoPay.EditValue = flxFeeScheduleDetails.SelectedRows(0).Cells(11).Value
            End If
            If IsNumeric(flxFeeScheduleDetails.SelectedRows(0).Cells(10).Value) Then
                txtExpected.EditValue = flxFeeScheduleDetails.SelectedRows(0).Cells(10).Value
            End If
            lupPOS.EditValue = Convert.ToString(flxFeeScheduleDetails.SelectedRows(0).Cells(12).Value)
            ' Turned off after loading, since the assignments above already raised the handlers
            ' that enable OK.
            cmdFSDOK.Enabled = False
            splitFeeSchedule.Panel2Collapsed = False
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Adds to or subtracts from charge, co-pay and/or expected on the rows of the current fee
    ''' schedule and date range, limited by the optional CPT and transaction code ranges. Each check
    ''' below stops at the first missing or invalid input.
    ''' </summary>
    Private Sub cmdRunUpdate_Click(sender As Object, e As EventArgs) Handles cmdRunUpdate.Click
        If flxFeeScheduleDetails.RowCount = 0 Then
            MsgBox("This feature is used to update amount fields on the current fee schedule and date range selected. You have no Transaction Codes in this currently selected fee schedule and date range.", MsgBoxStyle.OkOnly, "Nothing to update")
            Exit Sub
        End If

        'Validate the page
        If ckCharge.Checked = False And ckCoPay.Checked = False And ckExpected.Checked = False Then
            MsgBox("Please indicate if you want to update the charge, the Co-pay, the Expected, or some combination of the three.")
            Exit Sub
        End If
        If cboIncrease.SelectedIndex < 0 Then
            MsgBox("Please indicate if you want to increase or decrease the values.")
            cboIncrease.Select()
            Exit Sub
        End If
        If cboAmountPercent.SelectedIndex < 0 Then
            MsgBox("Please indicate if you want to use amount or percent.")
            cboAmountPercent.Select()
            Exit Sub
        End If
        If txtCPTFrom.Text <> "" And txtCPTTo.Text <> "" Then
            ' The codes are compared as text, so 'A100' sorts after 'A099' even though that is not
            ' a numeric comparison.
            If txtCPTFrom.Text > txtCPTTo.Text Then
                MsgBox("Invalid CPT Code Range. The 'From' CPT code needs to be alphabetically before the 'To' CPT Code.")
                txtCPTFrom.Select()
                Exit Sub
            End If
        End If
        If lupTCFrom.EditValue <> "" And lupTCTo.EditValue <> "" Then
            If lupTCFrom.EditValue > lupTCTo.EditValue Then
                MsgBox("Invalid Transaction Code Range. The 'From' Transaction code needs to be alphabetically before the 'To' Transaction Code.")
                lupTCFrom.Select()
                Exit Sub
            End If
        End If
        ' A zero amount is refused, since it would leave every value unchanged.
        If spinAmount.EditValue = 0 Then
            MsgBox("Please indicate the amount you would like to change your fee schedules by")
            spinAmount.Select()
            Exit Sub
        End If

        ' Only Yes runs the update; Cancel is the default button.
        If MsgBox("Are you sure you wish to update your fee schedules?", MsgBoxStyle.YesNoCancel + MsgBoxStyle.DefaultButton3, "Confirm Update") = MsgBoxResult.Yes Then
            Dim sSQL As String = "UPDATE [FEE_DETAIL] SET "
            Dim sSet As String
            ' Index 0 of cboIncrease means increase and any other index means decrease. Likewise,
            ' index 0 of cboAmountPercent means a flat amount and any other index means a percent.
            If cboIncrease.SelectedIndex = 0 Then
                sSet = ", [AMOUNT] = [AMOUNT] + "
            Else
                sSet = ", [AMOUNT] = [AMOUNT] - "
            End If
            If cboAmountPercent.SelectedIndex = 0 Then
                ' InvariantCulture keeps a period as the decimal separator in the SQL text
                ' whatever the user's locale.
                sSet = sSet & spinAmount.Value.ToString(System.Globalization.CultureInfo.InvariantCulture)
            Else
                ' A percent becomes a fraction of the column's own value: 10 percent on a charge
                ' of 200 gives [CHARGE] + ([CHARGE] * 0.1), or 220.
                sSet = sSet & " ([AMOUNT] * " & (spinAmount.Value / 100).ToString(System.Globalization.CultureInfo.InvariantCulture) & ")"
            End If
            ' Each fragment begins with ", ". For example, with charge and co-pay checked, an
            ' increase of 5 builds "SET , [CHARGE] = [CHARGE] + 5 , [COPAY] = [COPAY] + 5 ".
            sSet = sSet & " "
            If ckCharge.Checked = True Then
                sSQL = sSQL & sSet.Replace("AMOUNT", "CHARGE")
            End If
            If ckCoPay.Checked = True Then
                sSQL = sSQL & sSet.Replace("AMOUNT", "COPAY")
            End If
            If ckExpected.Checked = True Then
                sSQL = sSQL & sSet.Replace("AMOUNT", "EXPECTED")
            End If
            ' Removes the comma before the first assignment, which every fragment carries, so the
            ' SET list starts cleanly.
            sSQL = sSQL.Replace(" SET ,", " SET ")
            Dim sWhere As String = "WHERE [FEE_UID] = @FEE_UID AND [DATE_UID] = @DATE_UID"
            ' The CPT bounds apply on their own, so giving only From or only To leaves that side
            ' of the range open.
            If txtCPTFrom.EditValue <> "" Then
                sWhere = sWhere & " AND CPT>=@CPT_FROM"
            End If
            If txtCPTTo.EditValue <> "" Then
                sWhere = sWhere & " AND CPT<=@CPT_TO"
            End If
            ' Transaction codes are limited through a subquery on TRANSACTION_CODE.QCODE, with
            ' either bound optional.
            If lupTCFrom.EditValue <> "" And lupTCTo.EditValue <> "" Then
                sWhere = sWhere & " AND TC_UID IN (SELECT UID FROM [TRANSACTION_CODE] WHERE QCODE>=@TC_FROM AND QCODE<=@TC_TO)"
            ElseIf lupTCFrom.EditValue <> "" Then
                sWhere = sWhere & " AND TC_UID IN (SELECT UID FROM [TRANSACTION_CODE] WHERE QCODE>=@TC_FROM)"
            ElseIf lupTCTo.EditValue <> "" Then
                sWhere = sWhere & " AND TC_UID IN (SELECT UID FROM [TRANSACTION_CODE] WHERE QCODE<=@TC_TO)"
            End If
            sSQL = sSQL & sWhere

            Using sqlComm As New SqlCommand(sSQL, cnLocal)
                ' Every range parameter is always supplied, and the WHERE text built above decides
                ' which of them the query uses.
                sqlComm.Parameters.AddWithValue("@FEE_UID", iCodeUID)
                sqlComm.Parameters.AddWithValue("@DATE_UID", iDateUID)
                sqlComm.Parameters.AddWithValue("@CPT_FROM", txtCPTFrom.Text)
                sqlComm.Parameters.AddWithValue("@CPT_TO", txtCPTTo.Text)
                sqlComm.Parameters.AddWithValue("@TC_FROM", lupTCFrom.Text)
                sqlComm.Parameters.AddWithValue("@TC_TO", lupTCTo.Text)
                Try
                    sqlComm.ExecuteNonQuery()
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            End Using
            ' Reloads the grid whether or not the update succeeded.
            FillFeeSchedules()

            ' Collapses the update tools group once a confirmed update has run.
            lcgFeeScheduleUpdateTools.Expanded = False
        End If

    End Sub

End Class
