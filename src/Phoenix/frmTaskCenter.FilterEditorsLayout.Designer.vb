Partial Class frmTaskCenter
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Me.sluPatCat1To.Location = New System.Drawing.Point(225, 184)
        Me.sluPatCat1To.Name = "sluPatCat1To"
        Me.sluPatCat1To.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.sluPatCat1To.Properties.NullText = ""
        Me.sluPatCat1To.Properties.PopupView = Me.viewPatCat1To
        Me.sluPatCat1To.Size = New System.Drawing.Size(92, 20)
        Me.sluPatCat1To.StyleController = Me.LayoutControlTaskDetails
        Me.sluPatCat1To.TabIndex = 32
        Me.viewPatCat1To.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.viewPatCat1To.Name = "viewPatCat1To"
        Me.viewPatCat1To.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.viewPatCat1To.OptionsView.ShowGroupPanel = False
        Me.sluPatCat1From.EditValue = ""
        Me.sluPatCat1From.EnterMoveNextControl = True
        Me.sluPatCat1From.Location = New System.Drawing.Point(151, 184)
        Me.sluPatCat1From.Name = "sluPatCat1From"
        Me.sluPatCat1From.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.sluPatCat1From.Properties.NullText = ""
        Me.sluPatCat1From.Properties.PopupView = Me.viewPatCat1From
        Me.sluPatCat1From.Size = New System.Drawing.Size(53, 20)
        Me.sluPatCat1From.StyleController = Me.LayoutControlTaskDetails
        Me.sluPatCat1From.TabIndex = 31
        Me.viewPatCat1From.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.viewPatCat1From.Name = "viewPatCat1From"
        Me.viewPatCat1From.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.viewPatCat1From.OptionsView.ShowGroupPanel = False
        '
        'txtClaimBalanceTo
        '
        Me.txtClaimBalanceTo.EnterMoveNextControl = True
        Me.txtClaimBalanceTo.Location = New System.Drawing.Point(222, 372)
        Me.txtClaimBalanceTo.Name = "txtClaimBalanceTo"
        Me.txtClaimBalanceTo.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[True]
        Me.txtClaimBalanceTo.Properties.MaskSettings.Set("MaskManagerType", GetType(DevExpress.Data.Mask.NumericMaskManager))
        Me.txtClaimBalanceTo.Properties.MaskSettings.Set("MaskManagerSignature", "allowNull=False")
        Me.txtClaimBalanceTo.Properties.MaskSettings.Set("mask", "f")
        Me.txtClaimBalanceTo.Properties.MaskSettings.Set("valueAfterDelete", DevExpress.Data.Mask.NumericMaskManager.ValueAfterDelete.ZeroThenNull)
        Me.txtClaimBalanceTo.Properties.MaskSettings.Set("valueType", GetType(Decimal))
        Me.txtClaimBalanceTo.Properties.UseMaskAsDisplayFormat = True
        Me.txtClaimBalanceTo.Size = New System.Drawing.Size(67, 20)
        Me.txtClaimBalanceTo.StyleController = Me.LayoutControlTaskDetails
        Me.txtClaimBalanceTo.TabIndex = 28
        '
        'txtClaimBalanceFrom
        '
        Me.txtClaimBalanceFrom.EnterMoveNextControl = True
        Me.txtClaimBalanceFrom.Location = New System.Drawing.Point(151, 372)
        Me.txtClaimBalanceFrom.Name = "txtClaimBalanceFrom"
        Me.txtClaimBalanceFrom.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[True]
        Me.txtClaimBalanceFrom.Properties.MaskSettings.Set("MaskManagerType", GetType(DevExpress.Data.Mask.NumericMaskManager))
        Me.txtClaimBalanceFrom.Properties.MaskSettings.Set("MaskManagerSignature", "allowNull=False")
        Me.txtClaimBalanceFrom.Properties.MaskSettings.Set("mask", "f")
        Me.txtClaimBalanceFrom.Properties.MaskSettings.Set("valueAfterDelete", DevExpress.Data.Mask.NumericMaskManager.ValueAfterDelete.ZeroThenNull)
        Me.txtClaimBalanceFrom.Properties.MaskSettings.Set("valueType", GetType(Decimal))
        Me.txtClaimBalanceFrom.Properties.UseMaskAsDisplayFormat = True
        Me.txtClaimBalanceFrom.Size = New System.Drawing.Size(50, 20)
        Me.txtClaimBalanceFrom.StyleController = Me.LayoutControlTaskDetails
        Me.txtClaimBalanceFrom.TabIndex = 27
        '
        'sluPatientTo
        '
        Me.sluPatientTo.EnterMoveNextControl = True
        Me.sluPatientTo.Location = New System.Drawing.Point(225, 160)
        Me.sluPatientTo.Name = "sluPatientTo"
        Me.sluPatientTo.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.sluPatientTo.Properties.NullText = ""
        Me.sluPatientTo.Properties.PopupView = Me.viewPatientTo
        Me.sluPatientTo.Size = New System.Drawing.Size(92, 20)
        Me.sluPatientTo.StyleController = Me.LayoutControlTaskDetails
        Me.sluPatientTo.TabIndex = 26
        Me.viewPatientTo.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.viewPatientTo.Name = "viewPatientTo"
        Me.viewPatientTo.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.viewPatientTo.OptionsView.ShowGroupPanel = False
        '
        'sluPatientFrom
        '
        Me.sluPatientFrom.EnterMoveNextControl = True
        Me.sluPatientFrom.Location = New System.Drawing.Point(151, 160)
        Me.sluPatientFrom.Name = "sluPatientFrom"
        Me.sluPatientFrom.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.sluPatientFrom.Properties.NullText = ""
        Me.sluPatientFrom.Properties.PopupView = Me.viewPatientFrom
        Me.sluPatientFrom.Size = New System.Drawing.Size(53, 20)
        Me.sluPatientFrom.StyleController = Me.LayoutControlTaskDetails
        Me.sluPatientFrom.TabIndex = 25
        Me.viewPatientFrom.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.viewPatientFrom.Name = "viewPatientFrom"
        Me.viewPatientFrom.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.viewPatientFrom.OptionsView.ShowGroupPanel = False
        '
        'sluIns3To
        '
        Me.sluIns3To.EnterMoveNextControl = True
        Me.sluIns3To.Location = New System.Drawing.Point(571, 366)
        Me.sluIns3To.Name = "sluIns3To"
        Me.sluIns3To.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.sluIns3To.Properties.NullText = ""
        Me.sluIns3To.Properties.PopupView = Me.viewIns3To
        Me.sluIns3To.Size = New System.Drawing.Size(111, 20)
        Me.sluIns3To.StyleController = Me.LayoutControlTaskDetails
        Me.sluIns3To.TabIndex = 24
        Me.viewIns3To.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.viewIns3To.Name = "viewIns3To"
        Me.viewIns3To.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.viewIns3To.OptionsView.ShowGroupPanel = False
        '
        'sluIns3From
        '
        Me.sluIns3From.EnterMoveNextControl = True
        Me.sluIns3From.Location = New System.Drawing.Point(444, 364)
        Me.sluIns3From.Name = "sluIns3From"
        Me.sluIns3From.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.sluIns3From.Properties.NullText = ""
        Me.sluIns3From.Properties.PopupView = Me.viewIns3From
        Me.sluIns3From.Size = New System.Drawing.Size(123, 20)
        Me.sluIns3From.StyleController = Me.LayoutControlTaskDetails
        Me.sluIns3From.TabIndex = 23
        Me.viewIns3From.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.viewIns3From.Name = "viewIns3From"
        Me.viewIns3From.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.viewIns3From.OptionsView.ShowGroupPanel = False
        '
        'sluIns2To
        '
        Me.sluIns2To.EnterMoveNextControl = True
        Me.sluIns2To.Location = New System.Drawing.Point(571, 342)
        Me.sluIns2To.Name = "sluIns2To"
        Me.sluIns2To.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.sluIns2To.Properties.NullText = ""
        Me.sluIns2To.Properties.PopupView = Me.viewIns2To
        Me.sluIns2To.Size = New System.Drawing.Size(111, 20)
        Me.sluIns2To.StyleController = Me.LayoutControlTaskDetails
        Me.sluIns2To.TabIndex = 22
        Me.viewIns2To.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.viewIns2To.Name = "viewIns2To"
        Me.viewIns2To.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.viewIns2To.OptionsView.ShowGroupPanel = False
        '
        'sluIns2From
        '
        Me.sluIns2From.EnterMoveNextControl = True
        Me.sluIns2From.Location = New System.Drawing.Point(444, 340)
        Me.sluIns2From.Name = "sluIns2From"
        Me.sluIns2From.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.sluIns2From.Properties.NullText = ""
        Me.sluIns2From.Properties.PopupView = Me.viewIns2From
        Me.sluIns2From.Size = New System.Drawing.Size(123, 20)
        Me.sluIns2From.StyleController = Me.LayoutControlTaskDetails
        Me.sluIns2From.TabIndex = 21
        Me.viewIns2From.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.viewIns2From.Name = "viewIns2From"
        Me.viewIns2From.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.viewIns2From.OptionsView.ShowGroupPanel = False
        '
        'sluIns1To
        '
        Me.sluIns1To.EnterMoveNextControl = True
        Me.sluIns1To.Location = New System.Drawing.Point(571, 318)
        Me.sluIns1To.Name = "sluIns1To"
        Me.sluIns1To.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.sluIns1To.Properties.NullText = ""
        Me.sluIns1To.Properties.PopupView = Me.viewIns1To
        Me.sluIns1To.Size = New System.Drawing.Size(111, 20)
        Me.sluIns1To.StyleController = Me.LayoutControlTaskDetails
        Me.sluIns1To.TabIndex = 20
        Me.viewIns1To.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.viewIns1To.Name = "viewIns1To"
        Me.viewIns1To.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.viewIns1To.OptionsView.ShowGroupPanel = False
        '
        'sluIns1From
        '
        Me.sluIns1From.EnterMoveNextControl = True
        Me.sluIns1From.Location = New System.Drawing.Point(444, 316)
        Me.sluIns1From.Name = "sluIns1From"
        Me.sluIns1From.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.sluIns1From.Properties.NullText = ""
        Me.sluIns1From.Properties.PopupView = Me.viewIns1From
        Me.sluIns1From.Size = New System.Drawing.Size(123, 20)
        Me.sluIns1From.StyleController = Me.LayoutControlTaskDetails
        Me.sluIns1From.TabIndex = 19
        Me.viewIns1From.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.viewIns1From.Name = "viewIns1From"
        Me.viewIns1From.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.viewIns1From.OptionsView.ShowGroupPanel = False
        '
        'sluBillingCat1To
        '
        Me.sluBillingCat1To.EditValue = ""
        Me.sluBillingCat1To.EnterMoveNextControl = True
        Me.sluBillingCat1To.Location = New System.Drawing.Point(222, 396)
        Me.sluBillingCat1To.Name = "sluBillingCat1To"
        Me.sluBillingCat1To.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.sluBillingCat1To.Properties.NullText = ""
        Me.sluBillingCat1To.Properties.PopupView = Me.viewBillingCat1To
        Me.sluBillingCat1To.Size = New System.Drawing.Size(67, 20)
        Me.sluBillingCat1To.StyleController = Me.LayoutControlTaskDetails
        Me.sluBillingCat1To.TabIndex = 18
        Me.viewBillingCat1To.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.viewBillingCat1To.Name = "viewBillingCat1To"
        Me.viewBillingCat1To.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.viewBillingCat1To.OptionsView.ShowGroupPanel = False
        '
        'sluBillingCat1From
        '
        Me.sluBillingCat1From.EditValue = ""
        Me.sluBillingCat1From.EnterMoveNextControl = True
        Me.sluBillingCat1From.Location = New System.Drawing.Point(151, 396)
        Me.sluBillingCat1From.Name = "sluBillingCat1From"
        Me.sluBillingCat1From.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.sluBillingCat1From.Properties.NullText = ""
        Me.sluBillingCat1From.Properties.PopupView = Me.viewBillingCat1From
        Me.sluBillingCat1From.Size = New System.Drawing.Size(50, 20)
        Me.sluBillingCat1From.StyleController = Me.LayoutControlTaskDetails
        Me.sluBillingCat1From.TabIndex = 17
        Me.viewBillingCat1From.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.viewBillingCat1From.Name = "viewBillingCat1From"
        Me.viewBillingCat1From.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.viewBillingCat1From.OptionsView.ShowGroupPanel = False
        '
        'cboPriClaimStatus
        '
        Me.cboPriClaimStatus.EditValue = ""
        Me.cboPriClaimStatus.EnterMoveNextControl = True
        Me.cboPriClaimStatus.Location = New System.Drawing.Point(151, 300)
        Me.cboPriClaimStatus.Name = "cboPriClaimStatus"
        Me.cboPriClaimStatus.Properties.AllowMultiSelect = True
        Me.cboPriClaimStatus.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[True]
        Me.cboPriClaimStatus.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboPriClaimStatus.Properties.EditFormat.FormatString = "'"
        Me.cboPriClaimStatus.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.CheckedListBoxItem() {New DevExpress.XtraEditors.Controls.CheckedListBoxItem("Ready", "Ready"), New DevExpress.XtraEditors.Controls.CheckedListBoxItem("Rebill", "Rebill"), New DevExpress.XtraEditors.Controls.CheckedListBoxItem("Accepted", "Accepted"), New DevExpress.XtraEditors.Controls.CheckedListBoxItem("Hold", "Hold"), New DevExpress.XtraEditors.Controls.CheckedListBoxItem("Rejected", "Rejected"), New DevExpress.XtraEditors.Controls.CheckedListBoxItem("Denied", "Denied"), New DevExpress.XtraEditors.Controls.CheckedListBoxItem("Invalid", "Invalid"), New DevExpress.XtraEditors.Controls.CheckedListBoxItem("Ack-CH", "Ack-CH"), New DevExpress.XtraEditors.Controls.CheckedListBoxItem("Ack-Pyr", "Ack-Pyr"), New DevExpress.XtraEditors.Controls.CheckedListBoxItem("Sent", "Sent"), New DevExpress.XtraEditors.Controls.CheckedListBoxItem("Paid", "Paid")})
        Me.cboPriClaimStatus.Size = New System.Drawing.Size(138, 20)
        Me.cboPriClaimStatus.StyleController = Me.LayoutControlTaskDetails
        Me.cboPriClaimStatus.TabIndex = 16
        '
        'txtTaskDescription
        '
        Me.txtTaskDescription.EnterMoveNextControl = True
        Me.txtTaskDescription.Location = New System.Drawing.Point(151, 68)
        Me.txtTaskDescription.Name = "txtTaskDescription"
        Me.txtTaskDescription.Properties.MaxLength = 150
        Me.txtTaskDescription.Size = New System.Drawing.Size(181, 20)
        Me.txtTaskDescription.StyleController = Me.LayoutControlTaskDetails
        Me.txtTaskDescription.TabIndex = 15
        '
        'txtAgeTo
        '
        Me.txtAgeTo.EnterMoveNextControl = True
        Me.txtAgeTo.Location = New System.Drawing.Point(222, 444)
        Me.txtAgeTo.Name = "txtAgeTo"
        Me.txtAgeTo.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[True]
        Me.txtAgeTo.Properties.MaskSettings.Set("MaskManagerType", GetType(DevExpress.Data.Mask.NumericMaskManager))
        Me.txtAgeTo.Properties.MaskSettings.Set("MaskManagerSignature", "allowNull=False")
        Me.txtAgeTo.Properties.MaskSettings.Set("mask", "n0")
        Me.txtAgeTo.Properties.MaskSettings.Set("valueAfterDelete", DevExpress.Data.Mask.NumericMaskManager.ValueAfterDelete.ZeroThenNull)
        Me.txtAgeTo.Properties.MaskSettings.Set("valueType", GetType(Short))
        Me.txtAgeTo.Properties.MaskSettings.Set("autoHideDecimalSeparator", Nothing)
        Me.txtAgeTo.Properties.UseMaskAsDisplayFormat = True
        Me.txtAgeTo.Size = New System.Drawing.Size(67, 20)
        Me.txtAgeTo.StyleController = Me.LayoutControlTaskDetails
        Me.txtAgeTo.TabIndex = 14
        '
        'txtAgeFrom
        '
        Me.txtAgeFrom.EnterMoveNextControl = True
        Me.txtAgeFrom.Location = New System.Drawing.Point(151, 444)
        Me.txtAgeFrom.Name = "txtAgeFrom"
        Me.txtAgeFrom.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[True]
        Me.txtAgeFrom.Properties.MaskSettings.Set("MaskManagerType", GetType(DevExpress.Data.Mask.NumericMaskManager))
        Me.txtAgeFrom.Properties.MaskSettings.Set("MaskManagerSignature", "allowNull=False")
        Me.txtAgeFrom.Properties.MaskSettings.Set("mask", "n0")
        Me.txtAgeFrom.Properties.MaskSettings.Set("valueAfterDelete", DevExpress.Data.Mask.NumericMaskManager.ValueAfterDelete.ZeroThenNull)
        Me.txtAgeFrom.Properties.MaskSettings.Set("valueType", GetType(Short))
        Me.txtAgeFrom.Properties.UseMaskAsDisplayFormat = True
        Me.txtAgeFrom.Size = New System.Drawing.Size(50, 20)
        Me.txtAgeFrom.StyleController = Me.LayoutControlTaskDetails
        Me.txtAgeFrom.TabIndex = 13
        '
        'dtpLastBilledTo
        '
        Me.dtpLastBilledTo.EditValue = Nothing
        Me.dtpLastBilledTo.EnterMoveNextControl = True
        Me.dtpLastBilledTo.Location = New System.Drawing.Point(564, 184)
        Me.dtpLastBilledTo.Name = "dtpLastBilledTo"
        Me.dtpLastBilledTo.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtpLastBilledTo.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtpLastBilledTo.Size = New System.Drawing.Size(118, 20)
        Me.dtpLastBilledTo.StyleController = Me.LayoutControlTaskDetails
        Me.dtpLastBilledTo.TabIndex = 9
        '
        'dtpLastBilledFrom
        '
        Me.dtpLastBilledFrom.EditValue = Nothing
        Me.dtpLastBilledFrom.EnterMoveNextControl = True
        Me.dtpLastBilledFrom.Location = New System.Drawing.Point(472, 184)
        Me.dtpLastBilledFrom.Name = "dtpLastBilledFrom"
        Me.dtpLastBilledFrom.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtpLastBilledFrom.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtpLastBilledFrom.Size = New System.Drawing.Size(71, 20)
        Me.dtpLastBilledFrom.StyleController = Me.LayoutControlTaskDetails
        Me.dtpLastBilledFrom.TabIndex = 8
        '
        'dtpCreatedTo
        '
        Me.dtpCreatedTo.EditValue = Nothing
        Me.dtpCreatedTo.EnterMoveNextControl = True
        Me.dtpCreatedTo.Location = New System.Drawing.Point(564, 208)
        Me.dtpCreatedTo.Name = "dtpCreatedTo"
        Me.dtpCreatedTo.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtpCreatedTo.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtpCreatedTo.Size = New System.Drawing.Size(118, 20)
        Me.dtpCreatedTo.StyleController = Me.LayoutControlTaskDetails
        Me.dtpCreatedTo.TabIndex = 7
        '
        'dtpCreatedFrom
        '
        Me.dtpCreatedFrom.EditValue = Nothing
        Me.dtpCreatedFrom.EnterMoveNextControl = True
        Me.dtpCreatedFrom.Location = New System.Drawing.Point(472, 208)
        Me.dtpCreatedFrom.Name = "dtpCreatedFrom"
        Me.dtpCreatedFrom.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtpCreatedFrom.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtpCreatedFrom.Size = New System.Drawing.Size(71, 20)
        Me.dtpCreatedFrom.StyleController = Me.LayoutControlTaskDetails
        Me.dtpCreatedFrom.TabIndex = 6
        '
        'dtpDOSTo
        '
        Me.dtpDOSTo.EditValue = Nothing
        Me.dtpDOSTo.EnterMoveNextControl = True
        Me.dtpDOSTo.Location = New System.Drawing.Point(564, 160)
        Me.dtpDOSTo.Name = "dtpDOSTo"
        Me.dtpDOSTo.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtpDOSTo.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtpDOSTo.Size = New System.Drawing.Size(118, 20)
        Me.dtpDOSTo.StyleController = Me.LayoutControlTaskDetails
        Me.dtpDOSTo.TabIndex = 5
        '
        'dtpDOSFrom
        '
        Me.dtpDOSFrom.EditValue = Nothing
        Me.dtpDOSFrom.EnterMoveNextControl = True
        Me.dtpDOSFrom.Location = New System.Drawing.Point(472, 160)
        Me.dtpDOSFrom.Name = "dtpDOSFrom"
        Me.dtpDOSFrom.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtpDOSFrom.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtpDOSFrom.Size = New System.Drawing.Size(71, 20)
        Me.dtpDOSFrom.StyleController = Me.LayoutControlTaskDetails
        Me.dtpDOSFrom.TabIndex = 4
        '
        'sluBillingCat2To
        '
        Me.sluBillingCat2To.EditValue = ""
        Me.sluBillingCat2To.EnterMoveNextControl = True
        Me.sluBillingCat2To.Location = New System.Drawing.Point(221, 420)
        Me.sluBillingCat2To.Name = "sluBillingCat2To"
        Me.sluBillingCat2To.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.sluBillingCat2To.Properties.NullText = ""
        Me.sluBillingCat2To.Properties.PopupView = Me.viewBillingCat2To
        Me.sluBillingCat2To.Size = New System.Drawing.Size(68, 20)
        Me.sluBillingCat2To.StyleController = Me.LayoutControlTaskDetails
        Me.sluBillingCat2To.TabIndex = 17
        Me.viewBillingCat2To.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.viewBillingCat2To.Name = "viewBillingCat2To"
        Me.viewBillingCat2To.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.viewBillingCat2To.OptionsView.ShowGroupPanel = False
        '
        'sluBillingCat2From
        '
        Me.sluBillingCat2From.EditValue = ""
        Me.sluBillingCat2From.EnterMoveNextControl = True
        Me.sluBillingCat2From.Location = New System.Drawing.Point(151, 420)
        Me.sluBillingCat2From.Name = "sluBillingCat2From"
        Me.sluBillingCat2From.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.sluBillingCat2From.Properties.NullText = ""
        Me.sluBillingCat2From.Properties.PopupView = Me.viewBillingCat2From
        Me.sluBillingCat2From.Size = New System.Drawing.Size(50, 20)
        Me.sluBillingCat2From.StyleController = Me.LayoutControlTaskDetails
        Me.sluBillingCat2From.TabIndex = 17
        Me.viewBillingCat2From.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.viewBillingCat2From.Name = "viewBillingCat2From"
        Me.viewBillingCat2From.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.viewBillingCat2From.OptionsView.ShowGroupPanel = False
        '
        'sluInsuranceCategory1From
        '
        Me.sluInsuranceCategory1From.EnterMoveNextControl = True
        Me.sluInsuranceCategory1From.Location = New System.Drawing.Point(444, 406)
        Me.sluInsuranceCategory1From.Name = "sluInsuranceCategory1From"
        Me.sluInsuranceCategory1From.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.sluInsuranceCategory1From.Properties.NullText = ""
        Me.sluInsuranceCategory1From.Properties.PopupView = Me.viewInsuranceCategory1From
        Me.sluInsuranceCategory1From.Size = New System.Drawing.Size(123, 20)
        Me.sluInsuranceCategory1From.StyleController = Me.LayoutControlTaskDetails
        Me.sluInsuranceCategory1From.TabIndex = 19
        Me.viewInsuranceCategory1From.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.viewInsuranceCategory1From.Name = "viewInsuranceCategory1From"
        Me.viewInsuranceCategory1From.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.viewInsuranceCategory1From.OptionsView.ShowGroupPanel = False
        '
        'sluInsuranceCategory2From
        '
        Me.sluInsuranceCategory2From.EnterMoveNextControl = True
        Me.sluInsuranceCategory2From.Location = New System.Drawing.Point(444, 432)
        Me.sluInsuranceCategory2From.Name = "sluInsuranceCategory2From"
        Me.sluInsuranceCategory2From.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.sluInsuranceCategory2From.Properties.NullText = ""
        Me.sluInsuranceCategory2From.Properties.PopupView = Me.viewInsuranceCategory2From
        Me.sluInsuranceCategory2From.Size = New System.Drawing.Size(123, 20)
        Me.sluInsuranceCategory2From.StyleController = Me.LayoutControlTaskDetails
        Me.sluInsuranceCategory2From.TabIndex = 19
        Me.viewInsuranceCategory2From.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.viewInsuranceCategory2From.Name = "viewInsuranceCategory2From"
        Me.viewInsuranceCategory2From.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.viewInsuranceCategory2From.OptionsView.ShowGroupPanel = False
        '
        'sluInsuranceCategory3From
        '
        Me.sluInsuranceCategory3From.EnterMoveNextControl = True
        Me.sluInsuranceCategory3From.Location = New System.Drawing.Point(444, 456)
        Me.sluInsuranceCategory3From.Name = "sluInsuranceCategory3From"
        Me.sluInsuranceCategory3From.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.sluInsuranceCategory3From.Properties.NullText = ""
        Me.sluInsuranceCategory3From.Properties.PopupView = Me.viewInsuranceCategory3From
        Me.sluInsuranceCategory3From.Size = New System.Drawing.Size(123, 20)
        Me.sluInsuranceCategory3From.StyleController = Me.LayoutControlTaskDetails
        Me.sluInsuranceCategory3From.TabIndex = 19
        Me.viewInsuranceCategory3From.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.viewInsuranceCategory3From.Name = "viewInsuranceCategory3From"
        Me.viewInsuranceCategory3From.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.viewInsuranceCategory3From.OptionsView.ShowGroupPanel = False
        '
        'sluInsuranceCategory1To
        '
        Me.sluInsuranceCategory1To.EnterMoveNextControl = True
        Me.sluInsuranceCategory1To.Location = New System.Drawing.Point(571, 408)
        Me.sluInsuranceCategory1To.Name = "sluInsuranceCategory1To"
        Me.sluInsuranceCategory1To.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.sluInsuranceCategory1To.Properties.NullText = ""
        Me.sluInsuranceCategory1To.Properties.PopupView = Me.viewInsuranceCategory1To
        Me.sluInsuranceCategory1To.Size = New System.Drawing.Size(111, 20)
        Me.sluInsuranceCategory1To.StyleController = Me.LayoutControlTaskDetails
        Me.sluInsuranceCategory1To.TabIndex = 24
        Me.viewInsuranceCategory1To.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.viewInsuranceCategory1To.Name = "viewInsuranceCategory1To"
        Me.viewInsuranceCategory1To.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.viewInsuranceCategory1To.OptionsView.ShowGroupPanel = False
        '
        'sluInsuranceCategory2To
        '
        Me.sluInsuranceCategory2To.EnterMoveNextControl = True
        Me.sluInsuranceCategory2To.Location = New System.Drawing.Point(571, 432)
        Me.sluInsuranceCategory2To.Name = "sluInsuranceCategory2To"
        Me.sluInsuranceCategory2To.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.sluInsuranceCategory2To.Properties.NullText = ""
        Me.sluInsuranceCategory2To.Properties.PopupView = Me.viewInsuranceCategory2To
        Me.sluInsuranceCategory2To.Size = New System.Drawing.Size(111, 20)
        Me.sluInsuranceCategory2To.StyleController = Me.LayoutControlTaskDetails
        Me.sluInsuranceCategory2To.TabIndex = 24
        Me.viewInsuranceCategory2To.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.viewInsuranceCategory2To.Name = "viewInsuranceCategory2To"
        Me.viewInsuranceCategory2To.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.viewInsuranceCategory2To.OptionsView.ShowGroupPanel = False
        '
        'sluInsuranceCategory3To
        '
        Me.sluInsuranceCategory3To.EnterMoveNextControl = True
        Me.sluInsuranceCategory3To.Location = New System.Drawing.Point(571, 456)
        Me.sluInsuranceCategory3To.Name = "sluInsuranceCategory3To"
        Me.sluInsuranceCategory3To.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.sluInsuranceCategory3To.Properties.NullText = ""
        Me.sluInsuranceCategory3To.Properties.PopupView = Me.viewInsuranceCategory3To
        Me.sluInsuranceCategory3To.Size = New System.Drawing.Size(111, 20)
        Me.sluInsuranceCategory3To.StyleController = Me.LayoutControlTaskDetails
        Me.sluInsuranceCategory3To.TabIndex = 24
        Me.viewInsuranceCategory3To.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.viewInsuranceCategory3To.Name = "viewInsuranceCategory3To"
        Me.viewInsuranceCategory3To.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.viewInsuranceCategory3To.OptionsView.ShowGroupPanel = False
        '
        'cboSecClaimStatus
        '
        Me.cboSecClaimStatus.EditValue = ""
        Me.cboSecClaimStatus.EnterMoveNextControl = True
        Me.cboSecClaimStatus.Location = New System.Drawing.Point(151, 324)
        Me.cboSecClaimStatus.Name = "cboSecClaimStatus"
        Me.cboSecClaimStatus.Properties.AllowMultiSelect = True
        Me.cboSecClaimStatus.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[True]
        Me.cboSecClaimStatus.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboSecClaimStatus.Properties.EditFormat.FormatString = "'"
        Me.cboSecClaimStatus.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.CheckedListBoxItem() {New DevExpress.XtraEditors.Controls.CheckedListBoxItem("Ready", "Ready"), New DevExpress.XtraEditors.Controls.CheckedListBoxItem("Rebill", "Rebill"), New DevExpress.XtraEditors.Controls.CheckedListBoxItem("Accepted", "Accepted"), New DevExpress.XtraEditors.Controls.CheckedListBoxItem("Hold", "Hold"), New DevExpress.XtraEditors.Controls.CheckedListBoxItem("Rejected", "Rejected"), New DevExpress.XtraEditors.Controls.CheckedListBoxItem("Denied", "Denied"), New DevExpress.XtraEditors.Controls.CheckedListBoxItem("Invalid", "Invalid"), New DevExpress.XtraEditors.Controls.CheckedListBoxItem("Ack-CH", "Ack-CH"), New DevExpress.XtraEditors.Controls.CheckedListBoxItem("Ack-Pyr", "Ack-Pyr"), New DevExpress.XtraEditors.Controls.CheckedListBoxItem("Sent", "Sent"), New DevExpress.XtraEditors.Controls.CheckedListBoxItem("Paid", "Paid")})
        Me.cboSecClaimStatus.Size = New System.Drawing.Size(138, 20)
        Me.cboSecClaimStatus.StyleController = Me.LayoutControlTaskDetails
        Me.cboSecClaimStatus.TabIndex = 16
        '
        'cboTerClaimStatus
        '
        Me.cboTerClaimStatus.EditValue = ""
        Me.cboTerClaimStatus.EnterMoveNextControl = True
        Me.cboTerClaimStatus.Location = New System.Drawing.Point(151, 348)
        Me.cboTerClaimStatus.Name = "cboTerClaimStatus"
        Me.cboTerClaimStatus.Properties.AllowMultiSelect = True
        Me.cboTerClaimStatus.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[True]
        Me.cboTerClaimStatus.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboTerClaimStatus.Properties.EditFormat.FormatString = "'"
        Me.cboTerClaimStatus.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.CheckedListBoxItem() {New DevExpress.XtraEditors.Controls.CheckedListBoxItem("Ready", "Ready"), New DevExpress.XtraEditors.Controls.CheckedListBoxItem("Rebill", "Rebill"), New DevExpress.XtraEditors.Controls.CheckedListBoxItem("Accepted", "Accepted"), New DevExpress.XtraEditors.Controls.CheckedListBoxItem("Hold", "Hold"), New DevExpress.XtraEditors.Controls.CheckedListBoxItem("Rejected", "Rejected"), New DevExpress.XtraEditors.Controls.CheckedListBoxItem("Denied", "Denied"), New DevExpress.XtraEditors.Controls.CheckedListBoxItem("Invalid", "Invalid"), New DevExpress.XtraEditors.Controls.CheckedListBoxItem("Ack-CH", "Ack-CH"), New DevExpress.XtraEditors.Controls.CheckedListBoxItem("Ack-Pyr", "Ack-Pyr"), New DevExpress.XtraEditors.Controls.CheckedListBoxItem("Sent", "Sent"), New DevExpress.XtraEditors.Controls.CheckedListBoxItem("Paid", "Paid")})
        Me.cboTerClaimStatus.Size = New System.Drawing.Size(138, 20)
        Me.cboTerClaimStatus.StyleController = Me.LayoutControlTaskDetails
        Me.cboTerClaimStatus.TabIndex = 16
        '
        'cboInsType1
        '
        Me.cboInsType1.EditValue = "Primary"
        Me.cboInsType1.EnterMoveNextControl = True
        Me.cboInsType1.Location = New System.Drawing.Point(317, 316)
        Me.cboInsType1.Name = "cboInsType1"
        Me.cboInsType1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboInsType1.Properties.Items.AddRange(New Object() {"Primary", "Secondary", "Tertiary", "Any"})
        Me.cboInsType1.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboInsType1.Size = New System.Drawing.Size(123, 20)
        Me.cboInsType1.StyleController = Me.LayoutControlTaskDetails
        Me.cboInsType1.TabIndex = 35
        '
        'cboInsType2
        '
        Me.cboInsType2.EditValue = "Secondary"
        Me.cboInsType2.EnterMoveNextControl = True
        Me.cboInsType2.Location = New System.Drawing.Point(317, 340)
        Me.cboInsType2.Name = "cboInsType2"
        Me.cboInsType2.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboInsType2.Properties.Items.AddRange(New Object() {"Primary", "Secondary", "Tertiary"})
        Me.cboInsType2.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboInsType2.Size = New System.Drawing.Size(123, 20)
        Me.cboInsType2.StyleController = Me.LayoutControlTaskDetails
        Me.cboInsType2.TabIndex = 36
        '
        'cboInsType3
        '
        Me.cboInsType3.EditValue = "Tertiary"
        Me.cboInsType3.EnterMoveNextControl = True
        Me.cboInsType3.Location = New System.Drawing.Point(317, 364)
        Me.cboInsType3.Name = "cboInsType3"
        Me.cboInsType3.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboInsType3.Properties.Items.AddRange(New Object() {"Primary", "Secondary", "Tertiary"})
        Me.cboInsType3.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboInsType3.Size = New System.Drawing.Size(123, 20)
        Me.cboInsType3.StyleController = Me.LayoutControlTaskDetails
        Me.cboInsType3.TabIndex = 37
        '
        'cboInsCatType1
        '
        Me.cboInsCatType1.EditValue = "Primary Ins Category 1"
        Me.cboInsCatType1.EnterMoveNextControl = True
        Me.cboInsCatType1.Location = New System.Drawing.Point(317, 406)
        Me.cboInsCatType1.Name = "cboInsCatType1"
    End Sub
End Class
