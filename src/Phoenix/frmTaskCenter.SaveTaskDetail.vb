' Saves the task editor's state: one TASKS row built from the filter controls, then a full
' replacement of that task's TASK_FIELDS rows from the field grid, then the task's view built from
' either the custom or the generated SQL, then the generated text stored on the task. The steps
' run in a fixed order in one function, and each later step depends on iTaskUID, which the first
' step either reads for an existing task or sets from the new identity for a new one. All commands
' run on the shared cnLocal connection, which is used as it stands and so must already be open.
' The task group list is reloaded only when the function reaches its end.
Imports DevExpress.Utils
Imports DevExpress.XtraGrid.Views.Grid
Imports System.ComponentModel
Imports System.Data.SqlClient
Imports System.Drawing
Imports Newtonsoft.Json.Linq

Partial Public Class frmTaskCenter
    Inherits Form

#Region "Save Task Detail Fields"
    ''' <summary>
    ''' Saves the task row, then its extra field rows, then rebuilds the task's view and reloads the
    ''' task group. Returns False when custom SQL validation fails or the task row cannot be
    ''' written. A failure while writing field rows is shown and rolled back, so the existing
    ''' field rows stay, and the result is False.
    ''' </summary>
    Private Function SaveTaskDetailFields() As Boolean
        ' Custom SQL is checked before anything is written, so a rejected query leaves both TASKS
        ' and TASK_FIELDS untouched. Any non-empty string returned by ValidateCustomSQL counts as
        ' a failure and becomes the message text.
        If ckUseCustomSQL.Checked Then
            Dim sError As String = ValidateCustomSQL(txtCustomSQL.Text, cboTaskType.EditValue)
            If sError <> "" Then
                MsgBox(sError, MsgBoxStyle.OkOnly, "Cannot Save Custom SQL")
                Return False
            End If
        End If
        Dim sqlText As String
        ' An iTaskUID of -1 or below marks a task with no row yet, so it takes the INSERT branch.
        ' Any other value is treated as the UID of an existing row to update.
        If iTaskUID > -1 Then
            ' The UPDATE names every filter column but not CREATED_ON or CREATED_BY, so editing a
            ' task keeps its creation stamp while EDITED_ON and EDITED_BY move forward.
            sqlText = "UPDATE [TASKS] SET [TASK_TYPE]=@TASK_TYPE,[DESCRIPTION]=@DESCRIPTION,[NOTE]=@NOTE,[ASSIGNED_TO]=@ASSIGNED_TO,TASK_GROUP=@TASK_GROUP,[CUSTOM_SQL]=@CUSTOM_SQL,[USE_CUSTOM_SQL]=@USE_CUSTOM_SQL"
            sqlText &= ",[EDITED_ON]=@EDITED_ON,[EDITED_BY]=@EDITED_BY,[PAT_FROM]=@PAT_FROM"
            sqlText &= ",[PAT_TO]=@PAT_TO,[PATCAT1_FROM]=@PATCAT1_FROM,[PATCAT1_TO]=@PATCAT1_TO,[PATCAT2_FROM]=@PATCAT2_FROM,[PATCAT2_TO]=@PATCAT2_TO,[DOS_FROM]=@DOS_FROM"
            sqlText &= ",[DOS_TO]=@DOS_TO,[CREATED_FROM]=@CREATED_FROM,[CREATED_TO]=@CREATED_TO,[LAST_BILLED_FROM]=@LAST_BILLED_FROM,[LAST_BILLED_TO]=@LAST_BILLED_TO"
            sqlText &= ",[FIRST_BILLED_FROM]=@FIRST_BILLED_FROM,[FIRST_BILLED_TO]=@FIRST_BILLED_TO,[AGE_FROM]=@AGE_FROM,[AGE_TO]=@AGE_TO,[AGE_BY]=@AGE_BY,[PRIMARY_CLAIM_STATUS]=@PRIMARY_CLAIM_STATUS"
            sqlText &= ",[SECONDARY_CLAIM_STATUS]=@SECONDARY_CLAIM_STATUS,[TERTIARY_CLAIM_STATUS]=@TERTIARY_CLAIM_STATUS,[BALANCE_FROM]=@BALANCE_FROM,[BALANCE_TO]=@BALANCE_TO"
            sqlText &= ",[BCAT1_FROM]=@BCAT1_FROM,[BCAT1_TO]=@BCAT1_TO,[BCAT2_FROM]=@BCAT2_FROM,[BCAT2_TO]=@BCAT2_TO,[INS1_TYPE]=@INS1_TYPE,[INS1_FROM]=@INS1_FROM,[INS1_TO]=@INS1_TO"
            sqlText &= ",[INS2_TYPE]=@INS2_TYPE,[INS2_FROM]=@INS2_FROM,[INS2_TO]=@INS2_TO,[INS3_TYPE]=@INS3_TYPE,[INS3_FROM]=@INS3_FROM,[INS3_TO]=@INS3_TO,[INSCAT1_TYPE]=@INSCAT1_TYPE"
            sqlText &= ",[INS_CAT1_FROM]=@INS_CAT1_FROM,[INS_CAT1_TO]=@INS_CAT1_TO,[INSCAT2_TYPE]=@INSCAT2_TYPE,[INS_CAT2_FROM]=@INS_CAT2_FROM,[INS_CAT2_TO]=@INS_CAT2_TO"
            sqlText &= ",[INSCAT3_TYPE]=@INSCAT3_TYPE,[INS_CAT3_FROM]=@INS_CAT3_FROM,[INS_CAT3_TO]=@INS_CAT3_TO,[CHECK_NUMBER_FROM]=@CHECK_NUMBER_FROM,[CHECK_NUMBER_TO]=@CHECK_NUMBER_TO"
            sqlText &= ",[CHECK_AMOUNT_FROM]=@CHECK_AMOUNT_FROM,[CHECK_AMOUNT_TO]=@CHECK_AMOUNT_TO,[CHECK_DATE_FROM]=@CHECK_DATE_FROM,[CHECK_DATE_TO]=@CHECK_DATE_TO,[CHECK_AGE_FROM]=@CHECK_AGE_FROM"
            sqlText &= ",[CHECK_AGE_TO]=@CHECK_AGE_TO,[CHECK_PAYER_ID_FROM]=@CHECK_PAYER_ID_FROM,[CHECK_PAYER_ID_TO]=@CHECK_PAYER_ID_TO,[CHECK_POSTED]=@CHECK_POSTED"
            sqlText &= ",[CHECK_PAYMENT_METHOD]=@CHECK_PAYMENT_METHOD,[CHECK_AGE_BY]=@CHECK_AGE_BY,[PATIENT_BALANCE_FROM] = @PATIENT_BALANCE_FROM,[PATIENT_BALANCE_TO] = @PATIENT_BALANCE_TO"
            sqlText &= ",[INCLUDE_PAID_BILLS] = @INCLUDE_PAID_BILLS,[INCLUDE_AFTER_INS] = @INCLUDE_AFTER_INS,[EXCLUDE_PAID_DAYS] = @EXCLUDE_PAID_DAYS,[EXCLUDE_RCVD_DAYS] = @EXCLUDE_RCVD_DAYS,[EXCLUDE_STATEMENTS] = @EXCLUDE_STATEMENTS,[EXCLUDE_VISIT] = @EXCLUDE_VISIT WHERE UID=@UID"
        Else
            ' The column list and the VALUES list must keep the same order and count. Adding a
            ' filter means extending both lists, the UPDATE text above and the parameters below.
            sqlText = "INSERT INTO [TASKS] ([TASK_TYPE],[DESCRIPTION],[NOTE],[ASSIGNED_TO],[TASK_GROUP],[CUSTOM_SQL],[USE_CUSTOM_SQL],[CREATED_ON],[CREATED_BY],[EDITED_ON],[EDITED_BY],[PAT_FROM]"
            sqlText &= ",[PAT_TO],[PATCAT1_FROM],[PATCAT1_TO],[PATCAT2_FROM],[PATCAT2_TO],[DOS_FROM],[DOS_TO],[CREATED_FROM],[CREATED_TO],[LAST_BILLED_FROM],[LAST_BILLED_TO]"
            sqlText &= ",[FIRST_BILLED_FROM],[FIRST_BILLED_TO],[AGE_FROM],[AGE_TO],[AGE_BY],[PRIMARY_CLAIM_STATUS],[SECONDARY_CLAIM_STATUS],[TERTIARY_CLAIM_STATUS],[BALANCE_FROM]"
            sqlText &= ",[BALANCE_TO],[BCAT1_FROM],[BCAT1_TO],[BCAT2_FROM],[BCAT2_TO],[INS1_TYPE],[INS1_FROM],[INS1_TO],[INS2_TYPE],[INS2_FROM],[INS2_TO],[INS3_TYPE],[INS3_FROM]"
            sqlText &= ",[INS3_TO],[INSCAT1_TYPE],[INS_CAT1_FROM],[INS_CAT1_TO],[INSCAT2_TYPE],[INS_CAT2_FROM],[INS_CAT2_TO],[INSCAT3_TYPE],[INS_CAT3_FROM],[INS_CAT3_TO],[CHECK_NUMBER_FROM]"
            sqlText &= ",[CHECK_NUMBER_TO],[CHECK_AMOUNT_FROM],[CHECK_AMOUNT_TO],[CHECK_DATE_FROM],[CHECK_DATE_TO],[CHECK_AGE_FROM],[CHECK_AGE_TO],[CHECK_PAYER_ID_FROM],[CHECK_PAYER_ID_TO]"
            sqlText &= ",[CHECK_POSTED],[CHECK_PAYMENT_METHOD],[CHECK_AGE_BY],[PATIENT_BALANCE_FROM],[PATIENT_BALANCE_TO],[INCLUDE_PAID_BILLS],[INCLUDE_AFTER_INS],[EXCLUDE_PAID_DAYS],[EXCLUDE_RCVD_DAYS],[EXCLUDE_STATEMENTS],[EXCLUDE_VISIT])"
            sqlText &= " VALUES (@TASK_TYPE,@DESCRIPTION,@NOTE,@ASSIGNED_TO,@TASK_GROUP,@CUSTOM_SQL,@USE_CUSTOM_SQL,@CREATED_ON,@CREATED_BY,@EDITED_ON,@EDITED_BY,@PAT_FROM"
            sqlText &= ",@PAT_TO,@PATCAT1_FROM,@PATCAT1_TO,@PATCAT2_FROM,@PATCAT2_TO,@DOS_FROM,@DOS_TO,@CREATED_FROM,@CREATED_TO,@LAST_BILLED_FROM,@LAST_BILLED_TO"
            sqlText &= ",@FIRST_BILLED_FROM,@FIRST_BILLED_TO,@AGE_FROM,@AGE_TO,@AGE_BY,@PRIMARY_CLAIM_STATUS,@SECONDARY_CLAIM_STATUS,@TERTIARY_CLAIM_STATUS,@BALANCE_FROM"
            sqlText &= ",@BALANCE_TO,@BCAT1_FROM,@BCAT1_TO,@BCAT2_FROM,@BCAT2_TO,@INS1_TYPE,@INS1_FROM,@INS1_TO,@INS2_TYPE,@INS2_FROM,@INS2_TO,@INS3_TYPE,@INS3_FROM"
            sqlText &= ",@INS3_TO,@INSCAT1_TYPE,@INS_CAT1_FROM,@INS_CAT1_TO,@INSCAT2_TYPE,@INS_CAT2_FROM,@INS_CAT2_TO,@INSCAT3_TYPE,@INS_CAT3_FROM,@INS_CAT3_TO,@CHECK_NUMBER_FROM"
            sqlText &= ",@CHECK_NUMBER_TO,@CHECK_AMOUNT_FROM,@CHECK_AMOUNT_TO,@CHECK_DATE_FROM,@CHECK_DATE_TO,@CHECK_AGE_FROM,@CHECK_AGE_TO,@CHECK_PAYER_ID_FROM,@CHECK_PAYER_ID_TO"
            ' SELECT @@IDENTITY is the second statement of the batch, so ExecuteScalar further
            ' down returns the identity produced by the insert, not a row count.
            sqlText &= ",@CHECK_POSTED,@CHECK_PAYMENT_METHOD,@CHECK_AGE_BY,@PATIENT_BALANCE_FROM,@PATIENT_BALANCE_TO,@INCLUDE_PAID_BILLS,@INCLUDE_AFTER_INS,@EXCLUDE_PAID_DAYS,@EXCLUDE_RCVD_DAYS,@EXCLUDE_STATEMENTS,@EXCLUDE_VISIT); SELECT @@IDENTITY"
        End If
        ' One command serves both branches. Parameters are bound by name, so the order in which
        ' they are added need not match the SQL text.
        Using cmd As New SqlCommand(sqlText, cnLocal)
            ' Binding and execution share this Try, so a bad control value ends in a message and
            ' False instead of an unhandled error.
            Try
                cmd.Parameters.AddWithValue("@TASK_TYPE", cboTaskType.EditValue)
                ' lstUserUIDs is read by the combo's position, so it must hold user UIDs in the
                ' same order as cboAssignTo's items. With nothing selected, SelectedIndex is -1
                ' and the lookup throws, which the Catch turns into False.
                cmd.Parameters.AddWithValue("@ASSIGNED_TO", lstUserUIDs(cboAssignTo.SelectedIndex))
                cmd.Parameters.AddWithValue("@TASK_GROUP", cboTaskGroup.EditValue)
                cmd.Parameters.AddWithValue("@DESCRIPTION", txtTaskDescription.Text)
                cmd.Parameters.AddWithValue("@NOTE", txtTaskNote.Text)
                cmd.Parameters.AddWithValue("@CUSTOM_SQL", txtCustomSQL.Text)
                If ckUseCustomSQL.Checked Then
                    cmd.Parameters.AddWithValue("@USE_CUSTOM_SQL", 1)
                Else
                    cmd.Parameters.AddWithValue("@USE_CUSTOM_SQL", 0)
                End If
                ' The created and edited stamps are bound in both branches. The UPDATE text never
                ' names @CREATED_ON or @CREATED_BY, so on an edit those two parameters go unused.
                cmd.Parameters.AddWithValue("@CREATED_ON", Now)
                cmd.Parameters.AddWithValue("@CREATED_BY", iCurrentUserUID)
                cmd.Parameters.AddWithValue("@EDITED_ON", Now)
                cmd.Parameters.AddWithValue("@EDITED_BY", iCurrentUserUID)

                ' Patient and category range ends are bound straight from EditValue. Unlike the
                ' date and number fields below, they get no type check.
                cmd.Parameters.AddWithValue("@PAT_FROM", sluPatientFrom.EditValue)
                cmd.Parameters.AddWithValue("@PAT_TO", sluPatientTo.EditValue)
                cmd.Parameters.AddWithValue("@PATCAT1_FROM", sluPatCat1From.EditValue)
                cmd.Parameters.AddWithValue("@PATCAT1_TO", sluPatCat1To.EditValue)
                cmd.Parameters.AddWithValue("@PATCAT2_FROM", sluPatCat2From.EditValue)
                cmd.Parameters.AddWithValue("@PATCAT2_TO", sluPatCat2To.EditValue)
                ' A date filter is stored only when the editor holds something IsDate accepts. A
                ' blank or unparsable editor stores NULL, which leaves that end of the range open.
                ' The same pattern repeats for each From/To date pair below.
                If IsDate(dtpDOSFrom.EditValue) Then
                    cmd.Parameters.AddWithValue("@DOS_FROM", dtpDOSFrom.EditValue)
                Else
                    cmd.Parameters.AddWithValue("@DOS_FROM", DBNull.Value)
                End If
                If IsDate(dtpDOSTo.EditValue) Then
                    cmd.Parameters.AddWithValue("@DOS_TO", dtpDOSTo.EditValue)
                Else
                    cmd.Parameters.AddWithValue("@DOS_TO", DBNull.Value)
                End If
                If IsDate(dtpCreatedFrom.EditValue) Then
                    cmd.Parameters.AddWithValue("@CREATED_FROM", dtpCreatedFrom.EditValue)
                Else
                    cmd.Parameters.AddWithValue("@CREATED_FROM", DBNull.Value)
                End If
                If IsDate(dtpCreatedTo.EditValue) Then
                    cmd.Parameters.AddWithValue("@CREATED_TO", dtpCreatedTo.EditValue)
                Else
                    cmd.Parameters.AddWithValue("@CREATED_TO", DBNull.Value)
                End If
                If IsDate(dtpLastBilledFrom.EditValue) Then
                    cmd.Parameters.AddWithValue("@LAST_BILLED_FROM", dtpLastBilledFrom.EditValue)
                Else
                    cmd.Parameters.AddWithValue("@LAST_BILLED_FROM", DBNull.Value)
                End If
                If IsDate(dtpLastBilledTo.EditValue) Then
                    cmd.Parameters.AddWithValue("@LAST_BILLED_TO", dtpLastBilledTo.EditValue)
                Else
                    cmd.Parameters.AddWithValue("@LAST_BILLED_TO", DBNull.Value)
                End If
                If IsDate(dtpFirstBilledFrom.EditValue) Then
                    cmd.Parameters.AddWithValue("@FIRST_BILLED_FROM", dtpFirstBilledFrom.EditValue)
                Else
                    cmd.Parameters.AddWithValue("@FIRST_BILLED_FROM", DBNull.Value)
                End If
                If IsDate(dtpFirstBilledTo.EditValue) Then
                    cmd.Parameters.AddWithValue("@FIRST_BILLED_TO", dtpFirstBilledTo.EditValue)
                Else
                    cmd.Parameters.AddWithValue("@FIRST_BILLED_TO", DBNull.Value)
                End If
                cmd.Parameters.AddWithValue("@PRIMARY_CLAIM_STATUS", cboPriClaimStatus.EditValue)
                cmd.Parameters.AddWithValue("@SECONDARY_CLAIM_STATUS", cboSecClaimStatus.EditValue)
                cmd.Parameters.AddWithValue("@TERTIARY_CLAIM_STATUS", cboTerClaimStatus.EditValue)
                ' Numeric filters follow the same rule with IsNumeric. For example, "250.00" is
                ' stored as entered, while "" or "abc" becomes NULL instead of making the write
                ' fail.
                If IsNumeric(txtClaimBalanceFrom.EditValue) Then
                    cmd.Parameters.AddWithValue("@BALANCE_FROM", txtClaimBalanceFrom.EditValue)
                Else
                    cmd.Parameters.AddWithValue("@BALANCE_FROM", DBNull.Value)
                End If
                If IsNumeric(txtClaimBalanceTo.EditValue) Then
                    cmd.Parameters.AddWithValue("@BALANCE_TO", txtClaimBalanceTo.EditValue)
                Else
                    cmd.Parameters.AddWithValue("@BALANCE_TO", DBNull.Value)
                End If

                cmd.Parameters.AddWithValue("@BCAT1_FROM", sluBillingCat1From.EditValue)
                cmd.Parameters.AddWithValue("@BCAT1_TO", sluBillingCat1To.EditValue)
                cmd.Parameters.AddWithValue("@BCAT2_FROM", sluBillingCat2From.EditValue)
                cmd.Parameters.AddWithValue("@BCAT2_TO", sluBillingCat2To.EditValue)

                If IsNumeric(txtAgeFrom.EditValue) Then
                    cmd.Parameters.AddWithValue("@AGE_FROM", txtAgeFrom.EditValue)
                Else
                    cmd.Parameters.AddWithValue("@AGE_FROM", DBNull.Value)
                End If
                If IsNumeric(txtAgeTo.EditValue) Then
                    cmd.Parameters.AddWithValue("@AGE_TO", txtAgeTo.EditValue)
                Else
                    cmd.Parameters.AddWithValue("@AGE_TO", DBNull.Value)
                End If
                cmd.Parameters.AddWithValue("@AGE_BY", cboAgeBy.EditValue)

                ' Insurance type and category type columns store the combo's SelectedIndex, not
                ' its text, so the saved number is a position. Reordering those combo items would
                ' change the meaning of tasks already saved, and -1 is stored when nothing is
                ' selected.
                cmd.Parameters.AddWithValue("@INS1_TYPE", cboInsType1.SelectedIndex)
                cmd.Parameters.AddWithValue("@INS1_FROM", sluIns1From.EditValue)
                cmd.Parameters.AddWithValue("@INS1_TO", sluIns1To.EditValue)
                cmd.Parameters.AddWithValue("@INS2_TYPE", cboInsType2.SelectedIndex)
                cmd.Parameters.AddWithValue("@INS2_FROM", sluIns2From.EditValue)
                cmd.Parameters.AddWithValue("@INS2_TO", sluIns2To.EditValue)
                cmd.Parameters.AddWithValue("@INS3_TYPE", cboInsType3.SelectedIndex)
                cmd.Parameters.AddWithValue("@INS3_FROM", sluIns3From.EditValue)
                cmd.Parameters.AddWithValue("@INS3_TO", sluIns3To.EditValue)
                cmd.Parameters.AddWithValue("@INSCAT1_TYPE", cboInsCatType1.SelectedIndex)
                cmd.Parameters.AddWithValue("@INS_CAT1_FROM", sluInsuranceCategory1From.EditValue)
                cmd.Parameters.AddWithValue("@INS_CAT1_TO", sluInsuranceCategory1To.EditValue)
                cmd.Parameters.AddWithValue("@INSCAT2_TYPE", cboInsCatType2.SelectedIndex)
                cmd.Parameters.AddWithValue("@INS_CAT2_FROM", sluInsuranceCategory2From.EditValue)
                cmd.Parameters.AddWithValue("@INS_CAT2_TO", sluInsuranceCategory2To.EditValue)
                cmd.Parameters.AddWithValue("@INSCAT3_TYPE", cboInsCatType3.SelectedIndex)
                cmd.Parameters.AddWithValue("@INS_CAT3_FROM", sluInsuranceCategory3From.EditValue)
                cmd.Parameters.AddWithValue("@INS_CAT3_TO", sluInsuranceCategory3To.EditValue)
                cmd.Parameters.AddWithValue("CHECK_NUMBER_FROM", txtCheckNumberFrom.EditValue)
                cmd.Parameters.AddWithValue("CHECK_NUMBER_TO", txtCheckNumberTo.EditValue)
                If IsNumeric(txtCheckAmountFrom.EditValue) Then
                    cmd.Parameters.AddWithValue("CHECK_AMOUNT_FROM", txtCheckAmountFrom.EditValue)
                Else
                    cmd.Parameters.AddWithValue("CHECK_AMOUNT_FROM", DBNull.Value)
                End If
                If IsNumeric(txtCheckAmountTo.EditValue) Then
                    cmd.Parameters.AddWithValue("CHECK_AMOUNT_TO", txtCheckAmountTo.EditValue)
                Else
                    cmd.Parameters.AddWithValue("CHECK_AMOUNT_TO", DBNull.Value)
                End If
                If IsDate(dtpCheckDateFrom.EditValue) Then
                    cmd.Parameters.AddWithValue("CHECK_DATE_FROM", dtpCheckDateFrom.EditValue)
                Else
                    cmd.Parameters.AddWithValue("CHECK_DATE_FROM", DBNull.Value)
                End If
                If IsDate(dtpCheckDateTo.EditValue) Then
                    cmd.Parameters.AddWithValue("CHECK_DATE_TO", dtpCheckDateTo.EditValue)
                Else
                    cmd.Parameters.AddWithValue("CHECK_DATE_TO", DBNull.Value)
                End If
                If IsNumeric(txtCheckAgeFrom.EditValue) Then
                    cmd.Parameters.AddWithValue("CHECK_AGE_FROM", txtCheckAgeFrom.EditValue)
                Else
                    cmd.Parameters.AddWithValue("CHECK_AGE_FROM", DBNull.Value)
                End If
                If IsNumeric(txtCheckAgeTo.EditValue) Then
                    cmd.Parameters.AddWithValue("CHECK_AGE_TO", txtCheckAgeTo.EditValue)
                Else
                    cmd.Parameters.AddWithValue("CHECK_AGE_TO", DBNull.Value)
                End If
                ' CHECK_AGE_BY, CHECK_POSTED and INCLUDE_PAID_BILLS also store combo positions,
                ' while AGE_BY and CHECK_PAYMENT_METHOD store EditValue. Code that reads tasks
                ' back must use the matching form for each column.
                cmd.Parameters.AddWithValue("CHECK_AGE_BY", cboCheckAgeBy.SelectedIndex)
                cmd.Parameters.AddWithValue("CHECK_PAYER_ID_FROM", sluCheckPayerIDFrom.EditValue)
                cmd.Parameters.AddWithValue("CHECK_PAYER_ID_TO", sluCheckPayerIDTo.EditValue)
                cmd.Parameters.AddWithValue("CHECK_POSTED", cboCheckPosted.SelectedIndex)
                cmd.Parameters.AddWithValue("CHECK_PAYMENT_METHOD", cboCheckPaymentMethod.EditValue)
                If IsNumeric(txtPatientBalanceFrom.EditValue) Then
                    cmd.Parameters.AddWithValue("@PATIENT_BALANCE_FROM", txtPatientBalanceFrom.EditValue)
                Else
                    cmd.Parameters.AddWithValue("@PATIENT_BALANCE_FROM", DBNull.Value)
                End If
                If IsNumeric(txtPatientBalanceTo.EditValue) Then
                    cmd.Parameters.AddWithValue("@PATIENT_BALANCE_TO", txtPatientBalanceTo.EditValue)
                Else
                    cmd.Parameters.AddWithValue("@PATIENT_BALANCE_TO", DBNull.Value)
                End If
                cmd.Parameters.AddWithValue("@INCLUDE_PAID_BILLS", cboIncludePaidBillings.SelectedIndex)
                ' Checkbox filters are stored as 1 or 0, the same convention used for
                ' USE_CUSTOM_SQL above.
                If ckAfterInsurancePayment.Checked Then
                    cmd.Parameters.AddWithValue("@INCLUDE_AFTER_INS", 1)
                Else
                    cmd.Parameters.AddWithValue("@INCLUDE_AFTER_INS", 0)
                End If
                ' Day and count exclusions use the same IsNumeric rule, so an empty box leaves the
                ' exclusion as NULL rather than zero.
                If IsNumeric(txtPaidInXDays.EditValue) Then
                    cmd.Parameters.AddWithValue("@EXCLUDE_PAID_DAYS", txtPaidInXDays.EditValue)
                Else
                    cmd.Parameters.AddWithValue("@EXCLUDE_PAID_DAYS", DBNull.Value)
                End If
                If IsNumeric(txtStatementInXDays.EditValue) Then
                    cmd.Parameters.AddWithValue("@EXCLUDE_RCVD_DAYS", txtStatementInXDays.EditValue)
                Else
                    cmd.Parameters.AddWithValue("@EXCLUDE_RCVD_DAYS", DBNull.Value)
                End If
                If IsNumeric(txtStatementsSent.EditValue) Then
                    cmd.Parameters.AddWithValue("@EXCLUDE_STATEMENTS", txtStatementsSent.EditValue)
                Else
                    cmd.Parameters.AddWithValue("@EXCLUDE_STATEMENTS", DBNull.Value)
                End If
                If IsNumeric(txtVisitsInXDays.EditValue) Then
                    cmd.Parameters.AddWithValue("@EXCLUDE_VISIT", txtVisitsInXDays.EditValue)
                Else
                    cmd.Parameters.AddWithValue("@EXCLUDE_VISIT", DBNull.Value)
                End If
                ' The branch is chosen from the SQL text, which mirrors the iTaskUID test above.
                ' Only the UPDATE needs @UID, because the INSERT text has no WHERE clause.
                If sqlText.StartsWith("INSERT") Then
                    ' ExecuteScalar returns an Object holding the new identity, which is converted
                    ' implicitly into iTaskUID. From here on the task counts as existing, so a
                    ' later save with this value takes the UPDATE branch.
                    iTaskUID = cmd.ExecuteScalar
                Else
                    cmd.Parameters.AddWithValue("@UID", iTaskUID)
                    cmd.ExecuteNonQuery()
                End If
            Catch ex As Exception
                ' When the task row fails, nothing below runs. The field rows, the view and the
                ' group list keep their previous state, and after a failed insert iTaskUID keeps
                ' its old value.
                MsgBox(ex.Message)
                Return False
            End Try
        End Using
        ' After a successful insert or update, iTaskUID refers to a real row, so the field rows
        ' are rewritten on every save. With an empty grid, the DELETE runs alone and the task is
        ' left with no field rows.
        If iTaskUID > -1 Then
            ' The old rows are deleted and the grid rows re-inserted in one batch on one command.
            ' Under the transaction below, the delete and the inserts succeed or fail together.
            sqlText = "DELETE FROM TASK_FIELDS WHERE TASKUID=" & iTaskUID & ";" & vbCrLf
            Using cmdInsertFields As New SqlCommand
                ' Each grid row gets its own parameter names, suffixed with the row's index, so
                ' any number of rows can share one batch without name clashes. With two rows, for
                ' example, the batch binds @TABLE_NAME_0 and @TABLE_NAME_1, and likewise for every
                ' other column.
                For Each dgrField As DataGridViewRow In flxFields.Rows
                    sqlText &= "INSERT INTO [TASK_FIELDS]([TASKUID],[TABLE_NAME],[FIELD_NAME],[DATA_TYPE],[OPERATOR],[MINVALUE],[MAXVALUE])"
                    sqlText &= " VALUES (" & iTaskUID & ", @TABLE_NAME_" & dgrField.Index & ", @FIELD_NAME_" & dgrField.Index & ", @DATA_TYPE_" & dgrField.Index & ", @OPERATOR_" & dgrField.Index & ", @MINVALUE_" & dgrField.Index & ", @MAXVALUE_" & dgrField.Index & ")" & vbCrLf
                    ' Convert.ToString turns an empty cell, whether Nothing or DBNull, into an
                    ' empty string. Every field column is therefore written as text and none as
                    ' NULL.
                    cmdInsertFields.Parameters.AddWithValue("@TABLE_NAME_" & dgrField.Index, Convert.ToString(dgrField.Cells(colFieldTable.Index).Value))
                    cmdInsertFields.Parameters.AddWithValue("@FIELD_NAME_" & dgrField.Index, Convert.ToString(dgrField.Cells(colFieldName.Index).Value))
                    cmdInsertFields.Parameters.AddWithValue("@DATA_TYPE_" & dgrField.Index, Convert.ToString(dgrField.Cells(colFieldDataType.Index).Value))
                    cmdInsertFields.Parameters.AddWithValue("@OPERATOR_" & dgrField.Index, Convert.ToString(dgrField.Cells(colFieldOperator.Index).Value))
                    cmdInsertFields.Parameters.AddWithValue("@MINVALUE_" & dgrField.Index, Convert.ToString(dgrField.Cells(colFieldMin.Index).Value))
                    cmdInsertFields.Parameters.AddWithValue("@MAXVALUE_" & dgrField.Index, Convert.ToString(dgrField.Cells(colFieldMax.Index).Value))
                Next
                Dim tranFields As SqlTransaction = Nothing
                Try
                    cmdInsertFields.Connection = cnLocal
                    cmdInsertFields.CommandText = sqlText
                    ' The transaction starts only after the batch text is complete. The command
                    ' must be given the transaction before executing, because SqlClient refuses to
                    ' run a command on a connection with a pending transaction unless the command
                    ' carries it.
                    tranFields = cnLocal.BeginTransaction()
                    cmdInsertFields.Transaction = tranFields
                    cmdInsertFields.ExecuteNonQuery()
                    tranFields.Commit()
                Catch ex As Exception
                    ' An error here rolls back the field batch, so the previous field rows stay.
                    ' The task row is already saved.
                    If tranFields IsNot Nothing AndAlso tranFields.Connection IsNot Nothing Then tranFields.Rollback()
                    ' The guard before the rollback is needed in two cases. tranFields is Nothing
                    ' if BeginTransaction itself failed, and a SqlTransaction already ended on the
                    ' server reports Nothing for Connection, where calling Rollback would throw.
                    MsgBox(ex.Message)
                    Return False
                End Try
            End Using
        End If
        ' The view is built from the custom query when the box is checked, otherwise from the
        ' generated text in txtAutoSQL. Either way it receives the UID saved above, which is why
        ' this step follows the row writes.
        If ckUseCustomSQL.Checked Then
            CreateTaskView(iTaskUID, txtCustomSQL.Text)
        Else
            CreateTaskView(iTaskUID, txtAutoSQL.Text)
        End If
        ' The generated text is kept with the task: Transmit Claims runs it as RESULTS_SQL.
        Using cmdResultsSQL As New SqlCommand("UPDATE TASKS SET RESULTS_SQL=@RESULTS_SQL WHERE UID=@UID", cnLocal)
            ' RESULTS_SQL takes txtAutoSQL even when the view was built from the custom query.
            cmdResultsSQL.Parameters.AddWithValue("@RESULTS_SQL", txtAutoSQL.Text)
            cmdResultsSQL.Parameters.AddWithValue("@UID", iTaskUID)
            ' A failure here is only shown. The function still reloads the group and returns True,
            ' with the task row and its field rows already saved.
            Try
                cmdResultsSQL.ExecuteNonQuery()
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Using
        ' The group is reloaded last, so the list reflects the row just written, including a newly
        ' inserted task.
        Call LoadTaskGroup()
        Return True
    End Function
#End Region

End Class
