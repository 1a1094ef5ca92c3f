Partial Class frmCase
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart7()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCase))
        Me.lciCaseFamilyPlanning.Location = New System.Drawing.Point(446, 24)
        Me.lciCaseFamilyPlanning.Name = "lciCaseFamilyPlanning"
        Me.lciCaseFamilyPlanning.Size = New System.Drawing.Size(644, 24)
        Me.lciCaseFamilyPlanning.TextVisible = False
        Me.lciStudentStatus.Control = Me.cboCaseStudentStatus
        Me.lciStudentStatus.Location = New System.Drawing.Point(446, 48)
        Me.lciStudentStatus.Name = "lciStudentStatus"
        Me.lciStudentStatus.Size = New System.Drawing.Size(644, 24)
        Me.lciStudentStatus.Text = "Student Status"
        Me.lciStudentStatus.TextSize = New System.Drawing.Size(153, 13)
        Me.lciAccidentType.Control = Me.cboCaseAccidentType
        Me.lciAccidentType.Location = New System.Drawing.Point(0, 72)
        Me.lciAccidentType.Name = "lciAccidentType"
        Me.lciAccidentType.Size = New System.Drawing.Size(446, 24)
        Me.lciAccidentType.Text = "Accident Type"
        Me.lciAccidentType.TextSize = New System.Drawing.Size(153, 13)
        Me.lciAccidentState.Control = Me.txtCaseAccidentState
        Me.lciAccidentState.Location = New System.Drawing.Point(446, 72)
        Me.lciAccidentState.Name = "lciAccidentState"
        Me.lciAccidentState.Size = New System.Drawing.Size(644, 24)
        Me.lciAccidentState.Text = "Accident State"
        Me.lciAccidentState.TextSize = New System.Drawing.Size(153, 13)
        Me.lciBillingCategoryCode.Control = Me.txtCaseBillingCategoryCode
        Me.lciBillingCategoryCode.Location = New System.Drawing.Point(0, 170)
        Me.lciBillingCategoryCode.Name = "lciBillingCategoryCode"
        Me.lciBillingCategoryCode.Size = New System.Drawing.Size(446, 26)
        Me.lciBillingCategoryCode.Text = "Default Billing Category Code"
        Me.lciBillingCategoryCode.TextSize = New System.Drawing.Size(153, 13)
        Me.lciCaseSurgicalProcedure.Control = Me.txtCaseSurgicalProcedure
        Me.lciCaseSurgicalProcedure.Location = New System.Drawing.Point(446, 120)
        Me.lciCaseSurgicalProcedure.Name = "lciCaseSurgicalProcedure"
        Me.lciCaseSurgicalProcedure.Size = New System.Drawing.Size(644, 24)
        Me.lciCaseSurgicalProcedure.Text = "Surgical Procedure"
        Me.lciCaseSurgicalProcedure.TextSize = New System.Drawing.Size(153, 13)
        Me.lciDateOfLastVisit.Control = Me.dtpCaseLastVisit
        Me.lciDateOfLastVisit.CustomizationFormText = "Date Of Last Visit (case)"
        Me.lciDateOfLastVisit.Location = New System.Drawing.Point(446, 170)
        Me.lciDateOfLastVisit.Name = "lciDateOfLastVisit"
        Me.lciDateOfLastVisit.Size = New System.Drawing.Size(644, 26)
        Me.lciDateOfLastVisit.Text = "Date Of Last Visit (for this case)"
        Me.lciDateOfLastVisit.TextSize = New System.Drawing.Size(153, 13)
        Me.lciSpecialProgramCode.Control = Me.cboCaseSpecialProgramCode
        Me.lciSpecialProgramCode.Location = New System.Drawing.Point(0, 96)
        Me.lciSpecialProgramCode.Name = "lciSpecialProgramCode"
        Me.lciSpecialProgramCode.Size = New System.Drawing.Size(446, 24)
        Me.lciSpecialProgramCode.Text = "Special Program Code"
        Me.lciSpecialProgramCode.TextSize = New System.Drawing.Size(153, 13)
        Me.lciCaseBenefitsAssignment.Control = Me.cboCaseBenefitsAssignmentIndicator
        Me.lciCaseBenefitsAssignment.Location = New System.Drawing.Point(0, 0)
        Me.lciCaseBenefitsAssignment.Name = "lciCaseBenefitsAssignment"
        Me.lciCaseBenefitsAssignment.Size = New System.Drawing.Size(446, 24)
        Me.lciCaseBenefitsAssignment.Text = "Benefits Assignment"
        Me.lciCaseBenefitsAssignment.TextSize = New System.Drawing.Size(153, 13)
        Me.lciCaseReleaseOfInformationAuthorized.Control = Me.cboCaseReleaseOfInformationAuthorized
        Me.lciCaseReleaseOfInformationAuthorized.Location = New System.Drawing.Point(446, 0)
        Me.lciCaseReleaseOfInformationAuthorized.Name = "lciCaseReleaseOfInformationAuthorized"
        Me.lciCaseReleaseOfInformationAuthorized.Size = New System.Drawing.Size(644, 24)
        Me.lciCaseReleaseOfInformationAuthorized.Text = "Release Of Information"
        Me.lciCaseReleaseOfInformationAuthorized.TextSize = New System.Drawing.Size(153, 13)
        Me.lciEPSDT.Control = Me.cboEPSDT
        Me.lciEPSDT.Location = New System.Drawing.Point(0, 24)
        Me.lciEPSDT.Name = "lciEPSDT"
        Me.lciEPSDT.Size = New System.Drawing.Size(446, 24)
        Me.lciEPSDT.Text = "EPSDT Referral"
        Me.lciEPSDT.TextSize = New System.Drawing.Size(153, 13)
        Me.lciEmploymentStatus.Control = Me.cboCaseEmploymentStatus
        Me.lciEmploymentStatus.Location = New System.Drawing.Point(0, 48)
        Me.lciEmploymentStatus.Name = "lciEmploymentStatus"
        Me.lciEmploymentStatus.Size = New System.Drawing.Size(446, 24)
        Me.lciEmploymentStatus.Text = "Employment Status"
        Me.lciEmploymentStatus.TextSize = New System.Drawing.Size(153, 13)
        Me.lciCaseSurgeryDate.Control = Me.dtpCaseSurgeryDate
        Me.lciCaseSurgeryDate.Location = New System.Drawing.Point(733, 144)
        Me.lciCaseSurgeryDate.Name = "lciCaseSurgeryDate"
        Me.lciCaseSurgeryDate.Size = New System.Drawing.Size(357, 26)
        Me.lciCaseSurgeryDate.Text = "Surgery Date"
        Me.lciCaseSurgeryDate.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.AutoSize
        Me.lciCaseSurgeryDate.TextSize = New System.Drawing.Size(64, 13)
        Me.lciCaseSurgeryDate.TextToControlDistance = 5
        Me.lciCaseConditionCodes.Control = Me.tknCaseSpinalConditionCodes
        Me.lciCaseConditionCodes.Location = New System.Drawing.Point(0, 196)
        Me.lciCaseConditionCodes.Name = "lciCaseConditionCodes"
        Me.lciCaseConditionCodes.Size = New System.Drawing.Size(446, 44)
        Me.lciCaseConditionCodes.Text = "Spinal Condition Codes"
        Me.lciCaseConditionCodes.TextSize = New System.Drawing.Size(153, 13)
        Me.lciDateofDeath.Control = Me.dtpDateOfDeath
        Me.lciDateofDeath.Location = New System.Drawing.Point(446, 196)
        Me.lciDateofDeath.Name = "lciDateofDeath"
        Me.lciDateofDeath.Size = New System.Drawing.Size(644, 44)
        Me.lciDateofDeath.Text = "Date of Death"
        Me.lciDateofDeath.TextSize = New System.Drawing.Size(153, 13)
        Me.lcgAssociations.ExpandOnDoubleClick = True
        Me.lcgAssociations.HeaderButtonsLocation = DevExpress.Utils.GroupElementLocation.AfterText
        Me.lcgAssociations.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciAttorney, Me.lciReferringProvider, Me.lciSupervisingProvider, Me.lciPCP, Me.lciOperatingProvider, Me.lciPurchasedSvcProvider, Me.lciOrderingProvider, Me.lciCaseEmployer, Me.lciDefaultProvider, Me.lciFacility, Me.lciExternalID, Me.lciARStatusCode, Me.lciChiefComplaint, Me.lciCause, Me.lciGuardian, Me.lciCaseResponsibleParty, Me.lciRPPatient, Me.lciRPGuarantor, Me.lciRPAttorney, Me.lciRPEmployer})
        Me.lcgAssociations.Location = New System.Drawing.Point(0, 0)
        Me.lcgAssociations.Name = "lcgAssociations"
        Me.lcgAssociations.Size = New System.Drawing.Size(1090, 240)
        Me.lcgAssociations.Text = "Associations"
        Me.lciAttorney.Control = Me.lupCaseAttorney
        Me.lciAttorney.Location = New System.Drawing.Point(496, 120)
        Me.lciAttorney.Name = "lciAttorney"
        Me.lciAttorney.Size = New System.Drawing.Size(594, 24)
        Me.lciAttorney.Text = "Attorney"
        Me.lciAttorney.TextSize = New System.Drawing.Size(153, 13)
        Me.lciReferringProvider.Control = Me.lupCaseReferringProvider
        Me.lciReferringProvider.Location = New System.Drawing.Point(0, 48)
        Me.lciReferringProvider.Name = "lciReferringProvider"
        Me.lciReferringProvider.Size = New System.Drawing.Size(496, 24)
        Me.lciReferringProvider.Text = "Referring Provider"
        Me.lciReferringProvider.TextSize = New System.Drawing.Size(153, 13)
        Me.lciSupervisingProvider.Control = Me.lupCaseSupervisingProvider
        Me.lciSupervisingProvider.Location = New System.Drawing.Point(496, 48)
        Me.lciSupervisingProvider.Name = "lciSupervisingProvider"
        Me.lciSupervisingProvider.Size = New System.Drawing.Size(594, 24)
        Me.lciSupervisingProvider.Text = "Supervising Provider"
        Me.lciSupervisingProvider.TextSize = New System.Drawing.Size(153, 13)
        Me.lciPCP.Control = Me.lupCasePCP
        Me.lciPCP.Location = New System.Drawing.Point(0, 72)
        Me.lciPCP.Name = "lciPCP"
        Me.lciPCP.Size = New System.Drawing.Size(496, 24)
        Me.lciPCP.Text = "Primary Care Provider"
        Me.lciPCP.TextSize = New System.Drawing.Size(153, 13)
        Me.lciOperatingProvider.Control = Me.lupCaseoperatingProvider
        Me.lciOperatingProvider.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.lciOperatingProvider.CustomizationFormText = "Primary Care Provider"
        Me.lciOperatingProvider.Location = New System.Drawing.Point(496, 72)
        Me.lciOperatingProvider.Name = "lciOperatingProvider"
        Me.lciOperatingProvider.Size = New System.Drawing.Size(594, 24)
        Me.lciOperatingProvider.Text = "Operating Provider"
        Me.lciOperatingProvider.TextSize = New System.Drawing.Size(153, 13)
        Me.lciPurchasedSvcProvider.Control = Me.lupCasePurchasedServiceProvider
        Me.lciPurchasedSvcProvider.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.lciPurchasedSvcProvider.CustomizationFormText = "Primary Care Provider"
        Me.lciPurchasedSvcProvider.Location = New System.Drawing.Point(0, 96)
        Me.lciPurchasedSvcProvider.Name = "lciPurchasedSvcProvider"
        Me.lciPurchasedSvcProvider.Size = New System.Drawing.Size(496, 24)
        Me.lciPurchasedSvcProvider.Text = "Purchased Services Provider"
        Me.lciPurchasedSvcProvider.TextSize = New System.Drawing.Size(153, 13)
        Me.lciOrderingProvider.Control = Me.lupCaseOrderingProvider
        Me.lciOrderingProvider.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.lciOrderingProvider.CustomizationFormText = "Primary Care Provider"
        Me.lciOrderingProvider.Location = New System.Drawing.Point(496, 96)
        Me.lciOrderingProvider.Name = "lciOrderingProvider"
        Me.lciOrderingProvider.Size = New System.Drawing.Size(594, 24)
        Me.lciOrderingProvider.Text = "Ordering Provider"
        Me.lciOrderingProvider.TextSize = New System.Drawing.Size(153, 13)
        Me.lciCaseEmployer.Control = Me.lupCaseEmployer
        Me.lciCaseEmployer.Location = New System.Drawing.Point(0, 120)
        Me.lciCaseEmployer.Name = "lciCaseEmployer"
        Me.lciCaseEmployer.Size = New System.Drawing.Size(496, 24)
        Me.lciCaseEmployer.Text = "Employer"
        Me.lciCaseEmployer.TextSize = New System.Drawing.Size(153, 13)
        Me.lciDefaultProvider.Control = Me.lupCaseDefaultProvider
        Me.lciDefaultProvider.Location = New System.Drawing.Point(0, 24)
        Me.lciDefaultProvider.Name = "lciDefaultProvider"
        Me.lciDefaultProvider.Size = New System.Drawing.Size(496, 24)
        Me.lciDefaultProvider.Text = "Default Provider"
        Me.lciDefaultProvider.TextSize = New System.Drawing.Size(153, 13)
        Me.lciFacility.Control = Me.lupCaseFacility
        Me.lciFacility.Location = New System.Drawing.Point(496, 24)
        Me.lciFacility.Name = "lciFacility"
        Me.lciFacility.Size = New System.Drawing.Size(594, 24)
        Me.lciFacility.Text = "Facility"
        Me.lciFacility.TextSize = New System.Drawing.Size(153, 13)
        Me.lciExternalID.Control = Me.txtCaseExternalID
        Me.lciExternalID.Location = New System.Drawing.Point(0, 144)
        Me.lciExternalID.Name = "lciExternalID"
        Me.lciExternalID.Size = New System.Drawing.Size(496, 24)
        Me.lciExternalID.Text = "External ID"
        Me.lciExternalID.TextSize = New System.Drawing.Size(153, 13)
        Me.lciARStatusCode.Control = Me.lupArStatusCode
        Me.lciARStatusCode.Location = New System.Drawing.Point(496, 144)
        Me.lciARStatusCode.Name = "lciARStatusCode"
        Me.lciARStatusCode.Size = New System.Drawing.Size(594, 24)
        Me.lciARStatusCode.Text = "AR Status "
        Me.lciARStatusCode.TextSize = New System.Drawing.Size(153, 13)
        Me.lciChiefComplaint.Control = Me.txtCaseChiefComplaint
        Me.lciChiefComplaint.CustomizationFormText = "Chief Complaint"
        Me.lciChiefComplaint.Location = New System.Drawing.Point(0, 0)
        Me.lciChiefComplaint.Name = "lciChiefComplaint"
        Me.lciChiefComplaint.Size = New System.Drawing.Size(496, 24)
        Me.lciChiefComplaint.Text = "Chief Complaint"
        Me.lciChiefComplaint.TextSize = New System.Drawing.Size(153, 13)
        Me.lciCause.Control = Me.txtCaseCause
        Me.lciCause.Location = New System.Drawing.Point(496, 0)
        Me.lciCause.Name = "lciCause"
        Me.lciCause.Size = New System.Drawing.Size(594, 24)
        Me.lciCause.Text = "Cause"
        Me.lciCause.TextSize = New System.Drawing.Size(153, 13)
        Me.lciGuardian.Control = Me.txtGuardian
        Me.lciGuardian.Location = New System.Drawing.Point(0, 168)
        Me.lciGuardian.Name = "lciGuardian"
        Me.lciGuardian.Size = New System.Drawing.Size(496, 24)
        Me.lciGuardian.Text = "Guardian"
        Me.lciGuardian.TextSize = New System.Drawing.Size(153, 13)
        Me.lciCaseResponsibleParty.Control = Me.cboCaseResponsibleParty
        Me.lciCaseResponsibleParty.Location = New System.Drawing.Point(496, 168)
        Me.lciCaseResponsibleParty.Name = "lciCaseResponsibleParty"
        Me.lciCaseResponsibleParty.Size = New System.Drawing.Size(594, 24)
        Me.lciCaseResponsibleParty.Text = "Responsible Party"
        Me.lciCaseResponsibleParty.TextSize = New System.Drawing.Size(153, 13)
        Me.lciRPPatient.Control = Me.lupRPPatient
        Me.lciRPPatient.Location = New System.Drawing.Point(0, 192)
        Me.lciRPPatient.Name = "lciRPPatient"
        Me.lciRPPatient.Size = New System.Drawing.Size(496, 24)
        Me.lciRPPatient.Text = "Responsible Patient"
        Me.lciRPPatient.TextSize = New System.Drawing.Size(153, 13)
        Me.lciRPGuarantor.Control = Me.lupRPGuarantor
        Me.lciRPGuarantor.Location = New System.Drawing.Point(496, 192)
        Me.lciRPGuarantor.Name = "lciRPGuarantor"
        Me.lciRPGuarantor.Size = New System.Drawing.Size(594, 24)
        Me.lciRPGuarantor.Text = "Responsible Guarantor"
        Me.lciRPGuarantor.TextSize = New System.Drawing.Size(153, 13)
        Me.lciRPAttorney.Control = Me.lupRPAttorney
        Me.lciRPAttorney.Location = New System.Drawing.Point(0, 216)
        Me.lciRPAttorney.Name = "lciRPAttorney"
        Me.lciRPAttorney.Size = New System.Drawing.Size(496, 24)
        Me.lciRPAttorney.Text = "Responsible Attorney"
        Me.lciRPAttorney.TextSize = New System.Drawing.Size(153, 13)
        Me.lciRPEmployer.Control = Me.lupRPEmployer
        Me.lciRPEmployer.Location = New System.Drawing.Point(496, 216)
        Me.lciRPEmployer.Name = "lciRPEmployer"
        Me.lciRPEmployer.Size = New System.Drawing.Size(594, 24)
        Me.lciRPEmployer.Text = "Responsible Employer"
        Me.lciRPEmployer.TextSize = New System.Drawing.Size(153, 13)
        Me.lcgCommonItems.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciQCode, Me.lciInitialDate, Me.lciCaseCoPay, Me.lciAutoBill, Me.lciCaseDescription, Me.EmptySpaceItem1, Me.lciCaseExpirationDate})
        Me.lcgCommonItems.Location = New System.Drawing.Point(0, 0)
        Me.lcgCommonItems.Name = "lcgCommonItems"
        Me.lcgCommonItems.Size = New System.Drawing.Size(1114, 94)
        Me.lcgCommonItems.Text = "Common Fields"
        Me.lciQCode.Control = Me.txtQCode
        Me.lciQCode.Location = New System.Drawing.Point(0, 0)
        Me.lciQCode.Name = "lciQCode"
        Me.lciQCode.Size = New System.Drawing.Size(339, 24)
        Me.lciQCode.Text = "Case Quick Code"
        Me.lciQCode.TextSize = New System.Drawing.Size(153, 13)
        Me.lciInitialDate.Control = Me.dtpCaseInitialDate
        Me.lciInitialDate.Location = New System.Drawing.Point(0, 24)
        Me.lciInitialDate.Name = "lciInitialDate"
        Me.lciInitialDate.Size = New System.Drawing.Size(339, 26)
        Me.lciInitialDate.Text = "Initial Date"
        Me.lciInitialDate.TextSize = New System.Drawing.Size(153, 13)
        Me.lciCaseCoPay.Control = Me.txtCaseCoPay
        Me.lciCaseCoPay.Location = New System.Drawing.Point(738, 24)
        Me.lciCaseCoPay.Name = "lciCaseCoPay"
        Me.lciCaseCoPay.Size = New System.Drawing.Size(213, 26)
        Me.lciCaseCoPay.Text = "Co-Pay"
        Me.lciCaseCoPay.TextSize = New System.Drawing.Size(153, 13)
        Me.lciAutoBill.Control = Me.ckAutoBill
        Me.lciAutoBill.Location = New System.Drawing.Point(968, 0)
        Me.lciAutoBill.Name = "lciAutoBill"
        Me.lciAutoBill.Size = New System.Drawing.Size(122, 24)
        Me.lciAutoBill.TextVisible = False
        Me.lciCaseDescription.Control = Me.txtCaseDescription
        Me.lciCaseDescription.Location = New System.Drawing.Point(339, 0)
        Me.lciCaseDescription.Name = "lciCaseDescription"
        Me.lciCaseDescription.Size = New System.Drawing.Size(629, 24)
        Me.lciCaseDescription.Text = "Case Description"
        Me.lciCaseDescription.TextSize = New System.Drawing.Size(153, 13)
        Me.EmptySpaceItem1.Location = New System.Drawing.Point(951, 24)
        Me.EmptySpaceItem1.Name = "EmptySpaceItem1"
        Me.EmptySpaceItem1.Size = New System.Drawing.Size(139, 26)
        Me.lciCaseExpirationDate.Control = Me.dtpCaseExpirationDate
        Me.lciCaseExpirationDate.Location = New System.Drawing.Point(339, 24)
        Me.lciCaseExpirationDate.Name = "lciCaseExpirationDate"
        Me.lciCaseExpirationDate.Size = New System.Drawing.Size(399, 26)
        Me.lciCaseExpirationDate.Text = "Expiration Date"
        Me.lciCaseExpirationDate.TextSize = New System.Drawing.Size(153, 13)
        Me.LayoutControlItem1.Control = Me.cmdSave
        Me.LayoutControlItem1.Location = New System.Drawing.Point(782, 882)
        Me.LayoutControlItem1.Name = "LayoutControlItem1"
        Me.LayoutControlItem1.Size = New System.Drawing.Size(332, 26)
        Me.LayoutControlItem1.TextVisible = False
        Me.LayoutControlItem2.Control = Me.cmdCancel
        Me.LayoutControlItem2.Location = New System.Drawing.Point(0, 882)
        Me.LayoutControlItem2.Name = "LayoutControlItem2"
        Me.LayoutControlItem2.Size = New System.Drawing.Size(352, 26)
        Me.LayoutControlItem2.TextVisible = False
        Me.EmptySpaceItem2.Location = New System.Drawing.Point(352, 882)
        Me.EmptySpaceItem2.Name = "EmptySpaceItem2"
        Me.EmptySpaceItem2.Size = New System.Drawing.Size(430, 26)
        Me.GridView12.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridView12.Name = "GridView12"
        Me.GridView12.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridView12.OptionsView.ShowGroupPanel = False
        Me.GridView11.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridView11.Name = "GridView11"
        Me.GridView11.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridView11.OptionsView.ShowGroupPanel = False
        Me.GridView10.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridView10.Name = "GridView10"
        Me.GridView10.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridView10.OptionsView.ShowGroupPanel = False
        Me.GridView9.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridView9.Name = "GridView9"
        Me.GridView9.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridView9.OptionsView.ShowGroupPanel = False
        Me.GridView8.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridView8.Name = "GridView8"
        Me.GridView8.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridView8.OptionsView.ShowGroupPanel = False
        Me.GridView7.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridView7.Name = "GridView7"
        Me.GridView7.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridView7.OptionsView.ShowGroupPanel = False
        Me.GridView6.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridView6.Name = "GridView6"
        Me.GridView6.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridView6.OptionsView.ShowGroupPanel = False
        Me.GridView5.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridView5.Name = "GridView5"
        Me.GridView5.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridView5.OptionsView.ShowGroupPanel = False
        Me.GridView4.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridView4.Name = "GridView4"
        Me.GridView4.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridView4.OptionsView.ShowGroupPanel = False
        Me.SearchLookUpEdit8View.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.SearchLookUpEdit8View.Name = "SearchLookUpEdit8View"
        Me.SearchLookUpEdit8View.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.SearchLookUpEdit8View.OptionsView.ShowGroupPanel = False
        Me.SearchLookUpEdit7View.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.SearchLookUpEdit7View.Name = "SearchLookUpEdit7View"
        Me.SearchLookUpEdit7View.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.SearchLookUpEdit7View.OptionsView.ShowGroupPanel = False
        Me.SearchLookUpEdit6View.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.SearchLookUpEdit6View.Name = "SearchLookUpEdit6View"
        Me.SearchLookUpEdit6View.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.SearchLookUpEdit6View.OptionsView.ShowGroupPanel = False
        Me.SearchLookUpEdit5View.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.SearchLookUpEdit5View.Name = "SearchLookUpEdit5View"
        Me.SearchLookUpEdit5View.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.SearchLookUpEdit5View.OptionsView.ShowGroupPanel = False
        Me.SearchLookUpEdit4View.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.SearchLookUpEdit4View.Name = "SearchLookUpEdit4View"
        Me.SearchLookUpEdit4View.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.SearchLookUpEdit4View.OptionsView.ShowGroupPanel = False
        Me.SearchLookUpEdit3View.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.SearchLookUpEdit3View.Name = "SearchLookUpEdit3View"
        Me.SearchLookUpEdit3View.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.SearchLookUpEdit3View.OptionsView.ShowGroupPanel = False
        Me.GridView3.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridView3.Name = "GridView3"
        Me.GridView3.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridView3.OptionsView.ShowGroupPanel = False
        Me.GridView2.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridView2.Name = "GridView2"
        Me.GridView2.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridView2.OptionsView.ShowGroupPanel = False
        Me.SearchLookUpEdit2View.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.SearchLookUpEdit2View.Name = "SearchLookUpEdit2View"
        Me.SearchLookUpEdit2View.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.SearchLookUpEdit2View.OptionsView.ShowGroupPanel = False
        Me.GridView1.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridView1.OptionsView.ShowGroupPanel = False
        Me.SearchLookUpEdit1View.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.SearchLookUpEdit1View.Name = "SearchLookUpEdit1View"
        Me.SearchLookUpEdit1View.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.SearchLookUpEdit1View.OptionsView.ShowGroupPanel = False
        Me.GridView71.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridView71.Name = "GridView71"
        Me.GridView71.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridView71.OptionsView.ShowGroupPanel = False
        Me.GridView81.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridView81.Name = "GridView81"
        Me.GridView81.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridView81.OptionsView.ShowGroupPanel = False
        Me.GridView811.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridView811.Name = "GridView811"
        Me.GridView811.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridView811.OptionsView.ShowGroupPanel = False
        Me.GridView711.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridView711.Name = "GridView711"
        Me.GridView711.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridView711.OptionsView.ShowGroupPanel = False
        Me.SearchLookUpEdit4View1.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.SearchLookUpEdit4View1.Name = "SearchLookUpEdit4View1"
        Me.SearchLookUpEdit4View1.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.SearchLookUpEdit4View1.OptionsView.ShowGroupPanel = False
        Me.SearchLookUpEdit4View2.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.SearchLookUpEdit4View2.Name = "SearchLookUpEdit4View2"
        Me.SearchLookUpEdit4View2.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.SearchLookUpEdit4View2.OptionsView.ShowGroupPanel = False
        Me.SearchLookUpEdit4View3.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.SearchLookUpEdit4View3.Name = "SearchLookUpEdit4View3"
        Me.SearchLookUpEdit4View3.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.SearchLookUpEdit4View3.OptionsView.ShowGroupPanel = False
        Me.tmrGo.Interval = 1
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1175, 916)
        Me.Controls.Add(Me.LayoutControlCase)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frmCase"
        Me.Text = "Quick Edit Case"
        CType(Me.LayoutControlCase, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControlCase.ResumeLayout(False)
        Me.ToolStrip3.ResumeLayout(False)
        Me.ToolStrip3.PerformLayout()
        CType(Me.flxMedicalHistory, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.flxMedications, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lupCaseReferringPatient.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpCaseReferringReferralDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpCaseReferringReferralDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpCasePCPDLS.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpCasePCPDLS.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpCasePCPDNV.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpCasePCPDNV.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpCaseReferringDNV.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpCaseReferringDNV.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpCaseReferringDateLastSeen.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpCaseReferringDateLastSeen.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpCasePCPReferralDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpCasePCPReferralDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.txtCaseChiefComplaint.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCaseDescription.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCaseCoPay.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCaseCause.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpCaseInitialDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpCaseInitialDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCaseExternalID.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCasePrimaryID.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpCasePrimaryExpiration.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpCasePrimaryExpiration.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCasePrimaryGroupName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpCasePrimaryIssueDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpCasePrimaryIssueDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCasePrimaryAuth.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCasePrimaryGroupID.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lupCasePrimaryInsType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboCasePrimarySubscriberRelationship.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lupCasePrimarySubscriberPatient.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lupCasePrimaryInsurance.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboCasePrimarySubscriberIs.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboCasePrimaryPlan.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCasePrimaryClaimNumber.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkCasePrimaryAutoBill.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboCasePrimaryAcceptAssignment.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lupCasePrimarySubscriberGuarantor.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpCaseSecondaryExpiration.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpCaseSecondaryExpiration.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCaseSecondaryAuth.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCaseSecondaryGroupID.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCaseSecondaryClaimNumber.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpCaseSecondaryIssueDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpCaseSecondaryIssueDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lupCaseSecondaryInsType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lupCaseSecondaryIns.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboCaseSecondarySubscriberRelationship.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lupCaseSecondarySubscriberGuarantor.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkCaseSecondaryAutoBill.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboCaseSecondaryPlan.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCaseSecondaryID.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCaseSecondaryGroupName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboCaseSecondaryAcceptAssignment.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboCaseSecondarySubscriberIs.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lupCaseSecondarySubscriberPatient.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lupCaseMSPReason.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lupCaseTertiaryIns.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCaseTertiaryID.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkCaseTertiaryAutoBill.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCaseTertiaryGroupID.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpCaseTertiaryExpiration.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpCaseTertiaryExpiration.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCaseTertiaryAuth.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpCaseTertiaryIssueDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpCaseTertiaryIssueDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lupCaseTertiarySubscriberGuarantor.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCaseTertiaryClaimNumber.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboCaseTertiaryPlan.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboCaseTertiaryAcceptAssignment.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboCaseTertiarySubscriberIs.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboCaseTertiarySubscriberRelationship.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lupCaseTertiarySubscriberPatient.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lupCaseTertiaryInsType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCaseTertiaryGroupName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lupArStatusCode.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ckAutoBill.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.flxDxCodes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.flxCaseClaimDates, System.ComponentModel.ISupportInitialize).EndInit()
        Me.splitAuths.Panel1.ResumeLayout(False)
        Me.splitAuths.Panel2.ResumeLayout(False)
        CType(Me.splitAuths, System.ComponentModel.ISupportInitialize).EndInit()
        Me.splitAuths.ResumeLayout(False)
        CType(Me.flxAuth, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlAuthDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControlAuthDetails.ResumeLayout(False)
        CType(Me.txtAuthNumber.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAuthNote.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpAuthExpires.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpAuthExpires.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.udAuthVisitsAllowed.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboAuthInsurance.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAuthAllowedAmount.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAuthAmountUsed.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAuthAmountRemaining.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAuthVisitsUsed.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAuthVisitsRemaining.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAuthBillingsUsed.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAuthBillingsRemaining.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAuthApptsRemaining.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAuthApptsUsed.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Root, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciAuthNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciAuthNote, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciAuthInsurance, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciAuthExpires, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciAuthAllowedAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciVisitsAllowed, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciAuthVisitsUsed, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciAuthVisitsRemaining, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciAuthApptsRemaining, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciAuthApptsUsed, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciAuthBillingsUsed, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciAuthBillingsRemaining, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciAuthAmountUsed, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciAuthAmountRemaining, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciAuthCancel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciAuthOK, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lupCaseAttorney.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lupCaseReferringProvider.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lupCaseSupervisingProvider.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lupCasePCP.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lupCaseoperatingProvider.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lupCasePurchasedServiceProvider.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lupCaseOrderingProvider.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lupCaseEmployer.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lupCaseDefaultProvider.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lupCaseFacility.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboCaseReturnToWorkType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.udCaseMonthsTreated.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCaseBirthWeight.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboCaseBirthWeightUnits.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkCaseFamilyPlanning.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboCaseStudentStatus.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboCaseAccidentType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCaseAccidentState.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCaseBillingCategoryCode.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCaseSurgicalProcedure.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpCaseLastVisit.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpCaseLastVisit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboCaseSpecialProgramCode.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboCaseBenefitsAssignmentIndicator.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboCaseReleaseOfInformationAuthorized.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboEPSDT.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboCaseEmploymentStatus.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpCaseSurgeryDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpCaseSurgeryDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tknCaseSpinalConditionCodes.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpDateOfDeath.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpDateOfDeath.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboCaseResponsibleParty.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lupRPPatient.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lupRPGuarantor.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lupRPAttorney.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtGuardian.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lupRPEmployer.Properties, System.ComponentModel.ISupportInitialize).EndInit()
    End Sub
End Class
