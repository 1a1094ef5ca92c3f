Partial Class frmCase
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart5()
        Dim EditorButtonImageOptions1 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject2 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject3 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject4 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions2 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject5 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject6 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject7 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject8 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions3 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject9 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject10 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject11 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject12 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions4 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject13 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject14 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject15 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject16 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim ButtonImageOptions1 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Dim ButtonImageOptions2 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Dim ButtonImageOptions3 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Dim ButtonImageOptions4 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Dim ButtonImageOptions5 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Dim ButtonImageOptions6 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Dim ButtonImageOptions7 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Dim ButtonImageOptions8 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        lupCaseFacility.TabIndex = 27
        Me.cboCaseReturnToWorkType.EnterMoveNextControl = True
        Me.cboCaseReturnToWorkType.Location = New System.Drawing.Point(193, 738)
        Me.cboCaseReturnToWorkType.Name = "cboCaseReturnToWorkType"
        Me.cboCaseReturnToWorkType.Properties.AllowMouseWheel = False
        Me.cboCaseReturnToWorkType.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Clear)})
        Me.cboCaseReturnToWorkType.Properties.Items.AddRange(New Object() {"Conditional", "Limited", "No Return"})
        Me.cboCaseReturnToWorkType.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboCaseReturnToWorkType.Size = New System.Drawing.Size(285, 20)
        Me.cboCaseReturnToWorkType.StyleController = Me.LayoutControlCase
        Me.cboCaseReturnToWorkType.TabIndex = 1
        Me.udCaseMonthsTreated.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.udCaseMonthsTreated.EnterMoveNextControl = True
        Me.udCaseMonthsTreated.Location = New System.Drawing.Point(639, 714)
        Me.udCaseMonthsTreated.Name = "udCaseMonthsTreated"
        Me.udCaseMonthsTreated.Properties.AllowMouseWheel = False
        Me.udCaseMonthsTreated.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Clear)})
        Me.udCaseMonthsTreated.Size = New System.Drawing.Size(483, 20)
        Me.udCaseMonthsTreated.StyleController = Me.LayoutControlCase
        Me.udCaseMonthsTreated.TabIndex = 1
        Me.txtCaseBirthWeight.EnterMoveNextControl = True
        Me.txtCaseBirthWeight.Location = New System.Drawing.Point(193, 762)
        Me.txtCaseBirthWeight.Name = "txtCaseBirthWeight"
        Me.txtCaseBirthWeight.Size = New System.Drawing.Size(285, 20)
        Me.txtCaseBirthWeight.StyleController = Me.LayoutControlCase
        Me.txtCaseBirthWeight.TabIndex = 1
        Me.cboCaseBirthWeightUnits.EnterMoveNextControl = True
        Me.cboCaseBirthWeightUnits.Location = New System.Drawing.Point(639, 762)
        Me.cboCaseBirthWeightUnits.Name = "cboCaseBirthWeightUnits"
        Me.cboCaseBirthWeightUnits.Properties.AllowMouseWheel = False
        Me.cboCaseBirthWeightUnits.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Clear)})
        Me.cboCaseBirthWeightUnits.Properties.Items.AddRange(New Object() {"Grams", "Pounds"})
        Me.cboCaseBirthWeightUnits.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboCaseBirthWeightUnits.Size = New System.Drawing.Size(126, 20)
        Me.cboCaseBirthWeightUnits.StyleController = Me.LayoutControlCase
        Me.cboCaseBirthWeightUnits.TabIndex = 1
        Me.chkCaseFamilyPlanning.EnterMoveNextControl = True
        Me.chkCaseFamilyPlanning.Location = New System.Drawing.Point(482, 642)
        Me.chkCaseFamilyPlanning.Name = "chkCaseFamilyPlanning"
        Me.chkCaseFamilyPlanning.Properties.Caption = "Family Planning"
        Me.chkCaseFamilyPlanning.Size = New System.Drawing.Size(640, 20)
        Me.chkCaseFamilyPlanning.StyleController = Me.LayoutControlCase
        Me.chkCaseFamilyPlanning.TabIndex = 1
        Me.cboCaseStudentStatus.EnterMoveNextControl = True
        Me.cboCaseStudentStatus.Location = New System.Drawing.Point(639, 666)
        Me.cboCaseStudentStatus.Name = "cboCaseStudentStatus"
        Me.cboCaseStudentStatus.Properties.AllowMouseWheel = False
        Me.cboCaseStudentStatus.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Clear)})
        Me.cboCaseStudentStatus.Properties.Items.AddRange(New Object() {"Full Time", "Part Time"})
        Me.cboCaseStudentStatus.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboCaseStudentStatus.Size = New System.Drawing.Size(483, 20)
        Me.cboCaseStudentStatus.StyleController = Me.LayoutControlCase
        Me.cboCaseStudentStatus.TabIndex = 1
        Me.cboCaseAccidentType.EnterMoveNextControl = True
        Me.cboCaseAccidentType.Location = New System.Drawing.Point(193, 690)
        Me.cboCaseAccidentType.Name = "cboCaseAccidentType"
        Me.cboCaseAccidentType.Properties.AllowMouseWheel = False
        Me.cboCaseAccidentType.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Clear)})
        Me.cboCaseAccidentType.Properties.Items.AddRange(New Object() {"Auto", "Other"})
        Me.cboCaseAccidentType.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboCaseAccidentType.Size = New System.Drawing.Size(285, 20)
        Me.cboCaseAccidentType.StyleController = Me.LayoutControlCase
        Me.cboCaseAccidentType.TabIndex = 1
        Me.txtCaseAccidentState.EnterMoveNextControl = True
        Me.txtCaseAccidentState.Location = New System.Drawing.Point(639, 690)
        Me.txtCaseAccidentState.Name = "txtCaseAccidentState"
        Me.txtCaseAccidentState.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCaseAccidentState.Properties.MaxLength = 2
        Me.txtCaseAccidentState.Size = New System.Drawing.Size(483, 20)
        Me.txtCaseAccidentState.StyleController = Me.LayoutControlCase
        Me.txtCaseAccidentState.TabIndex = 1
        Me.txtCaseBillingCategoryCode.EnterMoveNextControl = True
        Me.txtCaseBillingCategoryCode.Location = New System.Drawing.Point(193, 788)
        Me.txtCaseBillingCategoryCode.Name = "txtCaseBillingCategoryCode"
        Me.txtCaseBillingCategoryCode.Properties.AllowMouseWheel = False
        Me.txtCaseBillingCategoryCode.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Options)})
        Me.txtCaseBillingCategoryCode.Size = New System.Drawing.Size(285, 20)
        Me.txtCaseBillingCategoryCode.StyleController = Me.LayoutControlCase
        Me.txtCaseBillingCategoryCode.TabIndex = 1
        Me.txtCaseSurgicalProcedure.EnterMoveNextControl = True
        Me.txtCaseSurgicalProcedure.Location = New System.Drawing.Point(639, 738)
        Me.txtCaseSurgicalProcedure.Name = "txtCaseSurgicalProcedure"
        Me.txtCaseSurgicalProcedure.Size = New System.Drawing.Size(483, 20)
        Me.txtCaseSurgicalProcedure.StyleController = Me.LayoutControlCase
        Me.txtCaseSurgicalProcedure.TabIndex = 1
        Me.dtpCaseLastVisit.EditValue = Nothing
        Me.dtpCaseLastVisit.EnterMoveNextControl = True
        Me.dtpCaseLastVisit.Location = New System.Drawing.Point(639, 788)
        Me.dtpCaseLastVisit.Name = "dtpCaseLastVisit"
        EditorButtonImageOptions1.Image = My.Resources.calendar
        Me.dtpCaseLastVisit.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo, "", -1, True, True, False, EditorButtonImageOptions1, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, SerializableAppearanceObject2, SerializableAppearanceObject3, SerializableAppearanceObject4, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.[Default])})
        Me.dtpCaseLastVisit.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Clear)})
        Me.dtpCaseLastVisit.Properties.MaskSettings.Set("mask", "d")
        Me.dtpCaseLastVisit.Size = New System.Drawing.Size(483, 22)
        Me.dtpCaseLastVisit.StyleController = Me.LayoutControlCase
        Me.dtpCaseLastVisit.TabIndex = 1
        Me.cboCaseSpecialProgramCode.EnterMoveNextControl = True
        Me.cboCaseSpecialProgramCode.Location = New System.Drawing.Point(193, 714)
        Me.cboCaseSpecialProgramCode.Name = "cboCaseSpecialProgramCode"
        Me.cboCaseSpecialProgramCode.Properties.AllowMouseWheel = False
        Me.cboCaseSpecialProgramCode.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Clear)})
        Me.cboCaseSpecialProgramCode.Properties.Items.AddRange(New Object() {"02 Physically Handicapped Children’s Program", "03 Special Federal Funding", "05 Disability", "09 Second Opinion or Surgery"})
        Me.cboCaseSpecialProgramCode.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboCaseSpecialProgramCode.Size = New System.Drawing.Size(285, 20)
        Me.cboCaseSpecialProgramCode.StyleController = Me.LayoutControlCase
        Me.cboCaseSpecialProgramCode.TabIndex = 1
        Me.cboCaseBenefitsAssignmentIndicator.EnterMoveNextControl = True
        Me.cboCaseBenefitsAssignmentIndicator.Location = New System.Drawing.Point(193, 618)
        Me.cboCaseBenefitsAssignmentIndicator.Name = "cboCaseBenefitsAssignmentIndicator"
        Me.cboCaseBenefitsAssignmentIndicator.Properties.AllowMouseWheel = False
        Me.cboCaseBenefitsAssignmentIndicator.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Clear)})
        Me.cboCaseBenefitsAssignmentIndicator.Properties.Items.AddRange(New Object() {"Y - Yes", "N - No", "W - Not Applicable/Refused"})
        Me.cboCaseBenefitsAssignmentIndicator.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboCaseBenefitsAssignmentIndicator.Size = New System.Drawing.Size(285, 20)
        Me.cboCaseBenefitsAssignmentIndicator.StyleController = Me.LayoutControlCase
        Me.cboCaseBenefitsAssignmentIndicator.TabIndex = 1
        Me.cboCaseReleaseOfInformationAuthorized.EnterMoveNextControl = True
        Me.cboCaseReleaseOfInformationAuthorized.Location = New System.Drawing.Point(639, 618)
        Me.cboCaseReleaseOfInformationAuthorized.Name = "cboCaseReleaseOfInformationAuthorized"
        Me.cboCaseReleaseOfInformationAuthorized.Properties.AllowMouseWheel = False
        Me.cboCaseReleaseOfInformationAuthorized.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Clear)})
        Me.cboCaseReleaseOfInformationAuthorized.Properties.Items.AddRange(New Object() {"Y = Yes, Provider has a signed statement on file", "I = Informed Consent to Release Medical Info"})
        Me.cboCaseReleaseOfInformationAuthorized.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboCaseReleaseOfInformationAuthorized.Size = New System.Drawing.Size(483, 20)
        Me.cboCaseReleaseOfInformationAuthorized.StyleController = Me.LayoutControlCase
        Me.cboCaseReleaseOfInformationAuthorized.TabIndex = 1
        Me.cboEPSDT.EnterMoveNextControl = True
        Me.cboEPSDT.Location = New System.Drawing.Point(193, 642)
        Me.cboEPSDT.Name = "cboEPSDT"
        Me.cboEPSDT.Properties.AllowMouseWheel = False
        Me.cboEPSDT.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Clear)})
        Me.cboEPSDT.Properties.Items.AddRange(New Object() {"AV = Available Not Used \ Patient Refused", "NU = Referral Not Given", "S2 = Under Treatment", "ST = New Services Requested"})
        Me.cboEPSDT.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboEPSDT.Size = New System.Drawing.Size(285, 20)
        Me.cboEPSDT.StyleController = Me.LayoutControlCase
        Me.cboEPSDT.TabIndex = 1
        Me.cboCaseEmploymentStatus.EnterMoveNextControl = True
        Me.cboCaseEmploymentStatus.Location = New System.Drawing.Point(193, 666)
        Me.cboCaseEmploymentStatus.Name = "cboCaseEmploymentStatus"
        Me.cboCaseEmploymentStatus.Properties.AllowMouseWheel = False
        Me.cboCaseEmploymentStatus.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Clear)})
        Me.cboCaseEmploymentStatus.Properties.Items.AddRange(New Object() {"Full Time", "Part Time", "Retired", "Not Employed"})
        Me.cboCaseEmploymentStatus.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboCaseEmploymentStatus.Size = New System.Drawing.Size(285, 20)
        Me.cboCaseEmploymentStatus.StyleController = Me.LayoutControlCase
        Me.cboCaseEmploymentStatus.TabIndex = 1
        Me.dtpCaseSurgeryDate.EditValue = Nothing
        Me.dtpCaseSurgeryDate.EnterMoveNextControl = True
        Me.dtpCaseSurgeryDate.Location = New System.Drawing.Point(838, 762)
        Me.dtpCaseSurgeryDate.Name = "dtpCaseSurgeryDate"
        EditorButtonImageOptions2.Image = My.Resources.calendar
        Me.dtpCaseSurgeryDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo, "", -1, True, True, False, EditorButtonImageOptions2, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject5, SerializableAppearanceObject6, SerializableAppearanceObject7, SerializableAppearanceObject8, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.[Default])})
        Me.dtpCaseSurgeryDate.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Clear)})
        Me.dtpCaseSurgeryDate.Properties.MaskSettings.Set("mask", "d")
        Me.dtpCaseSurgeryDate.Size = New System.Drawing.Size(284, 22)
        Me.dtpCaseSurgeryDate.StyleController = Me.LayoutControlCase
        Me.dtpCaseSurgeryDate.TabIndex = 1
        Me.tknCaseSpinalConditionCodes.EnterMoveNextControl = True
        Me.tknCaseSpinalConditionCodes.Location = New System.Drawing.Point(193, 814)
        Me.tknCaseSpinalConditionCodes.Name = "tknCaseSpinalConditionCodes"
        Me.tknCaseSpinalConditionCodes.Properties.Separators.AddRange(New String() {","})
        Me.tknCaseSpinalConditionCodes.Properties.Tokens.Add(New DevExpress.XtraEditors.TokenEditToken("Acute Condition", "A"))
        Me.tknCaseSpinalConditionCodes.Properties.Tokens.Add(New DevExpress.XtraEditors.TokenEditToken("Chronic Condition", "C"))
        Me.tknCaseSpinalConditionCodes.Properties.Tokens.Add(New DevExpress.XtraEditors.TokenEditToken("Non-acute", "D"))
        Me.tknCaseSpinalConditionCodes.Properties.Tokens.Add(New DevExpress.XtraEditors.TokenEditToken("Non-Life Threatening", "E"))
        Me.tknCaseSpinalConditionCodes.Properties.Tokens.Add(New DevExpress.XtraEditors.TokenEditToken("Routine", "F"))
        Me.tknCaseSpinalConditionCodes.Properties.Tokens.Add(New DevExpress.XtraEditors.TokenEditToken("Symptomatic", "G"))
        Me.tknCaseSpinalConditionCodes.Properties.Tokens.Add(New DevExpress.XtraEditors.TokenEditToken("Acute Manifestation of Chronic Conditon", "M"))
        Me.tknCaseSpinalConditionCodes.Size = New System.Drawing.Size(285, 20)
        Me.tknCaseSpinalConditionCodes.StyleController = Me.LayoutControlCase
        Me.tknCaseSpinalConditionCodes.TabIndex = 1
        Me.dtpDateOfDeath.EditValue = Nothing
        Me.dtpDateOfDeath.EnterMoveNextControl = True
        Me.dtpDateOfDeath.Location = New System.Drawing.Point(639, 814)
        Me.dtpDateOfDeath.Name = "dtpDateOfDeath"
        EditorButtonImageOptions3.Image = My.Resources.calendar
        Me.dtpDateOfDeath.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo, "", -1, True, True, False, EditorButtonImageOptions3, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject9, SerializableAppearanceObject10, SerializableAppearanceObject11, SerializableAppearanceObject12, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.[Default])})
        Me.dtpDateOfDeath.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Clear)})
        Me.dtpDateOfDeath.Properties.MaskSettings.Set("mask", "d")
        Me.dtpDateOfDeath.Size = New System.Drawing.Size(483, 22)
        Me.dtpDateOfDeath.StyleController = Me.LayoutControlCase
        Me.dtpDateOfDeath.TabIndex = 1
        Me.cboCaseResponsibleParty.EnterMoveNextControl = True
        Me.cboCaseResponsibleParty.Location = New System.Drawing.Point(689, 786)
        Me.cboCaseResponsibleParty.Name = "cboCaseResponsibleParty"
        Me.cboCaseResponsibleParty.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Clear)})
        Me.cboCaseResponsibleParty.Properties.Items.AddRange(New Object() {"Self", "Another Patient", "Guarantor", "Attorney", "Employer"})
        Me.cboCaseResponsibleParty.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboCaseResponsibleParty.Size = New System.Drawing.Size(433, 20)
        Me.cboCaseResponsibleParty.StyleController = Me.LayoutControlCase
        Me.cboCaseResponsibleParty.TabIndex = 39
        Me.lupRPPatient.EnterMoveNextControl = True
        Me.lupRPPatient.FriendlyName = "Responsible Patient"
        Me.lupRPPatient.Location = New System.Drawing.Point(193, 810)
        Me.lupRPPatient.Name = "lupRPPatient"
        Me.lupRPPatient.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Options)})
        Me.lupRPPatient.Properties.NullText = ""
        Me.lupRPPatient.RefreshDataSourceAction = Nothing
        Me.lupRPPatient.SearchColumns = New String() {"QCODE", "DISPLAY_NAME"}
        Me.lupRPPatient.ShowEditButton = False
        Me.lupRPPatient.ShowInsertButton = False
        Me.lupRPPatient.Size = New System.Drawing.Size(335, 20)
        Me.lupRPPatient.StyleController = Me.LayoutControlCase
        Me.lupRPPatient.TabIndex = 40
        Me.lupRPGuarantor.EnterMoveNextControl = True
        Me.lupRPGuarantor.FriendlyName = "Responsible Guarantor"
        Me.lupRPGuarantor.Location = New System.Drawing.Point(689, 810)
        Me.lupRPGuarantor.Name = "lupRPGuarantor"
        Me.lupRPGuarantor.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Options)})
        Me.lupRPGuarantor.Properties.NullText = ""
        Me.lupRPGuarantor.RefreshDataSourceAction = Nothing
        Me.lupRPGuarantor.SearchColumns = New String() {"QCODE", "DISPLAY_NAME"}
        Me.lupRPGuarantor.ShowEditButton = False
        Me.lupRPGuarantor.ShowInsertButton = False
        Me.lupRPGuarantor.Size = New System.Drawing.Size(433, 20)
        Me.lupRPGuarantor.StyleController = Me.LayoutControlCase
        Me.lupRPGuarantor.TabIndex = 41
        Me.lupRPAttorney.EnterMoveNextControl = True
        Me.lupRPAttorney.FriendlyName = "Responsible Attorney"
        Me.lupRPAttorney.Location = New System.Drawing.Point(193, 834)
        Me.lupRPAttorney.Name = "lupRPAttorney"
        Me.lupRPAttorney.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Options)})
        Me.lupRPAttorney.Properties.NullText = ""
        Me.lupRPAttorney.RefreshDataSourceAction = Nothing
        Me.lupRPAttorney.SearchColumns = New String() {"QCODE", "DISPLAY_NAME"}
        Me.lupRPAttorney.ShowEditButton = False
        Me.lupRPAttorney.ShowInsertButton = False
        Me.lupRPAttorney.Size = New System.Drawing.Size(335, 20)
        Me.lupRPAttorney.StyleController = Me.LayoutControlCase
        Me.lupRPAttorney.TabIndex = 42
        Me.txtGuardian.EnterMoveNextControl = True
        Me.txtGuardian.Location = New System.Drawing.Point(193, 786)
        Me.txtGuardian.Name = "txtGuardian"
        Me.txtGuardian.Size = New System.Drawing.Size(335, 20)
        Me.txtGuardian.StyleController = Me.LayoutControlCase
        Me.txtGuardian.TabIndex = 38
        Me.lupRPEmployer.EnterMoveNextControl = True
        Me.lupRPEmployer.FriendlyName = "Responsible Employer"
        Me.lupRPEmployer.Location = New System.Drawing.Point(689, 834)
        Me.lupRPEmployer.Name = "lupRPEmployer"
        Me.lupRPEmployer.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Options)})
        Me.lupRPEmployer.Properties.NullText = ""
        Me.lupRPEmployer.RefreshDataSourceAction = Nothing
        Me.lupRPEmployer.SearchColumns = New String() {"QCODE", "DISPLAY_NAME"}
        Me.lupRPEmployer.ShowEditButton = False
        Me.lupRPEmployer.ShowInsertButton = False
        Me.lupRPEmployer.Size = New System.Drawing.Size(433, 20)
        Me.lupRPEmployer.StyleController = Me.LayoutControlCase
        Me.lupRPEmployer.TabIndex = 43
        Me.cmdSave.Location = New System.Drawing.Point(806, 870)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(328, 22)
        Me.cmdSave.StyleController = Me.LayoutControlCase
        Me.cmdSave.TabIndex = 1
        Me.cmdSave.TabStop = False
        Me.cmdSave.Text = "Save"
        Me.txtQCode.EnterMoveNextControl = True
        Me.txtQCode.Location = New System.Drawing.Point(193, 20)
        Me.txtQCode.Name = "txtQCode"
        Me.txtQCode.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtQCode.Properties.MaskSettings.Set("MaskManagerType", GetType(DevExpress.Data.Mask.RegularMaskManager))
        Me.txtQCode.Properties.MaskSettings.Set("MaskManagerSignature", "ignoreMaskBlank=True")
        Me.txtQCode.Properties.MaskSettings.Set("mask", "[A-Z0-9\-]*")
        Me.txtQCode.Properties.MaxLength = 20
        Me.txtQCode.Size = New System.Drawing.Size(178, 20)
        Me.txtQCode.StyleController = Me.LayoutControlCase
        Me.txtQCode.TabIndex = 0
        Me.cmdCancel.Location = New System.Drawing.Point(24, 870)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(348, 22)
        Me.cmdCancel.StyleController = Me.LayoutControlCase
        Me.cmdCancel.TabIndex = 44
        Me.cmdCancel.Text = "Cancel"
        Me.txtCaseTertiaryInsName.Enabled = False
        Me.txtCaseTertiaryInsName.Location = New System.Drawing.Point(644, 116)
        Me.txtCaseTertiaryInsName.Name = "txtCaseTertiaryInsName"
        Me.txtCaseTertiaryInsName.Properties.ReadOnly = True
        Me.txtCaseTertiaryInsName.Size = New System.Drawing.Size(263, 20)
        Me.txtCaseTertiaryInsName.StyleController = Me.LayoutControlCase
        Me.txtCaseTertiaryInsName.TabIndex = 1
        Me.txtCaseTertiaryInsName.TabStop = False
        Me.txtCaseSecondaryInsuranceName.Enabled = False
        Me.txtCaseSecondaryInsuranceName.Location = New System.Drawing.Point(648, 116)
        Me.txtCaseSecondaryInsuranceName.Name = "txtCaseSecondaryInsuranceName"
        Me.txtCaseSecondaryInsuranceName.Properties.ReadOnly = True
        Me.txtCaseSecondaryInsuranceName.Size = New System.Drawing.Size(246, 20)
        Me.txtCaseSecondaryInsuranceName.StyleController = Me.LayoutControlCase
        Me.txtCaseSecondaryInsuranceName.TabIndex = 1
        Me.txtCaseSecondaryInsuranceName.TabStop = False
        Me.txtCasePrimaryInsuranceName.Enabled = False
        Me.txtCasePrimaryInsuranceName.Location = New System.Drawing.Point(666, 116)
        Me.txtCasePrimaryInsuranceName.Name = "txtCasePrimaryInsuranceName"
        Me.txtCasePrimaryInsuranceName.Properties.ReadOnly = True
        Me.txtCasePrimaryInsuranceName.Size = New System.Drawing.Size(309, 20)
        Me.txtCasePrimaryInsuranceName.StyleController = Me.LayoutControlCase
        Me.txtCasePrimaryInsuranceName.TabIndex = 1
        Me.txtCasePrimaryInsuranceName.TabStop = False
        Me.dtpCaseExpirationDate.EditValue = Nothing
        Me.dtpCaseExpirationDate.Location = New System.Drawing.Point(532, 44)
        Me.dtpCaseExpirationDate.Name = "dtpCaseExpirationDate"
        EditorButtonImageOptions4.Image = My.Resources.calendar
        Me.dtpCaseExpirationDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo, "", -1, True, True, False, EditorButtonImageOptions4, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject13, SerializableAppearanceObject14, SerializableAppearanceObject15, SerializableAppearanceObject16, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.[Default])})
        Me.dtpCaseExpirationDate.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Clear)})
        Me.dtpCaseExpirationDate.Size = New System.Drawing.Size(238, 22)
        Me.dtpCaseExpirationDate.StyleController = Me.LayoutControlCase
        Me.dtpCaseExpirationDate.TabIndex = 5
        Me.lcgClinical.ExpandOnDoubleClick = True
        Me.lcgClinical.HeaderButtonsLocation = DevExpress.Utils.GroupElementLocation.AfterText
        Me.lcgClinical.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lcgMedicalHistory, Me.lcgMedications, Me.lciReferringPatient, Me.lciDateReferred, Me.lciCasePCPDLS, Me.lciCasePCPDNV, Me.lciCaseReferringDNV, Me.lciDateLastSeen, Me.lciCasePCPReferralDate, Me.lcgVisitHx})
        Me.lcgClinical.Location = New System.Drawing.Point(0, 3061)
        Me.lcgClinical.Name = "lcgClinical"
        Me.lcgClinical.Size = New System.Drawing.Size(864, 899)
        Me.lcgClinical.Text = "Clinical"
        Me.lcgMedicalHistory.CustomHeaderButtons.AddRange(New DevExpress.XtraEditors.ButtonPanel.IBaseButton() {New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("Add", True, ButtonImageOptions1, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "", -1, True, Nothing, True, False, True, Nothing, -1), New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("Remove", True, ButtonImageOptions2, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "", -1, True, Nothing, True, False, True, Nothing, -1), New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("Move Up", True, ButtonImageOptions3, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "", -1, True, Nothing, True, False, True, Nothing, -1), New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("Move Down", True, ButtonImageOptions4, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "", -1, True, Nothing, True, False, True, Nothing, -1)})
        Me.lcgMedicalHistory.ExpandOnDoubleClick = True
        Me.lcgMedicalHistory.HeaderButtonsLocation = DevExpress.Utils.GroupElementLocation.AfterText
        Me.lcgMedicalHistory.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciMedicalHx})
        Me.lcgMedicalHistory.Location = New System.Drawing.Point(0, 102)
        Me.lcgMedicalHistory.Name = "lcgMedicalHistory"
        Me.lcgMedicalHistory.Size = New System.Drawing.Size(840, 198)
        Me.lcgMedicalHistory.Text = "Medical History"
        Me.lciMedicalHx.Control = Me.flxMedicalHistory
        Me.lciMedicalHx.Location = New System.Drawing.Point(0, 0)
        Me.lciMedicalHx.MinSize = New System.Drawing.Size(104, 150)
        Me.lciMedicalHx.Name = "lciMedicalHx"
        Me.lciMedicalHx.Size = New System.Drawing.Size(814, 151)
        Me.lciMedicalHx.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.lciMedicalHx.Text = "Medical History"
        Me.lciMedicalHx.TextVisible = False
        Me.lcgMedications.CustomHeaderButtons.AddRange(New DevExpress.XtraEditors.ButtonPanel.IBaseButton() {New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("Add", True, ButtonImageOptions5, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "", -1, True, Nothing, True, False, True, Nothing, -1), New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("Remove", True, ButtonImageOptions6, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "", -1, True, Nothing, True, False, True, Nothing, -1), New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("Move Up", True, ButtonImageOptions7, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "", -1, True, Nothing, True, False, True, Nothing, -1), New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("Move Down", True, ButtonImageOptions8, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "", -1, True, Nothing, True, False, True, Nothing, -1)})
        Me.lcgMedications.ExpandOnDoubleClick = True
        Me.lcgMedications.HeaderButtonsLocation = DevExpress.Utils.GroupElementLocation.AfterText
        Me.lcgMedications.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciMedications})
        Me.lcgMedications.Location = New System.Drawing.Point(0, 300)
        Me.lcgMedications.Name = "lcgMedications"
        Me.lcgMedications.Size = New System.Drawing.Size(840, 227)
        Me.lcgMedications.Text = "Medications"
        Me.lciMedications.Control = Me.flxMedications
        Me.lciMedications.Location = New System.Drawing.Point(0, 0)
        Me.lciMedications.MinSize = New System.Drawing.Size(269, 180)
        Me.lciMedications.Name = "lciMedications"
        Me.lciMedications.Size = New System.Drawing.Size(814, 180)
        Me.lciMedications.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.lciMedications.Text = "Medications"
        Me.lciMedications.TextVisible = False
        Me.lciReferringPatient.Control = Me.lupCaseReferringPatient
        Me.lciReferringPatient.Location = New System.Drawing.Point(0, 78)
        Me.lciReferringPatient.Name = "lciReferringPatient"
        Me.lciReferringPatient.Size = New System.Drawing.Size(840, 24)
        Me.lciReferringPatient.Text = "Referring Patient"
        Me.lciReferringPatient.TextSize = New System.Drawing.Size(132, 13)
        Me.lciDateReferred.Control = Me.dtpCaseReferringReferralDate
        Me.lciDateReferred.Location = New System.Drawing.Point(418, 52)
        Me.lciDateReferred.Name = "lciDateReferred"
        Me.lciDateReferred.Size = New System.Drawing.Size(422, 26)
        Me.lciDateReferred.Text = "Referring Date Referred"
        Me.lciDateReferred.TextSize = New System.Drawing.Size(132, 13)
        Me.lciCasePCPDLS.Control = Me.dtpCasePCPDLS
        Me.lciCasePCPDLS.Location = New System.Drawing.Point(0, 26)
        Me.lciCasePCPDLS.Name = "lciCasePCPDLS"
        Me.lciCasePCPDLS.Size = New System.Drawing.Size(418, 26)
        Me.lciCasePCPDLS.Text = "PCP Date Last Seen"
        Me.lciCasePCPDLS.TextSize = New System.Drawing.Size(132, 13)
        Me.lciCasePCPDNV.Control = Me.dtpCasePCPDNV
        Me.lciCasePCPDNV.Location = New System.Drawing.Point(0, 0)
        Me.lciCasePCPDNV.Name = "lciCasePCPDNV"
        Me.lciCasePCPDNV.Size = New System.Drawing.Size(418, 26)
        Me.lciCasePCPDNV.Text = "PCP Date of Next Visit"
        Me.lciCasePCPDNV.TextSize = New System.Drawing.Size(132, 13)
        Me.lciCaseReferringDNV.Control = Me.dtpCaseReferringDNV
        Me.lciCaseReferringDNV.Location = New System.Drawing.Point(418, 0)
        Me.lciCaseReferringDNV.Name = "lciCaseReferringDNV"
        Me.lciCaseReferringDNV.Size = New System.Drawing.Size(422, 26)
        Me.lciCaseReferringDNV.Text = "Referring Date of Next Visit"
        Me.lciCaseReferringDNV.TextSize = New System.Drawing.Size(132, 13)
        Me.lciDateLastSeen.Control = Me.dtpCaseReferringDateLastSeen
        Me.lciDateLastSeen.Location = New System.Drawing.Point(418, 26)
        Me.lciDateLastSeen.Name = "lciDateLastSeen"
        Me.lciDateLastSeen.Size = New System.Drawing.Size(422, 26)
        Me.lciDateLastSeen.Text = "Referring Date Last Seen"
        Me.lciDateLastSeen.TextSize = New System.Drawing.Size(132, 13)
        Me.lciCasePCPReferralDate.Control = Me.dtpCasePCPReferralDate
        Me.lciCasePCPReferralDate.Location = New System.Drawing.Point(0, 52)
        Me.lciCasePCPReferralDate.Name = "lciCasePCPReferralDate"
        Me.lciCasePCPReferralDate.Size = New System.Drawing.Size(418, 26)
        Me.lciCasePCPReferralDate.Text = "PCP Date Referred"
        Me.lciCasePCPReferralDate.TextSize = New System.Drawing.Size(132, 13)
        Me.lcgVisitHx.ExpandOnDoubleClick = True
        Me.lcgVisitHx.HeaderButtonsLocation = DevExpress.Utils.GroupElementLocation.AfterText
        Me.lcgVisitHx.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciVisitGrid, Me.lciVisitTotals, Me.lciVisitToolbar})
        Me.lcgVisitHx.Location = New System.Drawing.Point(0, 527)
        Me.lcgVisitHx.Name = "lcgVisitHx"
        Me.lcgVisitHx.Size = New System.Drawing.Size(840, 328)
        Me.lcgVisitHx.Text = "Visit Notes"
        Me.lciVisitGrid.Control = Me.lsvVisits
        Me.lciVisitGrid.Location = New System.Drawing.Point(0, 24)
        Me.lciVisitGrid.MinSize = New System.Drawing.Size(189, 200)
        Me.lciVisitGrid.Name = "lciVisitGrid"
        Me.lciVisitGrid.Size = New System.Drawing.Size(816, 200)
        Me.lciVisitGrid.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.lciVisitGrid.Text = "Visit History"
        Me.lciVisitGrid.TextVisible = False
        Me.lciVisitTotals.Control = Me.Panel1
        Me.lciVisitTotals.Location = New System.Drawing.Point(0, 224)
        Me.lciVisitTotals.MinSize = New System.Drawing.Size(269, 60)
        Me.lciVisitTotals.Name = "lciVisitTotals"
        Me.lciVisitTotals.Size = New System.Drawing.Size(816, 60)
        Me.lciVisitTotals.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.lciVisitTotals.Text = "Visit Totals"
        Me.lciVisitTotals.TextVisible = False
        Me.lciVisitToolbar.Control = Me.ToolStrip3
        Me.lciVisitToolbar.Location = New System.Drawing.Point(0, 0)
        Me.lciVisitToolbar.Name = "lciVisitToolbar"
        Me.lciVisitToolbar.Size = New System.Drawing.Size(816, 24)
        Me.lciVisitToolbar.Text = " "
        Me.lciVisitToolbar.TextVisible = False
        Me.lcgPatientDemos.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.lcgPatientDemos.GroupBordersVisible = False
        Me.lcgPatientDemos.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lcgCase})
        Me.lcgPatientDemos.Name = "Root"
        Me.lcgPatientDemos.Size = New System.Drawing.Size(1158, 972)
        Me.lcgPatientDemos.TextVisible = False
        Me.lcgCase.ExpandOnDoubleClick = True
        Me.lcgCase.HeaderButtonsLocation = DevExpress.Utils.GroupElementLocation.AfterText
        Me.lcgCase.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.tabsInsurance, Me.tabsDxAndDates, Me.tabsAssociations, Me.lcgCommonItems, Me.LayoutControlItem1, Me.LayoutControlItem2, Me.EmptySpaceItem2})
        Me.lcgCase.Location = New System.Drawing.Point(0, 0)
        Me.lcgCase.Name = "lcgCase"
        Me.lcgCase.Size = New System.Drawing.Size(1138, 952)
        Me.lcgCase.Text = "Case Information - "
        Me.tabsInsurance.Location = New System.Drawing.Point(0, 94)
        Me.tabsInsurance.Name = "tabsInsurance"
        Me.tabsInsurance.SelectedTabPage = Me.lcgTertiaryInsurance
        Me.tabsInsurance.Size = New System.Drawing.Size(1114, 240)
        Me.tabsInsurance.TabPages.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lcgPrimaryInsurance, Me.lcgSecondaryInsurance, Me.lcgTertiaryInsurance})
    End Sub

End Class
