Partial Public Class frmBilling
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart5()
        Dim EditorButtonImageOptions1 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject9 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject10 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject11 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject12 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions2 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject13 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject14 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject15 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject16 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim ComponentResourceManager As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBilling))
        '
        'cboStudentStatus
        '
        Me.cboStudentStatus.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboStudentStatus.Size = New System.Drawing.Size(123, 20)
        Me.cboStudentStatus.StyleController = Me.layoutcontrolMain
        Me.cboStudentStatus.TabIndex = 101
        '
        'cboSpecialProgramCode
        '
        Me.cboSpecialProgramCode.EnterMoveNextControl = True
        Me.cboSpecialProgramCode.Location = New System.Drawing.Point(939, 524)
        Me.cboSpecialProgramCode.Name = "cboSpecialProgramCode"
        Me.cboSpecialProgramCode.Properties.AllowMouseWheel = False
        Me.cboSpecialProgramCode.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboSpecialProgramCode.Properties.Items.AddRange(New Object() {"02 Physically Handicapped Children’s Program", "03 Special Federal Funding", "05 Disability", "09 Second Opinion or Surgery"})
        Me.cboSpecialProgramCode.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboSpecialProgramCode.Size = New System.Drawing.Size(123, 20)
        Me.cboSpecialProgramCode.StyleController = Me.layoutcontrolMain
        Me.cboSpecialProgramCode.TabIndex = 134
        '
        'cboReturnToWorkType
        '
        Me.cboReturnToWorkType.EnterMoveNextControl = True
        Me.cboReturnToWorkType.Location = New System.Drawing.Point(544, 548)
        Me.cboReturnToWorkType.Name = "cboReturnToWorkType"
        Me.cboReturnToWorkType.Properties.AllowMouseWheel = False
        Me.cboReturnToWorkType.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboReturnToWorkType.Properties.Items.AddRange(New Object() {"Conditional", "Limited", "No Return"})
        Me.cboReturnToWorkType.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboReturnToWorkType.Size = New System.Drawing.Size(251, 20)
        Me.cboReturnToWorkType.StyleController = Me.layoutcontrolMain
        Me.cboReturnToWorkType.TabIndex = 121
        '
        'tknSpinalConditionCodes
        '
        Me.tknSpinalConditionCodes.EnterMoveNextControl = True
        Me.tknSpinalConditionCodes.Location = New System.Drawing.Point(939, 548)
        Me.tknSpinalConditionCodes.Name = "tknSpinalConditionCodes"
        Me.tknSpinalConditionCodes.Properties.Separators.AddRange(New String() {","})
        Me.tknSpinalConditionCodes.Properties.Tokens.Add(New DevExpress.XtraEditors.TokenEditToken("Acute Condition", "A"))
        Me.tknSpinalConditionCodes.Properties.Tokens.Add(New DevExpress.XtraEditors.TokenEditToken("Chronic Condition", "C"))
        Me.tknSpinalConditionCodes.Properties.Tokens.Add(New DevExpress.XtraEditors.TokenEditToken("Non-acute", "D"))
        Me.tknSpinalConditionCodes.Properties.Tokens.Add(New DevExpress.XtraEditors.TokenEditToken("Non-Life Threatening", "E"))
        Me.tknSpinalConditionCodes.Properties.Tokens.Add(New DevExpress.XtraEditors.TokenEditToken("Routine", "F"))
        Me.tknSpinalConditionCodes.Properties.Tokens.Add(New DevExpress.XtraEditors.TokenEditToken("Symptomatic", "G"))
        Me.tknSpinalConditionCodes.Properties.Tokens.Add(New DevExpress.XtraEditors.TokenEditToken("Acute Manifestation of Chronic Conditon", "M"))
        Me.tknSpinalConditionCodes.Size = New System.Drawing.Size(123, 20)
        Me.tknSpinalConditionCodes.StyleController = Me.layoutcontrolMain
        Me.tknSpinalConditionCodes.TabIndex = 196
        '
        'cboBirthWeightUnits
        '
        Me.cboBirthWeightUnits.EnterMoveNextControl = True
        Me.cboBirthWeightUnits.Location = New System.Drawing.Point(347, 500)
        Me.cboBirthWeightUnits.Name = "cboBirthWeightUnits"
        Me.cboBirthWeightUnits.Properties.AllowMouseWheel = False
        Me.cboBirthWeightUnits.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboBirthWeightUnits.Properties.Items.AddRange(New Object() {"Grams", "Pounds"})
        Me.cboBirthWeightUnits.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboBirthWeightUnits.Size = New System.Drawing.Size(53, 20)
        Me.cboBirthWeightUnits.StyleController = Me.layoutcontrolMain
        Me.cboBirthWeightUnits.TabIndex = 136
        '
        'txtBirthWeight
        '
        Me.txtBirthWeight.EnterMoveNextControl = True
        Me.txtBirthWeight.Location = New System.Drawing.Point(544, 500)
        Me.txtBirthWeight.Name = "txtBirthWeight"
        Me.txtBirthWeight.Size = New System.Drawing.Size(53, 20)
        Me.txtBirthWeight.StyleController = Me.layoutcontrolMain
        Me.txtBirthWeight.TabIndex = 135
        '
        'txtTertiaryID
        '
        Me.txtTertiaryID.EnterMoveNextControl = True
        Me.txtTertiaryID.Location = New System.Drawing.Point(164, 684)
        Me.txtTertiaryID.Name = "txtTertiaryID"
        Me.txtTertiaryID.Size = New System.Drawing.Size(176, 20)
        Me.txtTertiaryID.StyleController = Me.layoutcontrolMain
        Me.txtTertiaryID.TabIndex = 23
        '
        'dtpTertiaryExpiration
        '
        Me.dtpTertiaryExpiration.EditValue = Nothing
        Me.dtpTertiaryExpiration.EnterMoveNextControl = True
        Me.dtpTertiaryExpiration.Location = New System.Drawing.Point(484, 708)
        Me.dtpTertiaryExpiration.Name = "dtpTertiaryExpiration"
        EditorButtonImageOptions1.Image = CType(ComponentResourceManager.GetObject("EditorButtonImageOptions6.Image"), System.Drawing.Image)
        Me.dtpTertiaryExpiration.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, EditorButtonImageOptions1, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject9, SerializableAppearanceObject10, SerializableAppearanceObject11, SerializableAppearanceObject12, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.dtpTertiaryExpiration.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtpTertiaryExpiration.Properties.MaskSettings.Set("mask", "d")
        Me.dtpTertiaryExpiration.Properties.MaskSettings.Set("useAdvancingCaret", True)
        Me.dtpTertiaryExpiration.Size = New System.Drawing.Size(185, 22)
        Me.dtpTertiaryExpiration.StyleController = Me.layoutcontrolMain
        Me.dtpTertiaryExpiration.TabIndex = 27
        '
        'txtTertiaryAuth
        '
        Me.txtTertiaryAuth.EnterMoveNextControl = True
        Me.txtTertiaryAuth.Location = New System.Drawing.Point(484, 734)
        Me.txtTertiaryAuth.Name = "txtTertiaryAuth"
        Me.txtTertiaryAuth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.txtTertiaryAuth.Size = New System.Drawing.Size(185, 20)
        Me.txtTertiaryAuth.StyleController = Me.layoutcontrolMain
        Me.txtTertiaryAuth.TabIndex = 41
        '
        'dtpTertiaryIssueDate
        '
        Me.dtpTertiaryIssueDate.EditValue = Nothing
        Me.dtpTertiaryIssueDate.EnterMoveNextControl = True
        Me.dtpTertiaryIssueDate.Location = New System.Drawing.Point(164, 708)
        Me.dtpTertiaryIssueDate.Name = "dtpTertiaryIssueDate"
        EditorButtonImageOptions2.Image = My.Resources.Resources.calendar
        Me.dtpTertiaryIssueDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, EditorButtonImageOptions2, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject13, SerializableAppearanceObject14, SerializableAppearanceObject15, SerializableAppearanceObject16, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.dtpTertiaryIssueDate.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtpTertiaryIssueDate.Properties.MaskSettings.Set("mask", "d")
        Me.dtpTertiaryIssueDate.Properties.MaskSettings.Set("useAdvancingCaret", True)
        Me.dtpTertiaryIssueDate.Size = New System.Drawing.Size(176, 22)
        Me.dtpTertiaryIssueDate.StyleController = Me.layoutcontrolMain
        Me.dtpTertiaryIssueDate.TabIndex = 26
        '
        'txtTertiaryClaimNumber
        '
        Me.txtTertiaryClaimNumber.EnterMoveNextControl = True
        Me.txtTertiaryClaimNumber.Location = New System.Drawing.Point(164, 734)
        Me.txtTertiaryClaimNumber.Name = "txtTertiaryClaimNumber"
        Me.txtTertiaryClaimNumber.Size = New System.Drawing.Size(176, 20)
        Me.txtTertiaryClaimNumber.StyleController = Me.layoutcontrolMain
        Me.txtTertiaryClaimNumber.TabIndex = 42
        '
        'cboTertiarySubscriberRelationship
        '
        Me.cboTertiarySubscriberRelationship.EnterMoveNextControl = True
        Me.cboTertiarySubscriberRelationship.Location = New System.Drawing.Point(164, 758)
        Me.cboTertiarySubscriberRelationship.Name = "cboTertiarySubscriberRelationship"
        Me.cboTertiarySubscriberRelationship.Properties.AllowMouseWheel = False
        Me.cboTertiarySubscriberRelationship.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboTertiarySubscriberRelationship.Properties.Items.AddRange(New Object() {"18 Self", "01 Spouse", "19 Child", "20 Employee", "21 Unknown", "39 Organ Donor", "40 Cadaver Donor", "53 Life Partner", "G8 Other Relationship"})
        Me.cboTertiarySubscriberRelationship.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboTertiarySubscriberRelationship.Size = New System.Drawing.Size(176, 20)
        Me.cboTertiarySubscriberRelationship.StyleController = Me.layoutcontrolMain
        Me.cboTertiarySubscriberRelationship.TabIndex = 45
        '
        'cboTertiarySubscriberIs
        '
        Me.cboTertiarySubscriberIs.EnterMoveNextControl = True
        Me.cboTertiarySubscriberIs.Location = New System.Drawing.Point(484, 758)
        Me.cboTertiarySubscriberIs.Name = "cboTertiarySubscriberIs"
        Me.cboTertiarySubscriberIs.Properties.AllowMouseWheel = False
        Me.cboTertiarySubscriberIs.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboTertiarySubscriberIs.Properties.Items.AddRange(New Object() {"Another Patient", "Guarantor"})
        Me.cboTertiarySubscriberIs.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboTertiarySubscriberIs.Size = New System.Drawing.Size(185, 20)
        Me.cboTertiarySubscriberIs.StyleController = Me.layoutcontrolMain
        Me.cboTertiarySubscriberIs.TabIndex = 212
        '
        'lupTertiaryInsType
        '
        Me.lupTertiaryInsType.EditValue = ""
        Me.lupTertiaryInsType.EnterMoveNextControl = True
        Me.lupTertiaryInsType.FriendlyName = ""
        Me.lupTertiaryInsType.Location = New System.Drawing.Point(484, 660)
        Me.lupTertiaryInsType.Name = "lupTertiaryInsType"
        Me.lupTertiaryInsType.Properties.AllowMouseWheel = False
        Me.lupTertiaryInsType.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Ellipsis)})
        Me.lupTertiaryInsType.Properties.NullText = ""
        Me.lupTertiaryInsType.RefreshDataSourceAction = Nothing
        Me.lupTertiaryInsType.SearchColumns = New String() {"QCODE", "DISPLAY_NAME"}
        Me.lupTertiaryInsType.ShowEditButton = False
        Me.lupTertiaryInsType.ShowInsertButton = False
        Me.lupTertiaryInsType.Size = New System.Drawing.Size(185, 20)
        Me.lupTertiaryInsType.StyleController = Me.layoutcontrolMain
        Me.lupTertiaryInsType.TabIndex = 183
        '
        'ckTertiaryAutoReady
        '
        Me.ckTertiaryAutoReady.Location = New System.Drawing.Point(673, 660)
        Me.ckTertiaryAutoReady.Name = "ckTertiaryAutoReady"
        Me.ckTertiaryAutoReady.Properties.Caption = "Auto Ready After Secondary"
        Me.ckTertiaryAutoReady.Properties.ContentAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.ckTertiaryAutoReady.Size = New System.Drawing.Size(360, 20)
        Me.ckTertiaryAutoReady.StyleController = Me.layoutcontrolMain
        Me.ckTertiaryAutoReady.TabIndex = 218
        '
        'txtTertiaryCCN
        '
        Me.txtTertiaryCCN.Location = New System.Drawing.Point(813, 734)
        Me.txtTertiaryCCN.Name = "txtTertiaryCCN"
        Me.txtTertiaryCCN.Size = New System.Drawing.Size(220, 20)
        Me.txtTertiaryCCN.StyleController = Me.layoutcontrolMain
        Me.txtTertiaryCCN.TabIndex = 215
        '
        'cboTertiaryAcceptAssignment
        '
        Me.cboTertiaryAcceptAssignment.EnterMoveNextControl = True
        Me.cboTertiaryAcceptAssignment.Location = New System.Drawing.Point(813, 758)
        Me.cboTertiaryAcceptAssignment.Name = "cboTertiaryAcceptAssignment"
        Me.cboTertiaryAcceptAssignment.Properties.AllowMouseWheel = False
        Me.cboTertiaryAcceptAssignment.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboTertiaryAcceptAssignment.Properties.Items.AddRange(New Object() {"A - Assignment Accepted", "B - Clinical Lab Services Only", "C - Not Assigned"})
        Me.cboTertiaryAcceptAssignment.Size = New System.Drawing.Size(220, 20)
        Me.cboTertiaryAcceptAssignment.StyleController = Me.layoutcontrolMain
        Me.cboTertiaryAcceptAssignment.TabIndex = 43
        '
        'txtTertiaryGroupID
        '
        Me.txtTertiaryGroupID.EnterMoveNextControl = True
        Me.txtTertiaryGroupID.Location = New System.Drawing.Point(484, 684)
        Me.txtTertiaryGroupID.Name = "txtTertiaryGroupID"
        Me.txtTertiaryGroupID.Size = New System.Drawing.Size(185, 20)
        Me.txtTertiaryGroupID.StyleController = Me.layoutcontrolMain
        Me.txtTertiaryGroupID.TabIndex = 28
        '
        'txtTertiaryGroupName
        '
        Me.txtTertiaryGroupName.EnterMoveNextControl = True
        Me.txtTertiaryGroupName.Location = New System.Drawing.Point(813, 684)
        Me.txtTertiaryGroupName.Name = "txtTertiaryGroupName"
        Me.txtTertiaryGroupName.Size = New System.Drawing.Size(220, 20)
        Me.txtTertiaryGroupName.StyleController = Me.layoutcontrolMain
        Me.txtTertiaryGroupName.TabIndex = 29
        '
        'cboTertiaryClaimFrequency
        '
        Me.cboTertiaryClaimFrequency.EditValue = "1 - Original Claim"
        Me.cboTertiaryClaimFrequency.Location = New System.Drawing.Point(813, 782)
        Me.cboTertiaryClaimFrequency.Name = "cboTertiaryClaimFrequency"
        Me.cboTertiaryClaimFrequency.Properties.AllowMouseWheel = False
        Me.cboTertiaryClaimFrequency.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboTertiaryClaimFrequency.Properties.Items.AddRange(New Object() {"1 - Original Claim", "7 - Replacement", "8 - Void"})
        Me.cboTertiaryClaimFrequency.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboTertiaryClaimFrequency.Size = New System.Drawing.Size(220, 20)
        Me.cboTertiaryClaimFrequency.StyleController = Me.layoutcontrolMain
        Me.cboTertiaryClaimFrequency.TabIndex = 216
        '
        'cmdReadyPrimary
        '
        Me.cmdReadyPrimary.Location = New System.Drawing.Point(1006, 68)
        Me.cmdReadyPrimary.Name = "cmdReadyPrimary"
        Me.cmdReadyPrimary.Size = New System.Drawing.Size(68, 22)
        Me.cmdReadyPrimary.StyleController = Me.layoutcontrolMain
        Me.cmdReadyPrimary.TabIndex = 221
        Me.cmdReadyPrimary.TabStop = False
        Me.cmdReadyPrimary.Text = "Ready"
        '
        'cmdReadySecondary
        '
        Me.cmdReadySecondary.Location = New System.Drawing.Point(1006, 94)
        Me.cmdReadySecondary.Name = "cmdReadySecondary"
        Me.cmdReadySecondary.Size = New System.Drawing.Size(68, 22)
        Me.cmdReadySecondary.StyleController = Me.layoutcontrolMain
        Me.cmdReadySecondary.TabIndex = 222
        Me.cmdReadySecondary.TabStop = False
        Me.cmdReadySecondary.Text = "Ready"
        '
        'cmdReadyTertiary
        '
        Me.cmdReadyTertiary.Location = New System.Drawing.Point(1006, 120)
        Me.cmdReadyTertiary.Name = "cmdReadyTertiary"
        Me.cmdReadyTertiary.Size = New System.Drawing.Size(68, 22)
        Me.cmdReadyTertiary.StyleController = Me.layoutcontrolMain
        Me.cmdReadyTertiary.TabIndex = 223
        Me.cmdReadyTertiary.TabStop = False
        Me.cmdReadyTertiary.Text = "Ready"
        '
        'cboPrimaryPlanName
        '
        Me.cboPrimaryPlanName.Location = New System.Drawing.Point(807, 360)
        Me.cboPrimaryPlanName.Name = "cboPrimaryPlanName"
        Me.cboPrimaryPlanName.Properties.AllowMouseWheel = False
        Me.cboPrimaryPlanName.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboPrimaryPlanName.Size = New System.Drawing.Size(255, 20)
        Me.cboPrimaryPlanName.StyleController = Me.layoutcontrolMain
        Me.cboPrimaryPlanName.TabIndex = 225
        '
        'cboPrimaryPlanName1
        '
        Me.cboPrimaryPlanName1.Location = New System.Drawing.Point(808, 550)
        Me.cboPrimaryPlanName1.Name = "cboPrimaryPlanName1"
        Me.cboPrimaryPlanName1.Properties.AllowMouseWheel = False
        Me.cboPrimaryPlanName1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboPrimaryPlanName1.Size = New System.Drawing.Size(254, 20)
        Me.cboPrimaryPlanName1.StyleController = Me.layoutcontrolMain
        Me.cboPrimaryPlanName1.TabIndex = 225
        '
        'cboPrimaryPlanName2
        '
        Me.cboPrimaryPlanName2.Location = New System.Drawing.Point(813, 708)
        Me.cboPrimaryPlanName2.Name = "cboPrimaryPlanName2"
        Me.cboPrimaryPlanName2.Properties.AllowMouseWheel = False
        Me.cboPrimaryPlanName2.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboPrimaryPlanName2.Size = New System.Drawing.Size(220, 20)
        Me.cboPrimaryPlanName2.StyleController = Me.layoutcontrolMain
        Me.cboPrimaryPlanName2.TabIndex = 225
        '
        'splitDetails
        '
        Me.splitDetails.Collapsed = True
        Me.splitDetails.CollapsePanel = DevExpress.XtraEditors.SplitCollapsePanel.Panel2
        Me.splitDetails.Location = New System.Drawing.Point(24, 280)
        Me.splitDetails.Name = "splitDetails"
        '
        'splitDetails.Panel1
        '
        Me.splitDetails.Panel1.AutoScroll = True
        Me.splitDetails.Panel1.Controls.Add(Me.popupForTransmit)
        Me.splitDetails.Panel1.Controls.Add(Me.XtraScrollableControlDetailGrid)
        Me.splitDetails.Panel1.Controls.Add(Me.popupForPrintDropDown)
        Me.splitDetails.Panel1.Text = "Panel1"
        '
        'splitDetails.Panel2
        '
        Me.splitDetails.Panel2.Controls.Add(Me.LayoutControlDetails)
        Me.splitDetails.Panel2.Text = "Panel2"
        Me.splitDetails.Size = New System.Drawing.Size(1050, 440)
        Me.splitDetails.SplitterPosition = 200
        Me.splitDetails.TabIndex = 15
        '
        'XtraScrollableControlDetailGrid
        '
        Me.XtraScrollableControlDetailGrid.AutoScrollMinSize = New System.Drawing.Size(1000, 0)
        Me.XtraScrollableControlDetailGrid.Controls.Add(Me.gridDetails)
        Me.XtraScrollableControlDetailGrid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControlDetailGrid.Location = New System.Drawing.Point(0, 0)
        Me.XtraScrollableControlDetailGrid.Name = "XtraScrollableControlDetailGrid"
        Me.XtraScrollableControlDetailGrid.Size = New System.Drawing.Size(1044, 440)
        Me.XtraScrollableControlDetailGrid.TabIndex = 65
        Me.XtraScrollableControlDetailGrid.TabStop = False
        '
        'gridDetails
        '
        Me.gridDetails.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridDetails.Location = New System.Drawing.Point(0, 0)
        Me.gridDetails.MainView = Me.viewDetails
        Me.gridDetails.MenuManager = Me.barXmitStatements
        Me.gridDetails.Name = "gridDetails"
        Me.gridDetails.Size = New System.Drawing.Size(1044, 440)
        Me.gridDetails.TabIndex = 64
        Me.gridDetails.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.viewDetails})
        '
        'viewDetails
        '
        Me.viewDetails.GridControl = Me.gridDetails
        Me.viewDetails.Name = "viewDetails"
        Me.viewDetails.OptionsBehavior.AllowAddRows = DevExpress.Utils.DefaultBoolean.[True]
        Me.viewDetails.OptionsBehavior.AllowDeleteRows = DevExpress.Utils.DefaultBoolean.[True]
        Me.viewDetails.OptionsCustomization.AllowGroup = False
        Me.viewDetails.OptionsCustomization.AllowSort = False
        Me.viewDetails.OptionsFilter.AllowFilterEditor = False
        Me.viewDetails.OptionsLayout.StoreAllOptions = True
        Me.viewDetails.OptionsMenu.EnableFooterMenu = False
        Me.viewDetails.OptionsMenu.EnableGroupPanelMenu = False
        Me.viewDetails.OptionsMenu.ShowAutoFilterRowItem = False
        Me.viewDetails.OptionsMenu.ShowDateTimeGroupIntervalItems = False
        Me.viewDetails.OptionsMenu.ShowGroupSortSummaryItems = False
        Me.viewDetails.OptionsMenu.ShowSplitItem = False
        Me.viewDetails.OptionsMenu.ShowSummaryItemMode = DevExpress.Utils.DefaultBoolean.[False]
        Me.viewDetails.OptionsNavigation.AutoFocusNewRow = True
        Me.viewDetails.OptionsNavigation.EnterMoveNextColumn = True
        Me.viewDetails.OptionsSelection.EnableAppearanceFocusedRow = False
        Me.viewDetails.OptionsSelection.EnableAppearanceHotTrackedRow = DevExpress.Utils.DefaultBoolean.[False]
        Me.viewDetails.OptionsView.NewItemRowPosition = DevExpress.XtraGrid.Views.Grid.NewItemRowPosition.Bottom
        Me.viewDetails.OptionsView.ShowGroupPanel = False
        '
        'LayoutControlDetails
        '
        Me.LayoutControlDetails.Controls.Add(Me.lupDetailCode)
        Me.LayoutControlDetails.Controls.Add(Me.lupDetailProvider)
        Me.LayoutControlDetails.Controls.Add(Me.txtDetailCheckNumber)
        Me.LayoutControlDetails.Controls.Add(Me.dtpDetailDateTo)
        Me.LayoutControlDetails.Controls.Add(Me.dtpDetailDateFrom)
        Me.LayoutControlDetails.Controls.Add(Me.cmdDetailsOK)
        Me.LayoutControlDetails.Controls.Add(Me.cmdDetailsCancel)
        Me.LayoutControlDetails.Controls.Add(Me.txtDetailDxPointers)
        Me.LayoutControlDetails.Controls.Add(Me.txtDetailM1)
        Me.LayoutControlDetails.Controls.Add(Me.txtDetailM2)
        Me.LayoutControlDetails.Controls.Add(Me.txtDetailM3)
        Me.LayoutControlDetails.Controls.Add(Me.txtDetailM4)
        Me.LayoutControlDetails.Controls.Add(Me.txtDetailPOS)
        Me.LayoutControlDetails.Controls.Add(Me.txtDetailAmount)
        Me.LayoutControlDetails.Controls.Add(Me.udDetailUnits)
        Me.LayoutControlDetails.Controls.Add(Me.txtDetailNote)
        Me.LayoutControlDetails.Controls.Add(Me.txtDetailNDCCode)
        Me.LayoutControlDetails.Controls.Add(Me.udDetailNDCUnits)
        Me.LayoutControlDetails.Controls.Add(Me.cboDetailNDCUnitType)
        Me.LayoutControlDetails.Controls.Add(Me.txtDetailCPT)
        Me.LayoutControlDetails.Controls.Add(Me.txtDetailCPTDescription)
        Me.LayoutControlDetails.Controls.Add(Me.txtDetailRevenueCode)
        Me.LayoutControlDetails.Controls.Add(Me.txtDetailCPTUB04)
        Me.LayoutControlDetails.Controls.Add(Me.txtDetailExtended)
        Me.LayoutControlDetails.Controls.Add(Me.txtDetailExpected)
        Me.LayoutControlDetails.Controls.Add(Me.ckDetailTaxable)
        Me.LayoutControlDetails.Controls.Add(Me.ckDetailIncludeOnCMSClaims)
        Me.LayoutControlDetails.Controls.Add(Me.ckDetailsIncludeOnUB04Claims)
        Me.LayoutControlDetails.Controls.Add(Me.udDetailAnesthesiaMinutes)
        Me.LayoutControlDetails.Controls.Add(Me.txtDetailPatientPortion)
        Me.LayoutControlDetails.Controls.Add(Me.cboDetailPaymentMethod)
        Me.LayoutControlDetails.Controls.Add(Me.txtDetailReasonCode)
        Me.LayoutControlDetails.Controls.Add(Me.ckDetailPrintNoteOnStatement)
        Me.LayoutControlDetails.Controls.Add(Me.ckDetailPrintNoteOnClaim)
        Me.LayoutControlDetails.Controls.Add(Me.ckDetailsChargePatientOnly)
        Me.LayoutControlDetails.Controls.Add(Me.txtDetailRVU)
        Me.LayoutControlDetails.Controls.Add(Me.txtDetailNDCUnitPrice)
        Me.LayoutControlDetails.Controls.Add(Me.txtDetailNDCRxNumber)
        Me.LayoutControlDetails.Controls.Add(Me.dtpDetailNDCRxDate)
        Me.LayoutControlDetails.Controls.Add(Me.txtDetailNDCBatchNumber)
        Me.LayoutControlDetails.Controls.Add(Me.cboDetailNDCRxType)
        Me.LayoutControlDetails.Controls.Add(Me.txtDetailModifyingRow)
        Me.LayoutControlDetails.Controls.Add(Me.cboDetailsPayType)
        Me.LayoutControlDetails.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutControlDetails.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlDetails.Name = "LayoutControlDetails"
        Me.LayoutControlDetails.OptionsFocus.AllowFocusControlOnActivatedTabPage = True
        Me.LayoutControlDetails.OptionsFocus.AllowFocusGroups = False
        Me.LayoutControlDetails.Root = Me.Root
        Me.LayoutControlDetails.Size = New System.Drawing.Size(0, 0)
        Me.LayoutControlDetails.TabIndex = 0
        Me.LayoutControlDetails.Text = "Charge and Payment Details"
        '
        'lupDetailCode
        '
        Me.lupDetailCode.EnterMoveNextControl = True
        Me.lupDetailCode.FriendlyName = ""
        Me.lupDetailCode.Location = New System.Drawing.Point(328, 70)
        Me.lupDetailCode.MenuManager = Me.barXmitStatements
        Me.lupDetailCode.Name = "lupDetailCode"
        Me.lupDetailCode.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Ellipsis)})
        Me.lupDetailCode.Properties.NullText = ""
        Me.lupDetailCode.Properties.SearchMode = DevExpress.XtraEditors.Controls.SearchMode.AutoComplete
        Me.lupDetailCode.RefreshDataSourceAction = Nothing
        Me.lupDetailCode.SearchColumns = New String() {"QCODE", "DISPLAY_NAME"}
        Me.lupDetailCode.ShowEditButton = False
        Me.lupDetailCode.ShowInsertButton = False
        Me.lupDetailCode.Size = New System.Drawing.Size(50, 20)
        Me.lupDetailCode.StyleController = Me.LayoutControlDetails
        Me.lupDetailCode.TabIndex = 52
        '
        'lupDetailProvider
        '
        Me.lupDetailProvider.EnterMoveNextControl = True
        Me.lupDetailProvider.FriendlyName = ""
        Me.lupDetailProvider.Location = New System.Drawing.Point(149, 70)
        Me.lupDetailProvider.MenuManager = Me.barXmitStatements
        Me.lupDetailProvider.Name = "lupDetailProvider"
        Me.lupDetailProvider.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Ellipsis)})
        Me.lupDetailProvider.Properties.NullText = ""
        Me.lupDetailProvider.Properties.SearchMode = DevExpress.XtraEditors.Controls.SearchMode.AutoComplete
        Me.lupDetailProvider.RefreshDataSourceAction = Nothing
        Me.lupDetailProvider.SearchColumns = New String() {"QCODE", "DISPLAY_NAME"}
        Me.lupDetailProvider.ShowEditButton = False
        Me.lupDetailProvider.ShowInsertButton = False
        Me.lupDetailProvider.Size = New System.Drawing.Size(50, 20)
        Me.lupDetailProvider.StyleController = Me.LayoutControlDetails
        Me.lupDetailProvider.TabIndex = 51
        '
        'txtDetailCheckNumber
        '
        Me.txtDetailCheckNumber.EnterMoveNextControl = True
        Me.txtDetailCheckNumber.Location = New System.Drawing.Point(659, 92)
        Me.txtDetailCheckNumber.Name = "txtDetailCheckNumber"
        Me.txtDetailCheckNumber.Properties.MaxLength = 50
        Me.txtDetailCheckNumber.Size = New System.Drawing.Size(62, 20)
        Me.txtDetailCheckNumber.StyleController = Me.LayoutControlDetails
        Me.txtDetailCheckNumber.TabIndex = 23
        '
        'dtpDetailDateTo
        '
        Me.dtpDetailDateTo.EditValue = Nothing
        Me.dtpDetailDateTo.EnterMoveNextControl = True
        Me.dtpDetailDateTo.Location = New System.Drawing.Point(328, 46)
        Me.dtpDetailDateTo.Name = "dtpDetailDateTo"
        Me.dtpDetailDateTo.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtpDetailDateTo.Size = New System.Drawing.Size(50, 20)
        Me.dtpDetailDateTo.StyleController = Me.LayoutControlDetails
        Me.dtpDetailDateTo.TabIndex = 7
        '
        'dtpDetailDateFrom
        '
        Me.dtpDetailDateFrom.EditValue = Nothing
        Me.dtpDetailDateFrom.EnterMoveNextControl = True
        Me.dtpDetailDateFrom.Location = New System.Drawing.Point(149, 46)
        Me.dtpDetailDateFrom.Name = "dtpDetailDateFrom"
        Me.dtpDetailDateFrom.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtpDetailDateFrom.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtpDetailDateFrom.Size = New System.Drawing.Size(50, 20)
        Me.dtpDetailDateFrom.StyleController = Me.LayoutControlDetails
        Me.dtpDetailDateFrom.TabIndex = 6
        '
        'cmdDetailsOK
        '
        Me.cmdDetailsOK.Enabled = False
        Me.cmdDetailsOK.Location = New System.Drawing.Point(373, 396)
        Me.cmdDetailsOK.Name = "cmdDetailsOK"
        Me.cmdDetailsOK.Size = New System.Drawing.Size(360, 22)
        Me.cmdDetailsOK.StyleController = Me.LayoutControlDetails
        Me.cmdDetailsOK.TabIndex = 4
        Me.cmdDetailsOK.Text = "&OK"
        '
        'cmdDetailsCancel
        '
        Me.cmdDetailsCancel.Location = New System.Drawing.Point(12, 396)
        Me.cmdDetailsCancel.Name = "cmdDetailsCancel"
        Me.cmdDetailsCancel.Size = New System.Drawing.Size(357, 22)
        Me.cmdDetailsCancel.StyleController = Me.LayoutControlDetails
        Me.cmdDetailsCancel.TabIndex = 5
        Me.cmdDetailsCancel.Text = "Cancel"
        '
        'txtDetailDxPointers
        '
        Me.txtDetailDxPointers.EnterMoveNextControl = True
        Me.txtDetailDxPointers.Location = New System.Drawing.Point(507, 70)
        Me.txtDetailDxPointers.Name = "txtDetailDxPointers"
        Me.txtDetailDxPointers.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDetailDxPointers.Properties.MaxLength = 4
        Me.txtDetailDxPointers.Size = New System.Drawing.Size(50, 20)
        Me.txtDetailDxPointers.StyleController = Me.LayoutControlDetails
        Me.txtDetailDxPointers.TabIndex = 9
        '
        'txtDetailM1
        '
        Me.txtDetailM1.EnterMoveNextControl = True
        Me.txtDetailM1.Location = New System.Drawing.Point(222, 186)
        Me.txtDetailM1.Name = "txtDetailM1"
        Me.txtDetailM1.Properties.MaskSettings.Set("MaskManagerType", GetType(DevExpress.Data.Mask.SimpleMaskManager))
        Me.txtDetailM1.Properties.MaskSettings.Set("mask", "AA")
        Me.txtDetailM1.Properties.MaxLength = 2
        Me.txtDetailM1.Size = New System.Drawing.Size(37, 20)
        Me.txtDetailM1.StyleController = Me.LayoutControlDetails
        Me.txtDetailM1.TabIndex = 11
        '
        'txtDetailM2
        '
        Me.txtDetailM2.EnterMoveNextControl = True
        Me.txtDetailM2.Location = New System.Drawing.Point(282, 186)
        Me.txtDetailM2.Name = "txtDetailM2"
        Me.txtDetailM2.Properties.MaskSettings.Set("MaskManagerType", GetType(DevExpress.Data.Mask.SimpleMaskManager))
        Me.txtDetailM2.Properties.MaskSettings.Set("mask", "AA")
        Me.txtDetailM2.Properties.MaxLength = 2
        Me.txtDetailM2.Size = New System.Drawing.Size(37, 20)
        Me.txtDetailM2.StyleController = Me.LayoutControlDetails
        Me.txtDetailM2.TabIndex = 12
        '
        'txtDetailM3
        '
        Me.txtDetailM3.EnterMoveNextControl = True
        Me.txtDetailM3.Location = New System.Drawing.Point(342, 186)
        Me.txtDetailM3.Name = "txtDetailM3"
        Me.txtDetailM3.Properties.MaskSettings.Set("MaskManagerType", GetType(DevExpress.Data.Mask.SimpleMaskManager))
        Me.txtDetailM3.Properties.MaskSettings.Set("mask", "AA")
        Me.txtDetailM3.Properties.MaxLength = 2
        Me.txtDetailM3.Size = New System.Drawing.Size(37, 20)
        Me.txtDetailM3.StyleController = Me.LayoutControlDetails
        Me.txtDetailM3.TabIndex = 13
        '
        'txtDetailM4
        '
        Me.txtDetailM4.EnterMoveNextControl = True
        Me.txtDetailM4.Location = New System.Drawing.Point(402, 186)
        Me.txtDetailM4.Name = "txtDetailM4"
        Me.txtDetailM4.Properties.MaskSettings.Set("MaskManagerType", GetType(DevExpress.Data.Mask.SimpleMaskManager))
        Me.txtDetailM4.Properties.MaskSettings.Set("mask", "AA")
        Me.txtDetailM4.Properties.MaxLength = 2
        Me.txtDetailM4.Size = New System.Drawing.Size(37, 20)
        Me.txtDetailM4.StyleController = Me.LayoutControlDetails
        Me.txtDetailM4.TabIndex = 14
        '
        'txtDetailPOS
        '
        Me.txtDetailPOS.EnterMoveNextControl = True
        Me.txtDetailPOS.Location = New System.Drawing.Point(507, 118)
        Me.txtDetailPOS.Name = "txtDetailPOS"
        Me.txtDetailPOS.Properties.MaskSettings.Set("MaskManagerType", GetType(DevExpress.Data.Mask.SimpleMaskManager))
        Me.txtDetailPOS.Properties.MaskSettings.Set("mask", "AA")
        Me.txtDetailPOS.Properties.MaxLength = 2
        Me.txtDetailPOS.Size = New System.Drawing.Size(50, 20)
        Me.txtDetailPOS.StyleController = Me.LayoutControlDetails
        Me.txtDetailPOS.TabIndex = 15
        '
        'txtDetailAmount
        '
        Me.txtDetailAmount.EnterMoveNextControl = True
        Me.txtDetailAmount.Location = New System.Drawing.Point(149, 94)
        Me.txtDetailAmount.Name = "txtDetailAmount"
        Me.txtDetailAmount.Properties.BeepOnError = True
        Me.txtDetailAmount.Properties.MaskSettings.Set("MaskManagerType", GetType(DevExpress.Data.Mask.NumericMaskManager))
        Me.txtDetailAmount.Properties.MaskSettings.Set("autoHideDecimalSeparator", False)
        Me.txtDetailAmount.Properties.MaskSettings.Set("mask", "c")
        Me.txtDetailAmount.Properties.UseMaskAsDisplayFormat = True
        Me.txtDetailAmount.Size = New System.Drawing.Size(50, 20)
        Me.txtDetailAmount.StyleController = Me.LayoutControlDetails
        Me.txtDetailAmount.TabIndex = 16
        '
        'udDetailUnits
        '
        Me.udDetailUnits.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.udDetailUnits.EnterMoveNextControl = True
        Me.udDetailUnits.Location = New System.Drawing.Point(328, 94)
        Me.udDetailUnits.Name = "udDetailUnits"
        Me.udDetailUnits.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.udDetailUnits.Size = New System.Drawing.Size(50, 20)
        Me.udDetailUnits.StyleController = Me.LayoutControlDetails
        Me.udDetailUnits.TabIndex = 17
        '
        'txtDetailNote
        '
        Me.txtDetailNote.EnterMoveNextControl = True
        Me.txtDetailNote.Location = New System.Drawing.Point(592, 186)
        Me.txtDetailNote.Name = "txtDetailNote"
        Me.txtDetailNote.Properties.MaxLength = 80
        Me.txtDetailNote.Size = New System.Drawing.Size(129, 20)
        Me.txtDetailNote.StyleController = Me.LayoutControlDetails
        Me.txtDetailNote.TabIndex = 19
        '
        'txtDetailNDCCode
        '
        Me.txtDetailNDCCode.EditValue = ""
        Me.txtDetailNDCCode.Location = New System.Drawing.Point(78, 302)
        Me.txtDetailNDCCode.Name = "txtDetailNDCCode"
        Me.txtDetailNDCCode.Properties.MaxLength = 11
        Me.txtDetailNDCCode.Size = New System.Drawing.Size(84, 20)
        Me.txtDetailNDCCode.StyleController = Me.LayoutControlDetails
        Me.txtDetailNDCCode.TabIndex = 20
        '
        'udDetailNDCUnits
        '
        Me.udDetailNDCUnits.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.udDetailNDCUnits.Location = New System.Drawing.Point(219, 302)
        Me.udDetailNDCUnits.Name = "udDetailNDCUnits"
        Me.udDetailNDCUnits.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.udDetailNDCUnits.Size = New System.Drawing.Size(76, 20)
        Me.udDetailNDCUnits.StyleController = Me.LayoutControlDetails
        Me.udDetailNDCUnits.TabIndex = 21
        '
        'cboDetailNDCUnitType
        '
        Me.cboDetailNDCUnitType.Location = New System.Drawing.Point(374, 302)
        Me.cboDetailNDCUnitType.Name = "cboDetailNDCUnitType"
        Me.cboDetailNDCUnitType.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboDetailNDCUnitType.Size = New System.Drawing.Size(71, 20)
        Me.cboDetailNDCUnitType.StyleController = Me.LayoutControlDetails
        Me.cboDetailNDCUnitType.TabIndex = 22
        '
        'txtDetailCPT
        '
        Me.txtDetailCPT.EnterMoveNextControl = True

    End Sub

End Class
