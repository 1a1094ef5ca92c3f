' Fills the case section of the patient form from the tblCase row whose UID is held in
' lupCaseQCode. Each column is copied into its editor, with -1 standing for an empty lookup,
' Nothing for an empty date and an empty string for empty text. After the fields are set, it calls
' the fillers for diagnosis codes, claim dates, medical history, medications, supporting documents
' and authorizations. It then disables one header button on lcgCase and recomputes sAutoQCode.
' Nothing on the form changes when the lookup holds no number, holds -1 or less, or matches no
' row.
Imports Phoenix.DataCache
Imports DevExpress.XtraBars
Imports DevExpress.XtraBars.Helpers

Partial Public Class frmPatient
    Inherits Form

#Region "Cases"

    ''' <summary>
    ''' Reads its key only from lupCaseQCode.EditValue, so callers must set that lookup to the
    ''' wanted case UID before calling. A case that is not in tblCase leaves every control showing
    ''' the previously loaded case.
    ''' </summary>
    Private Sub FillCaseFields()
        ' EditValue is an Object, so IsNumeric runs first and AndAlso skips the numeric comparison
        ' for non-numeric values. The > -1 test rejects -1, the same "no selection" value this
        ' method writes into the other lookups below.
        If IsNumeric(lupCaseQCode.EditValue) AndAlso lupCaseQCode.EditValue > -1 Then
            ' The numeric guard above ensures the filter is a plain expression such as "UID=42".
            ' Only row(0) is used if several rows match.
            Dim row() As DataRow = tblCase.Select("UID=" & lupCaseQCode.EditValue)
            If row.Length > 0 Then
                ' Writes back the UID taken from the row itself, so the lookup holds the column's
                ' value rather than whatever value the editor held on entry.
                lupCaseQCode.EditValue = row(0)("UID")
                txtCaseQCode.Text = row(0)("QCODE")
                ' The column stores a zero-based item index, so a stored 2 selects the third item.
                ' When the value is null or non-numeric the combo is not reset and keeps its
                ' earlier selection. The same holds for every SelectedIndex assignment in this
                ' method.
                If IsNumeric(row(0)("RESPONSIBLE_PARTY_IS")) Then cboCaseResponsibleParty.SelectedIndex = row(0)("RESPONSIBLE_PARTY_IS")
                ' Unlike the combos, each responsible-party lookup is always overwritten. A null
                ' column becomes -1, so nothing stale from the previous case remains.
                If Not IsDBNull(row(0)("RESPONSIBLE_EMPLOYER")) Then lupRPEmployer.EditValue = row(0)("RESPONSIBLE_EMPLOYER") Else lupRPEmployer.EditValue = -1
                If Not IsDBNull(row(0)("RESPONSIBLE_ATTORNEY")) Then lupRPAttorney.EditValue = row(0)("RESPONSIBLE_ATTORNEY") Else lupRPAttorney.EditValue = -1
                If Not IsDBNull(row(0)("RESPONSIBLE_GUARANTOR")) Then lupRPGuarantor.EditValue = row(0)("RESPONSIBLE_GUARANTOR") Else lupRPGuarantor.EditValue = -1
                If Not IsDBNull(row(0)("RESPONSIBLE_PATIENT")) Then lupRPPatient.EditValue = row(0)("RESPONSIBLE_PATIENT") Else lupRPPatient.EditValue = -1
                ' Convert.ToString turns DBNull into an empty string, so text fields are cleared
                ' rather than left holding old text.
                txtCaseDescription.EditValue = Convert.ToString(row(0)("CASE_DESCRIPTION"))
                ' Copay is only set when numeric. A null copay leaves the previous case's amount
                ' in the box.
                If IsNumeric(row(0)("COPAY")) Then txtCaseCoPay.EditValue = row(0)("COPAY")
                txtCaseChiefComplaint.EditValue = Convert.ToString(row(0)("CASE_CHIEF"))
                ' IsDate is false for DBNull, so a missing date clears the editor by setting
                ' Nothing instead of keeping the old date.
                If IsDate(row(0)("CASE_DATE")) Then dtpCaseInitialDate.EditValue = row(0)("CASE_DATE") Else dtpCaseInitialDate.EditValue = Nothing
                If IsDate(row(0)("EXPIRATION")) Then dtpCaseExpirationDate.EditValue = row(0)("EXPIRATION") Else dtpCaseExpirationDate.EditValue = Nothing
                txtCaseCause.EditValue = Convert.ToString(row(0)("CASE_CAUSE"))
                txtCaseExternalID.EditValue = Convert.ToString(row(0)("CASE_EXT_ID"))
                ' A null column converts to "" and leaves the box unchecked. A stored "0" or "Y"
                ' also leaves it unchecked.
                ckAutoBill.Checked = (Convert.ToString(row(0)("AUTO_BILL")) = "1")
                If IsNumeric(row(0)("PRI_INS")) Then lupCasePrimaryInsurance.EditValue = row(0)("PRI_INS") Else lupCasePrimaryInsurance.EditValue = -1
                ' The primary type is written as the raw row value, while the secondary and
                ' tertiary types further down are converted to String first. An empty or null type
                ' sets "" rather than -1.
                If Convert.ToString(row(0)("PRI_TYPE")) <> "" Then lupCasePrimaryInsType.EditValue = row(0)("PRI_TYPE") Else lupCasePrimaryInsType.EditValue = ""
                txtCasePrimaryID.EditValue = Convert.ToString(row(0)("PRIINSID"))
                txtCasePrimaryGroupID.EditValue = Convert.ToString(row(0)("PRIGRP"))
                txtCasePrimaryClaimNumber.EditValue = Convert.ToString(row(0)("PRIINSCLAIM"))
                txtCasePrimaryGroupName.EditValue = Convert.ToString(row(0)("PRIGROUPNAME"))
                cboCasePrimaryPlan.EditValue = Convert.ToString(row(0)("PRIPLAN"))
                If IsDate(row(0)("PRI_ISSUE_DATE")) Then dtpCasePrimaryIssueDate.EditValue = row(0)("PRI_ISSUE_DATE") Else dtpCasePrimaryIssueDate.EditValue = Nothing
                If IsDate(row(0)("PRI_EXP_DATE")) Then dtpCasePrimaryExpiration.EditValue = row(0)("PRI_EXP_DATE") Else dtpCasePrimaryExpiration.EditValue = Nothing
                txtCasePrimaryAuth.EditValue = Convert.ToString(row(0)("PRIAUTH"))
                chkCasePrimaryAutoBill.Checked = (Convert.ToString(row(0)("PRI_AUTO_BILL")) = "1")
                If IsNumeric(row(0)("PRI_ACCEPT_ASSIGNMENT")) Then cboCasePrimaryAcceptAssignment.SelectedIndex = row(0)("PRI_ACCEPT_ASSIGNMENT")
                If IsNumeric(row(0)("PRI_SUBSCRIBER_RELATIONSHIP")) Then cboCasePrimarySubscriberRelationship.SelectedIndex = row(0)("PRI_SUBSCRIBER_RELATIONSHIP")
                If IsNumeric(row(0)("PRI_SUBSCRIBER_IS")) Then cboCasePrimarySubscriberIs.SelectedIndex = row(0)("PRI_SUBSCRIBER_IS")
                ' Subscriber patient and guarantor are tested with IsDBNull, not IsNumeric. A
                ' non-null value that is not numeric is therefore passed straight to the lookup.
                If Not IsDBNull(row(0)("PRI_SUBSCRIBER_PATIENT")) Then lupCasePrimarySubscriberPatient.EditValue = row(0)("PRI_SUBSCRIBER_PATIENT") Else lupCasePrimarySubscriberPatient.EditValue = -1
                If Not IsDBNull(row(0)("PRI_SUBSCRIBER_GUARANTOR")) Then lupCasePrimarySubscriberGuarantor.EditValue = row(0)("PRI_SUBSCRIBER_GUARANTOR") Else lupCasePrimarySubscriberGuarantor.EditValue = -1
                ' The secondary block mirrors the primary block column by column with the SEC
                ' prefix. A change to one payer's handling usually needs the same change in the
                ' other two.
                If IsNumeric(row(0)("SEC_INS")) Then lupCaseSecondaryIns.EditValue = row(0)("SEC_INS") Else lupCaseSecondaryIns.EditValue = -1
                If Convert.ToString(row(0)("SEC_TYPE")) <> "" Then lupCaseSecondaryInsType.EditValue = Convert.ToString(row(0)("SEC_TYPE")) Else lupCaseSecondaryInsType.EditValue = ""
                txtCaseSecondaryID.EditValue = Convert.ToString(row(0)("SECINSID"))
                txtCaseSecondaryGroupID.EditValue = Convert.ToString(row(0)("SECGRP"))
                txtCaseSecondaryClaimNumber.EditValue = Convert.ToString(row(0)("SECINSCLAIM"))
                txtCaseSecondaryGroupName.EditValue = Convert.ToString(row(0)("SECGROUPNAME"))
                cboCaseSecondaryPlan.EditValue = Convert.ToString(row(0)("SECPLAN"))
                If IsDate(row(0)("SEC_ISSUE_DATE")) Then dtpCaseSecondaryIssueDate.EditValue = row(0)("SEC_ISSUE_DATE") Else dtpCaseSecondaryIssueDate.EditValue = Nothing
                If IsDate(row(0)("SEC_EXP_DATE")) Then dtpCaseSecondaryExpiration.EditValue = row(0)("SEC_EXP_DATE") Else dtpCaseSecondaryExpiration.EditValue = Nothing
                txtCaseSecondaryAuth.EditValue = Convert.ToString(row(0)("SECAUTH"))
                chkCaseSecondaryAutoBill.Checked = (Convert.ToString(row(0)("SEC_AUTO_BILL")) = "1")
                If IsNumeric(row(0)("SEC_ACCEPT_ASSIGNMENT")) Then cboCaseSecondaryAcceptAssignment.SelectedIndex = row(0)("SEC_ACCEPT_ASSIGNMENT")
                If IsNumeric(row(0)("SEC_SUBSCRIBER_RELATIONSHIP")) Then cboCaseSecondarySubscriberRelationship.SelectedIndex = row(0)("SEC_SUBSCRIBER_RELATIONSHIP")
                If IsNumeric(row(0)("SEC_SUBSCRIBER_IS")) Then cboCaseSecondarySubscriberIs.SelectedIndex = row(0)("SEC_SUBSCRIBER_IS")
                If Not IsDBNull(row(0)("SEC_SUBSCRIBER_PATIENT")) Then lupCaseSecondarySubscriberPatient.EditValue = row(0)("SEC_SUBSCRIBER_PATIENT") Else lupCaseSecondarySubscriberPatient.EditValue = -1
                If Not IsDBNull(row(0)("SEC_SUBSCRIBER_GUARANTOR")) Then lupCaseSecondarySubscriberGuarantor.EditValue = row(0)("SEC_SUBSCRIBER_GUARANTOR") Else lupCaseSecondarySubscriberGuarantor.EditValue = -1
                ' The Medicare secondary-payer reason is kept as text with no -1 value. A null
                ' reason gives "".
                lupCaseMSPReason.EditValue = Convert.ToString(row(0)("SEC_MEDICARE_REASON"))
                ' The tertiary block repeats the same pattern with the TER prefix.
                If IsNumeric(row(0)("TER_INS")) Then lupCaseTertiaryIns.EditValue = row(0)("TER_INS") Else lupCaseTertiaryIns.EditValue = -1
                If Convert.ToString(row(0)("TER_TYPE")) <> "" Then lupCaseTertiaryInsType.EditValue = Convert.ToString(row(0)("TER_TYPE")) Else lupCaseTertiaryInsType.EditValue = ""
                txtCaseTertiaryID.EditValue = Convert.ToString(row(0)("TERINSID"))
                txtCaseTertiaryGroupID.EditValue = Convert.ToString(row(0)("TERGRP"))
                txtCaseTertiaryClaimNumber.EditValue = Convert.ToString(row(0)("TERINSCLAIM"))
                txtCaseTertiaryGroupName.EditValue = Convert.ToString(row(0)("TERGROUPNAME"))
                cboCaseTertiaryPlan.EditValue = Convert.ToString(row(0)("TERPLAN"))
                If IsDate(row(0)("TER_ISSUE_DATE")) Then dtpCaseTertiaryIssueDate.EditValue = row(0)("TER_ISSUE_DATE") Else dtpCaseTertiaryIssueDate.EditValue = Nothing
                If IsDate(row(0)("TER_EXP_DATE")) Then dtpCaseTertiaryExpiration.EditValue = row(0)("TER_EXP_DATE") Else dtpCaseTertiaryExpiration.EditValue = Nothing
                txtCaseTertiaryAuth.EditValue = Convert.ToString(row(0)("TERAUTH"))
                chkCaseTertiaryAutoBill.Checked = (Convert.ToString(row(0)("TER_AUTO_BILL")) = "1")
                If IsNumeric(row(0)("TER_ACCEPT_ASSIGNMENT")) Then cboCaseTertiaryAcceptAssignment.SelectedIndex = row(0)("TER_ACCEPT_ASSIGNMENT")
                If IsNumeric(row(0)("TER_SUBSCRIBER_RELATIONSHIP")) Then cboCaseTertiarySubscriberRelationship.SelectedIndex = row(0)("TER_SUBSCRIBER_RELATIONSHIP")
                If IsNumeric(row(0)("TER_SUBSCRIBER_IS")) Then cboCaseTertiarySubscriberIs.SelectedIndex = row(0)("TER_SUBSCRIBER_IS")
                If Not IsDBNull(row(0)("TER_SUBSCRIBER_PATIENT")) Then lupCaseTertiarySubscriberPatient.EditValue = row(0)("TER_SUBSCRIBER_PATIENT") Else lupCaseTertiarySubscriberPatient.EditValue = -1
                If Not IsDBNull(row(0)("TER_SUBSCRIBER_GUARANTOR")) Then lupCaseTertiarySubscriberGuarantor.EditValue = row(0)("TER_SUBSCRIBER_GUARANTOR") Else lupCaseTertiarySubscriberGuarantor.EditValue = -1
                ' These provider, facility and party lookups use IsNumeric, so DBNull and
                ' non-numeric text both fall back to -1.
                If IsNumeric(row(0)("EMPLOYER")) Then lupCaseEmployer.EditValue = row(0)("EMPLOYER") Else lupCaseEmployer.EditValue = -1
                If IsNumeric(row(0)("PROVIDER")) Then lupCaseDefaultProvider.EditValue = row(0)("PROVIDER") Else lupCaseDefaultProvider.EditValue = -1
                If IsNumeric(row(0)("FACILITY")) Then lupCaseFacility.EditValue = row(0)("FACILITY") Else lupCaseFacility.EditValue = -1
                If IsNumeric(row(0)("SUPERVISING_PROVIDER")) Then lupCaseSupervisingProvider.EditValue = row(0)("SUPERVISING_PROVIDER") Else lupCaseSupervisingProvider.EditValue = -1
                If IsNumeric(row(0)("REFERRING_PATIENT")) Then lupCaseReferringPatient.EditValue = row(0)("REFERRING_PATIENT") Else lupCaseReferringPatient.EditValue = -1
                If IsNumeric(row(0)("ATTORNEY")) Then lupCaseAttorney.EditValue = row(0)("ATTORNEY") Else lupCaseAttorney.EditValue = -1
                txtCaseBillingCategoryCode.EditValue = Convert.ToString(row(0)("BILLING_CATEGORY"))
                If IsNumeric(row(0)("OPERATING_PROVIDER")) Then lupCaseoperatingProvider.EditValue = row(0)("OPERATING_PROVIDER") Else lupCaseoperatingProvider.EditValue = -1
                If IsNumeric(row(0)("PURCHASED_SVC_PROVIDER")) Then lupCasePurchasedServiceProvider.EditValue = row(0)("PURCHASED_SVC_PROVIDER") Else lupCasePurchasedServiceProvider.EditValue = -1
                If IsNumeric(row(0)("ORDERING_PROVIDER")) Then lupCaseOrderingProvider.EditValue = row(0)("ORDERING_PROVIDER") Else lupCaseOrderingProvider.EditValue = -1
                If IsNumeric(row(0)("PRIMARY_CARE_PROVIDER")) Then lupCasePCP.EditValue = row(0)("PRIMARY_CARE_PROVIDER") Else lupCasePCP.EditValue = -1
                ' The PCP dates pass through FormatDateTime with ShortDate. The editor therefore
                ' receives a culture-formatted date string with no time part, rather than a Date
                ' value.
                If IsDate(row(0)("PCPDLS")) Then dtpCasePCPDLS.EditValue = FormatDateTime(CDate(row(0)("PCPDLS")), DateFormat.ShortDate) Else dtpCasePCPDLS.EditValue = Nothing
                If IsDate(row(0)("PCP_REFERRAL")) Then dtpCasePCPReferralDate.EditValue = FormatDateTime(CDate(row(0)("PCP_REFERRAL")), DateFormat.ShortDate) Else dtpCasePCPReferralDate.EditValue = Nothing
                If IsDate(row(0)("PCPDNV")) Then dtpCasePCPDNV.EditValue = FormatDateTime(CDate(row(0)("PCPDNV")), DateFormat.ShortDate) Else dtpCasePCPDNV.EditValue = Nothing
                If IsNumeric(row(0)("REFERRING_PROVIDER")) Then lupCaseReferringProvider.EditValue = row(0)("REFERRING_PROVIDER") Else lupCaseReferringProvider.EditValue = -1
                ' The referring dates use Convert.ToString instead of FormatDateTime. A stored
                ' DateTime with a time part therefore reaches the editor with that time included,
                ' unlike the PCP dates above.
                If IsDate(row(0)("REFDLS")) Then dtpCaseReferringDateLastSeen.EditValue = Convert.ToString(row(0)("REFDLS")) Else dtpCaseReferringDateLastSeen.EditValue = Nothing
                If IsDate(row(0)("REF_REFERRAL")) Then dtpCaseReferringReferralDate.EditValue = Convert.ToString(row(0)("REF_REFERRAL")) Else dtpCaseReferringReferralDate.EditValue = Nothing
                If IsDate(row(0)("REFDNV")) Then dtpCaseReferringDNV.EditValue = Convert.ToString(row(0)("REFDNV")) Else dtpCaseReferringDNV.EditValue = Nothing
                ' The empty check matters because every string starts with "". Without it, a null
                ' ASSIGN_BENEFITS would select item 0 instead of leaving the combo untouched.
                If Convert.ToString(row(0)("ASSIGN_BENEFITS")) <> "" Then
                    With cboCaseBenefitsAssignmentIndicator
                        Dim nIndex As Integer
                        For nIndex = 0 To .Properties.Items.Count - 1
                            ' Selects the first item whose text begins with the stored code. For
                            ' example, a stored "Y" picks the first item starting with "Y". The
                            ' comparison is case-sensitive, and when nothing matches the earlier
                            ' selection stays.
                            If .Properties.Items(nIndex).ToString.StartsWith(row(0)("ASSIGN_BENEFITS")) Then
                                .SelectedIndex = nIndex
                                Exit For
                            End If
                        Next
                    End With
                End If
                ' Uses the same prefix match as the benefits indicator, with the same reason for
                ' skipping an empty value.
                If Convert.ToString(row(0)("RELEASE_INFORMATION")) <> "" Then
                    With cboCaseReleaseOfInformationAuthorized
                        Dim nIndex As Integer
                        For nIndex = 0 To .Properties.Items.Count - 1
                            If .Properties.Items(nIndex).ToString.StartsWith(row(0)("RELEASE_INFORMATION")) Then
                                .SelectedIndex = nIndex
                                Exit For
                            End If
                        Next
                    End With
                End If
                ' This box, like the auto bill boxes above, is checked only when the stored value is "1".
                chkCaseFamilyPlanning.Checked = (Convert.ToString(row(0)("FAMILY_PLANNING")) = "1")
                If IsNumeric(row(0)("EMPLOYMENT_STATUS")) Then cboCaseEmploymentStatus.SelectedIndex = row(0)("EMPLOYMENT_STATUS")
                If IsNumeric(row(0)("STUDENT_STATUS")) Then cboCaseStudentStatus.SelectedIndex = row(0)("STUDENT_STATUS")
                If IsNumeric(row(0)("ACCIDENT_TYPE")) Then cboCaseAccidentType.SelectedIndex = row(0)("ACCIDENT_TYPE")
                txtCaseAccidentState.EditValue = Convert.ToString(row(0)("ACCIDENT_STATE"))
                If IsNumeric(row(0)("SPECIAL_PROGRAM_CODE")) Then cboCaseSpecialProgramCode.SelectedIndex = row(0)("SPECIAL_PROGRAM_CODE")
                ' The spin editor is only updated when the column is numeric, so a null leaves the
                ' previous case's month count.
                If IsNumeric(row(0)("MONTHS_TREATED")) Then udCaseMonthsTreated.Value = row(0)("MONTHS_TREATED")
                If IsNumeric(row(0)("RETURN_TO_WORK_TYPE")) Then cboCaseReturnToWorkType.SelectedIndex = row(0)("RETURN_TO_WORK_TYPE")
                txtCaseSurgicalProcedure.EditValue = Convert.ToString(row(0)("SURGPROC"))
                txtCaseBirthWeight.EditValue = Convert.ToString(row(0)("BIRTH_WEIGHT"))
                ' The birth weight text is always replaced, but its unit combo keeps its old index
                ' when the stored unit is null.
                If IsNumeric(row(0)("BIRTH_WEIGHT_UNITS")) Then cboCaseBirthWeightUnits.SelectedIndex = row(0)("BIRTH_WEIGHT_UNITS")
                ' Surgery and last-visit dates get the same short-date string treatment as the PCP
                ' dates.
                If IsDate(row(0)("SURGDATE")) Then dtpCaseSurgeryDate.EditValue = FormatDateTime(CDate(row(0)("SURGDATE")), DateFormat.ShortDate) Else dtpCaseSurgeryDate.EditValue = Nothing
                If IsDate(row(0)("LAST_VISIT_DATE")) Then dtpCaseLastVisit.EditValue = FormatDateTime(CDate(row(0)("LAST_VISIT_DATE")), DateFormat.ShortDate) Else dtpCaseLastVisit.EditValue = Nothing
                ' Spinal condition codes go to the token editor as one string, with DBNull
                ' becoming "".
                tknCaseSpinalConditionCodes.EditValue = Convert.ToString(row(0)("SPINAL_CONDITION_CODES"))
                ' The related lists are loaded only after a matching row has been found and its
                ' fields set. A failed lookup therefore never refreshes them against a stale case.
                FillDxCodes()
                FillClaimDates()
                FillMedicalHx()
                FillMedications()
                FillSupportingDocs()
                LoadAuths()
                ' The Count check prevents an index error when the group has three or fewer header
                ' buttons. In that case nothing is disabled.
                If lcgCase.CustomHeaderButtons.Count > 3 Then
                    lcgCase.CustomHeaderButtons(3).Properties.Enabled = False
                End If
                ' Runs last on every successful load, after all fields and related lists for the
                ' new case are in place. The value is kept in sAutoQCode.
                sAutoQCode = BuildAutoQCode()
            End If
        End If
    End Sub

#End Region

End Class
