Partial Class frmTaskCenter
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Me.cboInsCatType1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboInsCatType1.Properties.Items.AddRange(New Object() {"Primary Ins Category 1", "Primary Ins Category 2", "Primary Ins Category 3", "Secondary Ins Category 1", "Secondary Ins Category 2", "Secondary Ins Category 3", "Tertiary Ins Category 1", "Tertiary Ins Category 2", "Tertiary Ins Category 3"})
        Me.cboInsCatType1.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboInsCatType1.Size = New System.Drawing.Size(123, 20)
        Me.cboInsCatType1.StyleController = Me.LayoutControlTaskDetails
        Me.cboInsCatType1.TabIndex = 38
        '
        'cboInsCatType2
        '
        Me.cboInsCatType2.EditValue = "Secondary Ins Category 1"
        Me.cboInsCatType2.EnterMoveNextControl = True
        Me.cboInsCatType2.Location = New System.Drawing.Point(317, 432)
        Me.cboInsCatType2.Name = "cboInsCatType2"
        Me.cboInsCatType2.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboInsCatType2.Properties.Items.AddRange(New Object() {"Primary Ins Category 1", "Primary Ins Category 2", "Primary Ins Category 3", "Secondary Ins Category 1", "Secondary Ins Category 2", "Secondary Ins Category 3", "Tertiary Ins Category 1", "Tertiary Ins Category 2", "Tertiary Ins Category 3"})
        Me.cboInsCatType2.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboInsCatType2.Size = New System.Drawing.Size(123, 20)
        Me.cboInsCatType2.StyleController = Me.LayoutControlTaskDetails
        Me.cboInsCatType2.TabIndex = 39
        '
        'cboInsCatType3
        '
        Me.cboInsCatType3.EditValue = "Tertiary Ins Category 2"
        Me.cboInsCatType3.EnterMoveNextControl = True
        Me.cboInsCatType3.Location = New System.Drawing.Point(317, 456)
        Me.cboInsCatType3.Name = "cboInsCatType3"
        Me.cboInsCatType3.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboInsCatType3.Properties.Items.AddRange(New Object() {"Primary Ins Category 1", "Primary Ins Category 2", "Primary Ins Category 3", "Secondary Ins Category 1", "Secondary Ins Category 2", "Secondary Ins Category 3", "Tertiary Ins Category 1", "Tertiary Ins Category 2", "Tertiary Ins Category 3"})
        Me.cboInsCatType3.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboInsCatType3.Size = New System.Drawing.Size(123, 20)
        Me.cboInsCatType3.StyleController = Me.LayoutControlTaskDetails
        Me.cboInsCatType3.TabIndex = 40
        '
        'txtTaskNote
        '
        Me.txtTaskNote.Location = New System.Drawing.Point(463, 68)
        Me.txtTaskNote.Name = "txtTaskNote"
        Me.txtTaskNote.Size = New System.Drawing.Size(219, 20)
        Me.txtTaskNote.StyleController = Me.LayoutControlTaskDetails
        Me.txtTaskNote.TabIndex = 44
        '
        'cboTaskType
        '
        Me.cboTaskType.EditValue = "Claims"
        Me.cboTaskType.Location = New System.Drawing.Point(151, 44)
        Me.cboTaskType.Name = "cboTaskType"
        Me.cboTaskType.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboTaskType.Properties.Items.AddRange(New Object() {"Claims", "Statements", "Checks", "Appointments"})
        Me.cboTaskType.Size = New System.Drawing.Size(181, 20)
        Me.cboTaskType.StyleController = Me.LayoutControlTaskDetails
        Me.cboTaskType.TabIndex = 45
        '
        'cboAssignTo
        '
        Me.cboAssignTo.Location = New System.Drawing.Point(463, 44)
        Me.cboAssignTo.Name = "cboAssignTo"
        Me.cboAssignTo.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboAssignTo.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboAssignTo.Size = New System.Drawing.Size(219, 20)
        Me.cboAssignTo.StyleController = Me.LayoutControlTaskDetails
        Me.cboAssignTo.TabIndex = 46
        '
        'txtCheckNumberFrom
        '
        Me.txtCheckNumberFrom.Location = New System.Drawing.Point(151, 536)
        Me.txtCheckNumberFrom.Name = "txtCheckNumberFrom"
        Me.txtCheckNumberFrom.Size = New System.Drawing.Size(56, 20)
        Me.txtCheckNumberFrom.StyleController = Me.LayoutControlTaskDetails
        Me.txtCheckNumberFrom.TabIndex = 47
        '
        'txtCheckAmountFrom
        '
        Me.txtCheckAmountFrom.Location = New System.Drawing.Point(472, 536)
        Me.txtCheckAmountFrom.Name = "txtCheckAmountFrom"
        Me.txtCheckAmountFrom.Properties.MaskSettings.Set("MaskManagerType", GetType(DevExpress.Data.Mask.NumericMaskManager))
        Me.txtCheckAmountFrom.Properties.MaskSettings.Set("MaskManagerSignature", "allowNull=False")
        Me.txtCheckAmountFrom.Properties.MaskSettings.Set("mask", "c")
        Me.txtCheckAmountFrom.Size = New System.Drawing.Size(77, 20)
        Me.txtCheckAmountFrom.StyleController = Me.LayoutControlTaskDetails
        Me.txtCheckAmountFrom.TabIndex = 48
        '
        'cboCheckPosted
        '
        Me.cboCheckPosted.EditValue = "Any"
        Me.cboCheckPosted.Location = New System.Drawing.Point(151, 608)
        Me.cboCheckPosted.Name = "cboCheckPosted"
        Me.cboCheckPosted.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboCheckPosted.Properties.Items.AddRange(New Object() {"Any", "Posted", "Not Posted"})
        Me.cboCheckPosted.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboCheckPosted.Size = New System.Drawing.Size(190, 20)
        Me.cboCheckPosted.StyleController = Me.LayoutControlTaskDetails
        Me.cboCheckPosted.TabIndex = 49
        '
        'txtCheckAmountTo
        '
        Me.txtCheckAmountTo.Location = New System.Drawing.Point(570, 536)
        Me.txtCheckAmountTo.Name = "txtCheckAmountTo"
        Me.txtCheckAmountTo.Properties.MaskSettings.Set("MaskManagerType", GetType(DevExpress.Data.Mask.NumericMaskManager))
        Me.txtCheckAmountTo.Properties.MaskSettings.Set("MaskManagerSignature", "allowNull=False")
        Me.txtCheckAmountTo.Properties.MaskSettings.Set("mask", "c")
        Me.txtCheckAmountTo.Size = New System.Drawing.Size(112, 20)
        Me.txtCheckAmountTo.StyleController = Me.LayoutControlTaskDetails
        Me.txtCheckAmountTo.TabIndex = 50
        '
        'txtCheckNumberTo
        '
        Me.txtCheckNumberTo.Location = New System.Drawing.Point(228, 536)
        Me.txtCheckNumberTo.Name = "txtCheckNumberTo"
        Me.txtCheckNumberTo.Size = New System.Drawing.Size(113, 20)
        Me.txtCheckNumberTo.StyleController = Me.LayoutControlTaskDetails
        Me.txtCheckNumberTo.TabIndex = 53
        '
        'sluCheckPayerIDTo
        '
        Me.sluCheckPayerIDTo.EditValue = ""
        Me.sluCheckPayerIDTo.Location = New System.Drawing.Point(570, 560)
        Me.sluCheckPayerIDTo.Name = "sluCheckPayerIDTo"
        Me.sluCheckPayerIDTo.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.sluCheckPayerIDTo.Properties.NullText = ""
        Me.sluCheckPayerIDTo.Properties.PopupView = Me.SearchLookUpEdit1View1
        Me.sluCheckPayerIDTo.Size = New System.Drawing.Size(112, 20)
        Me.sluCheckPayerIDTo.StyleController = Me.LayoutControlTaskDetails
        Me.sluCheckPayerIDTo.TabIndex = 51
        '
        'SearchLookUpEdit1View1
        '
        Me.SearchLookUpEdit1View1.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.SearchLookUpEdit1View1.Name = "SearchLookUpEdit1View1"
        Me.SearchLookUpEdit1View1.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.SearchLookUpEdit1View1.OptionsView.ShowGroupPanel = False
        '
        'txtCheckAgeFrom
        '
        Me.txtCheckAgeFrom.EnterMoveNextControl = True
        Me.txtCheckAgeFrom.Location = New System.Drawing.Point(151, 584)
        Me.txtCheckAgeFrom.Name = "txtCheckAgeFrom"
        Me.txtCheckAgeFrom.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[True]
        Me.txtCheckAgeFrom.Properties.MaskSettings.Set("MaskManagerType", GetType(DevExpress.Data.Mask.NumericMaskManager))
        Me.txtCheckAgeFrom.Properties.MaskSettings.Set("MaskManagerSignature", "allowNull=False")
        Me.txtCheckAgeFrom.Properties.MaskSettings.Set("mask", "n0")
        Me.txtCheckAgeFrom.Properties.MaskSettings.Set("valueAfterDelete", DevExpress.Data.Mask.NumericMaskManager.ValueAfterDelete.ZeroThenNull)
        Me.txtCheckAgeFrom.Properties.MaskSettings.Set("valueType", GetType(Short))
        Me.txtCheckAgeFrom.Properties.UseMaskAsDisplayFormat = True
        Me.txtCheckAgeFrom.Size = New System.Drawing.Size(56, 20)
        Me.txtCheckAgeFrom.StyleController = Me.LayoutControlTaskDetails
        Me.txtCheckAgeFrom.TabIndex = 13
        '
        'txtCheckAgeTo
        '
        Me.txtCheckAgeTo.EnterMoveNextControl = True
        Me.txtCheckAgeTo.Location = New System.Drawing.Point(228, 584)
        Me.txtCheckAgeTo.Name = "txtCheckAgeTo"
        Me.txtCheckAgeTo.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[True]
        Me.txtCheckAgeTo.Properties.MaskSettings.Set("MaskManagerType", GetType(DevExpress.Data.Mask.NumericMaskManager))
        Me.txtCheckAgeTo.Properties.MaskSettings.Set("MaskManagerSignature", "allowNull=False")
        Me.txtCheckAgeTo.Properties.MaskSettings.Set("mask", "n0")
        Me.txtCheckAgeTo.Properties.MaskSettings.Set("valueAfterDelete", DevExpress.Data.Mask.NumericMaskManager.ValueAfterDelete.ZeroThenNull)
        Me.txtCheckAgeTo.Properties.MaskSettings.Set("valueType", GetType(Short))
        Me.txtCheckAgeTo.Properties.MaskSettings.Set("autoHideDecimalSeparator", Nothing)
        Me.txtCheckAgeTo.Properties.UseMaskAsDisplayFormat = True
        Me.txtCheckAgeTo.Size = New System.Drawing.Size(113, 20)
        Me.txtCheckAgeTo.StyleController = Me.LayoutControlTaskDetails
        Me.txtCheckAgeTo.TabIndex = 14
        '
        'dtpCheckDateFrom
        '
        Me.dtpCheckDateFrom.EditValue = Nothing
        Me.dtpCheckDateFrom.EnterMoveNextControl = True
        Me.dtpCheckDateFrom.Location = New System.Drawing.Point(151, 560)
        Me.dtpCheckDateFrom.Name = "dtpCheckDateFrom"
        Me.dtpCheckDateFrom.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtpCheckDateFrom.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtpCheckDateFrom.Size = New System.Drawing.Size(56, 20)
        Me.dtpCheckDateFrom.StyleController = Me.LayoutControlTaskDetails
        Me.dtpCheckDateFrom.TabIndex = 4
        '
        'dtpCheckDateTo
        '
        Me.dtpCheckDateTo.EditValue = Nothing
        Me.dtpCheckDateTo.EnterMoveNextControl = True
        Me.dtpCheckDateTo.Location = New System.Drawing.Point(228, 560)
        Me.dtpCheckDateTo.Name = "dtpCheckDateTo"
        Me.dtpCheckDateTo.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtpCheckDateTo.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtpCheckDateTo.Size = New System.Drawing.Size(113, 20)
        Me.dtpCheckDateTo.StyleController = Me.LayoutControlTaskDetails
        Me.dtpCheckDateTo.TabIndex = 5
        '
        'cboCheckAgeBy
        '
        Me.cboCheckAgeBy.EditValue = "Check Date"
        Me.cboCheckAgeBy.Location = New System.Drawing.Point(472, 584)
        Me.cboCheckAgeBy.Name = "cboCheckAgeBy"
        Me.cboCheckAgeBy.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboCheckAgeBy.Properties.Items.AddRange(New Object() {"Check Date", "Received Date", "Posted Date"})
        Me.cboCheckAgeBy.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboCheckAgeBy.Size = New System.Drawing.Size(210, 20)
        Me.cboCheckAgeBy.StyleController = Me.LayoutControlTaskDetails
        Me.cboCheckAgeBy.TabIndex = 55
        '
        'cmdTestAutoSQL
        '
        Me.cmdTestAutoSQL.Location = New System.Drawing.Point(272, 1142)
        Me.cmdTestAutoSQL.Name = "cmdTestAutoSQL"
        Me.cmdTestAutoSQL.Size = New System.Drawing.Size(120, 22)
        Me.cmdTestAutoSQL.StyleController = Me.LayoutControlTaskDetails
        Me.cmdTestAutoSQL.TabIndex = 62
        Me.cmdTestAutoSQL.Text = "Test"
        '
        'cmdTestSQL3
        '
        Me.cmdTestSQL3.Location = New System.Drawing.Point(272, 1268)
        Me.cmdTestSQL3.Name = "cmdTestSQL3"
        Me.cmdTestSQL3.Size = New System.Drawing.Size(120, 22)
        Me.cmdTestSQL3.StyleController = Me.LayoutControlTaskDetails
        Me.cmdTestSQL3.TabIndex = 64
        Me.cmdTestSQL3.Text = "Test"
        '
        'ckUseCustomSQL
        '
        Me.ckUseCustomSQL.Location = New System.Drawing.Point(24, 1268)
        Me.ckUseCustomSQL.Name = "ckUseCustomSQL"
        Me.ckUseCustomSQL.Properties.Caption = "Use Custom SQL"
        Me.ckUseCustomSQL.Size = New System.Drawing.Size(120, 20)
        Me.ckUseCustomSQL.StyleController = Me.LayoutControlTaskDetails
        Me.ckUseCustomSQL.TabIndex = 67
        '
        'ckUseAutoSQL
        '
        Me.ckUseAutoSQL.EditValue = True
        Me.ckUseAutoSQL.Location = New System.Drawing.Point(24, 1142)
        Me.ckUseAutoSQL.Name = "ckUseAutoSQL"
        Me.ckUseAutoSQL.Properties.Caption = "Use Automatic SQL"
        Me.ckUseAutoSQL.Size = New System.Drawing.Size(120, 20)
        Me.ckUseAutoSQL.StyleController = Me.LayoutControlTaskDetails
        Me.ckUseAutoSQL.TabIndex = 68
        '
        'cmdCopyAutoSQL
        '
        Me.cmdCopyAutoSQL.Location = New System.Drawing.Point(396, 1142)
        Me.cmdCopyAutoSQL.Name = "cmdCopyAutoSQL"
        Me.cmdCopyAutoSQL.Size = New System.Drawing.Size(120, 22)
        Me.cmdCopyAutoSQL.StyleController = Me.LayoutControlTaskDetails
        Me.cmdCopyAutoSQL.TabIndex = 69
        Me.cmdCopyAutoSQL.Text = "Copy"
        '
        'cmdUnlockAutoSQL
        '
        Me.cmdUnlockAutoSQL.Location = New System.Drawing.Point(148, 1142)
        Me.cmdUnlockAutoSQL.Name = "cmdUnlockAutoSQL"
        Me.cmdUnlockAutoSQL.Size = New System.Drawing.Size(120, 22)
        Me.cmdUnlockAutoSQL.StyleController = Me.LayoutControlTaskDetails
        Me.cmdUnlockAutoSQL.TabIndex = 70
        Me.cmdUnlockAutoSQL.Text = "Unlock"
        '
        'cmdUnlockSQL3
        '
        Me.cmdUnlockSQL3.Location = New System.Drawing.Point(148, 1268)
        Me.cmdUnlockSQL3.Name = "cmdUnlockSQL3"
        Me.cmdUnlockSQL3.Size = New System.Drawing.Size(120, 22)
        Me.cmdUnlockSQL3.StyleController = Me.LayoutControlTaskDetails
        Me.cmdUnlockSQL3.TabIndex = 72
        Me.cmdUnlockSQL3.Text = "Unlock"
        '
        'cmdCopySQL3
        '
        Me.cmdCopySQL3.Location = New System.Drawing.Point(396, 1268)
        Me.cmdCopySQL3.Name = "cmdCopySQL3"
        Me.cmdCopySQL3.Size = New System.Drawing.Size(120, 22)
        Me.cmdCopySQL3.StyleController = Me.LayoutControlTaskDetails
        Me.cmdCopySQL3.TabIndex = 73
        Me.cmdCopySQL3.Text = "Copy"
        '
        'txtPatientBalanceFrom
        '
        Me.txtPatientBalanceFrom.Location = New System.Drawing.Point(163, 708)
        Me.txtPatientBalanceFrom.Name = "txtPatientBalanceFrom"
        Me.txtPatientBalanceFrom.Properties.MaskSettings.Set("MaskManagerType", GetType(DevExpress.Data.Mask.NumericMaskManager))
        Me.txtPatientBalanceFrom.Properties.MaskSettings.Set("MaskManagerSignature", "allowNull=False")
        Me.txtPatientBalanceFrom.Properties.MaskSettings.Set("mask", "f")
        Me.txtPatientBalanceFrom.Properties.UseMaskAsDisplayFormat = True
        Me.txtPatientBalanceFrom.Size = New System.Drawing.Size(50, 20)
        Me.txtPatientBalanceFrom.StyleController = Me.LayoutControlTaskDetails
        Me.txtPatientBalanceFrom.TabIndex = 74
        '
        'cboIncludePaidBillings
        '
        Me.cboIncludePaidBillings.Location = New System.Drawing.Point(163, 732)
        Me.cboIncludePaidBillings.Name = "cboIncludePaidBillings"
        Me.cboIncludePaidBillings.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboIncludePaidBillings.Properties.Items.AddRange(New Object() {"Exclude Paid Billings", "Include Unsent Paid Billings", "Include All Billings"})
        Me.cboIncludePaidBillings.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboIncludePaidBillings.Size = New System.Drawing.Size(121, 20)
        Me.cboIncludePaidBillings.StyleController = Me.LayoutControlTaskDetails
        Me.cboIncludePaidBillings.TabIndex = 75
        '
        'ckAfterInsurancePayment
        '
        Me.ckAfterInsurancePayment.Location = New System.Drawing.Point(36, 756)
        Me.ckAfterInsurancePayment.Name = "ckAfterInsurancePayment"
        Me.ckAfterInsurancePayment.Properties.Caption = "Only Include After All Insurance Has Paid"
        Me.ckAfterInsurancePayment.Size = New System.Drawing.Size(248, 20)
        Me.ckAfterInsurancePayment.StyleController = Me.LayoutControlTaskDetails
        Me.ckAfterInsurancePayment.TabIndex = 79
        '
        'cmdRefreshAutoTables
        '
        Me.cmdRefreshAutoTables.Location = New System.Drawing.Point(520, 1142)
        Me.cmdRefreshAutoTables.Name = "cmdRefreshAutoTables"
        Me.cmdRefreshAutoTables.Size = New System.Drawing.Size(162, 22)
        Me.cmdRefreshAutoTables.StyleController = Me.LayoutControlTaskDetails
        Me.cmdRefreshAutoTables.TabIndex = 84
        Me.cmdRefreshAutoTables.Text = "Refresh Tables"
        '
        'cmdRefreshTablesInCustomSQL
        '
        Me.cmdRefreshTablesInCustomSQL.Location = New System.Drawing.Point(520, 1268)
        Me.cmdRefreshTablesInCustomSQL.Name = "cmdRefreshTablesInCustomSQL"
        Me.cmdRefreshTablesInCustomSQL.Size = New System.Drawing.Size(162, 22)
        Me.cmdRefreshTablesInCustomSQL.StyleController = Me.LayoutControlTaskDetails
        Me.cmdRefreshTablesInCustomSQL.TabIndex = 85
        Me.cmdRefreshTablesInCustomSQL.Text = "Refresh Tables"
        '
        'cboTaskGroup
        '
        Me.cboTaskGroup.Location = New System.Drawing.Point(151, 92)
        Me.cboTaskGroup.Name = "cboTaskGroup"
        Me.cboTaskGroup.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Minus), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Redo)})
        Me.cboTaskGroup.Properties.MaxLength = 100
        Me.cboTaskGroup.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboTaskGroup.Size = New System.Drawing.Size(531, 20)
        Me.cboTaskGroup.StyleController = Me.LayoutControlTaskDetails
        Me.cboTaskGroup.TabIndex = 86
        '
        'cboAgeBy
        '
        Me.cboAgeBy.Location = New System.Drawing.Point(151, 468)
        Me.cboAgeBy.Name = "cboAgeBy"
        Me.cboAgeBy.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboAgeBy.Properties.Items.AddRange(New Object() {"Service Date", "Created Date", "Primary First Billed", "Primary Last Billed", "Secondary First Billed", "Secondary Last Billed", "Tertiary First Billed", "Tertiary Last Billed", "Patient First Billed", "Patient Last Billed"})
        Me.cboAgeBy.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboAgeBy.Size = New System.Drawing.Size(138, 20)
        Me.cboAgeBy.StyleController = Me.LayoutControlTaskDetails
        Me.cboAgeBy.TabIndex = 87
        '
        'txtPatientBalanceTo
        '
        Me.txtPatientBalanceTo.Location = New System.Drawing.Point(234, 708)
        Me.txtPatientBalanceTo.Name = "txtPatientBalanceTo"
        Me.txtPatientBalanceTo.Properties.MaskSettings.Set("MaskManagerType", GetType(DevExpress.Data.Mask.NumericMaskManager))
        Me.txtPatientBalanceTo.Properties.MaskSettings.Set("mask", "f")
        Me.txtPatientBalanceTo.Properties.UseMaskAsDisplayFormat = True
        Me.txtPatientBalanceTo.Size = New System.Drawing.Size(50, 20)
        Me.txtPatientBalanceTo.StyleController = Me.LayoutControlTaskDetails
        Me.txtPatientBalanceTo.TabIndex = 88
        '
        'txtPaidInXDays
        '
        Me.txtPaidInXDays.Location = New System.Drawing.Point(439, 708)
        Me.txtPaidInXDays.Name = "txtPaidInXDays"
        Me.txtPaidInXDays.Properties.BeepOnError = True
        Me.txtPaidInXDays.Properties.MaskSettings.Set("MaskManagerType", GetType(DevExpress.Data.Mask.NumericMaskManager))
        Me.txtPaidInXDays.Properties.MaskSettings.Set("MaskManagerSignature", "allowNull=False")
        Me.txtPaidInXDays.Properties.MaskSettings.Set("mask", "n0")
        Me.txtPaidInXDays.Properties.UseMaskAsDisplayFormat = True
        Me.txtPaidInXDays.Size = New System.Drawing.Size(50, 20)
        Me.txtPaidInXDays.StyleController = Me.LayoutControlTaskDetails
        Me.txtPaidInXDays.TabIndex = 89
        '
        'txtStatementInXDays
        '
        Me.txtStatementInXDays.Location = New System.Drawing.Point(620, 708)
        Me.txtStatementInXDays.Name = "txtStatementInXDays"
        Me.txtStatementInXDays.Properties.BeepOnError = True
        Me.txtStatementInXDays.Properties.MaskSettings.Set("MaskManagerType", GetType(DevExpress.Data.Mask.NumericMaskManager))
        Me.txtStatementInXDays.Properties.MaskSettings.Set("MaskManagerSignature", "allowNull=False")
        Me.txtStatementInXDays.Properties.MaskSettings.Set("mask", "n0")
        Me.txtStatementInXDays.Properties.UseMaskAsDisplayFormat = True
        Me.txtStatementInXDays.Size = New System.Drawing.Size(50, 20)
        Me.txtStatementInXDays.StyleController = Me.LayoutControlTaskDetails
        Me.txtStatementInXDays.TabIndex = 90
        '
        'txtStatementsSent
        '
        Me.txtStatementsSent.Location = New System.Drawing.Point(439, 732)
        Me.txtStatementsSent.Name = "txtStatementsSent"
        Me.txtStatementsSent.Properties.BeepOnError = True
        Me.txtStatementsSent.Properties.MaskSettings.Set("MaskManagerType", GetType(DevExpress.Data.Mask.NumericMaskManager))
        Me.txtStatementsSent.Properties.MaskSettings.Set("MaskManagerSignature", "allowNull=False")
        Me.txtStatementsSent.Properties.MaskSettings.Set("mask", "n0")
        Me.txtStatementsSent.Properties.UseMaskAsDisplayFormat = True
        Me.txtStatementsSent.Size = New System.Drawing.Size(50, 20)
        Me.txtStatementsSent.StyleController = Me.LayoutControlTaskDetails
        Me.txtStatementsSent.TabIndex = 91
        '
        'txtVisitsInXDays
        '
        Me.txtVisitsInXDays.Location = New System.Drawing.Point(620, 732)
        Me.txtVisitsInXDays.Name = "txtVisitsInXDays"
        Me.txtVisitsInXDays.Properties.BeepOnError = True
        Me.txtVisitsInXDays.Properties.MaskSettings.Set("MaskManagerType", GetType(DevExpress.Data.Mask.NumericMaskManager))
        Me.txtVisitsInXDays.Properties.MaskSettings.Set("MaskManagerSignature", "allowNull=False")
        Me.txtVisitsInXDays.Properties.MaskSettings.Set("mask", "n0")
        Me.txtVisitsInXDays.Properties.UseMaskAsDisplayFormat = True
        Me.txtVisitsInXDays.Size = New System.Drawing.Size(50, 20)
        Me.txtVisitsInXDays.StyleController = Me.LayoutControlTaskDetails
        Me.txtVisitsInXDays.TabIndex = 92
        '
        'lcgTaskDetails
        '
        Me.lcgTaskDetails.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.lcgTaskDetails.GroupBordersVisible = False
        Me.lcgTaskDetails.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lcgTaskInsurances, Me.lcgTaskBilling, Me.lcgCheckOptions, Me.lcgTaskGeneral, Me.lcgFields, Me.lciCancelTask, Me.lciSaveTask, Me.lcgAdvanced, Me.lcgTaskDates, Me.lcgTaskPatients, Me.lcgStatementOptions})
        Me.lcgTaskDetails.Name = "Root"
        Me.lcgTaskDetails.Size = New System.Drawing.Size(706, 1340)
        Me.lcgTaskDetails.TextVisible = False
        '
        'lcgTaskInsurances
        '
        Me.lcgTaskInsurances.ExpandButtonVisible = True
        Me.lcgTaskInsurances.ExpandOnDoubleClick = True
        Me.lcgTaskInsurances.HeaderButtonsLocation = DevExpress.Utils.GroupElementLocation.AfterText
        Me.lcgTaskInsurances.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciIns1From, Me.lciPrimaryInsuranceTo, Me.lciSecondaryInsuranceTo, Me.lciTertiaryInsuranceFrom, Me.lciTertiaryInsuranceTo, Me.lciPrimaryInsuranceFrom1, Me.lciPrimaryInsuranceFrom2, Me.lciPrimaryInsuranceFrom3, Me.lciTertiaryInsuranceTo1, Me.lciTertiaryInsuranceTo2, Me.lciTertiaryInsuranceTo3, Me.lciInsuranceType, Me.lciInsType2, Me.lciSecondaryInsuranceFrom, Me.lciInsType3, Me.lciInsCatType1, Me.lciInsCatType2, Me.lciInsCatType3})
        Me.lcgTaskInsurances.Location = New System.Drawing.Point(293, 256)
        Me.lcgTaskInsurances.Name = "lcgTaskInsurances"
        Me.lcgTaskInsurances.Size = New System.Drawing.Size(393, 236)
        Me.lcgTaskInsurances.Text = "Insurances"
        '
        'lciIns1From
        '
        Me.lciIns1From.AppearanceItemCaption.Options.UseTextOptions = True
        Me.lciIns1From.AppearanceItemCaption.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lciIns1From.Control = Me.sluIns1From
        Me.lciIns1From.Location = New System.Drawing.Point(127, 0)
        Me.lciIns1From.Name = "lciIns1From"
        Me.lciIns1From.Size = New System.Drawing.Size(127, 40)
        Me.lciIns1From.Text = "Insurance From"
        Me.lciIns1From.TextLocation = DevExpress.Utils.Locations.Top
        Me.lciIns1From.TextSize = New System.Drawing.Size(123, 13)
        '
        'lciPrimaryInsuranceTo
        '
        Me.lciPrimaryInsuranceTo.AppearanceItemCaption.Options.UseTextOptions = True
        Me.lciPrimaryInsuranceTo.AppearanceItemCaption.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lciPrimaryInsuranceTo.Control = Me.sluIns1To
        Me.lciPrimaryInsuranceTo.Location = New System.Drawing.Point(254, 0)
        Me.lciPrimaryInsuranceTo.Name = "lciPrimaryInsuranceTo"
        Me.lciPrimaryInsuranceTo.Size = New System.Drawing.Size(115, 42)
        Me.lciPrimaryInsuranceTo.Text = "Insurance To"
        Me.lciPrimaryInsuranceTo.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.CustomSize
        Me.lciPrimaryInsuranceTo.TextLocation = DevExpress.Utils.Locations.Top
        Me.lciPrimaryInsuranceTo.TextSize = New System.Drawing.Size(63, 13)
        Me.lciPrimaryInsuranceTo.TextToControlDistance = 5
        '
        'lciSecondaryInsuranceTo
        '
        Me.lciSecondaryInsuranceTo.Control = Me.sluIns2To
        Me.lciSecondaryInsuranceTo.Location = New System.Drawing.Point(254, 42)
        Me.lciSecondaryInsuranceTo.Name = "lciSecondaryInsuranceTo"
        Me.lciSecondaryInsuranceTo.Size = New System.Drawing.Size(115, 24)
        Me.lciSecondaryInsuranceTo.Text = "To"
        Me.lciSecondaryInsuranceTo.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.CustomSize
        Me.lciSecondaryInsuranceTo.TextToControlDistance = 0
        Me.lciSecondaryInsuranceTo.TextVisible = False
        '
        'lciTertiaryInsuranceFrom
        '
        Me.lciTertiaryInsuranceFrom.Control = Me.sluIns3From
        Me.lciTertiaryInsuranceFrom.Location = New System.Drawing.Point(127, 64)
        Me.lciTertiaryInsuranceFrom.Name = "lciTertiaryInsuranceFrom"
        Me.lciTertiaryInsuranceFrom.Size = New System.Drawing.Size(127, 26)
        Me.lciTertiaryInsuranceFrom.Text = "Tertiary Insurance From"
        Me.lciTertiaryInsuranceFrom.TextVisible = False
        '
        'lciTertiaryInsuranceTo
        '
        Me.lciTertiaryInsuranceTo.Control = Me.sluIns3To
        Me.lciTertiaryInsuranceTo.Location = New System.Drawing.Point(254, 66)
        Me.lciTertiaryInsuranceTo.Name = "lciTertiaryInsuranceTo"
        Me.lciTertiaryInsuranceTo.Size = New System.Drawing.Size(115, 24)
        Me.lciTertiaryInsuranceTo.Text = "To"
        Me.lciTertiaryInsuranceTo.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.CustomSize
        Me.lciTertiaryInsuranceTo.TextToControlDistance = 0
        Me.lciTertiaryInsuranceTo.TextVisible = False
        '
        'lciPrimaryInsuranceFrom1
        '
        Me.lciPrimaryInsuranceFrom1.AppearanceItemCaption.Options.UseTextOptions = True
        Me.lciPrimaryInsuranceFrom1.AppearanceItemCaption.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lciPrimaryInsuranceFrom1.Control = Me.sluInsuranceCategory1From
        Me.lciPrimaryInsuranceFrom1.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.lciPrimaryInsuranceFrom1.CustomizationFormText = "Primary Insurance From"
        Me.lciPrimaryInsuranceFrom1.Location = New System.Drawing.Point(127, 90)
        Me.lciPrimaryInsuranceFrom1.Name = "lciPrimaryInsuranceFrom1"
        Me.lciPrimaryInsuranceFrom1.Size = New System.Drawing.Size(127, 42)
        Me.lciPrimaryInsuranceFrom1.Text = "Insurance Category From"
        Me.lciPrimaryInsuranceFrom1.TextLocation = DevExpress.Utils.Locations.Top
        Me.lciPrimaryInsuranceFrom1.TextSize = New System.Drawing.Size(123, 13)
        '
        'lciPrimaryInsuranceFrom2
        '
        Me.lciPrimaryInsuranceFrom2.Control = Me.sluInsuranceCategory2From
        Me.lciPrimaryInsuranceFrom2.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.lciPrimaryInsuranceFrom2.CustomizationFormText = "Primary Insurance From"
        Me.lciPrimaryInsuranceFrom2.Location = New System.Drawing.Point(127, 132)
        Me.lciPrimaryInsuranceFrom2.Name = "lciPrimaryInsuranceFrom2"
        Me.lciPrimaryInsuranceFrom2.Size = New System.Drawing.Size(127, 24)
        Me.lciPrimaryInsuranceFrom2.Text = "Insurance Category 2 From"
        Me.lciPrimaryInsuranceFrom2.TextVisible = False
        '
        'lciPrimaryInsuranceFrom3
        '
        Me.lciPrimaryInsuranceFrom3.Control = Me.sluInsuranceCategory3From
        Me.lciPrimaryInsuranceFrom3.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.lciPrimaryInsuranceFrom3.CustomizationFormText = "Primary Insurance From"
        Me.lciPrimaryInsuranceFrom3.Location = New System.Drawing.Point(127, 156)
        Me.lciPrimaryInsuranceFrom3.Name = "lciPrimaryInsuranceFrom3"
        Me.lciPrimaryInsuranceFrom3.Size = New System.Drawing.Size(127, 36)
        Me.lciPrimaryInsuranceFrom3.Text = "Insurance Category 3 From"
        Me.lciPrimaryInsuranceFrom3.TextVisible = False
        '
        'lciTertiaryInsuranceTo1
        '
        Me.lciTertiaryInsuranceTo1.AppearanceItemCaption.Options.UseTextOptions = True
        Me.lciTertiaryInsuranceTo1.AppearanceItemCaption.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lciTertiaryInsuranceTo1.Control = Me.sluInsuranceCategory1To
        Me.lciTertiaryInsuranceTo1.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.lciTertiaryInsuranceTo1.CustomizationFormText = "To"
        Me.lciTertiaryInsuranceTo1.Location = New System.Drawing.Point(254, 90)
        Me.lciTertiaryInsuranceTo1.Name = "lciTertiaryInsuranceTo1"
        Me.lciTertiaryInsuranceTo1.Size = New System.Drawing.Size(115, 42)
        Me.lciTertiaryInsuranceTo1.Text = "Insurance Category To"
        Me.lciTertiaryInsuranceTo1.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.CustomSize
        Me.lciTertiaryInsuranceTo1.TextLocation = DevExpress.Utils.Locations.Top
        Me.lciTertiaryInsuranceTo1.TextSize = New System.Drawing.Size(111, 13)
        Me.lciTertiaryInsuranceTo1.TextToControlDistance = 5
        '
        'lciTertiaryInsuranceTo2
        '
        Me.lciTertiaryInsuranceTo2.Control = Me.sluInsuranceCategory2To
        Me.lciTertiaryInsuranceTo2.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.lciTertiaryInsuranceTo2.CustomizationFormText = "To"
        Me.lciTertiaryInsuranceTo2.Location = New System.Drawing.Point(254, 132)
        Me.lciTertiaryInsuranceTo2.Name = "lciTertiaryInsuranceTo2"
        Me.lciTertiaryInsuranceTo2.Size = New System.Drawing.Size(115, 24)
        Me.lciTertiaryInsuranceTo2.Text = "To"
        Me.lciTertiaryInsuranceTo2.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.CustomSize
        Me.lciTertiaryInsuranceTo2.TextToControlDistance = 0
        Me.lciTertiaryInsuranceTo2.TextVisible = False
        '
        'lciTertiaryInsuranceTo3
        '
        Me.lciTertiaryInsuranceTo3.Control = Me.sluInsuranceCategory3To
        Me.lciTertiaryInsuranceTo3.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.lciTertiaryInsuranceTo3.CustomizationFormText = "To"
        Me.lciTertiaryInsuranceTo3.Location = New System.Drawing.Point(254, 156)
        Me.lciTertiaryInsuranceTo3.Name = "lciTertiaryInsuranceTo3"
        Me.lciTertiaryInsuranceTo3.Size = New System.Drawing.Size(115, 36)
        Me.lciTertiaryInsuranceTo3.Text = "To"
        Me.lciTertiaryInsuranceTo3.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.CustomSize
        Me.lciTertiaryInsuranceTo3.TextToControlDistance = 0
        Me.lciTertiaryInsuranceTo3.TextVisible = False
        '
        'lciInsuranceType
        '
        Me.lciInsuranceType.AppearanceItemCaption.Options.UseTextOptions = True
        Me.lciInsuranceType.AppearanceItemCaption.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lciInsuranceType.Control = Me.cboInsType1
        Me.lciInsuranceType.Location = New System.Drawing.Point(0, 0)
        Me.lciInsuranceType.Name = "lciInsuranceType"
        Me.lciInsuranceType.Size = New System.Drawing.Size(127, 40)
        Me.lciInsuranceType.Text = "Insurance Type"
        Me.lciInsuranceType.TextLocation = DevExpress.Utils.Locations.Top
        Me.lciInsuranceType.TextSize = New System.Drawing.Size(123, 13)
        '
        'lciInsType2
        '
        Me.lciInsType2.Control = Me.cboInsType2
        Me.lciInsType2.Location = New System.Drawing.Point(0, 40)
        Me.lciInsType2.Name = "lciInsType2"
        Me.lciInsType2.Size = New System.Drawing.Size(127, 24)
        Me.lciInsType2.TextVisible = False
        '
        'lciSecondaryInsuranceFrom
        '
        Me.lciSecondaryInsuranceFrom.Control = Me.sluIns2From
        Me.lciSecondaryInsuranceFrom.Location = New System.Drawing.Point(127, 40)
        Me.lciSecondaryInsuranceFrom.Name = "lciSecondaryInsuranceFrom"
        Me.lciSecondaryInsuranceFrom.Size = New System.Drawing.Size(127, 24)
        Me.lciSecondaryInsuranceFrom.Text = "Secondary Insurance From"
        Me.lciSecondaryInsuranceFrom.TextVisible = False
        '
        'lciInsType3
        '
        Me.lciInsType3.Control = Me.cboInsType3
        Me.lciInsType3.Location = New System.Drawing.Point(0, 64)
        Me.lciInsType3.Name = "lciInsType3"
        Me.lciInsType3.Size = New System.Drawing.Size(127, 26)
        Me.lciInsType3.TextVisible = False
        '
        'lciInsCatType1
        '
        Me.lciInsCatType1.AppearanceItemCaption.Options.UseTextOptions = True
        Me.lciInsCatType1.AppearanceItemCaption.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lciInsCatType1.Control = Me.cboInsCatType1
        Me.lciInsCatType1.Location = New System.Drawing.Point(0, 90)
        Me.lciInsCatType1.Name = "lciInsCatType1"
        Me.lciInsCatType1.Size = New System.Drawing.Size(127, 42)
        Me.lciInsCatType1.Text = "Insurance Category Type"
        Me.lciInsCatType1.TextLocation = DevExpress.Utils.Locations.Top
        Me.lciInsCatType1.TextSize = New System.Drawing.Size(123, 13)
        '
        'lciInsCatType2
        '
        Me.lciInsCatType2.Control = Me.cboInsCatType2
        Me.lciInsCatType2.Location = New System.Drawing.Point(0, 132)
        Me.lciInsCatType2.Name = "lciInsCatType2"
        Me.lciInsCatType2.Size = New System.Drawing.Size(127, 24)
        Me.lciInsCatType2.TextVisible = False
        '
        'lciInsCatType3
        '
        Me.lciInsCatType3.Control = Me.cboInsCatType3
        Me.lciInsCatType3.Location = New System.Drawing.Point(0, 156)
        Me.lciInsCatType3.Name = "lciInsCatType3"
        Me.lciInsCatType3.Size = New System.Drawing.Size(127, 36)
        Me.lciInsCatType3.TextVisible = False
        '
        'lcgTaskBilling
        '
        Me.lcgTaskBilling.ExpandButtonVisible = True
        Me.lcgTaskBilling.ExpandOnDoubleClick = True
        Me.lcgTaskBilling.HeaderButtonsLocation = DevExpress.Utils.GroupElementLocation.AfterText
        Me.lcgTaskBilling.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciClaimStatus, Me.lciClaimBalanceFrom, Me.lciClaimBalanceTo, Me.lciBSC1From, Me.lciBSC1To, Me.lciBSC2From, Me.lciBSC2To, Me.lciAgeFrom, Me.lciAgeTo, Me.lciClaimStatus1, Me.lciClaimStatus2, Me.lciAgeDaysBy})
        Me.lcgTaskBilling.Location = New System.Drawing.Point(0, 256)
        Me.lcgTaskBilling.Name = "lcgTaskBilling"
        Me.lcgTaskBilling.Size = New System.Drawing.Size(293, 236)
        Me.lcgTaskBilling.Text = "Billing"
        '
        'lciClaimStatus
        '
        Me.lciClaimStatus.Control = Me.cboPriClaimStatus
        Me.lciClaimStatus.Location = New System.Drawing.Point(0, 0)
        Me.lciClaimStatus.Name = "lciClaimStatus"
        Me.lciClaimStatus.Size = New System.Drawing.Size(269, 24)
        Me.lciClaimStatus.Text = "Primary Claim Status"
        Me.lciClaimStatus.TextSize = New System.Drawing.Size(123, 13)
        '
        'lciClaimBalanceFrom
        '
        Me.lciClaimBalanceFrom.Control = Me.txtClaimBalanceFrom
        Me.lciClaimBalanceFrom.Location = New System.Drawing.Point(0, 72)
        Me.lciClaimBalanceFrom.Name = "lciClaimBalanceFrom"
        Me.lciClaimBalanceFrom.Size = New System.Drawing.Size(181, 24)
        Me.lciClaimBalanceFrom.Text = "Claim Balance From"
        Me.lciClaimBalanceFrom.TextSize = New System.Drawing.Size(123, 13)
        '
        'lciClaimBalanceTo
        '
        Me.lciClaimBalanceTo.Control = Me.txtClaimBalanceTo
        Me.lciClaimBalanceTo.Location = New System.Drawing.Point(181, 72)
        Me.lciClaimBalanceTo.Name = "lciClaimBalanceTo"
        Me.lciClaimBalanceTo.Size = New System.Drawing.Size(88, 24)
        Me.lciClaimBalanceTo.Text = "To"
        Me.lciClaimBalanceTo.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.CustomSize
        Me.lciClaimBalanceTo.TextSize = New System.Drawing.Size(12, 13)
        Me.lciClaimBalanceTo.TextToControlDistance = 5
        '
        'lciBSC1From
        '
        Me.lciBSC1From.Control = Me.sluBillingCat1From
    End Sub

End Class
