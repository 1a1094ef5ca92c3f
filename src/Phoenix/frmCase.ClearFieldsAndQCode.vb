' Resets every control on the case editor to blank defaults and builds a short Q code from the
' primary and secondary insurance names. ClearFields gives lookups -1, text, date and plan fields
' an empty string, combos either their first item or no selection, and empties the grids.
' RecalcAutoQCode asks BuildAutoQCode for a new suggestion and replaces txtQCode only while it
' still holds the previous suggestion, which is kept in the shared field sAutoQCode.
' GetUniqueQCode reads the patient's other cases over cnLocal and adds a numeric suffix when the
' code is already taken.
Partial Public Class frmCase
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Combos given index 0 keep a default choice, while those given -1 are left with no selection.
    ''' </summary>
    Private Sub ClearFields()
        'Case Info
        cboCaseResponsibleParty.SelectedIndex = 0
        lupRPAttorney.EditValue = -1
        lupRPGuarantor.EditValue = -1
        lupRPPatient.EditValue = -1
        txtCaseDescription.Text = ""
        txtCaseCoPay.Text = ""
        txtCaseChiefComplaint.Text = ""
        dtpCaseInitialDate.Text = ""
        txtCaseCause.Text = ""
        txtCaseExternalID.Text = ""

        'Insurance Tab
        lupCasePrimaryInsurance.EditValue = -1
        lupCasePrimaryInsType.EditValue = ""
        txtCasePrimaryID.Text = ""
        txtCasePrimaryGroupID.Text = ""
        txtCasePrimaryClaimNumber.Text = ""
        txtCasePrimaryGroupName.Text = ""
        cboCasePrimaryPlan.EditValue = ""
        dtpCasePrimaryIssueDate.Text = ""
        dtpCasePrimaryExpiration.Text = ""
        txtCasePrimaryAuth.Text = ""
        ' Auto-bill starts checked for each payer, so a cleared case bills all three insurances
        ' unless someone unchecks them.
        chkCasePrimaryAutoBill.Checked = True
        cboCasePrimaryAcceptAssignment.SelectedIndex = -1
        lupCasePrimarySubscriberGuarantor.EditValue = -1
        lupCasePrimarySubscriberPatient.EditValue = -1
        cboCasePrimarySubscriberRelationship.SelectedIndex = 0

        lupCaseSecondaryIns.EditValue = -1
        lupCaseSecondaryInsType.EditValue = ""
        txtCaseSecondaryID.Text = ""
        txtCaseSecondaryGroupID.Text = ""
        txtCaseSecondaryClaimNumber.Text = ""
        txtCaseSecondaryGroupName.Text = ""
        cboCaseSecondaryPlan.EditValue = ""
        dtpCaseSecondaryIssueDate.Text = ""
        dtpCaseSecondaryExpiration.Text = ""
        txtCaseSecondaryAuth.Text = ""
        chkCaseSecondaryAutoBill.Checked = True
        cboCaseSecondaryAcceptAssignment.SelectedIndex = -1
        lupCaseSecondarySubscriberGuarantor.EditValue = -1
        lupCaseSecondarySubscriberPatient.EditValue = -1
        cboCaseSecondarySubscriberRelationship.SelectedIndex = 0

        lupCaseTertiaryIns.EditValue = -1
        lupCaseTertiaryInsType.EditValue = ""
        txtCaseTertiaryID.Text = ""
        txtCaseTertiaryGroupID.Text = ""
        cboCaseTertiaryPlan.EditValue = ""
        txtCaseTertiaryClaimNumber.Text = ""
        txtCaseTertiaryGroupName.Text = ""
        dtpCaseTertiaryIssueDate.Text = ""
        dtpCaseTertiaryExpiration.Text = ""
        txtCaseTertiaryAuth.Text = ""
        chkCaseTertiaryAutoBill.Checked = True
        cboCaseTertiaryAcceptAssignment.SelectedIndex = -1
        lupCaseTertiarySubscriberGuarantor.EditValue = -1
        lupCaseTertiarySubscriberPatient.EditValue = -1
        cboCaseTertiarySubscriberRelationship.SelectedIndex = 0

        'Dx Codes
        flxDxCodes.Rows.Clear()

        'Provider Info
        lupCaseEmployer.EditValue = -1
        lupCaseDefaultProvider.EditValue = -1
        lupCaseFacility.EditValue = -1
        lupCaseSupervisingProvider.EditValue = -1
        lupCaseReferringPatient.EditValue = -1
        lupCasePurchasedServiceProvider.EditValue = -1
        lupCaseoperatingProvider.EditValue = -1
        lupCaseOrderingProvider.EditValue = -1
        lupCaseAttorney.EditValue = -1
        txtCaseBillingCategoryCode.Text = ""
        lupCasePCP.EditValue = -1
        dtpCasePCPDLS.Text = ""
        dtpCasePCPReferralDate.Text = ""
        dtpCasePCPDNV.Text = ""
        lupCaseReferringProvider.EditValue = -1
        dtpCaseReferringDateLastSeen.Text = ""
        dtpCaseReferringReferralDate.Text = ""
        dtpCaseReferringDNV.Text = ""

        flxCaseClaimDates.Rows.Clear()

        'Benefits
        cboCaseBenefitsAssignmentIndicator.SelectedIndex = 0
        cboCaseReleaseOfInformationAuthorized.SelectedIndex = 0
        cboEPSDT.SelectedIndex = -1
        chkCaseFamilyPlanning.Checked = False
        cboCaseEmploymentStatus.SelectedIndex = -1
        cboCaseStudentStatus.SelectedIndex = -1
        cboCaseAccidentType.SelectedIndex = -1
        txtCaseAccidentState.Text = ""
        cboCaseSpecialProgramCode.SelectedIndex = -1
        udCaseMonthsTreated.Value = 0
        cboCaseReturnToWorkType.SelectedIndex = -1
        txtCaseSurgicalProcedure.Text = ""
        txtCaseBirthWeight.Text = ""
        cboCaseBirthWeightUnits.SelectedIndex = -1
        dtpCaseSurgeryDate.Text = ""
        txtCaseBillingCategoryCode.Text = ""
        dtpCaseLastVisit.Text = ""
        ' The token editor is cleared with ResetText instead of an empty Text assignment.
        tknCaseSpinalConditionCodes.ResetText()

        'Claim Dates
        flxCaseClaimDates.Rows.Clear()

        'Spine
        flxDxCodes.Rows.Clear()
        flxMedicalHistory.Rows.Clear()
        flxMedications.Rows.Clear()

    End Sub
    Private Function BuildAutoQCode() As String
        Dim sPrimary As String
        Dim sSecondary As String

        ' The displayed insurance names are used, not the lookup keys.
        sPrimary = lupCasePrimaryInsurance.Text.Trim()
        sSecondary = lupCaseSecondaryIns.Text.Trim()

        ' Math.Min stops Substring from throwing on names shorter than six characters, e.g.
        ' "Aetna" stays "Aetna" and "BlueCross" becomes "BlueCr".
        sPrimary = sPrimary.Substring(0, Math.Min(sPrimary.Length, 6))
        sSecondary = sSecondary.Substring(0, Math.Min(sSecondary.Length, 6))

        ' With no insurance the code falls back to "CASE-" and today's date as yyMMdd. With a
        ' secondary but no primary, the last branch yields a leading dash, e.g. "-Medica".
        If sPrimary = "" AndAlso sSecondary = "" Then
            Return "CASE-" & Format(Now, "yyMMdd")
        ElseIf sSecondary = "" Then
            Return sPrimary
        Else
            Return sPrimary & "-" & sSecondary
        End If

    End Function

    Private Function GetUniqueQCode(baseCode As String, ptid As Integer, currentUID As Integer) As String
        ' Matching ignores case, so "aetna" counts as a clash with "AETNA".
        Dim existing As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)

        ' The case being edited is excluded by UID, so re-saving a case never clashes with its own
        ' stored code.
        Using cmd As New SqlClient.SqlCommand("SELECT QCODE FROM PATIENT_CASE WHERE PTID = @PTID AND UID <> @UID", cnLocal)
            cmd.Parameters.AddWithValue("@PTID", ptid)
            cmd.Parameters.AddWithValue("@UID", currentUID)

            Try
                Using rdr = cmd.ExecuteReader()
                    While rdr.Read()
                        ' Null QCODE values are skipped.
                        If Not rdr.IsDBNull(0) Then
                            existing.Add(rdr(0).ToString())
                        End If
                    End While
                End Using
            Catch ex As Exception
                ' After a database error only the codes read so far are checked, so baseCode may
                ' come back without a full uniqueness check.
                MsgBox(ex.Message)
            End Try
        End Using

        If Not existing.Contains(baseCode) Then Return baseCode

        ' Suffixes start at 2, so the unsuffixed base counts as the first use.
        Dim n As Integer = 2
        Dim candidate As String

        Do
            ' The base is cut to 18 characters before the suffix, e.g. "BLUECR-MEDICA" taken gives
            ' "BLUECR-MEDICA-2", then "-3" if that is also taken.
            candidate = baseCode.Substring(0, Math.Min(baseCode.Length, 18)) & "-" & n.ToString()
            n += 1
        Loop While existing.Contains(candidate)

        Return candidate
    End Function

    Private Sub RecalcAutoQCode()
        Dim sNewCode As String = BuildAutoQCode()

        ' A code the user typed differs from sAutoQCode and is left alone. Only an untouched
        ' suggestion follows the insurance changes.
        If txtQCode.Text = sAutoQCode Then
            txtQCode.Text = sNewCode
        End If

        ' The new suggestion is stored even when the text was not replaced, so the next call
        ' compares against the latest one.
        sAutoQCode = sNewCode
    End Sub


End Class
