' Loads one saved task into the task-detail controls of the form, using the UID held in iTaskUID.
' LoadTaskDetailFields first resets the controls with ClearTaskDetailFields and raises blnLoading.
' It then reads the single TASKS row into the filter controls and the matching TASK_FIELDS rows
' into the flxFields grid, and finally calls CreateSQLQuery. Values are matched against
' lstUserUIDs and the combo item lists, so those must already be filled. When loading ends, the
' flag is lowered and cmdSaveTask is disabled.
Partial Public Class frmTaskCenter
    Inherits System.Windows.Forms.Form

#Region " TASK DETAIL "

    Private Sub LoadTaskDetailFields()

        ' The reset has to come first because many fields below are written only when their column
        ' holds a number or a date. Without it, a NULL column would leave the previous task's
        ' value on screen.
        ClearTaskDetailFields()

        ' The flag stays True through both queries and CreateSQLQuery, and is cleared only near
        ' the end. Code in the class that reads it can therefore tell these programmatic changes
        ' apart from user edits.
        blnLoading = True

        ' A UID of -1 or less means no task is selected. Both queries and CreateSQLQuery are
        ' skipped, so the controls stay cleared, and only the flag reset and save-button disable
        ' below run.
        If iTaskUID > -1 Then

            Using cmdTask As New SqlClient.SqlCommand("SELECT * FROM TASKS WHERE UID=@UID", cnLocal)

                cmdTask.Parameters.AddWithValue("@UID", iTaskUID)

                Try

                    Using rdrTask As SqlClient.SqlDataReader = cmdTask.ExecuteReader

                        ' The row is selected by UID, so normally this loop runs once. If no row
                        ' matches, the controls stay cleared; if several match, each overwrites
                        ' the last.
                        While rdrTask.Read

                            cboTaskType.EditValue = Convert.ToString(rdrTask.Item("TASK_TYPE"))

                            ' The stored user UID is mapped to a combo position through
                            ' lstUserUIDs, which must list users in the same order as the
                            ' cboAssignTo items. For example, with lstUserUIDs = {7, 12, 30} and
                            ' ASSIGNED_TO = 12, SelectedIndex becomes 1. A NULL or unknown UID
                            ' leaves the selection as cleared.
                            If IsNumeric(rdrTask.Item("ASSIGNED_TO")) AndAlso lstUserUIDs.Contains(CInt(rdrTask.Item("ASSIGNED_TO"))) Then cboAssignTo.SelectedIndex = lstUserUIDs.IndexOf(CInt(rdrTask.Item("ASSIGNED_TO")))

                            txtTaskDescription.EditValue = Convert.ToString(rdrTask.Item("DESCRIPTION"))
                            txtTaskNote.EditValue = Convert.ToString(rdrTask.Item("NOTE"))

                            cboTaskGroup.EditValue = Convert.ToString(rdrTask.Item("TASK_GROUP"))

                            If IsNumeric(rdrTask.Item("USE_CUSTOM_SQL")) Then
                                ' The box is only ever set to True here, so any other stored value
                                ' relies on the earlier reset having unchecked it.
                                If rdrTask.Item("USE_CUSTOM_SQL") = 1 Then ckUseCustomSQL.Checked = True
                            End If

                            ' ToString on a DBNull value gives an empty string, so NULL text
                            ' columns blank the control instead of throwing.
                            txtCustomSQL.Text = rdrTask.Item("CUSTOM_SQL").ToString

                            sluPatientFrom.EditValue = rdrTask.Item("PAT_FROM").ToString
                            sluPatientTo.EditValue = rdrTask.Item("PAT_TO").ToString

                            sluPatCat1From.EditValue = rdrTask.Item("PATCAT1_FROM").ToString
                            sluPatCat1To.EditValue = rdrTask.Item("PATCAT1_TO").ToString
                            sluPatCat2From.EditValue = rdrTask.Item("PATCAT2_FROM").ToString
                            sluPatCat2To.EditValue = rdrTask.Item("PATCAT2_TO").ToString

                            ' The IsDate guards keep NULL or unparseable dates from being
                            ' assigned, and those pickers keep their cleared value.
                            If IsDate(rdrTask.Item("DOS_FROM")) Then dtpDOSFrom.EditValue = rdrTask.Item("DOS_FROM")
                            If IsDate(rdrTask.Item("DOS_TO")) Then dtpDOSTo.EditValue = rdrTask.Item("DOS_TO")

                            If IsDate(rdrTask.Item("CREATED_FROM")) Then dtpCreatedFrom.EditValue = rdrTask.Item("CREATED_FROM")
                            If IsDate(rdrTask.Item("CREATED_TO")) Then dtpCreatedTo.EditValue = rdrTask.Item("CREATED_TO")

                            If IsDate(rdrTask.Item("LAST_BILLED_FROM")) Then dtpLastBilledFrom.EditValue = rdrTask.Item("LAST_BILLED_FROM")
                            If IsDate(rdrTask.Item("LAST_BILLED_TO")) Then dtpLastBilledTo.EditValue = rdrTask.Item("LAST_BILLED_TO")

                            If IsDate(rdrTask.Item("FIRST_BILLED_FROM")) Then dtpFirstBilledFrom.EditValue = rdrTask.Item("FIRST_BILLED_FROM")
                            If IsDate(rdrTask.Item("FIRST_BILLED_TO")) Then dtpFirstBilledTo.EditValue = rdrTask.Item("FIRST_BILLED_TO")

                            cboPriClaimStatus.EditValue = rdrTask.Item("PRIMARY_CLAIM_STATUS").ToString
                            cboSecClaimStatus.EditValue = rdrTask.Item("SECONDARY_CLAIM_STATUS").ToString
                            cboTerClaimStatus.EditValue = rdrTask.Item("TERTIARY_CLAIM_STATUS").ToString

                            ' Numeric editors are set only for numeric column values, so NULLs
                            ' never reach EditValue.
                            If IsNumeric(rdrTask.Item("BALANCE_FROM")) Then txtClaimBalanceFrom.EditValue = rdrTask.Item("BALANCE_FROM")
                            If IsNumeric(rdrTask.Item("BALANCE_TO")) Then txtClaimBalanceTo.EditValue = rdrTask.Item("BALANCE_TO")

                            sluBillingCat1From.EditValue = rdrTask.Item("BCAT1_FROM").ToString
                            sluBillingCat1To.EditValue = rdrTask.Item("BCAT1_TO").ToString
                            sluBillingCat2From.EditValue = rdrTask.Item("BCAT2_FROM").ToString
                            sluBillingCat2To.EditValue = rdrTask.Item("BCAT2_TO").ToString

                            If IsNumeric(rdrTask.Item("AGE_FROM")) Then txtAgeFrom.EditValue = rdrTask.Item("AGE_FROM")
                            If IsNumeric(rdrTask.Item("AGE_TO")) Then txtAgeTo.EditValue = rdrTask.Item("AGE_TO")
                            ' AGE_BY is applied only when it matches an existing item exactly, so
                            ' text not in the list never becomes the combo's value.
                            If cboAgeBy.Properties.Items.Contains(Convert.ToString(rdrTask.Item("AGE_BY"))) Then cboAgeBy.EditValue = Convert.ToString(rdrTask.Item("AGE_BY"))

                            ' The column stores the combo position itself, not the item text. A
                            ' non-numeric value explicitly resets the selection to -1, which means
                            ' nothing is selected.
                            If IsNumeric(rdrTask.Item("INS1_TYPE")) Then cboInsType1.SelectedIndex = CInt(rdrTask.Item("INS1_TYPE")) Else cboInsType1.SelectedIndex = -1
                            sluIns1From.EditValue = rdrTask.Item("INS1_FROM").ToString
                            sluIns1To.EditValue = rdrTask.Item("INS1_TO").ToString

                            If IsNumeric(rdrTask.Item("INS2_TYPE")) Then cboInsType2.SelectedIndex = CInt(rdrTask.Item("INS2_TYPE")) Else cboInsType2.SelectedIndex = -1
                            sluIns2From.EditValue = rdrTask.Item("INS2_FROM").ToString
                            sluIns2To.EditValue = rdrTask.Item("INS2_TO").ToString

                            If IsNumeric(rdrTask.Item("INS3_TYPE")) Then cboInsType3.SelectedIndex = CInt(rdrTask.Item("INS3_TYPE")) Else cboInsType3.SelectedIndex = -1
                            sluIns3From.EditValue = rdrTask.Item("INS3_FROM").ToString
                            sluIns3To.EditValue = rdrTask.Item("INS3_TO").ToString

                            If IsNumeric(rdrTask.Item("INSCAT1_TYPE")) Then cboInsCatType1.SelectedIndex = CInt(rdrTask.Item("INSCAT1_TYPE")) Else cboInsCatType1.SelectedIndex = -1
                            sluInsuranceCategory1From.EditValue = rdrTask.Item("INS_CAT1_FROM").ToString
                            sluInsuranceCategory1To.EditValue = rdrTask.Item("INS_CAT1_TO").ToString

                            If IsNumeric(rdrTask.Item("INSCAT2_TYPE")) Then cboInsCatType2.SelectedIndex = CInt(rdrTask.Item("INSCAT2_TYPE")) Else cboInsCatType2.SelectedIndex = -1
                            sluInsuranceCategory2From.EditValue = rdrTask.Item("INS_CAT2_FROM").ToString
                            sluInsuranceCategory2To.EditValue = rdrTask.Item("INS_CAT2_TO").ToString

                            If IsNumeric(rdrTask.Item("INSCAT3_TYPE")) Then cboInsCatType3.SelectedIndex = CInt(rdrTask.Item("INSCAT3_TYPE")) Else cboInsCatType3.SelectedIndex = -1
                            sluInsuranceCategory3From.EditValue = rdrTask.Item("INS_CAT3_FROM").ToString
                            sluInsuranceCategory3To.EditValue = rdrTask.Item("INS_CAT3_TO").ToString

                            txtCheckNumberFrom.EditValue = Convert.ToString(rdrTask.Item("CHECK_NUMBER_FROM"))
                            txtCheckNumberTo.EditValue = Convert.ToString(rdrTask.Item("CHECK_NUMBER_TO"))

                            If IsNumeric(rdrTask.Item("CHECK_AMOUNT_FROM")) Then txtCheckAmountFrom.EditValue = rdrTask.Item("CHECK_AMOUNT_FROM")
                            If IsNumeric(rdrTask.Item("CHECK_AMOUNT_TO")) Then txtCheckAmountTo.EditValue = rdrTask.Item("CHECK_AMOUNT_TO")

                            If IsDate(rdrTask.Item("CHECK_DATE_FROM")) Then dtpCheckDateFrom.EditValue = rdrTask.Item("CHECK_DATE_FROM")
                            If IsDate(rdrTask.Item("CHECK_DATE_TO")) Then dtpCheckDateTo.EditValue = rdrTask.Item("CHECK_DATE_TO")

                            If IsNumeric(rdrTask.Item("CHECK_AGE_FROM")) Then txtCheckAgeFrom.EditValue = rdrTask.Item("CHECK_AGE_FROM")
                            If IsNumeric(rdrTask.Item("CHECK_AGE_TO")) Then txtCheckAgeTo.EditValue = rdrTask.Item("CHECK_AGE_TO")
                            ' Unlike the insurance type combos, this has no Else branch, so a NULL
                            ' keeps whatever selection the reset left.
                            If IsNumeric(rdrTask.Item("CHECK_AGE_BY")) Then cboCheckAgeBy.SelectedIndex = CInt(rdrTask.Item("CHECK_AGE_BY"))

                            sluCheckPayerIDFrom.EditValue = Convert.ToString(rdrTask.Item("CHECK_PAYER_ID_FROM"))
                            sluCheckPayerIDTo.EditValue = Convert.ToString(rdrTask.Item("CHECK_PAYER_ID_TO"))

                            If IsNumeric(rdrTask.Item("CHECK_POSTED")) Then cboCheckPosted.SelectedIndex = CInt(rdrTask.Item("CHECK_POSTED"))
                            cboCheckPaymentMethod.EditValue = Convert.ToString(rdrTask.Item("CHECK_PAYMENT_METHOD"))

                            If IsNumeric(rdrTask.Item("PATIENT_BALANCE_FROM")) Then txtPatientBalanceFrom.EditValue = rdrTask.Item("PATIENT_BALANCE_FROM")
                            If IsNumeric(rdrTask.Item("PATIENT_BALANCE_TO")) Then txtPatientBalanceTo.EditValue = rdrTask.Item("PATIENT_BALANCE_TO")

                            If IsNumeric(rdrTask.Item("INCLUDE_PAID_BILLS")) Then cboIncludePaidBillings.SelectedIndex = CInt(rdrTask.Item("INCLUDE_PAID_BILLS"))

                            If IsNumeric(rdrTask.Item("INCLUDE_AFTER_INS")) Then
                                ' As with USE_CUSTOM_SQL, only the value 1 changes the check box;
                                ' every other case depends on the reset.
                                If rdrTask.Item("INCLUDE_AFTER_INS") = 1 Then ckAfterInsurancePayment.Checked = True
                            End If

                            If IsNumeric(rdrTask.Item("EXCLUDE_PAID_DAYS")) Then txtPaidInXDays.EditValue = rdrTask.Item("EXCLUDE_PAID_DAYS")
                            If IsNumeric(rdrTask.Item("EXCLUDE_RCVD_DAYS")) Then txtStatementInXDays.EditValue = rdrTask.Item("EXCLUDE_RCVD_DAYS")
                            If IsNumeric(rdrTask.Item("EXCLUDE_STATEMENTS")) Then txtStatementsSent.EditValue = rdrTask.Item("EXCLUDE_STATEMENTS")
                            If IsNumeric(rdrTask.Item("EXCLUDE_VISIT")) Then txtVisitsInXDays.EditValue = rdrTask.Item("EXCLUDE_VISIT")

                        End While

                    End Using

                Catch ex As Exception

                    ' The error is only shown, and loading carries on. The task fields query below
                    ' still runs, and controls filled before the failure keep their values.
                    MsgBox(ex.Message)

                End Try

            End Using

            ' This second query loads the per-field conditions of the same task, one grid row
            ' each. It has its own Try, so it runs even if the TASKS read failed.
            Using cmdTaskFields As New SqlClient.SqlCommand("SELECT * FROM TASK_FIELDS WHERE TASKUID=" & iTaskUID, cnLocal)

                Try

                    Using rdrTaskFields As SqlClient.SqlDataReader = cmdTaskFields.ExecuteReader

                        ' Each row is created empty and given cells by CreateCells from the
                        ' flxFields column layout. That is why the colField*.Index values address
                        ' the matching cells.
                        Dim xRow As New DataGridViewRow

                        While rdrTaskFields.Read

                            xRow.CreateCells(flxFields)

                            xRow.Cells(colFieldDataType.Index).Value = rdrTaskFields.Item("DATA_TYPE").ToString
                            xRow.Cells(colFieldOperator.Index).Value = rdrTaskFields.Item("OPERATOR").ToString
                            xRow.Cells(colFieldMax.Index).Value = rdrTaskFields.Item("MAXVALUE").ToString
                            xRow.Cells(colFieldMin.Index).Value = rdrTaskFields.Item("MINVALUE").ToString
                            xRow.Cells(colFieldName.Index).Value = rdrTaskFields.Item("FIELD_NAME").ToString
                            xRow.Cells(colFieldTable.Index).Value = rdrTaskFields.Item("TABLE_NAME").ToString

                            flxFields.Rows.AddRange(xRow)

                            ' A fresh row is needed after every add, because DataGridView rejects
                            ' a row instance that already belongs to a grid.
                            xRow = New DataGridViewRow

                        End While

                    End Using

                Catch ex As Exception

                    MsgBox(ex.Message)

                End Try

            End Using

            ' CreateSQLQuery is called after both reads, so it sees the fully populated controls
            ' and grid. It still runs while blnLoading is True.
            CreateSQLQuery()

        End If

        blnLoading = False

        ' The save button is turned off after loading, so the freshly loaded task cannot be saved
        ' until something enables the button again.
        cmdSaveTask.Enabled = False

    End Sub

#End Region

End Class
