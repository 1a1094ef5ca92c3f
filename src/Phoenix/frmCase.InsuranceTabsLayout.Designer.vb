Partial Class frmCase
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart6()
        Dim ButtonImageOptions35 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Dim ButtonImageOptions36 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Dim ButtonImageOptions37 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Dim ButtonImageOptions38 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Dim ButtonImageOptions39 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Dim ButtonImageOptions40 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Dim ButtonImageOptions41 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Dim ButtonImageOptions42 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Dim ButtonImageOptions43 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Me.lcgTertiaryInsurance.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciCaseTertiaryIns, Me.lciCaseTerID, Me.lciCaseTerAutoBill, Me.lciCaseTerGroupID, Me.lciCaseTerExpiration, Me.lciAuthorization2, Me.lciCaseTerIssueDate, Me.lciCaseTerSubscriberGuarantor, Me.lciClaimNumber2, Me.lciCaseTerPlan, Me.lciAcceptAssignment2, Me.lciCaseTerSubscriberIs, Me.lciCaseTerSubscriberRelationship, Me.lciCaseTerSubscriberPatient, Me.lciTerInsType, Me.lciCaseTerGroupName, Me.lciCaseTertiaryInsName})
        Me.lcgTertiaryInsurance.Location = New System.Drawing.Point(0, 0)
        Me.lcgTertiaryInsurance.Name = "lcgTertiaryInsurance"
        Me.lcgTertiaryInsurance.Size = New System.Drawing.Size(1090, 194)
        Me.lcgTertiaryInsurance.Text = "3. Tertiary Insurance"
        '
        'lciCaseTertiaryIns
        '
        Me.lciCaseTertiaryIns.Control = Me.lupCaseTertiaryIns
        Me.lciCaseTertiaryIns.Location = New System.Drawing.Point(0, 0)
        Me.lciCaseTertiaryIns.Name = "lciCaseTertiaryIns"
        Me.lciCaseTertiaryIns.Size = New System.Drawing.Size(451, 24)
        Me.lciCaseTertiaryIns.Text = "Tertiary Insurance"
        Me.lciCaseTertiaryIns.TextSize = New System.Drawing.Size(153, 13)
        '
        'lciCaseTerID
        '
        Me.lciCaseTerID.Control = Me.txtCaseTertiaryID
        Me.lciCaseTerID.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.lciCaseTerID.CustomizationFormText = "Insurance ID"
        Me.lciCaseTerID.Location = New System.Drawing.Point(0, 24)
        Me.lciCaseTerID.Name = "lciCaseTerID"
        Me.lciCaseTerID.Size = New System.Drawing.Size(451, 24)
        Me.lciCaseTerID.Text = "Insurance ID"
        Me.lciCaseTerID.TextSize = New System.Drawing.Size(153, 13)
        '
        'lciCaseTerAutoBill
        '
        Me.lciCaseTerAutoBill.Control = Me.chkCaseTertiaryAutoBill
        Me.lciCaseTerAutoBill.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.lciCaseTerAutoBill.CustomizationFormText = "Bill Insurance Automatically"
        Me.lciCaseTerAutoBill.Location = New System.Drawing.Point(875, 0)
        Me.lciCaseTerAutoBill.Name = "lciCaseTerAutoBill"
        Me.lciCaseTerAutoBill.Size = New System.Drawing.Size(215, 24)
        Me.lciCaseTerAutoBill.Text = "Bill Insurance Automatically"
        Me.lciCaseTerAutoBill.TextVisible = False
        '
        'lciCaseTerGroupID
        '
        Me.lciCaseTerGroupID.Control = Me.txtCaseTertiaryGroupID
        Me.lciCaseTerGroupID.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.lciCaseTerGroupID.CustomizationFormText = "Group Number"
        Me.lciCaseTerGroupID.Location = New System.Drawing.Point(0, 48)
        Me.lciCaseTerGroupID.Name = "lciCaseTerGroupID"
        Me.lciCaseTerGroupID.Size = New System.Drawing.Size(451, 24)
        Me.lciCaseTerGroupID.Text = "Group Number"
        Me.lciCaseTerGroupID.TextSize = New System.Drawing.Size(153, 13)
        '
        'lciCaseTerExpiration
        '
        Me.lciCaseTerExpiration.Control = Me.dtpCaseTertiaryExpiration
        Me.lciCaseTerExpiration.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.lciCaseTerExpiration.CustomizationFormText = "Expiration Date"
        Me.lciCaseTerExpiration.Location = New System.Drawing.Point(451, 96)
        Me.lciCaseTerExpiration.Name = "lciCaseTerExpiration"
        Me.lciCaseTerExpiration.Size = New System.Drawing.Size(639, 26)
        Me.lciCaseTerExpiration.Text = "Expiration Date"
        Me.lciCaseTerExpiration.TextSize = New System.Drawing.Size(153, 13)
        '
        'lciAuthorization2
        '
        Me.lciAuthorization2.Control = Me.txtCaseTertiaryAuth
        Me.lciAuthorization2.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.lciAuthorization2.CustomizationFormText = "Authorization"
        Me.lciAuthorization2.Location = New System.Drawing.Point(0, 122)
        Me.lciAuthorization2.Name = "lciAuthorization2"
        Me.lciAuthorization2.Size = New System.Drawing.Size(451, 24)
        Me.lciAuthorization2.Text = "Authorization"
        Me.lciAuthorization2.TextSize = New System.Drawing.Size(153, 13)
        '
        'lciCaseTerIssueDate
        '
        Me.lciCaseTerIssueDate.Control = Me.dtpCaseTertiaryIssueDate
        Me.lciCaseTerIssueDate.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.lciCaseTerIssueDate.CustomizationFormText = "Issue Date"
        Me.lciCaseTerIssueDate.Location = New System.Drawing.Point(0, 96)
        Me.lciCaseTerIssueDate.Name = "lciCaseTerIssueDate"
        Me.lciCaseTerIssueDate.Size = New System.Drawing.Size(451, 26)
        Me.lciCaseTerIssueDate.Text = "Issue Date"
        Me.lciCaseTerIssueDate.TextSize = New System.Drawing.Size(153, 13)
        '
        'lciCaseTerSubscriberGuarantor
        '
        Me.lciCaseTerSubscriberGuarantor.Control = Me.lupCaseTertiarySubscriberGuarantor
        Me.lciCaseTerSubscriberGuarantor.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.lciCaseTerSubscriberGuarantor.CustomizationFormText = "Subscriber Guarantor"
        Me.lciCaseTerSubscriberGuarantor.Location = New System.Drawing.Point(0, 170)
        Me.lciCaseTerSubscriberGuarantor.Name = "lciCaseTerSubscriberGuarantor"
        Me.lciCaseTerSubscriberGuarantor.Size = New System.Drawing.Size(451, 24)
        Me.lciCaseTerSubscriberGuarantor.Text = "Subscriber Guarantor"
        Me.lciCaseTerSubscriberGuarantor.TextSize = New System.Drawing.Size(153, 13)
        '
        'lciClaimNumber2
        '
        Me.lciClaimNumber2.Control = Me.txtCaseTertiaryClaimNumber
        Me.lciClaimNumber2.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.lciClaimNumber2.CustomizationFormText = "Claim Number"
        Me.lciClaimNumber2.Location = New System.Drawing.Point(0, 72)
        Me.lciClaimNumber2.Name = "lciClaimNumber2"
        Me.lciClaimNumber2.Size = New System.Drawing.Size(451, 24)
        Me.lciClaimNumber2.Text = "Claim Number"
        Me.lciClaimNumber2.TextSize = New System.Drawing.Size(153, 13)
        '
        'lciCaseTerPlan
        '
        Me.lciCaseTerPlan.Control = Me.cboCaseTertiaryPlan
        Me.lciCaseTerPlan.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.lciCaseTerPlan.CustomizationFormText = "Plan Name"
        Me.lciCaseTerPlan.Location = New System.Drawing.Point(451, 72)
        Me.lciCaseTerPlan.Name = "lciCaseTerPlan"
        Me.lciCaseTerPlan.Size = New System.Drawing.Size(639, 24)
        Me.lciCaseTerPlan.Text = "Plan Name"
        Me.lciCaseTerPlan.TextSize = New System.Drawing.Size(153, 13)
        '
        'lciAcceptAssignment2
        '
        Me.lciAcceptAssignment2.Control = Me.cboCaseTertiaryAcceptAssignment
        Me.lciAcceptAssignment2.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.lciAcceptAssignment2.CustomizationFormText = "Accept Assignment"
        Me.lciAcceptAssignment2.Location = New System.Drawing.Point(451, 122)
        Me.lciAcceptAssignment2.Name = "lciAcceptAssignment2"
        Me.lciAcceptAssignment2.Size = New System.Drawing.Size(639, 24)
        Me.lciAcceptAssignment2.Text = "Accept Assignment"
        Me.lciAcceptAssignment2.TextSize = New System.Drawing.Size(153, 13)
        '
        'lciCaseTerSubscriberIs
        '
        Me.lciCaseTerSubscriberIs.Control = Me.cboCaseTertiarySubscriberIs
        Me.lciCaseTerSubscriberIs.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.lciCaseTerSubscriberIs.CustomizationFormText = "Subscriber Is"
        Me.lciCaseTerSubscriberIs.Location = New System.Drawing.Point(451, 146)
        Me.lciCaseTerSubscriberIs.Name = "lciCaseTerSubscriberIs"
        Me.lciCaseTerSubscriberIs.Size = New System.Drawing.Size(639, 24)
        Me.lciCaseTerSubscriberIs.Text = "Subscriber Is"
        Me.lciCaseTerSubscriberIs.TextSize = New System.Drawing.Size(153, 13)
        '
        'lciCaseTerSubscriberRelationship
        '
        Me.lciCaseTerSubscriberRelationship.Control = Me.cboCaseTertiarySubscriberRelationship
        Me.lciCaseTerSubscriberRelationship.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.lciCaseTerSubscriberRelationship.CustomizationFormText = "Subscriber Relationship"
        Me.lciCaseTerSubscriberRelationship.Location = New System.Drawing.Point(0, 146)
        Me.lciCaseTerSubscriberRelationship.Name = "lciCaseTerSubscriberRelationship"
        Me.lciCaseTerSubscriberRelationship.Size = New System.Drawing.Size(451, 24)
        Me.lciCaseTerSubscriberRelationship.Text = "Subscriber Relationship"
        Me.lciCaseTerSubscriberRelationship.TextSize = New System.Drawing.Size(153, 13)
        '
        'lciCaseTerSubscriberPatient
        '
        Me.lciCaseTerSubscriberPatient.Control = Me.lupCaseTertiarySubscriberPatient
        Me.lciCaseTerSubscriberPatient.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.lciCaseTerSubscriberPatient.CustomizationFormText = "Subscriber Patient"
        Me.lciCaseTerSubscriberPatient.Location = New System.Drawing.Point(451, 170)
        Me.lciCaseTerSubscriberPatient.Name = "lciCaseTerSubscriberPatient"
        Me.lciCaseTerSubscriberPatient.Size = New System.Drawing.Size(639, 24)
        Me.lciCaseTerSubscriberPatient.Text = "Subscriber Patient"
        Me.lciCaseTerSubscriberPatient.TextSize = New System.Drawing.Size(153, 13)
        '
        'lciTerInsType
        '
        Me.lciTerInsType.Control = Me.lupCaseTertiaryInsType
        Me.lciTerInsType.Location = New System.Drawing.Point(451, 24)
        Me.lciTerInsType.Name = "lciTerInsType"
        Me.lciTerInsType.Size = New System.Drawing.Size(639, 24)
        Me.lciTerInsType.Text = "Tertiary Insurance Type"
        Me.lciTerInsType.TextSize = New System.Drawing.Size(153, 13)
        '
        'lciCaseTerGroupName
        '
        Me.lciCaseTerGroupName.Control = Me.txtCaseTertiaryGroupName
        Me.lciCaseTerGroupName.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.lciCaseTerGroupName.CustomizationFormText = "Group Name"
        Me.lciCaseTerGroupName.Location = New System.Drawing.Point(451, 48)
        Me.lciCaseTerGroupName.Name = "lciCaseTerGroupName"
        Me.lciCaseTerGroupName.Size = New System.Drawing.Size(639, 24)
        Me.lciCaseTerGroupName.Text = "Group Name"
        Me.lciCaseTerGroupName.TextSize = New System.Drawing.Size(153, 13)
        '
        'lciCaseTertiaryInsName
        '
        Me.lciCaseTertiaryInsName.Control = Me.txtCaseTertiaryInsName
        Me.lciCaseTertiaryInsName.Location = New System.Drawing.Point(451, 0)
        Me.lciCaseTertiaryInsName.Name = "lciCaseTertiaryInsName"
        Me.lciCaseTertiaryInsName.Size = New System.Drawing.Size(424, 24)
        Me.lciCaseTertiaryInsName.Text = "Tertiary Insurance Name"
        Me.lciCaseTertiaryInsName.TextSize = New System.Drawing.Size(153, 13)
        '
        'lcgPrimaryInsurance
        '
        Me.lcgPrimaryInsurance.HeaderButtonsLocation = DevExpress.Utils.GroupElementLocation.AfterText
        Me.lcgPrimaryInsurance.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciCasePrimaryID, Me.lciCasePrimaryExpiration, Me.lciCasePrimaryGroupName, Me.lciCasePrimaryIssueDate, Me.lciAuthorization, Me.lciCasePrimaryGroupID, Me.lciPrimaryInsuranceType, Me.lciCaseSubscriberRelationship, Me.lciCasePriSubscriberPatient, Me.lciCasePrimaryIns, Me.lciCasePriSubscriberIs, Me.lciCasePrimaryPlan, Me.lciClaimNumber, Me.lciCasePrimaryAutoBill, Me.lciAcceptAssignment, Me.lciCasePriSubscriberGuarantor, Me.lciCasePrimaryInsuranceName})
        Me.lcgPrimaryInsurance.Location = New System.Drawing.Point(0, 0)
        Me.lcgPrimaryInsurance.Name = "lcgPrimaryInsurance"
        Me.lcgPrimaryInsurance.Size = New System.Drawing.Size(1090, 194)
        Me.lcgPrimaryInsurance.Text = "1. Primary Insurance"
        '
        'lciCasePrimaryID
        '
        Me.lciCasePrimaryID.Control = Me.txtCasePrimaryID
        Me.lciCasePrimaryID.Location = New System.Drawing.Point(0, 24)
        Me.lciCasePrimaryID.Name = "lciCasePrimaryID"
        Me.lciCasePrimaryID.Size = New System.Drawing.Size(473, 24)
        Me.lciCasePrimaryID.Text = "Insurance ID"
        Me.lciCasePrimaryID.TextSize = New System.Drawing.Size(153, 13)
        '
        'lciCasePrimaryExpiration
        '
        Me.lciCasePrimaryExpiration.Control = Me.dtpCasePrimaryExpiration
        Me.lciCasePrimaryExpiration.Location = New System.Drawing.Point(473, 96)
        Me.lciCasePrimaryExpiration.Name = "lciCasePrimaryExpiration"
        Me.lciCasePrimaryExpiration.Size = New System.Drawing.Size(617, 26)
        Me.lciCasePrimaryExpiration.Text = "Expiration Date"
        Me.lciCasePrimaryExpiration.TextSize = New System.Drawing.Size(153, 13)
        '
        'lciCasePrimaryGroupName
        '
        Me.lciCasePrimaryGroupName.Control = Me.txtCasePrimaryGroupName
        Me.lciCasePrimaryGroupName.Location = New System.Drawing.Point(473, 48)
        Me.lciCasePrimaryGroupName.Name = "lciCasePrimaryGroupName"
        Me.lciCasePrimaryGroupName.Size = New System.Drawing.Size(617, 24)
        Me.lciCasePrimaryGroupName.Text = "Group Name"
        Me.lciCasePrimaryGroupName.TextSize = New System.Drawing.Size(153, 13)
        '
        'lciCasePrimaryIssueDate
        '
        Me.lciCasePrimaryIssueDate.Control = Me.dtpCasePrimaryIssueDate
        Me.lciCasePrimaryIssueDate.Location = New System.Drawing.Point(0, 96)
        Me.lciCasePrimaryIssueDate.Name = "lciCasePrimaryIssueDate"
        Me.lciCasePrimaryIssueDate.Size = New System.Drawing.Size(473, 26)
        Me.lciCasePrimaryIssueDate.Text = "Issue Date"
        Me.lciCasePrimaryIssueDate.TextSize = New System.Drawing.Size(153, 13)
        '
        'lciAuthorization
        '
        Me.lciAuthorization.Control = Me.txtCasePrimaryAuth
        Me.lciAuthorization.Location = New System.Drawing.Point(0, 122)
        Me.lciAuthorization.Name = "lciAuthorization"
        Me.lciAuthorization.Size = New System.Drawing.Size(473, 24)
        Me.lciAuthorization.Text = "Authorization"
        Me.lciAuthorization.TextSize = New System.Drawing.Size(153, 13)
        '
        'lciCasePrimaryGroupID
        '
        Me.lciCasePrimaryGroupID.Control = Me.txtCasePrimaryGroupID
        Me.lciCasePrimaryGroupID.Location = New System.Drawing.Point(0, 48)
        Me.lciCasePrimaryGroupID.Name = "lciCasePrimaryGroupID"
        Me.lciCasePrimaryGroupID.Size = New System.Drawing.Size(473, 24)
        Me.lciCasePrimaryGroupID.Text = "Group Number"
        Me.lciCasePrimaryGroupID.TextSize = New System.Drawing.Size(153, 13)
        '
        'lciPrimaryInsuranceType
        '
        Me.lciPrimaryInsuranceType.Control = Me.lupCasePrimaryInsType
        Me.lciPrimaryInsuranceType.Location = New System.Drawing.Point(473, 24)
        Me.lciPrimaryInsuranceType.Name = "lciPrimaryInsuranceType"
        Me.lciPrimaryInsuranceType.Size = New System.Drawing.Size(617, 24)
        Me.lciPrimaryInsuranceType.Text = "Insurance Type"
        Me.lciPrimaryInsuranceType.TextSize = New System.Drawing.Size(153, 13)
        '
        'lciCaseSubscriberRelationship
        '
        Me.lciCaseSubscriberRelationship.Control = Me.cboCasePrimarySubscriberRelationship
        Me.lciCaseSubscriberRelationship.Location = New System.Drawing.Point(0, 146)
        Me.lciCaseSubscriberRelationship.Name = "lciCaseSubscriberRelationship"
        Me.lciCaseSubscriberRelationship.Size = New System.Drawing.Size(473, 24)
        Me.lciCaseSubscriberRelationship.Text = "Subscriber Relationship"
        Me.lciCaseSubscriberRelationship.TextSize = New System.Drawing.Size(153, 13)
        '
        'lciCasePriSubscriberPatient
        '
        Me.lciCasePriSubscriberPatient.Control = Me.lupCasePrimarySubscriberPatient
        Me.lciCasePriSubscriberPatient.Location = New System.Drawing.Point(0, 170)
        Me.lciCasePriSubscriberPatient.Name = "lciCasePriSubscriberPatient"
        Me.lciCasePriSubscriberPatient.Size = New System.Drawing.Size(473, 24)
        Me.lciCasePriSubscriberPatient.Text = "Subscriber Patient"
        Me.lciCasePriSubscriberPatient.TextSize = New System.Drawing.Size(153, 13)
        '
        'lciCasePrimaryIns
        '
        Me.lciCasePrimaryIns.Control = Me.lupCasePrimaryInsurance
        Me.lciCasePrimaryIns.Location = New System.Drawing.Point(0, 0)
        Me.lciCasePrimaryIns.Name = "lciCasePrimaryIns"
        Me.lciCasePrimaryIns.Size = New System.Drawing.Size(473, 24)
        Me.lciCasePrimaryIns.Text = "Primary Insurance"
        Me.lciCasePrimaryIns.TextSize = New System.Drawing.Size(153, 13)
        '
        'lciCasePriSubscriberIs
        '
        Me.lciCasePriSubscriberIs.Control = Me.cboCasePrimarySubscriberIs
        Me.lciCasePriSubscriberIs.Location = New System.Drawing.Point(473, 146)
        Me.lciCasePriSubscriberIs.Name = "lciCasePriSubscriberIs"
        Me.lciCasePriSubscriberIs.Size = New System.Drawing.Size(617, 24)
        Me.lciCasePriSubscriberIs.Text = "Subscriber Is"
        Me.lciCasePriSubscriberIs.TextSize = New System.Drawing.Size(153, 13)
        '
        'lciCasePrimaryPlan
        '
        Me.lciCasePrimaryPlan.Control = Me.cboCasePrimaryPlan
        Me.lciCasePrimaryPlan.Location = New System.Drawing.Point(473, 72)
        Me.lciCasePrimaryPlan.Name = "lciCasePrimaryPlan"
        Me.lciCasePrimaryPlan.Size = New System.Drawing.Size(617, 24)
        Me.lciCasePrimaryPlan.Text = "Plan Name"
        Me.lciCasePrimaryPlan.TextSize = New System.Drawing.Size(153, 13)
        '
        'lciClaimNumber
        '
        Me.lciClaimNumber.Control = Me.txtCasePrimaryClaimNumber
        Me.lciClaimNumber.Location = New System.Drawing.Point(0, 72)
        Me.lciClaimNumber.Name = "lciClaimNumber"
        Me.lciClaimNumber.Size = New System.Drawing.Size(473, 24)
        Me.lciClaimNumber.Text = "Claim Number"
        Me.lciClaimNumber.TextSize = New System.Drawing.Size(153, 13)
        '
        'lciCasePrimaryAutoBill
        '
        Me.lciCasePrimaryAutoBill.Control = Me.chkCasePrimaryAutoBill
        Me.lciCasePrimaryAutoBill.Location = New System.Drawing.Point(943, 0)
        Me.lciCasePrimaryAutoBill.Name = "lciCasePrimaryAutoBill"
        Me.lciCasePrimaryAutoBill.Size = New System.Drawing.Size(147, 24)
        Me.lciCasePrimaryAutoBill.Text = "Bill Automatically"
        Me.lciCasePrimaryAutoBill.TextVisible = False
        '
        'lciAcceptAssignment
        '
        Me.lciAcceptAssignment.Control = Me.cboCasePrimaryAcceptAssignment
        Me.lciAcceptAssignment.Location = New System.Drawing.Point(473, 122)
        Me.lciAcceptAssignment.Name = "lciAcceptAssignment"
        Me.lciAcceptAssignment.Size = New System.Drawing.Size(617, 24)
        Me.lciAcceptAssignment.Text = "Accept Assignment"
        Me.lciAcceptAssignment.TextSize = New System.Drawing.Size(153, 13)
        '
        'lciCasePriSubscriberGuarantor
        '
        Me.lciCasePriSubscriberGuarantor.Control = Me.lupCasePrimarySubscriberGuarantor
        Me.lciCasePriSubscriberGuarantor.Location = New System.Drawing.Point(473, 170)
        Me.lciCasePriSubscriberGuarantor.Name = "lciCasePriSubscriberGuarantor"
        Me.lciCasePriSubscriberGuarantor.Size = New System.Drawing.Size(617, 24)
        Me.lciCasePriSubscriberGuarantor.Text = "Subscriber Guarantor"
        Me.lciCasePriSubscriberGuarantor.TextSize = New System.Drawing.Size(153, 13)
        '
        'lciCasePrimaryInsuranceName
        '
        Me.lciCasePrimaryInsuranceName.Control = Me.txtCasePrimaryInsuranceName
        Me.lciCasePrimaryInsuranceName.Location = New System.Drawing.Point(473, 0)
        Me.lciCasePrimaryInsuranceName.Name = "lciCasePrimaryInsuranceName"
        Me.lciCasePrimaryInsuranceName.Size = New System.Drawing.Size(470, 24)
        Me.lciCasePrimaryInsuranceName.Text = "Primary Insurance Name"
        Me.lciCasePrimaryInsuranceName.TextSize = New System.Drawing.Size(153, 13)
        '
        'lcgSecondaryInsurance
        '
        Me.lcgSecondaryInsurance.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciCaseSecExpiration, Me.lciAuthorization1, Me.lciCaseSecGroupID, Me.lciClaimNumber1, Me.lciCaseSecIssueDate, Me.lciCaseSecType, Me.lciCaseSecondaryIns, Me.lciCaseSecSubscriberRelationship, Me.lciCaseSecSubscriberGuarantor, Me.lciCaseSecAutoBill, Me.lciCaseSecPlan, Me.lciCaseSecID, Me.lciCaseSecGroupName, Me.lciAcceptAssignment1, Me.lciCaseSecSubscriberIs, Me.lciCaseSecSubscriberPatient, Me.lciMSPReason, Me.lciCaseSecondaryInsuranceName})
        Me.lcgSecondaryInsurance.Location = New System.Drawing.Point(0, 0)
        Me.lcgSecondaryInsurance.Name = "lcgSecondaryInsurance"
        Me.lcgSecondaryInsurance.Size = New System.Drawing.Size(1090, 194)
        Me.lcgSecondaryInsurance.Text = "2. Secondary Insurance"
        '
        'lciCaseSecExpiration
        '
        Me.lciCaseSecExpiration.Control = Me.dtpCaseSecondaryExpiration
        Me.lciCaseSecExpiration.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.lciCaseSecExpiration.CustomizationFormText = "Expiration Date"
        Me.lciCaseSecExpiration.Location = New System.Drawing.Point(455, 96)
        Me.lciCaseSecExpiration.Name = "lciCaseSecExpiration"
        Me.lciCaseSecExpiration.Size = New System.Drawing.Size(635, 26)
        Me.lciCaseSecExpiration.Text = "Expiration Date"
        Me.lciCaseSecExpiration.TextSize = New System.Drawing.Size(153, 13)
        '
        'lciAuthorization1
        '
        Me.lciAuthorization1.Control = Me.txtCaseSecondaryAuth
        Me.lciAuthorization1.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.lciAuthorization1.CustomizationFormText = "Authorization"
        Me.lciAuthorization1.Location = New System.Drawing.Point(0, 122)
        Me.lciAuthorization1.Name = "lciAuthorization1"
        Me.lciAuthorization1.Size = New System.Drawing.Size(455, 24)
        Me.lciAuthorization1.Text = "Authorization"
        Me.lciAuthorization1.TextSize = New System.Drawing.Size(153, 13)
        '
        'lciCaseSecGroupID
        '
        Me.lciCaseSecGroupID.Control = Me.txtCaseSecondaryGroupID
        Me.lciCaseSecGroupID.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.lciCaseSecGroupID.CustomizationFormText = "Group Number"
        Me.lciCaseSecGroupID.Location = New System.Drawing.Point(0, 48)
        Me.lciCaseSecGroupID.Name = "lciCaseSecGroupID"
        Me.lciCaseSecGroupID.Size = New System.Drawing.Size(455, 24)
        Me.lciCaseSecGroupID.Text = "Group Number"
        Me.lciCaseSecGroupID.TextSize = New System.Drawing.Size(153, 13)
        '
        'lciClaimNumber1
        '
        Me.lciClaimNumber1.Control = Me.txtCaseSecondaryClaimNumber
        Me.lciClaimNumber1.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.lciClaimNumber1.CustomizationFormText = "Claim Number"
        Me.lciClaimNumber1.Location = New System.Drawing.Point(0, 72)
        Me.lciClaimNumber1.Name = "lciClaimNumber1"
        Me.lciClaimNumber1.Size = New System.Drawing.Size(455, 24)
        Me.lciClaimNumber1.Text = "Claim Number"
        Me.lciClaimNumber1.TextSize = New System.Drawing.Size(153, 13)
        '
        'lciCaseSecIssueDate
        '
        Me.lciCaseSecIssueDate.Control = Me.dtpCaseSecondaryIssueDate
        Me.lciCaseSecIssueDate.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.lciCaseSecIssueDate.CustomizationFormText = "Issue Date"
        Me.lciCaseSecIssueDate.Location = New System.Drawing.Point(0, 96)
        Me.lciCaseSecIssueDate.Name = "lciCaseSecIssueDate"
        Me.lciCaseSecIssueDate.Size = New System.Drawing.Size(455, 26)
        Me.lciCaseSecIssueDate.Text = "Issue Date"
        Me.lciCaseSecIssueDate.TextSize = New System.Drawing.Size(153, 13)
        '
        'lciCaseSecType
        '
        Me.lciCaseSecType.Control = Me.lupCaseSecondaryInsType
        Me.lciCaseSecType.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.lciCaseSecType.CustomizationFormText = "Insurance Type"
        Me.lciCaseSecType.Location = New System.Drawing.Point(455, 24)
        Me.lciCaseSecType.Name = "lciCaseSecType"
        Me.lciCaseSecType.Size = New System.Drawing.Size(277, 24)
        Me.lciCaseSecType.Text = "Secondary Insurance Type"
        Me.lciCaseSecType.TextSize = New System.Drawing.Size(153, 13)
        '
        'lciCaseSecondaryIns
        '
        Me.lciCaseSecondaryIns.Control = Me.lupCaseSecondaryIns
        Me.lciCaseSecondaryIns.Location = New System.Drawing.Point(0, 0)
        Me.lciCaseSecondaryIns.Name = "lciCaseSecondaryIns"
        Me.lciCaseSecondaryIns.Size = New System.Drawing.Size(455, 24)
        Me.lciCaseSecondaryIns.Text = "Secondary Insurance"
        Me.lciCaseSecondaryIns.TextSize = New System.Drawing.Size(153, 13)
        '
        'lciCaseSecSubscriberRelationship
        '
        Me.lciCaseSecSubscriberRelationship.Control = Me.cboCaseSecondarySubscriberRelationship
        Me.lciCaseSecSubscriberRelationship.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.lciCaseSecSubscriberRelationship.CustomizationFormText = "Subscriber Relationship"
        Me.lciCaseSecSubscriberRelationship.Location = New System.Drawing.Point(0, 146)
        Me.lciCaseSecSubscriberRelationship.Name = "lciCaseSecSubscriberRelationship"
        Me.lciCaseSecSubscriberRelationship.Size = New System.Drawing.Size(455, 24)
        Me.lciCaseSecSubscriberRelationship.Text = "Subscriber Relationship"
        Me.lciCaseSecSubscriberRelationship.TextSize = New System.Drawing.Size(153, 13)
        '
        'lciCaseSecSubscriberGuarantor
        '
        Me.lciCaseSecSubscriberGuarantor.Control = Me.lupCaseSecondarySubscriberGuarantor
        Me.lciCaseSecSubscriberGuarantor.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.lciCaseSecSubscriberGuarantor.CustomizationFormText = "Subscriber Guarantor"
        Me.lciCaseSecSubscriberGuarantor.Location = New System.Drawing.Point(0, 170)
        Me.lciCaseSecSubscriberGuarantor.Name = "lciCaseSecSubscriberGuarantor"
        Me.lciCaseSecSubscriberGuarantor.Size = New System.Drawing.Size(455, 24)
        Me.lciCaseSecSubscriberGuarantor.Text = "Subscriber Guarantor"
        Me.lciCaseSecSubscriberGuarantor.TextSize = New System.Drawing.Size(153, 13)
        '
        'lciCaseSecAutoBill
        '
        Me.lciCaseSecAutoBill.Control = Me.chkCaseSecondaryAutoBill
        Me.lciCaseSecAutoBill.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.lciCaseSecAutoBill.CustomizationFormText = "Bill Insurance Automatically"
        Me.lciCaseSecAutoBill.Location = New System.Drawing.Point(862, 0)
        Me.lciCaseSecAutoBill.Name = "lciCaseSecAutoBill"
        Me.lciCaseSecAutoBill.Size = New System.Drawing.Size(228, 24)
        Me.lciCaseSecAutoBill.Text = "Bill Automatically"
        Me.lciCaseSecAutoBill.TextVisible = False
        '
        'lciCaseSecPlan
        '
        Me.lciCaseSecPlan.Control = Me.cboCaseSecondaryPlan
        Me.lciCaseSecPlan.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.lciCaseSecPlan.CustomizationFormText = "Plan Name"
        Me.lciCaseSecPlan.Location = New System.Drawing.Point(455, 72)
        Me.lciCaseSecPlan.Name = "lciCaseSecPlan"
        Me.lciCaseSecPlan.Size = New System.Drawing.Size(635, 24)
        Me.lciCaseSecPlan.Text = "Plan Name"
        Me.lciCaseSecPlan.TextSize = New System.Drawing.Size(153, 13)
        '
        'lciCaseSecID
        '
        Me.lciCaseSecID.Control = Me.txtCaseSecondaryID
        Me.lciCaseSecID.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.lciCaseSecID.CustomizationFormText = "Insurance ID"
        Me.lciCaseSecID.Location = New System.Drawing.Point(0, 24)
        Me.lciCaseSecID.Name = "lciCaseSecID"
        Me.lciCaseSecID.Size = New System.Drawing.Size(455, 24)
        Me.lciCaseSecID.Text = "Insurance ID"
        Me.lciCaseSecID.TextSize = New System.Drawing.Size(153, 13)
        '
        'lciCaseSecGroupName
        '
        Me.lciCaseSecGroupName.Control = Me.txtCaseSecondaryGroupName
        Me.lciCaseSecGroupName.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.lciCaseSecGroupName.CustomizationFormText = "Group Name"
        Me.lciCaseSecGroupName.Location = New System.Drawing.Point(455, 48)
        Me.lciCaseSecGroupName.Name = "lciCaseSecGroupName"
        Me.lciCaseSecGroupName.Size = New System.Drawing.Size(635, 24)
        Me.lciCaseSecGroupName.Text = "Group Name"
        Me.lciCaseSecGroupName.TextSize = New System.Drawing.Size(153, 13)
        '
        'lciAcceptAssignment1
        '
        Me.lciAcceptAssignment1.Control = Me.cboCaseSecondaryAcceptAssignment
        Me.lciAcceptAssignment1.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.lciAcceptAssignment1.CustomizationFormText = "Accept Assignment"
        Me.lciAcceptAssignment1.Location = New System.Drawing.Point(455, 122)
        Me.lciAcceptAssignment1.Name = "lciAcceptAssignment1"
        Me.lciAcceptAssignment1.Size = New System.Drawing.Size(635, 24)
        Me.lciAcceptAssignment1.Text = "Accept Assignment"
        Me.lciAcceptAssignment1.TextSize = New System.Drawing.Size(153, 13)
        '
        'lciCaseSecSubscriberIs
        '
        Me.lciCaseSecSubscriberIs.Control = Me.cboCaseSecondarySubscriberIs
        Me.lciCaseSecSubscriberIs.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.lciCaseSecSubscriberIs.CustomizationFormText = "Subscriber Is"
        Me.lciCaseSecSubscriberIs.Location = New System.Drawing.Point(455, 146)
        Me.lciCaseSecSubscriberIs.Name = "lciCaseSecSubscriberIs"
        Me.lciCaseSecSubscriberIs.Size = New System.Drawing.Size(635, 24)
        Me.lciCaseSecSubscriberIs.Text = "Subscriber Is"
        Me.lciCaseSecSubscriberIs.TextSize = New System.Drawing.Size(153, 13)
        '
        'lciCaseSecSubscriberPatient
        '
        Me.lciCaseSecSubscriberPatient.Control = Me.lupCaseSecondarySubscriberPatient
        Me.lciCaseSecSubscriberPatient.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.lciCaseSecSubscriberPatient.CustomizationFormText = "Subscriber Patient"
        Me.lciCaseSecSubscriberPatient.Location = New System.Drawing.Point(455, 170)
        Me.lciCaseSecSubscriberPatient.Name = "lciCaseSecSubscriberPatient"
        Me.lciCaseSecSubscriberPatient.Size = New System.Drawing.Size(635, 24)
        Me.lciCaseSecSubscriberPatient.Text = "Subscriber Patient"
        Me.lciCaseSecSubscriberPatient.TextSize = New System.Drawing.Size(153, 13)
        '
        'lciMSPReason
        '
        Me.lciMSPReason.Control = Me.lupCaseMSPReason
        Me.lciMSPReason.Location = New System.Drawing.Point(732, 24)
        Me.lciMSPReason.Name = "lciMSPReason"
        Me.lciMSPReason.Size = New System.Drawing.Size(358, 24)
        Me.lciMSPReason.Text = "Medicare Secondary Reason"
        Me.lciMSPReason.TextSize = New System.Drawing.Size(153, 13)
        '
        'lciCaseSecondaryInsuranceName
        '
        Me.lciCaseSecondaryInsuranceName.Control = Me.txtCaseSecondaryInsuranceName
        Me.lciCaseSecondaryInsuranceName.Location = New System.Drawing.Point(455, 0)
        Me.lciCaseSecondaryInsuranceName.Name = "lciCaseSecondaryInsuranceName"
        Me.lciCaseSecondaryInsuranceName.Size = New System.Drawing.Size(407, 24)
        Me.lciCaseSecondaryInsuranceName.Text = "Secondary Insurance Name"
        Me.lciCaseSecondaryInsuranceName.TextSize = New System.Drawing.Size(153, 13)
        '
        'tabsDxAndDates
        '
        Me.tabsDxAndDates.Location = New System.Drawing.Point(0, 334)
        Me.tabsDxAndDates.Name = "tabsDxAndDates"
        Me.tabsDxAndDates.SelectedTabPage = Me.lcgTabAuthorizations
        Me.tabsDxAndDates.Size = New System.Drawing.Size(1114, 262)
        Me.tabsDxAndDates.TabPages.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lcgTabDxCodes, Me.lcgTabCaseDates, Me.lcgTabAuthorizations})
        '
        'lcgTabAuthorizations
        '
        Me.lcgTabAuthorizations.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lcgAuthorizations})
        Me.lcgTabAuthorizations.Location = New System.Drawing.Point(0, 0)
        Me.lcgTabAuthorizations.Name = "lcgTabAuthorizations"
        Me.lcgTabAuthorizations.Size = New System.Drawing.Size(1090, 216)
        Me.lcgTabAuthorizations.Text = "Authorizations"
        '
        'lcgAuthorizations
        '
        Me.lcgAuthorizations.CustomHeaderButtons.AddRange(New DevExpress.XtraEditors.ButtonPanel.IBaseButton() {New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("Add", True, ButtonImageOptions35, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "", -1, True, Nothing, True, False, True, Nothing, -1), New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("Edit", True, ButtonImageOptions36, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "", -1, True, Nothing, True, False, True, Nothing, -1), New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("Delete", True, ButtonImageOptions37, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "", -1, True, Nothing, True, False, True, Nothing, -1)})
        Me.lcgAuthorizations.ExpandOnDoubleClick = True
        Me.lcgAuthorizations.HeaderButtonsLocation = DevExpress.Utils.GroupElementLocation.AfterText
        Me.lcgAuthorizations.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciSplitAuths})
        Me.lcgAuthorizations.Location = New System.Drawing.Point(0, 0)
        Me.lcgAuthorizations.Name = "lcgAuthorizations"
        Me.lcgAuthorizations.Size = New System.Drawing.Size(1090, 216)
        Me.lcgAuthorizations.Text = "Authorization and Referral Tracking"
        '
        'lciSplitAuths
        '
        Me.lciSplitAuths.Control = Me.splitAuths
        Me.lciSplitAuths.Location = New System.Drawing.Point(0, 0)
        Me.lciSplitAuths.MinSize = New System.Drawing.Size(261, 170)
        Me.lciSplitAuths.Name = "lciSplitAuths"
        Me.lciSplitAuths.Size = New System.Drawing.Size(1066, 170)
        Me.lciSplitAuths.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.lciSplitAuths.TextVisible = False
        '
        'lcgTabDxCodes
        '
        Me.lcgTabDxCodes.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lcgDxCodes})
        Me.lcgTabDxCodes.Location = New System.Drawing.Point(0, 0)
        Me.lcgTabDxCodes.Name = "lcgTabDxCodes"
        Me.lcgTabDxCodes.Size = New System.Drawing.Size(1090, 216)
        Me.lcgTabDxCodes.Text = "Diagnosis Codes"
        '
        'lcgDxCodes
        '
        Me.lcgDxCodes.CustomHeaderButtons.AddRange(New DevExpress.XtraEditors.ButtonPanel.IBaseButton() {New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("Delete Code", True, ButtonImageOptions38, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "", -1, True, Nothing, True, False, True, Nothing, -1), New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("Move Up", True, ButtonImageOptions39, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "", -1, True, Nothing, True, False, True, Nothing, -1), New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("Move Down", True, ButtonImageOptions40, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "", -1, True, Nothing, True, False, True, Nothing, -1), New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("Save Changes", True, ButtonImageOptions41, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "", -1, True, Nothing, True, False, True, Nothing, -1)})
        Me.lcgDxCodes.ExpandOnDoubleClick = True
        Me.lcgDxCodes.HeaderButtonsLocation = DevExpress.Utils.GroupElementLocation.AfterText
        Me.lcgDxCodes.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciDxCodes})
        Me.lcgDxCodes.Location = New System.Drawing.Point(0, 0)
        Me.lcgDxCodes.Name = "lcgDxCodes"
        Me.lcgDxCodes.Size = New System.Drawing.Size(1090, 216)
        Me.lcgDxCodes.Text = "Diagnosis Codes"
        '
        'lciDxCodes
        '
        Me.lciDxCodes.Control = Me.flxDxCodes
        Me.lciDxCodes.Location = New System.Drawing.Point(0, 0)
        Me.lciDxCodes.MinSize = New System.Drawing.Size(269, 169)
        Me.lciDxCodes.Name = "lciDxCodes"
        Me.lciDxCodes.Size = New System.Drawing.Size(1066, 170)
        Me.lciDxCodes.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.lciDxCodes.Text = "Diagnosis Codes"
        Me.lciDxCodes.TextVisible = False
        '
        'lcgTabCaseDates
        '
        Me.lcgTabCaseDates.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lcgCaseDates})
        Me.lcgTabCaseDates.Location = New System.Drawing.Point(0, 0)
        Me.lcgTabCaseDates.Name = "lcgTabCaseDates"
        Me.lcgTabCaseDates.Size = New System.Drawing.Size(1090, 216)
        Me.lcgTabCaseDates.Text = "Case Dates"
        '
        'lcgCaseDates
        '
        Me.lcgCaseDates.CustomHeaderButtons.AddRange(New DevExpress.XtraEditors.ButtonPanel.IBaseButton() {New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("Delete Date", True, ButtonImageOptions42, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "", -1, True, Nothing, True, False, True, Nothing, -1), New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("Save Changes", True, ButtonImageOptions43, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "", -1, True, Nothing, True, False, True, Nothing, -1)})
        Me.lcgCaseDates.CustomizationFormText = "Dates"
        Me.lcgCaseDates.ExpandOnDoubleClick = True
        Me.lcgCaseDates.HeaderButtonsLocation = DevExpress.Utils.GroupElementLocation.AfterText
        Me.lcgCaseDates.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciCaseClaimDates})
        Me.lcgCaseDates.Location = New System.Drawing.Point(0, 0)
        Me.lcgCaseDates.Name = "lcgCaseDates"
        Me.lcgCaseDates.OptionsItemText.TextToControlDistance = 3
        Me.lcgCaseDates.Size = New System.Drawing.Size(1090, 216)
        Me.lcgCaseDates.Text = "Case Dates"
        '
        'lciCaseClaimDates
        '
        Me.lciCaseClaimDates.Control = Me.flxCaseClaimDates
        Me.lciCaseClaimDates.Location = New System.Drawing.Point(0, 0)
        Me.lciCaseClaimDates.MinSize = New System.Drawing.Size(261, 120)
        Me.lciCaseClaimDates.Name = "lciCaseClaimDates"
        Me.lciCaseClaimDates.Size = New System.Drawing.Size(1066, 170)
        Me.lciCaseClaimDates.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.lciCaseClaimDates.TextVisible = False
        '
        'tabsAssociations
        '
        Me.tabsAssociations.Location = New System.Drawing.Point(0, 596)
        Me.tabsAssociations.Name = "tabsAssociations"
        Me.tabsAssociations.SelectedTabPage = Me.lcgAssociations
        Me.tabsAssociations.Size = New System.Drawing.Size(1114, 286)
        Me.tabsAssociations.TabPages.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lcgAssociations, Me.lcgBillingInformation})
        '
        'lcgBillingInformation
        '
        Me.lcgBillingInformation.ExpandOnDoubleClick = True
        Me.lcgBillingInformation.HeaderButtonsLocation = DevExpress.Utils.GroupElementLocation.AfterText
        Me.lcgBillingInformation.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciReturnToWorkType, Me.lciMonthsTreated, Me.lciBirthWeight, Me.lciBirthWeightUnits, Me.lciCaseFamilyPlanning, Me.lciStudentStatus, Me.lciAccidentType, Me.lciAccidentState, Me.lciBillingCategoryCode, Me.lciCaseSurgicalProcedure, Me.lciDateOfLastVisit, Me.lciSpecialProgramCode, Me.lciCaseBenefitsAssignment, Me.lciCaseReleaseOfInformationAuthorized, Me.lciEPSDT, Me.lciEmploymentStatus, Me.lciCaseSurgeryDate, Me.lciCaseConditionCodes, Me.lciDateofDeath})
        Me.lcgBillingInformation.Location = New System.Drawing.Point(0, 0)
        Me.lcgBillingInformation.Name = "lcgBillingInformation"
        Me.lcgBillingInformation.Size = New System.Drawing.Size(1090, 240)
        Me.lcgBillingInformation.Text = "Claim Information"
        '
        'lciReturnToWorkType
        '
        Me.lciReturnToWorkType.Control = Me.cboCaseReturnToWorkType
        Me.lciReturnToWorkType.Location = New System.Drawing.Point(0, 120)
        Me.lciReturnToWorkType.Name = "lciReturnToWorkType"
        Me.lciReturnToWorkType.Size = New System.Drawing.Size(446, 24)
        Me.lciReturnToWorkType.Text = "Return To Work Type"
        Me.lciReturnToWorkType.TextSize = New System.Drawing.Size(153, 13)
        '
        'lciMonthsTreated
        '
        Me.lciMonthsTreated.Control = Me.udCaseMonthsTreated
        Me.lciMonthsTreated.Location = New System.Drawing.Point(446, 96)
        Me.lciMonthsTreated.Name = "lciMonthsTreated"
        Me.lciMonthsTreated.Size = New System.Drawing.Size(644, 24)
        Me.lciMonthsTreated.Text = "Months Treated"
        Me.lciMonthsTreated.TextSize = New System.Drawing.Size(153, 13)
        '
        'lciBirthWeight
        '
        Me.lciBirthWeight.Control = Me.txtCaseBirthWeight
        Me.lciBirthWeight.Location = New System.Drawing.Point(0, 144)
        Me.lciBirthWeight.Name = "lciBirthWeight"
        Me.lciBirthWeight.Size = New System.Drawing.Size(446, 26)
        Me.lciBirthWeight.Text = "Birth Weight"
        Me.lciBirthWeight.TextSize = New System.Drawing.Size(153, 13)
        '
        'lciBirthWeightUnits
        '
        Me.lciBirthWeightUnits.Control = Me.cboCaseBirthWeightUnits
        Me.lciBirthWeightUnits.Location = New System.Drawing.Point(446, 144)
        Me.lciBirthWeightUnits.Name = "lciBirthWeightUnits"
        Me.lciBirthWeightUnits.Size = New System.Drawing.Size(287, 26)
        Me.lciBirthWeightUnits.Text = "Birth Weight Units"
        Me.lciBirthWeightUnits.TextSize = New System.Drawing.Size(153, 13)
        '
        'lciCaseFamilyPlanning
        '
        Me.lciCaseFamilyPlanning.Control = Me.chkCaseFamilyPlanning
    End Sub

End Class
