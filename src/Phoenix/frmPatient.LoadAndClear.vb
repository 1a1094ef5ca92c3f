' Opening, field defaults and clearing for the patient form. The constructor stores the caller's
' record id, form, control and refresh callback. Load gives each lookup editor a refresh routine
' chosen by the kind of record it lists, builds the custom fields and layout, empties the patient
' table and starts a timer. ClearFields resets the patient controls, the case controls or both,
' chosen by a table key. The blnLoading and blnCanSave flags are shared with the change handlers,
' and they decide whether an edit may enable Save.
Imports DevExpress.Utils.Menu
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraLayout
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraReports.UI
Imports System.Drawing
Imports System.Net.Mail
Imports System.Windows.Forms

Partial Public Class frmPatient
    Inherits System.Windows.Forms.Form

    Private WithEvents txtDate As System.Windows.Forms.TextBox
    Private WithEvents repMoveUp As DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
    Private WithEvents repMoveDown As DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
    Private WithEvents repDelete As DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
    Private WithEvents replupDX As DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit

    Dim strTestLayout As String = ""
    ''' <summary>
    ''' While this is True, a change to the zip box leaves the Save button alone, so values written
    ''' into controls by code are not taken as user edits.
    ''' </summary>
    Dim blnLoading As Boolean = False
    Dim blnLoadingValues As Boolean = False
    ''' <summary>
    ''' Save is set to this value rather than to True, so if it is False the button stays disabled
    ''' however many edits are made.
    ''' </summary>
    Dim blnCanSave As Boolean = True
    ''' <summary>
    ''' -1 means no patient is loaded, and ClearFields puts it back to -1 whenever the patient block
    ''' is cleared.
    ''' </summary>
    Dim iPtUID As Integer = -1
    Dim iCurrentLayoutUID As Integer = -1
    Dim blnDontUpdateAgain As Boolean = False
    Dim bsAddressAttorney As New BindingSource
    Dim bsAddressReferring As New BindingSource
    Dim bsAddressFacility As New BindingSource
    Dim bsAddressEmployer As New BindingSource
    Dim sAuditDetails As String = ""
    Dim iAuthUID As Integer = -1
    ''' <summary>
    ''' Set only from the constructor's iCallingUID, so it keeps its -1 default when the form was
    ''' opened without a calling record.
    ''' </summary>
    Dim iPassedInUID As Integer = -1
    ''' <summary>
    ''' Filled from the constructor's last argument and left as Nothing when none is given.
    ''' </summary>
    Dim actRefreshCallingSourcePassedIn As Action = Nothing
    Dim sAutoQCode As String = ""
    ''' <summary>
    ''' All four optional arguments are stored as given, and -1 or Nothing means the form was not
    ''' opened from another record. ctrlCallingControl is typed as BaseEdit but is stored in a
    ''' phxLookupEdit field, so the argument must actually be a phxLookupEdit.
    ''' </summary>
    Public Sub New(ByVal Optional iCallingUID As Integer = -1, ByRef Optional frmCalling As Form = Nothing, ByRef Optional ctrlCallingControl As BaseEdit = Nothing, Optional actRefreshCallingSource As Action = Nothing)
        ' This call is required by the designer.
        InitializeComponent()
        iPassedInUID = iCallingUID
        frmPassedIn = frmCalling
        ctrlCallingControlPassedIn = ctrlCallingControl
        actRefreshCallingSourcePassedIn = actRefreshCallingSource
    End Sub


    ''' <summary>
    ''' Refresh routines are attached before any data is loaded, so a refresh on any of these
    ''' editors goes through the shared loader for its record type.
    ''' </summary>
    Private Sub frmPatients_Load(sender As Object, e As EventArgs) Handles Me.Load

        ' All five patient pickers use one loader, so a refresh on any of them reloads the patient
        ' list the same way.
        lupCaseReferringPatient.RefreshDataSourceAction = AddressOf LoadPatientLookups
        lupRPPatient.RefreshDataSourceAction = AddressOf LoadPatientLookups
        lupCasePrimarySubscriberPatient.RefreshDataSourceAction = AddressOf LoadPatientLookups
        lupCaseSecondarySubscriberPatient.RefreshDataSourceAction = AddressOf LoadPatientLookups
        lupCaseTertiarySubscriberPatient.RefreshDataSourceAction = AddressOf LoadPatientLookups

        ' The guarantor pickers for the responsible party and the three subscriber levels share
        ' one guarantor loader.
        lupRPGuarantor.RefreshDataSourceAction = AddressOf LoadGuarantorLookups
        lupCasePrimarySubscriberGuarantor.RefreshDataSourceAction = AddressOf LoadGuarantorLookups
        lupCaseSecondarySubscriberGuarantor.RefreshDataSourceAction = AddressOf LoadGuarantorLookups
        lupCaseTertiarySubscriberGuarantor.RefreshDataSourceAction = AddressOf LoadGuarantorLookups

        lupCasePrimaryInsurance.RefreshDataSourceAction = AddressOf LoadInsuranceLookups
        lupCaseSecondaryIns.RefreshDataSourceAction = AddressOf LoadInsuranceLookups
        lupCaseTertiaryIns.RefreshDataSourceAction = AddressOf LoadInsuranceLookups

        lupCaseDefaultProvider.RefreshDataSourceAction = AddressOf LoadProviderLookups

        ' An inline array lets one loop give the eight address-type lookups (attorney, employer,
        ' facility, referring, supervising and PCP) the same loader.
        For Each lup As phxLookupEdit In New phxLookupEdit() {lupCaseAttorney, lupRPAttorney, lupCaseEmployer, lupRPEmployer, lupCaseFacility, lupCaseReferringProvider, lupCaseSupervisingProvider, lupCasePCP}
            lup.RefreshDataSourceAction = AddressOf LoadAddressLookups
        Next

        LoadCustomFields()
        ' Custom fields are loaded first, and the custom layout is applied after them and before
        ' any tab is selected.
        LoadCustomLayout()

        ' Each opening starts on the first insurance tab of the first case group.
        TabbedGroupInsurance.SelectedTabPage = lcgCase1Ins1

        ' A new empty table drops any rows left from an earlier use of the form.
        tblPatient = New DataTable  'clear the datatable
        SetupDXLookup()
        ' A timer tick only fires once the message loop runs, so the work it does happens after
        ' Load has returned and the form is showing.
        tmrGo.Enabled = True
    End Sub
    Private Sub txtZip_TextChanged(sender As Object, e As EventArgs) Handles txtZip.TextChanged
        ' A zip change made during loading is ignored. Otherwise Save is enabled only if saving is
        ' allowed, and it is never forced on.
        If blnLoading = False Then
            cmdSave.Enabled = blnCanSave
        End If
    End Sub
    ''' <summary>
    ''' sTable selects the block: "PATIENT" or "CASE" clears one and "ALL" clears both. Any other
    ''' value still calls BeginUpdate and EndUpdate but clears nothing.
    ''' </summary>
    Private Sub ClearFields(ByVal sTable As String)
        ' Painting of the demographics group is suspended until the EndUpdate at the end, so the
        ' many resets below redraw once. The two calls must stay paired.
        lcgPatientDemos.BeginUpdate()

        If sTable = "PATIENT" Or sTable = "ALL" Then

            iPtUID = -1

            txtQCode.Text = ""
            txtLastName.Text = ""
            txtFirstName.Text = ""
            txtMiddleInitial.Text = ""
            txtNickname.Text = ""
            txtAddress1.Text = ""
            txtAddress2.Text = ""
            txtZip.Text = ""
            txtCity.Text = ""
            txtState.Text = ""
            ' SelectedIndex -1 leaves the combo showing no choice at all, unlike the case combos
            ' further down that return to their first entry.
            cboGender.SelectedIndex = -1
            cboIdentityGender.SelectedIndex = -1
            cboMarital.SelectedIndex = -1
            txtHomePhone.Text = ""
            txtMobilePhone.Text = ""
            txtWorkPhone.Text = ""
            txtWorkExt.Text = ""
            picPatientImage.Image = Nothing
            dtpDOB.Text = ""
            txtSSN.EditValue = ""
            tknRace.ResetText()
            cboSalutation.SelectedIndex = -1
            cboEthnicity.SelectedIndex = -1
            cboLanguage.SelectedIndex = -1
            ' The category lookups are reset with an empty string, while the case lookups below
            ' use -1 as their "nothing selected" value.
            lupPatCat1.EditValue = ""
            dtpNewPatientDate.Text = ""
            lupPatCat2.EditValue = ""
            dtpLastVisit.Text = ""
            txtEmail.Text = ""

            txtEmergencyContactName.Text = ""
            txtEmergencyContactNote.Text = ""
            txtEmergencyContactPhone.Text = ""
            txtAlternatePhone1.Text = ""
            txtFax.Text = ""
            txtAlternatePhone2.Text = ""
            txtWorkEmail.Text = ""

            ' Rows are removed from each grid, not just blanked, so the next patient starts with
            ' empty lists.
            flxWarnings.Rows.Clear()

            lupArStatusCode.EditValue = ""
            dtpDateOfDeath.Text = ""

            flxMedicalHistory.Rows.Clear()
            flxMedications.Rows.Clear()
            flxSupportingDocs.Rows.Clear()


            ' Visit list and its summary counts and dates are blanked together so no figures
            ' remain from the previous patient.
            lsvVisits.Items.Clear()
            txtFirstVisit.Text = ""
            txtLastVisitDate.Text = ""
            txtVisitCount.Text = ""
            txtTreatments.Text = ""
            txtUnitCount.Text = ""
            txtFirstNote.Text = ""
            txtLastNote.Text = ""
            txtNoteCount.Text = ""
            txtTimedTreatments.Text = ""
            ' The case selector is also reset here, so clearing only PATIENT drops the selected
            ' case as well.
            lupCaseQCode.EditValue = -1
            ' The visit filter is rebuilt holding only "All Cases". Selecting index 0 is valid
            ' because that item was just added.
            cboShowVisits.Items.Clear()
            cboShowVisits.Items.Add("All Cases")
            cboShowVisits.SelectedIndex = 0

        End If

        If sTable = "CASE" Or sTable = "ALL" Then

            'Case page clear out
            lupCaseQCode.EditValue = -1
            ' Responsible party and the subscriber relationships go back to index 0, their first
            ' entry, so they always show a value after a clear.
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
            ' Auto-bill is checked by default at each of the three insurance levels, while the
            ' assignment combos are left with no selection.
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

            ' The Dx grid is unbound first and its columns are then removed, so the next case's
            ' data builds its own columns.
            gridDx.DataSource = Nothing
            viewDx.Columns.Clear()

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

            ' Benefits assignment and release of information return to their first entries, while
            ' EPSDT stays with no selection.
            cboCaseBenefitsAssignmentIndicator.SelectedIndex = 0
            cboCaseReleaseOfInformationAuthorized.SelectedIndex = 0
            cboEPSDT.SelectedIndex = -1

            chkCaseFamilyPlanning.Checked = False
            cboCaseEmploymentStatus.SelectedIndex = -1
            cboCaseStudentStatus.SelectedIndex = -1
            cboCaseAccidentType.SelectedIndex = -1
            txtCaseAccidentState.Text = ""
            cboCaseSpecialProgramCode.SelectedIndex = -1

            ' Months treated starts again at zero rather than being left empty.
            udCaseMonthsTreated.Value = 0
            cboCaseReturnToWorkType.SelectedIndex = -1

            txtCaseSurgicalProcedure.Text = ""
            txtCaseBirthWeight.Text = ""
            cboCaseBirthWeightUnits.SelectedIndex = -1
            dtpCaseSurgeryDate.Text = ""
            txtCaseBillingCategoryCode.Text = ""
            dtpCaseLastVisit.Text = ""
            tknCaseSpinalConditionCodes.ResetText()
            flxCaseClaimDates.Rows.Clear()

            ' These three grids are also cleared by the patient block, so a CASE-only clear
            ' empties them too, and ALL clears them twice.
            flxMedicalHistory.Rows.Clear()
            flxMedications.Rows.Clear()
            flxSupportingDocs.Rows.Clear()
        End If

        ' Ends the update begun at the top, so the group redraws once with all the cleared values.
        lcgPatientDemos.EndUpdate()

    End Sub
End Class
