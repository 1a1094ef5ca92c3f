Partial Class frmBilling
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart4()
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
        Dim EditorButtonImageOptions5 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject17 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject18 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject19 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject20 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBilling))
        '
        'dtpBillCreatedDate.Properties
        '
        EditorButtonImageOptions1.Image = My.Resources.Resources.calendar
        Me.dtpBillCreatedDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, EditorButtonImageOptions1, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, SerializableAppearanceObject2, SerializableAppearanceObject3, SerializableAppearanceObject4, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.[Default])})
        '
        'dtpBillCreatedDate.Properties.CalendarTimeProperties
        '
        Me.dtpBillCreatedDate.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtpBillCreatedDate.Size = New System.Drawing.Size(119, 22)
        Me.dtpBillCreatedDate.StyleController = Me.layoutcontrolMain
        Me.dtpBillCreatedDate.TabIndex = 60
        '
        'txtSecondaryBalance
        '
        Me.txtSecondaryBalance.EditValue = "0.00"
        Me.txtSecondaryBalance.Enabled = False
        Me.txtSecondaryBalance.Location = New System.Drawing.Point(400, 816)
        Me.txtSecondaryBalance.Name = "txtSecondaryBalance"
        Me.txtSecondaryBalance.Properties.Appearance.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.txtSecondaryBalance.Properties.Appearance.Options.UseBackColor = True
        Me.txtSecondaryBalance.Properties.Appearance.Options.UseTextOptions = True
        Me.txtSecondaryBalance.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.txtSecondaryBalance.Size = New System.Drawing.Size(91, 20)
        Me.txtSecondaryBalance.StyleController = Me.layoutcontrolMain
        Me.txtSecondaryBalance.TabIndex = 51
        '
        'txtTertiaryBalance
        '
        Me.txtTertiaryBalance.EditValue = "0.00"
        Me.txtTertiaryBalance.Enabled = False
        Me.txtTertiaryBalance.Location = New System.Drawing.Point(635, 816)
        Me.txtTertiaryBalance.Name = "txtTertiaryBalance"
        Me.txtTertiaryBalance.Properties.Appearance.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.txtTertiaryBalance.Properties.Appearance.Options.UseBackColor = True
        Me.txtTertiaryBalance.Properties.Appearance.Options.UseTextOptions = True
        Me.txtTertiaryBalance.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.txtTertiaryBalance.Size = New System.Drawing.Size(92, 20)
        Me.txtTertiaryBalance.StyleController = Me.layoutcontrolMain
        Me.txtTertiaryBalance.TabIndex = 51
        '
        'txtCoPay
        '
        Me.txtCoPay.EditValue = New Decimal(New Integer() {0, 0, 0, 131072})
        Me.txtCoPay.EnterMoveNextControl = True
        Me.txtCoPay.Location = New System.Drawing.Point(427, 140)
        Me.txtCoPay.MinimumSize = New System.Drawing.Size(114, 0)
        Me.txtCoPay.Name = "txtCoPay"
        Me.txtCoPay.Properties.MaskSettings.Set("MaskManagerType", GetType(DevExpress.Data.Mask.NumericMaskManager))
        Me.txtCoPay.Properties.MaskSettings.Set("mask", "c2")
        Me.txtCoPay.Properties.MaskSettings.Set("valueAfterDelete", DevExpress.Data.Mask.NumericMaskManager.ValueAfterDelete.ZeroThenNull)
        Me.txtCoPay.Properties.MaskSettings.Set("hideInsignificantZeros", False)
        Me.txtCoPay.Properties.NullText = "0"
        Me.txtCoPay.Properties.UseMaskAsDisplayFormat = True
        Me.txtCoPay.Size = New System.Drawing.Size(114, 20)
        Me.txtCoPay.StyleController = Me.layoutcontrolMain
        Me.txtCoPay.TabIndex = 61
        '
        'cboPrimaryStatus
        '
        Me.cboPrimaryStatus.EditValue = ""
        Me.cboPrimaryStatus.EnterMoveNextControl = True
        Me.cboPrimaryStatus.Location = New System.Drawing.Point(897, 68)
        Me.cboPrimaryStatus.Name = "cboPrimaryStatus"
        Me.cboPrimaryStatus.Properties.AllowMouseWheel = False
        Me.cboPrimaryStatus.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboPrimaryStatus.Properties.Items.AddRange(New Object() {"Ready", "Rebill", "Accepted", "Hold", "Rejected", "Denied", "Invalid", "Ack-CH", "Ack-Pyr", "Sent", "Paid"})
        Me.cboPrimaryStatus.Size = New System.Drawing.Size(105, 20)
        Me.cboPrimaryStatus.StyleController = Me.layoutcontrolMain
        Me.cboPrimaryStatus.TabIndex = 62
        '
        'cboSecondaryStatus
        '
        Me.cboSecondaryStatus.EnterMoveNextControl = True
        Me.cboSecondaryStatus.Location = New System.Drawing.Point(897, 94)
        Me.cboSecondaryStatus.Name = "cboSecondaryStatus"
        Me.cboSecondaryStatus.Properties.AllowMouseWheel = False
        Me.cboSecondaryStatus.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboSecondaryStatus.Properties.Items.AddRange(New Object() {"Ready", "Rebill", "Accepted", "Hold", "Rejected", "Denied", "Invalid", "Ack-CH", "Ack-Pyr", "Sent", "Paid"})
        Me.cboSecondaryStatus.Size = New System.Drawing.Size(105, 20)
        Me.cboSecondaryStatus.StyleController = Me.layoutcontrolMain
        Me.cboSecondaryStatus.TabIndex = 63
        '
        'cboTertiaryStatus
        '
        Me.cboTertiaryStatus.EnterMoveNextControl = True
        Me.cboTertiaryStatus.Location = New System.Drawing.Point(897, 120)
        Me.cboTertiaryStatus.Name = "cboTertiaryStatus"
        Me.cboTertiaryStatus.Properties.AllowMouseWheel = False
        Me.cboTertiaryStatus.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboTertiaryStatus.Properties.Items.AddRange(New Object() {"Ready", "Rebill", "Accepted", "Hold", "Rejected", "Denied", "Invalid", "Ack-CH", "Ack-Pyr", "Sent", "Paid"})
        Me.cboTertiaryStatus.Size = New System.Drawing.Size(105, 20)
        Me.cboTertiaryStatus.StyleController = Me.layoutcontrolMain
        Me.cboTertiaryStatus.TabIndex = 64
        '
        'dtpPrimaryIssueDate
        '
        Me.dtpPrimaryIssueDate.EditValue = Nothing
        Me.dtpPrimaryIssueDate.EnterMoveNextControl = True
        Me.dtpPrimaryIssueDate.Location = New System.Drawing.Point(176, 360)
        Me.dtpPrimaryIssueDate.Name = "dtpPrimaryIssueDate"
        '
        'dtpPrimaryIssueDate.Properties
        '
        EditorButtonImageOptions2.Image = My.Resources.Resources.calendar
        Me.dtpPrimaryIssueDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, EditorButtonImageOptions2, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject5, SerializableAppearanceObject6, SerializableAppearanceObject7, SerializableAppearanceObject8, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.[Default])})
        '
        'dtpPrimaryIssueDate.Properties.CalendarTimeProperties
        '
        Me.dtpPrimaryIssueDate.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtpPrimaryIssueDate.Properties.MaskSettings.Set("mask", "d")
        Me.dtpPrimaryIssueDate.Properties.MaskSettings.Set("useAdvancingCaret", True)
        Me.dtpPrimaryIssueDate.Size = New System.Drawing.Size(170, 22)
        Me.dtpPrimaryIssueDate.StyleController = Me.layoutcontrolMain
        Me.dtpPrimaryIssueDate.TabIndex = 26
        '
        'txtPrimaryClaimNumber
        '
        Me.txtPrimaryClaimNumber.EnterMoveNextControl = True
        Me.txtPrimaryClaimNumber.Location = New System.Drawing.Point(176, 386)
        Me.txtPrimaryClaimNumber.Name = "txtPrimaryClaimNumber"
        Me.txtPrimaryClaimNumber.Size = New System.Drawing.Size(170, 20)
        Me.txtPrimaryClaimNumber.StyleController = Me.layoutcontrolMain
        Me.txtPrimaryClaimNumber.TabIndex = 42
        '
        'txtPrimaryAuth
        '
        Me.txtPrimaryAuth.EnterMoveNextControl = True
        Me.txtPrimaryAuth.Location = New System.Drawing.Point(490, 386)
        Me.txtPrimaryAuth.Name = "txtPrimaryAuth"
        Me.txtPrimaryAuth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.txtPrimaryAuth.Size = New System.Drawing.Size(173, 20)
        Me.txtPrimaryAuth.StyleController = Me.layoutcontrolMain
        Me.txtPrimaryAuth.TabIndex = 41
        '
        'lupPrimaryInsType
        '
        Me.lupPrimaryInsType.EditValue = ""
        Me.lupPrimaryInsType.EnterMoveNextControl = True
        Me.lupPrimaryInsType.FriendlyName = ""
        Me.lupPrimaryInsType.Location = New System.Drawing.Point(490, 312)
        Me.lupPrimaryInsType.Name = "lupPrimaryInsType"
        Me.lupPrimaryInsType.Properties.AllowMouseWheel = False
        Me.lupPrimaryInsType.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Search)})
        Me.lupPrimaryInsType.Properties.NullText = ""
        Me.lupPrimaryInsType.RefreshDataSourceAction = Nothing
        Me.lupPrimaryInsType.SearchColumns = New String() {"QCODE", "DISPLAY_NAME"}
        Me.lupPrimaryInsType.ShowEditButton = False
        Me.lupPrimaryInsType.ShowInsertButton = False
        Me.lupPrimaryInsType.Size = New System.Drawing.Size(173, 20)
        Me.lupPrimaryInsType.StyleController = Me.layoutcontrolMain
        Me.lupPrimaryInsType.TabIndex = 182
        '
        'txtPrimaryID
        '
        Me.txtPrimaryID.EnterMoveNextControl = True
        Me.txtPrimaryID.Location = New System.Drawing.Point(176, 336)
        Me.txtPrimaryID.Name = "txtPrimaryID"
        Me.txtPrimaryID.Size = New System.Drawing.Size(170, 20)
        Me.txtPrimaryID.StyleController = Me.layoutcontrolMain
        Me.txtPrimaryID.TabIndex = 23
        '
        'cboPrimarySubscriberRelationship
        '
        Me.cboPrimarySubscriberRelationship.EnterMoveNextControl = True
        Me.cboPrimarySubscriberRelationship.Location = New System.Drawing.Point(176, 410)
        Me.cboPrimarySubscriberRelationship.Name = "cboPrimarySubscriberRelationship"
        Me.cboPrimarySubscriberRelationship.Properties.AllowMouseWheel = False
        Me.cboPrimarySubscriberRelationship.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboPrimarySubscriberRelationship.Properties.Items.AddRange(New Object() {"18 Self", "01 Spouse", "19 Child", "20 Employee", "21 Unknown", "39 Organ Donor", "40 Cadaver Donor", "53 Life Partner", "G8 Other Relationship"})
        Me.cboPrimarySubscriberRelationship.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboPrimarySubscriberRelationship.Size = New System.Drawing.Size(170, 20)
        Me.cboPrimarySubscriberRelationship.StyleController = Me.layoutcontrolMain
        Me.cboPrimarySubscriberRelationship.TabIndex = 45
        '
        'cboPrimarySubscriberIs
        '
        Me.cboPrimarySubscriberIs.EnterMoveNextControl = True
        Me.cboPrimarySubscriberIs.Location = New System.Drawing.Point(490, 410)
        Me.cboPrimarySubscriberIs.Name = "cboPrimarySubscriberIs"
        Me.cboPrimarySubscriberIs.Properties.AllowMouseWheel = False
        Me.cboPrimarySubscriberIs.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboPrimarySubscriberIs.Properties.Items.AddRange(New Object() {"Another Patient", "Guarantor"})
        Me.cboPrimarySubscriberIs.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboPrimarySubscriberIs.Size = New System.Drawing.Size(173, 20)
        Me.cboPrimarySubscriberIs.StyleController = Me.layoutcontrolMain
        Me.cboPrimarySubscriberIs.TabIndex = 212
        '
        'dtpPrimaryExpiration
        '
        Me.dtpPrimaryExpiration.EditValue = Nothing
        Me.dtpPrimaryExpiration.EnterMoveNextControl = True
        Me.dtpPrimaryExpiration.Location = New System.Drawing.Point(490, 360)
        Me.dtpPrimaryExpiration.Name = "dtpPrimaryExpiration"
        '
        'dtpPrimaryExpiration.Properties
        '
        EditorButtonImageOptions3.Image = My.Resources.Resources.calendar
        Me.dtpPrimaryExpiration.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, EditorButtonImageOptions3, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject9, SerializableAppearanceObject10, SerializableAppearanceObject11, SerializableAppearanceObject12, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.[Default])})
        '
        'dtpPrimaryExpiration.Properties.CalendarTimeProperties
        '
        Me.dtpPrimaryExpiration.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtpPrimaryExpiration.Properties.MaskSettings.Set("mask", "d")
        Me.dtpPrimaryExpiration.Properties.MaskSettings.Set("useAdvancingCaret", True)
        Me.dtpPrimaryExpiration.Size = New System.Drawing.Size(173, 22)
        Me.dtpPrimaryExpiration.StyleController = Me.layoutcontrolMain
        Me.dtpPrimaryExpiration.TabIndex = 27
        '
        'txtPrimaryGroupID
        '
        Me.txtPrimaryGroupID.EnterMoveNextControl = True
        Me.txtPrimaryGroupID.Location = New System.Drawing.Point(490, 336)
        Me.txtPrimaryGroupID.Name = "txtPrimaryGroupID"
        Me.txtPrimaryGroupID.Size = New System.Drawing.Size(173, 20)
        Me.txtPrimaryGroupID.StyleController = Me.layoutcontrolMain
        Me.txtPrimaryGroupID.TabIndex = 28
        '
        'ckPrimaryAutoReady
        '
        Me.ckPrimaryAutoReady.EnterMoveNextControl = True
        Me.ckPrimaryAutoReady.Location = New System.Drawing.Point(667, 312)
        Me.ckPrimaryAutoReady.Name = "ckPrimaryAutoReady"
        Me.ckPrimaryAutoReady.Properties.Caption = "Auto Ready Claims"
        Me.ckPrimaryAutoReady.Properties.ContentAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.ckPrimaryAutoReady.Size = New System.Drawing.Size(395, 20)
        Me.ckPrimaryAutoReady.StyleController = Me.layoutcontrolMain
        Me.ckPrimaryAutoReady.TabIndex = 44
        '
        'txtPrimaryGroupName
        '
        Me.txtPrimaryGroupName.EnterMoveNextControl = True
        Me.txtPrimaryGroupName.Location = New System.Drawing.Point(807, 336)
        Me.txtPrimaryGroupName.Name = "txtPrimaryGroupName"
        Me.txtPrimaryGroupName.Size = New System.Drawing.Size(255, 20)
        Me.txtPrimaryGroupName.StyleController = Me.layoutcontrolMain
        Me.txtPrimaryGroupName.TabIndex = 29
        '
        'cboPrimaryAcceptAssignment
        '
        Me.cboPrimaryAcceptAssignment.EnterMoveNextControl = True
        Me.cboPrimaryAcceptAssignment.Location = New System.Drawing.Point(807, 408)
        Me.cboPrimaryAcceptAssignment.Name = "cboPrimaryAcceptAssignment"
        Me.cboPrimaryAcceptAssignment.Properties.AllowMouseWheel = False
        Me.cboPrimaryAcceptAssignment.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboPrimaryAcceptAssignment.Properties.Items.AddRange(New Object() {"A - Assignment Accepted", "B - Clinical Lab Services Only", "C - Not Assigned"})
        Me.cboPrimaryAcceptAssignment.Size = New System.Drawing.Size(255, 20)
        Me.cboPrimaryAcceptAssignment.StyleController = Me.layoutcontrolMain
        Me.cboPrimaryAcceptAssignment.TabIndex = 43
        '
        'cboPrimaryClaimFrequency
        '
        Me.cboPrimaryClaimFrequency.EditValue = "1 - Original Claim"
        Me.cboPrimaryClaimFrequency.Location = New System.Drawing.Point(807, 432)
        Me.cboPrimaryClaimFrequency.Name = "cboPrimaryClaimFrequency"
        Me.cboPrimaryClaimFrequency.Properties.AllowMouseWheel = False
        Me.cboPrimaryClaimFrequency.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboPrimaryClaimFrequency.Properties.Items.AddRange(New Object() {"1 - Original Claim", "7 - Replacement", "8 - Void"})
        Me.cboPrimaryClaimFrequency.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboPrimaryClaimFrequency.Size = New System.Drawing.Size(255, 20)
        Me.cboPrimaryClaimFrequency.StyleController = Me.layoutcontrolMain
        Me.cboPrimaryClaimFrequency.TabIndex = 216
        '
        'txtPrimaryCCN
        '
        Me.txtPrimaryCCN.Location = New System.Drawing.Point(807, 384)
        Me.txtPrimaryCCN.Name = "txtPrimaryCCN"
        Me.txtPrimaryCCN.Size = New System.Drawing.Size(255, 20)
        Me.txtPrimaryCCN.StyleController = Me.layoutcontrolMain
        Me.txtPrimaryCCN.TabIndex = 215
        '
        'cboSecondarySubscriberIs
        '
        Me.cboSecondarySubscriberIs.EnterMoveNextControl = True
        Me.cboSecondarySubscriberIs.Location = New System.Drawing.Point(487, 600)
        Me.cboSecondarySubscriberIs.Name = "cboSecondarySubscriberIs"
        Me.cboSecondarySubscriberIs.Properties.AllowMouseWheel = False
        Me.cboSecondarySubscriberIs.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboSecondarySubscriberIs.Properties.Items.AddRange(New Object() {"Another Patient", "Guarantor"})
        Me.cboSecondarySubscriberIs.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboSecondarySubscriberIs.Size = New System.Drawing.Size(177, 20)
        Me.cboSecondarySubscriberIs.StyleController = Me.layoutcontrolMain
        Me.cboSecondarySubscriberIs.TabIndex = 212
        '
        'txtSecondaryGroupID
        '
        Me.txtSecondaryGroupID.EnterMoveNextControl = True
        Me.txtSecondaryGroupID.Location = New System.Drawing.Point(487, 526)
        Me.txtSecondaryGroupID.Name = "txtSecondaryGroupID"
        Me.txtSecondaryGroupID.Size = New System.Drawing.Size(177, 20)
        Me.txtSecondaryGroupID.StyleController = Me.layoutcontrolMain
        Me.txtSecondaryGroupID.TabIndex = 28
        '
        'cboSecondarySubscriberRelationship
        '
        Me.cboSecondarySubscriberRelationship.EnterMoveNextControl = True
        Me.cboSecondarySubscriberRelationship.Location = New System.Drawing.Point(176, 600)
        Me.cboSecondarySubscriberRelationship.Name = "cboSecondarySubscriberRelationship"
        Me.cboSecondarySubscriberRelationship.Properties.AllowMouseWheel = False
        Me.cboSecondarySubscriberRelationship.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboSecondarySubscriberRelationship.Properties.Items.AddRange(New Object() {"18 Self", "01 Spouse", "19 Child", "20 Employee", "21 Unknown", "39 Organ Donor", "40 Cadaver Donor", "53 Life Partner", "G8 Other Relationship"})
        Me.cboSecondarySubscriberRelationship.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboSecondarySubscriberRelationship.Size = New System.Drawing.Size(167, 20)
        Me.cboSecondarySubscriberRelationship.StyleController = Me.layoutcontrolMain
        Me.cboSecondarySubscriberRelationship.TabIndex = 45
        '
        'lupSecondaryInsType
        '
        Me.lupSecondaryInsType.EditValue = ""
        Me.lupSecondaryInsType.EnterMoveNextControl = True
        Me.lupSecondaryInsType.FriendlyName = ""
        Me.lupSecondaryInsType.Location = New System.Drawing.Point(492, 502)
        Me.lupSecondaryInsType.Name = "lupSecondaryInsType"
        Me.lupSecondaryInsType.Properties.AllowMouseWheel = False
        Me.lupSecondaryInsType.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Search)})
        Me.lupSecondaryInsType.Properties.NullText = ""
        Me.lupSecondaryInsType.RefreshDataSourceAction = Nothing
        Me.lupSecondaryInsType.SearchColumns = New String() {"QCODE", "DISPLAY_NAME"}
        Me.lupSecondaryInsType.ShowEditButton = False
        Me.lupSecondaryInsType.ShowInsertButton = False
        Me.lupSecondaryInsType.Size = New System.Drawing.Size(172, 20)
        Me.lupSecondaryInsType.StyleController = Me.layoutcontrolMain
        Me.lupSecondaryInsType.TabIndex = 182
        '
        'txtSecondaryClaimNumber
        '
        Me.txtSecondaryClaimNumber.EnterMoveNextControl = True
        Me.txtSecondaryClaimNumber.Location = New System.Drawing.Point(176, 576)
        Me.txtSecondaryClaimNumber.Name = "txtSecondaryClaimNumber"
        Me.txtSecondaryClaimNumber.Size = New System.Drawing.Size(167, 20)
        Me.txtSecondaryClaimNumber.StyleController = Me.layoutcontrolMain
        Me.txtSecondaryClaimNumber.TabIndex = 42
        '
        'ckSecondaryAutoReady
        '
        Me.ckSecondaryAutoReady.Location = New System.Drawing.Point(908, 502)
        Me.ckSecondaryAutoReady.Name = "ckSecondaryAutoReady"
        Me.ckSecondaryAutoReady.Properties.Caption = "Auto Ready After Primary"
        Me.ckSecondaryAutoReady.Properties.ContentAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.ckSecondaryAutoReady.Size = New System.Drawing.Size(154, 20)
        Me.ckSecondaryAutoReady.StyleController = Me.layoutcontrolMain
        Me.ckSecondaryAutoReady.TabIndex = 217
        '
        'txtSecondaryID
        '
        Me.txtSecondaryID.EnterMoveNextControl = True
        Me.txtSecondaryID.Location = New System.Drawing.Point(176, 526)
        Me.txtSecondaryID.Name = "txtSecondaryID"
        Me.txtSecondaryID.Size = New System.Drawing.Size(167, 20)
        Me.txtSecondaryID.StyleController = Me.layoutcontrolMain
        Me.txtSecondaryID.TabIndex = 23
        '
        'txtSecondaryGroupName
        '
        Me.txtSecondaryGroupName.EnterMoveNextControl = True
        Me.txtSecondaryGroupName.Location = New System.Drawing.Point(808, 526)
        Me.txtSecondaryGroupName.Name = "txtSecondaryGroupName"
        Me.txtSecondaryGroupName.Size = New System.Drawing.Size(254, 20)
        Me.txtSecondaryGroupName.StyleController = Me.layoutcontrolMain
        Me.txtSecondaryGroupName.TabIndex = 29
        '
        'dtpSecondaryIssueDate
        '
        Me.dtpSecondaryIssueDate.EditValue = Nothing
        Me.dtpSecondaryIssueDate.EnterMoveNextControl = True
        Me.dtpSecondaryIssueDate.Location = New System.Drawing.Point(176, 550)
        Me.dtpSecondaryIssueDate.Name = "dtpSecondaryIssueDate"
        '
        'dtpSecondaryIssueDate.Properties
        '
        EditorButtonImageOptions4.Image = My.Resources.Resources.calendar
        Me.dtpSecondaryIssueDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, EditorButtonImageOptions4, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject13, SerializableAppearanceObject14, SerializableAppearanceObject15, SerializableAppearanceObject16, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.[Default])})
        '
        'dtpSecondaryIssueDate.Properties.CalendarTimeProperties
        '
        Me.dtpSecondaryIssueDate.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtpSecondaryIssueDate.Properties.MaskSettings.Set("useAdvancingCaret", True)
        Me.dtpSecondaryIssueDate.Size = New System.Drawing.Size(167, 22)
        Me.dtpSecondaryIssueDate.StyleController = Me.layoutcontrolMain
        Me.dtpSecondaryIssueDate.TabIndex = 26
        '
        'dtpSecondaryExpiration
        '
        Me.dtpSecondaryExpiration.EditValue = Nothing
        Me.dtpSecondaryExpiration.EnterMoveNextControl = True
        Me.dtpSecondaryExpiration.Location = New System.Drawing.Point(487, 550)
        Me.dtpSecondaryExpiration.Name = "dtpSecondaryExpiration"
        '
        'dtpSecondaryExpiration.Properties
        '
        EditorButtonImageOptions5.Image = CType(resources.GetObject("EditorButtonImageOptions5.Image"), System.Drawing.Image)
        Me.dtpSecondaryExpiration.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, EditorButtonImageOptions5, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject17, SerializableAppearanceObject18, SerializableAppearanceObject19, SerializableAppearanceObject20, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.[Default])})
        '
        'dtpSecondaryExpiration.Properties.CalendarTimeProperties
        '
        Me.dtpSecondaryExpiration.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtpSecondaryExpiration.Properties.MaskSettings.Set("useAdvancingCaret", True)
        Me.dtpSecondaryExpiration.Size = New System.Drawing.Size(177, 22)
        Me.dtpSecondaryExpiration.StyleController = Me.layoutcontrolMain
        Me.dtpSecondaryExpiration.TabIndex = 27
        '
        'txtSecondaryAuth
        '
        Me.txtSecondaryAuth.EnterMoveNextControl = True
        Me.txtSecondaryAuth.Location = New System.Drawing.Point(487, 576)
        Me.txtSecondaryAuth.Name = "txtSecondaryAuth"
        Me.txtSecondaryAuth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.txtSecondaryAuth.Size = New System.Drawing.Size(177, 20)
        Me.txtSecondaryAuth.StyleController = Me.layoutcontrolMain
        Me.txtSecondaryAuth.TabIndex = 41
        '
        'txtSecondaryCCN
        '
        Me.txtSecondaryCCN.Location = New System.Drawing.Point(808, 576)
        Me.txtSecondaryCCN.Name = "txtSecondaryCCN"
        Me.txtSecondaryCCN.Size = New System.Drawing.Size(254, 20)
        Me.txtSecondaryCCN.StyleController = Me.layoutcontrolMain
        Me.txtSecondaryCCN.TabIndex = 215
        '
        'lupMSPReason
        '
        Me.lupMSPReason.EditValue = ""
        Me.lupMSPReason.EnterMoveNextControl = True
        Me.lupMSPReason.FriendlyName = ""
        Me.lupMSPReason.Location = New System.Drawing.Point(808, 502)
        Me.lupMSPReason.Name = "lupMSPReason"
        Me.lupMSPReason.Properties.AllowMouseWheel = False
        Me.lupMSPReason.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Search)})
        Me.lupMSPReason.Properties.NullText = ""
        Me.lupMSPReason.RefreshDataSourceAction = Nothing
        Me.lupMSPReason.SearchColumns = New String() {"QCODE", "DISPLAY_NAME"}
        Me.lupMSPReason.ShowEditButton = False
        Me.lupMSPReason.ShowInsertButton = False
        Me.lupMSPReason.Size = New System.Drawing.Size(96, 20)
        Me.lupMSPReason.StyleController = Me.layoutcontrolMain
        Me.lupMSPReason.TabIndex = 184
        '
        'cboSecondaryAcceptAssignment
        '
        Me.cboSecondaryAcceptAssignment.EnterMoveNextControl = True
        Me.cboSecondaryAcceptAssignment.Location = New System.Drawing.Point(808, 600)
        Me.cboSecondaryAcceptAssignment.Name = "cboSecondaryAcceptAssignment"
        Me.cboSecondaryAcceptAssignment.Properties.AllowMouseWheel = False
        Me.cboSecondaryAcceptAssignment.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboSecondaryAcceptAssignment.Properties.Items.AddRange(New Object() {"A - Assignment Accepted", "B - Clinical Lab Services Only", "C - Not Assigned"})
        Me.cboSecondaryAcceptAssignment.Size = New System.Drawing.Size(254, 20)
        Me.cboSecondaryAcceptAssignment.StyleController = Me.layoutcontrolMain
        Me.cboSecondaryAcceptAssignment.TabIndex = 43
        '
        'cboSecondaryClaimFrequency
        '
        Me.cboSecondaryClaimFrequency.EditValue = "1 - Original Claim"
        Me.cboSecondaryClaimFrequency.Location = New System.Drawing.Point(808, 624)
        Me.cboSecondaryClaimFrequency.Name = "cboSecondaryClaimFrequency"
        Me.cboSecondaryClaimFrequency.Properties.AllowMouseWheel = False
        Me.cboSecondaryClaimFrequency.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboSecondaryClaimFrequency.Properties.Items.AddRange(New Object() {"1 - Original Claim", "7 - Replacement", "8 - Void"})
        Me.cboSecondaryClaimFrequency.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboSecondaryClaimFrequency.Size = New System.Drawing.Size(254, 20)
        Me.cboSecondaryClaimFrequency.StyleController = Me.layoutcontrolMain
        Me.cboSecondaryClaimFrequency.TabIndex = 216
        '
        'flxClaimDates
        '
        Me.flxClaimDates.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.flxClaimDates.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colDateUID, Me.colDateInclude, Me.colDateType, Me.colDateQualifiers, Me.colDateFrom, Me.colDateFromLookup, Me.colDateTo, Me.colDateToLookup})
        Me.flxClaimDates.Cursor = System.Windows.Forms.Cursors.Default
        Me.flxClaimDates.Location = New System.Drawing.Point(36, 312)
        Me.flxClaimDates.Name = "flxClaimDates"
        Me.flxClaimDates.RowHeadersVisible = False
        Me.flxClaimDates.Size = New System.Drawing.Size(1026, 116)
        Me.flxClaimDates.TabIndex = 176
        '
        'colDateUID
        '
        Me.colDateUID.HeaderText = "UID"
        Me.colDateUID.Name = "colDateUID"
        Me.colDateUID.Visible = False
        '
        'colDateInclude
        '
        Me.colDateInclude.HeaderText = "Include On Claim"
        Me.colDateInclude.Name = "colDateInclude"
        '
        'colDateType
        '
        Me.colDateType.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colDateType.HeaderText = "Type of Date"
        Me.colDateType.Name = "colDateType"
        '
        'colDateQualifiers
        '
        Me.colDateQualifiers.HeaderText = "Qualifier"
        Me.colDateQualifiers.Name = "colDateQualifiers"
        Me.colDateQualifiers.ReadOnly = True
        '
        'colDateFrom
        '
        Me.colDateFrom.HeaderText = "Date From"
        Me.colDateFrom.Name = "colDateFrom"
        '
        'colDateFromLookup
        '
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.NullValue = "..."
        Me.colDateFromLookup.DefaultCellStyle = DataGridViewCellStyle1
        Me.colDateFromLookup.HeaderText = "..."
        Me.colDateFromLookup.Name = "colDateFromLookup"
        Me.colDateFromLookup.UseColumnTextForButtonValue = True
        Me.colDateFromLookup.Width = 25
        '
        'colDateTo
        '
        Me.colDateTo.HeaderText = "Date To"
        Me.colDateTo.Name = "colDateTo"
        '
        'colDateToLookup
        '
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.NullValue = "..."
        Me.colDateToLookup.DefaultCellStyle = DataGridViewCellStyle2
        Me.colDateToLookup.HeaderText = "..."
        Me.colDateToLookup.Name = "colDateToLookup"
        Me.colDateToLookup.UseColumnTextForButtonValue = True
        Me.colDateToLookup.Width = 25
        '
        'udMonthsTreated
        '
        Me.udMonthsTreated.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.udMonthsTreated.EnterMoveNextControl = True
        Me.udMonthsTreated.Location = New System.Drawing.Point(176, 548)
        Me.udMonthsTreated.Name = "udMonthsTreated"
        Me.udMonthsTreated.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.udMonthsTreated.Size = New System.Drawing.Size(224, 20)
        Me.udMonthsTreated.StyleController = Me.layoutcontrolMain
        Me.udMonthsTreated.TabIndex = 117
        '
        'chkFamilyPlanning
        '
        Me.chkFamilyPlanning.EnterMoveNextControl = True
        Me.chkFamilyPlanning.Location = New System.Drawing.Point(36, 500)
        Me.chkFamilyPlanning.Name = "chkFamilyPlanning"
        Me.chkFamilyPlanning.Properties.Caption = "Family Planning"
        Me.chkFamilyPlanning.Size = New System.Drawing.Size(167, 20)
        Me.chkFamilyPlanning.StyleController = Me.layoutcontrolMain
        Me.chkFamilyPlanning.TabIndex = 131
        '
        'txtAccidentState
        '
        Me.txtAccidentState.EnterMoveNextControl = True
        Me.txtAccidentState.Location = New System.Drawing.Point(544, 524)
        Me.txtAccidentState.Name = "txtAccidentState"
        Me.txtAccidentState.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtAccidentState.Properties.MaxLength = 2
        Me.txtAccidentState.Size = New System.Drawing.Size(251, 20)
        Me.txtAccidentState.StyleController = Me.layoutcontrolMain
        Me.txtAccidentState.TabIndex = 126
        '
        'cboBenefitsAssignmentIndicator
        '
        Me.cboBenefitsAssignmentIndicator.EnterMoveNextControl = True
        Me.cboBenefitsAssignmentIndicator.Location = New System.Drawing.Point(176, 476)
        Me.cboBenefitsAssignmentIndicator.Name = "cboBenefitsAssignmentIndicator"
        Me.cboBenefitsAssignmentIndicator.Properties.AllowMouseWheel = False
        Me.cboBenefitsAssignmentIndicator.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboBenefitsAssignmentIndicator.Properties.Items.AddRange(New Object() {"Y - Yes", "N - No", "W - Not Applicable/Refused"})
        Me.cboBenefitsAssignmentIndicator.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboBenefitsAssignmentIndicator.Size = New System.Drawing.Size(224, 20)
        Me.cboBenefitsAssignmentIndicator.StyleController = Me.layoutcontrolMain
        Me.cboBenefitsAssignmentIndicator.TabIndex = 193
        '
        'cboReleaseOfInformationAuthorized
        '
        Me.cboReleaseOfInformationAuthorized.EnterMoveNextControl = True
        Me.cboReleaseOfInformationAuthorized.Location = New System.Drawing.Point(544, 476)
        Me.cboReleaseOfInformationAuthorized.Name = "cboReleaseOfInformationAuthorized"
        Me.cboReleaseOfInformationAuthorized.Properties.AllowMouseWheel = False
        Me.cboReleaseOfInformationAuthorized.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboReleaseOfInformationAuthorized.Properties.Items.AddRange(New Object() {"Y = Yes, Provider has a signed statement on file", "I = Informed Consent to Release Medical Info"})
        Me.cboReleaseOfInformationAuthorized.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboReleaseOfInformationAuthorized.Size = New System.Drawing.Size(251, 20)
        Me.cboReleaseOfInformationAuthorized.StyleController = Me.layoutcontrolMain
        Me.cboReleaseOfInformationAuthorized.TabIndex = 194
        '
        'cboAccidentType
        '
        Me.cboAccidentType.EnterMoveNextControl = True
        Me.cboAccidentType.Location = New System.Drawing.Point(176, 524)
        Me.cboAccidentType.Name = "cboAccidentType"
        Me.cboAccidentType.Properties.AllowMouseWheel = False
        Me.cboAccidentType.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboAccidentType.Properties.Items.AddRange(New Object() {"Auto", "Other"})
        Me.cboAccidentType.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboAccidentType.Size = New System.Drawing.Size(224, 20)
        Me.cboAccidentType.StyleController = Me.layoutcontrolMain
        Me.cboAccidentType.TabIndex = 124
        '
        'cboEPSDT
        '
        Me.cboEPSDT.EnterMoveNextControl = True
        Me.cboEPSDT.Location = New System.Drawing.Point(939, 476)
        Me.cboEPSDT.Name = "cboEPSDT"
        Me.cboEPSDT.Properties.AllowMouseWheel = False
        Me.cboEPSDT.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboEPSDT.Properties.Items.AddRange(New Object() {"AV = Available Not Used \ Patient Refused", "NU = Referral Not Given", "S2 = Under Treatment", "ST = New Services Requested"})
        Me.cboEPSDT.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboEPSDT.Size = New System.Drawing.Size(123, 20)
        Me.cboEPSDT.StyleController = Me.layoutcontrolMain
        Me.cboEPSDT.TabIndex = 195
        '
        'cboEmploymentStatus
        '
        Me.cboEmploymentStatus.EnterMoveNextControl = True
        Me.cboEmploymentStatus.Location = New System.Drawing.Point(741, 500)
        Me.cboEmploymentStatus.Name = "cboEmploymentStatus"
        Me.cboEmploymentStatus.Properties.AllowMouseWheel = False
        Me.cboEmploymentStatus.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboEmploymentStatus.Properties.Items.AddRange(New Object() {"Full Time", "Part Time", "Retired", "Not Employed"})
        Me.cboEmploymentStatus.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboEmploymentStatus.Size = New System.Drawing.Size(54, 20)
        Me.cboEmploymentStatus.StyleController = Me.layoutcontrolMain
        Me.cboEmploymentStatus.TabIndex = 100
        '
        'cboStudentStatus
        '
        Me.cboStudentStatus.EnterMoveNextControl = True
        Me.cboStudentStatus.Location = New System.Drawing.Point(939, 500)
        Me.cboStudentStatus.Name = "cboStudentStatus"
        Me.cboStudentStatus.Properties.AllowMouseWheel = False
        Me.cboStudentStatus.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboStudentStatus.Properties.Items.AddRange(New Object() {"Full Time", "Part Time"})
    End Sub
End Class
