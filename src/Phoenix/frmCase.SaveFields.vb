' Saves the case editor's contents to the PATIENT_CASE table and then runs the related save
' routines. SaveFields first requires an open cnLocal connection and a QCode that is unique for
' the patient, then branches on iUID. A negative iUID means a new case: it is inserted with one
' parameterized batch that also deactivates the patient's other cases and returns the new identity
' into iUID. Otherwise each column is passed to UpdatePatientCaseField and written through
' daCase.Update. Both paths write an audit entry, run the plan, diagnosis, date, insurance-count,
' medication and history saves, hand the case id to procOnSaved, refresh other open billing forms
' and close the form.
Imports System.Data.SqlClient
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.Utils.DirectXPaint.Svg
Imports DevExpress.DXperience.Demos
Imports DevExpress.XtraRichEdit.Fields
Imports System.Runtime.InteropServices.ComTypes
Imports DevExpress.Utils.Animation
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraPrinting

Partial Public Class frmCase
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Takes no arguments and reads the form's controls directly, along with the form state iPTID
    ''' (the patient) and iUID (the case id, negative until the row exists). The form is closed on
    ''' return, so nothing after the call can rely on it staying open.
    ''' </summary>
    Private Sub SaveFields()

        ' This guard runs before any change. If cnLocal is not Open, the user is told and the
        ' method returns, leaving the QCode, the database and the audit trail untouched and the
        ' form open for another try.
        If Not cnLocal.State = ConnectionState.Open Then
            MsgBox("The connection to the database has been lost. Please move to a better location or plug into a wired network to continue saving")
            Exit Sub
        End If

        ' A blank or whitespace-only QCode is replaced by BuildAutoQCode before the uniqueness
        ' check, so a generated code goes through the same check as a typed one.
        If txtQCode.Text.Trim = String.Empty Then txtQCode.Text = BuildAutoQCode()

        ' GetUniqueQCode receives the patient id and this case's id, and the text box is rewritten
        ' with whatever it returns. Both the insert and the update read the QCode from that text
        ' box afterwards, so the adjusted value is the one stored.
        Dim uniqueQCode As String = GetUniqueQCode(txtQCode.Text, iPTID, iUID)
        ' The user is told only when the code actually changed; an unchanged code saves silently.
        If uniqueQCode <> txtQCode.Text Then
            txtQCode.Text = uniqueQCode
            MessageBox.Show("QCode adjusted to """ & uniqueQCode & """ to avoid a duplicate for this patient.", "QCode Adjusted", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

        ' A negative iUID marks a case with no PATIENT_CASE row yet. Zero or positive means an
        ' existing row is edited in place.
        If iUID < 0 Then
            'inserting new row...
            Dim sql As String
            ' iPTID is concatenated into the text rather than passed as a parameter. This UPDATE
            ' clears ACTIVE on every case of the patient before the INSERT adds the new one with
            ' ACTIVE = 1, so once the batch runs the new case is the patient's active one.
            sql = "UPDATE PATIENT_CASE SET ACTIVE = 0 WHERE PTID=" & iPTID & ";" & vbCrLf
            ' The column list and the VALUES list must stay in the same order and count, because
            ' INSERT matches them by position. Adding a column means adding it here, in VALUES,
            ' and as an AddWithValue call.
            sql &= "INSERT INTO [PATIENT_CASE] ([PTID],[ACTIVE],[QCODE],[CASE_DESCRIPTION],[CASE_DATE],[EXPIRATION],[CASE_CHIEF],[CASE_EXT_ID],[CASE_CAUSE],[AUTO_BILL],[RESPONSIBLE_PARTY_IS]"
            sql &= ",[RESPONSIBLE_PATIENT],[RESPONSIBLE_GUARANTOR],[RESPONSIBLE_ATTORNEY],[RESPONSIBLE_EMPLOYER],[COPAY],[PRIINS],[PRI_INS],[PRI_TYPE],[PRITYPE],[PRIGRP],[PRIGROUPNAME]"
            sql &= ",[PRIPLAN],[PRIINSID],[PRIINSCLAIM],[PRIAUTH],[PRIALLOWED],[PRIUSED],[PRIREMAIN],[PRI_ISSUE_DATE],[PRI_EXP_DATE],[PRI_AUTO_BILL],[PRI_ACCEPT_ASSIGNMENT]"
            sql &= ",[PRI_SUBSCRIBER_RELATIONSHIP],[PRI_SUBSCRIBER_IS],[PRI_SUBSCRIBER_PATIENT],[PRI_SUBSCRIBER_GUARANTOR],[SECINS],[SEC_INS],[SECTYPE],[SEC_TYPE],[SECGRP]"
            sql &= ",[SECINSID],[SECGROUPNAME],[SECPLAN],[SECINSCLAIM],[SECAUTH],[SECALLOWED],[SECUSED],[SECREMAIN],[SEC_ISSUE_DATE],[SEC_EXP_DATE],[SEC_AUTO_BILL],[SEC_ACCEPT_ASSIGNMENT]"
            sql &= ",[SEC_SUBSCRIBER_IS],[SEC_SUBSCRIBER_RELATIONSHIP],[SEC_SUBSCRIBER_PATIENT],[SEC_SUBSCRIBER_GUARANTOR],[SEC_MEDICARE_REASON],[TERINS],[TER_INS],[TER_TYPE],[TERINSID]"
            sql &= ",[TERGRP],[TERINSCLAIM],[TERGROUPNAME],[TERPLAN],[TER_ISSUE_DATE],[TER_EXP_DATE],[TERAUTH],[TER_AUTO_BILL],[TER_ACCEPT_ASSIGNMENT],[TER_SUBSCRIBER_RELATIONSHIP]"
            sql &= ",[TER_SUBSCRIBER_IS],[TER_SUBSCRIBER_PATIENT],[TER_SUBSCRIBER_GUARANTOR],[PROVIDER],[REFERRING_PROVIDER],[SUPERVISING_PROVIDER],[PRIMARY_CARE_PROVIDER]"
            sql &= ",[OPERATING_PROVIDER],[PURCHASED_SVC_PROVIDER],[ORDERING_PROVIDER],[EMPLOYER],[FACILITY],[REFERRING_PATIENT],[ATTORNEY],[BILLING_CATEGORY],[REFPROV],[REFDLS]"
            sql &= ",[REF_REFERRAL],[REFDNV],[PCP],[PCPDLS],[PCP_REFERRAL],[PCPDNV],[SURGPROC],[SURGDATE],[INJDATE],[EVALDATE],[WORKSTAT],[CERTSTART],[CERTEND],[CASE_INDEX]"
            sql &= ",[FIRST_VISIT_DATE],[LAST_VISIT_DATE],[FIRST_NOTE_DATE],[LAST_NOTE_DATE],[VISIT_COUNT],[NOTE_COUNT],[RXSTART],[RXEND],[ASSIGN_BENEFITS],[RELEASE_INFORMATION]"
            sql &= ",[EPSDT],[FAMILY_PLANNING],[EMPLOYMENT_STATUS],[STUDENT_STATUS],[ACCIDENT_TYPE],[ACCIDENT_STATE],[SPECIAL_PROGRAM_CODE],[MONTHS_TREATED],[RETURN_TO_WORK_TYPE]"
            sql &= ",[BIRTH_WEIGHT],[BIRTH_WEIGHT_UNITS],[SPINAL_CONDITION_CODES],[STATEMENT_INS_BAL]"
            sql &= ",[STATEMENT_PAT_BAL],[STATEMENT_CHARGES],[STATEMENT_PAYMENTS],[STATEMENT_AGING_0],[STATEMENT_AGING_1],[STATEMENT_AGING_2],[STATEMENT_AGING_3],[STATEMENT_AGING_4])"
            ' Each @name in VALUES is filled by the AddWithValue call of the same name below. A
            ' name with no matching parameter makes the command fail when it executes.
            sql &= "  VALUES (@PTID,@ACTIVE,@QCODE,@CASE_DESCRIPTION,@CASE_DATE,@EXPIRATION,@CASE_CHIEF,@CASE_EXT_ID,@CASE_CAUSE,@AUTO_BILL,@RESPONSIBLE_PARTY_IS"
            sql &= ",@RESPONSIBLE_PATIENT,@RESPONSIBLE_GUARANTOR,@RESPONSIBLE_ATTORNEY,@RESPONSIBLE_EMPLOYER,@COPAY,@PRIINS,@PRI_INS,@PRI_TYPE,@PRITYPE,@PRIGRP,@PRIGROUPNAME"
            sql &= ",@PRIPLAN,@PRIINSID,@PRIINSCLAIM,@PRIAUTH,@PRIALLOWED,@PRIUSED,@PRIREMAIN,@PRI_ISSUE_DATE,@PRI_EXP_DATE,@PRI_AUTO_BILL,@PRI_ACCEPT_ASSIGNMENT"
            sql &= ",@PRI_SUBSCRIBER_RELATIONSHIP,@PRI_SUBSCRIBER_IS,@PRI_SUBSCRIBER_PATIENT,@PRI_SUBSCRIBER_GUARANTOR,@SECINS,@SEC_INS,@SECTYPE,@SEC_TYPE,@SECGRP"
            sql &= ",@SECINSID,@SECGROUPNAME,@SECPLAN,@SECINSCLAIM,@SECAUTH,@SECALLOWED,@SECUSED,@SECREMAIN,@SEC_ISSUE_DATE,@SEC_EXP_DATE,@SEC_AUTO_BILL,@SEC_ACCEPT_ASSIGNMENT"
            sql &= ",@SEC_SUBSCRIBER_IS,@SEC_SUBSCRIBER_RELATIONSHIP,@SEC_SUBSCRIBER_PATIENT,@SEC_SUBSCRIBER_GUARANTOR,@SEC_MEDICARE_REASON,@TERINS,@TER_INS,@TER_TYPE,@TERINSID"
            sql &= ",@TERGRP,@TERINSCLAIM,@TERGROUPNAME,@TERPLAN,@TER_ISSUE_DATE,@TER_EXP_DATE,@TERAUTH,@TER_AUTO_BILL,@TER_ACCEPT_ASSIGNMENT,@TER_SUBSCRIBER_RELATIONSHIP"
            sql &= ",@TER_SUBSCRIBER_IS,@TER_SUBSCRIBER_PATIENT,@TER_SUBSCRIBER_GUARANTOR,@PROVIDER,@REFERRING_PROVIDER,@SUPERVISING_PROVIDER,@PRIMARY_CARE_PROVIDER"
            sql &= ",@OPERATING_PROVIDER,@PURCHASED_SVC_PROVIDER,@ORDERING_PROVIDER,@EMPLOYER,@FACILITY,@REFERRING_PATIENT,@ATTORNEY,@BILLING_CATEGORY,@REFPROV,@REFDLS"
            sql &= ",@REF_REFERRAL,@REFDNV,@PCP,@PCPDLS,@PCP_REFERRAL,@PCPDNV,@SURGPROC,@SURGDATE,@INJDATE,@EVALDATE,@WORKSTAT,@CERTSTART,@CERTEND,@CASE_INDEX"
            sql &= ",@FIRST_VISIT_DATE,@LAST_VISIT_DATE,@FIRST_NOTE_DATE,@LAST_NOTE_DATE,@VISIT_COUNT,@NOTE_COUNT,@RXSTART,@RXEND,@ASSIGN_BENEFITS,@RELEASE_INFORMATION"
            sql &= ",@EPSDT,@FAMILY_PLANNING,@EMPLOYMENT_STATUS,@STUDENT_STATUS,@ACCIDENT_TYPE,@ACCIDENT_STATE,@SPECIAL_PROGRAM_CODE,@MONTHS_TREATED,@RETURN_TO_WORK_TYPE"
            sql &= ",@BIRTH_WEIGHT,@BIRTH_WEIGHT_UNITS,@SPINAL_CONDITION_CODES,@STATEMENT_INS_BAL"
            sql &= ",@STATEMENT_PAT_BAL,@STATEMENT_CHARGES,@STATEMENT_PAYMENTS,@STATEMENT_AGING_0,@STATEMENT_AGING_1,@STATEMENT_AGING_2,@STATEMENT_AGING_3,@STATEMENT_AGING_4)"
            ' The batch ends by selecting SCOPE_IDENTITY, the identity generated by the INSERT in
            ' this batch. The UPDATE and INSERT return no rows, so this is the first result
            ' ExecuteScalar sees.
            sql &= "; SELECT SCOPE_IDENTITY()"
            ' The command runs on the shared cnLocal connection; Using disposes only the command,
            ' not the connection.
            Using cm As New SqlCommand(sql, cnLocal)
                ' AddWithValue infers each parameter's SQL type from its value, so whatever a
                ' control returns (string, date, decimal or integer) decides the type sent.
                cm.Parameters.AddWithValue("@PTID", iPTID)
                cm.Parameters.AddWithValue("@ACTIVE", 1)
                cm.Parameters.AddWithValue("@QCODE", txtQCode.Text)
                cm.Parameters.AddWithValue("@CASE_DESCRIPTION", txtCaseDescription.EditValue)
                ' A date is stored only when the editor holds something IsDate accepts; an empty
                ' or unparseable editor becomes SQL NULL. This pattern repeats for every date
                ' column below.
                cm.Parameters.AddWithValue("@CASE_DATE", If(IsDate(dtpCaseInitialDate.EditValue), dtpCaseInitialDate.EditValue, DBNull.Value))
                cm.Parameters.AddWithValue("@EXPIRATION", If(IsDate(dtpCaseExpirationDate.EditValue), dtpCaseExpirationDate.EditValue, DBNull.Value))
                cm.Parameters.AddWithValue("@CASE_CHIEF", txtCaseChiefComplaint.EditValue)
                cm.Parameters.AddWithValue("@CASE_EXT_ID", txtCaseExternalID.EditValue)
                cm.Parameters.AddWithValue("@CASE_CAUSE", txtCaseCause.EditValue)
                ' Check boxes are stored as 1 or 0 rather than as a Boolean.
                cm.Parameters.AddWithValue("@AUTO_BILL", If(ckAutoBill.Checked, 1, 0))
                ' Combos stored by SelectedIndex save the position of the chosen item, so
                ' reordering the items changes the meaning of stored values. With nothing
                ' selected, SelectedIndex is -1.
                cm.Parameters.AddWithValue("@RESPONSIBLE_PARTY_IS", cboCaseResponsibleParty.SelectedIndex)
                ' Id lookups are stored only when their value is numeric; anything else, such as
                ' no selection, is written as -1, which this insert uses as its no-link marker.
                ' The provider, employer, facility, attorney and referring-patient lookups further
                ' down follow the same rule.
                cm.Parameters.AddWithValue("@RESPONSIBLE_PATIENT", If(IsNumeric(lupRPPatient.EditValue), lupRPPatient.EditValue, -1))
                cm.Parameters.AddWithValue("@RESPONSIBLE_GUARANTOR", If(IsNumeric(lupRPGuarantor.EditValue), lupRPGuarantor.EditValue, -1))
                cm.Parameters.AddWithValue("@RESPONSIBLE_ATTORNEY", If(IsNumeric(lupRPAttorney.EditValue), lupRPAttorney.EditValue, -1))
                cm.Parameters.AddWithValue("@RESPONSIBLE_EMPLOYER", If(IsNumeric(lupRPEmployer.EditValue), lupRPEmployer.EditValue, -1))
                ' Copay is coerced to Decimal. For example, an entry of 25.5 stores 25.5D, while a
                ' blank or non-numeric entry stores 0 rather than NULL.
                cm.Parameters.AddWithValue("@COPAY", If(IsNumeric(txtCaseCoPay.EditValue), CDec(txtCaseCoPay.EditValue), 0D))
                ' PRIINS and PRI_INS receive the same lookup value, as do PRI_TYPE and PRITYPE on
                ' the next pair, so both columns of each pair start out equal on a new case.
                cm.Parameters.AddWithValue("@PRIINS", lupCasePrimaryInsurance.EditValue)
                cm.Parameters.AddWithValue("@PRI_INS", lupCasePrimaryInsurance.EditValue)
                cm.Parameters.AddWithValue("@PRI_TYPE", lupCasePrimaryInsType.EditValue)
                cm.Parameters.AddWithValue("@PRITYPE", lupCasePrimaryInsType.EditValue)
                cm.Parameters.AddWithValue("@PRIGRP", txtCasePrimaryGroupID.EditValue)
                cm.Parameters.AddWithValue("@PRIGROUPNAME", txtCasePrimaryGroupName.EditValue)
                cm.Parameters.AddWithValue("@PRIPLAN", cboCasePrimaryPlan.EditValue)
                cm.Parameters.AddWithValue("@PRIINSID", txtCasePrimaryID.EditValue)
                cm.Parameters.AddWithValue("@PRIINSCLAIM", txtCasePrimaryClaimNumber.EditValue)
                cm.Parameters.AddWithValue("@PRIAUTH", txtCasePrimaryAuth.EditValue)
                ' Allowed, used and remaining counts start at zero for a new case; no control
                ' supplies them here.
                cm.Parameters.AddWithValue("@PRIALLOWED", 0)
                cm.Parameters.AddWithValue("@PRIUSED", 0)
                cm.Parameters.AddWithValue("@PRIREMAIN", 0)
                cm.Parameters.AddWithValue("@PRI_ISSUE_DATE", If(IsDate(dtpCasePrimaryIssueDate.EditValue), dtpCasePrimaryIssueDate.EditValue, DBNull.Value))
                cm.Parameters.AddWithValue("@PRI_EXP_DATE", If(IsDate(dtpCasePrimaryExpiration.EditValue), dtpCasePrimaryExpiration.EditValue, DBNull.Value))
                cm.Parameters.AddWithValue("@PRI_AUTO_BILL", If(chkCasePrimaryAutoBill.Checked, 1, 0))
                cm.Parameters.AddWithValue("@PRI_ACCEPT_ASSIGNMENT", cboCasePrimaryAcceptAssignment.SelectedIndex)
                cm.Parameters.AddWithValue("@PRI_SUBSCRIBER_RELATIONSHIP", cboCasePrimarySubscriberRelationship.SelectedIndex)
                ' When the primary subscriber relationship is the first entry (index 0), all three
                ' subscriber columns are forced to -1 and the subscriber controls are ignored.
                ' Otherwise their current values are stored as they are, without the numeric
                ' fallback used for other lookups.
                If cboCasePrimarySubscriberRelationship.SelectedIndex = 0 Then
                    cm.Parameters.AddWithValue("@PRI_SUBSCRIBER_IS", -1)
                    cm.Parameters.AddWithValue("@PRI_SUBSCRIBER_PATIENT", -1)
                    cm.Parameters.AddWithValue("@PRI_SUBSCRIBER_GUARANTOR", -1)
                Else
                    cm.Parameters.AddWithValue("@PRI_SUBSCRIBER_IS", cboCasePrimarySubscriberIs.SelectedIndex)
                    cm.Parameters.AddWithValue("@PRI_SUBSCRIBER_PATIENT", lupCasePrimarySubscriberPatient.EditValue)
                    cm.Parameters.AddWithValue("@PRI_SUBSCRIBER_GUARANTOR", lupCasePrimarySubscriberGuarantor.EditValue)
                End If
                ' Secondary insurance mirrors the primary block, again writing each insurance
                ' value and type value to both columns of its pair.
                cm.Parameters.AddWithValue("@SECINS", lupCaseSecondaryIns.EditValue)
                cm.Parameters.AddWithValue("@SEC_INS", lupCaseSecondaryIns.EditValue)
                cm.Parameters.AddWithValue("@SECTYPE", lupCaseSecondaryInsType.EditValue)
                cm.Parameters.AddWithValue("@SEC_TYPE", lupCaseSecondaryInsType.EditValue)
                cm.Parameters.AddWithValue("@SECGRP", txtCaseSecondaryGroupID.EditValue)
                cm.Parameters.AddWithValue("@SECINSID", txtCaseSecondaryID.EditValue)
                cm.Parameters.AddWithValue("@SECGROUPNAME", txtCaseSecondaryGroupName.EditValue)
                cm.Parameters.AddWithValue("@SECPLAN", cboCaseSecondaryPlan.EditValue)
                cm.Parameters.AddWithValue("@SECINSCLAIM", txtCaseSecondaryClaimNumber.EditValue)
                cm.Parameters.AddWithValue("@SECAUTH", txtCaseSecondaryAuth.EditValue)
                cm.Parameters.AddWithValue("@SECALLOWED", 0)
                cm.Parameters.AddWithValue("@SECUSED", 0)
                cm.Parameters.AddWithValue("@SECREMAIN", 0)
                cm.Parameters.AddWithValue("@SEC_ISSUE_DATE", If(IsDate(dtpCaseSecondaryIssueDate.EditValue), dtpCaseSecondaryIssueDate.EditValue, DBNull.Value))
                cm.Parameters.AddWithValue("@SEC_EXP_DATE", If(IsDate(dtpCaseSecondaryExpiration.EditValue), dtpCaseSecondaryExpiration.EditValue, DBNull.Value))
                cm.Parameters.AddWithValue("@SEC_AUTO_BILL", If(chkCaseSecondaryAutoBill.Checked, 1, 0))
                cm.Parameters.AddWithValue("@SEC_ACCEPT_ASSIGNMENT", cboCaseSecondaryAcceptAssignment.SelectedIndex)
                ' The secondary and tertiary subscriber rule matches the primary one, written
                ' inline: relationship index 0 writes -1, and any other index writes the control's
                ' value. For example, relationship index 2 with subscriber-is index 1 stores 1,
                ' but relationship index 0 stores -1 whatever the subscriber-is combo shows.
                cm.Parameters.AddWithValue("@SEC_SUBSCRIBER_IS", If(cboCaseSecondarySubscriberRelationship.SelectedIndex = 0, -1, cboCaseSecondarySubscriberIs.SelectedIndex))
                cm.Parameters.AddWithValue("@SEC_SUBSCRIBER_RELATIONSHIP", cboCaseSecondarySubscriberRelationship.SelectedIndex)
                cm.Parameters.AddWithValue("@SEC_SUBSCRIBER_PATIENT", If(cboCaseSecondarySubscriberRelationship.SelectedIndex = 0, -1, lupCaseSecondarySubscriberPatient.EditValue))
                cm.Parameters.AddWithValue("@SEC_SUBSCRIBER_GUARANTOR", If(cboCaseSecondarySubscriberRelationship.SelectedIndex = 0, -1, lupCaseSecondarySubscriberGuarantor.EditValue))
                cm.Parameters.AddWithValue("@SEC_MEDICARE_REASON", lupCaseMSPReason.EditValue)
                ' Tertiary insurance follows the secondary layout, without a medicare-reason
                ' column.
                cm.Parameters.AddWithValue("@TERINS", lupCaseTertiaryIns.EditValue)
                cm.Parameters.AddWithValue("@TER_INS", lupCaseTertiaryIns.EditValue)
                cm.Parameters.AddWithValue("@TER_TYPE", lupCaseTertiaryInsType.EditValue)
                cm.Parameters.AddWithValue("@TERINSID", txtCaseTertiaryID.EditValue)
                cm.Parameters.AddWithValue("@TERGRP", txtCaseTertiaryGroupID.EditValue)
                cm.Parameters.AddWithValue("@TERINSCLAIM", txtCaseTertiaryClaimNumber.EditValue)
                cm.Parameters.AddWithValue("@TERGROUPNAME", txtCaseTertiaryGroupName.EditValue)
                cm.Parameters.AddWithValue("@TERPLAN", cboCaseTertiaryPlan.EditValue)
                cm.Parameters.AddWithValue("@TER_ISSUE_DATE", If(IsDate(dtpCaseTertiaryIssueDate.EditValue), dtpCaseTertiaryIssueDate.EditValue, DBNull.Value))
                cm.Parameters.AddWithValue("@TER_EXP_DATE", If(IsDate(dtpCaseTertiaryExpiration.EditValue), dtpCaseTertiaryExpiration.EditValue, DBNull.Value))
                cm.Parameters.AddWithValue("@TERAUTH", txtCaseTertiaryAuth.EditValue)
                cm.Parameters.AddWithValue("@TER_AUTO_BILL", If(chkCaseTertiaryAutoBill.Checked, 1, 0))
                cm.Parameters.AddWithValue("@TER_ACCEPT_ASSIGNMENT", cboCaseTertiaryAcceptAssignment.SelectedIndex)
                cm.Parameters.AddWithValue("@TER_SUBSCRIBER_RELATIONSHIP", cboCaseTertiarySubscriberRelationship.SelectedIndex)
                cm.Parameters.AddWithValue("@TER_SUBSCRIBER_IS", If(cboCaseTertiarySubscriberRelationship.SelectedIndex = 0, -1, cboCaseTertiarySubscriberIs.SelectedIndex))
                cm.Parameters.AddWithValue("@TER_SUBSCRIBER_PATIENT", If(cboCaseTertiarySubscriberRelationship.SelectedIndex = 0, -1, lupCaseTertiarySubscriberPatient.EditValue))
                cm.Parameters.AddWithValue("@TER_SUBSCRIBER_GUARANTOR", If(cboCaseTertiarySubscriberRelationship.SelectedIndex = 0, -1, lupCaseTertiarySubscriberGuarantor.EditValue))
                cm.Parameters.AddWithValue("@PROVIDER", If(IsNumeric(lupCaseDefaultProvider.EditValue), lupCaseDefaultProvider.EditValue, -1))
                cm.Parameters.AddWithValue("@REFERRING_PROVIDER", If(IsNumeric(lupCaseReferringProvider.EditValue), lupCaseReferringProvider.EditValue, -1))
                cm.Parameters.AddWithValue("@SUPERVISING_PROVIDER", If(IsNumeric(lupCaseSupervisingProvider.EditValue), lupCaseSupervisingProvider.EditValue, -1))
                cm.Parameters.AddWithValue("@PRIMARY_CARE_PROVIDER", If(IsNumeric(lupCasePCP.EditValue), lupCasePCP.EditValue, -1))
                cm.Parameters.AddWithValue("@OPERATING_PROVIDER", If(IsNumeric(lupCaseoperatingProvider.EditValue), lupCaseoperatingProvider.EditValue, -1))
                cm.Parameters.AddWithValue("@PURCHASED_SVC_PROVIDER", If(IsNumeric(lupCasePurchasedServiceProvider.EditValue), lupCasePurchasedServiceProvider.EditValue, -1))
                cm.Parameters.AddWithValue("@ORDERING_PROVIDER", If(IsNumeric(lupCaseOrderingProvider.EditValue), lupCaseOrderingProvider.EditValue, -1))
                cm.Parameters.AddWithValue("@EMPLOYER", If(IsNumeric(lupCaseEmployer.EditValue), lupCaseEmployer.EditValue, -1))
                cm.Parameters.AddWithValue("@FACILITY", If(IsNumeric(lupCaseFacility.EditValue), lupCaseFacility.EditValue, -1))
                cm.Parameters.AddWithValue("@REFERRING_PATIENT", If(IsNumeric(lupCaseReferringPatient.EditValue), lupCaseReferringPatient.EditValue, -1))
                cm.Parameters.AddWithValue("@ATTORNEY", If(IsNumeric(lupCaseAttorney.EditValue), lupCaseAttorney.EditValue, -1))
                cm.Parameters.AddWithValue("@BILLING_CATEGORY", txtCaseBillingCategoryCode.EditValue)
                ' REFPROV and PCP reuse the referring-provider and primary-care lookups already
                ' written to REFERRING_PROVIDER and PRIMARY_CARE_PROVIDER, with the same -1
                ' fallback, so each pair starts identical.
                cm.Parameters.AddWithValue("@REFPROV", If(IsNumeric(lupCaseReferringProvider.EditValue), lupCaseReferringProvider.EditValue, -1))
                cm.Parameters.AddWithValue("@REFDLS", If(IsDate(dtpCaseReferringDateLastSeen.EditValue), dtpCaseReferringDateLastSeen.EditValue, DBNull.Value))
                cm.Parameters.AddWithValue("@REF_REFERRAL", If(IsDate(dtpCaseReferringReferralDate.EditValue), dtpCaseReferringReferralDate.EditValue, DBNull.Value))
                cm.Parameters.AddWithValue("@REFDNV", If(IsDate(dtpCaseReferringDNV.EditValue), dtpCaseReferringDNV.EditValue, DBNull.Value))
                cm.Parameters.AddWithValue("@PCP", If(IsNumeric(lupCasePCP.EditValue), lupCasePCP.EditValue, -1))
                cm.Parameters.AddWithValue("@PCPDLS", If(IsDate(dtpCasePCPDLS.EditValue), dtpCasePCPDLS.EditValue, DBNull.Value))
                cm.Parameters.AddWithValue("@PCP_REFERRAL", If(IsDate(dtpCasePCPReferralDate.EditValue), dtpCasePCPReferralDate.EditValue, DBNull.Value))
                cm.Parameters.AddWithValue("@PCPDNV", If(IsDate(dtpCasePCPDNV.EditValue), dtpCasePCPDNV.EditValue, DBNull.Value))
                cm.Parameters.AddWithValue("@SURGPROC", txtCaseSurgicalProcedure.EditValue)
                cm.Parameters.AddWithValue("@SURGDATE", If(IsDate(dtpCaseSurgeryDate.EditValue), dtpCaseSurgeryDate.EditValue, DBNull.Value))
                ' These tracking columns have no control on this form and are created as NULL,
                ' with the visit and note counts at zero. LAST_VISIT_DATE is the only one of this
                ' group taken from the form.
                cm.Parameters.AddWithValue("@INJDATE", DBNull.Value)
                cm.Parameters.AddWithValue("@EVALDATE", DBNull.Value)
                cm.Parameters.AddWithValue("@WORKSTAT", DBNull.Value)
                cm.Parameters.AddWithValue("@CERTSTART", DBNull.Value)
                cm.Parameters.AddWithValue("@CERTEND", DBNull.Value)
                cm.Parameters.AddWithValue("@CASE_INDEX", DBNull.Value)
                cm.Parameters.AddWithValue("@FIRST_VISIT_DATE", DBNull.Value)
                cm.Parameters.AddWithValue("@LAST_VISIT_DATE", If(IsDate(dtpCaseLastVisit.EditValue), dtpCaseLastVisit.EditValue, DBNull.Value))
                cm.Parameters.AddWithValue("@FIRST_NOTE_DATE", DBNull.Value)
                cm.Parameters.AddWithValue("@LAST_NOTE_DATE", DBNull.Value)
                cm.Parameters.AddWithValue("@VISIT_COUNT", 0)
                cm.Parameters.AddWithValue("@NOTE_COUNT", 0)
                cm.Parameters.AddWithValue("@RXSTART", DBNull.Value)
                cm.Parameters.AddWithValue("@RXEND", DBNull.Value)
                ' Only the first character of the selected text is stored: a value such as "Y -
                ' something" stores "Y", and an empty string stores NULL. The
                ' release-of-information value on the next line follows the same rule.
                cm.Parameters.AddWithValue("@ASSIGN_BENEFITS", If(cboCaseBenefitsAssignmentIndicator.EditValue.ToString.Length > 0, cboCaseBenefitsAssignmentIndicator.EditValue.ToString.Substring(0, 1), DBNull.Value))
                cm.Parameters.AddWithValue("@RELEASE_INFORMATION", If(cboCaseReleaseOfInformationAuthorized.EditValue.ToString.Length > 0, cboCaseReleaseOfInformationAuthorized.EditValue.ToString.Substring(0, 1), DBNull.Value))
                cm.Parameters.AddWithValue("@EPSDT", DBNull.Value)
                cm.Parameters.AddWithValue("@FAMILY_PLANNING", If(chkCaseFamilyPlanning.Checked, 1, 0))
                cm.Parameters.AddWithValue("@EMPLOYMENT_STATUS", cboCaseEmploymentStatus.SelectedIndex)
                cm.Parameters.AddWithValue("@STUDENT_STATUS", cboCaseStudentStatus.SelectedIndex)
                cm.Parameters.AddWithValue("@ACCIDENT_TYPE", cboCaseAccidentType.SelectedIndex)
                cm.Parameters.AddWithValue("@ACCIDENT_STATE", txtCaseAccidentState.EditValue)
                ' The special program code is cut to at most two characters: text "AB extra"
                ' stores "AB", while "A" or an empty string is stored unchanged.
                cm.Parameters.AddWithValue("@SPECIAL_PROGRAM_CODE", If(cboCaseSpecialProgramCode.Text.Length > 2, cboCaseSpecialProgramCode.Text.Substring(0, 2), cboCaseSpecialProgramCode.Text))
                cm.Parameters.AddWithValue("@MONTHS_TREATED", udCaseMonthsTreated.Value)
                cm.Parameters.AddWithValue("@RETURN_TO_WORK_TYPE", cboCaseReturnToWorkType.SelectedIndex)
                ' Birth weight keeps the editor's value when it is numeric and is NULL otherwise;
                ' the units are stored by index.
                cm.Parameters.AddWithValue("@BIRTH_WEIGHT", If(IsNumeric(txtCaseBirthWeight.EditValue), txtCaseBirthWeight.EditValue, System.DBNull.Value))
                cm.Parameters.AddWithValue("@BIRTH_WEIGHT_UNITS", cboCaseBirthWeightUnits.SelectedIndex)
                ' Convert.ToString turns a null token value into an empty string, so the column
                ' receives empty text rather than NULL when no codes are chosen.
                cm.Parameters.AddWithValue("@SPINAL_CONDITION_CODES", Convert.ToString(tknCaseSpinalConditionCodes.EditValue))
                ' Statement balance and aging columns all start at zero on a new case.
                cm.Parameters.AddWithValue("@STATEMENT_INS_BAL", 0)
                cm.Parameters.AddWithValue("@STATEMENT_PAT_BAL", 0)
                cm.Parameters.AddWithValue("@STATEMENT_CHARGES", 0)
                cm.Parameters.AddWithValue("@STATEMENT_PAYMENTS", 0)
                cm.Parameters.AddWithValue("@STATEMENT_AGING_0", 0)
                cm.Parameters.AddWithValue("@STATEMENT_AGING_1", 0)
                cm.Parameters.AddWithValue("@STATEMENT_AGING_2", 0)
                cm.Parameters.AddWithValue("@STATEMENT_AGING_3", 0)
                cm.Parameters.AddWithValue("@STATEMENT_AGING_4", 0)
                ' ExecuteScalar returns the SCOPE_IDENTITY value as a decimal, which CInt turns
                ' into the new case id. Storing it in iUID is what lets the follow-on saves and
                ' procOnSaved refer to the new row. If the batch throws, the message is shown,
                ' iUID keeps its negative value and the rest of the method still runs.
                Try
                    iUID = CInt(cm.ExecuteScalar)
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            End Using

            ' Writes an audit entry with action "A" for the patient, naming the case by its
            ' description. It is written whether or not the insert above raised an error.
            AuditTrail("PATIENT", "A", "CASE", iPTID, "ADDED PATIENT CASE " & txtCaseDescription.EditValue, "", "", "")

        Else
            ' sAuditDetails is form-level text handed to AuditTrail at the end of this branch;
            ' clearing it here keeps details from an earlier save out of this entry.
            sAuditDetails = ""
            'updating...
            UpdatePatientCaseField("RESPONSIBLE_PARTY_IS", cboCaseResponsibleParty.SelectedIndex)
            ' In this branch, values go to UpdatePatientCaseField exactly as the controls hold
            ' them. Lookups are not turned into -1, dates are not checked with IsDate, and check
            ' boxes pass Boolean values instead of 1 or 0. The first argument names the
            ' PATIENT_CASE column.
            UpdatePatientCaseField("RESPONSIBLE_PATIENT", lupRPPatient.EditValue)
            UpdatePatientCaseField("RESPONSIBLE_GUARANTOR", lupRPGuarantor.EditValue)
            UpdatePatientCaseField("RESPONSIBLE_ATTORNEY", lupRPAttorney.EditValue)
            UpdatePatientCaseField("RESPONSIBLE_EMPLOYER", lupRPEmployer.EditValue)
            ' QCode is read from EditValue here; the text box was already rewritten with the
            ' unique value above.
            UpdatePatientCaseField("QCODE", txtQCode.EditValue)
            UpdatePatientCaseField("CASE_DESCRIPTION", txtCaseDescription.Text)
            UpdatePatientCaseField("CASE_DATE", dtpCaseInitialDate.EditValue)
            UpdatePatientCaseField("EXPIRATION", dtpCaseExpirationDate.EditValue)
            UpdatePatientCaseField("COPAY", txtCaseCoPay.EditValue)
            UpdatePatientCaseField("CASE_CHIEF", txtCaseChiefComplaint.EditValue)
            UpdatePatientCaseField("CASE_DATE", dtpCaseInitialDate.EditValue)
            UpdatePatientCaseField("CASE_CAUSE", txtCaseCause.EditValue)
            UpdatePatientCaseField("CASE_EXT_ID", txtCaseExternalID.EditValue)
            UpdatePatientCaseField("AUTO_BILL", ckAutoBill.Checked)
            ' Only PRI_INS and PRI_TYPE are passed for the primary insurance and type. The PRIINS
            ' and PRITYPE columns filled on insert are not touched in this branch.
            UpdatePatientCaseField("PRI_INS", lupCasePrimaryInsurance.EditValue)
            UpdatePatientCaseField("PRI_TYPE", lupCasePrimaryInsType.EditValue)
            UpdatePatientCaseField("PRIINSID", txtCasePrimaryID.EditValue)
            UpdatePatientCaseField("PRIGRP", txtCasePrimaryGroupID.EditValue)
            UpdatePatientCaseField("PRIINSCLAIM", txtCasePrimaryClaimNumber.EditValue)
            UpdatePatientCaseField("PRIGROUPNAME", txtCasePrimaryGroupName.EditValue)
            UpdatePatientCaseField("PRIPLAN", cboCasePrimaryPlan.EditValue)
            UpdatePatientCaseField("PRI_ISSUE_DATE", dtpCasePrimaryIssueDate.EditValue)
            UpdatePatientCaseField("PRI_EXP_DATE", dtpCasePrimaryExpiration.EditValue)
            UpdatePatientCaseField("PRIAUTH", txtCasePrimaryAuth.EditValue)
            UpdatePatientCaseField("PRI_AUTO_BILL", chkCasePrimaryAutoBill.Checked)
            UpdatePatientCaseField("PRI_ACCEPT_ASSIGNMENT", cboCasePrimaryAcceptAssignment.SelectedIndex)
            UpdatePatientCaseField("PRI_SUBSCRIBER_RELATIONSHIP", cboCasePrimarySubscriberRelationship.SelectedIndex)
            ' Same subscriber rule as the insert: relationship index 0 sets all three subscriber
            ' columns to -1, and any other index saves the subscriber controls.
            If cboCasePrimarySubscriberRelationship.SelectedIndex = 0 Then
                UpdatePatientCaseField("PRI_SUBSCRIBER_IS", -1)
                UpdatePatientCaseField("PRI_SUBSCRIBER_PATIENT", -1)
                UpdatePatientCaseField("PRI_SUBSCRIBER_GUARANTOR", -1)
            Else
                UpdatePatientCaseField("PRI_SUBSCRIBER_IS", cboCasePrimarySubscriberIs.SelectedIndex)
                UpdatePatientCaseField("PRI_SUBSCRIBER_PATIENT", lupCasePrimarySubscriberPatient.EditValue)
                UpdatePatientCaseField("PRI_SUBSCRIBER_GUARANTOR", lupCasePrimarySubscriberGuarantor.EditValue)
            End If

            ' The secondary and tertiary blocks repeat the primary pattern, each with its own
            ' index-0 subscriber rule.
            UpdatePatientCaseField("SEC_INS", lupCaseSecondaryIns.EditValue)
            UpdatePatientCaseField("SEC_TYPE", lupCaseSecondaryInsType.EditValue)
            UpdatePatientCaseField("SECINSID", txtCaseSecondaryID.EditValue)
            UpdatePatientCaseField("SECGRP", txtCaseSecondaryGroupID.EditValue)
            UpdatePatientCaseField("SECINSCLAIM", txtCaseSecondaryClaimNumber.EditValue)
            UpdatePatientCaseField("SECGROUPNAME", txtCaseSecondaryGroupName.EditValue)
            UpdatePatientCaseField("SECPLAN", cboCaseSecondaryPlan.EditValue)
            UpdatePatientCaseField("SEC_ISSUE_DATE", dtpCaseSecondaryIssueDate.EditValue)
            UpdatePatientCaseField("SEC_EXP_DATE", dtpCaseSecondaryExpiration.EditValue)
            UpdatePatientCaseField("SECAUTH", txtCaseSecondaryAuth.EditValue)
            UpdatePatientCaseField("SEC_AUTO_BILL", chkCaseSecondaryAutoBill.Checked)
            UpdatePatientCaseField("SEC_ACCEPT_ASSIGNMENT", cboCaseSecondaryAcceptAssignment.SelectedIndex)
            UpdatePatientCaseField("SEC_SUBSCRIBER_RELATIONSHIP", cboCaseSecondarySubscriberRelationship.SelectedIndex)
            If cboCaseSecondarySubscriberRelationship.SelectedIndex = 0 Then
                UpdatePatientCaseField("SEC_SUBSCRIBER_IS", -1)
                UpdatePatientCaseField("SEC_SUBSCRIBER_PATIENT", -1)
                UpdatePatientCaseField("SEC_SUBSCRIBER_GUARANTOR", -1)
            Else
                UpdatePatientCaseField("SEC_SUBSCRIBER_IS", cboCaseSecondarySubscriberIs.SelectedIndex)
                UpdatePatientCaseField("SEC_SUBSCRIBER_PATIENT", lupCaseSecondarySubscriberPatient.EditValue)
                UpdatePatientCaseField("SEC_SUBSCRIBER_GUARANTOR", lupCaseSecondarySubscriberGuarantor.EditValue)
            End If
            UpdatePatientCaseField("SEC_MEDICARE_REASON", lupCaseMSPReason.EditValue)

            UpdatePatientCaseField("TER_INS", lupCaseTertiaryIns.EditValue)
            UpdatePatientCaseField("TER_TYPE", lupCaseTertiaryInsType.EditValue)
            UpdatePatientCaseField("TERINSID", txtCaseTertiaryID.EditValue)
            UpdatePatientCaseField("TERGRP", txtCaseTertiaryGroupID.EditValue)
            UpdatePatientCaseField("TERINSCLAIM", txtCaseTertiaryClaimNumber.EditValue)
            UpdatePatientCaseField("TERGROUPNAME", txtCaseTertiaryGroupName.EditValue)
            UpdatePatientCaseField("TERPLAN", cboCaseTertiaryPlan.EditValue)
            UpdatePatientCaseField("TER_ISSUE_DATE", dtpCaseTertiaryIssueDate.EditValue)
            UpdatePatientCaseField("TER_EXP_DATE", dtpCaseTertiaryExpiration.EditValue)
            UpdatePatientCaseField("TERAUTH", txtCaseTertiaryAuth.EditValue)
            UpdatePatientCaseField("TER_AUTO_BILL", chkCaseTertiaryAutoBill.Checked)
            UpdatePatientCaseField("TER_ACCEPT_ASSIGNMENT", cboCaseTertiaryAcceptAssignment.SelectedIndex)
            UpdatePatientCaseField("TER_SUBSCRIBER_RELATIONSHIP", cboCaseTertiarySubscriberRelationship.SelectedIndex)
            If cboCaseTertiarySubscriberRelationship.SelectedIndex = 0 Then
                UpdatePatientCaseField("TER_SUBSCRIBER_IS", -1)
                UpdatePatientCaseField("TER_SUBSCRIBER_PATIENT", -1)
                UpdatePatientCaseField("TER_SUBSCRIBER_GUARANTOR", -1)
            Else
                UpdatePatientCaseField("TER_SUBSCRIBER_IS", cboCaseTertiarySubscriberIs.SelectedIndex)
                UpdatePatientCaseField("TER_SUBSCRIBER_PATIENT", lupCaseTertiarySubscriberPatient.EditValue)
                UpdatePatientCaseField("TER_SUBSCRIBER_GUARANTOR", lupCaseTertiarySubscriberGuarantor.EditValue)
            End If
            ' These are the provider, employer, facility and referral fields. As with the other
            ' lookups in this branch, an empty lookup is passed through unchanged rather than as
            ' -1.
            UpdatePatientCaseField("EMPLOYER", lupCaseEmployer.EditValue)
            UpdatePatientCaseField("PROVIDER", lupCaseDefaultProvider.EditValue)
            UpdatePatientCaseField("FACILITY", lupCaseFacility.EditValue)
            UpdatePatientCaseField("SUPERVISING_PROVIDER", lupCaseSupervisingProvider.EditValue)
            UpdatePatientCaseField("REFERRING_PATIENT", lupCaseReferringPatient.EditValue)
            UpdatePatientCaseField("ATTORNEY", lupCaseAttorney.EditValue)
            UpdatePatientCaseField("BILLING_CATEGORY", txtCaseBillingCategoryCode.EditValue)
            UpdatePatientCaseField("OPERATING_PROVIDER", lupCaseoperatingProvider.EditValue)
            UpdatePatientCaseField("PURCHASED_SVC_PROVIDER", lupCasePurchasedServiceProvider.EditValue)
            UpdatePatientCaseField("ORDERING_PROVIDER", lupCaseOrderingProvider.EditValue)
            UpdatePatientCaseField("PRIMARY_CARE_PROVIDER", lupCasePCP.EditValue)
            UpdatePatientCaseField("PCPDLS", dtpCasePCPDLS.EditValue)
            UpdatePatientCaseField("PCP_REFERRAL", dtpCasePCPReferralDate.EditValue)
            UpdatePatientCaseField("PCPDNV", dtpCasePCPDNV.EditValue)
            UpdatePatientCaseField("REFERRING_PROVIDER", lupCaseReferringProvider.EditValue)
            UpdatePatientCaseField("REFDLS", dtpCaseReferringDateLastSeen.EditValue)
            UpdatePatientCaseField("REF_REFERRAL", dtpCaseReferringReferralDate.EditValue)
            UpdatePatientCaseField("REFDNV", dtpCaseReferringDNV.EditValue)
            ' Unlike the insert, the full EditValue of these two combos is passed, not just its
            ' first character. Likewise, the special program code below is not cut to two
            ' characters.
            UpdatePatientCaseField("ASSIGN_BENEFITS", cboCaseBenefitsAssignmentIndicator.EditValue)
            UpdatePatientCaseField("RELEASE_INFORMATION", cboCaseReleaseOfInformationAuthorized.EditValue)

            UpdatePatientCaseField("FAMILY_PLANNING", chkCaseFamilyPlanning.Checked)
            UpdatePatientCaseField("EMPLOYMENT_STATUS", cboCaseEmploymentStatus.SelectedIndex)
            UpdatePatientCaseField("STUDENT_STATUS", cboCaseStudentStatus.SelectedIndex)
            UpdatePatientCaseField("ACCIDENT_TYPE", cboCaseAccidentType.SelectedIndex)
            UpdatePatientCaseField("ACCIDENT_STATE", txtCaseAccidentState.EditValue)
            UpdatePatientCaseField("SPECIAL_PROGRAM_CODE", cboCaseSpecialProgramCode.EditValue)
            UpdatePatientCaseField("MONTHS_TREATED", udCaseMonthsTreated.Value)
            UpdatePatientCaseField("RETURN_TO_WORK_TYPE", cboCaseReturnToWorkType.SelectedIndex)
            UpdatePatientCaseField("SURGPROC", txtCaseSurgicalProcedure.EditValue)
            UpdatePatientCaseField("BIRTH_WEIGHT", txtCaseBirthWeight.EditValue)
            UpdatePatientCaseField("BIRTH_WEIGHT_UNITS", cboCaseBirthWeightUnits.SelectedIndex)
            UpdatePatientCaseField("SURGDATE", dtpCaseSurgeryDate.EditValue)
            UpdatePatientCaseField("BILLING_CATEGORY", txtCaseBillingCategoryCode.EditValue)
            UpdatePatientCaseField("LAST_VISIT_DATE", dtpCaseLastVisit.EditValue)
            ' The token editor's EditValue is passed directly, without the Convert.ToString step
            ' used on insert.
            UpdatePatientCaseField("SPINAL_CONDITION_CODES", tknCaseSpinalConditionCodes.EditValue)
            ' This runs after every UpdatePatientCaseField call, so any row changes staged in
            ' tblCase are written back through daCase in one adapter pass.
            daCase.Update(tblCase)
            ' Writes an audit entry with action "E", carrying the case id, its description and the
            ' details collected in sAuditDetails during this branch.
            AuditTrail("PATIENT", "E", "CASE", iPTID, "EDITED CASE " & iUID & " " & txtCaseDescription.EditValue, sAuditDetails, "", "")
        End If
        ' These saves run for both new and edited cases, after iUID holds the case id, in the
        ' order shown.
        SavePlanNames()
        SaveDxList()
        SaveCaseDateChanges()
        UpdateInsuranceCounts()
        SaveMeds()
        SavePMHX()

        ' When procOnSaved is set, it is handed the case id; after a failed insert this is still
        ' the negative value.
        If procOnSaved IsNot Nothing Then procOnSaved.Invoke(iUID)


        ' Every open billing form except frmPassedIn reloads its case table so it shows the saved
        ' case.
        For Each f As Form In Application.OpenForms
            If TypeOf f Is frmBilling AndAlso f IsNot frmPassedIn Then
                Dim fr As frmBilling = TryCast(f, frmBilling)
                If fr IsNot Nothing Then
                    fr.FillCaseTable()
                End If
            End If
        Next
        ' The form closes itself as the last step, including after an insert that reported an
        ' error.
        Me.Close()
    End Sub

End Class
