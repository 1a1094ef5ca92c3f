Partial Class frmPatient
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart2()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPatient))
        CType(Me.cboCaseTertiarySubscriberIs.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lupCaseTertiarySubscriberPatient.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ckAutoBill.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lupCaseoperatingProvider.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lupCaseOrderingProvider.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lupCasePurchasedServiceProvider.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboCasePrimaryPlan.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboCaseSecondaryPlan.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboCaseTertiaryPlan.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCaseQCode.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboIdentityGender.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcgClinical, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcgMedicalHistory, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciMedicalHx, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcgMedications, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciMedications, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciReferringPatient, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciDateReferred, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciCasePCPDLS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciCasePCPDNV, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciCaseReferringDNV, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciDateLastSeen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciCasePCPReferralDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcgVisitHx, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciVisitGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciVisitTotals, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciVisitToolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcgPatientDemos, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcgCase, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciCaseSelection, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciAutoBill, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TabbedGroupInsurance, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcgCase1Ins3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciCaseTerID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciCaseTerExpiration, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciCaseTerGroupName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciAuthorization2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciCaseTerIssueDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciTerInsType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciCaseTerGroupID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciCaseTertiaryIns, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciCaseTerSubscriberGuarantor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciClaimNumber2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciCaseTerPlan, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciCaseTerAutoBill, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciAcceptAssignment2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciCaseTerSubscriberIs, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciCaseTerSubscriberRelationship, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciCaseTerSubscriberPatient, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciCaseTertiaryInsuranceName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcgCase1Ins1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciCasePrimaryID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciCasePrimaryExpiration, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciCasePrimaryGroupName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciCasePrimaryIssueDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciAuthorization, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciCasePrimaryGroupID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciPrimaryInsuranceType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciCaseSubscriberRelationship, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciCasePriSubscriberPatient, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciCasePrimaryIns, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciCasePriSubscriberIs, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciCasePrimaryPlan, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciClaimNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciCasePrimaryAutoBill, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciAcceptAssignment, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciCasePriSubscriberGuarantor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciCasePrimaryInsuranceName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcgCase1Ins2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciCaseSecExpiration, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciAuthorization1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciCaseSecGroupID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciClaimNumber1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciCaseSecIssueDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciCaseSecType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciCaseSecondaryIns, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciCaseSecSubscriberRelationship, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciCaseSecSubscriberGuarantor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciCaseSecAutoBill, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciCaseSecPlan, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciCaseSecID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciMSPReason, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciCaseSecGroupName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciAcceptAssignment1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciCaseSecSubscriberIs, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciCaseSecSubscriberPatient, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciCaseSecondaryInsuranceName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciCaseExpirationDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciInitialDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciCaseDescription, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciCaseQuickCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciCaseCoPay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcgDxCodes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciDxGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcgAuthorizations, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciSplitAuthsNew, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcgEligibility, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciEligibility, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcgCaseDates, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciCaseClaimDates, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcgAssociations, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciAttorney, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciReferringProvider, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciSupervisingProvider, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciPCP, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciOperatingProvider, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciPurchasedSvcProvider, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciOrderingProvider, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciCaseEmployer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciDefaultProvider, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciFacility, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciExternalID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciARStatusCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciChiefComplaint, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciCause, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcgCaseResponsibleParty, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciCaseResponsibleParty, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciRPPatient, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciRPGuarantor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciRPAttorney, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciGuardian, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciRPEmployer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcgBillingInformation, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciReturnToWorkType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciMonthsTreated, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciBirthWeight, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciBirthWeightUnits, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciCaseFamilyPlanning, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciStudentStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciAccidentType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciAccidentState, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciBillingCategoryCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciCaseSurgicalProcedure, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciDateOfLastVisit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciSpecialProgramCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciCaseBenefitsAssignment, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciCaseReleaseOfInformationAuthorized, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciEPSDT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciEmploymentStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciCaseSurgeryDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciCaseConditionCodes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciDateofDeath, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcgDemographics, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciLastName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciMiddleInitial, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciFirstName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciNichName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciAddress, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciCity, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciAddress2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciState, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciGender, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciHomePhone, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciWorkPhone, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciMobilePhone, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciNewPatientDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciPatientImage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciLoadPicture, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciRaceToken, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciLanguage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciEmail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciZip, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciDOB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciMaritalStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciEthnicity, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciLastVisitDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciCmdClearPicture, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciPatCat1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciPatCat2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciInactive, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciSalutation, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciIdentityGender, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciSSN, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciWorkExt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcgContacts, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciOtherPhone, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciPhone, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciFax, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciEmergencyContact, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciEmergencyNote, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciWorkEmail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciEmergencyPhone, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcgWarnings, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciWarnings, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcgDocs, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciDocuments, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcgPatientNotes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciPatientNotes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SearchLookUpEdit8View, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SearchLookUpEdit7View, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SearchLookUpEdit6View, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SearchLookUpEdit5View, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SearchLookUpEdit4View, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SearchLookUpEdit3View, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SearchLookUpEdit2View, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SearchLookUpEdit1View, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView71, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView81, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView811, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView711, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SearchLookUpEdit4View1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SearchLookUpEdit4View2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SearchLookUpEdit4View3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DxValidationProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tbrPatients
        '
        Me.tbrPatients.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmdFirst, Me.cmdPrevious, Me.txtQCode, Me.cmdLayout, Me.cmdSave, Me.cmdNext, Me.cmdLast, Me.ToolStripSeparator1, Me.cmdLookup, Me.cmdDelete, Me.cmdAdd})
        Me.tbrPatients.Location = New System.Drawing.Point(0, 0)
        Me.tbrPatients.Name = "tbrPatients"
        Me.tbrPatients.Size = New System.Drawing.Size(1175, 25)
        Me.tbrPatients.TabIndex = 0
        Me.tbrPatients.TabStop = True
        Me.tbrPatients.Text = "Patient Toolbar"
        '
        'cmdFirst
        '
        Me.cmdFirst.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.cmdFirst.Image = CType(resources.GetObject("cmdFirst.Image"), System.Drawing.Image)
        Me.cmdFirst.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdFirst.Name = "cmdFirst"
        Me.cmdFirst.Size = New System.Drawing.Size(23, 22)
        Me.cmdFirst.Text = "|<"
        '
        'cmdPrevious
        '
        Me.cmdPrevious.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.cmdPrevious.Image = CType(resources.GetObject("cmdPrevious.Image"), System.Drawing.Image)
        Me.cmdPrevious.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdPrevious.Name = "cmdPrevious"
        Me.cmdPrevious.Size = New System.Drawing.Size(23, 22)
        Me.cmdPrevious.Text = "<"
        '
        'txtQCode
        '
        Me.txtQCode.AcceptsTab = True
        Me.txtQCode.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtQCode.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtQCode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtQCode.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.txtQCode.Name = "txtQCode"
        Me.txtQCode.Size = New System.Drawing.Size(100, 25)
        '
        'cmdLayout
        '
        Me.cmdLayout.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.cmdLayout.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.cmdLayout.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuCustomizeLayout, Me.mnuSaveLayout, Me.mnuLoadLayout, Me.ToolStripSeparator5})
        Me.cmdLayout.Image = My.Resources.Resources.design2
        Me.cmdLayout.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdLayout.Name = "cmdLayout"
        Me.cmdLayout.Size = New System.Drawing.Size(29, 22)
        Me.cmdLayout.Text = "Layout"
        '
        'mnuCustomizeLayout
        '
        Me.mnuCustomizeLayout.Name = "mnuCustomizeLayout"
        Me.mnuCustomizeLayout.Size = New System.Drawing.Size(169, 22)
        Me.mnuCustomizeLayout.Text = "Customize Layout"
        '
        'mnuSaveLayout
        '
        Me.mnuSaveLayout.Name = "mnuSaveLayout"
        Me.mnuSaveLayout.Size = New System.Drawing.Size(169, 22)
        Me.mnuSaveLayout.Text = "Save Layout"
        '
        'mnuLoadLayout
        '
        Me.mnuLoadLayout.Name = "mnuLoadLayout"
        Me.mnuLoadLayout.Size = New System.Drawing.Size(169, 22)
        Me.mnuLoadLayout.Text = "Load Layout"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(166, 6)
        '
        'cmdSave
        '
        Me.cmdSave.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.cmdSave.Enabled = False
        Me.cmdSave.Image = CType(resources.GetObject("cmdSave.Image"), System.Drawing.Image)
        Me.cmdSave.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(91, 22)
        Me.cmdSave.Text = "Save Patient"
        '
        'cmdNext
        '
        Me.cmdNext.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.cmdNext.Image = CType(resources.GetObject("cmdNext.Image"), System.Drawing.Image)
        Me.cmdNext.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdNext.Name = "cmdNext"
        Me.cmdNext.Size = New System.Drawing.Size(23, 22)
        Me.cmdNext.Text = ">"
        '
        'cmdLast
        '
        Me.cmdLast.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.cmdLast.Image = CType(resources.GetObject("cmdLast.Image"), System.Drawing.Image)
        Me.cmdLast.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdLast.Name = "cmdLast"
        Me.cmdLast.Size = New System.Drawing.Size(23, 22)
        Me.cmdLast.Text = ">|"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'cmdLookup
        '
        Me.cmdLookup.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.cmdLookup.Image = My.Resources.Resources.lookup
        Me.cmdLookup.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdLookup.Name = "cmdLookup"
        Me.cmdLookup.Size = New System.Drawing.Size(23, 22)
        Me.cmdLookup.Text = "Lookup Patient"
        '
        'cmdDelete
        '
        Me.cmdDelete.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.cmdDelete.Image = My.Resources.Resources.delete
        Me.cmdDelete.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdDelete.Name = "cmdDelete"
        Me.cmdDelete.Size = New System.Drawing.Size(100, 22)
        Me.cmdDelete.Text = "Delete Patient"
        '
        'cmdAdd
        '
        Me.cmdAdd.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.cmdAdd.Image = My.Resources.Resources.add
        Me.cmdAdd.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdAdd.Name = "cmdAdd"
        Me.cmdAdd.Size = New System.Drawing.Size(89, 22)
        Me.cmdAdd.Text = "Add Patient"
        '
        'splitNav
        '
        Me.splitNav.Dock = System.Windows.Forms.DockStyle.Fill
        Me.splitNav.Location = New System.Drawing.Point(0, 25)
        Me.splitNav.Name = "splitNav"
        '
        'splitNav.Panel1
        '
        Me.splitNav.Panel1.Controls.Add(Me.accSections)
        Me.splitNav.Panel1.Controls.Add(Me.cboAccordionShow)
        Me.splitNav.Panel1Collapsed = True
        '
        'splitNav.Panel2
        '
        Me.splitNav.Panel2.Controls.Add(Me.LayoutControlPatients)
        Me.splitNav.Panel2.Controls.Add(Me.cmdExpandCollapseNav)
        Me.splitNav.Size = New System.Drawing.Size(1175, 872)
        Me.splitNav.SplitterDistance = 250
        Me.splitNav.TabIndex = 1
        '
        'accSections
        '
        Me.accSections.AllowItemSelection = True
        Me.accSections.Dock = System.Windows.Forms.DockStyle.Fill
        Me.accSections.ExpandElementMode = DevExpress.XtraBars.Navigation.ExpandElementMode.Multiple
        Me.accSections.ExpandGroupOnHeaderClick = False
        Me.accSections.ExpandItemOnHeaderClick = False
        Me.accSections.Location = New System.Drawing.Point(0, 20)
        Me.accSections.Name = "accSections"
        Me.accSections.ShowFilterControl = DevExpress.XtraBars.Navigation.ShowFilterControl.None
        Me.accSections.ShowGroupExpandButtons = False
        Me.accSections.ShowItemExpandButtons = False
        Me.accSections.Size = New System.Drawing.Size(250, 80)
        Me.accSections.TabIndex = 999
        Me.accSections.TabStop = False
        '
        'cboAccordionShow
        '
        Me.cboAccordionShow.Dock = System.Windows.Forms.DockStyle.Top
        Me.cboAccordionShow.EditValue = "Show Group Headers Only"
        Me.cboAccordionShow.EnterMoveNextControl = True
        Me.cboAccordionShow.Location = New System.Drawing.Point(0, 0)
        Me.cboAccordionShow.Name = "cboAccordionShow"
        Me.cboAccordionShow.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboAccordionShow.Properties.Items.AddRange(New Object() {"Show Group Headers Only", "Show All Fields"})
        Me.cboAccordionShow.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboAccordionShow.Size = New System.Drawing.Size(250, 20)
        Me.cboAccordionShow.TabIndex = 100
        Me.cboAccordionShow.TabStop = False
        '
        'LayoutControlPatients
        '
        Me.LayoutControlPatients.Controls.Add(Me.splitAuths)
        Me.LayoutControlPatients.Controls.Add(Me.gridDx)
        Me.LayoutControlPatients.Controls.Add(Me.dtpCaseExpirationDate)
        Me.LayoutControlPatients.Controls.Add(Me.txtCaseSecondaryInsuranceName)
        Me.LayoutControlPatients.Controls.Add(Me.txtCaseTertiaryInsName)
        Me.LayoutControlPatients.Controls.Add(Me.txtCasePrimaryInsuranceName)
        Me.LayoutControlPatients.Controls.Add(Me.lupCaseQCode)
        Me.LayoutControlPatients.Controls.Add(Me.lupRPEmployer)
        Me.LayoutControlPatients.Controls.Add(Me.lupArStatusCode)
        Me.LayoutControlPatients.Controls.Add(Me.lupPatCat2)
        Me.LayoutControlPatients.Controls.Add(Me.lupPatCat1)
        Me.LayoutControlPatients.Controls.Add(Me.flxWarnings)
        Me.LayoutControlPatients.Controls.Add(Me.flxPatientNotes)
        Me.LayoutControlPatients.Controls.Add(Me.lupCasePrimarySubscriberPatient)
        Me.LayoutControlPatients.Controls.Add(Me.lupCasePrimarySubscriberGuarantor)
        Me.LayoutControlPatients.Controls.Add(Me.flxEligibility)
        Me.LayoutControlPatients.Controls.Add(Me.lupRPPatient)
        Me.LayoutControlPatients.Controls.Add(Me.lupRPGuarantor)
        Me.LayoutControlPatients.Controls.Add(Me.lupRPAttorney)
        Me.LayoutControlPatients.Controls.Add(Me.lupCaseReferringProvider)
        Me.LayoutControlPatients.Controls.Add(Me.lupCaseAttorney)
        Me.LayoutControlPatients.Controls.Add(Me.lupCaseSupervisingProvider)
        Me.LayoutControlPatients.Controls.Add(Me.lupCaseDefaultProvider)
        Me.LayoutControlPatients.Controls.Add(Me.lupCasePCP)
        Me.LayoutControlPatients.Controls.Add(Me.lupCaseReferringPatient)
        Me.LayoutControlPatients.Controls.Add(Me.lupCaseFacility)
        Me.LayoutControlPatients.Controls.Add(Me.lupCaseEmployer)
        Me.LayoutControlPatients.Controls.Add(Me.lupCaseSecondaryIns)
        Me.LayoutControlPatients.Controls.Add(Me.lupCaseTertiaryIns)
        Me.LayoutControlPatients.Controls.Add(Me.lupCasePrimaryInsurance)
        Me.LayoutControlPatients.Controls.Add(Me.lupCaseMSPReason)
        Me.LayoutControlPatients.Controls.Add(Me.lupCaseTertiaryInsType)
        Me.LayoutControlPatients.Controls.Add(Me.lupCasePrimaryInsType)
        Me.LayoutControlPatients.Controls.Add(Me.flxCaseClaimDates)
        Me.LayoutControlPatients.Controls.Add(Me.tknCaseSpinalConditionCodes)
        Me.LayoutControlPatients.Controls.Add(Me.tknRace)
        Me.LayoutControlPatients.Controls.Add(Me.lsvVisits)
        Me.LayoutControlPatients.Controls.Add(Me.Panel1)
        Me.LayoutControlPatients.Controls.Add(Me.flxMedications)
        Me.LayoutControlPatients.Controls.Add(Me.flxMedicalHistory)
        Me.LayoutControlPatients.Controls.Add(Me.ToolStrip3)
        Me.LayoutControlPatients.Controls.Add(Me.flxSupportingDocs)
        Me.LayoutControlPatients.Controls.Add(Me.dtpDOB)
        Me.LayoutControlPatients.Controls.Add(Me.txtMiddleInitial)
        Me.LayoutControlPatients.Controls.Add(Me.txtNickname)
        Me.LayoutControlPatients.Controls.Add(Me.txtFirstName)
        Me.LayoutControlPatients.Controls.Add(Me.txtLastName)
        Me.LayoutControlPatients.Controls.Add(Me.txtAddress1)
        Me.LayoutControlPatients.Controls.Add(Me.txtAddress2)
        Me.LayoutControlPatients.Controls.Add(Me.txtCity)
        Me.LayoutControlPatients.Controls.Add(Me.txtState)
        Me.LayoutControlPatients.Controls.Add(Me.txtZip)
        Me.LayoutControlPatients.Controls.Add(Me.cboGender)
        Me.LayoutControlPatients.Controls.Add(Me.txtCaseDescription)
        Me.LayoutControlPatients.Controls.Add(Me.txtCasePrimaryID)
        Me.LayoutControlPatients.Controls.Add(Me.dtpCasePrimaryExpiration)
        Me.LayoutControlPatients.Controls.Add(Me.txtCasePrimaryGroupName)
        Me.LayoutControlPatients.Controls.Add(Me.dtpCasePrimaryIssueDate)
        Me.LayoutControlPatients.Controls.Add(Me.txtCasePrimaryGroupID)
        Me.LayoutControlPatients.Controls.Add(Me.txtCaseCoPay)
        Me.LayoutControlPatients.Controls.Add(Me.txtHomePhone)
        Me.LayoutControlPatients.Controls.Add(Me.txtMobilePhone)
        Me.LayoutControlPatients.Controls.Add(Me.txtWorkPhone)
        Me.LayoutControlPatients.Controls.Add(Me.txtWorkExt)
        Me.LayoutControlPatients.Controls.Add(Me.txtSSN)
        Me.LayoutControlPatients.Controls.Add(Me.cboEthnicity)
        Me.LayoutControlPatients.Controls.Add(Me.cboMarital)
        Me.LayoutControlPatients.Controls.Add(Me.txtCasePrimaryAuth)
        Me.LayoutControlPatients.Controls.Add(Me.cboCasePrimarySubscriberRelationship)
        Me.LayoutControlPatients.Controls.Add(Me.txtCasePrimaryClaimNumber)
        Me.LayoutControlPatients.Controls.Add(Me.chkCasePrimaryAutoBill)
        Me.LayoutControlPatients.Controls.Add(Me.cboCasePrimaryAcceptAssignment)
        Me.LayoutControlPatients.Controls.Add(Me.dtpNewPatientDate)
        Me.LayoutControlPatients.Controls.Add(Me.txtEmail)
        Me.LayoutControlPatients.Controls.Add(Me.dtpCasePCPDLS)
        Me.LayoutControlPatients.Controls.Add(Me.dtpCasePCPReferralDate)
        Me.LayoutControlPatients.Controls.Add(Me.txtAlternatePhone2)
        Me.LayoutControlPatients.Controls.Add(Me.txtAlternatePhone1)
        Me.LayoutControlPatients.Controls.Add(Me.txtFax)
        Me.LayoutControlPatients.Controls.Add(Me.txtEmergencyContactName)
        Me.LayoutControlPatients.Controls.Add(Me.txtEmergencyContactNote)
        Me.LayoutControlPatients.Controls.Add(Me.txtWorkEmail)
        Me.LayoutControlPatients.Controls.Add(Me.txtEmergencyContactPhone)
        Me.LayoutControlPatients.Controls.Add(Me.cboCaseStudentStatus)
        Me.LayoutControlPatients.Controls.Add(Me.txtCaseBillingCategoryCode)
        Me.LayoutControlPatients.Controls.Add(Me.cboCaseEmploymentStatus)
        Me.LayoutControlPatients.Controls.Add(Me.dtpDateOfDeath)
        Me.LayoutControlPatients.Controls.Add(Me.dtpLastVisit)
        Me.LayoutControlPatients.Controls.Add(Me.cboCaseReturnToWorkType)
        Me.LayoutControlPatients.Controls.Add(Me.udCaseMonthsTreated)
        Me.LayoutControlPatients.Controls.Add(Me.txtCaseBirthWeight)
        Me.LayoutControlPatients.Controls.Add(Me.cboCaseBirthWeightUnits)
        Me.LayoutControlPatients.Controls.Add(Me.chkCaseFamilyPlanning)
        Me.LayoutControlPatients.Controls.Add(Me.cboCaseAccidentType)
        Me.LayoutControlPatients.Controls.Add(Me.txtCaseAccidentState)
        Me.LayoutControlPatients.Controls.Add(Me.dtpCaseLastVisit)
        Me.LayoutControlPatients.Controls.Add(Me.cboCaseSpecialProgramCode)
        Me.LayoutControlPatients.Controls.Add(Me.picPatientImage)
        Me.LayoutControlPatients.Controls.Add(Me.txtCaseChiefComplaint)
        Me.LayoutControlPatients.Controls.Add(Me.txtCaseCause)
        Me.LayoutControlPatients.Controls.Add(Me.txtCaseExternalID)
        Me.LayoutControlPatients.Controls.Add(Me.dtpCaseInitialDate)
        Me.LayoutControlPatients.Controls.Add(Me.dtpCaseReferringDateLastSeen)
        Me.LayoutControlPatients.Controls.Add(Me.dtpCaseReferringReferralDate)
        Me.LayoutControlPatients.Controls.Add(Me.dtpCaseSecondaryExpiration)
        Me.LayoutControlPatients.Controls.Add(Me.txtCaseSecondaryAuth)
        Me.LayoutControlPatients.Controls.Add(Me.txtCaseSecondaryGroupID)
        Me.LayoutControlPatients.Controls.Add(Me.txtCaseSecondaryClaimNumber)
        Me.LayoutControlPatients.Controls.Add(Me.dtpCaseSecondaryIssueDate)
        Me.LayoutControlPatients.Controls.Add(Me.cboCaseSecondarySubscriberRelationship)
        Me.LayoutControlPatients.Controls.Add(Me.chkCaseSecondaryAutoBill)
        Me.LayoutControlPatients.Controls.Add(Me.txtCaseSecondaryID)
        Me.LayoutControlPatients.Controls.Add(Me.txtCaseSecondaryGroupName)
        Me.LayoutControlPatients.Controls.Add(Me.cboCaseSecondaryAcceptAssignment)
        Me.LayoutControlPatients.Controls.Add(Me.txtCaseTertiaryID)
        Me.LayoutControlPatients.Controls.Add(Me.dtpCaseTertiaryExpiration)
        Me.LayoutControlPatients.Controls.Add(Me.txtCaseTertiaryGroupName)
        Me.LayoutControlPatients.Controls.Add(Me.txtCaseTertiaryAuth)
        Me.LayoutControlPatients.Controls.Add(Me.dtpCaseTertiaryIssueDate)
        Me.LayoutControlPatients.Controls.Add(Me.txtCaseTertiaryGroupID)
        Me.LayoutControlPatients.Controls.Add(Me.txtCaseTertiaryClaimNumber)
        Me.LayoutControlPatients.Controls.Add(Me.chkCaseTertiaryAutoBill)
        Me.LayoutControlPatients.Controls.Add(Me.cboCaseTertiaryAcceptAssignment)
        Me.LayoutControlPatients.Controls.Add(Me.cboCaseTertiarySubscriberRelationship)
        Me.LayoutControlPatients.Controls.Add(Me.txtCaseSurgicalProcedure)
        Me.LayoutControlPatients.Controls.Add(Me.dtpCaseSurgeryDate)
        Me.LayoutControlPatients.Controls.Add(Me.cboLanguage)
        Me.LayoutControlPatients.Controls.Add(Me.cmdLoadPicture)
        Me.LayoutControlPatients.Controls.Add(Me.cboSalutation)
        Me.LayoutControlPatients.Controls.Add(Me.txtGuardian)
        Me.LayoutControlPatients.Controls.Add(Me.chkInactive)
        Me.LayoutControlPatients.Controls.Add(Me.dtpCasePCPDNV)
        Me.LayoutControlPatients.Controls.Add(Me.dtpCaseReferringDNV)
        Me.LayoutControlPatients.Controls.Add(Me.cboCasePrimarySubscriberIs)
        Me.LayoutControlPatients.Controls.Add(Me.lupCaseSecondaryInsType)
        Me.LayoutControlPatients.Controls.Add(Me.lupCaseSecondarySubscriberGuarantor)
        Me.LayoutControlPatients.Controls.Add(Me.cboCaseSecondarySubscriberIs)
        Me.LayoutControlPatients.Controls.Add(Me.lupCaseSecondarySubscriberPatient)
        Me.LayoutControlPatients.Controls.Add(Me.cboCaseResponsibleParty)
        Me.LayoutControlPatients.Controls.Add(Me.cboCaseBenefitsAssignmentIndicator)
        Me.LayoutControlPatients.Controls.Add(Me.cboCaseReleaseOfInformationAuthorized)
        Me.LayoutControlPatients.Controls.Add(Me.cboEPSDT)
        Me.LayoutControlPatients.Controls.Add(Me.lupCaseTertiarySubscriberGuarantor)
        Me.LayoutControlPatients.Controls.Add(Me.cboCaseTertiarySubscriberIs)
        Me.LayoutControlPatients.Controls.Add(Me.lupCaseTertiarySubscriberPatient)
        Me.LayoutControlPatients.Controls.Add(Me.ckAutoBill)
        Me.LayoutControlPatients.Controls.Add(Me.lupCaseoperatingProvider)
        Me.LayoutControlPatients.Controls.Add(Me.lupCaseOrderingProvider)
        Me.LayoutControlPatients.Controls.Add(Me.lupCasePurchasedServiceProvider)
        Me.LayoutControlPatients.Controls.Add(Me.cboCasePrimaryPlan)
        Me.LayoutControlPatients.Controls.Add(Me.cboCaseSecondaryPlan)
        Me.LayoutControlPatients.Controls.Add(Me.cboCaseTertiaryPlan)
        Me.LayoutControlPatients.Controls.Add(Me.cmdClearPicture)
        Me.LayoutControlPatients.Controls.Add(Me.txtCaseQCode)
        Me.LayoutControlPatients.Controls.Add(Me.cboIdentityGender)
        Me.LayoutControlPatients.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutControlPatients.HiddenItems.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lcgClinical})
        Me.LayoutControlPatients.Location = New System.Drawing.Point(20, 0)
        Me.LayoutControlPatients.Name = "LayoutControlPatients"
        Me.LayoutControlPatients.OptionsCustomizationForm.DesignTimeCustomizationFormPositionAndSize = New System.Nullable(Of System.Drawing.Rectangle)(New System.Drawing.Rectangle(835, 387, 716, 684))
        Me.LayoutControlPatients.OptionsCustomizationForm.ShowLoadButton = False
        Me.LayoutControlPatients.OptionsCustomizationForm.ShowPropertyGrid = True
        Me.LayoutControlPatients.OptionsCustomizationForm.ShowSaveButton = False
        Me.LayoutControlPatients.Root = Me.lcgPatientDemos
        Me.LayoutControlPatients.Size = New System.Drawing.Size(1155, 872)
        Me.LayoutControlPatients.TabIndex = 0
        Me.LayoutControlPatients.Text = "LayoutControl1"
        '
        'splitAuths
        '
        Me.splitAuths.Collapsed = True
        Me.splitAuths.CollapsePanel = DevExpress.XtraEditors.SplitCollapsePanel.Panel2
        Me.splitAuths.Location = New System.Drawing.Point(36, 1109)
        Me.splitAuths.Name = "splitAuths"
        '
        'splitAuths.Panel1
        '
        Me.splitAuths.Panel1.Controls.Add(Me.gridAuths)
        Me.splitAuths.Panel1.Text = "Panel1"
        '
        'splitAuths.Panel2
        '
        Me.splitAuths.Panel2.Controls.Add(Me.LayoutControlAuthDetails)
        Me.splitAuths.Panel2.Text = "Panel2"
        Me.splitAuths.Size = New System.Drawing.Size(1066, 166)
        Me.splitAuths.SplitterPosition = 284
        Me.splitAuths.TabIndex = 236
        '
        'gridAuths
        '
        Me.gridAuths.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridAuths.Location = New System.Drawing.Point(0, 0)
        Me.gridAuths.MainView = Me.viewAuths
        Me.gridAuths.Name = "gridAuths"
        Me.gridAuths.Size = New System.Drawing.Size(1060, 166)
        Me.gridAuths.TabIndex = 0
        Me.gridAuths.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.viewAuths})
        '
        'viewAuths
        '
        Me.viewAuths.GridControl = Me.gridAuths
        Me.viewAuths.Name = "viewAuths"
        Me.viewAuths.OptionsBehavior.Editable = False
        Me.viewAuths.OptionsView.ShowGroupPanel = False
        '
        'LayoutControlAuthDetails
        '
        Me.LayoutControlAuthDetails.Controls.Add(Me.txtAuthNumber)
        Me.LayoutControlAuthDetails.Controls.Add(Me.txtAuthNote)
        Me.LayoutControlAuthDetails.Controls.Add(Me.dtpAuthExpires)
        Me.LayoutControlAuthDetails.Controls.Add(Me.udAuthVisitsAllowed)
        Me.LayoutControlAuthDetails.Controls.Add(Me.cboAuthInsurance)
        Me.LayoutControlAuthDetails.Controls.Add(Me.txtAuthAllowedAmount)
        Me.LayoutControlAuthDetails.Controls.Add(Me.txtAuthAmountUsed)
        Me.LayoutControlAuthDetails.Controls.Add(Me.txtAuthAmountRemaining)
        Me.LayoutControlAuthDetails.Controls.Add(Me.txtAuthVisitsUsed)
        Me.LayoutControlAuthDetails.Controls.Add(Me.txtAuthVisitsRemaining)
        Me.LayoutControlAuthDetails.Controls.Add(Me.txtAuthBillingsUsed)
        Me.LayoutControlAuthDetails.Controls.Add(Me.txtAuthBillingsRemaining)
        Me.LayoutControlAuthDetails.Controls.Add(Me.txtAuthApptsRemaining)
        Me.LayoutControlAuthDetails.Controls.Add(Me.txtAuthApptsUsed)
        Me.LayoutControlAuthDetails.Controls.Add(Me.cmdAuthCancel)
        Me.LayoutControlAuthDetails.Controls.Add(Me.cmdAuthOK)
        Me.LayoutControlAuthDetails.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutControlAuthDetails.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlAuthDetails.Name = "LayoutControlAuthDetails"
        Me.LayoutControlAuthDetails.OptionsCustomizationForm.DesignTimeCustomizationFormPositionAndSize = New System.Nullable(Of System.Drawing.Rectangle)(New System.Drawing.Rectangle(1329, 173, 650, 400))
        Me.LayoutControlAuthDetails.Root = Me.Root
        Me.LayoutControlAuthDetails.Size = New System.Drawing.Size(0, 0)
        Me.LayoutControlAuthDetails.TabIndex = 0
        Me.LayoutControlAuthDetails.Text = "LayoutControl1"
        '
        'txtAuthNumber
        '
        Me.txtAuthNumber.EnterMoveNextControl = True
        Me.txtAuthNumber.Location = New System.Drawing.Point(134, 12)
        Me.txtAuthNumber.Name = "txtAuthNumber"
        Me.txtAuthNumber.Size = New System.Drawing.Size(226, 20)
        Me.txtAuthNumber.StyleController = Me.LayoutControlAuthDetails
        Me.txtAuthNumber.TabIndex = 4
        '
        'txtAuthNote
        '
        Me.txtAuthNote.EnterMoveNextControl = True
        Me.txtAuthNote.Location = New System.Drawing.Point(134, 36)
        Me.txtAuthNote.Name = "txtAuthNote"
        Me.txtAuthNote.Size = New System.Drawing.Size(226, 20)
        Me.txtAuthNote.StyleController = Me.LayoutControlAuthDetails
        Me.txtAuthNote.TabIndex = 5
        '
        'dtpAuthExpires
        '
        Me.dtpAuthExpires.EditValue = Nothing
        Me.dtpAuthExpires.EnterMoveNextControl = True
        Me.dtpAuthExpires.Location = New System.Drawing.Point(486, 36)
        Me.dtpAuthExpires.Name = "dtpAuthExpires"
        Me.dtpAuthExpires.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtpAuthExpires.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtpAuthExpires.Size = New System.Drawing.Size(226, 20)
        Me.dtpAuthExpires.StyleController = Me.LayoutControlAuthDetails
        Me.dtpAuthExpires.TabIndex = 6
        '
        'udAuthVisitsAllowed
        '
        Me.udAuthVisitsAllowed.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.udAuthVisitsAllowed.EnterMoveNextControl = True
        Me.udAuthVisitsAllowed.Location = New System.Drawing.Point(134, 60)
        Me.udAuthVisitsAllowed.Name = "udAuthVisitsAllowed"
        Me.udAuthVisitsAllowed.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.udAuthVisitsAllowed.Properties.IsFloatValue = False
        Me.udAuthVisitsAllowed.Properties.MaskSettings.Set("mask", "N00")
        Me.udAuthVisitsAllowed.Properties.UseMaskAsDisplayFormat = True
        Me.udAuthVisitsAllowed.Size = New System.Drawing.Size(226, 20)
        Me.udAuthVisitsAllowed.StyleController = Me.LayoutControlAuthDetails
        Me.udAuthVisitsAllowed.TabIndex = 7
        '
        'cboAuthInsurance
        '
        Me.cboAuthInsurance.EnterMoveNextControl = True
        Me.cboAuthInsurance.Location = New System.Drawing.Point(486, 12)
        Me.cboAuthInsurance.Name = "cboAuthInsurance"
        Me.cboAuthInsurance.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboAuthInsurance.Properties.Items.AddRange(New Object() {"Primary", "Secondary", "Tertiary"})
        Me.cboAuthInsurance.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboAuthInsurance.Size = New System.Drawing.Size(226, 20)
        Me.cboAuthInsurance.StyleController = Me.LayoutControlAuthDetails
        Me.cboAuthInsurance.TabIndex = 15

    End Sub
End Class
