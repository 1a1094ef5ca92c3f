' Loads one PATIENT_CASE row, selected by iUID, into the case form's editors and prepares daCase
' to save changes. FillFields reads the row into tblCase and builds insert, update and delete
' commands on daCase. It then copies each column into its editor behind a null or type check, so a
' missing value either leaves the editor as it was or sets a lookup to -1. When a row exists it
' calls FillDxCodes, FillClaimDates, FillMedicalHx, FillMedications and LoadAuths. Custom fields
' and the auto Q code follow whether or not a row was found, and loading ends by clearing
' blnLoading and disabling cmdSave.
Imports DevExpress.Skins
Imports DevExpress.LookAndFeel
Imports DevExpress.Utils
Imports DevExpress.XtraEditors

Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraLayout
Imports DevExpress.XtraReports
Imports DevExpress.XtraReports.UI
Imports Rebex
Imports DevExpress.XtraEditors.Controls
Imports Newtonsoft.Json
Imports System.Net.Http


Partial Public Class frmCase
    Inherits System.Windows.Forms.Form

    Private Sub FillFields()

        ' A new table on each call means rows from an earlier load never carry over into this
        ' fill.
        tblCase = New DataTable("CASE")

        Const sCase As String = "SELECT * FROM PATIENT_CASE WHERE UID=@UID"

        Using cmdCase As New SqlClient.SqlCommand(sCase, cnLocal)

            cmdCase.Parameters.AddWithValue("@UID", iUID)

            ' If the read fails, the message is shown and the method carries on. An empty tblCase
            ' skips the whole field fill, but the commands, custom fields, Q code and loading
            ' flags are still set.
            Try
                Using rdrCase As SqlClient.SqlDataReader = cmdCase.ExecuteReader()
                    tblCase.Load(rdrCase)

                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try

        End Using

        ' SqlCommandBuilder derives its commands from daCase's SelectCommand. That command must
        ' already be set and must return a key column, or the Get calls below throw.
        cmbCase = New SqlClient.SqlCommandBuilder(daCase)

        daCase.UpdateCommand = cmbCase.GetUpdateCommand
        daCase.DeleteCommand = cmbCase.GetDeleteCommand
        daCase.InsertCommand = cmbCase.GetInsertCommand
        ' Appending SCOPE_IDENTITY makes each insert return the new identity in the same batch.
        ' With FirstReturnedRecord, the returned UID column is written back into the inserted
        ' DataRow during daCase.Update, so a new case receives its key. The alias must match the
        ' UID column name for this to work.
        daCase.InsertCommand.CommandText += "; SELECT SCOPE_IDENTITY() AS UID"
        daCase.InsertCommand.UpdatedRowSource = UpdateRowSource.FirstReturnedRecord

        ' Only the first row is read, since UID is expected to match at most one case.
        If tblCase.Rows.Count > 0 Then

            With tblCase.Rows(0)

                ' IsNumeric is False for DBNull, so a null leaves the combo's current index. A
                ' number is used directly as SelectedIndex, so these stored values are positions
                ' in the combo's item list.
                If IsNumeric(.Item("RESPONSIBLE_PARTY_IS")) Then cboCaseResponsibleParty.SelectedIndex = .Item("RESPONSIBLE_PARTY_IS")
                ' A null key becomes -1 instead of leaving the lookup untouched, so each of these
                ' lookups always takes its value from this row.
                If Not IsDBNull(.Item("RESPONSIBLE_EMPLOYER")) Then lupRPEmployer.EditValue = .Item("RESPONSIBLE_EMPLOYER") Else lupRPEmployer.EditValue = -1
                If Not IsDBNull(.Item("RESPONSIBLE_ATTORNEY")) Then lupRPAttorney.EditValue = .Item("RESPONSIBLE_ATTORNEY") Else lupRPAttorney.EditValue = -1
                If Not IsDBNull(.Item("RESPONSIBLE_GUARANTOR")) Then lupRPGuarantor.EditValue = .Item("RESPONSIBLE_GUARANTOR") Else lupRPGuarantor.EditValue = -1
                If Not IsDBNull(.Item("RESPONSIBLE_PATIENT")) Then lupRPPatient.EditValue = .Item("RESPONSIBLE_PATIENT") Else lupRPPatient.EditValue = -1

                ' Convert.ToString turns DBNull into an empty string, so text editors are cleared
                ' rather than keeping earlier text.
                txtQCode.EditValue = Convert.ToString(.Item("QCODE"))
                txtCaseDescription.EditValue = Convert.ToString(.Item("CASE_DESCRIPTION"))
                If IsNumeric(.Item("COPAY")) Then txtCaseCoPay.EditValue = .Item("COPAY")
                txtCaseChiefComplaint.EditValue = Convert.ToString(.Item("CASE_CHIEF"))
                If IsDate(.Item("CASE_DATE")) Then dtpCaseInitialDate.EditValue = .Item("CASE_DATE")
                If IsDate(.Item("EXPIRATION")) Then dtpCaseExpirationDate.EditValue = .Item("EXPIRATION")
                txtCaseCause.EditValue = Convert.ToString(.Item("CASE_CAUSE"))
                txtCaseExternalID.EditValue = Convert.ToString(.Item("CASE_EXT_ID"))
                ' Only a stored "1" changes the box, and only to checked. Null, "0" or any other
                ' value leaves it as it was.
                If Convert.ToString(.Item("AUTO_BILL")) = "1" Then ckAutoBill.Checked = True

                ' A null converts to an empty string here, so a missing primary insurance leaves
                ' the lookup's current value rather than setting -1 as the subscriber lookups do.
                If Convert.ToString(.Item("PRI_INS")) <> "" Then lupCasePrimaryInsurance.EditValue = .Item("PRI_INS")
                If Convert.ToString(.Item("PRI_TYPE")) <> "" Then lupCasePrimaryInsType.EditValue = .Item("PRI_TYPE")
                txtCasePrimaryID.EditValue = Convert.ToString(.Item("PRIINSID"))
                txtCasePrimaryGroupID.EditValue = Convert.ToString(.Item("PRIGRP"))
                txtCasePrimaryClaimNumber.EditValue = Convert.ToString(.Item("PRIINSCLAIM"))
                txtCasePrimaryGroupName.EditValue = Convert.ToString(.Item("PRIGROUPNAME"))
                cboCasePrimaryPlan.EditValue = Convert.ToString(.Item("PRIPLAN"))
                If IsDate(.Item("PRI_ISSUE_DATE")) Then dtpCasePrimaryIssueDate.EditValue = .Item("PRI_ISSUE_DATE")
                If IsDate(.Item("PRI_EXP_DATE")) Then dtpCasePrimaryExpiration.EditValue = .Item("PRI_EXP_DATE")
                txtCasePrimaryAuth.EditValue = Convert.ToString(.Item("PRIAUTH"))
                If Convert.ToString(.Item("PRI_AUTO_BILL")) = "1" Then chkCasePrimaryAutoBill.Checked = True
                If IsNumeric(.Item("PRI_ACCEPT_ASSIGNMENT")) Then cboCasePrimaryAcceptAssignment.SelectedIndex = .Item("PRI_ACCEPT_ASSIGNMENT")
                If IsNumeric(.Item("PRI_SUBSCRIBER_RELATIONSHIP")) Then cboCasePrimarySubscriberRelationship.SelectedIndex = .Item("PRI_SUBSCRIBER_RELATIONSHIP")
                If IsNumeric(.Item("PRI_SUBSCRIBER_IS")) Then cboCasePrimarySubscriberIs.SelectedIndex = .Item("PRI_SUBSCRIBER_IS")
                ' Same null-to-minus-one rule as the responsible-party lookups, applied to the
                ' primary subscriber's patient and guarantor.
                If Not IsDBNull(.Item("PRI_SUBSCRIBER_PATIENT")) Then lupCasePrimarySubscriberPatient.EditValue = .Item("PRI_SUBSCRIBER_PATIENT") Else lupCasePrimarySubscriberPatient.EditValue = -1
                If Not IsDBNull(.Item("PRI_SUBSCRIBER_GUARANTOR")) Then lupCasePrimarySubscriberGuarantor.EditValue = .Item("PRI_SUBSCRIBER_GUARANTOR") Else lupCasePrimarySubscriberGuarantor.EditValue = -1

                If Convert.ToString(.Item("SEC_INS")) <> "" Then lupCaseSecondaryIns.EditValue = Convert.ToString(.Item("SEC_INS"))
                If Convert.ToString(.Item("SEC_TYPE")) <> "" Then lupCaseSecondaryInsType.EditValue = Convert.ToString(.Item("SEC_TYPE"))
                txtCaseSecondaryID.EditValue = Convert.ToString(.Item("SECINSID"))
                txtCaseSecondaryGroupID.EditValue = Convert.ToString(.Item("SECGRP"))
                txtCaseSecondaryClaimNumber.EditValue = Convert.ToString(.Item("SECINSCLAIM"))
                txtCaseSecondaryGroupName.EditValue = Convert.ToString(.Item("SECGROUPNAME"))
                cboCaseSecondaryPlan.EditValue = Convert.ToString(.Item("SECPLAN"))
                ' FormatDateTime with ShortDate gives the editor a date string in the current
                ' culture's short format, with no time part. The primary dates above instead
                ' receive the raw column value.
                If IsDate(.Item("SEC_ISSUE_DATE")) Then dtpCaseSecondaryIssueDate.EditValue = FormatDateTime(.Item("SEC_ISSUE_DATE"), DateFormat.ShortDate)
                If IsDate(.Item("SEC_EXP_DATE")) Then dtpCaseSecondaryExpiration.EditValue = Convert.ToString(.Item("SEC_EXP_DATE"))
                txtCaseSecondaryAuth.EditValue = Convert.ToString(.Item("SECAUTH"))
                If Convert.ToString(.Item("SEC_AUTO_BILL")) = "1" Then chkCaseSecondaryAutoBill.Checked = True
                If IsNumeric(.Item("SEC_ACCEPT_ASSIGNMENT")) Then cboCaseSecondaryAcceptAssignment.SelectedIndex = .Item("SEC_ACCEPT_ASSIGNMENT")
                If IsNumeric(.Item("SEC_SUBSCRIBER_RELATIONSHIP")) Then cboCaseSecondarySubscriberRelationship.SelectedIndex = .Item("SEC_SUBSCRIBER_RELATIONSHIP")
                If IsNumeric(.Item("SEC_SUBSCRIBER_IS")) Then cboCaseSecondarySubscriberIs.SelectedIndex = .Item("SEC_SUBSCRIBER_IS")
                If Not IsDBNull(.Item("SEC_SUBSCRIBER_PATIENT")) Then lupCaseSecondarySubscriberPatient.EditValue = .Item("SEC_SUBSCRIBER_PATIENT") Else lupCaseSecondarySubscriberPatient.EditValue = -1
                If Not IsDBNull(.Item("SEC_SUBSCRIBER_GUARANTOR")) Then lupCaseSecondarySubscriberGuarantor.EditValue = .Item("SEC_SUBSCRIBER_GUARANTOR") Else lupCaseSecondarySubscriberGuarantor.EditValue = -1

                ' This is set unconditionally, so a null reason gives the lookup an empty string.
                lupCaseMSPReason.EditValue = Convert.ToString(.Item("SEC_MEDICARE_REASON"))

                ' The tertiary insurance uses an IsNumeric check rather than the empty-string test
                ' used for primary and secondary, so any non-numeric value is skipped.
                If IsNumeric(.Item("TER_INS")) Then lupCaseTertiaryIns.EditValue = Convert.ToString(.Item("TER_INS"))
                If Convert.ToString(.Item("TER_TYPE")) <> "" Then lupCaseTertiaryInsType.EditValue = Convert.ToString(.Item("TER_TYPE"))
                txtCaseTertiaryID.EditValue = Convert.ToString(.Item("TERINSID"))
                txtCaseTertiaryGroupID.EditValue = Convert.ToString(.Item("TERGRP"))
                txtCaseTertiaryClaimNumber.EditValue = Convert.ToString(.Item("TERINSCLAIM"))
                txtCaseTertiaryGroupName.EditValue = Convert.ToString(.Item("TERGROUPNAME"))
                cboCaseTertiaryPlan.EditValue = Convert.ToString(.Item("TERPLAN"))
                If IsDate(.Item("TER_ISSUE_DATE")) Then dtpCaseTertiaryIssueDate.EditValue = FormatDateTime(.Item("TER_ISSUE_DATE"), DateFormat.ShortDate)
                If IsDate(.Item("TER_EXP_DATE")) Then dtpCaseTertiaryExpiration.EditValue = Convert.ToString(.Item("TER_EXP_DATE"))
                txtCaseTertiaryAuth.EditValue = Convert.ToString(.Item("TERAUTH"))
                If Convert.ToString(.Item("TER_AUTO_BILL")) = "1" Then chkCaseTertiaryAutoBill.Checked = True
                If IsNumeric(.Item("TER_ACCEPT_ASSIGNMENT")) Then cboCaseTertiaryAcceptAssignment.SelectedIndex = .Item("TER_ACCEPT_ASSIGNMENT")
                If IsNumeric(.Item("TER_SUBSCRIBER_RELATIONSHIP")) Then cboCaseTertiarySubscriberRelationship.SelectedIndex = .Item("TER_SUBSCRIBER_RELATIONSHIP")
                If IsNumeric(.Item("TER_SUBSCRIBER_IS")) Then cboCaseTertiarySubscriberIs.SelectedIndex = .Item("TER_SUBSCRIBER_IS")
                If Not IsDBNull(.Item("TER_SUBSCRIBER_PATIENT")) Then lupCaseTertiarySubscriberPatient.EditValue = .Item("TER_SUBSCRIBER_PATIENT") Else lupCaseTertiarySubscriberPatient.EditValue = -1
                If Not IsDBNull(.Item("TER_SUBSCRIBER_GUARANTOR")) Then lupCaseTertiarySubscriberGuarantor.EditValue = .Item("TER_SUBSCRIBER_GUARANTOR") Else lupCaseTertiarySubscriberGuarantor.EditValue = -1

                ' Here IsNumeric decides the branch, so both a null and a non-numeric value give
                ' -1.
                If IsNumeric(.Item("EMPLOYER")) Then lupCaseEmployer.EditValue = .Item("EMPLOYER") Else lupCaseEmployer.EditValue = -1

                If IsNumeric(.Item("PROVIDER")) Then lupCaseDefaultProvider.EditValue = .Item("PROVIDER") Else lupCaseDefaultProvider.EditValue = -1
                If IsNumeric(.Item("FACILITY")) Then lupCaseFacility.EditValue = .Item("FACILITY") Else lupCaseFacility.EditValue = -1

                If IsNumeric(.Item("SUPERVISING_PROVIDER")) Then lupCaseSupervisingProvider.EditValue = .Item("SUPERVISING_PROVIDER") Else lupCaseSupervisingProvider.EditValue = -1

                If IsNumeric(.Item("REFERRING_PATIENT")) Then lupCaseReferringPatient.EditValue = .Item("REFERRING_PATIENT") Else lupCaseReferringPatient.EditValue = -1

                If IsNumeric(.Item("ATTORNEY")) Then lupCaseAttorney.EditValue = .Item("ATTORNEY") Else lupCaseAttorney.EditValue = -1

                txtCaseBillingCategoryCode.EditValue = Convert.ToString(.Item("BILLING_CATEGORY"))

                If IsNumeric(.Item("OPERATING_PROVIDER")) Then lupCaseoperatingProvider.EditValue = .Item("OPERATING_PROVIDER") Else lupCaseoperatingProvider.EditValue = -1
                If IsNumeric(.Item("PURCHASED_SVC_PROVIDER")) Then lupCasePurchasedServiceProvider.EditValue = .Item("PURCHASED_SVC_PROVIDER") Else lupCasePurchasedServiceProvider.EditValue = -1
                If IsNumeric(.Item("ORDERING_PROVIDER")) Then lupCaseOrderingProvider.EditValue = .Item("ORDERING_PROVIDER") Else lupCaseOrderingProvider.EditValue = -1
                If IsNumeric(.Item("PRIMARY_CARE_PROVIDER")) Then lupCasePCP.EditValue = .Item("PRIMARY_CARE_PROVIDER") Else lupCasePCP.EditValue = -1
                ' These PCP dates are passed as short-date strings, so any stored time of day is
                ' dropped.
                If IsDate(.Item("PCPDLS")) Then dtpCasePCPDLS.EditValue = FormatDateTime(.Item("PCPDLS"), DateFormat.ShortDate)
                If IsDate(.Item("PCP_REFERRAL")) Then dtpCasePCPReferralDate.EditValue = FormatDateTime(.Item("PCP_REFERRAL"), DateFormat.ShortDate)
                If IsDate(.Item("PCPDNV")) Then dtpCasePCPDNV.EditValue = FormatDateTime(.Item("PCPDNV"), DateFormat.ShortDate)

                If IsNumeric(.Item("REFERRING_PROVIDER")) Then lupCaseReferringProvider.EditValue = .Item("REFERRING_PROVIDER") Else lupCaseReferringProvider.EditValue = -1
                ' The referring-provider dates are passed as the full converted string of the
                ' stored value.
                If IsDate(.Item("REFDLS")) Then dtpCaseReferringDateLastSeen.EditValue = Convert.ToString(.Item("REFDLS"))
                If IsDate(.Item("REF_REFERRAL")) Then dtpCaseReferringReferralDate.EditValue = Convert.ToString(.Item("REF_REFERRAL"))
                If IsDate(.Item("REFDNV")) Then dtpCaseReferringDNV.EditValue = Convert.ToString(.Item("REFDNV"))

                ' This guard is needed because every string starts with an empty string. Without
                ' it, a null or blank value would select the first item.
                If Convert.ToString(.Item("ASSIGN_BENEFITS")) <> "" Then
                    With cboCaseBenefitsAssignmentIndicator
                        For i = 0 To .Properties.Items.Count - 1
                            ' The raw column value is late-bound to a string, and the first item
                            ' whose text begins with it wins. For example, a stored "A" checked
                            ' against items "AB" and "A" selects index 0. If nothing matches, the
                            ' index stays unchanged.
                            If .Properties.Items(i).ToString().StartsWith(tblCase.Rows(0).Item("ASSIGN_BENEFITS")) Then
                                .SelectedIndex = i
                                Exit For
                            End If
                        Next
                    End With
                End If

                ' Same prefix match and empty-string guard as the benefits combo, applied to the
                ' release-of-information value.
                If Convert.ToString(.Item("RELEASE_INFORMATION")) <> "" Then
                    With cboCaseReleaseOfInformationAuthorized
                        For i = 0 To .Properties.Items.Count - 1
                            If .Properties.Items(i).ToString().StartsWith(tblCase.Rows(0).Item("RELEASE_INFORMATION")) Then
                                .SelectedIndex = i
                                Exit For
                            End If
                        Next
                    End With
                End If

                If Convert.ToString(.Item("FAMILY_PLANNING")) = "1" Then chkCaseFamilyPlanning.Checked = True
                If IsNumeric(.Item("EMPLOYMENT_STATUS")) Then cboCaseEmploymentStatus.SelectedIndex = .Item("EMPLOYMENT_STATUS")
                If IsNumeric(.Item("STUDENT_STATUS")) Then cboCaseStudentStatus.SelectedIndex = .Item("STUDENT_STATUS")
                If IsNumeric(.Item("ACCIDENT_TYPE")) Then cboCaseAccidentType.SelectedIndex = .Item("ACCIDENT_TYPE")
                txtCaseAccidentState.EditValue = Convert.ToString(.Item("ACCIDENT_STATE"))
                If IsNumeric(.Item("SPECIAL_PROGRAM_CODE")) Then cboCaseSpecialProgramCode.SelectedIndex = .Item("SPECIAL_PROGRAM_CODE")
                ' The stored number goes straight into the spin editor's Value.
                If IsNumeric(.Item("MONTHS_TREATED")) Then udCaseMonthsTreated.Value = .Item("MONTHS_TREATED")
                If IsNumeric(.Item("RETURN_TO_WORK_TYPE")) Then cboCaseReturnToWorkType.SelectedIndex = .Item("RETURN_TO_WORK_TYPE")
                txtCaseSurgicalProcedure.EditValue = Convert.ToString(.Item("SURGPROC"))
                txtCaseBirthWeight.EditValue = Convert.ToString(.Item("BIRTH_WEIGHT"))
                If IsNumeric(.Item("BIRTH_WEIGHT_UNITS")) Then cboCaseBirthWeightUnits.SelectedIndex = .Item("BIRTH_WEIGHT_UNITS")
                If IsDate(.Item("SURGDATE")) Then dtpCaseSurgeryDate.EditValue = FormatDateTime(.Item("SURGDATE"), DateFormat.ShortDate)

                txtCaseBillingCategoryCode.EditValue = Convert.ToString(.Item("BILLING_CATEGORY"))
                If IsDate(.Item("LAST_VISIT_DATE")) Then dtpCaseLastVisit.EditValue = FormatDateTime(.Item("LAST_VISIT_DATE"), DateFormat.ShortDate)

                ' The stored code list is handed to the token editor as a single string, and null
                ' becomes empty.
                tknCaseSpinalConditionCodes.EditValue = Convert.ToString(.Item("SPINAL_CONDITION_CODES"))

                ' These helpers run only when a case row exists, and only after all the main
                ' editors have been filled.
                FillDxCodes()

                FillClaimDates()

                FillMedicalHx()

                FillMedications()

                LoadAuths()

                If lcgCase.CustomHeaderButtons.Count > 2 Then
                End If


            End With

        End If

        ' This runs even when no case row was found.
        Call FillCustomFields()

        ' The auto Q code is computed after the fields are filled and is kept in sAutoQCode,
        ' separate from txtQCode, which holds the stored QCODE.
        sAutoQCode = BuildAutoQCode()

        ' The flag stays set while every editor above is written and is cleared only here. cmdSave
        ' is disabled after those writes, so a freshly loaded form starts with nothing to save.
        blnLoading = False
        cmdSave.Enabled = False

    End Sub

End Class
