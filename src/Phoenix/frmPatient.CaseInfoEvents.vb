' Event handlers for the case and authorization parts of the patient form. Changing the primary,
' secondary or tertiary insurance lookup refills that slot's plan combo from the INSURANCE_PLANS
' table over cnLocal. It then copies the name, type and group name from the in-memory tblInsurance
' row into the slot's editors and group caption. Almost every other case editor only calls
' EnableCaseSaveButton, so the save state is re-checked after each edit, while the warning and
' reminder handlers copy blnCanSave straight into cmdSave.Enabled. The authorization handlers
' enable cmdAuthOK on any edit and recompute the remaining visits and amount.
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors
Imports DevExpress.XtraLayout
Imports System.ComponentModel

Partial Public Class frmPatient
    Inherits System.Windows.Forms.Form

#Region "Case Info Events"

    ''' <summary>
    ''' Handles a change of the primary insurance. RecalcAutoQCode runs first, before any guard or
    ''' query, so it runs even when the selection is cleared, non-numeric or the plan query fails.
    ''' The name, type and group name editors are only ever overwritten here, never cleared, so they
    ''' keep their last values when the selection is emptied.
    ''' </summary>
    Private Sub lupCasePrimaryInsurance_EditValueChanged(sender As Object, e As EventArgs) Handles lupCasePrimaryInsurance.EditValueChanged
        RecalcAutoQCode()

        ' The plan list and caption are reset before the guards below, so a cleared or invalid
        ' selection leaves an empty plan list and the bare caption.
        cboCasePrimaryPlan.Properties.Items.Clear()   'clear the dll items

        lcgCase1Ins1.Text = "1. Primary Insurance"    'clear the group box caption

        ' A null, DBNull or text EditValue fails IsNumeric and skips both lookups, which keeps the
        ' numeric comparison and the filter string below from seeing bad input.
        If IsNumeric(lupCasePrimaryInsurance.EditValue) Then
            ' Values of -1 and below count as no insurance chosen. For example, -1 skips the
            ' lookups and leaves the reset list and caption in place.
            If lupCasePrimaryInsurance.EditValue > -1 Then
                ' The UID goes in as a parameter rather than as text in the SQL. The command runs
                ' on the shared cnLocal connection, so that connection must already be open when
                ' the event fires.
                Using iCmd As SqlCommand = New SqlCommand("SELECT NAME FROM INSURANCE_PLANS WHERE INSURANCE_UID = @UID", cnLocal)

                    iCmd.Parameters.AddWithValue("@UID", lupCasePrimaryInsurance.EditValue)

                    Try
                        ' The reader is disposed by Using even when Read throws, so cnLocal is
                        ' free for the next insurance change.
                        Using iRdr As SqlDataReader = iCmd.ExecuteReader
                            Do While iRdr.Read
                                ' Plan names are added in the order the reader returns them. A
                                ' NULL name becomes an empty entry, because DBNull.ToString gives
                                ' an empty string.
                                cboCasePrimaryPlan.Properties.Items.Add(iRdr.Item(0).ToString)
                            Loop
                        End Using
                    Catch ex As Exception
                        ' The query failure is shown to the user as its raw message.
                        MsgBox(ex.Message)
                        ' Leaving here skips the caption update and the closing
                        ' EnableCaseSaveButton call, so the save button keeps whatever state it
                        ' had before this change.
                        Exit Sub
                    End Try
                End Using

                ' The filter is built by concatenation, which is only sound because IsNumeric
                ' passed above. For example, EditValue 12 gives the expression "UID=12".
                Dim drIns() = tblInsurance.Select("UID=" & lupCasePrimaryInsurance.EditValue)
                If drIns.Length > 0 Then
                    ' Only the first matching row is used. With no match, the caption keeps the
                    ' bare text set above and the name fields stay as they were.
                    lcgCase1Ins1.Text = "1. Primary Insurance - " & drIns(0).Item("NAME")  'set the group box caption
                    txtCasePrimaryInsuranceName.Text = drIns(0).Item("NAME")   'set the insurance name
                    ' Setting the type lookup and the group name raises their own EditValueChanged
                    ' handlers below, so EnableCaseSaveButton also runs once for each of them.
                    lupCasePrimaryInsType.EditValue = drIns(0).Item("INSURANCE_TYPE")
                    txtCasePrimaryGroupName.EditValue = drIns(0).Item("Group_Name")
                End If
            End If
        End If
        ' Runs on every path except the query failure, so clearing the insurance also re-evaluates
        ' whether the case can be saved.
        EnableCaseSaveButton()
    End Sub

    ''' <summary>
    ''' One handler serves all three plan combos, so picking a plan in any slot re-checks the save
    ''' state. Refilling the items in the insurance handlers does not by itself change EditValue.
    ''' </summary>
    Private Sub cboCasePrimaryPlan_EditValueChanged(sender As Object, e As EventArgs) Handles cboCasePrimaryPlan.EditValueChanged, cboCaseSecondaryPlan.EditValueChanged, cboCaseTertiaryPlan.EditValueChanged
        EnableCaseSaveButton()
    End Sub

    ''' <summary>
    ''' From here to the secondary insurance handler, each primary-slot editor only re-evaluates the
    ''' save button. None of them changes other fields.
    ''' </summary>
    Private Sub txtCasePrimaryID_EditValueChanged(sender As Object, e As EventArgs) Handles txtCasePrimaryID.EditValueChanged
        EnableCaseSaveButton()
    End Sub

    Private Sub lupCasePrimaryInsType_EditValueChanged(sender As Object, e As EventArgs) Handles lupCasePrimaryInsType.EditValueChanged
        EnableCaseSaveButton()
    End Sub

    Private Sub txtCasePrimaryGroupID_EditValueChanged(sender As Object, e As EventArgs) Handles txtCasePrimaryGroupID.EditValueChanged
        EnableCaseSaveButton()
    End Sub

    Private Sub txtCasePrimaryGroupName_EditValueChanged(sender As Object, e As EventArgs) Handles txtCasePrimaryGroupName.EditValueChanged
        EnableCaseSaveButton()
    End Sub

    Private Sub dtpCasePrimaryIssueDate_EditValueChanged(sender As Object, e As EventArgs) Handles dtpCasePrimaryIssueDate.EditValueChanged
        EnableCaseSaveButton()
    End Sub

    Private Sub dtpCasePrimaryExpiration_EditValueChanged(sender As Object, e As EventArgs) Handles dtpCasePrimaryExpiration.EditValueChanged
        EnableCaseSaveButton()
    End Sub

    Private Sub txtCasePrimaryClaimNumber_EditValueChanged(sender As Object, e As EventArgs) Handles txtCasePrimaryClaimNumber.EditValueChanged
        EnableCaseSaveButton()
    End Sub

    Private Sub txtCasePrimaryAuth_EditValueChanged(sender As Object, e As EventArgs) Handles txtCasePrimaryAuth.EditValueChanged
        EnableCaseSaveButton()
    End Sub

    Private Sub chkCasePrimaryAutoBill_CheckedChanged(sender As Object, e As EventArgs) Handles chkCasePrimaryAutoBill.CheckedChanged
        EnableCaseSaveButton()
    End Sub

    Private Sub cboCasePrimaryAcceptAssignment_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboCasePrimaryAcceptAssignment.SelectedIndexChanged
        EnableCaseSaveButton()
    End Sub

    Private Sub lupCasePriSubscriberPatient_EditValueChanged(sender As Object, e As EventArgs) Handles lupCasePrimarySubscriberPatient.EditValueChanged
        EnableCaseSaveButton()
    End Sub

    Private Sub lupCasePriSubscriberGuarantor_EditValueChanged(sender As Object, e As EventArgs) Handles lupCasePrimarySubscriberGuarantor.EditValueChanged
        EnableCaseSaveButton()
    End Sub

    ''' <summary>
    ''' Handles a change of the secondary insurance in the same steps as the primary handler, but
    ''' with the secondary plan combo, the lcgCase1Ins2 caption and the secondary editors. A fix to
    ''' one of the three insurance handlers normally has to be repeated in the other two.
    ''' </summary>
    Private Sub lupCaseSecondaryIns_EditValueChanged(sender As Object, e As EventArgs) Handles lupCaseSecondaryIns.EditValueChanged
        RecalcAutoQCode()

        cboCaseSecondaryPlan.Properties.Items.Clear()   'clear the dll items

        lcgCase1Ins2.Text = "2. Secondary Insurance"    'clear the group box caption

        ' The same guards apply: a non-numeric value or one of -1 or below leaves the cleared plan
        ' list and the bare caption.
        If IsNumeric(lupCaseSecondaryIns.EditValue) Then
            If lupCaseSecondaryIns.EditValue > -1 Then
                Using iCmd As SqlCommand = New SqlCommand("SELECT NAME FROM INSURANCE_PLANS WHERE INSURANCE_UID = @UID", cnLocal)

                    iCmd.Parameters.AddWithValue("@UID", lupCaseSecondaryIns.EditValue)

                    Try
                        Using iRdr As SqlDataReader = iCmd.ExecuteReader
                            Do While iRdr.Read
                                cboCaseSecondaryPlan.Properties.Items.Add(iRdr.Item(0).ToString)
                            Loop
                        End Using
                    Catch ex As Exception
                        MsgBox(ex.Message)
                        ' As in the primary handler, a failed plan query exits before the caption,
                        ' the copied fields and the save-button check.
                        Exit Sub
                    End Try
                End Using

                ' Uses the same tblInsurance table as the primary slot, so all three slots read
                ' one shared list of insurers.
                Dim drIns() = tblInsurance.Select("UID=" & lupCaseSecondaryIns.EditValue)
                If drIns.Length > 0 Then
                    lcgCase1Ins2.Text = "2. Secondary Insurance - " & drIns(0).Item("NAME")  'set the group box caption
                    txtCaseSecondaryInsuranceName.Text = drIns(0).Item("NAME")   'set the insurance name
                    ' Writing the secondary type and group name can raise change events on those
                    ' editors, as it does for the primary slot.
                    lupCaseSecondaryInsType.EditValue = drIns(0).Item("INSURANCE_TYPE")
                    txtCaseSecondaryGroupName.EditValue = drIns(0).Item("Group_Name")
                End If
            End If

        End If
        EnableCaseSaveButton()
    End Sub

    ''' <summary>
    ''' Each handler from here to the tertiary insurance handler only calls EnableCaseSaveButton, so
    ''' the save-button rules are kept in that one method.
    ''' </summary>
    Private Sub lupCaseMSPReason_EditValueChanged(sender As Object, e As EventArgs) Handles lupCaseMSPReason.EditValueChanged
        EnableCaseSaveButton()
    End Sub

    Private Sub txtCaseSecID_EditValueChanged(sender As Object, e As EventArgs) Handles txtCaseSecondaryID.EditValueChanged
        EnableCaseSaveButton()
    End Sub

    Private Sub txtCaseSecGroupID_EditValueChanged(sender As Object, e As EventArgs) Handles txtCaseSecondaryGroupID.EditValueChanged
        EnableCaseSaveButton()
    End Sub

    Private Sub txtCaseSecClaimNumber_EditValueChanged(sender As Object, e As EventArgs) Handles txtCaseSecondaryClaimNumber.EditValueChanged
        EnableCaseSaveButton()
    End Sub

    Private Sub txtCaseSecGroupName_EditValueChanged(sender As Object, e As EventArgs) Handles txtCaseSecondaryGroupName.EditValueChanged
        EnableCaseSaveButton()
    End Sub

    Private Sub dtpCaseSecIssueDate_EditValueChanged(sender As Object, e As EventArgs) Handles dtpCaseSecondaryIssueDate.EditValueChanged
        EnableCaseSaveButton()
    End Sub

    Private Sub dtpCaseSecExpiration_EditValueChanged(sender As Object, e As EventArgs) Handles dtpCaseSecondaryExpiration.EditValueChanged
        EnableCaseSaveButton()
    End Sub

    Private Sub txtCaseSecAuth_EditValueChanged(sender As Object, e As EventArgs) Handles txtCaseSecondaryAuth.EditValueChanged
        EnableCaseSaveButton()
    End Sub

    Private Sub chkCaseSecAutoBill_CheckedChanged(sender As Object, e As EventArgs) Handles chkCaseSecondaryAutoBill.CheckedChanged
        EnableCaseSaveButton()
    End Sub

    Private Sub cboCaseSecAcceptAssignment_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboCaseSecondaryAcceptAssignment.SelectedIndexChanged
        EnableCaseSaveButton()
    End Sub

    Private Sub lupCaseSecSubscriberGuarantor_EditValueChanged(sender As Object, e As EventArgs) Handles lupCaseSecondarySubscriberGuarantor.EditValueChanged
        EnableCaseSaveButton()
    End Sub

    Private Sub lupCaseSecSubscriberPatient_EditValueChanged(sender As Object, e As EventArgs) Handles lupCaseSecondarySubscriberPatient.EditValueChanged
        EnableCaseSaveButton()
    End Sub

    ''' <summary>
    ''' Handles a change of the tertiary insurance in the same steps as the primary handler, using
    ''' the tertiary plan combo, the lcgCase1Ins3 caption and the tertiary editors.
    ''' </summary>
    Private Sub lupCaseTertiaryIns_EditValueChanged(sender As Object, e As EventArgs) Handles lupCaseTertiaryIns.EditValueChanged
        RecalcAutoQCode()

        cboCaseTertiaryPlan.Properties.Items.Clear()   'clear the dll items

        lcgCase1Ins3.Text = "3. Tertiary Insurance"    'clear the group box caption

        If IsNumeric(lupCaseTertiaryIns.EditValue) Then
            ' The same -1 cut-off as the other slots: -1 or below means no tertiary insurance is
            ' chosen.
            If lupCaseTertiaryIns.EditValue > -1 Then
                Using iCmd As SqlCommand = New SqlCommand("SELECT NAME FROM INSURANCE_PLANS WHERE INSURANCE_UID = @UID", cnLocal)

                    iCmd.Parameters.AddWithValue("@UID", lupCaseTertiaryIns.EditValue)

                    Try
                        Using iRdr As SqlDataReader = iCmd.ExecuteReader
                            Do While iRdr.Read
                                cboCaseTertiaryPlan.Properties.Items.Add(iRdr.Item(0).ToString)
                            Loop
                        End Using
                    Catch ex As Exception
                        MsgBox(ex.Message)
                        ' A failed plan query exits before the caption, the copied fields and the
                        ' save-button check, as in the other two slots.
                        Exit Sub
                    End Try
                End Using

                Dim drIns() = tblInsurance.Select("UID=" & lupCaseTertiaryIns.EditValue)
                If drIns.Length > 0 Then
                    lcgCase1Ins3.Text = "3. Tertiary Insurance - " & drIns(0).Item("NAME")  'set the group box caption
                    ' The insurance name, type and group name come from the first tblInsurance row
                    ' whose UID matches the selection.
                    txtCaseTertiaryInsName.Text = drIns(0).Item("NAME")   'set the insurance name
                    lupCaseTertiaryInsType.EditValue = drIns(0).Item("INSURANCE_TYPE")
                    txtCaseTertiaryGroupName.EditValue = drIns(0).Item("Group_Name")
                End If
            End If

        End If
        EnableCaseSaveButton()
    End Sub

    ''' <summary>
    ''' The tertiary-slot editors from here on each only re-evaluate the save button.
    ''' </summary>
    Private Sub txtCaseTerID_EditValueChanged(sender As Object, e As EventArgs) Handles txtCaseTertiaryID.EditValueChanged
        EnableCaseSaveButton()
    End Sub

    Private Sub lupCaseTerInsType_EditValueChanged(sender As Object, e As EventArgs) Handles lupCaseTertiaryInsType.EditValueChanged
        EnableCaseSaveButton()
    End Sub

    Private Sub txtCaseTerGroupID_EditValueChanged(sender As Object, e As EventArgs) Handles txtCaseTertiaryGroupID.EditValueChanged
        EnableCaseSaveButton()
    End Sub

    Private Sub txtCaseTerGroupName_EditValueChanged(sender As Object, e As EventArgs) Handles txtCaseTertiaryGroupName.EditValueChanged
        EnableCaseSaveButton()
    End Sub

    Private Sub dtpCaseTerIssueDate_EditValueChanged(sender As Object, e As EventArgs) Handles dtpCaseTertiaryIssueDate.EditValueChanged
        EnableCaseSaveButton()
    End Sub

    Private Sub dtpCaseTerExpiration_EditValueChanged(sender As Object, e As EventArgs) Handles dtpCaseTertiaryExpiration.EditValueChanged
        EnableCaseSaveButton()
    End Sub

    Private Sub txtCaseTerClaimNumber_EditValueChanged(sender As Object, e As EventArgs) Handles txtCaseTertiaryClaimNumber.EditValueChanged
        EnableCaseSaveButton()
    End Sub

    Private Sub txtCaseTerAuth_EditValueChanged(sender As Object, e As EventArgs) Handles txtCaseTertiaryAuth.EditValueChanged
        EnableCaseSaveButton()
    End Sub

    Private Sub chkCaseTerAutoBill_CheckedChanged(sender As Object, e As EventArgs) Handles chkCaseTertiaryAutoBill.CheckedChanged
        EnableCaseSaveButton()
    End Sub

    Private Sub cboCaseTerAcceptAssignment_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboCaseTertiaryAcceptAssignment.SelectedIndexChanged
        EnableCaseSaveButton()
    End Sub

    Private Sub lupCaseTerSubscriberGuarantor_EditValueChanged(sender As Object, e As EventArgs) Handles lupCaseTertiarySubscriberGuarantor.EditValueChanged
        EnableCaseSaveButton()
    End Sub

    Private Sub lupCaseTerSubscriberPatient_EditValueChanged(sender As Object, e As EventArgs) Handles lupCaseTertiarySubscriberPatient.EditValueChanged
        EnableCaseSaveButton()
    End Sub

    ''' <summary>
    ''' The employer, provider, facility, attorney and referral editors below each only call
    ''' EnableCaseSaveButton. Each editor needs its own handler for the save button to react to it.
    ''' </summary>
    Private Sub lupCaseEmployer_EditValueChanged(sender As Object, e As EventArgs) Handles lupCaseEmployer.EditValueChanged
        EnableCaseSaveButton()
    End Sub

    Private Sub lupRPEmployer_EditValueChanged(sender As Object, e As EventArgs) Handles lupRPEmployer.EditValueChanged
        EnableCaseSaveButton()
    End Sub

    Private Sub lupCaseDefaultProvider_EditValueChanged(sender As Object, e As EventArgs) Handles lupCaseDefaultProvider.EditValueChanged
        EnableCaseSaveButton()
    End Sub

    Private Sub lupCaseFacility_EditValueChanged(sender As Object, e As EventArgs) Handles lupCaseFacility.EditValueChanged
        EnableCaseSaveButton()
    End Sub

    Private Sub lupCaseSupervisingProvider_EditValueChanged(sender As Object, e As EventArgs) Handles lupCaseSupervisingProvider.EditValueChanged
        EnableCaseSaveButton()
    End Sub

    Private Sub lupCaseReferringPatient_EditValueChanged(sender As Object, e As EventArgs) Handles lupCaseReferringPatient.EditValueChanged
        EnableCaseSaveButton()
    End Sub

    Private Sub lupCaseAttorney_EditValueChanged(sender As Object, e As EventArgs) Handles lupCaseAttorney.EditValueChanged
        EnableCaseSaveButton()
    End Sub

    Private Sub lupCasePurchasedServiceProvider_EditValueChanged(sender As Object, e As EventArgs) Handles lupCasePurchasedServiceProvider.EditValueChanged
        EnableCaseSaveButton()
    End Sub

    Private Sub lupCaseOrderingProvider_EditValueChanged(sender As Object, e As EventArgs) Handles lupCaseOrderingProvider.EditValueChanged
        EnableCaseSaveButton()
    End Sub

    Private Sub lupCaseoperatingProvider_EditValueChanged(sender As Object, e As EventArgs) Handles lupCaseoperatingProvider.EditValueChanged
        EnableCaseSaveButton()
    End Sub

    Private Sub lupCaseReferringProvider_EditValueChanged(sender As Object, e As EventArgs) Handles lupCaseReferringProvider.EditValueChanged
        EnableCaseSaveButton()
    End Sub

    ''' <summary>
    ''' The date editors for the last-seen, referral and next-visit dates only re-check the save
    ''' state.
    ''' </summary>
    Private Sub dtpCasePCPDLS_EditValueChanged(sender As Object, e As EventArgs) Handles dtpCasePCPDLS.EditValueChanged
        EnableCaseSaveButton()
    End Sub

    Private Sub dtpCaseReferringDateLastSeen_EditValueChanged(sender As Object, e As EventArgs) Handles dtpCaseReferringDateLastSeen.EditValueChanged
        EnableCaseSaveButton()
    End Sub

    Private Sub dtpCasePCPReferralDate_EditValueChanged(sender As Object, e As EventArgs) Handles dtpCasePCPReferralDate.EditValueChanged
        EnableCaseSaveButton()
    End Sub

    Private Sub dtpCaseReferringReferralDate_EditValueChanged(sender As Object, e As EventArgs) Handles dtpCaseReferringReferralDate.EditValueChanged
        EnableCaseSaveButton()
    End Sub

    Private Sub dtpCasePCPDNV_EditValueChanged(sender As Object, e As EventArgs) Handles dtpCasePCPDNV.EditValueChanged
        EnableCaseSaveButton()
    End Sub

    Private Sub dtpCaseReferringDNV_EditValueChanged(sender As Object, e As EventArgs) Handles dtpCaseReferringDNV.EditValueChanged
        EnableCaseSaveButton()
    End Sub

    ''' <summary>
    ''' Indicator and status combos use SelectedIndexChanged, so they react to a change of the
    ''' chosen index, not to typed text.
    ''' </summary>
    Private Sub cboCaseBenefitsAssignmentIndicator_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboCaseBenefitsAssignmentIndicator.SelectedIndexChanged
        EnableCaseSaveButton()
    End Sub

    Private Sub cboCaseReleaseOfInformationAuthorized_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboCaseReleaseOfInformationAuthorized.SelectedIndexChanged
        EnableCaseSaveButton()
    End Sub

    Private Sub cboEPSDT_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboEPSDT.SelectedIndexChanged
        EnableCaseSaveButton()
    End Sub

    Private Sub chkCaseFamilyPlanning_CheckedChanged(sender As Object, e As EventArgs) Handles chkCaseFamilyPlanning.CheckedChanged
        EnableCaseSaveButton()
    End Sub

    Private Sub cboCaseEmploymentStatus_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboCaseEmploymentStatus.SelectedIndexChanged
        EnableCaseSaveButton()
    End Sub

    Private Sub cboCaseStudentStatus_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboCaseStudentStatus.SelectedIndexChanged
        EnableCaseSaveButton()
    End Sub

    Private Sub cboCaseAccidentType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboCaseAccidentType.SelectedIndexChanged
        EnableCaseSaveButton()
    End Sub

    Private Sub txtCaseAccidentState_EditValueChanged(sender As Object, e As EventArgs) Handles txtCaseAccidentState.EditValueChanged
        EnableCaseSaveButton()
    End Sub

    Private Sub cboCaseSpecialProgramCode_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboCaseSpecialProgramCode.SelectedIndexChanged
        EnableCaseSaveButton()
    End Sub

    ''' <summary>
    ''' The months-treated spin editor re-checks the save state on each value change, including each
    ''' click of the spin buttons.
    ''' </summary>
    Private Sub udCaseMonthsTreated_EditValueChanged(sender As Object, e As EventArgs) Handles udCaseMonthsTreated.EditValueChanged
        EnableCaseSaveButton()
    End Sub

    Private Sub cboCaseReturnToWorkType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboCaseReturnToWorkType.SelectedIndexChanged
        EnableCaseSaveButton()
    End Sub

    Private Sub txtCaseSurgicalProcedure_EditValueChanged(sender As Object, e As EventArgs) Handles txtCaseSurgicalProcedure.EditValueChanged
        EnableCaseSaveButton()
    End Sub

    Private Sub txtCaseBirthWeight_EditValueChanged(sender As Object, e As EventArgs) Handles txtCaseBirthWeight.EditValueChanged
        EnableCaseSaveButton()
    End Sub

    Private Sub cboCaseBirthWeightUnits_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboCaseBirthWeightUnits.SelectedIndexChanged
        EnableCaseSaveButton()
    End Sub

    Private Sub dtpCaseSurgeryDate_EditValueChanged(sender As Object, e As EventArgs) Handles dtpCaseSurgeryDate.EditValueChanged
        EnableCaseSaveButton()
    End Sub

    Private Sub txtCaseBillingCategoryCode_EditValueChanged(sender As Object, e As EventArgs) Handles txtCaseBillingCategoryCode.EditValueChanged
        EnableCaseSaveButton()
    End Sub

    Private Sub dtpCaseLastVisit_EditValueChanged(sender As Object, e As EventArgs) Handles dtpCaseLastVisit.EditValueChanged
        EnableCaseSaveButton()
    End Sub

    ''' <summary>
    ''' The token editor reports through SelectedItemsChanged with ListChangedEventArgs, so adding
    ''' or removing any spinal condition code re-checks the save state.
    ''' </summary>
    Private Sub tknCaseSpinalConditionCodes_SelectedItemsChanged(sender As Object, e As ListChangedEventArgs) Handles tknCaseSpinalConditionCodes.SelectedItemsChanged
        EnableCaseSaveButton()
    End Sub

#End Region


    ''' <summary>
    ''' Unlike the case editors above, the warning handlers copy blnCanSave straight into
    ''' cmdSave.Enabled rather than calling EnableCaseSaveButton. An edit enables save only while
    ''' blnCanSave is True and disables it otherwise.
    ''' </summary>
    Private Sub txtWarning1_EditValueChanged(sender As Object, e As EventArgs)
        cmdSave.Enabled = blnCanSave
    End Sub

    ''' <summary>
    ''' Same rule as the first warning field: the save button follows blnCanSave.
    ''' </summary>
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

    ''' <summary>
    ''' The note reminder, image reminder and AR status code follow the same blnCanSave rule as the
    ''' warning fields.
    ''' </summary>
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
    ''' The date of death also sets the save button from blnCanSave alone, with no other case
    ''' checks.
    ''' </summary>
    Private Sub dtpDateOfDeath_EditValueChanged(sender As Object, e As EventArgs) Handles dtpDateOfDeath.EditValueChanged
        cmdSave.Enabled = blnCanSave
    End Sub

#Region "Authorizations"

    ''' <summary>
    ''' Closing the authorization editor collapses the second split panel. CollapsePanel is set
    ''' before Collapsed so the right panel is the one that folds away. Values typed into the editor
    ''' are not cleared here.
    ''' </summary>
    Private Sub cmdAuthCancel_Click(sender As Object, e As EventArgs) Handles cmdAuthCancel.Click
        splitAuths.CollapsePanel = SplitCollapsePanel.Panel2
        splitAuths.Collapsed = True
    End Sub


    ''' <summary>
    ''' Any edit to an authorization field enables OK. Nothing in these handlers ever turns it off
    ''' again.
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
    ''' Recomputes the three remaining counts from the allowed visits. Any field that is blank or
    ''' non-numeric counts as 0.
    ''' </summary>
    Private Sub udAuthVisitsAllowed_EditValueChanged(sender As Object, e As EventArgs) Handles udAuthVisitsAllowed.EditValueChanged
        Dim iAuthVisitsAllowed = 0  'the current authorized visits
        Dim iAuthVisitsUsed = 0   'the number of visits used
        Dim iAuthApptsUsed = 0   'the number of appointments used
        Dim iAuthBillingUsed = 0    'the number of billings

        ' Value is checked with IsNumeric before CInt, so an empty spin editor gives 0 allowed
        ' instead of a conversion error.
        If IsNumeric(udAuthVisitsAllowed.Value) Then
            iAuthVisitsAllowed = CInt(udAuthVisitsAllowed.Value)
        End If
        If IsNumeric(txtAuthVisitsUsed.Text) Then
            ' Numeric text is converted to Integer by implicit conversion, so fractional text such
            ' as "5.5" is rounded to a whole number.
            iAuthVisitsUsed = txtAuthVisitsUsed.Text
        End If
        If IsNumeric(txtAuthApptsUsed.Text) Then
            iAuthApptsUsed = txtAuthApptsUsed.Text
        End If
        If IsNumeric(txtAuthBillingsUsed.Text) Then
            iAuthBillingUsed = txtAuthBillingsUsed.Text
        End If

        ' Each remaining count is allowed minus used, with no lower bound. For example, allowed 20
        ' with visits 5, appointments 8 and billings 3 gives 15, 12 and 17, while allowed 3 with 5
        ' used gives -2.
        txtAuthApptsRemaining.Text = iAuthVisitsAllowed - iAuthApptsUsed
        txtAuthBillingsRemaining.Text = iAuthVisitsAllowed - iAuthBillingUsed
        ' The remaining counts are recalculated only when the allowed value changes. Changes to
        ' the used fields do not pass through this handler.
        txtAuthVisitsRemaining.Text = iAuthVisitsAllowed - iAuthVisitsUsed
        cmdAuthOK.Enabled = True
    End Sub

    ''' <summary>
    ''' Recomputes the remaining authorized amount. Decimal is used so that money values subtract
    ''' without binary rounding errors.
    ''' </summary>
    Private Sub txtAuthAllowedAmount_EditValueChanged(sender As Object, e As EventArgs) Handles txtAuthAllowedAmount.EditValueChanged
        Dim dAuthAmountAllowed As Decimal = 0.0 'the current authorized amount
        Dim dAuthAmountUsed As Decimal = 0.0    'the amount already used

        ' Blank or non-numeric text for either amount counts as 0, so an empty used field leaves
        ' the whole allowed amount remaining.
        If IsNumeric(txtAuthAllowedAmount.Text) Then
            dAuthAmountAllowed = txtAuthAllowedAmount.Text
        End If
        If IsNumeric(txtAuthAmountUsed.Text) Then
            dAuthAmountUsed = txtAuthAmountUsed.Text
        End If

        ' For example, allowed "100.50" and used "40.25" give 60.25. If used exceeds allowed, the
        ' negative difference is shown as it is. The Decimal result is turned into text by
        ' implicit conversion.
        txtAuthAmountRemaining.Text = dAuthAmountAllowed - dAuthAmountUsed  'calculate the remaining amount
        cmdAuthOK.Enabled = True
        cmdAuthOK.Enabled = True
    End Sub

#End Region

End Class
