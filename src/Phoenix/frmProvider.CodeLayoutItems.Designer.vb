Partial Class frmProvider
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart5()
        Dim ButtonImageOptions1 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Dim ButtonImageOptions2 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Dim ButtonImageOptions3 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        '
        'lciApptBack
        '
        Me.lciApptBack.Text = "Appointment Back Color"
        Me.lciApptBack.TextSize = New System.Drawing.Size(125, 13)
        '
        'lciApptHours
        '
        Me.lciApptHours.Control = Me.spinApptHours
        Me.lciApptHours.Location = New System.Drawing.Point(0, 24)
        Me.lciApptHours.Name = "lciApptHours"
        Me.lciApptHours.Size = New System.Drawing.Size(183, 24)
        Me.lciApptHours.Text = "Appointment Duration"
        Me.lciApptHours.TextSize = New System.Drawing.Size(125, 13)
        '
        'lblDurationHoursAnd
        '
        Me.lblDurationHoursAnd.AppearanceItemCaption.Options.UseTextOptions = True
        Me.lblDurationHoursAnd.AppearanceItemCaption.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lblDurationHoursAnd.AppearanceItemCaption.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.lblDurationHoursAnd.Location = New System.Drawing.Point(183, 24)
        Me.lblDurationHoursAnd.MaxSize = New System.Drawing.Size(80, 17)
        Me.lblDurationHoursAnd.MinSize = New System.Drawing.Size(40, 17)
        Me.lblDurationHoursAnd.Name = "lblDurationHoursAnd"
        Me.lblDurationHoursAnd.OptionsPrint.AppearanceItemText.Options.UseTextOptions = True
        Me.lblDurationHoursAnd.OptionsPrint.AppearanceItemText.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lblDurationHoursAnd.OptionsPrint.AppearanceItemText.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.lblDurationHoursAnd.Size = New System.Drawing.Size(40, 24)
        Me.lblDurationHoursAnd.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.lblDurationHoursAnd.Text = "hours and "
        Me.lblDurationHoursAnd.TextSize = New System.Drawing.Size(125, 13)
        '
        'lciApptMinutes
        '
        Me.lciApptMinutes.Control = Me.spinApptMinutes
        Me.lciApptMinutes.Location = New System.Drawing.Point(223, 24)
        Me.lciApptMinutes.Name = "lciApptMinutes"
        Me.lciApptMinutes.Size = New System.Drawing.Size(54, 24)
        Me.lciApptMinutes.Text = "Duration Minutes"
        Me.lciApptMinutes.TextVisible = False
        '
        'lblDurationMinutes
        '
        Me.lblDurationMinutes.AppearanceItemCaption.Options.UseTextOptions = True
        Me.lblDurationMinutes.AppearanceItemCaption.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lblDurationMinutes.Location = New System.Drawing.Point(277, 24)
        Me.lblDurationMinutes.Name = "lblDurationMinutes"
        Me.lblDurationMinutes.Size = New System.Drawing.Size(129, 24)
        Me.lblDurationMinutes.Text = "minutes"
        Me.lblDurationMinutes.TextSize = New System.Drawing.Size(125, 13)
        '
        'lcgAutoRecall
        '
        Me.lcgAutoRecall.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciAutoRecall, Me.lciAutoRecallCount, Me.lciAutoRecallUnits})
        Me.lcgAutoRecall.Location = New System.Drawing.Point(430, 0)
        Me.lcgAutoRecall.Name = "lcgAutoRecall"
        Me.lcgAutoRecall.Size = New System.Drawing.Size(495, 92)
        Me.lcgAutoRecall.Text = "Automatic Recall"
        '
        'lciAutoRecall
        '
        Me.lciAutoRecall.Control = Me.ckAutoRecall
        Me.lciAutoRecall.Location = New System.Drawing.Point(0, 0)
        Me.lciAutoRecall.Name = "lciAutoRecall"
        Me.lciAutoRecall.Size = New System.Drawing.Size(471, 24)
        Me.lciAutoRecall.TextVisible = False
        '
        'lciAutoRecallCount
        '
        Me.lciAutoRecallCount.Control = Me.spinAutoRecallCount
        Me.lciAutoRecallCount.Location = New System.Drawing.Point(0, 24)
        Me.lciAutoRecallCount.Name = "lciAutoRecallCount"
        Me.lciAutoRecallCount.Size = New System.Drawing.Size(83, 24)
        Me.lciAutoRecallCount.Text = "Auto Recall Count"
        Me.lciAutoRecallCount.TextVisible = False
        '
        'lciAutoRecallUnits
        '
        Me.lciAutoRecallUnits.Control = Me.cboAutoRecallUnits
        Me.lciAutoRecallUnits.Location = New System.Drawing.Point(83, 24)
        Me.lciAutoRecallUnits.Name = "lciAutoRecallUnits"
        Me.lciAutoRecallUnits.Size = New System.Drawing.Size(388, 24)
        Me.lciAutoRecallUnits.Text = "Auto Recall Units"
        Me.lciAutoRecallUnits.TextVisible = False
        '
        'lcgInventory
        '
        Me.lcgInventory.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciRetailPrice, Me.lciQOH, Me.lciWholeSalePrice, Me.lciReorder, Me.lciWarnReorder})
        Me.lcgInventory.Location = New System.Drawing.Point(0, 554)
        Me.lcgInventory.Name = "lcgInventory"
        Me.lcgInventory.Size = New System.Drawing.Size(949, 92)
        Me.lcgInventory.Text = "Inventory"
        '
        'lciRetailPrice
        '
        Me.lciRetailPrice.Control = Me.txtRetailPrice
        Me.lciRetailPrice.Location = New System.Drawing.Point(0, 0)
        Me.lciRetailPrice.Name = "lciRetailPrice"
        Me.lciRetailPrice.Size = New System.Drawing.Size(269, 24)
        Me.lciRetailPrice.Text = "Retail Price"
        Me.lciRetailPrice.TextSize = New System.Drawing.Size(125, 13)
        '
        'lciQOH
        '
        Me.lciQOH.Control = Me.txtQOH
        Me.lciQOH.Location = New System.Drawing.Point(0, 24)
        Me.lciQOH.Name = "lciQOH"
        Me.lciQOH.Size = New System.Drawing.Size(269, 24)
        Me.lciQOH.Text = "Quantity On Hand"
        Me.lciQOH.TextSize = New System.Drawing.Size(125, 13)
        '
        'lciWholeSalePrice
        '
        Me.lciWholeSalePrice.Control = Me.txtWholesalePrice
        Me.lciWholeSalePrice.Location = New System.Drawing.Point(269, 0)
        Me.lciWholeSalePrice.Name = "lciWholeSalePrice"
        Me.lciWholeSalePrice.Size = New System.Drawing.Size(656, 24)
        Me.lciWholeSalePrice.Text = "Wholesale Price"
        Me.lciWholeSalePrice.TextSize = New System.Drawing.Size(125, 13)
        '
        'lciReorder
        '
        Me.lciReorder.Control = Me.txtReorderPoint
        Me.lciReorder.Location = New System.Drawing.Point(269, 24)
        Me.lciReorder.Name = "lciReorder"
        Me.lciReorder.Size = New System.Drawing.Size(328, 24)
        Me.lciReorder.Text = "Reorder Point"
        Me.lciReorder.TextSize = New System.Drawing.Size(125, 13)
        '
        'lciWarnReorder
        '
        Me.lciWarnReorder.Control = Me.ckWarnReorder
        Me.lciWarnReorder.Location = New System.Drawing.Point(597, 24)
        Me.lciWarnReorder.Name = "lciWarnReorder"
        Me.lciWarnReorder.Size = New System.Drawing.Size(328, 24)
        Me.lciWarnReorder.Text = "Warn when we hit the re-order point"
        Me.lciWarnReorder.TextVisible = False
        '
        'lcgFeeSchedules
        '
        Me.lcgFeeSchedules.CustomHeaderButtons.AddRange(New DevExpress.XtraEditors.ButtonPanel.IBaseButton() {New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("Add", True, ButtonImageOptions1, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "", -1, True, Nothing, True, False, True, Nothing, -1), New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("Edit", True, ButtonImageOptions2, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "", -1, True, Nothing, True, False, True, Nothing, -1), New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("Delete", True, ButtonImageOptions3, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "", -1, True, Nothing, True, False, True, Nothing, -1)})
        Me.lcgFeeSchedules.ExpandButtonVisible = True
        Me.lcgFeeSchedules.HeaderButtonsLocation = DevExpress.Utils.GroupElementLocation.AfterText
        Me.lcgFeeSchedules.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciSplitFeeSchedules})
        Me.lcgFeeSchedules.Location = New System.Drawing.Point(0, 646)
        Me.lcgFeeSchedules.Name = "lcgFeeSchedules"
        Me.lcgFeeSchedules.Size = New System.Drawing.Size(949, 300)
        Me.lcgFeeSchedules.Text = "Fee Schedules"
        '
        'lciSplitFeeSchedules
        '
        Me.lciSplitFeeSchedules.Control = Me.splitFeeSchedule
        Me.lciSplitFeeSchedules.Location = New System.Drawing.Point(0, 0)
        Me.lciSplitFeeSchedules.Name = "lciSplitFeeSchedules"
        Me.lciSplitFeeSchedules.Size = New System.Drawing.Size(925, 254)
        Me.lciSplitFeeSchedules.TextVisible = False
        '
        'lcgCodeOptions
        '
        Me.lcgCodeOptions.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciSendDescription, Me.lciSendClia, Me.lciTaxable, Me.lciRVU, Me.lciChargePatientOnly, Me.LayoutControlItem31, Me.LayoutControlItem41})
        Me.lcgCodeOptions.Location = New System.Drawing.Point(0, 234)
        Me.lcgCodeOptions.Name = "lcgCodeOptions"
        Me.lcgCodeOptions.Size = New System.Drawing.Size(949, 116)
        Me.lcgCodeOptions.Text = "Code Options"
        '
        'lciSendDescription
        '
        Me.lciSendDescription.Control = Me.ckSendDescription
        Me.lciSendDescription.Location = New System.Drawing.Point(0, 0)
        Me.lciSendDescription.Name = "lciSendDescription"
        Me.lciSendDescription.Size = New System.Drawing.Size(304, 24)
        Me.lciSendDescription.TextVisible = False
        '
        'lciSendClia
        '
        Me.lciSendClia.Control = Me.ckSendClia
        Me.lciSendClia.Location = New System.Drawing.Point(304, 0)
        Me.lciSendClia.Name = "lciSendClia"
        Me.lciSendClia.Size = New System.Drawing.Size(310, 24)
        Me.lciSendClia.Text = "Send CLIA on claim"
        Me.lciSendClia.TextVisible = False
        '
        'lciTaxable
        '
        Me.lciTaxable.Control = Me.ckTaxable
        Me.lciTaxable.Location = New System.Drawing.Point(0, 24)
        Me.lciTaxable.Name = "lciTaxable"
        Me.lciTaxable.Size = New System.Drawing.Size(304, 24)
        Me.lciTaxable.TextVisible = False
        '
        'lciRVU
        '
        Me.lciRVU.Control = Me.TextEdit11
        Me.lciRVU.Location = New System.Drawing.Point(0, 48)
        Me.lciRVU.Name = "lciRVU"
        Me.lciRVU.Size = New System.Drawing.Size(925, 24)
        Me.lciRVU.Text = "RVU"
        Me.lciRVU.TextSize = New System.Drawing.Size(125, 13)
        '
        'lciChargePatientOnly
        '
        Me.lciChargePatientOnly.Control = Me.ckChargePatientOnly
        Me.lciChargePatientOnly.Location = New System.Drawing.Point(304, 24)
        Me.lciChargePatientOnly.Name = "lciChargePatientOnly"
        Me.lciChargePatientOnly.Size = New System.Drawing.Size(310, 24)
        Me.lciChargePatientOnly.TextVisible = False
        '
        'LayoutControlItem31
        '
        Me.LayoutControlItem31.Control = Me.ckIncludeOnCMS
        Me.LayoutControlItem31.Location = New System.Drawing.Point(614, 0)
        Me.LayoutControlItem31.Name = "LayoutControlItem31"
        Me.LayoutControlItem31.Size = New System.Drawing.Size(311, 24)
        Me.LayoutControlItem31.TextVisible = False
        '
        'LayoutControlItem41
        '
        Me.LayoutControlItem41.Control = Me.ckIncludeOnUB04
        Me.LayoutControlItem41.Location = New System.Drawing.Point(614, 24)
        Me.LayoutControlItem41.Name = "LayoutControlItem41"
        Me.LayoutControlItem41.Size = New System.Drawing.Size(311, 24)
        Me.LayoutControlItem41.TextVisible = False
        '
        'lcgKeyFields
        '
        Me.lcgKeyFields.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciInsuranceName, Me.lciInactive1, Me.lciDefaultCharge, Me.lciCodeType, Me.lciPaymentType, Me.lciPOS, Me.lciDefaultCPT})
        Me.lcgKeyFields.Location = New System.Drawing.Point(0, 26)
        Me.lcgKeyFields.Name = "lcgKeyFields"
        Me.lcgKeyFields.Size = New System.Drawing.Size(949, 92)
        Me.lcgKeyFields.Text = "Important Details"
        '
        'lciInsuranceName
        '
        Me.lciInsuranceName.Control = Me.txtDescription
        Me.lciInsuranceName.Location = New System.Drawing.Point(0, 0)
        Me.lciInsuranceName.Name = "lciInsuranceName"
        Me.lciInsuranceName.Size = New System.Drawing.Size(333, 24)
        Me.lciInsuranceName.Text = "Description"
        Me.lciInsuranceName.TextSize = New System.Drawing.Size(125, 13)
        '
        'lciInactive1
        '
        Me.lciInactive1.Control = Me.chkInactive1
        Me.lciInactive1.Location = New System.Drawing.Point(856, 0)
        Me.lciInactive1.Name = "lciInactive1"
        Me.lciInactive1.Size = New System.Drawing.Size(69, 24)
        Me.lciInactive1.Text = "Inactive"
        Me.lciInactive1.TextVisible = False
        '
        'lciDefaultCharge
        '
        Me.lciDefaultCharge.Control = Me.txtDefaultCharge
        Me.lciDefaultCharge.Location = New System.Drawing.Point(333, 0)
        Me.lciDefaultCharge.Name = "lciDefaultCharge"
        Me.lciDefaultCharge.Size = New System.Drawing.Size(264, 24)
        Me.lciDefaultCharge.Text = "Charge"
        Me.lciDefaultCharge.TextSize = New System.Drawing.Size(125, 13)
        '
        'lciCodeType
        '
        Me.lciCodeType.Control = Me.cboCodeType
        Me.lciCodeType.Location = New System.Drawing.Point(0, 24)
        Me.lciCodeType.Name = "lciCodeType"
        Me.lciCodeType.Size = New System.Drawing.Size(333, 24)
        Me.lciCodeType.Text = "Code Type"
        Me.lciCodeType.TextSize = New System.Drawing.Size(125, 13)
        '
        'lciPaymentType
        '
        Me.lciPaymentType.Control = Me.cboPaymentType
        Me.lciPaymentType.Location = New System.Drawing.Point(597, 24)
        Me.lciPaymentType.Name = "lciPaymentType"
        Me.lciPaymentType.Size = New System.Drawing.Size(328, 24)
        Me.lciPaymentType.Text = "Payment Type"
        Me.lciPaymentType.TextSize = New System.Drawing.Size(125, 13)
        '
        'lciPOS
        '
        Me.lciPOS.Control = Me.lupPOS
        Me.lciPOS.Location = New System.Drawing.Point(597, 0)
        Me.lciPOS.Name = "lciPOS"
        Me.lciPOS.Size = New System.Drawing.Size(259, 24)
        Me.lciPOS.Text = "Place of Service Code"
        Me.lciPOS.TextSize = New System.Drawing.Size(125, 13)
        '
        'lciDefaultCPT
        '
        Me.lciDefaultCPT.Control = Me.txtDefaultCPT
        Me.lciDefaultCPT.Location = New System.Drawing.Point(333, 24)
        Me.lciDefaultCPT.Name = "lciDefaultCPT"
        Me.lciDefaultCPT.Size = New System.Drawing.Size(264, 24)
        Me.lciDefaultCPT.Text = "CPT"
        Me.lciDefaultCPT.TextSize = New System.Drawing.Size(125, 13)
        '
        'EmptySpaceItem2
        '
        Me.EmptySpaceItem2.Location = New System.Drawing.Point(0, 0)
        Me.EmptySpaceItem2.Name = "EmptySpaceItem2"
        Me.EmptySpaceItem2.Size = New System.Drawing.Size(308, 26)
        '
        'lciAdd1
        '
        Me.lciAdd1.Control = Me.cmdAdd1
        Me.lciAdd1.Location = New System.Drawing.Point(308, 0)
        Me.lciAdd1.Name = "lciAdd1"
        Me.lciAdd1.Size = New System.Drawing.Size(51, 26)
        Me.lciAdd1.TextVisible = False
        '
        'lciDelete1
        '
        Me.lciDelete1.Control = Me.cmdDelete1
        Me.lciDelete1.Location = New System.Drawing.Point(359, 0)
        Me.lciDelete1.Name = "lciDelete1"
        Me.lciDelete1.Size = New System.Drawing.Size(192, 26)
        Me.lciDelete1.TextSize = New System.Drawing.Size(125, 13)
        '
        'lciSave1
        '
        Me.lciSave1.Control = Me.cmdSave1
        Me.lciSave1.Location = New System.Drawing.Point(551, 0)
        Me.lciSave1.Name = "lciSave1"
        Me.lciSave1.Size = New System.Drawing.Size(398, 26)
        Me.lciSave1.TextSize = New System.Drawing.Size(125, 13)
        '
        'lcgDefaults
        '
        Me.lcgDefaults.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciNDCUnits, Me.lciNDCUnitType, Me.lciAverageReimbursement, Me.lciM1, Me.lciM2, Me.lciM3, Me.lciM4, Me.lciNDC, Me.lciRevenueCode, Me.lciExpected, Me.lciWarningCode})
        Me.lcgDefaults.Location = New System.Drawing.Point(0, 118)
        Me.lcgDefaults.Name = "lcgDefaults"
        Me.lcgDefaults.Size = New System.Drawing.Size(949, 116)
        Me.lcgDefaults.Text = "More Defaults"
        '
        'lciNDCUnits
        '
        Me.lciNDCUnits.Control = Me.txtNDCUnits
        Me.lciNDCUnits.Location = New System.Drawing.Point(727, 48)
        Me.lciNDCUnits.Name = "lciNDCUnits"
        Me.lciNDCUnits.Size = New System.Drawing.Size(198, 24)
        Me.lciNDCUnits.Text = "NDC Units"
        Me.lciNDCUnits.TextSize = New System.Drawing.Size(125, 13)
        '
        'lciNDCUnitType
        '
        Me.lciNDCUnitType.Control = Me.cboNDCUnitType
        Me.lciNDCUnitType.Location = New System.Drawing.Point(424, 48)
        Me.lciNDCUnitType.Name = "lciNDCUnitType"
        Me.lciNDCUnitType.Size = New System.Drawing.Size(303, 24)
        Me.lciNDCUnitType.Text = "NDC Unit Type"
        Me.lciNDCUnitType.TextSize = New System.Drawing.Size(125, 13)
        '
        'lciAverageReimbursement
        '
        Me.lciAverageReimbursement.Control = Me.txtAverageReimbursement
        Me.lciAverageReimbursement.Location = New System.Drawing.Point(0, 24)
        Me.lciAverageReimbursement.Name = "lciAverageReimbursement"
        Me.lciAverageReimbursement.Size = New System.Drawing.Size(424, 24)
        Me.lciAverageReimbursement.Text = "Average Reimbursement"
        Me.lciAverageReimbursement.TextSize = New System.Drawing.Size(125, 13)
        '
        'lciM1
        '
        Me.lciM1.Control = Me.txtM1
        Me.lciM1.Location = New System.Drawing.Point(0, 0)
        Me.lciM1.Name = "lciM1"
        Me.lciM1.Size = New System.Drawing.Size(106, 24)
        Me.lciM1.Text = "Modifier 1"
        Me.lciM1.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.AutoSize
        Me.lciM1.TextSize = New System.Drawing.Size(47, 13)
        Me.lciM1.TextToControlDistance = 5
        '
        'lciM2
        '
        Me.lciM2.Control = Me.txtM2
        Me.lciM2.Location = New System.Drawing.Point(106, 0)
        Me.lciM2.Name = "lciM2"
        Me.lciM2.Size = New System.Drawing.Size(106, 24)
        Me.lciM2.Text = "Modifier 2"
        Me.lciM2.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.AutoSize
        Me.lciM2.TextSize = New System.Drawing.Size(47, 13)
        Me.lciM2.TextToControlDistance = 5
        '
        'lciM3
        '
        Me.lciM3.Control = Me.txtM3
        Me.lciM3.Location = New System.Drawing.Point(212, 0)
        Me.lciM3.Name = "lciM3"
        Me.lciM3.Size = New System.Drawing.Size(106, 24)
        Me.lciM3.Text = "Modifier 3"
        Me.lciM3.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.AutoSize
        Me.lciM3.TextSize = New System.Drawing.Size(47, 13)
        Me.lciM3.TextToControlDistance = 5
        '
        'lciM4
        '
        Me.lciM4.Control = Me.txtM4
        Me.lciM4.Location = New System.Drawing.Point(318, 0)
        Me.lciM4.Name = "lciM4"
        Me.lciM4.Size = New System.Drawing.Size(106, 24)
        Me.lciM4.Text = "Modifier 4"
        Me.lciM4.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.AutoSize
        Me.lciM4.TextSize = New System.Drawing.Size(47, 13)
        Me.lciM4.TextToControlDistance = 5
        '
        'lciNDC
        '
        Me.lciNDC.Control = Me.txtNDC
        Me.lciNDC.Location = New System.Drawing.Point(0, 48)
        Me.lciNDC.Name = "lciNDC"
        Me.lciNDC.Size = New System.Drawing.Size(424, 24)
        Me.lciNDC.Text = "National Drug Code (NDC)"
        Me.lciNDC.TextSize = New System.Drawing.Size(125, 13)
        '
        'lciRevenueCode
        '
        Me.lciRevenueCode.Control = Me.txtRevenueCode
        Me.lciRevenueCode.Location = New System.Drawing.Point(727, 24)
        Me.lciRevenueCode.Name = "lciRevenueCode"
        Me.lciRevenueCode.Size = New System.Drawing.Size(198, 24)
        Me.lciRevenueCode.Text = "Revenue Code"
        Me.lciRevenueCode.TextSize = New System.Drawing.Size(125, 13)
        '
        'lciExpected
        '
        Me.lciExpected.Control = Me.txtExpected
        Me.lciExpected.Location = New System.Drawing.Point(424, 24)
        Me.lciExpected.Name = "lciExpected"
        Me.lciExpected.Size = New System.Drawing.Size(303, 24)
        Me.lciExpected.Text = "Expected"
        Me.lciExpected.TextSize = New System.Drawing.Size(125, 13)
        '
        'lciWarningCode
        '
        Me.lciWarningCode.Control = Me.lupWarningCode
        Me.lciWarningCode.Location = New System.Drawing.Point(424, 0)
        Me.lciWarningCode.Name = "lciWarningCode"
        Me.lciWarningCode.Size = New System.Drawing.Size(501, 24)
        Me.lciWarningCode.Text = "Warning Code"
        Me.lciWarningCode.TextSize = New System.Drawing.Size(125, 13)
        '
        'frmProvider
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(970, 753)
        Me.Controls.Add(Me.splitNPISearch)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.KeyPreview = True
        Me.Name = "frmProvider"
        Me.Text = "Provider"
        CType(Me.LayoutControlProvider, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControlProvider.ResumeLayout(False)
        CType(Me.sluFacility.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sluFacilityView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sluLocation.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sluLocationView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sluSupervisingProvider.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SearchLookUpEdit6View, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lupQualifier2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lupQualifier1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lupExQ2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lupExQ1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtExID2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtExID1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtExTaxonomy.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEXNPI.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sluExInsuranceCategory.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SearchLookUpEdit2View, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sluExInsurance.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SearchLookUpEdit1View, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkInactive.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.flxIDExceptions, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtWorkEmail.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtHomeEmail.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMobile.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFax.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtExtension.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPhone.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtZip.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtState.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCity.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAddress2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAddress1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMiddleName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFirstName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtLastName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFullName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTaxonomy.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNPI.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtID1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtID2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSSN.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTaxID.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboGroupStatus.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboExGroupStatus.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtExSSN.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtExTaxID.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboExUseTaxID.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboUseTaxID.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ckSignatureOnFile.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lupQCODE.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PopupMenuLayout, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BarManagerLayout, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Root, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciPhone, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciExtension, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciFax, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcgIDExceptions, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciIDExceptions, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcgExceptionDetails, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciExceptionInsuranceCompany, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciExceptionInsuranceCategory, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciExceptionNPI, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciExceptionTaxonomy, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciExceptionID1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciExceptionID2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciExCancel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciExOK, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciExQ1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciExQ2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciExGroupStatus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciExUseTaxID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciExSSN, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciExTaxID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciHomeEmail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcgDefaultIDs, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciNPI, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciID2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciID1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciTaxonomy, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciQ1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciQ2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciGroupStatus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciExUseTaxID1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciSSN, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciTaxID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciSignatureOnFileCk, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciMobile, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciWorkEmail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciFullTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciInactive, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciAddress1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciAddress2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciZip, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciCity, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciState, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciLastName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.licFirstName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.licMiddleName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcgDefaultAssociations, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciSupervisingProvider, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciDefaultFacility, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciDefaultLocation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciQCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciAdd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciDelete, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciSave, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciMagicFill, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.splitNPISearch.Panel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.splitNPISearch.Panel1.ResumeLayout(False)
        CType(Me.splitNPISearch.Panel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.splitNPISearch.Panel2.ResumeLayout(False)
        CType(Me.splitNPISearch, System.ComponentModel.ISupportInitialize).EndInit()
        Me.splitNPISearch.ResumeLayout(False)
        CType(Me.LayoutControlNPISearch, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControlNPISearch.ResumeLayout(False)
        CType(Me.GridNPISearch, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.viewNPISearch, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.layoutControlTransactionCode, System.ComponentModel.ISupportInitialize).EndInit()
        Me.layoutControlTransactionCode.ResumeLayout(False)
        Me.splitFeeSchedule.Panel1.ResumeLayout(False)
        Me.splitFeeSchedule.Panel2.ResumeLayout(False)
        CType(Me.splitFeeSchedule, System.ComponentModel.ISupportInitialize).EndInit()
        Me.splitFeeSchedule.ResumeLayout(False)
        CType(Me.flxFeeSchedules, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlFeeScheduleDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControlFeeScheduleDetails.ResumeLayout(False)
        CType(Me.lupFeeScheduleEffectiveDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lupFeeScheduleName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lupFeeSchedulePOS.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFeeScheduleRevenueCode.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFeeScheduleCPT.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFeeScheduleM1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFeeScheduleM2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFeeScheduleM3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFeeScheduleM4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFeeScheduleExpected.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFeeScheduleCharge.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFeeScheduleCoPay.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Root1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciFeeScheduleM1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciFeeScheduleM3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciFeeSchedulePOS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciFeeScheduleM2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciFeeScheduleM4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciFeeScheduleCharge, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem21, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciFeeScheduleCPT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciFeeScheduleName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciFeeScheduleEffectiveDates, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciFeeScheduleExpected, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciFeeScheduleRevenueCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciFeeScheduleCoPay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cpeApptBack.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lupWarningCode.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lupPOS.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDescription.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lupCodeCat1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SearchLookUpEdit1View1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lupCodeCat2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SearchLookUpEdit1View2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lupCodeCat3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SearchLookUpEdit1View3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkInactive1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboCodeType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboPaymentType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ckSendClia.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDefaultCPT.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDefaultCharge.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ckTaxable.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ckChargePatientOnly.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboAutoRecallUnits.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ckAutoRecall.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtRetailPrice.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtWholesalePrice.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtQOH.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtReorderPoint.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ckWarnReorder.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit11.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spinAutoRecallCount.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ckSendDescription.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNDC.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNDCUnits.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboNDCUnitType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spinApptHours.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spinApptMinutes.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtRevenueCode.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtExpected.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAverageReimbursement.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ckIncludeOnCMS.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ckIncludeOnUB04.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtM1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtM2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtM3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtM4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcgInsurance, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcgCategories, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciFeeScheduleType1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciFeeScheduleType2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciFeeScheduleType3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcgAppointments, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcgApptDefaults, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciApptBack, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciApptHours, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDurationHoursAnd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciApptMinutes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDurationMinutes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcgAutoRecall, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciAutoRecall, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciAutoRecallCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciAutoRecallUnits, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcgInventory, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciRetailPrice, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciQOH, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciWholeSalePrice, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciReorder, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciWarnReorder, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcgFeeSchedules, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciSplitFeeSchedules, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcgCodeOptions, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciSendDescription, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciSendClia, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciTaxable, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciRVU, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciChargePatientOnly, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem31, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem41, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcgKeyFields, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciInsuranceName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciInactive1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciDefaultCharge, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciCodeType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciPaymentType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciPOS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciDefaultCPT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciAdd1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciDelete1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciSave1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcgDefaults, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciNDCUnits, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciNDCUnitType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciAverageReimbursement, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciM1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciM2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciM3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciM4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciNDC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciRevenueCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciExpected, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciWarningCode, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub


End Class
