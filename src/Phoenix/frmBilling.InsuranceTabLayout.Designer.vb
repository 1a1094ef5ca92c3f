Partial Class frmBilling
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart8()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBilling))
        Me.lciSecondaryID.Control = Me.txtSecondaryID
        Me.lciSecondaryID.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.lciSecondaryID.CustomizationFormText = "Insurance ID"
        Me.lciSecondaryID.Location = New System.Drawing.Point(0, 24)
        Me.lciSecondaryID.Name = "lciSecondaryID"
        Me.lciSecondaryID.Size = New System.Drawing.Size(311, 24)
        Me.lciSecondaryID.Text = "Insurance ID"
        Me.lciSecondaryID.TextSize = New System.Drawing.Size(136, 13)
        '
        'lciSecondaryGroupName
        '
        Me.lciSecondaryGroupName.Control = Me.txtSecondaryGroupName
        Me.lciSecondaryGroupName.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.lciSecondaryGroupName.CustomizationFormText = "Group Name"
        Me.lciSecondaryGroupName.Location = New System.Drawing.Point(632, 24)
        Me.lciSecondaryGroupName.Name = "lciSecondaryGroupName"
        Me.lciSecondaryGroupName.Size = New System.Drawing.Size(398, 24)
        Me.lciSecondaryGroupName.Text = "Group Name"
        Me.lciSecondaryGroupName.TextSize = New System.Drawing.Size(136, 13)
        '
        'lciCaseSecIssueDate
        '
        Me.lciCaseSecIssueDate.Control = Me.dtpSecondaryIssueDate
        Me.lciCaseSecIssueDate.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.lciCaseSecIssueDate.CustomizationFormText = "Issue Date"
        Me.lciCaseSecIssueDate.Location = New System.Drawing.Point(0, 48)
        Me.lciCaseSecIssueDate.Name = "lciCaseSecIssueDate"
        Me.lciCaseSecIssueDate.Size = New System.Drawing.Size(311, 26)
        Me.lciCaseSecIssueDate.Text = "Issue Date"
        Me.lciCaseSecIssueDate.TextSize = New System.Drawing.Size(136, 13)
        '
        'lciSecondaryExpiration
        '
        Me.lciSecondaryExpiration.Control = Me.dtpSecondaryExpiration
        Me.lciSecondaryExpiration.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.lciSecondaryExpiration.CustomizationFormText = "Expiration Date"
        Me.lciSecondaryExpiration.Location = New System.Drawing.Point(311, 48)
        Me.lciSecondaryExpiration.Name = "lciSecondaryExpiration"
        Me.lciSecondaryExpiration.Size = New System.Drawing.Size(321, 26)
        Me.lciSecondaryExpiration.Text = "Expiration Date"
        Me.lciSecondaryExpiration.TextSize = New System.Drawing.Size(136, 13)
        '
        'lciSecondaryAuthorization
        '
        Me.lciSecondaryAuthorization.Control = Me.txtSecondaryAuth
        Me.lciSecondaryAuthorization.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.lciSecondaryAuthorization.CustomizationFormText = "Authorization"
        Me.lciSecondaryAuthorization.Location = New System.Drawing.Point(311, 74)
        Me.lciSecondaryAuthorization.Name = "lciSecondaryAuthorization"
        Me.lciSecondaryAuthorization.Size = New System.Drawing.Size(321, 24)
        Me.lciSecondaryAuthorization.Text = "Authorization"
        Me.lciSecondaryAuthorization.TextSize = New System.Drawing.Size(136, 13)
        '
        'lciSecondaryCCN
        '
        Me.lciSecondaryCCN.Control = Me.txtSecondaryCCN
        Me.lciSecondaryCCN.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.lciSecondaryCCN.CustomizationFormText = "Claim Control #"
        Me.lciSecondaryCCN.Location = New System.Drawing.Point(632, 74)
        Me.lciSecondaryCCN.Name = "lciSecondaryCCN"
        Me.lciSecondaryCCN.Size = New System.Drawing.Size(398, 24)
        Me.lciSecondaryCCN.Text = "Claim Control #"
        Me.lciSecondaryCCN.TextSize = New System.Drawing.Size(136, 13)
        '
        'lciSecodaryMSPReason
        '
        Me.lciSecodaryMSPReason.Control = Me.lupMSPReason
        Me.lciSecodaryMSPReason.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.lciSecodaryMSPReason.CustomizationFormText = "Medicare Secondary Reason"
        Me.lciSecodaryMSPReason.Location = New System.Drawing.Point(632, 0)
        Me.lciSecodaryMSPReason.Name = "lciSecodaryMSPReason"
        Me.lciSecodaryMSPReason.Size = New System.Drawing.Size(240, 24)
        Me.lciSecodaryMSPReason.Text = "Medicare Secondary Reason"
        Me.lciSecodaryMSPReason.TextSize = New System.Drawing.Size(136, 13)
        Me.lciSecodaryMSPReason.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
        '
        'lciPrimaryPlanName1
        '
        Me.lciPrimaryPlanName1.Control = Me.cboPrimaryPlanName1
        Me.lciPrimaryPlanName1.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.lciPrimaryPlanName1.CustomizationFormText = "Plan Name"
        Me.lciPrimaryPlanName1.Location = New System.Drawing.Point(632, 48)
        Me.lciPrimaryPlanName1.Name = "lciPrimaryPlanName1"
        Me.lciPrimaryPlanName1.Size = New System.Drawing.Size(398, 26)
        Me.lciPrimaryPlanName1.Text = "Plan Name"
        Me.lciPrimaryPlanName1.TextSize = New System.Drawing.Size(136, 13)
        '
        'lciSecondaryAcceptAssignment
        '
        Me.lciSecondaryAcceptAssignment.Control = Me.cboSecondaryAcceptAssignment
        Me.lciSecondaryAcceptAssignment.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.lciSecondaryAcceptAssignment.CustomizationFormText = "Assign Benefits"
        Me.lciSecondaryAcceptAssignment.Location = New System.Drawing.Point(632, 98)
        Me.lciSecondaryAcceptAssignment.Name = "lciSecondaryAcceptAssignment"
        Me.lciSecondaryAcceptAssignment.Size = New System.Drawing.Size(398, 24)
        Me.lciSecondaryAcceptAssignment.Text = "Accept Assignment"
        Me.lciSecondaryAcceptAssignment.TextSize = New System.Drawing.Size(136, 13)
        '
        'lciSecondaryClaimFrequency
        '
        Me.lciSecondaryClaimFrequency.Control = Me.cboSecondaryClaimFrequency
        Me.lciSecondaryClaimFrequency.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.lciSecondaryClaimFrequency.CustomizationFormText = "Claim Frequency"
        Me.lciSecondaryClaimFrequency.Location = New System.Drawing.Point(632, 122)
        Me.lciSecondaryClaimFrequency.Name = "lciSecondaryClaimFrequency"
        Me.lciSecondaryClaimFrequency.Size = New System.Drawing.Size(398, 24)
        Me.lciSecondaryClaimFrequency.Text = "Claim Frequency"
        Me.lciSecondaryClaimFrequency.TextSize = New System.Drawing.Size(136, 13)
        '
        'lciSecondarySubscriberGuarantor
        '
        Me.lciSecondarySubscriberGuarantor.Control = Me.lupSecondarySubscriberGuarantor
        Me.lciSecondarySubscriberGuarantor.Location = New System.Drawing.Point(0, 122)
        Me.lciSecondarySubscriberGuarantor.Name = "lciSecondarySubscriberGuarantor"
        Me.lciSecondarySubscriberGuarantor.Size = New System.Drawing.Size(311, 24)
        Me.lciSecondarySubscriberGuarantor.Text = "Subscriber Guarantor"
        Me.lciSecondarySubscriberGuarantor.TextSize = New System.Drawing.Size(136, 13)
        '
        'lciSecondarySubscriberPatient
        '
        Me.lciSecondarySubscriberPatient.Control = Me.lupSecondarySubscriberPatient
        Me.lciSecondarySubscriberPatient.Location = New System.Drawing.Point(311, 122)
        Me.lciSecondarySubscriberPatient.Name = "lciSecondarySubscriberPatient"
        Me.lciSecondarySubscriberPatient.Size = New System.Drawing.Size(321, 24)
        Me.lciSecondarySubscriberPatient.Text = "Subscriber Patient"
        Me.lciSecondarySubscriberPatient.TextSize = New System.Drawing.Size(136, 13)
        '
        'lciSecondaryIns
        '
        Me.lciSecondaryIns.Control = Me.lupSecondaryInsurance
        Me.lciSecondaryIns.Location = New System.Drawing.Point(0, 0)
        Me.lciSecondaryIns.Name = "lciSecondaryIns"
        Me.lciSecondaryIns.Size = New System.Drawing.Size(316, 24)
        Me.lciSecondaryIns.Text = "Secondary Insurance"
        Me.lciSecondaryIns.TextSize = New System.Drawing.Size(136, 13)
        '
        'lcgTertiary
        '
        Me.lcgTertiary.ExpandButtonVisible = True
        Me.lcgTertiary.Expanded = False
        Me.lcgTertiary.ExpandOnDoubleClick = True
        Me.lcgTertiary.HeaderButtonsLocation = DevExpress.Utils.GroupElementLocation.AfterText
        Me.lcgTertiary.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciTertiaryID, Me.lciTertiaryExpiration, Me.lciTertiaryAuthorization, Me.lciTertiaryIssueDate, Me.lciTertiaryClaimNumber, Me.lciTertiarySubscriberRelationship, Me.lciTertiarySubscriberIs, Me.lciTertiaryInsType, Me.lciTerCkAutoReady, Me.lciTertiaryCCN, Me.lciPrimaryPlanName2, Me.lciTertiaryAcceptAssignment, Me.lciTertiaryGroupID, Me.lciTertiaryGroupName, Me.lciTertiaryClaimFrequency, Me.lciTertiarySubscriberGuarantor, Me.lciTertiarySubscriberPatient, Me.lciTertiaryIns})
        Me.lcgTertiary.Location = New System.Drawing.Point(0, 380)
        Me.lcgTertiary.Name = "lcgTertiary"
        Me.lcgTertiary.Size = New System.Drawing.Size(1054, 64)
        Me.lcgTertiary.Text = "Tertiary"
        '
        'lciTertiaryID
        '
        Me.lciTertiaryID.Control = Me.txtTertiaryID
        Me.lciTertiaryID.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.lciTertiaryID.CustomizationFormText = "Insurance ID"
        Me.lciTertiaryID.Location = New System.Drawing.Point(0, 24)
        Me.lciTertiaryID.Name = "lciTertiaryID"
        Me.lciTertiaryID.Size = New System.Drawing.Size(320, 24)
        Me.lciTertiaryID.Text = "Insurance ID"
        Me.lciTertiaryID.TextSize = New System.Drawing.Size(136, 13)
        '
        'lciTertiaryExpiration
        '
        Me.lciTertiaryExpiration.Control = Me.dtpTertiaryExpiration
        Me.lciTertiaryExpiration.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.lciTertiaryExpiration.CustomizationFormText = "Expiration Date"
        Me.lciTertiaryExpiration.Location = New System.Drawing.Point(320, 48)
        Me.lciTertiaryExpiration.Name = "lciTertiaryExpiration"
        Me.lciTertiaryExpiration.Size = New System.Drawing.Size(329, 26)
        Me.lciTertiaryExpiration.Text = "Expiration Date"
        Me.lciTertiaryExpiration.TextSize = New System.Drawing.Size(136, 13)
        '
        'lciTertiaryAuthorization
        '
        Me.lciTertiaryAuthorization.Control = Me.txtTertiaryAuth
        Me.lciTertiaryAuthorization.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.lciTertiaryAuthorization.CustomizationFormText = "Authorization"
        Me.lciTertiaryAuthorization.Location = New System.Drawing.Point(320, 74)
        Me.lciTertiaryAuthorization.Name = "lciTertiaryAuthorization"
        Me.lciTertiaryAuthorization.Size = New System.Drawing.Size(329, 24)
        Me.lciTertiaryAuthorization.Text = "Authorization"
        Me.lciTertiaryAuthorization.TextSize = New System.Drawing.Size(136, 13)
        '
        'lciTertiaryIssueDate
        '
        Me.lciTertiaryIssueDate.Control = Me.dtpTertiaryIssueDate
        Me.lciTertiaryIssueDate.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.lciTertiaryIssueDate.CustomizationFormText = "Issue Date"
        Me.lciTertiaryIssueDate.Location = New System.Drawing.Point(0, 48)
        Me.lciTertiaryIssueDate.Name = "lciTertiaryIssueDate"
        Me.lciTertiaryIssueDate.Size = New System.Drawing.Size(320, 26)
        Me.lciTertiaryIssueDate.Text = "Issue Date"
        Me.lciTertiaryIssueDate.TextSize = New System.Drawing.Size(136, 13)
        '
        'lciTertiaryClaimNumber
        '
        Me.lciTertiaryClaimNumber.Control = Me.txtTertiaryClaimNumber
        Me.lciTertiaryClaimNumber.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.lciTertiaryClaimNumber.CustomizationFormText = "Claim Number"
        Me.lciTertiaryClaimNumber.Location = New System.Drawing.Point(0, 74)
        Me.lciTertiaryClaimNumber.Name = "lciTertiaryClaimNumber"
        Me.lciTertiaryClaimNumber.Size = New System.Drawing.Size(320, 24)
        Me.lciTertiaryClaimNumber.Text = "Claim Number"
        Me.lciTertiaryClaimNumber.TextSize = New System.Drawing.Size(136, 13)
        '
        'lciTertiarySubscriberRelationship
        '
        Me.lciTertiarySubscriberRelationship.Control = Me.cboTertiarySubscriberRelationship
        Me.lciTertiarySubscriberRelationship.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.lciTertiarySubscriberRelationship.CustomizationFormText = "Subscriber Relationship"
        Me.lciTertiarySubscriberRelationship.Location = New System.Drawing.Point(0, 98)
        Me.lciTertiarySubscriberRelationship.Name = "lciTertiarySubscriberRelationship"
        Me.lciTertiarySubscriberRelationship.Size = New System.Drawing.Size(320, 24)
        Me.lciTertiarySubscriberRelationship.Text = "Subscriber Relationship"
        Me.lciTertiarySubscriberRelationship.TextSize = New System.Drawing.Size(136, 13)
        '
        'lciTertiarySubscriberIs
        '
        Me.lciTertiarySubscriberIs.Control = Me.cboTertiarySubscriberIs
        Me.lciTertiarySubscriberIs.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.lciTertiarySubscriberIs.CustomizationFormText = "Subscriber Is"
        Me.lciTertiarySubscriberIs.Location = New System.Drawing.Point(320, 98)
        Me.lciTertiarySubscriberIs.Name = "lciTertiarySubscriberIs"
        Me.lciTertiarySubscriberIs.Size = New System.Drawing.Size(329, 24)
        Me.lciTertiarySubscriberIs.Text = "Subscriber Is"
        Me.lciTertiarySubscriberIs.TextSize = New System.Drawing.Size(136, 13)
        '
        'lciTertiaryInsType
        '
        Me.lciTertiaryInsType.Control = Me.lupTertiaryInsType
        Me.lciTertiaryInsType.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.lciTertiaryInsType.CustomizationFormText = "Tertiary Insurance Type"
        Me.lciTertiaryInsType.Location = New System.Drawing.Point(320, 0)
        Me.lciTertiaryInsType.Name = "lciTertiaryInsType"
        Me.lciTertiaryInsType.Size = New System.Drawing.Size(329, 24)
        Me.lciTertiaryInsType.Text = "Tertiary Insurance Type"
        Me.lciTertiaryInsType.TextSize = New System.Drawing.Size(136, 13)
        '
        'lciTerCkAutoReady
        '
        Me.lciTerCkAutoReady.Control = Me.ckTertiaryAutoReady
        Me.lciTerCkAutoReady.Location = New System.Drawing.Point(649, 0)
        Me.lciTerCkAutoReady.Name = "lciTerCkAutoReady"
        Me.lciTerCkAutoReady.Size = New System.Drawing.Size(364, 24)
        Me.lciTerCkAutoReady.TextLocation = DevExpress.Utils.Locations.Top
        Me.lciTerCkAutoReady.TextVisible = False
        '
        'lciTertiaryCCN
        '
        Me.lciTertiaryCCN.Control = Me.txtTertiaryCCN
        Me.lciTertiaryCCN.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.lciTertiaryCCN.CustomizationFormText = "Claim Control #"
        Me.lciTertiaryCCN.Location = New System.Drawing.Point(649, 74)
        Me.lciTertiaryCCN.Name = "lciTertiaryCCN"
        Me.lciTertiaryCCN.Size = New System.Drawing.Size(364, 24)
        Me.lciTertiaryCCN.Text = "Claim Control #"
        Me.lciTertiaryCCN.TextSize = New System.Drawing.Size(136, 13)
        '
        'lciPrimaryPlanName2
        '
        Me.lciPrimaryPlanName2.Control = Me.cboPrimaryPlanName2
        Me.lciPrimaryPlanName2.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.lciPrimaryPlanName2.CustomizationFormText = "Plan Name"
        Me.lciPrimaryPlanName2.Location = New System.Drawing.Point(649, 48)
        Me.lciPrimaryPlanName2.Name = "lciPrimaryPlanName2"
        Me.lciPrimaryPlanName2.Size = New System.Drawing.Size(364, 26)
        Me.lciPrimaryPlanName2.Text = "Plan Name"
        Me.lciPrimaryPlanName2.TextSize = New System.Drawing.Size(136, 13)
        '
        'lciTertiaryAcceptAssignment
        '
        Me.lciTertiaryAcceptAssignment.Control = Me.cboTertiaryAcceptAssignment
        Me.lciTertiaryAcceptAssignment.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.lciTertiaryAcceptAssignment.CustomizationFormText = "Accept Assignment"
        Me.lciTertiaryAcceptAssignment.Location = New System.Drawing.Point(649, 98)
        Me.lciTertiaryAcceptAssignment.Name = "lciTertiaryAcceptAssignment"
        Me.lciTertiaryAcceptAssignment.Size = New System.Drawing.Size(364, 24)
        Me.lciTertiaryAcceptAssignment.Text = "Accept Assignment"
        Me.lciTertiaryAcceptAssignment.TextSize = New System.Drawing.Size(136, 13)
        '
        'lciTertiaryGroupID
        '
        Me.lciTertiaryGroupID.Control = Me.txtTertiaryGroupID
        Me.lciTertiaryGroupID.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.lciTertiaryGroupID.CustomizationFormText = "Group Number"
        Me.lciTertiaryGroupID.Location = New System.Drawing.Point(320, 24)
        Me.lciTertiaryGroupID.Name = "lciTertiaryGroupID"
        Me.lciTertiaryGroupID.Size = New System.Drawing.Size(329, 24)
        Me.lciTertiaryGroupID.Text = "Group Number"
        Me.lciTertiaryGroupID.TextSize = New System.Drawing.Size(136, 13)
        '
        'lciTertiaryGroupName
        '
        Me.lciTertiaryGroupName.Control = Me.txtTertiaryGroupName
        Me.lciTertiaryGroupName.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.lciTertiaryGroupName.CustomizationFormText = "Group Name"
        Me.lciTertiaryGroupName.Location = New System.Drawing.Point(649, 24)
        Me.lciTertiaryGroupName.Name = "lciTertiaryGroupName"
        Me.lciTertiaryGroupName.Size = New System.Drawing.Size(364, 24)
        Me.lciTertiaryGroupName.Text = "Group Name"
        Me.lciTertiaryGroupName.TextSize = New System.Drawing.Size(136, 13)
        '
        'lciTertiaryClaimFrequency
        '
        Me.lciTertiaryClaimFrequency.Control = Me.cboTertiaryClaimFrequency
        Me.lciTertiaryClaimFrequency.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.lciTertiaryClaimFrequency.CustomizationFormText = "Claim Frequency"
        Me.lciTertiaryClaimFrequency.Location = New System.Drawing.Point(649, 122)
        Me.lciTertiaryClaimFrequency.Name = "lciTertiaryClaimFrequency"
        Me.lciTertiaryClaimFrequency.Size = New System.Drawing.Size(364, 24)
        Me.lciTertiaryClaimFrequency.Text = "Claim Frequency"
        Me.lciTertiaryClaimFrequency.TextSize = New System.Drawing.Size(136, 13)
        '
        'lciTertiarySubscriberGuarantor
        '
        Me.lciTertiarySubscriberGuarantor.Control = Me.lupTertiarySubscriberGuarantor
        Me.lciTertiarySubscriberGuarantor.Location = New System.Drawing.Point(0, 122)
        Me.lciTertiarySubscriberGuarantor.Name = "lciTertiarySubscriberGuarantor"
        Me.lciTertiarySubscriberGuarantor.Size = New System.Drawing.Size(320, 24)
        Me.lciTertiarySubscriberGuarantor.Text = "Subscriber Guarantor"
        Me.lciTertiarySubscriberGuarantor.TextSize = New System.Drawing.Size(136, 13)
        '
        'lciTertiarySubscriberPatient
        '
        Me.lciTertiarySubscriberPatient.Control = Me.lupTertiarySubscriberPatient
        Me.lciTertiarySubscriberPatient.Location = New System.Drawing.Point(320, 122)
        Me.lciTertiarySubscriberPatient.Name = "lciTertiarySubscriberPatient"
        Me.lciTertiarySubscriberPatient.Size = New System.Drawing.Size(329, 24)
        Me.lciTertiarySubscriberPatient.Text = "Subscriber Patient"
        Me.lciTertiarySubscriberPatient.TextSize = New System.Drawing.Size(136, 13)
        '
        'lciTertiaryIns
        '
        Me.lciTertiaryIns.Control = Me.lupTertiaryInsurance
        Me.lciTertiaryIns.Location = New System.Drawing.Point(0, 0)
        Me.lciTertiaryIns.Name = "lciTertiaryIns"
        Me.lciTertiaryIns.Size = New System.Drawing.Size(320, 24)
        Me.lciTertiaryIns.Text = "Tertiary Insurance"
        Me.lciTertiaryIns.TextSize = New System.Drawing.Size(136, 13)
        '
        'lcgChargesAndPayments
        '
        Me.lcgChargesAndPayments.ExpandButtonVisible = True
        Me.lcgChargesAndPayments.ExpandOnDoubleClick = True
        Me.lcgChargesAndPayments.HeaderButtonsLocation = DevExpress.Utils.GroupElementLocation.AfterText
        Me.lcgChargesAndPayments.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciSplitDetails})
        Me.lcgChargesAndPayments.Location = New System.Drawing.Point(0, 0)
        Me.lcgChargesAndPayments.Name = "lcgChargesAndPayments"
        Me.lcgChargesAndPayments.Size = New System.Drawing.Size(1054, 444)
        Me.lcgChargesAndPayments.Text = "Charge And Payment Details"
        '
        'lciSplitDetails
        '
        Me.lciSplitDetails.Control = Me.splitDetails
        Me.lciSplitDetails.Location = New System.Drawing.Point(0, 0)
        Me.lciSplitDetails.Name = "lciSplitDetails"
        Me.lciSplitDetails.Size = New System.Drawing.Size(1054, 444)
        Me.lciSplitDetails.TextVisible = False
        '
        'lcgBillOptions
        '
        Me.lcgBillOptions.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lcgBillingDates, Me.lcgClaimInformation, Me.lcgAssociations})
        Me.lcgBillOptions.Location = New System.Drawing.Point(0, 0)
        Me.lcgBillOptions.Name = "lcgBillOptions"
        Me.lcgBillOptions.Size = New System.Drawing.Size(1054, 444)
        Me.lcgBillOptions.Text = "Bill Options"
        '
        'lcgBillingDates
        '
        Me.lcgBillingDates.CustomizationFormText = "Dates"
        Me.lcgBillingDates.ExpandButtonVisible = True
        Me.lcgBillingDates.ExpandOnDoubleClick = True
        Me.lcgBillingDates.HeaderButtonsLocation = DevExpress.Utils.GroupElementLocation.AfterText
        Me.lcgBillingDates.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciCaseClaimDates})
        Me.lcgBillingDates.Location = New System.Drawing.Point(0, 0)
        Me.lcgBillingDates.Name = "lcgBillingDates"
        Me.lcgBillingDates.OptionsItemText.TextToControlDistance = 3
        Me.lcgBillingDates.Size = New System.Drawing.Size(1054, 164)
        Me.lcgBillingDates.Text = "Billing Dates"
        '
        'lciCaseClaimDates
        '
        Me.lciCaseClaimDates.Control = Me.flxClaimDates
        Me.lciCaseClaimDates.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.lciCaseClaimDates.CustomizationFormText = "lciCaseClaimDates"
        Me.lciCaseClaimDates.Location = New System.Drawing.Point(0, 0)
        Me.lciCaseClaimDates.MinSize = New System.Drawing.Size(261, 120)
        Me.lciCaseClaimDates.Name = "lciCaseClaimDates"
        Me.lciCaseClaimDates.Size = New System.Drawing.Size(1030, 120)
        Me.lciCaseClaimDates.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.lciCaseClaimDates.TextVisible = False
        '
        'lcgClaimInformation
        '
        Me.lcgClaimInformation.CustomizationFormText = "Claim Information"
        Me.lcgClaimInformation.ExpandButtonVisible = True
        Me.lcgClaimInformation.ExpandOnDoubleClick = True
        Me.lcgClaimInformation.HeaderButtonsLocation = DevExpress.Utils.GroupElementLocation.AfterText
        Me.lcgClaimInformation.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciMonthsTreated, Me.lciCaseFamilyPlanning, Me.lciAccidentState, Me.lciCaseBenefitsAssignment, Me.lciCaseReleaseOfInformationAuthorized, Me.lciAccidentType, Me.lciEPSDT, Me.lciEmploymentStatus, Me.lciStudentStatus, Me.lciSpecialProgramCode, Me.lciReturnToWorkType, Me.lciCaseConditionCodes, Me.lciBirthWeightUnits, Me.lciBirthWeight})
        Me.lcgClaimInformation.Location = New System.Drawing.Point(0, 164)
        Me.lcgClaimInformation.Name = "lcgClaimInformation"
        Me.lcgClaimInformation.OptionsItemText.TextToControlDistance = 3
        Me.lcgClaimInformation.Size = New System.Drawing.Size(1054, 140)
        Me.lcgClaimInformation.Text = "Claim Information"
        '
        'lciMonthsTreated
        '
        Me.lciMonthsTreated.Control = Me.udMonthsTreated
        Me.lciMonthsTreated.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.lciMonthsTreated.CustomizationFormText = "Months Treated"
        Me.lciMonthsTreated.Location = New System.Drawing.Point(0, 72)
        Me.lciMonthsTreated.Name = "lciMonthsTreated"
        Me.lciMonthsTreated.Size = New System.Drawing.Size(368, 24)
        Me.lciMonthsTreated.Text = "Months Treated"
        Me.lciMonthsTreated.TextSize = New System.Drawing.Size(136, 13)
        '
        'lciCaseFamilyPlanning
        '
        Me.lciCaseFamilyPlanning.Control = Me.chkFamilyPlanning
        Me.lciCaseFamilyPlanning.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.lciCaseFamilyPlanning.CustomizationFormText = "lciCaseFamilyPlanning"
        Me.lciCaseFamilyPlanning.Location = New System.Drawing.Point(0, 24)
        Me.lciCaseFamilyPlanning.Name = "lciCaseFamilyPlanning"
        Me.lciCaseFamilyPlanning.Size = New System.Drawing.Size(171, 24)
        Me.lciCaseFamilyPlanning.TextVisible = False
        '
        'lciAccidentState
        '
        Me.lciAccidentState.Control = Me.txtAccidentState
        Me.lciAccidentState.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.lciAccidentState.CustomizationFormText = "Accident State"
        Me.lciAccidentState.Location = New System.Drawing.Point(368, 48)
        Me.lciAccidentState.Name = "lciAccidentState"
        Me.lciAccidentState.Size = New System.Drawing.Size(395, 24)
        Me.lciAccidentState.Text = "Accident State"
        Me.lciAccidentState.TextSize = New System.Drawing.Size(136, 13)
        '
        'lciCaseBenefitsAssignment
        '
        Me.lciCaseBenefitsAssignment.Control = Me.cboBenefitsAssignmentIndicator
        Me.lciCaseBenefitsAssignment.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.lciCaseBenefitsAssignment.CustomizationFormText = "Benefits Assignment"
        Me.lciCaseBenefitsAssignment.Location = New System.Drawing.Point(0, 0)
        Me.lciCaseBenefitsAssignment.Name = "lciCaseBenefitsAssignment"
        Me.lciCaseBenefitsAssignment.Size = New System.Drawing.Size(368, 24)
        Me.lciCaseBenefitsAssignment.Text = "Benefits Assignment"
        Me.lciCaseBenefitsAssignment.TextSize = New System.Drawing.Size(136, 13)
        '
        'lciCaseReleaseOfInformationAuthorized
        '
        Me.lciCaseReleaseOfInformationAuthorized.Control = Me.cboReleaseOfInformationAuthorized
        Me.lciCaseReleaseOfInformationAuthorized.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.lciCaseReleaseOfInformationAuthorized.CustomizationFormText = "Release Of Information"
        Me.lciCaseReleaseOfInformationAuthorized.Location = New System.Drawing.Point(368, 0)
        Me.lciCaseReleaseOfInformationAuthorized.Name = "lciCaseReleaseOfInformationAuthorized"
        Me.lciCaseReleaseOfInformationAuthorized.Size = New System.Drawing.Size(395, 24)
        Me.lciCaseReleaseOfInformationAuthorized.Text = "Release Of Information"
        Me.lciCaseReleaseOfInformationAuthorized.TextSize = New System.Drawing.Size(136, 13)
        '
        'lciAccidentType
        '
        Me.lciAccidentType.Control = Me.cboAccidentType
        Me.lciAccidentType.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.lciAccidentType.CustomizationFormText = "Accident Type"
        Me.lciAccidentType.Location = New System.Drawing.Point(0, 48)
        Me.lciAccidentType.Name = "lciAccidentType"
        Me.lciAccidentType.Size = New System.Drawing.Size(368, 24)
        Me.lciAccidentType.Text = "Accident Type"
        Me.lciAccidentType.TextSize = New System.Drawing.Size(136, 13)
        '
        'lciEPSDT
        '
        Me.lciEPSDT.Control = Me.cboEPSDT
        Me.lciEPSDT.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.lciEPSDT.CustomizationFormText = "EPSDT Referral"
        Me.lciEPSDT.Location = New System.Drawing.Point(763, 0)
        Me.lciEPSDT.Name = "lciEPSDT"
        Me.lciEPSDT.Size = New System.Drawing.Size(267, 24)
        Me.lciEPSDT.Text = "EPSDT Referral"
        Me.lciEPSDT.TextSize = New System.Drawing.Size(136, 13)
        '
        'lciEmploymentStatus
        '
        Me.lciEmploymentStatus.Control = Me.cboEmploymentStatus
        Me.lciEmploymentStatus.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.lciEmploymentStatus.CustomizationFormText = "Employment Status"
        Me.lciEmploymentStatus.Location = New System.Drawing.Point(565, 24)
        Me.lciEmploymentStatus.Name = "lciEmploymentStatus"
        Me.lciEmploymentStatus.Size = New System.Drawing.Size(198, 24)
        Me.lciEmploymentStatus.Text = "Employment Status"
        Me.lciEmploymentStatus.TextSize = New System.Drawing.Size(136, 13)
        '
        'lciStudentStatus
        '
        Me.lciStudentStatus.Control = Me.cboStudentStatus
        Me.lciStudentStatus.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.lciStudentStatus.CustomizationFormText = "Student Status"
        Me.lciStudentStatus.Location = New System.Drawing.Point(763, 24)
        Me.lciStudentStatus.Name = "lciStudentStatus"
        Me.lciStudentStatus.Size = New System.Drawing.Size(267, 24)
        Me.lciStudentStatus.Text = "Student Status"
        Me.lciStudentStatus.TextSize = New System.Drawing.Size(136, 13)
        '
        'lciSpecialProgramCode
        '
        Me.lciSpecialProgramCode.Control = Me.cboSpecialProgramCode
        Me.lciSpecialProgramCode.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.lciSpecialProgramCode.CustomizationFormText = "Special Program Code"
        Me.lciSpecialProgramCode.Location = New System.Drawing.Point(763, 48)
        Me.lciSpecialProgramCode.Name = "lciSpecialProgramCode"
        Me.lciSpecialProgramCode.Size = New System.Drawing.Size(267, 24)
        Me.lciSpecialProgramCode.Text = "Special Program Code"
        Me.lciSpecialProgramCode.TextSize = New System.Drawing.Size(136, 13)
        '
        'lciReturnToWorkType
        '
        Me.lciReturnToWorkType.Control = Me.cboReturnToWorkType
        Me.lciReturnToWorkType.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.lciReturnToWorkType.CustomizationFormText = "Return To Work Type"
        Me.lciReturnToWorkType.Location = New System.Drawing.Point(368, 72)
        Me.lciReturnToWorkType.Name = "lciReturnToWorkType"
        Me.lciReturnToWorkType.Size = New System.Drawing.Size(395, 24)
        Me.lciReturnToWorkType.Text = "Return To Work Type"
        Me.lciReturnToWorkType.TextSize = New System.Drawing.Size(136, 13)
        '
        'lciCaseConditionCodes
        '
        Me.lciCaseConditionCodes.Control = Me.tknSpinalConditionCodes
        Me.lciCaseConditionCodes.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.lciCaseConditionCodes.CustomizationFormText = "Spinal Condition Codes"
        Me.lciCaseConditionCodes.Location = New System.Drawing.Point(763, 72)
        Me.lciCaseConditionCodes.Name = "lciCaseConditionCodes"
        Me.lciCaseConditionCodes.Size = New System.Drawing.Size(267, 24)
        Me.lciCaseConditionCodes.Text = "Spinal Condition Codes"
        Me.lciCaseConditionCodes.TextSize = New System.Drawing.Size(136, 13)
        '
        'lciBirthWeightUnits
        '
        Me.lciBirthWeightUnits.Control = Me.cboBirthWeightUnits
        Me.lciBirthWeightUnits.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.lciBirthWeightUnits.CustomizationFormText = "Birth Weight Units"
        Me.lciBirthWeightUnits.Location = New System.Drawing.Point(171, 24)
        Me.lciBirthWeightUnits.Name = "lciBirthWeightUnits"
        Me.lciBirthWeightUnits.Size = New System.Drawing.Size(197, 24)
        Me.lciBirthWeightUnits.Text = "Birth Weight Units"
        Me.lciBirthWeightUnits.TextSize = New System.Drawing.Size(136, 13)
        '
        'lciBirthWeight
        '
        Me.lciBirthWeight.Control = Me.txtBirthWeight
        Me.lciBirthWeight.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.lciBirthWeight.CustomizationFormText = "Birth Weight"
        Me.lciBirthWeight.Location = New System.Drawing.Point(368, 24)
        Me.lciBirthWeight.Name = "lciBirthWeight"
        Me.lciBirthWeight.Size = New System.Drawing.Size(197, 24)
        Me.lciBirthWeight.Text = "Birth Weight"
        Me.lciBirthWeight.TextSize = New System.Drawing.Size(136, 13)
        '
        'lcgAssociations
        '
        Me.lcgAssociations.CustomizationFormText = "Associations"
        Me.lcgAssociations.ExpandButtonVisible = True
        Me.lcgAssociations.ExpandOnDoubleClick = True
        Me.lcgAssociations.HeaderButtonsLocation = DevExpress.Utils.GroupElementLocation.AfterText
        Me.lcgAssociations.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciReferringProvider, Me.lciSupervisingProvider, Me.lciPCP, Me.lciOperatingProvider, Me.lciPurchasedServiceProvider, Me.lciOrderingProvider, Me.lciCaseEmployer, Me.lciAttorney})
        Me.lcgAssociations.Location = New System.Drawing.Point(0, 304)
        Me.lcgAssociations.Name = "lcgAssociations"
        Me.lcgAssociations.OptionsItemText.TextToControlDistance = 3
        Me.lcgAssociations.Size = New System.Drawing.Size(1054, 140)
        Me.lcgAssociations.Text = "Associations"
        '
        'lciReferringProvider
        '
        Me.lciReferringProvider.Control = Me.lupReferringProvider
        Me.lciReferringProvider.Location = New System.Drawing.Point(0, 0)
        Me.lciReferringProvider.Name = "lciReferringProvider"
        Me.lciReferringProvider.Size = New System.Drawing.Size(459, 24)
        Me.lciReferringProvider.Text = "Referring Provider"
        Me.lciReferringProvider.TextSize = New System.Drawing.Size(136, 13)
        '
        'lciSupervisingProvider
        '
        Me.lciSupervisingProvider.Control = Me.lupSupervisingProvider
        Me.lciSupervisingProvider.Location = New System.Drawing.Point(459, 0)
        Me.lciSupervisingProvider.Name = "lciSupervisingProvider"
        Me.lciSupervisingProvider.Size = New System.Drawing.Size(571, 24)
        Me.lciSupervisingProvider.Text = "Supervising Provider"
        Me.lciSupervisingProvider.TextSize = New System.Drawing.Size(136, 13)
        '
        'lciPCP
        '
        Me.lciPCP.Control = Me.lupPCP
        Me.lciPCP.Location = New System.Drawing.Point(0, 24)
        Me.lciPCP.Name = "lciPCP"
        Me.lciPCP.Size = New System.Drawing.Size(459, 24)
        Me.lciPCP.Text = "Primary Care Provider"
        Me.lciPCP.TextSize = New System.Drawing.Size(136, 13)
        '
        'lciOperatingProvider
        '
        Me.lciOperatingProvider.Control = Me.lupOperatingProvider
        Me.lciOperatingProvider.Location = New System.Drawing.Point(459, 24)
        Me.lciOperatingProvider.Name = "lciOperatingProvider"
        Me.lciOperatingProvider.Size = New System.Drawing.Size(571, 24)
        Me.lciOperatingProvider.Text = "Operating Provider"
        Me.lciOperatingProvider.TextSize = New System.Drawing.Size(136, 13)
        '
        'lciPurchasedServiceProvider
        '
        Me.lciPurchasedServiceProvider.Control = Me.lupPurchasedServicesProvider
        Me.lciPurchasedServiceProvider.Location = New System.Drawing.Point(0, 48)
        Me.lciPurchasedServiceProvider.Name = "lciPurchasedServiceProvider"
        Me.lciPurchasedServiceProvider.Size = New System.Drawing.Size(459, 24)
        Me.lciPurchasedServiceProvider.Text = "Purchased Service Provider"
        Me.lciPurchasedServiceProvider.TextSize = New System.Drawing.Size(136, 13)
        '
        'lciOrderingProvider
        '
        Me.lciOrderingProvider.Control = Me.lupOrderingProvider
        Me.lciOrderingProvider.Location = New System.Drawing.Point(459, 48)
        Me.lciOrderingProvider.Name = "lciOrderingProvider"
        Me.lciOrderingProvider.Size = New System.Drawing.Size(571, 24)
        Me.lciOrderingProvider.Text = "Ordering Provider"
        Me.lciOrderingProvider.TextSize = New System.Drawing.Size(136, 13)
        '
        'lciCaseEmployer
        '
        Me.lciCaseEmployer.Control = Me.lupEmployer
        Me.lciCaseEmployer.Location = New System.Drawing.Point(0, 72)
        Me.lciCaseEmployer.Name = "lciCaseEmployer"
        Me.lciCaseEmployer.Size = New System.Drawing.Size(459, 24)
        Me.lciCaseEmployer.Text = "Employer"
        Me.lciCaseEmployer.TextSize = New System.Drawing.Size(136, 13)
        '
        'lciAttorney
        '
        Me.lciAttorney.Control = Me.lupAttorney
        Me.lciAttorney.Location = New System.Drawing.Point(459, 72)
        Me.lciAttorney.Name = "lciAttorney"
        Me.lciAttorney.Size = New System.Drawing.Size(571, 24)
        Me.lciAttorney.Text = "Attorney"
        Me.lciAttorney.TextSize = New System.Drawing.Size(136, 13)
        '
        'lcgBillingHistory
        '
        Me.lcgBillingHistory.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciBillingHx})
        Me.lcgBillingHistory.Location = New System.Drawing.Point(0, 0)
        Me.lcgBillingHistory.Name = "lcgBillingHistory"
        Me.lcgBillingHistory.Size = New System.Drawing.Size(1054, 444)
        Me.lcgBillingHistory.Text = "Billing History"
        '
        'lciBillingHx
        '
        Me.lciBillingHx.Control = Me.GridHx
        Me.lciBillingHx.Location = New System.Drawing.Point(0, 0)
        Me.lciBillingHx.Name = "lciBillingHx"
        Me.lciBillingHx.Size = New System.Drawing.Size(1054, 444)
        Me.lciBillingHx.TextVisible = False
        '
        'LayoutControlItem3
        '
        Me.LayoutControlItem3.Control = Me.flyDX
        Me.LayoutControlItem3.Location = New System.Drawing.Point(0, 916)
        Me.LayoutControlItem3.Name = "LayoutControlItem3"
        Me.LayoutControlItem3.Size = New System.Drawing.Size(1078, 5)
        Me.LayoutControlItem3.TextVisible = False
        '
        'EmptySpaceBottom
        '
        Me.EmptySpaceBottom.Location = New System.Drawing.Point(0, 840)
        Me.EmptySpaceBottom.Name = "EmptySpaceBottom"
        Me.EmptySpaceBottom.Size = New System.Drawing.Size(1078, 50)
        '
        'ckMoreDetails
        '
        Me.ckMoreDetails.Caption = "More Details"
        Me.ckMoreDetails.Id = 0
        Me.ckMoreDetails.Name = "ckMoreDetails"
        Me.ckMoreDetails.ShortcutKeyDisplayString = "F4"
        Me.ckMoreDetails.ShowItemShortcut = DevExpress.Utils.DefaultBoolean.[True]
        '
        'cmdDetailGridOptions
        '
        Me.cmdDetailGridOptions.Caption = "Grid Options"
        Me.cmdDetailGridOptions.Id = 1
        Me.cmdDetailGridOptions.Name = "cmdDetailGridOptions"
        '
        'barHeaderShowColumns
        '
        Me.barHeaderShowColumns.Caption = "Show Columns"
        Me.barHeaderShowColumns.Id = 2
        Me.barHeaderShowColumns.Name = "barHeaderShowColumns"
        '
        'ckColumnsSwitchNew
        '
        Me.ckColumnsSwitchNew.BindableChecked = True
        Me.ckColumnsSwitchNew.Caption = "Switch on New Rows"
        Me.ckColumnsSwitchNew.Checked = True
        Me.ckColumnsSwitchNew.Id = 11
        Me.ckColumnsSwitchNew.Name = "ckColumnsSwitchNew"
        '
        'ckColumnsSwitchAll
        '
        Me.ckColumnsSwitchAll.Caption = "Switch on All Rows"
        Me.ckColumnsSwitchAll.Id = 12
        Me.ckColumnsSwitchAll.Name = "ckColumnsSwitchAll"
        '
        'ckColumnsCharge
        '
        Me.ckColumnsCharge.Caption = "Show Charge Columns"
        Me.ckColumnsCharge.Id = 13
        Me.ckColumnsCharge.Name = "ckColumnsCharge"
        Me.ckColumnsCharge.ShortcutKeyDisplayString = "F5"
        Me.ckColumnsCharge.ShowItemShortcut = DevExpress.Utils.DefaultBoolean.[True]
        '
        'ckColumnsPayment
        '
        Me.ckColumnsPayment.Caption = "Show Payment Columns"
        Me.ckColumnsPayment.Id = 14
        Me.ckColumnsPayment.Name = "ckColumnsPayment"
        Me.ckColumnsPayment.ShortcutKeyDisplayString = "F5"
        Me.ckColumnsPayment.ShowItemShortcut = DevExpress.Utils.DefaultBoolean.[True]
        '
        'barlblPaymentRows
        '
        Me.barlblPaymentRows.Caption = "Hide Rows"
        Me.barlblPaymentRows.Id = 15
        Me.barlblPaymentRows.Name = "barlblPaymentRows"
        '
        'ckHidePayments
        '
        Me.ckHidePayments.Caption = "Show Charge Rows Only"
        Me.ckHidePayments.Id = 16
        Me.ckHidePayments.Name = "ckHidePayments"
        Me.ckHidePayments.ShortcutKeyDisplayString = "F6"
        Me.ckHidePayments.ShowItemShortcut = DevExpress.Utils.DefaultBoolean.[True]
        '
        'LayoutControlGroup4
        '
        Me.LayoutControlGroup4.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup4.GroupBordersVisible = False
        Me.LayoutControlGroup4.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup4.Name = "LayoutControlGroup4"
        Me.LayoutControlGroup4.Size = New System.Drawing.Size(1050, 422)
        Me.LayoutControlGroup4.TextVisible = False
        '
        'tmrLoadExpensiveTables
        '
        Me.tmrLoadExpensiveTables.Interval = 5
        '
        'chkCaseSecAutoBill
        '
        Me.chkCaseSecAutoBill.EnterMoveNextControl = True
        Me.chkCaseSecAutoBill.Location = New System.Drawing.Point(36, 522)
        Me.chkCaseSecAutoBill.Name = "chkCaseSecAutoBill"
        Me.chkCaseSecAutoBill.Properties.Caption = "Bill Insurance Automatically (after Primary)"
        Me.chkCaseSecAutoBill.Size = New System.Drawing.Size(332, 20)
        Me.chkCaseSecAutoBill.TabIndex = 44
        '
        'chkCaseTerAutoBill
        '
        Me.chkCaseTerAutoBill.EnterMoveNextControl = True
        Me.chkCaseTerAutoBill.Location = New System.Drawing.Point(36, 375)
        Me.chkCaseTerAutoBill.Name = "chkCaseTerAutoBill"
        Me.chkCaseTerAutoBill.Properties.Caption = "Bill Insurance Automatically (after Secondary)"
        Me.chkCaseTerAutoBill.Size = New System.Drawing.Size(330, 20)
        Me.chkCaseTerAutoBill.TabIndex = 44
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton1.Image = CType(resources.GetObject("ToolStripButton1.Image"), System.Drawing.Image)
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton1.Text = "ToolStripButton1"
    End Sub

End Class
