' Handles change events from the case form's insurance, provider, claim-detail and authorization
' editors. Each of the three insurer lookups (primary, secondary and tertiary) recalculates the
' auto Q code. It then reloads its section's plan dropdown from INSURANCE_PLANS through the shared
' cnLocal connection. Finally it copies the insurer's name, type and group name from the in-memory
' tblInsurance into that section's fields and group caption. Most other handlers only copy
' blnCanSave into cmdSave.Enabled, so an edit re-applies the form's current save permission. The
' authorization editors enable cmdAuthOK, and the allowed-visits and allowed-amount handlers
' recompute the remaining counts from the used values already on screen.
Imports System.Data.SqlClient

Partial Public Class frmCase
    Inherits System.Windows.Forms.Form

    'insurers/plan changes
    Private Sub lupCasePrimaryInsurance_EditValueChanged(sender As Object, e As EventArgs) Handles lupCasePrimaryInsurance.EditValueChanged
        ' Runs before any validation, so the auto Q code is recalculated even when the insurer is
        ' cleared or the plan query later fails.
        RecalcAutoQCode()
        ' Emptying the plan list before checking the new value means a non-numeric value or a
        ' value of -1 or below leaves no plans to pick, and plans from the previous insurer never
        ' carry over.
        Me.cboCasePrimaryPlan.Properties.Items.Clear()
        ' Resets the caption to its base text first, so a stale insurer name is removed whenever
        ' the new value has no matching row in tblInsurance. The name suffix is added back further
        ' down only when a row is found.
        lcgPrimaryInsurance.Text = "1. Primary Insurance"
        ' IsNumeric screens out Nothing, DBNull and empty text before the numeric comparison. That
        ' comparison is late-bound on the Object EditValue, and any value of -1 or below is
        ' treated as "no insurer".
        If IsNumeric(Me.lupCasePrimaryInsurance.EditValue) Then
            If Me.lupCasePrimaryInsurance.EditValue > -1 Then
                ' Lists every plan name stored for the chosen insurer. The command uses cnLocal as
                ' it stands and does not open it, so the connection must already be open. If it is
                ' closed, ExecuteReader throws, and the Catch below handles that.
                Using cmdPlans As New SqlCommand("SELECT NAME " &
                                                                 "FROM INSURANCE_PLANS " &
                                                                 "WHERE INSURANCE_UID = @UID", cnLocal)
                    ' AddWithValue infers the SQL parameter type from the runtime type of
                    ' EditValue, whatever the lookup's key value happens to be.
                    cmdPlans.Parameters.AddWithValue("@UID", lupCasePrimaryInsurance.EditValue)
                    Try
                        ' The reader is disposed by Using before tblInsurance is consulted, so the
                        ' connection is free again by the time the rest of the handler runs.
                        Using readerPlans As SqlDataReader = cmdPlans.ExecuteReader()
                            While readerPlans.Read()
                                cboCasePrimaryPlan.Properties.Items.Add(readerPlans(0).ToString())
                            End While
                        End Using
                    Catch ex As Exception
                        ' On any query or read failure the message is shown and the handler exits.
                        ' This skips the name, type and group-name fill and the cmdSave update at
                        ' the end. Plans read before the error remain in the list.
                        MsgBox(ex.Message)
                        Exit Sub
                    End Try
                End Using

                ' The filter is built by concatenation, which is workable because the value has
                ' already passed IsNumeric. For example, an EditValue of 12 gives the filter
                ' "UID=12". Only the first matching row is used.
                Dim rowsIns() As DataRow = tblInsurance.Select("UID=" & lupCasePrimaryInsurance.EditValue)
                If rowsIns.Length > 0 Then
                    lcgPrimaryInsurance.Text = "1. Primary Insurance - " & rowsIns(0)("NAME")
                    ' Only the name, insurance type and group name are filled from the insurer
                    ' record. The plan, member ID, group ID and dates are left as the user entered
                    ' them.
                    Me.txtCasePrimaryInsuranceName.Text = rowsIns(0)("NAME")
                    ' Assigning the type and group name raises those editors' own EditValueChanged
                    ' handlers, which set cmdSave.Enabled again before the final line here.
                    Me.lupCasePrimaryInsType.EditValue = rowsIns(0)("INSURANCE_TYPE")
                    Me.txtCasePrimaryGroupName.EditValue = rowsIns(0)("Group_Name")
                End If
            End If
        End If

        ' Reached only when the plan query succeeded, or when no query ran because no insurer was
        ' chosen.
        cmdSave.Enabled = blnCanSave
    End Sub
    ''' <summary>
    ''' One handler serves all three plan combos through its Handles list, so a new plan editor only
    ''' needs to be appended to that list.
    ''' </summary>
    Private Sub cboCasePrimaryPlan_EditValueChanged(sender As Object, e As EventArgs) Handles cboCasePrimaryPlan.EditValueChanged, cboCaseSecondaryPlan.EditValueChanged, cboCaseTertiaryPlan.EditValueChanged
        cmdSave.Enabled = blnCanSave
    End Sub
    ''' <summary>
    ''' Like the handlers after it, this reads blnCanSave rather than computing it. An edit
    ''' therefore enables Save only when that flag is already True, and disables Save if the flag is
    ''' False.
    ''' </summary>
    Private Sub txtCasePrimaryID_EditValueChanged(sender As Object, e As EventArgs) Handles txtCasePrimaryID.EditValueChanged
        cmdSave.Enabled = blnCanSave
    End Sub
    Private Sub lupCasePrimaryInsType_EditValueChanged(sender As Object, e As EventArgs) Handles lupCasePrimaryInsType.EditValueChanged
        cmdSave.Enabled = blnCanSave
    End Sub
    Private Sub txtCasePrimaryGroupID_EditValueChanged(sender As Object, e As EventArgs) Handles txtCasePrimaryGroupID.EditValueChanged
        cmdSave.Enabled = blnCanSave
    End Sub
    Private Sub txtCasePrimaryGroupName_EditValueChanged(sender As Object, e As EventArgs) Handles txtCasePrimaryGroupName.EditValueChanged
        cmdSave.Enabled = blnCanSave
    End Sub
    Private Sub dtpCasePrimaryIssueDate_EditValueChanged(sender As Object, e As EventArgs) Handles dtpCasePrimaryIssueDate.EditValueChanged
        cmdSave.Enabled = blnCanSave
    End Sub
    Private Sub dtpCasePrimaryExpiration_EditValueChanged(sender As Object, e As EventArgs) Handles dtpCasePrimaryExpiration.EditValueChanged
        cmdSave.Enabled = blnCanSave
    End Sub
    Private Sub txtCasePrimaryClaimNumber_EditValueChanged(sender As Object, e As EventArgs) Handles txtCasePrimaryClaimNumber.EditValueChanged
        cmdSave.Enabled = blnCanSave
    End Sub
    Private Sub txtCasePrimaryAuth_EditValueChanged(sender As Object, e As EventArgs) Handles txtCasePrimaryAuth.EditValueChanged
        cmdSave.Enabled = blnCanSave
    End Sub
    Private Sub chkCasePrimaryAutoBill_CheckedChanged(sender As Object, e As EventArgs) Handles chkCasePrimaryAutoBill.CheckedChanged
        cmdSave.Enabled = blnCanSave
    End Sub
    Private Sub cboCasePrimaryAcceptAssignment_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboCasePrimaryAcceptAssignment.SelectedIndexChanged
        cmdSave.Enabled = blnCanSave
    End Sub
    Private Sub lupCasePriSubscriberPatient_EditValueChanged(sender As Object, e As EventArgs) Handles lupCasePrimarySubscriberPatient.EditValueChanged
        cmdSave.Enabled = blnCanSave
    End Sub
    Private Sub lupCasePriSubscriberGuarantor_EditValueChanged(sender As Object, e As EventArgs) Handles lupCasePrimarySubscriberGuarantor.EditValueChanged
        cmdSave.Enabled = blnCanSave
    End Sub
    ''' <summary>
    ''' Mirrors the primary insurer handler step for step, but with the secondary controls. A change
    ''' to one of the three insurer handlers has to be repeated in the other two.
    ''' </summary>
    Private Sub lupCaseSecondaryIns_EditValueChanged(sender As Object, e As EventArgs) Handles lupCaseSecondaryIns.EditValueChanged
        RecalcAutoQCode()
        Me.cboCaseSecondaryPlan.Properties.Items.Clear()
        lcgSecondaryInsurance.Text = "2. Secondary Insurance"
        If IsNumeric(Me.lupCaseSecondaryIns.EditValue) Then
            ' The same -1 threshold as the primary handler decides whether a secondary insurer
            ' counts as selected.
            If Me.lupCaseSecondaryIns.EditValue > -1 Then
                Using cmdPlans As New SqlCommand("SELECT NAME " &
                                                                 "FROM INSURANCE_PLANS " &
                                                                 "WHERE INSURANCE_UID = @UID", cnLocal)
                    cmdPlans.Parameters.AddWithValue("@UID", lupCaseSecondaryIns.EditValue)
                    Try
                        Using readerPlans As SqlDataReader = cmdPlans.ExecuteReader()
                            While readerPlans.Read()
                                cboCaseSecondaryPlan.Properties.Items.Add(readerPlans(0).ToString())
                            End While
                        End Using
                    Catch ex As Exception
                        ' As in the primary handler, a failed plan query returns before
                        ' tblInsurance is read and before cmdSave is updated.
                        MsgBox(ex.Message)
                        Exit Sub
                    End Try
                End Using

                ' Builds the same numeric UID filter against tblInsurance. Only the first matching
                ' row is used.
                Dim rowsIns() As DataRow = tblInsurance.Select("UID=" & lupCaseSecondaryIns.EditValue)
                If rowsIns.Length > 0 Then
                    ' The caption takes the insurer name, so the collapsed group still shows which
                    ' insurer is set.
                    lcgSecondaryInsurance.Text = "2. Secondary Insurance - " & rowsIns(0)("NAME")
                    Me.txtCaseSecondaryInsuranceName.Text = rowsIns(0)("NAME")
                    Me.lupCaseSecondaryInsType.EditValue = rowsIns(0)("INSURANCE_TYPE")
                    Me.txtCaseSecondaryGroupName.EditValue = rowsIns(0)("Group_Name")
                End If
            End If
        End If

        cmdSave.Enabled = blnCanSave
    End Sub
    ''' <summary>
    ''' The MSP reason editor is handled alongside the secondary section's fields and, like them,
    ''' only re-applies blnCanSave.
    ''' </summary>
    Private Sub lupCaseMSPReason_EditValueChanged(sender As Object, e As EventArgs) Handles lupCaseMSPReason.EditValueChanged
        cmdSave.Enabled = blnCanSave
    End Sub
    Private Sub txtCaseSecID_EditValueChanged(sender As Object, e As EventArgs) Handles txtCaseSecondaryID.EditValueChanged
        cmdSave.Enabled = blnCanSave
    End Sub
    Private Sub txtCaseSecGroupID_EditValueChanged(sender As Object, e As EventArgs) Handles txtCaseSecondaryGroupID.EditValueChanged
        cmdSave.Enabled = blnCanSave
    End Sub
    Private Sub txtCaseSecClaimNumber_EditValueChanged(sender As Object, e As EventArgs) Handles txtCaseSecondaryClaimNumber.EditValueChanged
        cmdSave.Enabled = blnCanSave
    End Sub
    Private Sub txtCaseSecGroupName_EditValueChanged(sender As Object, e As EventArgs) Handles txtCaseSecondaryGroupName.EditValueChanged
        cmdSave.Enabled = blnCanSave
    End Sub
    Private Sub dtpCaseSecIssueDate_EditValueChanged(sender As Object, e As EventArgs) Handles dtpCaseSecondaryIssueDate.EditValueChanged
        cmdSave.Enabled = blnCanSave
    End Sub
    Private Sub dtpCaseSecExpiration_EditValueChanged(sender As Object, e As EventArgs) Handles dtpCaseSecondaryExpiration.EditValueChanged
        cmdSave.Enabled = blnCanSave
    End Sub
    Private Sub txtCaseSecAuth_EditValueChanged(sender As Object, e As EventArgs) Handles txtCaseSecondaryAuth.EditValueChanged
        cmdSave.Enabled = blnCanSave
    End Sub
    Private Sub chkCaseSecAutoBill_CheckedChanged(sender As Object, e As EventArgs) Handles chkCaseSecondaryAutoBill.CheckedChanged
        cmdSave.Enabled = blnCanSave
    End Sub
    Private Sub cboCaseSecAcceptAssignment_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboCaseSecondaryAcceptAssignment.SelectedIndexChanged
        cmdSave.Enabled = blnCanSave
    End Sub
    Private Sub lupCaseSecSubscriberGuarantor_EditValueChanged(sender As Object, e As EventArgs) Handles lupCaseSecondarySubscriberGuarantor.EditValueChanged
        cmdSave.Enabled = blnCanSave
    End Sub
    Private Sub lupCaseSecSubscriberPatient_EditValueChanged(sender As Object, e As EventArgs) Handles lupCaseSecondarySubscriberPatient.EditValueChanged
        cmdSave.Enabled = blnCanSave
    End Sub
    ''' <summary>
    ''' Tertiary counterpart of the primary and secondary insurer handlers. Its name field is
    ''' txtCaseTertiaryInsName rather than the longer naming used in the other two sections.
    ''' </summary>
    Private Sub lupCaseTertiaryIns_EditValueChanged(sender As Object, e As EventArgs) Handles lupCaseTertiaryIns.EditValueChanged
        RecalcAutoQCode()
        Me.cboCaseTertiaryPlan.Properties.Items.Clear()
        lcgTertiaryInsurance.Text = "3. Tertiary Insurance"
        If IsNumeric(Me.lupCaseTertiaryIns.EditValue) Then
            If Me.lupCaseTertiaryIns.EditValue > -1 Then
                Using cmdPlans As New SqlCommand("SELECT NAME " &
                                                                 "FROM INSURANCE_PLANS " &
                                                                 "WHERE INSURANCE_UID = @UID", cnLocal)
                    cmdPlans.Parameters.AddWithValue("@UID", lupCaseTertiaryIns.EditValue)
                    Try
                        Using readerPlans As SqlDataReader = cmdPlans.ExecuteReader()
                            While readerPlans.Read()
                                cboCaseTertiaryPlan.Properties.Items.Add(readerPlans(0).ToString())
                            End While
                        End Using
                    Catch ex As Exception
                        MsgBox(ex.Message)
                        Exit Sub
                    End Try
                End Using

                Dim rowsIns() As DataRow = tblInsurance.Select("UID=" & lupCaseTertiaryIns.EditValue)
                If rowsIns.Length > 0 Then
                    ' Same caption rule as the other sections: the base text was restored at the
                    ' top, and the name is appended only when a row is found.
                    lcgTertiaryInsurance.Text = "3. Tertiary Insurance - " & rowsIns(0)("NAME")
                    Me.txtCaseTertiaryInsName.Text = rowsIns(0)("NAME")
                    Me.lupCaseTertiaryInsType.EditValue = rowsIns(0)("INSURANCE_TYPE")
                    Me.txtCaseTertiaryGroupName.EditValue = rowsIns(0)("Group_Name")
                End If
            End If
        End If

        ' As in the other insurer handlers, this line is skipped when the plan query throws.
        cmdSave.Enabled = blnCanSave
    End Sub
    Private Sub txtCaseTerID_EditValueChanged(sender As Object, e As EventArgs) Handles txtCaseTertiaryID.EditValueChanged
        cmdSave.Enabled = blnCanSave
    End Sub
    ''' <summary>
    ''' Unlike the primary type editor, this one is also assigned by the tertiary insurer handler,
    ''' so it fires both on user edits and on insurer selection.
    ''' </summary>
    Private Sub lupCaseTerInsType_EditValueChanged(sender As Object, e As EventArgs) Handles lupCaseTertiaryInsType.EditValueChanged
        cmdSave.Enabled = blnCanSave
    End Sub
    Private Sub txtCaseTerGroupID_EditValueChanged(sender As Object, e As EventArgs) Handles txtCaseTertiaryGroupID.EditValueChanged
        cmdSave.Enabled = blnCanSave
    End Sub
    Private Sub txtCaseTerGroupName_EditValueChanged(sender As Object, e As EventArgs) Handles txtCaseTertiaryGroupName.EditValueChanged
        cmdSave.Enabled = blnCanSave
    End Sub
    Private Sub dtpCaseTerIssueDate_EditValueChanged(sender As Object, e As EventArgs) Handles dtpCaseTertiaryIssueDate.EditValueChanged
        cmdSave.Enabled = blnCanSave
    End Sub
    Private Sub dtpCaseTerExpiration_EditValueChanged(sender As Object, e As EventArgs) Handles dtpCaseTertiaryExpiration.EditValueChanged
        cmdSave.Enabled = blnCanSave
    End Sub
    Private Sub txtCaseTerClaimNumber_EditValueChanged(sender As Object, e As EventArgs) Handles txtCaseTertiaryClaimNumber.EditValueChanged
        cmdSave.Enabled = blnCanSave
    End Sub
    Private Sub txtCaseTerAuth_EditValueChanged(sender As Object, e As EventArgs) Handles txtCaseTertiaryAuth.EditValueChanged
        cmdSave.Enabled = blnCanSave
    End Sub
    Private Sub chkCaseTerAutoBill_CheckedChanged(sender As Object, e As EventArgs) Handles chkCaseTertiaryAutoBill.CheckedChanged
        cmdSave.Enabled = blnCanSave
    End Sub
    Private Sub cboCaseTerAcceptAssignment_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboCaseTertiaryAcceptAssignment.SelectedIndexChanged
        cmdSave.Enabled = blnCanSave
    End Sub
    Private Sub lupCaseTerSubscriberGuarantor_EditValueChanged(sender As Object, e As EventArgs) Handles lupCaseTertiarySubscriberGuarantor.EditValueChanged
        cmdSave.Enabled = blnCanSave
    End Sub
    Private Sub lupCaseTerSubscriberPatient_EditValueChanged(sender As Object, e As EventArgs) Handles lupCaseTertiarySubscriberPatient.EditValueChanged
        cmdSave.Enabled = blnCanSave
    End Sub


    ''' <summary>
    ''' Employer, provider, facility, attorney and referral lookups below carry no lookup logic of
    ''' their own. Each only refreshes the Save button from blnCanSave.
    ''' </summary>
    Private Sub lupCaseEmployer_EditValueChanged(sender As Object, e As EventArgs) Handles lupCaseEmployer.EditValueChanged
        cmdSave.Enabled = blnCanSave
    End Sub
    Private Sub lupRPEmployer_EditValueChanged(sender As Object, e As EventArgs) Handles lupRPEmployer.EditValueChanged
        cmdSave.Enabled = blnCanSave
    End Sub
    ''' <summary>
    ''' The value the user picks here is not validated or cross-checked against the facility or
    ''' other providers in this handler.
    ''' </summary>
    Private Sub lupCaseDefaultProvider_EditValueChanged(sender As Object, e As EventArgs) Handles lupCaseDefaultProvider.EditValueChanged
        cmdSave.Enabled = blnCanSave
    End Sub
    Private Sub lupCaseFacility_EditValueChanged(sender As Object, e As EventArgs) Handles lupCaseFacility.EditValueChanged
        cmdSave.Enabled = blnCanSave
    End Sub
    Private Sub lupCaseSupervisingProvider_EditValueChanged(sender As Object, e As EventArgs) Handles lupCaseSupervisingProvider.EditValueChanged
        cmdSave.Enabled = blnCanSave
    End Sub
    Private Sub lupCaseReferringPatient_EditValueChanged(sender As Object, e As EventArgs) Handles lupCaseReferringPatient.EditValueChanged
        cmdSave.Enabled = blnCanSave
    End Sub
    Private Sub lupCaseAttorney_EditValueChanged(sender As Object, e As EventArgs) Handles lupCaseAttorney.EditValueChanged
        cmdSave.Enabled = blnCanSave
    End Sub
    Private Sub lupCasePurchasedServiceProvider_EditValueChanged(sender As Object, e As EventArgs) Handles lupCasePurchasedServiceProvider.EditValueChanged
        cmdSave.Enabled = blnCanSave
    End Sub
    Private Sub lupCaseOrderingProvider_EditValueChanged(sender As Object, e As EventArgs) Handles lupCaseOrderingProvider.EditValueChanged
        cmdSave.Enabled = blnCanSave
    End Sub
    Private Sub lupCaseoperatingProvider_EditValueChanged(sender As Object, e As EventArgs) Handles lupCaseoperatingProvider.EditValueChanged
        cmdSave.Enabled = blnCanSave
    End Sub
    Private Sub lupCaseReferringProvider_EditValueChanged(sender As Object, e As EventArgs) Handles lupCaseReferringProvider.EditValueChanged
        cmdSave.Enabled = blnCanSave
    End Sub
    ''' <summary>
    ''' The PCP and referring-provider date editors follow the same pattern. No ordering between
    ''' referral, last-seen and next-visit dates is enforced here.
    ''' </summary>
    Private Sub dtpCasePCPDLS_EditValueChanged(sender As Object, e As EventArgs) Handles dtpCasePCPDLS.EditValueChanged
        cmdSave.Enabled = blnCanSave
    End Sub
    Private Sub dtpCaseReferringDateLastSeen_EditValueChanged(sender As Object, e As EventArgs) Handles dtpCaseReferringDateLastSeen.EditValueChanged
        cmdSave.Enabled = blnCanSave
    End Sub
    Private Sub dtpCasePCPReferralDate_EditValueChanged(sender As Object, e As EventArgs) Handles dtpCasePCPReferralDate.EditValueChanged
        cmdSave.Enabled = blnCanSave
    End Sub
    Private Sub dtpCaseReferringReferralDate_EditValueChanged(sender As Object, e As EventArgs) Handles dtpCaseReferringReferralDate.EditValueChanged
        cmdSave.Enabled = blnCanSave
    End Sub
    Private Sub dtpCasePCPDNV_EditValueChanged(sender As Object, e As EventArgs) Handles dtpCasePCPDNV.EditValueChanged
        cmdSave.Enabled = blnCanSave
    End Sub
    Private Sub dtpCaseReferringDNV_EditValueChanged(sender As Object, e As EventArgs) Handles dtpCaseReferringDNV.EditValueChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    ''' <summary>
    ''' Claim-detail combos are hooked to SelectedIndexChanged rather than EditValueChanged. Any
    ''' selection change re-applies blnCanSave in the same way as the text and date editors.
    ''' </summary>
    Private Sub cboCaseBenefitsAssignmentIndicator_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboCaseBenefitsAssignmentIndicator.SelectedIndexChanged
        cmdSave.Enabled = blnCanSave
    End Sub
    Private Sub cboCaseReleaseOfInformationAuthorized_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboCaseReleaseOfInformationAuthorized.SelectedIndexChanged
        cmdSave.Enabled = blnCanSave
    End Sub
    Private Sub cboEPSDT_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboEPSDT.SelectedIndexChanged
        cmdSave.Enabled = blnCanSave
    End Sub
    Private Sub chkCaseFamilyPlanning_CheckedChanged(sender As Object, e As EventArgs) Handles chkCaseFamilyPlanning.CheckedChanged
        cmdSave.Enabled = blnCanSave
    End Sub
    Private Sub cboCaseEmploymentStatus_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboCaseEmploymentStatus.SelectedIndexChanged
        cmdSave.Enabled = blnCanSave
    End Sub
    Private Sub cboCaseStudentStatus_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboCaseStudentStatus.SelectedIndexChanged
        cmdSave.Enabled = blnCanSave
    End Sub
    Private Sub cboCaseAccidentType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboCaseAccidentType.SelectedIndexChanged
        cmdSave.Enabled = blnCanSave
    End Sub
    ''' <summary>
    ''' The accident state is taken as typed. No format or length check happens in this handler.
    ''' </summary>
    Private Sub txtCaseAccidentState_EditValueChanged(sender As Object, e As EventArgs) Handles txtCaseAccidentState.EditValueChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub cboCaseSpecialProgramCode_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboCaseSpecialProgramCode.SelectedIndexChanged
        cmdSave.Enabled = blnCanSave
    End Sub
    ''' <summary>
    ''' The months-treated spin editor only re-applies the save permission; its value is not
    ''' range-checked here.
    ''' </summary>
    Private Sub udCaseMonthsTreated_EditValueChanged(sender As Object, e As EventArgs) Handles udCaseMonthsTreated.EditValueChanged
        cmdSave.Enabled = blnCanSave
    End Sub
    Private Sub cboCaseReturnToWorkType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboCaseReturnToWorkType.SelectedIndexChanged
        cmdSave.Enabled = blnCanSave
    End Sub
    Private Sub txtCaseSurgicalProcedure_EditValueChanged(sender As Object, e As EventArgs) Handles txtCaseSurgicalProcedure.EditValueChanged
        cmdSave.Enabled = blnCanSave
    End Sub
    ''' <summary>
    ''' The birth weight and its units are separate editors, and neither handler converts or checks
    ''' the other's value.
    ''' </summary>
    Private Sub txtCaseBirthWeight_EditValueChanged(sender As Object, e As EventArgs) Handles txtCaseBirthWeight.EditValueChanged
        cmdSave.Enabled = blnCanSave
    End Sub
    Private Sub cboCaseBirthWeightUnits_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboCaseBirthWeightUnits.SelectedIndexChanged
        cmdSave.Enabled = blnCanSave
    End Sub
    Private Sub dtpCaseSurgeryDate_EditValueChanged(sender As Object, e As EventArgs) Handles dtpCaseSurgeryDate.EditValueChanged
        cmdSave.Enabled = blnCanSave
    End Sub
    Private Sub txtCaseBillingCategoryCode_EditValueChanged(sender As Object, e As EventArgs) Handles txtCaseBillingCategoryCode.EditValueChanged
        cmdSave.Enabled = blnCanSave
    End Sub
    Private Sub dtpCaseLastVisit_EditValueChanged(sender As Object, e As EventArgs) Handles dtpCaseLastVisit.EditValueChanged
        cmdSave.Enabled = blnCanSave
    End Sub
    ''' <summary>
    ''' The token editor raises SelectedItemsChanged with ListChangedEventArgs whenever a spinal
    ''' condition code is added or removed. Either way the Save button is refreshed.
    ''' </summary>
    Private Sub tknCaseSpinalConditionCodes_SelectedItemsChanged(sender As Object, e As System.ComponentModel.ListChangedEventArgs) Handles tknCaseSpinalConditionCodes.SelectedItemsChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub txtWarning1_EditValueChanged(sender As Object, e As EventArgs)
        cmdSave.Enabled = blnCanSave
    End Sub
    Private Sub txtWarning2_EditValueChanged(sender As Object, e As EventArgs)
        cmdSave.Enabled = blnCanSave
    End Sub
    Private Sub txtWarning3_EditValueChanged(sender As Object, e As EventArgs)
        cmdSave.Enabled = blnCanSave
    End Sub
    Private Sub txtWarning4_EditValueChanged(sender As Object, e As EventArgs)
        cmdSave.Enabled = blnCanSave
    End Sub
    Private Sub txtWarning5_EditValueChanged(sender As Object, e As EventArgs)
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub txtNoteReminderCode_EditValueChanged(sender As Object, e As EventArgs)
        cmdSave.Enabled = blnCanSave
    End Sub
    Private Sub txtImageReminder_EditValueChanged(sender As Object, e As EventArgs)
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub txtArStatusCode_EditValueChanged(sender As Object, e As EventArgs)
        cmdSave.Enabled = blnCanSave
    End Sub
    ''' <summary>
    ''' The date of death re-applies the save permission like the other date editors. It does not
    ''' change any other field on the form.
    ''' </summary>
    Private Sub dtpDateOfDeath_EditValueChanged(sender As Object, e As EventArgs) Handles dtpDateOfDeath.EditValueChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    ''' <summary>
    ''' Leaves authorization editing by collapsing Panel2 and showing Panel1 again. Nothing is
    ''' written back here, and the editor fields keep whatever values they held.
    ''' </summary>
    Private Sub cmdAuthCancel_Click(sender As Object, e As EventArgs) Handles cmdAuthCancel.Click
        splitAuths.Panel2Collapsed = True
        splitAuths.Panel1Collapsed = False
    End Sub

    ''' <summary>
    ''' Any edit to an authorization field enables OK. None of these handlers disables it again, so
    ''' it stays enabled even if the edit is undone.
    ''' </summary>
    Private Sub txtAuthNumber_EditValueChanged(sender As Object, e As EventArgs) Handles txtAuthNumber.EditValueChanged
        cmdAuthOK.Enabled = True
    End Sub
    Private Sub cboAuthInsurance_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboAuthInsurance.SelectedIndexChanged
        cmdAuthOK.Enabled = True
    End Sub
    Private Sub txtAuthNote_EditValueChanged(sender As Object, e As EventArgs) Handles txtAuthNote.EditValueChanged
        cmdAuthOK.Enabled = True
    End Sub
    Private Sub dtpAuthExpires_EditValueChanged(sender As Object, e As EventArgs) Handles dtpAuthExpires.EditValueChanged
        cmdAuthOK.Enabled = True
    End Sub
    ''' <summary>
    ''' Recomputes the three remaining counters from the allowed count and the used counts shown.
    ''' For example, 20 allowed with 5 visits, 7 appointments and 3 billings used gives 15, 13 and
    ''' 17 remaining.
    ''' </summary>
    Private Sub udAuthVisitsAllowed_EditValueChanged(sender As Object, e As EventArgs) Handles udAuthVisitsAllowed.EditValueChanged

        ' All four counts start at zero, so a blank or non-numeric used field counts as nothing
        ' used and its remaining value equals the allowed count.
        Dim intAllowed As Integer = 0
        Dim intUsedVisits As Integer = 0
        Dim intUsedAppts As Integer = 0
        Dim intUsedBilled As Integer = 0

        If IsNumeric(Me.udAuthVisitsAllowed.Value) Then
            ' Convert.ToInt32 rounds a fractional Decimal to the nearest integer, with ties going
            ' to the even number, so 2.5 becomes 2.
            intAllowed = Convert.ToInt32(Me.udAuthVisitsAllowed.Value)
        End If

        If IsNumeric(Me.txtAuthVisitsUsed.Text) Then
            ' The text is converted to Integer by implicit VB conversion, so "7.6" passes
            ' IsNumeric and becomes 8. A number beyond Integer range also passes IsNumeric but
            ' throws on conversion.
            intUsedVisits = Me.txtAuthVisitsUsed.Text
        End If

        If IsNumeric(Me.txtAuthApptsUsed.Text) Then
            intUsedAppts = Me.txtAuthApptsUsed.Text
        End If

        If IsNumeric(Me.txtAuthBillingsUsed.Text) Then
            intUsedBilled = Me.txtAuthBillingsUsed.Text
        End If

        ' Subtraction is not clamped, so the remaining count goes negative when more were used
        ' than allowed: 10 allowed and 12 appointments used shows -2.
        Me.txtAuthApptsRemaining.Text = intAllowed - intUsedAppts
        Me.txtAuthBillingsRemaining.Text = intAllowed - intUsedBilled
        Me.txtAuthVisitsRemaining.Text = intAllowed - intUsedVisits
        cmdAuthOK.Enabled = True
    End Sub
    ''' <summary>
    ''' Recomputes the remaining authorized amount in Decimal, so cents are kept exactly. For
    ''' example, allowed "500.00" with "125.50" used shows 374.50.
    ''' </summary>
    Private Sub txtAuthAllowedAmount_EditValueChanged(sender As Object, e As EventArgs) Handles txtAuthAllowedAmount.EditValueChanged

        ' Blank or non-numeric text leaves either amount at zero. A missing used amount therefore
        ' shows the whole allowed amount as remaining.
        Dim decAllowed As Decimal = 0
        Dim decUsedVisits As Decimal = 0

        If IsNumeric(Me.txtAuthAllowedAmount.Text) Then
            ' The text is converted to Decimal under the current culture, the same culture
            ' IsNumeric used to accept it.
            decAllowed = Me.txtAuthAllowedAmount.Text
        End If

        If IsNumeric(Me.txtAuthAmountUsed.Text) Then
            decUsedVisits = Me.txtAuthAmountUsed.Text
        End If

        ' Like the visit counters, the result can be negative when the used amount exceeds the
        ' allowed amount.
        Me.txtAuthAmountRemaining.Text = decAllowed - decUsedVisits
        cmdAuthOK.Enabled = True


        cmdAuthOK.Enabled = True
    End Sub


End Class
