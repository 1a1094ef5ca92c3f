Partial Class frmPatient
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart7()
        Dim ButtonImageOptions1 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Dim ButtonImageOptions2 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Dim ButtonImageOptions3 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Dim ButtonImageOptions4 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Dim ButtonImageOptions5 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Dim ButtonImageOptions6 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Dim ButtonImageOptions7 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Dim ButtonImageOptions8 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        '
        'cboCaseReleaseOfInformationAuthorized
        '
        Me.cboCaseReleaseOfInformationAuthorized.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.cboCaseReleaseOfInformationAuthorized.Size = New System.Drawing.Size(430, 20)
        Me.cboCaseReleaseOfInformationAuthorized.StyleController = Me.LayoutControlPatients
        Me.cboCaseReleaseOfInformationAuthorized.TabIndex = 194
        '
        'cboEPSDT
        '
        Me.cboEPSDT.EnterMoveNextControl = True
        Me.cboEPSDT.Location = New System.Drawing.Point(193, 2129)
        Me.cboEPSDT.Name = "cboEPSDT"
        Me.cboEPSDT.Properties.AllowMouseWheel = False
        Me.cboEPSDT.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboEPSDT.Properties.Items.AddRange(New Object() {"AV = Available Not Used \ Patient Refused", "NU = Referral Not Given", "S2 = Under Treatment", "ST = New Services Requested"})
        Me.cboEPSDT.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.cboEPSDT.Size = New System.Drawing.Size(318, 20)
        Me.cboEPSDT.StyleController = Me.LayoutControlPatients
        Me.cboEPSDT.TabIndex = 195
        '
        'lupCaseTertiarySubscriberGuarantor
        '
        Me.lupCaseTertiarySubscriberGuarantor.EnterMoveNextControl = True
        Me.lupCaseTertiarySubscriberGuarantor.FriendlyName = ""
        Me.lupCaseTertiarySubscriberGuarantor.Location = New System.Drawing.Point(193, 800)
        Me.lupCaseTertiarySubscriberGuarantor.Name = "lupCaseTertiarySubscriberGuarantor"
        Me.lupCaseTertiarySubscriberGuarantor.Properties.AllowMouseWheel = False
        Me.lupCaseTertiarySubscriberGuarantor.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.DropDown)})
        Me.lupCaseTertiarySubscriberGuarantor.Properties.NullText = ""
        Me.lupCaseTertiarySubscriberGuarantor.RefreshDataSourceAction = Nothing
        Me.lupCaseTertiarySubscriberGuarantor.SearchColumns = New String() {"QCODE", "DISPLAY_NAME"}
        Me.lupCaseTertiarySubscriberGuarantor.ShowEditButton = False
        Me.lupCaseTertiarySubscriberGuarantor.ShowInsertButton = False
        Me.lupCaseTertiarySubscriberGuarantor.Size = New System.Drawing.Size(324, 20)
        Me.lupCaseTertiarySubscriberGuarantor.StyleController = Me.LayoutControlPatients
        Me.lupCaseTertiarySubscriberGuarantor.TabIndex = 214
        '
        'cboCaseTertiarySubscriberIs
        '
        Me.cboCaseTertiarySubscriberIs.EnterMoveNextControl = True
        Me.cboCaseTertiarySubscriberIs.Location = New System.Drawing.Point(678, 776)
        Me.cboCaseTertiarySubscriberIs.Name = "cboCaseTertiarySubscriberIs"
        Me.cboCaseTertiarySubscriberIs.Properties.AllowMouseWheel = False
        Me.cboCaseTertiarySubscriberIs.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboCaseTertiarySubscriberIs.Properties.Items.AddRange(New Object() {"Another Patient", "Guarantor"})
        Me.cboCaseTertiarySubscriberIs.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.cboCaseTertiarySubscriberIs.Size = New System.Drawing.Size(424, 20)
        Me.cboCaseTertiarySubscriberIs.StyleController = Me.LayoutControlPatients
        Me.cboCaseTertiarySubscriberIs.TabIndex = 212
        '
        'lupCaseTertiarySubscriberPatient
        '
        Me.lupCaseTertiarySubscriberPatient.EnterMoveNextControl = True
        Me.lupCaseTertiarySubscriberPatient.FriendlyName = ""
        Me.lupCaseTertiarySubscriberPatient.Location = New System.Drawing.Point(678, 800)
        Me.lupCaseTertiarySubscriberPatient.Name = "lupCaseTertiarySubscriberPatient"
        Me.lupCaseTertiarySubscriberPatient.Properties.AllowMouseWheel = False
        Me.lupCaseTertiarySubscriberPatient.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.DropDown)})
        Me.lupCaseTertiarySubscriberPatient.Properties.NullText = ""
        Me.lupCaseTertiarySubscriberPatient.RefreshDataSourceAction = Nothing
        Me.lupCaseTertiarySubscriberPatient.SearchColumns = New String() {"QCODE", "DISPLAY_NAME"}
        Me.lupCaseTertiarySubscriberPatient.ShowEditButton = False
        Me.lupCaseTertiarySubscriberPatient.ShowInsertButton = False
        Me.lupCaseTertiarySubscriberPatient.Size = New System.Drawing.Size(424, 20)
        Me.lupCaseTertiarySubscriberPatient.StyleController = Me.LayoutControlPatients
        Me.lupCaseTertiarySubscriberPatient.TabIndex = 213
        '
        'ckAutoBill
        '
        Me.ckAutoBill.EnterMoveNextControl = True
        Me.ckAutoBill.Location = New System.Drawing.Point(812, 522)
        Me.ckAutoBill.Name = "ckAutoBill"
        Me.ckAutoBill.Properties.Caption = "Bill Patient"
        Me.ckAutoBill.Size = New System.Drawing.Size(302, 20)
        Me.ckAutoBill.StyleController = Me.LayoutControlPatients
        Me.ckAutoBill.TabIndex = 219
        '
        'lupCaseoperatingProvider
        '
        Me.lupCaseoperatingProvider.EnterMoveNextControl = True
        Me.lupCaseoperatingProvider.FriendlyName = "Operating Provider"
        Me.lupCaseoperatingProvider.Location = New System.Drawing.Point(725, 1753)
        Me.lupCaseoperatingProvider.Name = "lupCaseoperatingProvider"
        Me.lupCaseoperatingProvider.Properties.AllowMouseWheel = False
        Me.lupCaseoperatingProvider.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.DropDown)})
        Me.lupCaseoperatingProvider.Properties.NullText = ""
        Me.lupCaseoperatingProvider.RefreshDataSourceAction = Nothing
        Me.lupCaseoperatingProvider.SearchColumns = New String() {"QCODE", "DISPLAY_NAME"}
        Me.lupCaseoperatingProvider.ShowEditButton = False
        Me.lupCaseoperatingProvider.ShowInsertButton = False
        Me.lupCaseoperatingProvider.Size = New System.Drawing.Size(377, 20)
        Me.lupCaseoperatingProvider.StyleController = Me.LayoutControlPatients
        Me.lupCaseoperatingProvider.TabIndex = 203
        '
        'lupCaseOrderingProvider
        '
        Me.lupCaseOrderingProvider.EnterMoveNextControl = True
        Me.lupCaseOrderingProvider.FriendlyName = "Ordering Provider"
        Me.lupCaseOrderingProvider.Location = New System.Drawing.Point(725, 1777)
        Me.lupCaseOrderingProvider.Name = "lupCaseOrderingProvider"
        Me.lupCaseOrderingProvider.Properties.AllowMouseWheel = False
        Me.lupCaseOrderingProvider.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.DropDown)})
        Me.lupCaseOrderingProvider.Properties.NullText = ""
        Me.lupCaseOrderingProvider.Properties.SelectFirstRowOnEnterKey = DevExpress.Utils.DefaultBoolean.[True]
        Me.lupCaseOrderingProvider.RefreshDataSourceAction = Nothing
        Me.lupCaseOrderingProvider.SearchColumns = New String() {"QCODE", "DISPLAY_NAME"}
        Me.lupCaseOrderingProvider.ShowEditButton = False
        Me.lupCaseOrderingProvider.ShowInsertButton = False
        Me.lupCaseOrderingProvider.Size = New System.Drawing.Size(377, 20)
        Me.lupCaseOrderingProvider.StyleController = Me.LayoutControlPatients
        Me.lupCaseOrderingProvider.TabIndex = 203
        '
        'lupCasePurchasedServiceProvider
        '
        Me.lupCasePurchasedServiceProvider.EnterMoveNextControl = True
        Me.lupCasePurchasedServiceProvider.FriendlyName = "Purchased Services Provider"
        Me.lupCasePurchasedServiceProvider.Location = New System.Drawing.Point(193, 1777)
        Me.lupCasePurchasedServiceProvider.Name = "lupCasePurchasedServiceProvider"
        Me.lupCasePurchasedServiceProvider.Properties.AllowMouseWheel = False
        Me.lupCasePurchasedServiceProvider.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.DropDown)})
        Me.lupCasePurchasedServiceProvider.Properties.NullText = ""
        Me.lupCasePurchasedServiceProvider.RefreshDataSourceAction = Nothing
        Me.lupCasePurchasedServiceProvider.SearchColumns = New String() {"QCODE", "DISPLAY_NAME"}
        Me.lupCasePurchasedServiceProvider.ShowEditButton = False
        Me.lupCasePurchasedServiceProvider.ShowInsertButton = False
        Me.lupCasePurchasedServiceProvider.Size = New System.Drawing.Size(371, 20)
        Me.lupCasePurchasedServiceProvider.StyleController = Me.LayoutControlPatients
        Me.lupCasePurchasedServiceProvider.TabIndex = 203
        '
        'cboCasePrimaryPlan
        '
        Me.cboCasePrimaryPlan.Location = New System.Drawing.Point(700, 702)
        Me.cboCasePrimaryPlan.Name = "cboCasePrimaryPlan"
        Me.cboCasePrimaryPlan.Properties.AllowMouseWheel = False
        Me.cboCasePrimaryPlan.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboCasePrimaryPlan.Size = New System.Drawing.Size(402, 20)
        Me.cboCasePrimaryPlan.StyleController = Me.LayoutControlPatients
        Me.cboCasePrimaryPlan.TabIndex = 221
        '
        'cboCaseSecondaryPlan
        '
        Me.cboCaseSecondaryPlan.Location = New System.Drawing.Point(682, 726)
        Me.cboCaseSecondaryPlan.Name = "cboCaseSecondaryPlan"
        Me.cboCaseSecondaryPlan.Properties.AllowMouseWheel = False
        Me.cboCaseSecondaryPlan.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboCaseSecondaryPlan.Size = New System.Drawing.Size(420, 20)
        Me.cboCaseSecondaryPlan.StyleController = Me.LayoutControlPatients
        Me.cboCaseSecondaryPlan.TabIndex = 221
        '
        'cboCaseTertiaryPlan
        '
        Me.cboCaseTertiaryPlan.Location = New System.Drawing.Point(678, 702)
        Me.cboCaseTertiaryPlan.Name = "cboCaseTertiaryPlan"
        Me.cboCaseTertiaryPlan.Properties.AllowMouseWheel = False
        Me.cboCaseTertiaryPlan.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboCaseTertiaryPlan.Size = New System.Drawing.Size(424, 20)
        Me.cboCaseTertiaryPlan.StyleController = Me.LayoutControlPatients
        Me.cboCaseTertiaryPlan.TabIndex = 221
        '
        'cmdClearPicture
        '
        Me.cmdClearPicture.Location = New System.Drawing.Point(891, 266)
        Me.cmdClearPicture.Name = "cmdClearPicture"
        Me.cmdClearPicture.Size = New System.Drawing.Size(223, 22)
        Me.cmdClearPicture.StyleController = Me.LayoutControlPatients
        Me.cmdClearPicture.TabIndex = 222
        Me.cmdClearPicture.TabStop = False
        Me.cmdClearPicture.Text = "Clear Picture"
        '
        'txtCaseQCode
        '
        Me.txtCaseQCode.Location = New System.Drawing.Point(181, 546)
        Me.txtCaseQCode.Name = "txtCaseQCode"
        Me.txtCaseQCode.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCaseQCode.Properties.MaskSettings.Set("MaskManagerType", GetType(DevExpress.Data.Mask.RegularMaskManager))
        Me.txtCaseQCode.Properties.MaskSettings.Set("mask", "[A-Z0-9\-]*")
        Me.txtCaseQCode.Properties.MaxLength = 20
        Me.txtCaseQCode.Size = New System.Drawing.Size(296, 20)
        Me.txtCaseQCode.StyleController = Me.LayoutControlPatients
        Me.txtCaseQCode.TabIndex = 228
        '
        'cboIdentityGender
        '
        Me.cboIdentityGender.Location = New System.Drawing.Point(608, 142)
        Me.cboIdentityGender.Name = "cboIdentityGender"
        Me.cboIdentityGender.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboIdentityGender.Properties.Items.AddRange(New Object() {"Female", "Male", "Unknown"})
        Me.cboIdentityGender.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.cboIdentityGender.Size = New System.Drawing.Size(279, 20)
        Me.cboIdentityGender.StyleController = Me.LayoutControlPatients
        Me.cboIdentityGender.TabIndex = 233
        '
        'lcgClinical
        '
        Me.lcgClinical.ExpandOnDoubleClick = True
        Me.lcgClinical.HeaderButtonsLocation = DevExpress.Utils.GroupElementLocation.AfterText
        Me.lcgClinical.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lcgMedicalHistory, Me.lcgMedications, Me.lciReferringPatient, Me.lciDateReferred, Me.lciCasePCPDLS, Me.lciCasePCPDNV, Me.lciCaseReferringDNV, Me.lciDateLastSeen, Me.lciCasePCPReferralDate, Me.lcgVisitHx})
        Me.lcgClinical.Location = New System.Drawing.Point(0, 3061)
        Me.lcgClinical.Name = "lcgClinical"
        Me.lcgClinical.Size = New System.Drawing.Size(864, 898)
        Me.lcgClinical.Text = "Clinical"
        '
        'lcgMedicalHistory
        '
        Me.lcgMedicalHistory.CustomHeaderButtons.AddRange(New DevExpress.XtraEditors.ButtonPanel.IBaseButton() {New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("Add", True, ButtonImageOptions1, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "", -1, True, Nothing, True, False, True, Nothing, -1), New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("Remove", True, ButtonImageOptions2, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "", -1, True, Nothing, True, False, True, Nothing, -1), New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("Move Up", True, ButtonImageOptions3, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "", -1, True, Nothing, True, False, True, Nothing, -1), New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("Move Down", True, ButtonImageOptions4, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "", -1, True, Nothing, True, False, True, Nothing, -1)})
        Me.lcgMedicalHistory.ExpandOnDoubleClick = True
        Me.lcgMedicalHistory.HeaderButtonsLocation = DevExpress.Utils.GroupElementLocation.AfterText
        Me.lcgMedicalHistory.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciMedicalHx})
        Me.lcgMedicalHistory.Location = New System.Drawing.Point(0, 104)
        Me.lcgMedicalHistory.Name = "lcgMedicalHistory"
        Me.lcgMedicalHistory.Size = New System.Drawing.Size(840, 196)
        Me.lcgMedicalHistory.Text = "Medical History"
        '
        'lciMedicalHx
        '
        Me.lciMedicalHx.Control = Me.flxMedicalHistory
        Me.lciMedicalHx.Location = New System.Drawing.Point(0, 0)
        Me.lciMedicalHx.MinSize = New System.Drawing.Size(104, 150)
        Me.lciMedicalHx.Name = "lciMedicalHx"
        Me.lciMedicalHx.Size = New System.Drawing.Size(816, 150)
        Me.lciMedicalHx.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.lciMedicalHx.Text = "Medical History"
        Me.lciMedicalHx.TextVisible = False
        '
        'lcgMedications
        '
        Me.lcgMedications.CustomHeaderButtons.AddRange(New DevExpress.XtraEditors.ButtonPanel.IBaseButton() {New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("Add", True, ButtonImageOptions5, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "", -1, True, Nothing, True, False, True, Nothing, -1), New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("Remove", True, ButtonImageOptions6, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "", -1, True, Nothing, True, False, True, Nothing, -1), New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("Move Up", True, ButtonImageOptions7, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "", -1, True, Nothing, True, False, True, Nothing, -1), New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("Move Down", True, ButtonImageOptions8, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "", -1, True, Nothing, True, False, True, Nothing, -1)})
        Me.lcgMedications.ExpandOnDoubleClick = True
        Me.lcgMedications.HeaderButtonsLocation = DevExpress.Utils.GroupElementLocation.AfterText
        Me.lcgMedications.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciMedications})
        Me.lcgMedications.Location = New System.Drawing.Point(0, 300)
        Me.lcgMedications.Name = "lcgMedications"
        Me.lcgMedications.Size = New System.Drawing.Size(840, 226)
        Me.lcgMedications.Text = "Medications"
        '
        'lciMedications
        '
        Me.lciMedications.Control = Me.flxMedications
        Me.lciMedications.Location = New System.Drawing.Point(0, 0)
        Me.lciMedications.MinSize = New System.Drawing.Size(269, 180)
        Me.lciMedications.Name = "lciMedications"
        Me.lciMedications.Size = New System.Drawing.Size(816, 180)
        Me.lciMedications.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.lciMedications.Text = "Medications"
        Me.lciMedications.TextVisible = False
        '
        'lciReferringPatient
        '
        Me.lciReferringPatient.Control = Me.lupCaseReferringPatient
        Me.lciReferringPatient.Location = New System.Drawing.Point(0, 78)
        Me.lciReferringPatient.Name = "lciReferringPatient"
        Me.lciReferringPatient.Size = New System.Drawing.Size(840, 26)
        Me.lciReferringPatient.Text = "Referring Patient"
        Me.lciReferringPatient.TextSize = New System.Drawing.Size(132, 13)
        '
        'lciDateReferred
        '
        Me.lciDateReferred.Control = Me.dtpCaseReferringReferralDate
        Me.lciDateReferred.Location = New System.Drawing.Point(418, 52)
        Me.lciDateReferred.Name = "lciDateReferred"
        Me.lciDateReferred.Size = New System.Drawing.Size(422, 26)
        Me.lciDateReferred.Text = "Referring Date Referred"
        Me.lciDateReferred.TextSize = New System.Drawing.Size(132, 13)
        '
        'lciCasePCPDLS
        '
        Me.lciCasePCPDLS.Control = Me.dtpCasePCPDLS
        Me.lciCasePCPDLS.Location = New System.Drawing.Point(0, 26)
        Me.lciCasePCPDLS.Name = "lciCasePCPDLS"
        Me.lciCasePCPDLS.Size = New System.Drawing.Size(418, 26)
        Me.lciCasePCPDLS.Text = "PCP Date Last Seen"
        Me.lciCasePCPDLS.TextSize = New System.Drawing.Size(132, 13)
        '
        'lciCasePCPDNV
        '
        Me.lciCasePCPDNV.Control = Me.dtpCasePCPDNV
        Me.lciCasePCPDNV.Location = New System.Drawing.Point(0, 0)
        Me.lciCasePCPDNV.Name = "lciCasePCPDNV"
        Me.lciCasePCPDNV.Size = New System.Drawing.Size(418, 26)
        Me.lciCasePCPDNV.Text = "PCP Date of Next Visit"
        Me.lciCasePCPDNV.TextSize = New System.Drawing.Size(132, 13)
        '
        'lciCaseReferringDNV
        '
        Me.lciCaseReferringDNV.Control = Me.dtpCaseReferringDNV
        Me.lciCaseReferringDNV.Location = New System.Drawing.Point(418, 0)
        Me.lciCaseReferringDNV.Name = "lciCaseReferringDNV"
        Me.lciCaseReferringDNV.Size = New System.Drawing.Size(422, 26)
        Me.lciCaseReferringDNV.Text = "Referring Date of Next Visit"
        Me.lciCaseReferringDNV.TextSize = New System.Drawing.Size(132, 13)
        '
        'lciDateLastSeen
        '
        Me.lciDateLastSeen.Control = Me.dtpCaseReferringDateLastSeen
        Me.lciDateLastSeen.Location = New System.Drawing.Point(418, 26)
        Me.lciDateLastSeen.Name = "lciDateLastSeen"
        Me.lciDateLastSeen.Size = New System.Drawing.Size(422, 26)
        Me.lciDateLastSeen.Text = "Referring Date Last Seen"
        Me.lciDateLastSeen.TextSize = New System.Drawing.Size(132, 13)
        '
        'lciCasePCPReferralDate
        '
        Me.lciCasePCPReferralDate.Control = Me.dtpCasePCPReferralDate
        Me.lciCasePCPReferralDate.Location = New System.Drawing.Point(0, 52)
        Me.lciCasePCPReferralDate.Name = "lciCasePCPReferralDate"
        Me.lciCasePCPReferralDate.Size = New System.Drawing.Size(418, 26)
        Me.lciCasePCPReferralDate.Text = "PCP Date Referred"
        Me.lciCasePCPReferralDate.TextSize = New System.Drawing.Size(132, 13)
        '
        'lcgVisitHx
        '
        Me.lcgVisitHx.ExpandOnDoubleClick = True
        Me.lcgVisitHx.HeaderButtonsLocation = DevExpress.Utils.GroupElementLocation.AfterText
        Me.lcgVisitHx.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciVisitGrid, Me.lciVisitTotals, Me.lciVisitToolbar})
        Me.lcgVisitHx.Location = New System.Drawing.Point(0, 526)
        Me.lcgVisitHx.Name = "lcgVisitHx"
        Me.lcgVisitHx.Size = New System.Drawing.Size(840, 328)
        Me.lcgVisitHx.Text = "Visit Notes"
        '
        'lciVisitGrid
        '
        Me.lciVisitGrid.Control = Me.lsvVisits
        Me.lciVisitGrid.Location = New System.Drawing.Point(0, 24)
        Me.lciVisitGrid.MinSize = New System.Drawing.Size(189, 200)
        Me.lciVisitGrid.Name = "lciVisitGrid"
        Me.lciVisitGrid.Size = New System.Drawing.Size(816, 200)
        Me.lciVisitGrid.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.lciVisitGrid.Text = "Visit History"
        Me.lciVisitGrid.TextVisible = False
        '
        'lciVisitTotals
        '
        Me.lciVisitTotals.Control = Me.Panel1
        Me.lciVisitTotals.Location = New System.Drawing.Point(0, 224)
        Me.lciVisitTotals.MinSize = New System.Drawing.Size(269, 60)
        Me.lciVisitTotals.Name = "lciVisitTotals"
        Me.lciVisitTotals.Size = New System.Drawing.Size(816, 60)
        Me.lciVisitTotals.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.lciVisitTotals.Text = "Visit Totals"
        Me.lciVisitTotals.TextVisible = False
        '
        'lciVisitToolbar
        '
        Me.lciVisitToolbar.Control = Me.ToolStrip3
        Me.lciVisitToolbar.Location = New System.Drawing.Point(0, 0)
        Me.lciVisitToolbar.Name = "lciVisitToolbar"
        Me.lciVisitToolbar.Size = New System.Drawing.Size(816, 24)
        Me.lciVisitToolbar.Text = " "
        Me.lciVisitToolbar.TextVisible = False
        '
        'lcgPatientDemos
        '
        Me.lcgPatientDemos.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.lcgPatientDemos.GroupBordersVisible = False
        Me.lcgPatientDemos.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lcgCase, Me.lcgDemographics, Me.lcgContacts, Me.lcgWarnings, Me.lcgDocs, Me.lcgPatientNotes})
        Me.lcgPatientDemos.Name = "Root"
        Me.lcgPatientDemos.Size = New System.Drawing.Size(1138, 2999)
        Me.lcgPatientDemos.TextVisible = False
        '
        'lcgCase
        '
        Me.lcgCase.ExpandOnDoubleClick = True
        Me.lcgCase.HeaderButtonsLocation = DevExpress.Utils.GroupElementLocation.AfterText
        Me.lcgCase.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciCaseSelection, Me.lciAutoBill, Me.TabbedGroupInsurance, Me.lciCaseExpirationDate, Me.lciInitialDate, Me.lciCaseDescription, Me.lciCaseQuickCode, Me.lciCaseCoPay, Me.lcgDxCodes, Me.lcgAuthorizations, Me.lcgEligibility, Me.lcgCaseDates, Me.lcgAssociations, Me.lcgCaseResponsibleParty, Me.lcgBillingInformation})
        Me.lcgCase.Location = New System.Drawing.Point(0, 478)
        Me.lcgCase.Name = "lcgCase"
        Me.lcgCase.Size = New System.Drawing.Size(1118, 1861)
        Me.lcgCase.Text = "Case Information - "
        '
        'lciCaseSelection
        '
        Me.lciCaseSelection.Control = Me.lupCaseQCode
        Me.lciCaseSelection.Location = New System.Drawing.Point(0, 0)
        Me.lciCaseSelection.Name = "lciCaseSelection"
        Me.lciCaseSelection.Size = New System.Drawing.Size(457, 24)
        Me.lciCaseSelection.Text = "Select Case"
        Me.lciCaseSelection.TextSize = New System.Drawing.Size(153, 13)
        '
        'lciAutoBill
        '
        Me.lciAutoBill.Control = Me.ckAutoBill
        Me.lciAutoBill.Location = New System.Drawing.Point(788, 0)
        Me.lciAutoBill.Name = "lciAutoBill"
        Me.lciAutoBill.Size = New System.Drawing.Size(306, 24)
        Me.lciAutoBill.TextVisible = False
        '
        'TabbedGroupInsurance
        '
        Me.TabbedGroupInsurance.Location = New System.Drawing.Point(0, 74)
        Me.TabbedGroupInsurance.Name = "TabbedGroupInsurance"
        Me.TabbedGroupInsurance.SelectedTabPage = Me.lcgCase1Ins1
        Me.TabbedGroupInsurance.Size = New System.Drawing.Size(1094, 264)
        Me.TabbedGroupInsurance.TabPages.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lcgCase1Ins1, Me.lcgCase1Ins2, Me.lcgCase1Ins3})
        '
        'lcgCase1Ins3
        '
        Me.lcgCase1Ins3.CustomizationFormText = "3. Tertiary Insurance"
        Me.lcgCase1Ins3.ExpandOnDoubleClick = True
        Me.lcgCase1Ins3.HeaderButtonsLocation = DevExpress.Utils.GroupElementLocation.AfterText
        Me.lcgCase1Ins3.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciCaseTerID, Me.lciCaseTerExpiration, Me.lciCaseTerGroupName, Me.lciAuthorization2, Me.lciCaseTerIssueDate, Me.lciTerInsType, Me.lciCaseTerGroupID, Me.lciCaseTertiaryIns, Me.lciCaseTerSubscriberGuarantor, Me.lciClaimNumber2, Me.lciCaseTerPlan, Me.lciCaseTerAutoBill, Me.lciAcceptAssignment2, Me.lciCaseTerSubscriberIs, Me.lciCaseTerSubscriberRelationship, Me.lciCaseTerSubscriberPatient, Me.lciCaseTertiaryInsuranceName})
        Me.lcgCase1Ins3.Location = New System.Drawing.Point(0, 0)
        Me.lcgCase1Ins3.Name = "lcgCase1Ins3"
        Me.lcgCase1Ins3.OptionsItemText.TextToControlDistance = 3
        Me.lcgCase1Ins3.Size = New System.Drawing.Size(1070, 218)
        Me.lcgCase1Ins3.Text = "3. Tertiary Insurance"
        '
        'lciCaseTerID
        '
        Me.lciCaseTerID.Control = Me.txtCaseTertiaryID
        Me.lciCaseTerID.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.lciCaseTerID.CustomizationFormText = "Insurance ID"
        Me.lciCaseTerID.Location = New System.Drawing.Point(0, 24)
        Me.lciCaseTerID.Name = "lciCaseTerID"
        Me.lciCaseTerID.Size = New System.Drawing.Size(485, 24)
        Me.lciCaseTerID.Text = "Insurance ID"
        Me.lciCaseTerID.TextSize = New System.Drawing.Size(153, 13)
        '
        'lciCaseTerExpiration
        '
        Me.lciCaseTerExpiration.Control = Me.dtpCaseTertiaryExpiration
        Me.lciCaseTerExpiration.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.lciCaseTerExpiration.CustomizationFormText = "Expiration Date"
        Me.lciCaseTerExpiration.Location = New System.Drawing.Point(485, 96)
        Me.lciCaseTerExpiration.Name = "lciCaseTerExpiration"
        Me.lciCaseTerExpiration.Size = New System.Drawing.Size(585, 26)
        Me.lciCaseTerExpiration.Text = "Expiration Date"
        Me.lciCaseTerExpiration.TextSize = New System.Drawing.Size(153, 13)
        '
        'lciCaseTerGroupName
        '
        Me.lciCaseTerGroupName.Control = Me.txtCaseTertiaryGroupName
        Me.lciCaseTerGroupName.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.lciCaseTerGroupName.CustomizationFormText = "Group Name"
        Me.lciCaseTerGroupName.Location = New System.Drawing.Point(485, 48)
        Me.lciCaseTerGroupName.Name = "lciCaseTerGroupName"
        Me.lciCaseTerGroupName.Size = New System.Drawing.Size(585, 24)
        Me.lciCaseTerGroupName.Text = "Group Name"
        Me.lciCaseTerGroupName.TextSize = New System.Drawing.Size(153, 13)
        '
        'lciAuthorization2
        '
        Me.lciAuthorization2.Control = Me.txtCaseTertiaryAuth
        Me.lciAuthorization2.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.lciAuthorization2.CustomizationFormText = "Authorization"
        Me.lciAuthorization2.Location = New System.Drawing.Point(0, 122)
        Me.lciAuthorization2.Name = "lciAuthorization2"
        Me.lciAuthorization2.Size = New System.Drawing.Size(485, 24)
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
        Me.lciCaseTerIssueDate.Size = New System.Drawing.Size(485, 26)
        Me.lciCaseTerIssueDate.Text = "Issue Date"
        Me.lciCaseTerIssueDate.TextSize = New System.Drawing.Size(153, 13)
        '
        'lciTerInsType
        '
        Me.lciTerInsType.Control = Me.lupCaseTertiaryInsType
        Me.lciTerInsType.Location = New System.Drawing.Point(485, 24)
        Me.lciTerInsType.Name = "lciTerInsType"
        Me.lciTerInsType.Size = New System.Drawing.Size(585, 24)
        Me.lciTerInsType.Text = "Tertiary Insurance Type"
        Me.lciTerInsType.TextSize = New System.Drawing.Size(153, 13)
        '
        'lciCaseTerGroupID
        '
        Me.lciCaseTerGroupID.Control = Me.txtCaseTertiaryGroupID
        Me.lciCaseTerGroupID.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.lciCaseTerGroupID.CustomizationFormText = "Group Number"
        Me.lciCaseTerGroupID.Location = New System.Drawing.Point(0, 48)
        Me.lciCaseTerGroupID.Name = "lciCaseTerGroupID"
        Me.lciCaseTerGroupID.Size = New System.Drawing.Size(485, 24)
        Me.lciCaseTerGroupID.Text = "Group Number"
        Me.lciCaseTerGroupID.TextSize = New System.Drawing.Size(153, 13)
        '
        'lciCaseTertiaryIns
        '
        Me.lciCaseTertiaryIns.Control = Me.lupCaseTertiaryIns
        Me.lciCaseTertiaryIns.Location = New System.Drawing.Point(0, 0)
        Me.lciCaseTertiaryIns.Name = "lciCaseTertiaryIns"
        Me.lciCaseTertiaryIns.Size = New System.Drawing.Size(485, 24)
        Me.lciCaseTertiaryIns.Text = "Tertiary Insurance"
        Me.lciCaseTertiaryIns.TextSize = New System.Drawing.Size(153, 13)
        '
        'lciCaseTerSubscriberGuarantor
        '
        Me.lciCaseTerSubscriberGuarantor.Control = Me.lupCaseTertiarySubscriberGuarantor
        Me.lciCaseTerSubscriberGuarantor.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.lciCaseTerSubscriberGuarantor.CustomizationFormText = "Subscriber Guarantor"
        Me.lciCaseTerSubscriberGuarantor.Location = New System.Drawing.Point(0, 170)
        Me.lciCaseTerSubscriberGuarantor.Name = "lciCaseTerSubscriberGuarantor"
        Me.lciCaseTerSubscriberGuarantor.Size = New System.Drawing.Size(485, 48)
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
        Me.lciClaimNumber2.Size = New System.Drawing.Size(485, 24)
        Me.lciClaimNumber2.Text = "Claim Number"
        Me.lciClaimNumber2.TextSize = New System.Drawing.Size(153, 13)
        '
        'lciCaseTerPlan
        '
        Me.lciCaseTerPlan.Control = Me.cboCaseTertiaryPlan
        Me.lciCaseTerPlan.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.lciCaseTerPlan.CustomizationFormText = "Plan Name"
        Me.lciCaseTerPlan.Location = New System.Drawing.Point(485, 72)
        Me.lciCaseTerPlan.Name = "lciCaseTerPlan"
        Me.lciCaseTerPlan.Size = New System.Drawing.Size(585, 24)
        Me.lciCaseTerPlan.Text = "Plan Name"
        Me.lciCaseTerPlan.TextSize = New System.Drawing.Size(153, 13)
        '
        'lciCaseTerAutoBill
        '
        Me.lciCaseTerAutoBill.Control = Me.chkCaseTertiaryAutoBill
        Me.lciCaseTerAutoBill.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.lciCaseTerAutoBill.CustomizationFormText = "Bill Insurance Automatically"
        Me.lciCaseTerAutoBill.Location = New System.Drawing.Point(869, 0)
        Me.lciCaseTerAutoBill.Name = "lciCaseTerAutoBill"
        Me.lciCaseTerAutoBill.Size = New System.Drawing.Size(201, 24)
        Me.lciCaseTerAutoBill.Text = "Bill Insurance Automatically"
        Me.lciCaseTerAutoBill.TextVisible = False
        '
        'lciAcceptAssignment2
        '
        Me.lciAcceptAssignment2.Control = Me.cboCaseTertiaryAcceptAssignment
        Me.lciAcceptAssignment2.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.lciAcceptAssignment2.CustomizationFormText = "Accept Assignment"
        Me.lciAcceptAssignment2.Location = New System.Drawing.Point(485, 122)
        Me.lciAcceptAssignment2.Name = "lciAcceptAssignment2"
        Me.lciAcceptAssignment2.Size = New System.Drawing.Size(585, 24)
        Me.lciAcceptAssignment2.Text = "Accept Assignment"
        Me.lciAcceptAssignment2.TextSize = New System.Drawing.Size(153, 13)
        '
        'lciCaseTerSubscriberIs
        '
        Me.lciCaseTerSubscriberIs.Control = Me.cboCaseTertiarySubscriberIs
        Me.lciCaseTerSubscriberIs.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.lciCaseTerSubscriberIs.CustomizationFormText = "Subscriber Is"
        Me.lciCaseTerSubscriberIs.Location = New System.Drawing.Point(485, 146)
        Me.lciCaseTerSubscriberIs.Name = "lciCaseTerSubscriberIs"
        Me.lciCaseTerSubscriberIs.Size = New System.Drawing.Size(585, 24)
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
        Me.lciCaseTerSubscriberRelationship.Size = New System.Drawing.Size(485, 24)
        Me.lciCaseTerSubscriberRelationship.Text = "Subscriber Relationship"
        Me.lciCaseTerSubscriberRelationship.TextSize = New System.Drawing.Size(153, 13)
        '
        'lciCaseTerSubscriberPatient
        '
        Me.lciCaseTerSubscriberPatient.Control = Me.lupCaseTertiarySubscriberPatient
        Me.lciCaseTerSubscriberPatient.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.lciCaseTerSubscriberPatient.CustomizationFormText = "Subscriber Patient"
        Me.lciCaseTerSubscriberPatient.Location = New System.Drawing.Point(485, 170)
        Me.lciCaseTerSubscriberPatient.Name = "lciCaseTerSubscriberPatient"
        Me.lciCaseTerSubscriberPatient.Size = New System.Drawing.Size(585, 48)
        Me.lciCaseTerSubscriberPatient.Text = "Subscriber Patient"
        Me.lciCaseTerSubscriberPatient.TextSize = New System.Drawing.Size(153, 13)
        '
        'lciCaseTertiaryInsuranceName
        '
        Me.lciCaseTertiaryInsuranceName.Control = Me.txtCaseTertiaryInsName
        Me.lciCaseTertiaryInsuranceName.Location = New System.Drawing.Point(485, 0)
        Me.lciCaseTertiaryInsuranceName.Name = "lciCaseTertiaryInsuranceName"
        Me.lciCaseTertiaryInsuranceName.Size = New System.Drawing.Size(384, 24)
        Me.lciCaseTertiaryInsuranceName.Text = "Tertiary Insurance Name"
        Me.lciCaseTertiaryInsuranceName.TextSize = New System.Drawing.Size(153, 13)
        '
        'lcgCase1Ins1
        '
        Me.lcgCase1Ins1.ExpandOnDoubleClick = True
        Me.lcgCase1Ins1.HeaderButtonsLocation = DevExpress.Utils.GroupElementLocation.AfterText
        Me.lcgCase1Ins1.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciCasePrimaryID, Me.lciCasePrimaryExpiration, Me.lciCasePrimaryGroupName, Me.lciCasePrimaryIssueDate, Me.lciAuthorization, Me.lciCasePrimaryGroupID, Me.lciPrimaryInsuranceType, Me.lciCaseSubscriberRelationship, Me.lciCasePriSubscriberPatient, Me.lciCasePrimaryIns, Me.lciCasePriSubscriberIs, Me.lciCasePrimaryPlan, Me.lciClaimNumber, Me.lciCasePrimaryAutoBill, Me.lciAcceptAssignment, Me.lciCasePriSubscriberGuarantor, Me.lciCasePrimaryInsuranceName})
        Me.lcgCase1Ins1.Location = New System.Drawing.Point(0, 0)
        Me.lcgCase1Ins1.Name = "lcgCase1Ins1"
        Me.lcgCase1Ins1.Size = New System.Drawing.Size(1070, 218)
        Me.lcgCase1Ins1.Text = "1. Primary Insurance"
        '
        'lciCasePrimaryID
        '
        Me.lciCasePrimaryID.Control = Me.txtCasePrimaryID
        Me.lciCasePrimaryID.Location = New System.Drawing.Point(0, 24)
        Me.lciCasePrimaryID.Name = "lciCasePrimaryID"
        Me.lciCasePrimaryID.Size = New System.Drawing.Size(507, 24)
        Me.lciCasePrimaryID.Text = "Insurance ID"
        Me.lciCasePrimaryID.TextSize = New System.Drawing.Size(153, 13)
        '
        'lciCasePrimaryExpiration
        '
        Me.lciCasePrimaryExpiration.Control = Me.dtpCasePrimaryExpiration
        Me.lciCasePrimaryExpiration.Location = New System.Drawing.Point(507, 96)
        Me.lciCasePrimaryExpiration.Name = "lciCasePrimaryExpiration"
        Me.lciCasePrimaryExpiration.Size = New System.Drawing.Size(563, 26)
        Me.lciCasePrimaryExpiration.Text = "Expiration Date"
        Me.lciCasePrimaryExpiration.TextSize = New System.Drawing.Size(153, 13)
        '
        'lciCasePrimaryGroupName
        '
        Me.lciCasePrimaryGroupName.Control = Me.txtCasePrimaryGroupName
        Me.lciCasePrimaryGroupName.Location = New System.Drawing.Point(507, 48)
        Me.lciCasePrimaryGroupName.Name = "lciCasePrimaryGroupName"
        Me.lciCasePrimaryGroupName.Size = New System.Drawing.Size(563, 24)
        Me.lciCasePrimaryGroupName.Text = "Group Name"
        Me.lciCasePrimaryGroupName.TextSize = New System.Drawing.Size(153, 13)
        '
        'lciCasePrimaryIssueDate
        '
        Me.lciCasePrimaryIssueDate.Control = Me.dtpCasePrimaryIssueDate
        Me.lciCasePrimaryIssueDate.Location = New System.Drawing.Point(0, 96)
        Me.lciCasePrimaryIssueDate.Name = "lciCasePrimaryIssueDate"
        Me.lciCasePrimaryIssueDate.Size = New System.Drawing.Size(507, 26)
        Me.lciCasePrimaryIssueDate.Text = "Issue Date"
        Me.lciCasePrimaryIssueDate.TextSize = New System.Drawing.Size(153, 13)
        '
        'lciAuthorization
        '
        Me.lciAuthorization.Control = Me.txtCasePrimaryAuth
        Me.lciAuthorization.Location = New System.Drawing.Point(0, 122)
        Me.lciAuthorization.Name = "lciAuthorization"
        Me.lciAuthorization.Size = New System.Drawing.Size(507, 24)
        Me.lciAuthorization.Text = "Authorization"
        Me.lciAuthorization.TextSize = New System.Drawing.Size(153, 13)
        '
        'lciCasePrimaryGroupID
        '
        Me.lciCasePrimaryGroupID.Control = Me.txtCasePrimaryGroupID
        Me.lciCasePrimaryGroupID.Location = New System.Drawing.Point(0, 48)
        Me.lciCasePrimaryGroupID.Name = "lciCasePrimaryGroupID"
        Me.lciCasePrimaryGroupID.Size = New System.Drawing.Size(507, 24)
        Me.lciCasePrimaryGroupID.Text = "Group Number"
        Me.lciCasePrimaryGroupID.TextSize = New System.Drawing.Size(153, 13)
        '
        'lciPrimaryInsuranceType
        '
        Me.lciPrimaryInsuranceType.Control = Me.lupCasePrimaryInsType
        Me.lciPrimaryInsuranceType.Location = New System.Drawing.Point(507, 24)
        Me.lciPrimaryInsuranceType.Name = "lciPrimaryInsuranceType"
        Me.lciPrimaryInsuranceType.Size = New System.Drawing.Size(563, 24)
        Me.lciPrimaryInsuranceType.Text = "Insurance Type"
        Me.lciPrimaryInsuranceType.TextSize = New System.Drawing.Size(153, 13)
        '
        'lciCaseSubscriberRelationship
        '
        Me.lciCaseSubscriberRelationship.Control = Me.cboCasePrimarySubscriberRelationship
        Me.lciCaseSubscriberRelationship.Location = New System.Drawing.Point(0, 146)
        Me.lciCaseSubscriberRelationship.Name = "lciCaseSubscriberRelationship"
        Me.lciCaseSubscriberRelationship.Size = New System.Drawing.Size(507, 24)
        Me.lciCaseSubscriberRelationship.Text = "Subscriber Relationship"
        Me.lciCaseSubscriberRelationship.TextSize = New System.Drawing.Size(153, 13)
        '
        'lciCasePriSubscriberPatient
        '
        Me.lciCasePriSubscriberPatient.Control = Me.lupCasePrimarySubscriberPatient
        Me.lciCasePriSubscriberPatient.Location = New System.Drawing.Point(0, 170)
        Me.lciCasePriSubscriberPatient.Name = "lciCasePriSubscriberPatient"
        Me.lciCasePriSubscriberPatient.Size = New System.Drawing.Size(507, 48)
        Me.lciCasePriSubscriberPatient.Text = "Subscriber Patient"
        Me.lciCasePriSubscriberPatient.TextSize = New System.Drawing.Size(153, 13)
        '
        'lciCasePrimaryIns
        '
        Me.lciCasePrimaryIns.Control = Me.lupCasePrimaryInsurance
        Me.lciCasePrimaryIns.Location = New System.Drawing.Point(0, 0)
        Me.lciCasePrimaryIns.Name = "lciCasePrimaryIns"
        Me.lciCasePrimaryIns.Size = New System.Drawing.Size(507, 24)
        Me.lciCasePrimaryIns.Text = "Primary Insurance"
    End Sub

End Class
