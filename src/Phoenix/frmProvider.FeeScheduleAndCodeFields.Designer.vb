Partial Class frmProvider
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Me.txtFeeScheduleM2.Location = New System.Drawing.Point(309, 84)
        Me.txtFeeScheduleM2.Name = "txtFeeScheduleM2"
        Me.txtFeeScheduleM2.Size = New System.Drawing.Size(58, 20)
        Me.txtFeeScheduleM2.StyleController = Me.LayoutControlFeeScheduleDetails
        Me.txtFeeScheduleM2.TabIndex = 7
        '
        'txtFeeScheduleM3
        '
        Me.txtFeeScheduleM3.Location = New System.Drawing.Point(120, 108)
        Me.txtFeeScheduleM3.Name = "txtFeeScheduleM3"
        Me.txtFeeScheduleM3.Size = New System.Drawing.Size(77, 20)
        Me.txtFeeScheduleM3.StyleController = Me.LayoutControlFeeScheduleDetails
        Me.txtFeeScheduleM3.TabIndex = 8
        '
        'txtFeeScheduleM4
        '
        Me.txtFeeScheduleM4.Location = New System.Drawing.Point(309, 108)
        Me.txtFeeScheduleM4.Name = "txtFeeScheduleM4"
        Me.txtFeeScheduleM4.Size = New System.Drawing.Size(58, 20)
        Me.txtFeeScheduleM4.StyleController = Me.LayoutControlFeeScheduleDetails
        Me.txtFeeScheduleM4.TabIndex = 9
        '
        'txtFeeScheduleExpected
        '
        Me.txtFeeScheduleExpected.Location = New System.Drawing.Point(309, 132)
        Me.txtFeeScheduleExpected.Name = "txtFeeScheduleExpected"
        Me.txtFeeScheduleExpected.Size = New System.Drawing.Size(58, 20)
        Me.txtFeeScheduleExpected.StyleController = Me.LayoutControlFeeScheduleDetails
        Me.txtFeeScheduleExpected.TabIndex = 10
        '
        'txtFeeScheduleCharge
        '
        Me.txtFeeScheduleCharge.Location = New System.Drawing.Point(120, 132)
        Me.txtFeeScheduleCharge.Name = "txtFeeScheduleCharge"
        Me.txtFeeScheduleCharge.Size = New System.Drawing.Size(77, 20)
        Me.txtFeeScheduleCharge.StyleController = Me.LayoutControlFeeScheduleDetails
        Me.txtFeeScheduleCharge.TabIndex = 11
        '
        'cmdFSDCancel
        '
        Me.cmdFSDCancel.Location = New System.Drawing.Point(12, 180)
        Me.cmdFSDCancel.Name = "cmdFSDCancel"
        Me.cmdFSDCancel.Size = New System.Drawing.Size(185, 22)
        Me.cmdFSDCancel.StyleController = Me.LayoutControlFeeScheduleDetails
        Me.cmdFSDCancel.TabIndex = 13
        Me.cmdFSDCancel.Text = "Cancel"
        '
        'cmdFSDOK
        '
        Me.cmdFSDOK.Location = New System.Drawing.Point(201, 180)
        Me.cmdFSDOK.Name = "cmdFSDOK"
        Me.cmdFSDOK.Size = New System.Drawing.Size(166, 22)
        Me.cmdFSDOK.StyleController = Me.LayoutControlFeeScheduleDetails
        Me.cmdFSDOK.TabIndex = 14
        Me.cmdFSDOK.Text = "OK"
        '
        'txtFeeScheduleCoPay
        '
        Me.txtFeeScheduleCoPay.Location = New System.Drawing.Point(309, 156)
        Me.txtFeeScheduleCoPay.Name = "txtFeeScheduleCoPay"
        Me.txtFeeScheduleCoPay.Properties.MaskSettings.Set("MaskManagerType", GetType(DevExpress.Data.Mask.NumericMaskManager))
        Me.txtFeeScheduleCoPay.Properties.MaskSettings.Set("mask", "c")
        Me.txtFeeScheduleCoPay.Properties.UseMaskAsDisplayFormat = True
        Me.txtFeeScheduleCoPay.Size = New System.Drawing.Size(58, 20)
        Me.txtFeeScheduleCoPay.StyleController = Me.LayoutControlFeeScheduleDetails
        Me.txtFeeScheduleCoPay.TabIndex = 17
        '
        'Root1
        '
        Me.Root1.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.Root1.GroupBordersVisible = False
        Me.Root1.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciFeeScheduleM1, Me.lciFeeScheduleM3, Me.lciFeeSchedulePOS, Me.LayoutControlItem11, Me.lciFeeScheduleM2, Me.lciFeeScheduleM4, Me.lciFeeScheduleCharge, Me.LayoutControlItem21, Me.lciFeeScheduleCPT, Me.lciFeeScheduleName, Me.lciFeeScheduleEffectiveDates, Me.lciFeeScheduleExpected, Me.lciFeeScheduleRevenueCode, Me.lciFeeScheduleCoPay})
        Me.Root1.Name = "Root1"
        Me.Root1.Size = New System.Drawing.Size(379, 250)
        Me.Root1.TextVisible = False
        '
        'lciFeeScheduleM1
        '
        Me.lciFeeScheduleM1.Control = Me.txtFeeScheduleM1
        Me.lciFeeScheduleM1.Location = New System.Drawing.Point(0, 72)
        Me.lciFeeScheduleM1.Name = "lciFeeScheduleM1"
        Me.lciFeeScheduleM1.Size = New System.Drawing.Size(189, 24)
        Me.lciFeeScheduleM1.Text = "Modifier 1"
        Me.lciFeeScheduleM1.TextSize = New System.Drawing.Size(104, 13)
        '
        'lciFeeScheduleM3
        '
        Me.lciFeeScheduleM3.Control = Me.txtFeeScheduleM3
        Me.lciFeeScheduleM3.Location = New System.Drawing.Point(0, 96)
        Me.lciFeeScheduleM3.Name = "lciFeeScheduleM3"
        Me.lciFeeScheduleM3.Size = New System.Drawing.Size(189, 24)
        Me.lciFeeScheduleM3.Text = "Modifier 3"
        Me.lciFeeScheduleM3.TextSize = New System.Drawing.Size(104, 13)
        '
        'lciFeeSchedulePOS
        '
        Me.lciFeeSchedulePOS.Control = Me.lupFeeSchedulePOS
        Me.lciFeeSchedulePOS.Location = New System.Drawing.Point(0, 144)
        Me.lciFeeSchedulePOS.Name = "lciFeeSchedulePOS"
        Me.lciFeeSchedulePOS.Size = New System.Drawing.Size(189, 24)
        Me.lciFeeSchedulePOS.Text = "Place of Service Code"
        Me.lciFeeSchedulePOS.TextSize = New System.Drawing.Size(104, 13)
        '
        'LayoutControlItem11
        '
        Me.LayoutControlItem11.Control = Me.cmdFSDCancel
        Me.LayoutControlItem11.Location = New System.Drawing.Point(0, 168)
        Me.LayoutControlItem11.Name = "LayoutControlItem11"
        Me.LayoutControlItem11.Size = New System.Drawing.Size(189, 62)
        Me.LayoutControlItem11.TextVisible = False
        '
        'lciFeeScheduleM2
        '
        Me.lciFeeScheduleM2.Control = Me.txtFeeScheduleM2
        Me.lciFeeScheduleM2.Location = New System.Drawing.Point(189, 72)
        Me.lciFeeScheduleM2.Name = "lciFeeScheduleM2"
        Me.lciFeeScheduleM2.Size = New System.Drawing.Size(170, 24)
        Me.lciFeeScheduleM2.Text = "Modifier 2"
        Me.lciFeeScheduleM2.TextSize = New System.Drawing.Size(104, 13)
        '
        'lciFeeScheduleM4
        '
        Me.lciFeeScheduleM4.Control = Me.txtFeeScheduleM4
        Me.lciFeeScheduleM4.Location = New System.Drawing.Point(189, 96)
        Me.lciFeeScheduleM4.Name = "lciFeeScheduleM4"
        Me.lciFeeScheduleM4.Size = New System.Drawing.Size(170, 24)
        Me.lciFeeScheduleM4.Text = "Modifier 4"
        Me.lciFeeScheduleM4.TextSize = New System.Drawing.Size(104, 13)
        '
        'lciFeeScheduleCharge
        '
        Me.lciFeeScheduleCharge.Control = Me.txtFeeScheduleCharge
        Me.lciFeeScheduleCharge.Location = New System.Drawing.Point(0, 120)
        Me.lciFeeScheduleCharge.Name = "lciFeeScheduleCharge"
        Me.lciFeeScheduleCharge.Size = New System.Drawing.Size(189, 24)
        Me.lciFeeScheduleCharge.Text = "Charge Amount"
        Me.lciFeeScheduleCharge.TextSize = New System.Drawing.Size(104, 13)
        '
        'LayoutControlItem21
        '
        Me.LayoutControlItem21.Control = Me.cmdFSDOK
        Me.LayoutControlItem21.Location = New System.Drawing.Point(189, 168)
        Me.LayoutControlItem21.Name = "LayoutControlItem21"
        Me.LayoutControlItem21.Size = New System.Drawing.Size(170, 62)
        Me.LayoutControlItem21.TextVisible = False
        '
        'lciFeeScheduleCPT
        '
        Me.lciFeeScheduleCPT.Control = Me.txtFeeScheduleCPT
        Me.lciFeeScheduleCPT.Location = New System.Drawing.Point(0, 48)
        Me.lciFeeScheduleCPT.Name = "lciFeeScheduleCPT"
        Me.lciFeeScheduleCPT.Size = New System.Drawing.Size(189, 24)
        Me.lciFeeScheduleCPT.Text = "CPT"
        Me.lciFeeScheduleCPT.TextSize = New System.Drawing.Size(104, 13)
        '
        'lciFeeScheduleName
        '
        Me.lciFeeScheduleName.Control = Me.lupFeeScheduleName
        Me.lciFeeScheduleName.Location = New System.Drawing.Point(0, 0)
        Me.lciFeeScheduleName.Name = "lciFeeScheduleName"
        Me.lciFeeScheduleName.Size = New System.Drawing.Size(359, 24)
        Me.lciFeeScheduleName.Text = "Fee Schedule"
        Me.lciFeeScheduleName.TextSize = New System.Drawing.Size(104, 13)
        '
        'lciFeeScheduleEffectiveDates
        '
        Me.lciFeeScheduleEffectiveDates.Control = Me.lupFeeScheduleEffectiveDate
        Me.lciFeeScheduleEffectiveDates.Location = New System.Drawing.Point(0, 24)
        Me.lciFeeScheduleEffectiveDates.Name = "lciFeeScheduleEffectiveDates"
        Me.lciFeeScheduleEffectiveDates.Size = New System.Drawing.Size(359, 24)
        Me.lciFeeScheduleEffectiveDates.Text = "Effective Dates"
        Me.lciFeeScheduleEffectiveDates.TextSize = New System.Drawing.Size(104, 13)
        '
        'lciFeeScheduleExpected
        '
        Me.lciFeeScheduleExpected.Control = Me.txtFeeScheduleExpected
        Me.lciFeeScheduleExpected.Location = New System.Drawing.Point(189, 120)
        Me.lciFeeScheduleExpected.Name = "lciFeeScheduleExpected"
        Me.lciFeeScheduleExpected.Size = New System.Drawing.Size(170, 24)
        Me.lciFeeScheduleExpected.Text = "Expected Amount"
        Me.lciFeeScheduleExpected.TextSize = New System.Drawing.Size(104, 13)
        '
        'lciFeeScheduleRevenueCode
        '
        Me.lciFeeScheduleRevenueCode.Control = Me.txtFeeScheduleRevenueCode
        Me.lciFeeScheduleRevenueCode.Location = New System.Drawing.Point(189, 48)
        Me.lciFeeScheduleRevenueCode.Name = "lciFeeScheduleRevenueCode"
        Me.lciFeeScheduleRevenueCode.Size = New System.Drawing.Size(170, 24)
        Me.lciFeeScheduleRevenueCode.Text = "Revenue Code"
        Me.lciFeeScheduleRevenueCode.TextSize = New System.Drawing.Size(104, 13)
        '
        'lciFeeScheduleCoPay
        '
        Me.lciFeeScheduleCoPay.Control = Me.txtFeeScheduleCoPay
        Me.lciFeeScheduleCoPay.Location = New System.Drawing.Point(189, 144)
        Me.lciFeeScheduleCoPay.Name = "lciFeeScheduleCoPay"
        Me.lciFeeScheduleCoPay.Size = New System.Drawing.Size(170, 24)
        Me.lciFeeScheduleCoPay.Text = "Co-Pay"
        Me.lciFeeScheduleCoPay.TextSize = New System.Drawing.Size(104, 13)
        '
        'cpeApptBack
        '
        Me.cpeApptBack.EditValue = System.Drawing.Color.Empty
        Me.cpeApptBack.EnterMoveNextControl = True
        Me.cpeApptBack.Location = New System.Drawing.Point(165, 494)
        Me.cpeApptBack.Name = "cpeApptBack"
        Me.cpeApptBack.Properties.AutomaticColor = System.Drawing.Color.Black
        Me.cpeApptBack.Properties.AutomaticColorButtonCaption = "Default"
        Me.cpeApptBack.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cpeApptBack.Properties.NullColor = System.Drawing.SystemColors.Control
        Me.cpeApptBack.Properties.ShowSystemColors = False
        Me.cpeApptBack.Size = New System.Drawing.Size(273, 20)
        Me.cpeApptBack.StyleController = Me.layoutControlTransactionCode
        Me.cpeApptBack.TabIndex = 64
        '
        'lupWarningCode
        '
        Me.lupWarningCode.EnterMoveNextControl = True
        Me.lupWarningCode.Location = New System.Drawing.Point(577, 162)
        Me.lupWarningCode.Name = "lupWarningCode"
        Me.lupWarningCode.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.lupWarningCode.Properties.NullText = ""
        Me.lupWarningCode.Size = New System.Drawing.Size(368, 20)
        Me.lupWarningCode.StyleController = Me.layoutControlTransactionCode
        Me.lupWarningCode.TabIndex = 59
        '
        'lupPOS
        '
        Me.lupPOS.EditValue = ""
        Me.lupPOS.EnterMoveNextControl = True
        Me.lupPOS.Location = New System.Drawing.Point(750, 70)
        Me.lupPOS.Name = "lupPOS"
        Me.lupPOS.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.lupPOS.Properties.NullText = ""
        Me.lupPOS.Size = New System.Drawing.Size(126, 20)
        Me.lupPOS.StyleController = Me.layoutControlTransactionCode
        Me.lupPOS.TabIndex = 44
        '
        'txtDescription
        '
        Me.txtDescription.EnterMoveNextControl = True
        Me.txtDescription.Location = New System.Drawing.Point(153, 70)
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Size = New System.Drawing.Size(200, 20)
        Me.txtDescription.StyleController = Me.layoutControlTransactionCode
        Me.txtDescription.TabIndex = 4
        '
        'lupCodeCat1
        '
        Me.lupCodeCat1.EnterMoveNextControl = True
        Me.lupCodeCat1.Location = New System.Drawing.Point(153, 394)
        Me.lupCodeCat1.Name = "lupCodeCat1"
        Me.lupCodeCat1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.lupCodeCat1.Properties.NullText = ""
        Me.lupCodeCat1.Properties.PopupView = Me.SearchLookUpEdit1View1
        Me.lupCodeCat1.Size = New System.Drawing.Size(151, 20)
        Me.lupCodeCat1.StyleController = Me.layoutControlTransactionCode
        Me.lupCodeCat1.TabIndex = 14
        '
        'SearchLookUpEdit1View1
        '
        Me.SearchLookUpEdit1View1.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.SearchLookUpEdit1View1.Name = "SearchLookUpEdit1View1"
        Me.SearchLookUpEdit1View1.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.SearchLookUpEdit1View1.OptionsView.ShowGroupPanel = False
        '
        'lupCodeCat2
        '
        Me.lupCodeCat2.EnterMoveNextControl = True
        Me.lupCodeCat2.Location = New System.Drawing.Point(437, 394)
        Me.lupCodeCat2.Name = "lupCodeCat2"
        Me.lupCodeCat2.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.lupCodeCat2.Properties.NullText = ""
        Me.lupCodeCat2.Properties.PopupView = Me.SearchLookUpEdit1View2
        Me.lupCodeCat2.Size = New System.Drawing.Size(156, 20)
        Me.lupCodeCat2.StyleController = Me.layoutControlTransactionCode
        Me.lupCodeCat2.TabIndex = 14
        '
        'SearchLookUpEdit1View2
        '
        Me.SearchLookUpEdit1View2.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.SearchLookUpEdit1View2.Name = "SearchLookUpEdit1View2"
        Me.SearchLookUpEdit1View2.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.SearchLookUpEdit1View2.OptionsView.ShowGroupPanel = False
        '
        'lupCodeCat3
        '
        Me.lupCodeCat3.EnterMoveNextControl = True
        Me.lupCodeCat3.Location = New System.Drawing.Point(726, 394)
        Me.lupCodeCat3.Name = "lupCodeCat3"
        Me.lupCodeCat3.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.lupCodeCat3.Properties.NullText = ""
        Me.lupCodeCat3.Properties.PopupView = Me.SearchLookUpEdit1View3
        Me.lupCodeCat3.Size = New System.Drawing.Size(219, 20)
        Me.lupCodeCat3.StyleController = Me.layoutControlTransactionCode
        Me.lupCodeCat3.TabIndex = 14
        '
        'SearchLookUpEdit1View3
        '
        Me.SearchLookUpEdit1View3.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.SearchLookUpEdit1View3.Name = "SearchLookUpEdit1View3"
        Me.SearchLookUpEdit1View3.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.SearchLookUpEdit1View3.OptionsView.ShowGroupPanel = False
        '
        'chkInactive1
        '
        Me.chkInactive1.EnterMoveNextControl = True
        Me.chkInactive1.Location = New System.Drawing.Point(880, 70)
        Me.chkInactive1.Name = "chkInactive1"
        Me.chkInactive1.Properties.Caption = "Inactive"
        Me.chkInactive1.Size = New System.Drawing.Size(65, 20)
        Me.chkInactive1.StyleController = Me.layoutControlTransactionCode
        Me.chkInactive1.TabIndex = 18
        '
        'cboCodeType
        '
        Me.cboCodeType.EnterMoveNextControl = True
        Me.cboCodeType.Location = New System.Drawing.Point(153, 94)
        Me.cboCodeType.Name = "cboCodeType"
        Me.cboCodeType.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboCodeType.Properties.Items.AddRange(New Object() {"Procedure Insurance (Charge)", "Primary Insurance Payment (Full)", "Patient Payment", "Adjustment Charge", "Adjustment Credit", "Secondary Insurance Payment (Full)", "Insurance Adjustment", "Tertiary Insurance Payment (Full)", "Partial Primary Insurance Payment", "Partial Secondary Insurance Payment", "Partial Tertiary Insurance Payment", "Insurance Charge Back", "Inventory (CHARGE)", "Refund", "Sales Tax", "Sales Tax Payment", "Note"})
        Me.cboCodeType.Size = New System.Drawing.Size(200, 20)
        Me.cboCodeType.StyleController = Me.layoutControlTransactionCode
        Me.cboCodeType.TabIndex = 34
        '
        'cboPaymentType
        '
        Me.cboPaymentType.EnterMoveNextControl = True
        Me.cboPaymentType.Location = New System.Drawing.Point(750, 94)
        Me.cboPaymentType.Name = "cboPaymentType"
        Me.cboPaymentType.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboPaymentType.Properties.Items.AddRange(New Object() {"Cash", "Check", "Credit Card"})
        Me.cboPaymentType.Size = New System.Drawing.Size(195, 20)
        Me.cboPaymentType.StyleController = Me.layoutControlTransactionCode
        Me.cboPaymentType.TabIndex = 36
        '
        'ckSendClia
        '
        Me.ckSendClia.EnterMoveNextControl = True
        Me.ckSendClia.Location = New System.Drawing.Point(328, 278)
        Me.ckSendClia.Name = "ckSendClia"
        Me.ckSendClia.Properties.Caption = "Send Clia on Claim"
        Me.ckSendClia.Size = New System.Drawing.Size(306, 20)
        Me.ckSendClia.StyleController = Me.layoutControlTransactionCode
        Me.ckSendClia.TabIndex = 37
        '
        'txtDefaultCPT
        '
        Me.txtDefaultCPT.EnterMoveNextControl = True
        Me.txtDefaultCPT.Location = New System.Drawing.Point(486, 94)
        Me.txtDefaultCPT.Name = "txtDefaultCPT"
        Me.txtDefaultCPT.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDefaultCPT.Properties.MaxLength = 10
        Me.txtDefaultCPT.Size = New System.Drawing.Size(131, 20)
        Me.txtDefaultCPT.StyleController = Me.layoutControlTransactionCode
        Me.txtDefaultCPT.TabIndex = 39
        '
        'txtDefaultCharge
        '
        Me.txtDefaultCharge.EnterMoveNextControl = True
        Me.txtDefaultCharge.Location = New System.Drawing.Point(486, 70)
        Me.txtDefaultCharge.Name = "txtDefaultCharge"
        Me.txtDefaultCharge.Properties.MaskSettings.Set("MaskManagerType", GetType(DevExpress.Data.Mask.NumericMaskManager))
        Me.txtDefaultCharge.Properties.MaskSettings.Set("mask", "c")
        Me.txtDefaultCharge.Properties.UseMaskAsDisplayFormat = True
        Me.txtDefaultCharge.Size = New System.Drawing.Size(131, 20)
        Me.txtDefaultCharge.StyleController = Me.layoutControlTransactionCode
        Me.txtDefaultCharge.TabIndex = 40
        '
        'ckTaxable
        '
        Me.ckTaxable.EnterMoveNextControl = True
        Me.ckTaxable.Location = New System.Drawing.Point(24, 302)
        Me.ckTaxable.Name = "ckTaxable"
        Me.ckTaxable.Properties.Caption = "Taxable"
        Me.ckTaxable.Size = New System.Drawing.Size(300, 20)
        Me.ckTaxable.StyleController = Me.layoutControlTransactionCode
        Me.ckTaxable.TabIndex = 41
        '
        'ckChargePatientOnly
        '
        Me.ckChargePatientOnly.EnterMoveNextControl = True
        Me.ckChargePatientOnly.Location = New System.Drawing.Point(328, 302)
        Me.ckChargePatientOnly.Name = "ckChargePatientOnly"
        Me.ckChargePatientOnly.Properties.Caption = "Charge Patient Only"
        Me.ckChargePatientOnly.Size = New System.Drawing.Size(306, 20)
        Me.ckChargePatientOnly.StyleController = Me.layoutControlTransactionCode
        Me.ckChargePatientOnly.TabIndex = 43
        '
        'cboAutoRecallUnits
        '
        Me.cboAutoRecallUnits.EnterMoveNextControl = True
        Me.cboAutoRecallUnits.Location = New System.Drawing.Point(549, 518)
        Me.cboAutoRecallUnits.Name = "cboAutoRecallUnits"
        Me.cboAutoRecallUnits.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboAutoRecallUnits.Properties.Items.AddRange(New Object() {"Day(s)", "Week(s)", "Month(s)", "Year(s)"})
        Me.cboAutoRecallUnits.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboAutoRecallUnits.Size = New System.Drawing.Size(384, 20)
        Me.cboAutoRecallUnits.StyleController = Me.layoutControlTransactionCode
        Me.cboAutoRecallUnits.TabIndex = 48
        '
        'ckAutoRecall
        '
        Me.ckAutoRecall.EnterMoveNextControl = True
        Me.ckAutoRecall.Location = New System.Drawing.Point(466, 494)
        Me.ckAutoRecall.Name = "ckAutoRecall"
        Me.ckAutoRecall.Properties.Caption = "Automatically schedule recall in "
        Me.ckAutoRecall.Size = New System.Drawing.Size(467, 20)
        Me.ckAutoRecall.StyleController = Me.layoutControlTransactionCode
        Me.ckAutoRecall.TabIndex = 49
        '
        'txtRetailPrice
        '
        Me.txtRetailPrice.EnterMoveNextControl = True
        Me.txtRetailPrice.Location = New System.Drawing.Point(153, 598)
        Me.txtRetailPrice.Name = "txtRetailPrice"
        Me.txtRetailPrice.Properties.MaskSettings.Set("MaskManagerType", GetType(DevExpress.Data.Mask.NumericMaskManager))
        Me.txtRetailPrice.Properties.MaskSettings.Set("mask", "c")
        Me.txtRetailPrice.Size = New System.Drawing.Size(136, 20)
        Me.txtRetailPrice.StyleController = Me.layoutControlTransactionCode
        Me.txtRetailPrice.TabIndex = 50
        '
        'txtWholesalePrice
        '
        Me.txtWholesalePrice.EnterMoveNextControl = True
        Me.txtWholesalePrice.Location = New System.Drawing.Point(422, 598)
        Me.txtWholesalePrice.Name = "txtWholesalePrice"
        Me.txtWholesalePrice.Properties.MaskSettings.Set("MaskManagerType", GetType(DevExpress.Data.Mask.NumericMaskManager))
        Me.txtWholesalePrice.Properties.MaskSettings.Set("mask", "c")
        Me.txtWholesalePrice.Size = New System.Drawing.Size(523, 20)
        Me.txtWholesalePrice.StyleController = Me.layoutControlTransactionCode
        Me.txtWholesalePrice.TabIndex = 51
        '
        'txtQOH
        '
        Me.txtQOH.EnterMoveNextControl = True
        Me.txtQOH.Location = New System.Drawing.Point(153, 622)
        Me.txtQOH.Name = "txtQOH"
        Me.txtQOH.Properties.MaskSettings.Set("MaskManagerType", GetType(DevExpress.Data.Mask.NumericMaskManager))
        Me.txtQOH.Properties.MaskSettings.Set("mask", "n")
        Me.txtQOH.Size = New System.Drawing.Size(136, 20)
        Me.txtQOH.StyleController = Me.layoutControlTransactionCode
        Me.txtQOH.TabIndex = 52
        '
        'txtReorderPoint
        '
        Me.txtReorderPoint.EnterMoveNextControl = True
        Me.txtReorderPoint.Location = New System.Drawing.Point(422, 622)
        Me.txtReorderPoint.Name = "txtReorderPoint"
        Me.txtReorderPoint.Properties.MaskSettings.Set("MaskManagerType", GetType(DevExpress.Data.Mask.NumericMaskManager))
        Me.txtReorderPoint.Properties.MaskSettings.Set("mask", "n")
        Me.txtReorderPoint.Size = New System.Drawing.Size(195, 20)
        Me.txtReorderPoint.StyleController = Me.layoutControlTransactionCode
        Me.txtReorderPoint.TabIndex = 53
        '
        'ckWarnReorder
        '
        Me.ckWarnReorder.EnterMoveNextControl = True
        Me.ckWarnReorder.Location = New System.Drawing.Point(621, 622)
        Me.ckWarnReorder.Name = "ckWarnReorder"
        Me.ckWarnReorder.Properties.Caption = "Warn when we hit the re-order point"
        Me.ckWarnReorder.Size = New System.Drawing.Size(324, 20)
        Me.ckWarnReorder.StyleController = Me.layoutControlTransactionCode
        Me.ckWarnReorder.TabIndex = 54
        '
        'TextEdit11
        '
        Me.TextEdit11.EnterMoveNextControl = True
        Me.TextEdit11.Location = New System.Drawing.Point(153, 326)
        Me.TextEdit11.Name = "TextEdit11"
        Me.TextEdit11.Size = New System.Drawing.Size(792, 20)
        Me.TextEdit11.StyleController = Me.layoutControlTransactionCode
        Me.TextEdit11.TabIndex = 56
        '
        'spinAutoRecallCount
        '
        Me.spinAutoRecallCount.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.spinAutoRecallCount.EnterMoveNextControl = True
        Me.spinAutoRecallCount.Location = New System.Drawing.Point(466, 518)
        Me.spinAutoRecallCount.Name = "spinAutoRecallCount"
        Me.spinAutoRecallCount.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.spinAutoRecallCount.Properties.IsFloatValue = False
        Me.spinAutoRecallCount.Properties.MaskSettings.Set("mask", "N00")
        Me.spinAutoRecallCount.Size = New System.Drawing.Size(79, 20)
        Me.spinAutoRecallCount.StyleController = Me.layoutControlTransactionCode
        Me.spinAutoRecallCount.TabIndex = 62
        '
        'ckSendDescription
        '
        Me.ckSendDescription.EnterMoveNextControl = True
        Me.ckSendDescription.Location = New System.Drawing.Point(24, 278)
        Me.ckSendDescription.Name = "ckSendDescription"
        Me.ckSendDescription.Properties.Caption = "Send Description on Claim"
        Me.ckSendDescription.Size = New System.Drawing.Size(300, 20)
        Me.ckSendDescription.StyleController = Me.layoutControlTransactionCode
        Me.ckSendDescription.TabIndex = 65
        '
        'txtNDC
        '
        Me.txtNDC.EnterMoveNextControl = True
        Me.txtNDC.Location = New System.Drawing.Point(153, 210)
        Me.txtNDC.Name = "txtNDC"
        Me.txtNDC.Properties.MaxLength = 11
        Me.txtNDC.Size = New System.Drawing.Size(291, 20)
        Me.txtNDC.StyleController = Me.layoutControlTransactionCode
        Me.txtNDC.TabIndex = 66
        '
        'txtNDCUnits
        '
        Me.txtNDCUnits.EnterMoveNextControl = True
        Me.txtNDCUnits.Location = New System.Drawing.Point(880, 210)
        Me.txtNDCUnits.Name = "txtNDCUnits"
        Me.txtNDCUnits.Properties.MaskSettings.Set("MaskManagerType", GetType(DevExpress.Data.Mask.NumericMaskManager))
        Me.txtNDCUnits.Properties.MaskSettings.Set("mask", "n")
        Me.txtNDCUnits.Size = New System.Drawing.Size(65, 20)
        Me.txtNDCUnits.StyleController = Me.layoutControlTransactionCode
        Me.txtNDCUnits.TabIndex = 67
        '
        'cboNDCUnitType
        '
        Me.cboNDCUnitType.EnterMoveNextControl = True
        Me.cboNDCUnitType.Location = New System.Drawing.Point(577, 210)
        Me.cboNDCUnitType.Name = "cboNDCUnitType"
        Me.cboNDCUnitType.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboNDCUnitType.Properties.Items.AddRange(New Object() {"F2 - International Unit", "GR - Gram", "ME - Miligram", "ML - Milileter", "UN - Unit"})
        Me.cboNDCUnitType.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboNDCUnitType.Size = New System.Drawing.Size(170, 20)
        Me.cboNDCUnitType.StyleController = Me.layoutControlTransactionCode
        Me.cboNDCUnitType.TabIndex = 68
        '
        'spinApptHours
        '
        Me.spinApptHours.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.spinApptHours.Location = New System.Drawing.Point(165, 518)
        Me.spinApptHours.Name = "spinApptHours"
        Me.spinApptHours.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.spinApptHours.Properties.IsFloatValue = False
        Me.spinApptHours.Properties.MaskSettings.Set("mask", "N00")
        Me.spinApptHours.Properties.MaxValue = New Decimal(New Integer() {23, 0, 0, 0})
        Me.spinApptHours.Size = New System.Drawing.Size(50, 20)
        Me.spinApptHours.StyleController = Me.layoutControlTransactionCode
        Me.spinApptHours.TabIndex = 69
        '
        'spinApptMinutes
        '
        Me.spinApptMinutes.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.spinApptMinutes.Location = New System.Drawing.Point(259, 518)
        Me.spinApptMinutes.Name = "spinApptMinutes"
        Me.spinApptMinutes.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.spinApptMinutes.Properties.IsFloatValue = False
        Me.spinApptMinutes.Properties.MaskSettings.Set("mask", "N00")
        Me.spinApptMinutes.Properties.MaxValue = New Decimal(New Integer() {59, 0, 0, 0})
        Me.spinApptMinutes.Size = New System.Drawing.Size(50, 20)
        Me.spinApptMinutes.StyleController = Me.layoutControlTransactionCode
        Me.spinApptMinutes.TabIndex = 70
        '
        'txtRevenueCode
        '
        Me.txtRevenueCode.Location = New System.Drawing.Point(880, 186)
        Me.txtRevenueCode.Name = "txtRevenueCode"
        Me.txtRevenueCode.Size = New System.Drawing.Size(65, 20)
        Me.txtRevenueCode.StyleController = Me.layoutControlTransactionCode
        Me.txtRevenueCode.TabIndex = 71
        '
        'txtExpected
        '
        Me.txtExpected.Location = New System.Drawing.Point(577, 186)
        Me.txtExpected.Name = "txtExpected"
        Me.txtExpected.Properties.MaskSettings.Set("MaskManagerType", GetType(DevExpress.Data.Mask.NumericMaskManager))
        Me.txtExpected.Properties.MaskSettings.Set("mask", "c")
        Me.txtExpected.Properties.UseMaskAsDisplayFormat = True
        Me.txtExpected.Size = New System.Drawing.Size(170, 20)
        Me.txtExpected.StyleController = Me.layoutControlTransactionCode
        Me.txtExpected.TabIndex = 72
        '
        'txtAverageReimbursement
        '
        Me.txtAverageReimbursement.Enabled = False
        Me.txtAverageReimbursement.Location = New System.Drawing.Point(153, 186)
        Me.txtAverageReimbursement.Name = "txtAverageReimbursement"
        Me.txtAverageReimbursement.Properties.MaskSettings.Set("MaskManagerType", GetType(DevExpress.Data.Mask.NumericMaskManager))
        Me.txtAverageReimbursement.Properties.MaskSettings.Set("mask", "c")
        Me.txtAverageReimbursement.Properties.UseMaskAsDisplayFormat = True
        Me.txtAverageReimbursement.Size = New System.Drawing.Size(291, 20)
        Me.txtAverageReimbursement.StyleController = Me.layoutControlTransactionCode
        Me.txtAverageReimbursement.TabIndex = 73
        '
        'ckIncludeOnCMS
        '
        Me.ckIncludeOnCMS.Location = New System.Drawing.Point(638, 278)
        Me.ckIncludeOnCMS.Name = "ckIncludeOnCMS"
        Me.ckIncludeOnCMS.Properties.Caption = "Include On CMS"
        Me.ckIncludeOnCMS.Size = New System.Drawing.Size(307, 20)
        Me.ckIncludeOnCMS.StyleController = Me.layoutControlTransactionCode
        Me.ckIncludeOnCMS.TabIndex = 76
        '
        'ckIncludeOnUB04
        '
        Me.ckIncludeOnUB04.Location = New System.Drawing.Point(638, 302)
        Me.ckIncludeOnUB04.Name = "ckIncludeOnUB04"
        Me.ckIncludeOnUB04.Properties.Caption = "Include On UB04"
        Me.ckIncludeOnUB04.Size = New System.Drawing.Size(307, 20)
        Me.ckIncludeOnUB04.StyleController = Me.layoutControlTransactionCode
        Me.ckIncludeOnUB04.TabIndex = 77
        '
        'txtM1
        '
        Me.txtM1.EnterMoveNextControl = True
        Me.txtM1.Location = New System.Drawing.Point(76, 162)
        Me.txtM1.MaximumSize = New System.Drawing.Size(50, 0)
        Me.txtM1.Name = "txtM1"
        Me.txtM1.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtM1.Properties.MaxLength = 2
        Me.txtM1.Size = New System.Drawing.Size(50, 20)
        Me.txtM1.StyleController = Me.layoutControlTransactionCode
        Me.txtM1.TabIndex = 78
        '
        'txtM2
        '
        Me.txtM2.EnterMoveNextControl = True
        Me.txtM2.Location = New System.Drawing.Point(182, 162)
        Me.txtM2.MaximumSize = New System.Drawing.Size(50, 0)
        Me.txtM2.Name = "txtM2"
        Me.txtM2.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtM2.Properties.MaxLength = 2
        Me.txtM2.Size = New System.Drawing.Size(50, 20)
        Me.txtM2.StyleController = Me.layoutControlTransactionCode
        Me.txtM2.TabIndex = 79
        '
        'txtM3
        '
        Me.txtM3.EnterMoveNextControl = True
        Me.txtM3.Location = New System.Drawing.Point(288, 162)
        Me.txtM3.MaximumSize = New System.Drawing.Size(50, 0)
        Me.txtM3.Name = "txtM3"
        Me.txtM3.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtM3.Properties.MaxLength = 2
        Me.txtM3.Size = New System.Drawing.Size(50, 20)
        Me.txtM3.StyleController = Me.layoutControlTransactionCode
        Me.txtM3.TabIndex = 80
        '
        'txtM4
        '
        Me.txtM4.EnterMoveNextControl = True
        Me.txtM4.Location = New System.Drawing.Point(394, 162)
        Me.txtM4.MaximumSize = New System.Drawing.Size(50, 0)
        Me.txtM4.Name = "txtM4"
        Me.txtM4.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtM4.Properties.MaxLength = 2
        Me.txtM4.Size = New System.Drawing.Size(50, 20)
        Me.txtM4.StyleController = Me.layoutControlTransactionCode
        Me.txtM4.TabIndex = 81
        '
        'cmdDelete1
        '
        Me.cmdDelete1.Location = New System.Drawing.Point(500, 12)
        Me.cmdDelete1.Name = "cmdDelete1"
        Me.cmdDelete1.Size = New System.Drawing.Size(59, 22)
        Me.cmdDelete1.StyleController = Me.layoutControlTransactionCode
        Me.cmdDelete1.TabIndex = 88
        Me.cmdDelete1.TabStop = False
        Me.cmdDelete1.Text = "Delete"
        '
        'cmdAdd1
        '
        Me.cmdAdd1.ImageOptions.SvgImageSize = New System.Drawing.Size(16, 16)
        Me.cmdAdd1.Location = New System.Drawing.Point(320, 12)
        Me.cmdAdd1.Name = "cmdAdd1"
        Me.cmdAdd1.Size = New System.Drawing.Size(47, 22)
        Me.cmdAdd1.StyleController = Me.layoutControlTransactionCode
        Me.cmdAdd1.TabIndex = 89
        Me.cmdAdd1.TabStop = False
        Me.cmdAdd1.Text = "Add"
        '
        'cmdSave1
        '
        Me.cmdSave1.Appearance.Options.UseTextOptions = True
        Me.cmdSave1.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.cmdSave1.Location = New System.Drawing.Point(692, 12)
        Me.cmdSave1.Name = "cmdSave1"
        Me.cmdSave1.Size = New System.Drawing.Size(265, 22)
        Me.cmdSave1.StyleController = Me.layoutControlTransactionCode
        Me.cmdSave1.TabIndex = 90
        Me.cmdSave1.TabStop = False
        Me.cmdSave1.Text = "Save"
        '
        'lcgInsurance
        '
        Me.lcgInsurance.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.lcgInsurance.GroupBordersVisible = False
        Me.lcgInsurance.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lcgCategories, Me.lcgAppointments, Me.lcgInventory, Me.lcgFeeSchedules, Me.lcgCodeOptions, Me.lcgKeyFields, Me.EmptySpaceItem2, Me.lciAdd1, Me.lciDelete1, Me.lciSave1, Me.lcgDefaults})
        Me.lcgInsurance.Name = "lcgInsurance"
        Me.lcgInsurance.Size = New System.Drawing.Size(969, 966)
        Me.lcgInsurance.TextVisible = False
        '
        'lcgCategories
        '
        Me.lcgCategories.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciFeeScheduleType1, Me.lciFeeScheduleType2, Me.lciFeeScheduleType3})
        Me.lcgCategories.Location = New System.Drawing.Point(0, 350)
        Me.lcgCategories.Name = "lcgCategories"
        Me.lcgCategories.Size = New System.Drawing.Size(949, 68)
        Me.lcgCategories.Text = "Code Categories"
        '
        'lciFeeScheduleType1
        '
        Me.lciFeeScheduleType1.Control = Me.lupCodeCat1
        Me.lciFeeScheduleType1.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.lciFeeScheduleType1.CustomizationFormText = "Fee Schedule Type"
        Me.lciFeeScheduleType1.Location = New System.Drawing.Point(0, 0)
        Me.lciFeeScheduleType1.Name = "lciFeeScheduleType1"
        Me.lciFeeScheduleType1.Size = New System.Drawing.Size(284, 24)
        Me.lciFeeScheduleType1.Text = "Code Category 1"
        Me.lciFeeScheduleType1.TextSize = New System.Drawing.Size(125, 13)
        '
        'lciFeeScheduleType2
        '
        Me.lciFeeScheduleType2.Control = Me.lupCodeCat2
        Me.lciFeeScheduleType2.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.lciFeeScheduleType2.CustomizationFormText = "Fee Schedule Type"
        Me.lciFeeScheduleType2.Location = New System.Drawing.Point(284, 0)
        Me.lciFeeScheduleType2.Name = "lciFeeScheduleType2"
        Me.lciFeeScheduleType2.Size = New System.Drawing.Size(289, 24)
        Me.lciFeeScheduleType2.Text = "Code Category 2"
        Me.lciFeeScheduleType2.TextSize = New System.Drawing.Size(125, 13)
        '
        'lciFeeScheduleType3
        '
        Me.lciFeeScheduleType3.Control = Me.lupCodeCat3
        Me.lciFeeScheduleType3.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.lciFeeScheduleType3.CustomizationFormText = "Fee Schedule Type"
        Me.lciFeeScheduleType3.Location = New System.Drawing.Point(573, 0)
        Me.lciFeeScheduleType3.Name = "lciFeeScheduleType3"
        Me.lciFeeScheduleType3.Size = New System.Drawing.Size(352, 24)
        Me.lciFeeScheduleType3.Text = "Code Category 3"
        Me.lciFeeScheduleType3.TextSize = New System.Drawing.Size(125, 13)
        '
        'lcgAppointments
        '
        Me.lcgAppointments.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lcgApptDefaults, Me.lcgAutoRecall})
        Me.lcgAppointments.Location = New System.Drawing.Point(0, 418)
        Me.lcgAppointments.Name = "lcgAppointments"
        Me.lcgAppointments.Size = New System.Drawing.Size(949, 136)
        Me.lcgAppointments.Text = "Appointments"
        '
        'lcgApptDefaults
        '
        Me.lcgApptDefaults.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciApptBack, Me.lciApptHours, Me.lblDurationHoursAnd, Me.lciApptMinutes, Me.lblDurationMinutes})
        Me.lcgApptDefaults.Location = New System.Drawing.Point(0, 0)
        Me.lcgApptDefaults.Name = "lcgApptDefaults"
        Me.lcgApptDefaults.Size = New System.Drawing.Size(430, 92)
        Me.lcgApptDefaults.Text = "Appointment Defaults"
        '
        'lciApptBack
        '
        Me.lciApptBack.Control = Me.cpeApptBack
        Me.lciApptBack.Location = New System.Drawing.Point(0, 0)
        Me.lciApptBack.Name = "lciApptBack"
        Me.lciApptBack.Size = New System.Drawing.Size(406, 24)
    End Sub

End Class
