Partial Class frmTaskCenter
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart5()
        Dim ButtonImageOptions1 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Dim ButtonImageOptions2 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTaskCenter))
        '
        'lciBSC1From
        '
        Me.lciBSC1From.Location = New System.Drawing.Point(0, 96)
        Me.lciBSC1From.Name = "lciBSC1From"
        Me.lciBSC1From.Size = New System.Drawing.Size(181, 24)
        Me.lciBSC1From.Text = "Billing Category 1 From"
        Me.lciBSC1From.TextSize = New System.Drawing.Size(123, 13)
        '
        'lciBSC1To
        '
        Me.lciBSC1To.Control = Me.sluBillingCat1To
        Me.lciBSC1To.Location = New System.Drawing.Point(181, 96)
        Me.lciBSC1To.Name = "lciBSC1To"
        Me.lciBSC1To.Size = New System.Drawing.Size(88, 24)
        Me.lciBSC1To.Text = "To"
        Me.lciBSC1To.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.CustomSize
        Me.lciBSC1To.TextSize = New System.Drawing.Size(12, 13)
        Me.lciBSC1To.TextToControlDistance = 5
        '
        'lciBSC2From
        '
        Me.lciBSC2From.Control = Me.sluBillingCat2From
        Me.lciBSC2From.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.lciBSC2From.CustomizationFormText = "lciBSC1From"
        Me.lciBSC2From.Location = New System.Drawing.Point(0, 120)
        Me.lciBSC2From.Name = "lciBSC2From"
        Me.lciBSC2From.Size = New System.Drawing.Size(181, 24)
        Me.lciBSC2From.Text = "Billing Category 2 From"
        Me.lciBSC2From.TextSize = New System.Drawing.Size(123, 13)
        '
        'lciBSC2To
        '
        Me.lciBSC2To.Control = Me.sluBillingCat2To
        Me.lciBSC2To.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.lciBSC2To.CustomizationFormText = "lciBSC1From"
        Me.lciBSC2To.Location = New System.Drawing.Point(181, 120)
        Me.lciBSC2To.Name = "lciBSC2To"
        Me.lciBSC2To.Size = New System.Drawing.Size(88, 24)
        Me.lciBSC2To.Text = "To"
        Me.lciBSC2To.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.CustomSize
        Me.lciBSC2To.TextSize = New System.Drawing.Size(12, 13)
        Me.lciBSC2To.TextToControlDistance = 4
        '
        'lciAgeFrom
        '
        Me.lciAgeFrom.Control = Me.txtAgeFrom
        Me.lciAgeFrom.Location = New System.Drawing.Point(0, 144)
        Me.lciAgeFrom.Name = "lciAgeFrom"
        Me.lciAgeFrom.Size = New System.Drawing.Size(181, 24)
        Me.lciAgeFrom.Text = "Aging Days From"
        Me.lciAgeFrom.TextSize = New System.Drawing.Size(123, 13)
        '
        'lciAgeTo
        '
        Me.lciAgeTo.Control = Me.txtAgeTo
        Me.lciAgeTo.Location = New System.Drawing.Point(181, 144)
        Me.lciAgeTo.Name = "lciAgeTo"
        Me.lciAgeTo.Size = New System.Drawing.Size(88, 24)
        Me.lciAgeTo.Text = "To"
        Me.lciAgeTo.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.CustomSize
        Me.lciAgeTo.TextSize = New System.Drawing.Size(12, 13)
        Me.lciAgeTo.TextToControlDistance = 5
        '
        'lciClaimStatus1
        '
        Me.lciClaimStatus1.Control = Me.cboSecClaimStatus
        Me.lciClaimStatus1.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.lciClaimStatus1.CustomizationFormText = "Claim Status"
        Me.lciClaimStatus1.Location = New System.Drawing.Point(0, 24)
        Me.lciClaimStatus1.Name = "lciClaimStatus1"
        Me.lciClaimStatus1.Size = New System.Drawing.Size(269, 24)
        Me.lciClaimStatus1.Text = "Secondary Claim Status"
        Me.lciClaimStatus1.TextSize = New System.Drawing.Size(123, 13)
        '
        'lciClaimStatus2
        '
        Me.lciClaimStatus2.Control = Me.cboTerClaimStatus
        Me.lciClaimStatus2.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.lciClaimStatus2.CustomizationFormText = "Claim Status"
        Me.lciClaimStatus2.Location = New System.Drawing.Point(0, 48)
        Me.lciClaimStatus2.Name = "lciClaimStatus2"
        Me.lciClaimStatus2.Size = New System.Drawing.Size(269, 24)
        Me.lciClaimStatus2.Text = "Tertiary Claim Status"
        Me.lciClaimStatus2.TextSize = New System.Drawing.Size(123, 13)
        '
        'lciAgeDaysBy
        '
        Me.lciAgeDaysBy.Control = Me.cboAgeBy
        Me.lciAgeDaysBy.Location = New System.Drawing.Point(0, 168)
        Me.lciAgeDaysBy.Name = "lciAgeDaysBy"
        Me.lciAgeDaysBy.Size = New System.Drawing.Size(269, 24)
        Me.lciAgeDaysBy.Text = "Age Days By"
        Me.lciAgeDaysBy.TextSize = New System.Drawing.Size(123, 13)
        '
        'lcgCheckOptions
        '
        Me.lcgCheckOptions.ExpandButtonVisible = True
        Me.lcgCheckOptions.ExpandOnDoubleClick = True
        Me.lcgCheckOptions.HeaderButtonsLocation = DevExpress.Utils.GroupElementLocation.AfterText
        Me.lcgCheckOptions.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciCheckPosted, Me.lciCheckNumberFrom, Me.lciCheckNumberTo, Me.lciAgeFrom1, Me.lciAgeTo1, Me.lciCheckDateFrom, Me.lciCheckDateTo, Me.lciCheckAgeBy, Me.lciCheckAmountFrom, Me.lciCheckAmountTo, Me.lciCheckPayerID, Me.lciCheckPayerIDTo, Me.lciCheckPaymentMethod})
        Me.lcgCheckOptions.Location = New System.Drawing.Point(0, 492)
        Me.lcgCheckOptions.Name = "lcgCheckOptions"
        Me.lcgCheckOptions.Size = New System.Drawing.Size(686, 140)
        Me.lcgCheckOptions.Text = "Check Options"
        '
        'lciCheckPosted
        '
        Me.lciCheckPosted.Control = Me.cboCheckPosted
        Me.lciCheckPosted.Location = New System.Drawing.Point(0, 72)
        Me.lciCheckPosted.Name = "lciCheckPosted"
        Me.lciCheckPosted.Size = New System.Drawing.Size(321, 24)
        Me.lciCheckPosted.Text = "Check Posted"
        Me.lciCheckPosted.TextSize = New System.Drawing.Size(123, 13)
        '
        'lciCheckNumberFrom
        '
        Me.lciCheckNumberFrom.Control = Me.txtCheckNumberFrom
        Me.lciCheckNumberFrom.Location = New System.Drawing.Point(0, 0)
        Me.lciCheckNumberFrom.Name = "lciCheckNumberFrom"
        Me.lciCheckNumberFrom.Size = New System.Drawing.Size(187, 24)
        Me.lciCheckNumberFrom.Text = "Check Number"
        Me.lciCheckNumberFrom.TextSize = New System.Drawing.Size(123, 13)
        '
        'lciCheckNumberTo
        '
        Me.lciCheckNumberTo.Control = Me.txtCheckNumberTo
        Me.lciCheckNumberTo.Location = New System.Drawing.Point(187, 0)
        Me.lciCheckNumberTo.Name = "lciCheckNumberTo"
        Me.lciCheckNumberTo.Size = New System.Drawing.Size(134, 24)
        Me.lciCheckNumberTo.Text = "To"
        Me.lciCheckNumberTo.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.CustomSize
        Me.lciCheckNumberTo.TextSize = New System.Drawing.Size(12, 13)
        Me.lciCheckNumberTo.TextToControlDistance = 5
        '
        'lciAgeFrom1
        '
        Me.lciAgeFrom1.Control = Me.txtCheckAgeFrom
        Me.lciAgeFrom1.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.lciAgeFrom1.CustomizationFormText = "Aging Days From"
        Me.lciAgeFrom1.Location = New System.Drawing.Point(0, 48)
        Me.lciAgeFrom1.Name = "lciAgeFrom1"
        Me.lciAgeFrom1.Size = New System.Drawing.Size(187, 24)
        Me.lciAgeFrom1.Text = "Aging Days From"
        Me.lciAgeFrom1.TextSize = New System.Drawing.Size(123, 13)
        '
        'lciAgeTo1
        '
        Me.lciAgeTo1.Control = Me.txtCheckAgeTo
        Me.lciAgeTo1.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.lciAgeTo1.CustomizationFormText = "To"
        Me.lciAgeTo1.Location = New System.Drawing.Point(187, 48)
        Me.lciAgeTo1.Name = "lciAgeTo1"
        Me.lciAgeTo1.Size = New System.Drawing.Size(134, 24)
        Me.lciAgeTo1.Text = "To"
        Me.lciAgeTo1.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.CustomSize
        Me.lciAgeTo1.TextSize = New System.Drawing.Size(12, 13)
        Me.lciAgeTo1.TextToControlDistance = 5
        '
        'lciCheckDateFrom
        '
        Me.lciCheckDateFrom.Control = Me.dtpCheckDateFrom
        Me.lciCheckDateFrom.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.lciCheckDateFrom.CustomizationFormText = "Check Date From"
        Me.lciCheckDateFrom.Location = New System.Drawing.Point(0, 24)
        Me.lciCheckDateFrom.Name = "lciCheckDateFrom"
        Me.lciCheckDateFrom.Size = New System.Drawing.Size(187, 24)
        Me.lciCheckDateFrom.Text = "Check Date From"
        Me.lciCheckDateFrom.TextSize = New System.Drawing.Size(123, 13)
        '
        'lciCheckDateTo
        '
        Me.lciCheckDateTo.Control = Me.dtpCheckDateTo
        Me.lciCheckDateTo.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.lciCheckDateTo.CustomizationFormText = "To"
        Me.lciCheckDateTo.Location = New System.Drawing.Point(187, 24)
        Me.lciCheckDateTo.Name = "lciCheckDateTo"
        Me.lciCheckDateTo.Size = New System.Drawing.Size(134, 24)
        Me.lciCheckDateTo.Text = "To"
        Me.lciCheckDateTo.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.CustomSize
        Me.lciCheckDateTo.TextSize = New System.Drawing.Size(12, 13)
        Me.lciCheckDateTo.TextToControlDistance = 5
        '
        'lciCheckAgeBy
        '
        Me.lciCheckAgeBy.Control = Me.cboCheckAgeBy
        Me.lciCheckAgeBy.Location = New System.Drawing.Point(321, 48)
        Me.lciCheckAgeBy.Name = "lciCheckAgeBy"
        Me.lciCheckAgeBy.Size = New System.Drawing.Size(341, 24)
        Me.lciCheckAgeBy.Text = "Age By"
        Me.lciCheckAgeBy.TextSize = New System.Drawing.Size(123, 13)
        '
        'lciCheckAmountFrom
        '
        Me.lciCheckAmountFrom.Control = Me.txtCheckAmountFrom
        Me.lciCheckAmountFrom.Location = New System.Drawing.Point(321, 0)
        Me.lciCheckAmountFrom.Name = "lciCheckAmountFrom"
        Me.lciCheckAmountFrom.Size = New System.Drawing.Size(208, 24)
        Me.lciCheckAmountFrom.Text = "Check Amount"
        Me.lciCheckAmountFrom.TextSize = New System.Drawing.Size(123, 13)
        '
        'lciCheckAmountTo
        '
        Me.lciCheckAmountTo.Control = Me.txtCheckAmountTo
        Me.lciCheckAmountTo.Location = New System.Drawing.Point(529, 0)
        Me.lciCheckAmountTo.Name = "lciCheckAmountTo"
        Me.lciCheckAmountTo.Size = New System.Drawing.Size(133, 24)
        Me.lciCheckAmountTo.Text = "To"
        Me.lciCheckAmountTo.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.CustomSize
        Me.lciCheckAmountTo.TextSize = New System.Drawing.Size(12, 13)
        Me.lciCheckAmountTo.TextToControlDistance = 5
        '
        'lciCheckPayerID
        '
        Me.lciCheckPayerID.Control = Me.sluCheckPayerIDFrom
        Me.lciCheckPayerID.Location = New System.Drawing.Point(321, 24)
        Me.lciCheckPayerID.Name = "lciCheckPayerID"
        Me.lciCheckPayerID.Size = New System.Drawing.Size(208, 24)
        Me.lciCheckPayerID.Text = "Payer ID"
        Me.lciCheckPayerID.TextSize = New System.Drawing.Size(123, 13)
        '
        'lciCheckPayerIDTo
        '
        Me.lciCheckPayerIDTo.Control = Me.sluCheckPayerIDTo
        Me.lciCheckPayerIDTo.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.lciCheckPayerIDTo.CustomizationFormText = "Payer ID"
        Me.lciCheckPayerIDTo.Location = New System.Drawing.Point(529, 24)
        Me.lciCheckPayerIDTo.Name = "lciCheckPayerIDTo"
        Me.lciCheckPayerIDTo.Size = New System.Drawing.Size(133, 24)
        Me.lciCheckPayerIDTo.Text = "To"
        Me.lciCheckPayerIDTo.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.CustomSize
        Me.lciCheckPayerIDTo.TextSize = New System.Drawing.Size(12, 13)
        Me.lciCheckPayerIDTo.TextToControlDistance = 5
        '
        'lciCheckPaymentMethod
        '
        Me.lciCheckPaymentMethod.Control = Me.cboCheckPaymentMethod
        Me.lciCheckPaymentMethod.Location = New System.Drawing.Point(321, 72)
        Me.lciCheckPaymentMethod.Name = "lciCheckPaymentMethod"
        Me.lciCheckPaymentMethod.Size = New System.Drawing.Size(341, 24)
        Me.lciCheckPaymentMethod.Text = "Check Payment Method"
        Me.lciCheckPaymentMethod.TextSize = New System.Drawing.Size(123, 13)
        '
        'lcgTaskGeneral
        '
        Me.lcgTaskGeneral.ExpandButtonVisible = True
        Me.lcgTaskGeneral.ExpandOnDoubleClick = True
        Me.lcgTaskGeneral.HeaderButtonsLocation = DevExpress.Utils.GroupElementLocation.AfterText
        Me.lcgTaskGeneral.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciTaskDescription, Me.lciTaskType, Me.lciTaskNote, Me.lciTaskGroupSelection, Me.lcicboAssignTo})
        Me.lcgTaskGeneral.Location = New System.Drawing.Point(0, 0)
        Me.lcgTaskGeneral.Name = "lcgTaskGeneral"
        Me.lcgTaskGeneral.Size = New System.Drawing.Size(686, 116)
        Me.lcgTaskGeneral.Text = "General Information"
        '
        'lciTaskDescription
        '
        Me.lciTaskDescription.Control = Me.txtTaskDescription
        Me.lciTaskDescription.Location = New System.Drawing.Point(0, 24)
        Me.lciTaskDescription.Name = "lciTaskDescription"
        Me.lciTaskDescription.Size = New System.Drawing.Size(312, 24)
        Me.lciTaskDescription.Text = "Task Description"
        Me.lciTaskDescription.TextSize = New System.Drawing.Size(123, 13)
        '
        'lciTaskType
        '
        Me.lciTaskType.Control = Me.cboTaskType
        Me.lciTaskType.Location = New System.Drawing.Point(0, 0)
        Me.lciTaskType.Name = "lciTaskType"
        Me.lciTaskType.Size = New System.Drawing.Size(312, 24)
        Me.lciTaskType.Text = "Task Type"
        Me.lciTaskType.TextSize = New System.Drawing.Size(123, 13)
        '
        'lciTaskNote
        '
        Me.lciTaskNote.Control = Me.txtTaskNote
        Me.lciTaskNote.Location = New System.Drawing.Point(312, 24)
        Me.lciTaskNote.Name = "lciTaskNote"
        Me.lciTaskNote.Size = New System.Drawing.Size(350, 24)
        Me.lciTaskNote.Text = "Task Note"
        Me.lciTaskNote.TextSize = New System.Drawing.Size(123, 13)
        '
        'lciTaskGroupSelection
        '
        Me.lciTaskGroupSelection.Control = Me.cboTaskGroup
        Me.lciTaskGroupSelection.Location = New System.Drawing.Point(0, 48)
        Me.lciTaskGroupSelection.Name = "lciTaskGroupSelection"
        Me.lciTaskGroupSelection.Size = New System.Drawing.Size(662, 24)
        Me.lciTaskGroupSelection.Text = "Task Group"
        Me.lciTaskGroupSelection.TextSize = New System.Drawing.Size(123, 13)
        '
        'lcicboAssignTo
        '
        Me.lcicboAssignTo.Control = Me.cboAssignTo
        Me.lcicboAssignTo.Location = New System.Drawing.Point(312, 0)
        Me.lcicboAssignTo.Name = "lcicboAssignTo"
        Me.lcicboAssignTo.Size = New System.Drawing.Size(350, 24)
        Me.lcicboAssignTo.Text = "Assign To"
        Me.lcicboAssignTo.TextSize = New System.Drawing.Size(123, 13)
        '
        'lcgFields
        '
        Me.lcgFields.CustomHeaderButtons.AddRange(New DevExpress.XtraEditors.ButtonPanel.IBaseButton() {New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("Add Field", True, ButtonImageOptions1, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "", -1, True, Nothing, True, False, True, Nothing, -1), New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("Edit Field", True, ButtonImageOptions2, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "", -1, True, Nothing, True, False, True, Nothing, -1)})
        Me.lcgFields.ExpandButtonVisible = True
        Me.lcgFields.ExpandOnDoubleClick = True
        Me.lcgFields.HeaderButtonsLocation = DevExpress.Utils.GroupElementLocation.AfterText
        Me.lcgFields.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciSplitFields})
        Me.lcgFields.Location = New System.Drawing.Point(0, 792)
        Me.lcgFields.Name = "lcgFields"
        Me.lcgFields.Size = New System.Drawing.Size(686, 206)
        Me.lcgFields.Text = "Additional Fields"
        '
        'lciSplitFields
        '
        Me.lciSplitFields.Control = Me.splitAdvancedEditFields
        Me.lciSplitFields.Location = New System.Drawing.Point(0, 0)
        Me.lciSplitFields.MinSize = New System.Drawing.Size(5, 160)
        Me.lciSplitFields.Name = "lciSplitFields"
        Me.lciSplitFields.Size = New System.Drawing.Size(662, 160)
        Me.lciSplitFields.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.lciSplitFields.TextVisible = False
        '
        'lciCancelTask
        '
        Me.lciCancelTask.Control = Me.cmdCancelTask
        Me.lciCancelTask.Location = New System.Drawing.Point(0, 1294)
        Me.lciCancelTask.Name = "lciCancelTask"
        Me.lciCancelTask.Size = New System.Drawing.Size(321, 26)
        Me.lciCancelTask.TextVisible = False
        '
        'lciSaveTask
        '
        Me.lciSaveTask.Control = Me.cmdSaveTask
        Me.lciSaveTask.Location = New System.Drawing.Point(321, 1294)
        Me.lciSaveTask.Name = "lciSaveTask"
        Me.lciSaveTask.Size = New System.Drawing.Size(365, 26)
        Me.lciSaveTask.TextVisible = False
        '
        'lcgAdvanced
        '
        Me.lcgAdvanced.ExpandButtonVisible = True
        Me.lcgAdvanced.ExpandOnDoubleClick = True
        Me.lcgAdvanced.HeaderButtonsLocation = DevExpress.Utils.GroupElementLocation.AfterText
        Me.lcgAdvanced.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciSQL1, Me.lciUseAutoSQL, Me.lciSQL2, Me.lciTestSQL1, Me.lciCopySQL1, Me.lciUnlockSQL1, Me.lciTestSQL2, Me.lciUseCustomSQL, Me.lciCopySQL2, Me.lciUnlockSQL2, Me.lciListSQL1Tables, Me.lciListSQL2Tables, Me.lciRefreshAutoTables, Me.lciRefreshTablesCustomSQL})
        Me.lcgAdvanced.Location = New System.Drawing.Point(0, 998)
        Me.lcgAdvanced.Name = "lcgAdvanced"
        Me.lcgAdvanced.Size = New System.Drawing.Size(686, 296)
        Me.lcgAdvanced.Text = "Advanced Task Options"
        '
        'lciSQL1
        '
        Me.lciSQL1.Control = Me.txtAutoSQL
        Me.lciSQL1.Location = New System.Drawing.Point(0, 0)
        Me.lciSQL1.MinSize = New System.Drawing.Size(1, 100)
        Me.lciSQL1.Name = "lciSQL1"
        Me.lciSQL1.Size = New System.Drawing.Size(496, 100)
        Me.lciSQL1.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.lciSQL1.Text = "Automatic SQL Query"
        Me.lciSQL1.TextLocation = DevExpress.Utils.Locations.Top
        Me.lciSQL1.TextSize = New System.Drawing.Size(123, 13)
        '
        'lciUseAutoSQL
        '
        Me.lciUseAutoSQL.Control = Me.ckUseAutoSQL
        Me.lciUseAutoSQL.Location = New System.Drawing.Point(0, 100)
        Me.lciUseAutoSQL.Name = "lciUseAutoSQL"
        Me.lciUseAutoSQL.Size = New System.Drawing.Size(124, 26)
        Me.lciUseAutoSQL.TextVisible = False
        '
        'lciSQL2
        '
        Me.lciSQL2.Control = Me.txtCustomSQL
        Me.lciSQL2.Location = New System.Drawing.Point(0, 126)
        Me.lciSQL2.MinSize = New System.Drawing.Size(127, 100)
        Me.lciSQL2.Name = "lciSQL2"
        Me.lciSQL2.Size = New System.Drawing.Size(496, 100)
        Me.lciSQL2.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.lciSQL2.Text = "Custom SQL Query"
        Me.lciSQL2.TextLocation = DevExpress.Utils.Locations.Top
        Me.lciSQL2.TextSize = New System.Drawing.Size(123, 13)
        '
        'lciTestSQL1
        '
        Me.lciTestSQL1.Control = Me.cmdTestAutoSQL
        Me.lciTestSQL1.Location = New System.Drawing.Point(248, 100)
        Me.lciTestSQL1.Name = "lciTestSQL1"
        Me.lciTestSQL1.Size = New System.Drawing.Size(124, 26)
        Me.lciTestSQL1.TextVisible = False
        '
        'lciCopySQL1
        '
        Me.lciCopySQL1.Control = Me.cmdCopyAutoSQL
        Me.lciCopySQL1.Location = New System.Drawing.Point(372, 100)
        Me.lciCopySQL1.Name = "lciCopySQL1"
        Me.lciCopySQL1.Size = New System.Drawing.Size(124, 26)
        Me.lciCopySQL1.TextVisible = False
        '
        'lciUnlockSQL1
        '
        Me.lciUnlockSQL1.Control = Me.cmdUnlockAutoSQL
        Me.lciUnlockSQL1.Location = New System.Drawing.Point(124, 100)
        Me.lciUnlockSQL1.Name = "lciUnlockSQL1"
        Me.lciUnlockSQL1.Size = New System.Drawing.Size(124, 26)
        Me.lciUnlockSQL1.TextVisible = False
        '
        'lciTestSQL2
        '
        Me.lciTestSQL2.Control = Me.cmdTestSQL3
        Me.lciTestSQL2.Location = New System.Drawing.Point(248, 226)
        Me.lciTestSQL2.Name = "lciTestSQL2"
        Me.lciTestSQL2.Size = New System.Drawing.Size(124, 26)
        Me.lciTestSQL2.TextVisible = False
        '
        'lciUseCustomSQL
        '
        Me.lciUseCustomSQL.Control = Me.ckUseCustomSQL
        Me.lciUseCustomSQL.Location = New System.Drawing.Point(0, 226)
        Me.lciUseCustomSQL.Name = "lciUseCustomSQL"
        Me.lciUseCustomSQL.Size = New System.Drawing.Size(124, 26)
        Me.lciUseCustomSQL.TextVisible = False
        '
        'lciCopySQL2
        '
        Me.lciCopySQL2.Control = Me.cmdCopySQL3
        Me.lciCopySQL2.Location = New System.Drawing.Point(372, 226)
        Me.lciCopySQL2.Name = "lciCopySQL2"
        Me.lciCopySQL2.Size = New System.Drawing.Size(124, 26)
        Me.lciCopySQL2.TextVisible = False
        '
        'lciUnlockSQL2
        '
        Me.lciUnlockSQL2.Control = Me.cmdUnlockSQL3
        Me.lciUnlockSQL2.Location = New System.Drawing.Point(124, 226)
        Me.lciUnlockSQL2.Name = "lciUnlockSQL2"
        Me.lciUnlockSQL2.Size = New System.Drawing.Size(124, 26)
        Me.lciUnlockSQL2.TextVisible = False
        '
        'lciListSQL1Tables
        '
        Me.lciListSQL1Tables.Control = Me.lstTablesInAutoSQL
        Me.lciListSQL1Tables.Location = New System.Drawing.Point(496, 0)
        Me.lciListSQL1Tables.Name = "lciListSQL1Tables"
        Me.lciListSQL1Tables.Size = New System.Drawing.Size(166, 100)
        Me.lciListSQL1Tables.Text = "Tables Referenced"
        Me.lciListSQL1Tables.TextLocation = DevExpress.Utils.Locations.Top
        Me.lciListSQL1Tables.TextSize = New System.Drawing.Size(123, 13)
        '
        'lciListSQL2Tables
        '
        Me.lciListSQL2Tables.Control = Me.lstTablesInCustomSQL
        Me.lciListSQL2Tables.Location = New System.Drawing.Point(496, 126)
        Me.lciListSQL2Tables.Name = "lciListSQL2Tables"
        Me.lciListSQL2Tables.Size = New System.Drawing.Size(166, 100)
        Me.lciListSQL2Tables.Text = "Tables Referenced"
        Me.lciListSQL2Tables.TextLocation = DevExpress.Utils.Locations.Top
        Me.lciListSQL2Tables.TextSize = New System.Drawing.Size(123, 13)
        '
        'lciRefreshAutoTables
        '
        Me.lciRefreshAutoTables.Control = Me.cmdRefreshAutoTables
        Me.lciRefreshAutoTables.Location = New System.Drawing.Point(496, 100)
        Me.lciRefreshAutoTables.Name = "lciRefreshAutoTables"
        Me.lciRefreshAutoTables.Size = New System.Drawing.Size(166, 26)
        Me.lciRefreshAutoTables.TextVisible = False
        '
        'lciRefreshTablesCustomSQL
        '
        Me.lciRefreshTablesCustomSQL.Control = Me.cmdRefreshTablesInCustomSQL
        Me.lciRefreshTablesCustomSQL.Location = New System.Drawing.Point(496, 226)
        Me.lciRefreshTablesCustomSQL.Name = "lciRefreshTablesCustomSQL"
        Me.lciRefreshTablesCustomSQL.Size = New System.Drawing.Size(166, 26)
        Me.lciRefreshTablesCustomSQL.TextVisible = False
        '
        'lcgTaskDates
        '
        Me.lcgTaskDates.ExpandButtonVisible = True
        Me.lcgTaskDates.ExpandOnDoubleClick = True
        Me.lcgTaskDates.HeaderButtonsLocation = DevExpress.Utils.GroupElementLocation.AfterText
        Me.lcgTaskDates.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciDOSFrom, Me.lciDOSTo, Me.lciLastBilledFrom, Me.lciLastBilledTo, Me.lciDateCreatedFrom, Me.lciDateCreatedTo, Me.lciFirstBilledFrom, Me.lciFirstBilledTo})
        Me.lcgTaskDates.Location = New System.Drawing.Point(321, 116)
        Me.lcgTaskDates.Name = "lcgTaskDates"
        Me.lcgTaskDates.Size = New System.Drawing.Size(365, 140)
        Me.lcgTaskDates.Text = "Dates"
        '
        'lciDOSFrom
        '
        Me.lciDOSFrom.Control = Me.dtpDOSFrom
        Me.lciDOSFrom.Location = New System.Drawing.Point(0, 0)
        Me.lciDOSFrom.Name = "lciDOSFrom"
        Me.lciDOSFrom.Size = New System.Drawing.Size(202, 24)
        Me.lciDOSFrom.Text = "Date of Service From"
        Me.lciDOSFrom.TextSize = New System.Drawing.Size(123, 13)
        '
        'lciDOSTo
        '
        Me.lciDOSTo.Control = Me.dtpDOSTo
        Me.lciDOSTo.Location = New System.Drawing.Point(202, 0)
        Me.lciDOSTo.Name = "lciDOSTo"
        Me.lciDOSTo.Size = New System.Drawing.Size(139, 24)
        Me.lciDOSTo.Text = "To"
        Me.lciDOSTo.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.CustomSize
        Me.lciDOSTo.TextSize = New System.Drawing.Size(12, 13)
        Me.lciDOSTo.TextToControlDistance = 5
        '
        'lciLastBilledFrom
        '
        Me.lciLastBilledFrom.Control = Me.dtpLastBilledFrom
        Me.lciLastBilledFrom.Location = New System.Drawing.Point(0, 24)
        Me.lciLastBilledFrom.Name = "lciLastBilledFrom"
        Me.lciLastBilledFrom.Size = New System.Drawing.Size(202, 24)
        Me.lciLastBilledFrom.Text = "Primary Last Billed From"
        Me.lciLastBilledFrom.TextSize = New System.Drawing.Size(123, 13)
        '
        'lciLastBilledTo
        '
        Me.lciLastBilledTo.Control = Me.dtpLastBilledTo
        Me.lciLastBilledTo.Location = New System.Drawing.Point(202, 24)
        Me.lciLastBilledTo.Name = "lciLastBilledTo"
        Me.lciLastBilledTo.Size = New System.Drawing.Size(139, 24)
        Me.lciLastBilledTo.Text = "To"
        Me.lciLastBilledTo.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.CustomSize
        Me.lciLastBilledTo.TextSize = New System.Drawing.Size(12, 13)
        Me.lciLastBilledTo.TextToControlDistance = 5
        '
        'lciDateCreatedFrom
        '
        Me.lciDateCreatedFrom.Control = Me.dtpCreatedFrom
        Me.lciDateCreatedFrom.Location = New System.Drawing.Point(0, 48)
        Me.lciDateCreatedFrom.Name = "lciDateCreatedFrom"
        Me.lciDateCreatedFrom.Size = New System.Drawing.Size(202, 24)
        Me.lciDateCreatedFrom.Text = "Created Date From"
        Me.lciDateCreatedFrom.TextSize = New System.Drawing.Size(123, 13)
        '
        'lciDateCreatedTo
        '
        Me.lciDateCreatedTo.Control = Me.dtpCreatedTo
        Me.lciDateCreatedTo.Location = New System.Drawing.Point(202, 48)
        Me.lciDateCreatedTo.Name = "lciDateCreatedTo"
        Me.lciDateCreatedTo.Size = New System.Drawing.Size(139, 24)
        Me.lciDateCreatedTo.Text = "To"
        Me.lciDateCreatedTo.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.CustomSize
        Me.lciDateCreatedTo.TextSize = New System.Drawing.Size(12, 13)
        Me.lciDateCreatedTo.TextToControlDistance = 5
        '
        'lciFirstBilledFrom
        '
        Me.lciFirstBilledFrom.Control = Me.dtpFirstBilledFrom
        Me.lciFirstBilledFrom.Location = New System.Drawing.Point(0, 72)
        Me.lciFirstBilledFrom.Name = "lciFirstBilledFrom"
        Me.lciFirstBilledFrom.Size = New System.Drawing.Size(202, 24)
        Me.lciFirstBilledFrom.Text = "Primary First Billed From"
        Me.lciFirstBilledFrom.TextSize = New System.Drawing.Size(123, 13)
        '
        'lciFirstBilledTo
        '
        Me.lciFirstBilledTo.Control = Me.dtpFirstBilledTo
        Me.lciFirstBilledTo.Location = New System.Drawing.Point(202, 72)
        Me.lciFirstBilledTo.Name = "lciFirstBilledTo"
        Me.lciFirstBilledTo.Size = New System.Drawing.Size(139, 24)
        Me.lciFirstBilledTo.Text = "To"
        Me.lciFirstBilledTo.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.CustomSize
        Me.lciFirstBilledTo.TextSize = New System.Drawing.Size(12, 13)
        Me.lciFirstBilledTo.TextToControlDistance = 5
        '
        'lcgTaskPatients
        '
        Me.lcgTaskPatients.ExpandButtonVisible = True
        Me.lcgTaskPatients.ExpandOnDoubleClick = True
        Me.lcgTaskPatients.HeaderButtonsLocation = DevExpress.Utils.GroupElementLocation.AfterText
        Me.lcgTaskPatients.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciPatientFrom, Me.lciPatientTo, Me.lciSluPatCat1From, Me.lciSluPatCat1To, Me.lciSluPatCat2From, Me.lciSluPatCat2To})
        Me.lcgTaskPatients.Location = New System.Drawing.Point(0, 116)
        Me.lcgTaskPatients.Name = "lcgTaskPatients"
        Me.lcgTaskPatients.Size = New System.Drawing.Size(321, 140)
        Me.lcgTaskPatients.Text = "Patients"
        '
        'lciPatientFrom
        '
        Me.lciPatientFrom.Control = Me.sluPatientFrom
        Me.lciPatientFrom.Location = New System.Drawing.Point(0, 0)
        Me.lciPatientFrom.Name = "lciPatientFrom"
        Me.lciPatientFrom.Size = New System.Drawing.Size(184, 24)
        Me.lciPatientFrom.Text = "Patient From"
        Me.lciPatientFrom.TextSize = New System.Drawing.Size(123, 13)
        '
        'lciPatientTo
        '
        Me.lciPatientTo.Control = Me.sluPatientTo
        Me.lciPatientTo.Location = New System.Drawing.Point(184, 0)
        Me.lciPatientTo.Name = "lciPatientTo"
        Me.lciPatientTo.Size = New System.Drawing.Size(113, 24)
        Me.lciPatientTo.Text = "To"
        Me.lciPatientTo.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.CustomSize
        Me.lciPatientTo.TextSize = New System.Drawing.Size(12, 13)
        Me.lciPatientTo.TextToControlDistance = 5
        '
        'lciSluPatCat1From
        '
        Me.lciSluPatCat1From.Control = Me.sluPatCat1From
        Me.lciSluPatCat1From.Location = New System.Drawing.Point(0, 24)
        Me.lciSluPatCat1From.Name = "lciSluPatCat1From"
        Me.lciSluPatCat1From.Size = New System.Drawing.Size(184, 24)
        Me.lciSluPatCat1From.Text = "Patient Category 1 From"
        Me.lciSluPatCat1From.TextSize = New System.Drawing.Size(123, 13)
        '
        'lciSluPatCat1To
        '
        Me.lciSluPatCat1To.Control = Me.sluPatCat1To
        Me.lciSluPatCat1To.Location = New System.Drawing.Point(184, 24)
        Me.lciSluPatCat1To.Name = "lciSluPatCat1To"
        Me.lciSluPatCat1To.Size = New System.Drawing.Size(113, 24)
        Me.lciSluPatCat1To.Text = "To"
        Me.lciSluPatCat1To.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.CustomSize
        Me.lciSluPatCat1To.TextSize = New System.Drawing.Size(12, 13)
        Me.lciSluPatCat1To.TextToControlDistance = 5
        '
        'lciSluPatCat2From
        '
        Me.lciSluPatCat2From.Control = Me.sluPatCat2From
        Me.lciSluPatCat2From.Location = New System.Drawing.Point(0, 48)
        Me.lciSluPatCat2From.Name = "lciSluPatCat2From"
        Me.lciSluPatCat2From.Size = New System.Drawing.Size(184, 48)
        Me.lciSluPatCat2From.Text = "Patient Category 2 From"
        Me.lciSluPatCat2From.TextSize = New System.Drawing.Size(123, 13)
        '
        'lciSluPatCat2To
        '
        Me.lciSluPatCat2To.Control = Me.sluPatCat2To
        Me.lciSluPatCat2To.Location = New System.Drawing.Point(184, 48)
        Me.lciSluPatCat2To.Name = "lciSluPatCat2To"
        Me.lciSluPatCat2To.Size = New System.Drawing.Size(113, 48)
        Me.lciSluPatCat2To.Text = "To"
        Me.lciSluPatCat2To.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.CustomSize
        Me.lciSluPatCat2To.TextSize = New System.Drawing.Size(12, 13)
        Me.lciSluPatCat2To.TextToControlDistance = 5
        '
        'lcgStatementOptions
        '
        Me.lcgStatementOptions.ExpandButtonVisible = True
        Me.lcgStatementOptions.ExpandOnDoubleClick = True
        Me.lcgStatementOptions.HeaderButtonsLocation = DevExpress.Utils.GroupElementLocation.AfterText
        Me.lcgStatementOptions.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lcgStatementExclude, Me.lcgStatementInclude})
        Me.lcgStatementOptions.Location = New System.Drawing.Point(0, 632)
        Me.lcgStatementOptions.Name = "lcgStatementOptions"
        Me.lcgStatementOptions.Size = New System.Drawing.Size(686, 160)
        Me.lcgStatementOptions.Text = "Statement Options"
        '
        'lcgStatementExclude
        '
        Me.lcgStatementExclude.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.EmptySpaceItem1, Me.lciPaidInXDays, Me.lciStatementsSent, Me.lciStatementInXDays, Me.lciVisitsInXDays})
        Me.lcgStatementExclude.Location = New System.Drawing.Point(276, 0)
        Me.lcgStatementExclude.Name = "lcgStatementExclude"
        Me.lcgStatementExclude.Size = New System.Drawing.Size(386, 116)
        Me.lcgStatementExclude.Text = "Exclude Billings"
        '
        'EmptySpaceItem1
        '
        Me.EmptySpaceItem1.Location = New System.Drawing.Point(0, 48)
        Me.EmptySpaceItem1.Name = "EmptySpaceItem1"
        Me.EmptySpaceItem1.Size = New System.Drawing.Size(362, 24)
        '
        'lciPaidInXDays
        '
        Me.lciPaidInXDays.Control = Me.txtPaidInXDays
        Me.lciPaidInXDays.Location = New System.Drawing.Point(0, 0)
        Me.lciPaidInXDays.Name = "lciPaidInXDays"
        Me.lciPaidInXDays.Size = New System.Drawing.Size(181, 24)
        Me.lciPaidInXDays.Text = "Paid Within Days"
        Me.lciPaidInXDays.TextSize = New System.Drawing.Size(123, 13)
        '
        'lciStatementsSent
        '
        Me.lciStatementsSent.Control = Me.txtStatementsSent
        Me.lciStatementsSent.Location = New System.Drawing.Point(0, 24)
        Me.lciStatementsSent.Name = "lciStatementsSent"
        Me.lciStatementsSent.Size = New System.Drawing.Size(181, 24)
        Me.lciStatementsSent.Text = "# Statements Sent"
        Me.lciStatementsSent.TextSize = New System.Drawing.Size(123, 13)
        '
        'lciStatementInXDays
        '
        Me.lciStatementInXDays.Control = Me.txtStatementInXDays
        Me.lciStatementInXDays.Location = New System.Drawing.Point(181, 0)
        Me.lciStatementInXDays.Name = "lciStatementInXDays"
        Me.lciStatementInXDays.Size = New System.Drawing.Size(181, 24)
        Me.lciStatementInXDays.Text = "Received in Days"
        Me.lciStatementInXDays.TextSize = New System.Drawing.Size(123, 13)
        '
        'lciVisitsInXDays
        '
        Me.lciVisitsInXDays.Control = Me.txtVisitsInXDays
        Me.lciVisitsInXDays.Location = New System.Drawing.Point(181, 24)
        Me.lciVisitsInXDays.Name = "lciVisitsInXDays"
        Me.lciVisitsInXDays.Size = New System.Drawing.Size(181, 24)
        Me.lciVisitsInXDays.Text = "Visit in Past Days"
        Me.lciVisitsInXDays.TextSize = New System.Drawing.Size(123, 13)
        '
        'lcgStatementInclude
        '
        Me.lcgStatementInclude.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciPatientBalanceTo, Me.lciIncludePaidBillings, Me.lciPatientBalanceFrom, Me.lciAfterInsurancePaymentOnly})
        Me.lcgStatementInclude.Location = New System.Drawing.Point(0, 0)
        Me.lcgStatementInclude.Name = "lcgStatementInclude"
        Me.lcgStatementInclude.Size = New System.Drawing.Size(276, 116)
        Me.lcgStatementInclude.Text = "Include Statements"
        '
        'lciPatientBalanceTo
        '
        Me.lciPatientBalanceTo.Control = Me.txtPatientBalanceTo
        Me.lciPatientBalanceTo.Location = New System.Drawing.Point(181, 0)
        Me.lciPatientBalanceTo.Name = "lciPatientBalanceTo"
        Me.lciPatientBalanceTo.Size = New System.Drawing.Size(71, 24)
        Me.lciPatientBalanceTo.Text = "To"
        Me.lciPatientBalanceTo.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.CustomSize
        Me.lciPatientBalanceTo.TextSize = New System.Drawing.Size(12, 13)
        Me.lciPatientBalanceTo.TextToControlDistance = 5
        '
        'lciIncludePaidBillings
        '
        Me.lciIncludePaidBillings.Control = Me.cboIncludePaidBillings
        Me.lciIncludePaidBillings.Location = New System.Drawing.Point(0, 24)
        Me.lciIncludePaidBillings.Name = "lciIncludePaidBillings"
        Me.lciIncludePaidBillings.Size = New System.Drawing.Size(252, 24)
        Me.lciIncludePaidBillings.Text = "Include Paid Billings"
        Me.lciIncludePaidBillings.TextSize = New System.Drawing.Size(123, 13)
        '
        'lciPatientBalanceFrom
        '
        Me.lciPatientBalanceFrom.Control = Me.txtPatientBalanceFrom
        Me.lciPatientBalanceFrom.Location = New System.Drawing.Point(0, 0)
        Me.lciPatientBalanceFrom.Name = "lciPatientBalanceFrom"
        Me.lciPatientBalanceFrom.Size = New System.Drawing.Size(181, 24)
        Me.lciPatientBalanceFrom.Text = "Patient Balance From"
        Me.lciPatientBalanceFrom.TextSize = New System.Drawing.Size(123, 13)
        '
        'lciAfterInsurancePaymentOnly
        '
        Me.lciAfterInsurancePaymentOnly.Control = Me.ckAfterInsurancePayment
        Me.lciAfterInsurancePaymentOnly.Location = New System.Drawing.Point(0, 48)
        Me.lciAfterInsurancePaymentOnly.Name = "lciAfterInsurancePaymentOnly"
        Me.lciAfterInsurancePaymentOnly.Size = New System.Drawing.Size(252, 24)
        Me.lciAfterInsurancePaymentOnly.TextVisible = False
        '
        'tmrSetupForm
        '
        Me.tmrSetupForm.Interval = 5
        '
        'tmrColorText
        '
        Me.tmrColorText.Interval = 5000
        '
        'frmTaskCenter
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1020, 1034)
        Me.Controls.Add(Me.splitTaskDetails)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frmTaskCenter"
        Me.Text = "Task Center"
        CType(Me.LayoutControlTasks, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControlTasks.ResumeLayout(False)
        CType(Me.gridTasks, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.viewTasks, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboShowTasksAssignedTo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboShowTasksOfType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboShowTaskGroup.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Root, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcgTasks, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciShowTasksAssignedTo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciShowTasksOfType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciShowTaskGroup, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.splitTaskDetails.Panel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.splitTaskDetails.Panel1.ResumeLayout(False)
        CType(Me.splitTaskDetails.Panel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.splitTaskDetails.Panel2.ResumeLayout(False)
        CType(Me.splitTaskDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.splitTaskDetails.ResumeLayout(False)
        CType(Me.splitTasksAndResults.Panel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.splitTasksAndResults.Panel1.ResumeLayout(False)
        CType(Me.splitTasksAndResults.Panel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.splitTasksAndResults.Panel2.ResumeLayout(False)
        CType(Me.splitTasksAndResults, System.ComponentModel.ISupportInitialize).EndInit()
        Me.splitTasksAndResults.ResumeLayout(False)
        CType(Me.LayoutControlResults, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControlResults.ResumeLayout(False)
        CType(Me.GridResults, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ViewResults, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcgResultsRoot, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcgResults, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciGridResults, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlTaskDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControlTaskDetails.ResumeLayout(False)
        CType(Me.lstTablesInCustomSQL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lstTablesInAutoSQL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.splitAdvancedEditFields.Panel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.splitAdvancedEditFields.Panel1.ResumeLayout(False)
        CType(Me.splitAdvancedEditFields.Panel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.splitAdvancedEditFields.Panel2.ResumeLayout(False)
        CType(Me.splitAdvancedEditFields, System.ComponentModel.ISupportInitialize).EndInit()
        Me.splitAdvancedEditFields.ResumeLayout(False)
        CType(Me.flxFields, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlFields, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControlFields.ResumeLayout(False)
        CType(Me.cboTable.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboFields.Properties, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

End Class
