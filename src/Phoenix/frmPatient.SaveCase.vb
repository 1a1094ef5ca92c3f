' Saves the patient case shown in the case editor by turning the form's controls into a row of
' tblCase and writing it back through daCase. SaveCase picks one of two paths from lupCaseQCode. A
' value of -1 builds and inserts a new row after marking all of the patient's stored cases
' inactive; any other value finds the tblCase row whose UID matches it and hands each field to
' UpdatePatientCaseField. Both paths then log to AuditTrail, run the plan-name, diagnosis,
' case-date and insurance-count saves, and reload the case list. The method relies on form state
' shared with those calls: tblCase, daCase, iPtUID, cnLocal and sAuditDetails.
#Region "Imports"

Imports System.Data.SqlClient

#End Region

Partial Public Class frmPatient
    Inherits Form

#Region "Cases"

    ''' <summary>
    ''' Returns False only when an edited case has no matching row in tblCase; every other path that
    ''' reaches the end returns True. Exceptions from daCase.Update, AuditTrail or the follow-up
    ''' saves are not caught here and pass to the caller. Apart from the IsNumeric and IsDate checks
    ''' on the insert path, control values are used as they stand.
    ''' </summary>
    Private Function SaveCase() As Boolean
        ' A lookup value of -1 selects the insert path; any other value is treated as the UID of
        ' an existing row in tblCase.
        If lupCaseQCode.EditValue = -1 Then
            ' A blank or whitespace-only code is replaced by BuildAutoQCode's result and written
            ' back into the text box, so the QCODE column set below and the form show the same
            ' code.
            If txtCaseQCode.Text.Trim = String.Empty Then
                txtCaseQCode.Text = BuildAutoQCode()
            End If

            ' NewRow gives a detached row with the table's schema and column defaults. Any column
            ' this branch leaves unset keeps its default. The row only joins tblCase after the
            ' deactivation query further down.
            Dim r As DataRow = tblCase.NewRow

            ' The new case starts active. The UPDATE run before the row is added clears ACTIVE on
            ' the patient's stored cases, so this one is meant to be the patient's only active
            ' case.
            r("ACTIVE") = 1

            r("PTID") = iPtUID
            r("RESPONSIBLE_PARTY_IS") = cboCaseResponsibleParty.SelectedIndex

            ' Each responsible-party lookup stores its value only when IsNumeric accepts it; an
            ' empty or non-numeric selection is stored as -1, the same marker lupCaseQCode uses
            ' for a new case. For example, a lookup holding 42 writes 42, while Nothing writes -1.
            If IsNumeric(lupRPPatient.EditValue) = True Then
                r("RESPONSIBLE_PATIENT") = lupRPPatient.EditValue
            Else
                r("RESPONSIBLE_PATIENT") = -1
            End If

            If IsNumeric(lupRPGuarantor.EditValue) = True Then
                r("RESPONSIBLE_GUARANTOR") = lupRPGuarantor.EditValue
            Else
                r("RESPONSIBLE_GUARANTOR") = -1
            End If

            If IsNumeric(lupRPAttorney.EditValue) = True Then
                r("RESPONSIBLE_ATTORNEY") = lupRPAttorney.EditValue
            Else
                r("RESPONSIBLE_ATTORNEY") = -1
            End If

            If IsNumeric(lupRPEmployer.EditValue) = True Then
                r("RESPONSIBLE_EMPLOYER") = lupRPEmployer.EditValue
            Else
                r("RESPONSIBLE_EMPLOYER") = -1
            End If

            r("QCODE") = txtCaseQCode.Text
            r("CASE_DESCRIPTION") = txtCaseDescription.EditValue

            ' When the picker holds no valid date, CASE_DATE and EXPIRATION are set to DBNull
            ' explicitly. The insurance, PCP, referral, surgery and last-visit dates further down
            ' are simply skipped instead and keep the column default.
            If IsDate(dtpCaseInitialDate.EditValue) = True Then
                r("CASE_DATE") = dtpCaseInitialDate.EditValue
            Else
                r("CASE_DATE") = DBNull.Value
            End If

            If IsDate(dtpCaseExpirationDate.EditValue) = True Then
                r("EXPIRATION") = dtpCaseExpirationDate.EditValue
            Else
                r("EXPIRATION") = DBNull.Value
            End If

            ' COPAY falls back to 0 rather than -1, so a blank or non-numeric entry saves as a
            ' zero co-pay.
            If IsNumeric(txtCaseCoPay.EditValue) = True Then
                r("COPAY") = txtCaseCoPay.EditValue
            Else
                r("COPAY") = 0
            End If

            r("CASE_CHIEF") = txtCaseChiefComplaint.EditValue
            r("CASE_CAUSE") = txtCaseCause.EditValue
            r("CASE_EXT_ID") = txtCaseExternalID.EditValue
            ' Check boxes are stored as the integers 1 and 0 rather than as Booleans; the payer
            ' auto-bill and family-planning flags below follow the same pattern.
            If ckAutoBill.Checked = True Then
                r("AUTO_BILL") = 1
            Else
                r("AUTO_BILL") = 0
            End If

            ' The primary insurance columns take each control's EditValue as it is, with no
            ' IsNumeric or fallback step, so an empty lookup writes whatever the control currently
            ' holds.
            r("PRI_INS") = lupCasePrimaryInsurance.EditValue
            r("PRI_TYPE") = lupCasePrimaryInsType.EditValue
            r("PRIINSID") = txtCasePrimaryID.EditValue
            r("PRIGRP") = txtCasePrimaryGroupID.EditValue
            r("PRIINSCLAIM") = txtCasePrimaryClaimNumber.EditValue
            r("PRIGROUPNAME") = txtCasePrimaryGroupName.EditValue
            r("PRIPLAN") = cboCasePrimaryPlan.EditValue

            If IsDate(dtpCasePrimaryIssueDate.EditValue) = True Then
                r("PRI_ISSUE_DATE") = dtpCasePrimaryIssueDate.EditValue
            End If

            If IsDate(dtpCasePrimaryExpiration.EditValue) = True Then
                r("PRI_EXP_DATE") = dtpCasePrimaryExpiration.EditValue
            End If

            r("PRIAUTH") = txtCasePrimaryAuth.EditValue
            If chkCasePrimaryAutoBill.Checked = True Then
                r("PRI_AUTO_BILL") = 1
            Else
                r("PRI_AUTO_BILL") = 0
            End If

            r("PRI_ACCEPT_ASSIGNMENT") = cboCasePrimaryAcceptAssignment.SelectedIndex
            ' Relationship index 0 clears the subscriber: SUBSCRIBER_IS, SUBSCRIBER_PATIENT and
            ' SUBSCRIBER_GUARANTOR all become -1, whatever the subscriber controls show. Any other
            ' index copies those three controls directly.
            If cboCasePrimarySubscriberRelationship.SelectedIndex = 0 Then
                r("PRI_SUBSCRIBER_RELATIONSHIP") = cboCasePrimarySubscriberRelationship.SelectedIndex
                r("PRI_SUBSCRIBER_IS") = -1
                r("PRI_SUBSCRIBER_PATIENT") = -1
                r("PRI_SUBSCRIBER_GUARANTOR") = -1
            Else
                r("PRI_SUBSCRIBER_RELATIONSHIP") = cboCasePrimarySubscriberRelationship.SelectedIndex
                r("PRI_SUBSCRIBER_IS") = cboCasePrimarySubscriberIs.SelectedIndex
                r("PRI_SUBSCRIBER_PATIENT") = lupCasePrimarySubscriberPatient.EditValue
                r("PRI_SUBSCRIBER_GUARANTOR") = lupCasePrimarySubscriberGuarantor.EditValue
            End If

            ' The secondary payer block mirrors the primary one column for column, with the SEC
            ' prefix and the secondary controls.
            r("SEC_INS") = lupCaseSecondaryIns.EditValue
            r("SEC_TYPE") = lupCaseSecondaryInsType.EditValue
            r("SECINSID") = txtCaseSecondaryID.EditValue
            r("SECGRP") = txtCaseSecondaryGroupID.EditValue
            r("SECINSCLAIM") = txtCaseSecondaryClaimNumber.EditValue
            r("SECGROUPNAME") = txtCaseSecondaryGroupName.EditValue
            r("SECPLAN") = cboCaseSecondaryPlan.EditValue

            If IsDate(dtpCaseSecondaryIssueDate.EditValue) = True Then
                r("SEC_ISSUE_DATE") = dtpCaseSecondaryIssueDate.EditValue
            End If

            If IsDate(dtpCaseSecondaryExpiration.EditValue) = True Then
                r("SEC_EXP_DATE") = dtpCaseSecondaryExpiration.EditValue
            End If

            r("SECAUTH") = txtCaseSecondaryAuth.EditValue
            If chkCaseSecondaryAutoBill.Checked = True Then
                r("SEC_AUTO_BILL") = 1
            Else
                r("SEC_AUTO_BILL") = 0
            End If

            r("SEC_ACCEPT_ASSIGNMENT") = cboCaseSecondaryAcceptAssignment.SelectedIndex
            ' Unlike the primary block, the relationship index is written once before the branch;
            ' the stored result is the same.
            r("SEC_SUBSCRIBER_RELATIONSHIP") = cboCaseSecondarySubscriberRelationship.SelectedIndex
            If cboCaseSecondarySubscriberRelationship.SelectedIndex = 0 Then
                r("SEC_SUBSCRIBER_IS") = -1
                r("SEC_SUBSCRIBER_PATIENT") = -1
                r("SEC_SUBSCRIBER_GUARANTOR") = -1
            Else
                r("SEC_SUBSCRIBER_IS") = cboCaseSecondarySubscriberIs.SelectedIndex
                r("SEC_SUBSCRIBER_PATIENT") = lupCaseSecondarySubscriberPatient.EditValue
                r("SEC_SUBSCRIBER_GUARANTOR") = lupCaseSecondarySubscriberGuarantor.EditValue
            End If
            ' SEC_MEDICARE_REASON is written only for the secondary payer; the primary and
            ' tertiary blocks have no matching column.
            r("SEC_MEDICARE_REASON") = lupCaseMSPReason.EditValue

            ' The tertiary payer block repeats the same pattern with the TER prefix, including
            ' skipped issue and expiration dates when IsDate fails.
            r("TER_INS") = lupCaseTertiaryIns.EditValue
            r("TER_TYPE") = lupCaseTertiaryInsType.EditValue
            r("TERINSID") = txtCaseTertiaryID.EditValue
            r("TERGRP") = txtCaseTertiaryGroupID.EditValue
            r("TERINSCLAIM") = txtCaseTertiaryClaimNumber.EditValue
            r("TERGROUPNAME") = txtCaseTertiaryGroupName.EditValue
            r("TERPLAN") = cboCaseTertiaryPlan.EditValue
            If IsDate(dtpCaseTertiaryIssueDate.EditValue) = True Then
                r("TER_ISSUE_DATE") = dtpCaseTertiaryIssueDate.EditValue
            End If

            If IsDate(dtpCaseTertiaryExpiration.EditValue) = True Then
                r("TER_EXP_DATE") = dtpCaseTertiaryExpiration.EditValue
            End If

            r("TERAUTH") = txtCaseTertiaryAuth.EditValue
            If chkCaseTertiaryAutoBill.Checked = True Then
                r("TER_AUTO_BILL") = 1
            Else
                r("TER_AUTO_BILL") = 0
            End If

            r("TER_ACCEPT_ASSIGNMENT") = cboCaseTertiaryAcceptAssignment.SelectedIndex
            r("TER_SUBSCRIBER_RELATIONSHIP") = cboCaseTertiarySubscriberRelationship.SelectedIndex
            ' The subscriber rule is the same as for the primary and secondary payers: index 0
            ' forces the three subscriber columns to -1.
            If cboCaseTertiarySubscriberRelationship.SelectedIndex = 0 Then
                r("TER_SUBSCRIBER_IS") = -1
                r("TER_SUBSCRIBER_PATIENT") = -1
                r("TER_SUBSCRIBER_GUARANTOR") = -1
            Else
                r("TER_SUBSCRIBER_IS") = cboCaseTertiarySubscriberIs.SelectedIndex
                r("TER_SUBSCRIBER_PATIENT") = lupCaseTertiarySubscriberPatient.EditValue
                r("TER_SUBSCRIBER_GUARANTOR") = lupCaseTertiarySubscriberGuarantor.EditValue
            End If

            ' Employer and every provider, facility, referring-patient and attorney lookup below
            ' use the same IsNumeric test, with -1 as the empty value.
            If IsNumeric(lupCaseEmployer.EditValue) = True Then
                r("EMPLOYER") = lupCaseEmployer.EditValue
            Else
                r("EMPLOYER") = -1
            End If

            If IsNumeric(lupCaseDefaultProvider.EditValue) = True Then
                r("PROVIDER") = lupCaseDefaultProvider.EditValue
            Else
                r("PROVIDER") = -1
            End If

            If IsNumeric(lupCaseFacility.EditValue) = True Then
                r("FACILITY") = lupCaseFacility.EditValue
            Else
                r("FACILITY") = -1
            End If

            If IsNumeric(lupCaseSupervisingProvider.EditValue) = True Then
                r("SUPERVISING_PROVIDER") = lupCaseSupervisingProvider.EditValue
            Else
                r("SUPERVISING_PROVIDER") = -1
            End If

            If IsNumeric(lupCaseReferringPatient.EditValue) = True Then
                r("REFERRING_PATIENT") = lupCaseReferringPatient.EditValue
            Else
                r("REFERRING_PATIENT") = -1
            End If

            If IsNumeric(lupCaseAttorney.EditValue) = True Then
                r("ATTORNEY") = lupCaseAttorney.EditValue
            Else
                r("ATTORNEY") = -1
            End If

            If IsNumeric(lupCaseoperatingProvider.EditValue) = True Then
                r("OPERATING_PROVIDER") = lupCaseoperatingProvider.EditValue
            Else
                r("OPERATING_PROVIDER") = -1
            End If

            If IsNumeric(lupCasePurchasedServiceProvider.EditValue) = True Then
                r("PURCHASED_SVC_PROVIDER") = lupCasePurchasedServiceProvider.EditValue
            Else
                r("PURCHASED_SVC_PROVIDER") = -1
            End If

            If IsNumeric(lupCaseOrderingProvider.EditValue) = True Then
                r("ORDERING_PROVIDER") = lupCaseOrderingProvider.EditValue
            Else
                r("ORDERING_PROVIDER") = -1
            End If

            If IsNumeric(lupCasePCP.EditValue) = True Then
                r("PRIMARY_CARE_PROVIDER") = lupCasePCP.EditValue
            Else
                r("PRIMARY_CARE_PROVIDER") = -1
            End If

            ' The PCP and referring-provider dates are written only when IsDate accepts them;
            ' otherwise the column keeps the value NewRow gave it.
            If IsDate(dtpCasePCPDLS.EditValue) = True Then
                r("PCPDLS") = dtpCasePCPDLS.EditValue
            End If

            If IsDate(dtpCasePCPReferralDate.EditValue) = True Then
                r("PCP_REFERRAL") = dtpCasePCPReferralDate.EditValue
            End If

            If IsDate(dtpCasePCPDNV.EditValue) = True Then
                r("PCPDNV") = dtpCasePCPDNV.EditValue
            End If

            If IsNumeric(lupCaseReferringProvider.EditValue) = True Then
                r("REFERRING_PROVIDER") = lupCaseReferringProvider.EditValue
            Else
                r("REFERRING_PROVIDER") = -1
            End If

            If IsDate(dtpCaseReferringDateLastSeen.EditValue) = True Then
                r("REFDLS") = dtpCaseReferringDateLastSeen.EditValue
            End If

            If IsDate(dtpCaseReferringReferralDate.EditValue) = True Then
                r("REF_REFERRAL") = dtpCaseReferringReferralDate.EditValue
            End If

            If IsDate(dtpCaseReferringDNV.EditValue) = True Then
                r("REFDNV") = dtpCaseReferringDNV.EditValue
            End If

            ' The column keeps only the first character of the combo's text, and only when that
            ' text is longer than one character. For example, "Y - Yes" stores "Y". A
            ' one-character value leaves the column unset, and so does an empty selection, because
            ' Convert.ToString of Nothing gives an empty string. EditValue.Substring is resolved
            ' by late binding on the object value.
            If Convert.ToString(cboCaseBenefitsAssignmentIndicator.EditValue).Length > 1 Then
                r("ASSIGN_BENEFITS") = cboCaseBenefitsAssignmentIndicator.EditValue.Substring(0, 1)
            End If

            If Convert.ToString(cboCaseReleaseOfInformationAuthorized.EditValue).Length > 1 Then
                r("RELEASE_INFORMATION") = cboCaseReleaseOfInformationAuthorized.EditValue.Substring(0, 1)
            End If

            If chkCaseFamilyPlanning.Checked = True Then
                r("FAMILY_PLANNING") = 1
            Else
                r("FAMILY_PLANNING") = 0
            End If

            r("EMPLOYMENT_STATUS") = cboCaseEmploymentStatus.SelectedIndex
            r("STUDENT_STATUS") = cboCaseStudentStatus.SelectedIndex
            r("ACCIDENT_TYPE") = cboCaseAccidentType.SelectedIndex
            r("ACCIDENT_STATE") = txtCaseAccidentState.EditValue

            ' Keeps the first two characters, and only when the text is longer than two: "XY -
            ' label" stores "XY", while a bare two-character value leaves SPECIAL_PROGRAM_CODE at
            ' its default.
            If Convert.ToString(cboCaseSpecialProgramCode.EditValue).Length > 2 Then
                r("SPECIAL_PROGRAM_CODE") = cboCaseSpecialProgramCode.EditValue.Substring(0, 2)
            End If
            ' The three combos above store SelectedIndex, which is -1 when nothing is chosen.
            ' MONTHS_TREATED takes the up-down control's Value directly.
            r("MONTHS_TREATED") = udCaseMonthsTreated.Value
            r("RETURN_TO_WORK_TYPE") = cboCaseReturnToWorkType.SelectedIndex
            r("SURGPROC") = txtCaseSurgicalProcedure.EditValue

            ' Birth weight is stored only when numeric, but its unit index is always written,
            ' including -1 when no unit is selected.
            If IsNumeric(txtCaseBirthWeight.EditValue) Then r("BIRTH_WEIGHT") = txtCaseBirthWeight.EditValue
            r("BIRTH_WEIGHT_UNITS") = cboCaseBirthWeightUnits.SelectedIndex

            If IsDate(dtpCaseSurgeryDate.EditValue) Then r("SURGDATE") = dtpCaseSurgeryDate.EditValue
            r("BILLING_CATEGORY") = txtCaseBillingCategoryCode.EditValue
            If IsDate(dtpCaseLastVisit.EditValue) Then r("LAST_VISIT_DATE") = dtpCaseLastVisit.EditValue

            ' The token editor's EditValue is stored as it is, in whatever form the control
            ' exposes it.
            r("SPINAL_CONDITION_CODES") = tknCaseSpinalConditionCodes.EditValue

            ' This query runs straight on cnLocal rather than through daCase. It clears ACTIVE on
            ' every stored case of the patient before the new row exists, so the new row is the
            ' one it cannot touch. If it throws, for example when cnLocal is not open, the message
            ' is shown and the insert still goes ahead with the other cases' ACTIVE values
            ' unchanged.
            Using cmdClearActive As New SqlCommand("UPDATE PATIENT_CASE SET ACTIVE = 0 WHERE PTID=@PTID", cnLocal)
                cmdClearActive.Parameters.AddWithValue("@PTID", iPtUID)
                Try
                    cmdClearActive.ExecuteNonQuery()
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            End Using

            ' The row is added to tblCase only once every column is set. daCase.Update then sends
            ' all pending changes in the table to the database, not just this row.
            tblCase.Rows.Add(r)
            daCase.Update(tblCase)

            ' The add is logged with action "A" and the case description, with no per-field
            ' details.
            AuditTrail("PATIENT", "A", "CASE", iPtUID, "ADDED PATIENT CASE " & txtCaseDescription.EditValue, "", "", "")
        Else
            Dim nIndex As Integer = -1

            ' A linear search finds the first tblCase row whose UID equals the lookup value;
            ' nIndex stays -1 when no row matches.
            For x = 0 To tblCase.Rows.Count - 1
                If tblCase(x)("UID") = lupCaseQCode.EditValue Then
                    nIndex = x
                    Exit For
                End If
            Next

            ' With no matching row, nothing is written and the method returns False before the
            ' follow-up saves and LoadCases run.
            If nIndex = -1 Then
                MsgBox("There is no case to save this to.")
                Return False
            End If

            ' sAuditDetails is cleared here and passed to AuditTrail after the field updates, so
            ' whatever is added to it during this edit forms the audit entry's details.
            sAuditDetails = String.Empty

            ' Fields go into the existing row at nIndex through UpdatePatientCaseField. Unlike the
            ' insert path, values pass through unconverted: check boxes as Booleans, combos as
            ' their full text, and lookups and dates without the -1, 0 or DBNull fallbacks. Any
            ' conversion is therefore up to UpdatePatientCaseField.
            UpdatePatientCaseField("QCODE", txtCaseQCode.Text, nIndex)
            UpdatePatientCaseField("CASE_DATE", dtpCaseInitialDate.EditValue, nIndex)
            UpdatePatientCaseField("EXPIRATION", dtpCaseExpirationDate.EditValue, nIndex)
            UpdatePatientCaseField("RESPONSIBLE_PARTY_IS", cboCaseResponsibleParty.SelectedIndex, nIndex)
            UpdatePatientCaseField("RESPONSIBLE_PATIENT", lupRPPatient.EditValue, nIndex)
            UpdatePatientCaseField("RESPONSIBLE_GUARANTOR", lupRPGuarantor.EditValue, nIndex)
            UpdatePatientCaseField("RESPONSIBLE_ATTORNEY", lupRPAttorney.EditValue, nIndex)
            UpdatePatientCaseField("RESPONSIBLE_EMPLOYER", lupRPEmployer.EditValue, nIndex)
            UpdatePatientCaseField("CASE_DESCRIPTION", txtCaseDescription.EditValue, nIndex)
            UpdatePatientCaseField("COPAY", txtCaseCoPay.EditValue, nIndex)
            UpdatePatientCaseField("CASE_CHIEF", txtCaseChiefComplaint.EditValue, nIndex)
            UpdatePatientCaseField("CASE_DATE", dtpCaseInitialDate.EditValue, nIndex)
            UpdatePatientCaseField("CASE_CAUSE", txtCaseCause.EditValue, nIndex)
            UpdatePatientCaseField("CASE_EXT_ID", txtCaseExternalID.EditValue, nIndex)
            UpdatePatientCaseField("AUTO_BILL", ckAutoBill.Checked, nIndex)

            UpdatePatientCaseField("PRI_INS", lupCasePrimaryInsurance.EditValue, nIndex)
            UpdatePatientCaseField("PRI_TYPE", lupCasePrimaryInsType.EditValue, nIndex)
            UpdatePatientCaseField("PRIINSID", txtCasePrimaryID.EditValue, nIndex)
            UpdatePatientCaseField("PRIGRP", txtCasePrimaryGroupID.EditValue, nIndex)
            UpdatePatientCaseField("PRIINSCLAIM", txtCasePrimaryClaimNumber.EditValue, nIndex)
            UpdatePatientCaseField("PRIGROUPNAME", txtCasePrimaryGroupName.EditValue, nIndex)
            UpdatePatientCaseField("PRIPLAN", cboCasePrimaryPlan.EditValue, nIndex)
            UpdatePatientCaseField("PRI_ISSUE_DATE", dtpCasePrimaryIssueDate.EditValue, nIndex)
            UpdatePatientCaseField("PRI_EXP_DATE", dtpCasePrimaryExpiration.EditValue, nIndex)
            UpdatePatientCaseField("PRIAUTH", txtCasePrimaryAuth.EditValue, nIndex)
            UpdatePatientCaseField("PRI_AUTO_BILL", chkCasePrimaryAutoBill.Checked, nIndex)
            UpdatePatientCaseField("PRI_ACCEPT_ASSIGNMENT", cboCasePrimaryAcceptAssignment.SelectedIndex, nIndex)
            UpdatePatientCaseField("PRI_SUBSCRIBER_RELATIONSHIP", cboCasePrimarySubscriberRelationship.SelectedIndex, nIndex)
            ' This follows the insert path's subscriber rule: relationship index 0 sends -1 for
            ' all three subscriber fields instead of the controls' values.
            If cboCasePrimarySubscriberRelationship.SelectedIndex = 0 Then
                UpdatePatientCaseField("PRI_SUBSCRIBER_IS", -1, nIndex)
                UpdatePatientCaseField("PRI_SUBSCRIBER_PATIENT", -1, nIndex)
                UpdatePatientCaseField("PRI_SUBSCRIBER_GUARANTOR", -1, nIndex)
            Else
                UpdatePatientCaseField("PRI_SUBSCRIBER_IS", cboCasePrimarySubscriberIs.SelectedIndex, nIndex)
                UpdatePatientCaseField("PRI_SUBSCRIBER_PATIENT", lupCasePrimarySubscriberPatient.EditValue, nIndex)
                UpdatePatientCaseField("PRI_SUBSCRIBER_GUARANTOR", lupCasePrimarySubscriberGuarantor.EditValue, nIndex)

            End If
            ' The secondary fields follow the same order and raw-value passing as the primary
            ' ones.
            UpdatePatientCaseField("SEC_INS", lupCaseSecondaryIns.EditValue, nIndex)
            UpdatePatientCaseField("SEC_TYPE", lupCaseSecondaryInsType.EditValue, nIndex)
            UpdatePatientCaseField("SECINSID", txtCaseSecondaryID.EditValue, nIndex)
            UpdatePatientCaseField("SECGRP", txtCaseSecondaryGroupID.EditValue, nIndex)
            UpdatePatientCaseField("SECINSCLAIM", txtCaseSecondaryClaimNumber.EditValue, nIndex)
            UpdatePatientCaseField("SECGROUPNAME", txtCaseSecondaryGroupName.EditValue, nIndex)
            UpdatePatientCaseField("SECPLAN", cboCaseSecondaryPlan.EditValue, nIndex)
            UpdatePatientCaseField("SEC_ISSUE_DATE", dtpCaseSecondaryIssueDate.EditValue, nIndex)
            UpdatePatientCaseField("SEC_EXP_DATE", dtpCaseSecondaryExpiration.EditValue, nIndex)


            UpdatePatientCaseField("SECAUTH", txtCaseSecondaryAuth.EditValue, nIndex)
            UpdatePatientCaseField("SEC_AUTO_BILL", chkCaseSecondaryAutoBill.Checked, nIndex)
            UpdatePatientCaseField("SEC_ACCEPT_ASSIGNMENT", cboCaseSecondaryAcceptAssignment.SelectedIndex, nIndex)
            UpdatePatientCaseField("SEC_SUBSCRIBER_RELATIONSHIP", cboCaseSecondarySubscriberRelationship.SelectedIndex, nIndex)
            ' Index 0 again replaces the secondary subscriber fields with -1.
            If cboCaseSecondarySubscriberRelationship.SelectedIndex = 0 Then
                UpdatePatientCaseField("SEC_SUBSCRIBER_IS", -1, nIndex)
                UpdatePatientCaseField("SEC_SUBSCRIBER_PATIENT", -1, nIndex)
                UpdatePatientCaseField("SEC_SUBSCRIBER_GUARANTOR", -1, nIndex)
            Else
                UpdatePatientCaseField("SEC_SUBSCRIBER_IS", cboCaseSecondarySubscriberIs.SelectedIndex, nIndex)
                UpdatePatientCaseField("SEC_SUBSCRIBER_PATIENT", lupCaseSecondarySubscriberPatient.EditValue, nIndex)
                UpdatePatientCaseField("SEC_SUBSCRIBER_GUARANTOR", lupCaseSecondarySubscriberGuarantor.EditValue, nIndex)
            End If
            ' As on insert, the Medicare reason is updated only for the secondary payer.
            UpdatePatientCaseField("SEC_MEDICARE_REASON", lupCaseMSPReason.EditValue, nIndex)

            ' The tertiary fields repeat the primary and secondary pattern with the TER columns.
            UpdatePatientCaseField("TER_INS", lupCaseTertiaryIns.EditValue, nIndex)
            UpdatePatientCaseField("TER_TYPE", lupCaseTertiaryInsType.EditValue, nIndex)
            UpdatePatientCaseField("TERINSID", txtCaseTertiaryID.EditValue, nIndex)
            UpdatePatientCaseField("TERGRP", txtCaseTertiaryGroupID.EditValue, nIndex)
            UpdatePatientCaseField("TERINSCLAIM", txtCaseTertiaryClaimNumber.EditValue, nIndex)
            UpdatePatientCaseField("TERGROUPNAME", txtCaseTertiaryGroupName.EditValue, nIndex)
            UpdatePatientCaseField("TERPLAN", cboCaseTertiaryPlan.EditValue, nIndex)
            UpdatePatientCaseField("TER_ISSUE_DATE", dtpCaseTertiaryIssueDate.EditValue, nIndex)
            UpdatePatientCaseField("TER_EXP_DATE", dtpCaseTertiaryExpiration.EditValue, nIndex)

            UpdatePatientCaseField("TERAUTH", txtCaseTertiaryAuth.EditValue, nIndex)
            UpdatePatientCaseField("TER_AUTO_BILL", chkCaseTertiaryAutoBill.Checked, nIndex)
            UpdatePatientCaseField("TER_ACCEPT_ASSIGNMENT", cboCaseTertiaryAcceptAssignment.SelectedIndex, nIndex)
            UpdatePatientCaseField("TER_SUBSCRIBER_RELATIONSHIP", cboCaseTertiarySubscriberRelationship.SelectedIndex, nIndex)
            ' Index 0 replaces the tertiary subscriber fields with -1.
            If cboCaseTertiarySubscriberRelationship.SelectedIndex = 0 Then
                UpdatePatientCaseField("TER_SUBSCRIBER_IS", -1, nIndex)
                UpdatePatientCaseField("TER_SUBSCRIBER_PATIENT", -1, nIndex)
                UpdatePatientCaseField("TER_SUBSCRIBER_GUARANTOR", -1, nIndex)
            Else
                UpdatePatientCaseField("TER_SUBSCRIBER_IS", cboCaseTertiarySubscriberIs.SelectedIndex, nIndex)
                UpdatePatientCaseField("TER_SUBSCRIBER_PATIENT", lupCaseTertiarySubscriberPatient.EditValue, nIndex)
                UpdatePatientCaseField("TER_SUBSCRIBER_GUARANTOR", lupCaseTertiarySubscriberGuarantor.EditValue, nIndex)
            End If
            ' Employer, provider and facility lookups are passed raw here, without the insert
            ' path's IsNumeric test and -1 fallback.
            UpdatePatientCaseField("EMPLOYER", lupCaseEmployer.EditValue, nIndex)
            UpdatePatientCaseField("PROVIDER", lupCaseDefaultProvider.EditValue, nIndex)
            UpdatePatientCaseField("FACILITY", lupCaseFacility.EditValue, nIndex)

            UpdatePatientCaseField("SUPERVISING_PROVIDER", lupCaseSupervisingProvider.EditValue, nIndex)
            UpdatePatientCaseField("REFERRING_PATIENT", lupCaseReferringPatient.EditValue, nIndex)
            UpdatePatientCaseField("ATTORNEY", lupCaseAttorney.EditValue, nIndex)
            UpdatePatientCaseField("BILLING_CATEGORY", txtCaseBillingCategoryCode.EditValue, nIndex)
            UpdatePatientCaseField("OPERATING_PROVIDER", lupCaseoperatingProvider.EditValue, nIndex)
            UpdatePatientCaseField("PURCHASED_SVC_PROVIDER", lupCasePurchasedServiceProvider.EditValue, nIndex)
            UpdatePatientCaseField("ORDERING_PROVIDER", lupCaseOrderingProvider.EditValue, nIndex)
            UpdatePatientCaseField("PRIMARY_CARE_PROVIDER", lupCasePCP.EditValue, nIndex)
            UpdatePatientCaseField("PCPDLS", dtpCasePCPDLS.EditValue, nIndex)
            UpdatePatientCaseField("PCP_REFERRAL", dtpCasePCPReferralDate.EditValue, nIndex)
            UpdatePatientCaseField("PCPDNV", dtpCasePCPDNV.EditValue, nIndex)
            UpdatePatientCaseField("REFERRING_PROVIDER", lupCaseReferringProvider.EditValue, nIndex)
            UpdatePatientCaseField("REFDLS", dtpCaseReferringDateLastSeen.EditValue, nIndex)
            UpdatePatientCaseField("REF_REFERRAL", dtpCaseReferringReferralDate.EditValue, nIndex)
            UpdatePatientCaseField("REFDNV", dtpCaseReferringDNV.EditValue, nIndex)
            ' ASSIGN_BENEFITS, RELEASE_INFORMATION and SPECIAL_PROGRAM_CODE receive the combo's
            ' whole EditValue here, not the one- or two-character prefix that the insert path
            ' stores.
            UpdatePatientCaseField("ASSIGN_BENEFITS", cboCaseBenefitsAssignmentIndicator.EditValue, nIndex)
            UpdatePatientCaseField("RELEASE_INFORMATION", cboCaseReleaseOfInformationAuthorized.EditValue, nIndex)
            UpdatePatientCaseField("FAMILY_PLANNING", chkCaseFamilyPlanning.Checked, nIndex)
            UpdatePatientCaseField("EMPLOYMENT_STATUS", cboCaseEmploymentStatus.SelectedIndex, nIndex)
            UpdatePatientCaseField("STUDENT_STATUS", cboCaseStudentStatus.SelectedIndex, nIndex)
            UpdatePatientCaseField("ACCIDENT_TYPE", cboCaseAccidentType.SelectedIndex, nIndex)
            UpdatePatientCaseField("ACCIDENT_STATE", txtCaseAccidentState.EditValue, nIndex)
            UpdatePatientCaseField("SPECIAL_PROGRAM_CODE", cboCaseSpecialProgramCode.EditValue, nIndex)
            UpdatePatientCaseField("MONTHS_TREATED", udCaseMonthsTreated.Value, nIndex)
            UpdatePatientCaseField("RETURN_TO_WORK_TYPE", cboCaseReturnToWorkType.SelectedIndex, nIndex)
            UpdatePatientCaseField("SURGPROC", txtCaseSurgicalProcedure.EditValue, nIndex)
            ' BIRTH_WEIGHT goes through without the IsNumeric test used on insert, while its unit
            ' index is sent as SelectedIndex.
            UpdatePatientCaseField("BIRTH_WEIGHT", txtCaseBirthWeight.EditValue, nIndex)
            UpdatePatientCaseField("BIRTH_WEIGHT_UNITS", cboCaseBirthWeightUnits.SelectedIndex, nIndex)
            UpdatePatientCaseField("SURGDATE", dtpCaseSurgeryDate.EditValue, nIndex)
            UpdatePatientCaseField("BILLING_CATEGORY", txtCaseBillingCategoryCode.EditValue, nIndex)
            UpdatePatientCaseField("LAST_VISIT_DATE", dtpCaseLastVisit.EditValue, nIndex)
            UpdatePatientCaseField("SPINAL_CONDITION_CODES", tknCaseSpinalConditionCodes.EditValue, nIndex)
            ' A single daCase.Update sends the changes made to tblCase above to the database.
            daCase.Update(tblCase)

            ' The edit is logged with action "E", the case's lookup value and description, and the
            ' collected sAuditDetails.
            AuditTrail("PATIENT", "E", "CASE", iPtUID, "EDITED CASE " & lupCaseQCode.EditValue & " " & txtCaseDescription.EditValue, sAuditDetails, "", "")
        End If

        ' These saves run only after one of the branches has written the case row; the edit path's
        ' early return skips them.
        SavePlanNames()
        SaveDxList()
        SaveCaseDateChanges()
        UpdateInsuranceCounts()

        ' LoadCases runs after every save call above, as the final step before returning.
        LoadCases()

        ' Reaching here means the case row was written. True is returned even if the deactivation
        ' query on the insert path failed and only showed its message.
        Return True

    End Function

#End Region

End Class
