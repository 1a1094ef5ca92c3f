Partial Class frmFeeSchedules
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim ButtonImageOptions1 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Dim ButtonImageOptions2 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Dim ButtonImageOptions3 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Dim ButtonImageOptions4 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Dim ButtonImageOptions5 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Dim ButtonImageOptions6 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Dim ButtonImageOptions7 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Dim ButtonImageOptions8 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmFeeSchedules))
        Me.LayoutControlFeeSchedules = New DevExpress.XtraLayout.LayoutControl()
        Me.lupTCTo = New DevExpress.XtraEditors.LookUpEdit()
        Me.lupTCFrom = New DevExpress.XtraEditors.LookUpEdit()
        Me.splitFeeSchedule = New System.Windows.Forms.SplitContainer()
        Me.flxFeeScheduleDetails = New System.Windows.Forms.DataGridView()
        Me.LayoutControlFeeScheduleDetails = New DevExpress.XtraLayout.LayoutControl()
        Me.lupPOS = New DevExpress.XtraEditors.LookUpEdit()
        Me.lupTransactionCode = New DevExpress.XtraEditors.LookUpEdit()
        Me.txtCPT = New DevExpress.XtraEditors.TextEdit()
        Me.txtRevenueCode = New DevExpress.XtraEditors.TextEdit()
        Me.txtM1 = New DevExpress.XtraEditors.TextEdit()
        Me.txtM2 = New DevExpress.XtraEditors.TextEdit()
        Me.txtM3 = New DevExpress.XtraEditors.TextEdit()
        Me.txtM4 = New DevExpress.XtraEditors.TextEdit()
        Me.txtCharge = New DevExpress.XtraEditors.TextEdit()
        Me.txtCoPay = New DevExpress.XtraEditors.TextEdit()
        Me.txtExpected = New DevExpress.XtraEditors.TextEdit()
        Me.cmdFSDCancel = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdFSDOK = New DevExpress.XtraEditors.SimpleButton()
        Me.LayoutControlGroupFeeScheduleDetails = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.lciCPT = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciRevenueCode = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciM2 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciTransactionCode = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciM4 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciCoPay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciPOS = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem12 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem13 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciM1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciM3 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciCharge = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciExpected = New DevExpress.XtraLayout.LayoutControlItem()
        Me.EmptySpaceItem1 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.splitDates = New System.Windows.Forms.SplitContainer()
        Me.flxDates = New System.Windows.Forms.DataGridView()
        Me.LayoutControlDateDetails = New DevExpress.XtraLayout.LayoutControl()
        Me.dteStart = New DevExpress.XtraEditors.DateEdit()
        Me.dteEnd = New DevExpress.XtraEditors.DateEdit()
        Me.cmdDateEditCancel = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdDateEditOK = New DevExpress.XtraEditors.SimpleButton()
        Me.LayoutControlGroup2 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.lciStart = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciEnd = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciDateEditOk = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciDateEditCancel = New DevExpress.XtraLayout.LayoutControlItem()
        Me.flxInsurances = New System.Windows.Forms.DataGridView()
        Me.colInsUID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colInsSelect = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.colInsQCode = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colInsName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colInsAddress = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colInsCity = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colInsState = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colInsZip = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colInsFeeSchedule = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colInsOriginalFeeSchedule = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colInsOriginalFeeScheduleID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colInsPayerID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.txtFeeScheduleName = New DevExpress.XtraEditors.TextEdit()
        Me.cboIncrease = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.ckCharge = New DevExpress.XtraEditors.CheckEdit()
        Me.ckExpected = New DevExpress.XtraEditors.CheckEdit()
        Me.ckCoPay = New DevExpress.XtraEditors.CheckEdit()
        Me.spinAmount = New DevExpress.XtraEditors.SpinEdit()
        Me.txtCPTFrom = New DevExpress.XtraEditors.TextEdit()
        Me.txtCPTTo = New DevExpress.XtraEditors.TextEdit()
        Me.cmdRunUpdate = New DevExpress.XtraEditors.SimpleButton()
        Me.cboAmountPercent = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.Root = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.lcgFeeSchedule = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.lciSplitFeeSchedule = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lcgFeeScheduleUpdateTools = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.lciIncrease = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem2 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem3 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciAmount = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lcgLimit = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.lciCPTFrom = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciCPTTo = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciTCTo = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciTCFrom = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem8 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciAmountPercent = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lcgName = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.lciFeeScheduleName = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lcgInsurances = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.lciInsurances = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lcgEffectiveDates = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.lciDateSplit = New DevExpress.XtraLayout.LayoutControlItem()
        Me.tbrTop = New System.Windows.Forms.ToolStrip()
        Me.cmdFirst = New System.Windows.Forms.ToolStripButton()
        Me.cmdPrevious = New System.Windows.Forms.ToolStripButton()
        Me.txtQCode = New System.Windows.Forms.ToolStripTextBox()
        Me.cmdLayout = New System.Windows.Forms.ToolStripDropDownButton()
        Me.mnuCustomizeLayout = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSaveLayout = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuLoadLayout = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmdSave = New System.Windows.Forms.ToolStripButton()
        Me.cmdNext = New System.Windows.Forms.ToolStripButton()
        Me.cmdLast = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmdLookup = New System.Windows.Forms.ToolStripButton()
        Me.cmdDelete = New System.Windows.Forms.ToolStripButton()
        Me.cmdAdd = New System.Windows.Forms.ToolStripButton()
        CType(Me.LayoutControlFeeSchedules, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControlFeeSchedules.SuspendLayout()
        CType(Me.lupTCTo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lupTCFrom.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.splitFeeSchedule, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.splitFeeSchedule.Panel1.SuspendLayout()
        Me.splitFeeSchedule.Panel2.SuspendLayout()
        Me.splitFeeSchedule.SuspendLayout()
        CType(Me.flxFeeScheduleDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlFeeScheduleDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControlFeeScheduleDetails.SuspendLayout()
        CType(Me.lupPOS.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lupTransactionCode.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCPT.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRevenueCode.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtM1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtM2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtM3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtM4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCharge.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCoPay.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtExpected.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroupFeeScheduleDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciCPT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciRevenueCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciM2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciTransactionCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciM4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciCoPay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciPOS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciM1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciM3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciCharge, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciExpected, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.splitDates, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.splitDates.Panel1.SuspendLayout()
        Me.splitDates.Panel2.SuspendLayout()
        Me.splitDates.SuspendLayout()
        CType(Me.flxDates, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlDateDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControlDateDetails.SuspendLayout()
        CType(Me.dteStart.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dteStart.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dteEnd.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dteEnd.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciStart, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciEnd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciDateEditOk, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciDateEditCancel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.flxInsurances, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFeeScheduleName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboIncrease.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ckCharge.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ckExpected.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ckCoPay.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spinAmount.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCPTFrom.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCPTTo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboAmountPercent.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Root, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcgFeeSchedule, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciSplitFeeSchedule, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcgFeeScheduleUpdateTools, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciIncrease, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcgLimit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciCPTFrom, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciCPTTo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciTCTo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciTCFrom, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciAmountPercent, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcgName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciFeeScheduleName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcgInsurances, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciInsurances, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcgEffectiveDates, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciDateSplit, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tbrTop.SuspendLayout()
        Me.SuspendLayout()
        '
        'LayoutControlFeeSchedules
        '
        Me.LayoutControlFeeSchedules.Controls.Add(Me.lupTCTo)
        Me.LayoutControlFeeSchedules.Controls.Add(Me.lupTCFrom)
        Me.LayoutControlFeeSchedules.Controls.Add(Me.splitFeeSchedule)
        Me.LayoutControlFeeSchedules.Controls.Add(Me.splitDates)
        Me.LayoutControlFeeSchedules.Controls.Add(Me.flxInsurances)
        Me.LayoutControlFeeSchedules.Controls.Add(Me.txtFeeScheduleName)
        Me.LayoutControlFeeSchedules.Controls.Add(Me.cboIncrease)
        Me.LayoutControlFeeSchedules.Controls.Add(Me.ckCharge)
        Me.LayoutControlFeeSchedules.Controls.Add(Me.ckExpected)
        Me.LayoutControlFeeSchedules.Controls.Add(Me.ckCoPay)
        Me.LayoutControlFeeSchedules.Controls.Add(Me.spinAmount)
        Me.LayoutControlFeeSchedules.Controls.Add(Me.txtCPTFrom)
        Me.LayoutControlFeeSchedules.Controls.Add(Me.txtCPTTo)
        Me.LayoutControlFeeSchedules.Controls.Add(Me.cmdRunUpdate)
        Me.LayoutControlFeeSchedules.Controls.Add(Me.cboAmountPercent)
        Me.LayoutControlFeeSchedules.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutControlFeeSchedules.Location = New System.Drawing.Point(0, 25)
        Me.LayoutControlFeeSchedules.Name = "LayoutControlFeeSchedules"
        Me.LayoutControlFeeSchedules.Root = Me.Root
        Me.LayoutControlFeeSchedules.Size = New System.Drawing.Size(976, 887)
        Me.LayoutControlFeeSchedules.TabIndex = 0
        Me.LayoutControlFeeSchedules.Text = "LayoutControl1"
        '
        'lupTCTo
        '
        Me.lupTCTo.Location = New System.Drawing.Point(638, 793)
        Me.lupTCTo.Name = "lupTCTo"
        Me.lupTCTo.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.lupTCTo.Properties.NullText = ""
        Me.lupTCTo.Size = New System.Drawing.Size(290, 20)
        Me.lupTCTo.StyleController = Me.LayoutControlFeeSchedules
        Me.lupTCTo.TabIndex = 21
        '
        'lupTCFrom
        '
        Me.lupTCFrom.Location = New System.Drawing.Point(196, 793)
        Me.lupTCFrom.Name = "lupTCFrom"
        Me.lupTCFrom.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.lupTCFrom.Properties.NullText = ""
        Me.lupTCFrom.Size = New System.Drawing.Size(290, 20)
        Me.lupTCFrom.StyleController = Me.LayoutControlFeeSchedules
        Me.lupTCFrom.TabIndex = 20
        '
        'splitFeeSchedule
        '
        Me.splitFeeSchedule.Location = New System.Drawing.Point(24, 483)
        Me.splitFeeSchedule.Name = "splitFeeSchedule"
        '
        'splitFeeSchedule.Panel1
        '
        Me.splitFeeSchedule.Panel1.Controls.Add(Me.flxFeeScheduleDetails)
        '
        'splitFeeSchedule.Panel2
        '
        Me.splitFeeSchedule.Panel2.Controls.Add(Me.LayoutControlFeeScheduleDetails)
        Me.splitFeeSchedule.Size = New System.Drawing.Size(928, 170)
        Me.splitFeeSchedule.SplitterDistance = 308
        Me.splitFeeSchedule.TabIndex = 10
        '
        'flxFeeScheduleDetails
        '
        Me.flxFeeScheduleDetails.AllowUserToAddRows = False
        Me.flxFeeScheduleDetails.AllowUserToDeleteRows = False
        Me.flxFeeScheduleDetails.AllowUserToOrderColumns = True
        Me.flxFeeScheduleDetails.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.flxFeeScheduleDetails.Cursor = System.Windows.Forms.Cursors.Default
        Me.flxFeeScheduleDetails.Dock = System.Windows.Forms.DockStyle.Fill
        Me.flxFeeScheduleDetails.Location = New System.Drawing.Point(0, 0)
        Me.flxFeeScheduleDetails.Name = "flxFeeScheduleDetails"
        Me.flxFeeScheduleDetails.ReadOnly = True
        Me.flxFeeScheduleDetails.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.flxFeeScheduleDetails.Size = New System.Drawing.Size(308, 170)
        Me.flxFeeScheduleDetails.TabIndex = 0
        '
        'LayoutControlFeeScheduleDetails
        '
        Me.LayoutControlFeeScheduleDetails.Controls.Add(Me.lupPOS)
        Me.LayoutControlFeeScheduleDetails.Controls.Add(Me.lupTransactionCode)
        Me.LayoutControlFeeScheduleDetails.Controls.Add(Me.txtCPT)
        Me.LayoutControlFeeScheduleDetails.Controls.Add(Me.txtRevenueCode)
        Me.LayoutControlFeeScheduleDetails.Controls.Add(Me.txtM1)
        Me.LayoutControlFeeScheduleDetails.Controls.Add(Me.txtM2)
        Me.LayoutControlFeeScheduleDetails.Controls.Add(Me.txtM3)
        Me.LayoutControlFeeScheduleDetails.Controls.Add(Me.txtM4)
        Me.LayoutControlFeeScheduleDetails.Controls.Add(Me.txtCharge)
        Me.LayoutControlFeeScheduleDetails.Controls.Add(Me.txtCoPay)
        Me.LayoutControlFeeScheduleDetails.Controls.Add(Me.txtExpected)
        Me.LayoutControlFeeScheduleDetails.Controls.Add(Me.cmdFSDCancel)
        Me.LayoutControlFeeScheduleDetails.Controls.Add(Me.cmdFSDOK)
        Me.LayoutControlFeeScheduleDetails.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutControlFeeScheduleDetails.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlFeeScheduleDetails.Name = "LayoutControlFeeScheduleDetails"
        Me.LayoutControlFeeScheduleDetails.Root = Me.LayoutControlGroupFeeScheduleDetails
        Me.LayoutControlFeeScheduleDetails.Size = New System.Drawing.Size(616, 170)
        Me.LayoutControlFeeScheduleDetails.TabIndex = 0
        Me.LayoutControlFeeScheduleDetails.Text = "Fee Schedule Details"
        '
        'lupPOS
        '
        Me.lupPOS.Location = New System.Drawing.Point(100, 252)
        Me.lupPOS.Name = "lupPOS"
        Me.lupPOS.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.lupPOS.Properties.NullText = ""
        Me.lupPOS.Size = New System.Drawing.Size(487, 20)
        Me.lupPOS.StyleController = Me.LayoutControlFeeScheduleDetails
        Me.lupPOS.TabIndex = 14
        '
        'lupTransactionCode
        '
        Me.lupTransactionCode.Location = New System.Drawing.Point(100, 12)
        Me.lupTransactionCode.Name = "lupTransactionCode"
        Me.lupTransactionCode.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.lupTransactionCode.Properties.NullText = ""
        Me.lupTransactionCode.Size = New System.Drawing.Size(487, 20)
        Me.lupTransactionCode.StyleController = Me.LayoutControlFeeScheduleDetails
        Me.lupTransactionCode.TabIndex = 8
        '
        'txtCPT
        '
        Me.txtCPT.Location = New System.Drawing.Point(100, 36)
        Me.txtCPT.Name = "txtCPT"
        Me.txtCPT.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCPT.Properties.MaxLength = 5
        Me.txtCPT.Size = New System.Drawing.Size(487, 20)
        Me.txtCPT.StyleController = Me.LayoutControlFeeScheduleDetails
        Me.txtCPT.TabIndex = 4
        '
        'txtRevenueCode
        '
        Me.txtRevenueCode.Location = New System.Drawing.Point(100, 60)
        Me.txtRevenueCode.Name = "txtRevenueCode"
        Me.txtRevenueCode.Properties.MaxLength = 4
        Me.txtRevenueCode.Size = New System.Drawing.Size(487, 20)
        Me.txtRevenueCode.StyleController = Me.LayoutControlFeeScheduleDetails
        Me.txtRevenueCode.TabIndex = 5
        '
        'txtM1
        '
        Me.txtM1.Location = New System.Drawing.Point(100, 84)
        Me.txtM1.Name = "txtM1"
        Me.txtM1.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtM1.Properties.MaxLength = 2
        Me.txtM1.Size = New System.Drawing.Size(487, 20)
        Me.txtM1.StyleController = Me.LayoutControlFeeScheduleDetails
        Me.txtM1.TabIndex = 6
        '
        'txtM2
        '
        Me.txtM2.Location = New System.Drawing.Point(100, 108)
        Me.txtM2.Name = "txtM2"
        Me.txtM2.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtM2.Properties.MaxLength = 2
        Me.txtM2.Size = New System.Drawing.Size(487, 20)
        Me.txtM2.StyleController = Me.LayoutControlFeeScheduleDetails
        Me.txtM2.TabIndex = 7
        '
        'txtM3
        '
        Me.txtM3.Location = New System.Drawing.Point(100, 132)
        Me.txtM3.Name = "txtM3"
        Me.txtM3.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtM3.Properties.MaxLength = 2
        Me.txtM3.Size = New System.Drawing.Size(487, 20)
        Me.txtM3.StyleController = Me.LayoutControlFeeScheduleDetails
        Me.txtM3.TabIndex = 9
        '
        'txtM4
        '
        Me.txtM4.Location = New System.Drawing.Point(100, 156)
        Me.txtM4.Name = "txtM4"
        Me.txtM4.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtM4.Properties.MaxLength = 2
        Me.txtM4.Size = New System.Drawing.Size(487, 20)
        Me.txtM4.StyleController = Me.LayoutControlFeeScheduleDetails
        Me.txtM4.TabIndex = 10
        '
        'txtCharge
        '
        Me.txtCharge.Location = New System.Drawing.Point(100, 180)
        Me.txtCharge.Name = "txtCharge"
        Me.txtCharge.Properties.MaskSettings.Set("MaskManagerType", GetType(DevExpress.Data.Mask.NumericMaskManager))
        Me.txtCharge.Properties.MaskSettings.Set("mask", "c")
        Me.txtCharge.Size = New System.Drawing.Size(487, 20)
        Me.txtCharge.StyleController = Me.LayoutControlFeeScheduleDetails
        Me.txtCharge.TabIndex = 11
        '
        'txtCoPay
        '
        Me.txtCoPay.Location = New System.Drawing.Point(100, 204)
        Me.txtCoPay.Name = "txtCoPay"
        Me.txtCoPay.Properties.MaskSettings.Set("MaskManagerType", GetType(DevExpress.Data.Mask.NumericMaskManager))
        Me.txtCoPay.Properties.MaskSettings.Set("mask", "c")
        Me.txtCoPay.Size = New System.Drawing.Size(487, 20)
        Me.txtCoPay.StyleController = Me.LayoutControlFeeScheduleDetails
        Me.txtCoPay.TabIndex = 12
        '
        'txtExpected
        '
        Me.txtExpected.Location = New System.Drawing.Point(100, 228)
        Me.txtExpected.Name = "txtExpected"
        Me.txtExpected.Properties.MaskSettings.Set("MaskManagerType", GetType(DevExpress.Data.Mask.NumericMaskManager))
        Me.txtExpected.Properties.MaskSettings.Set("mask", "c")
        Me.txtExpected.Size = New System.Drawing.Size(487, 20)
        Me.txtExpected.StyleController = Me.LayoutControlFeeScheduleDetails
        Me.txtExpected.TabIndex = 13
        '
        'cmdFSDCancel
        '
        Me.cmdFSDCancel.Location = New System.Drawing.Point(12, 276)
        Me.cmdFSDCancel.Name = "cmdFSDCancel"
        Me.cmdFSDCancel.Size = New System.Drawing.Size(285, 22)
        Me.cmdFSDCancel.StyleController = Me.LayoutControlFeeScheduleDetails
        Me.cmdFSDCancel.TabIndex = 15
        Me.cmdFSDCancel.Text = "Cancel"
        '
        'cmdFSDOK
        '
        Me.cmdFSDOK.Location = New System.Drawing.Point(301, 276)
        Me.cmdFSDOK.Name = "cmdFSDOK"
        Me.cmdFSDOK.Size = New System.Drawing.Size(286, 22)
        Me.cmdFSDOK.StyleController = Me.LayoutControlFeeScheduleDetails
        Me.cmdFSDOK.TabIndex = 16
        Me.cmdFSDOK.Text = "OK"
        '
        'LayoutControlGroupFeeScheduleDetails
        '
        Me.LayoutControlGroupFeeScheduleDetails.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroupFeeScheduleDetails.GroupBordersVisible = False
        Me.LayoutControlGroupFeeScheduleDetails.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciCPT, Me.lciRevenueCode, Me.lciM2, Me.lciTransactionCode, Me.lciM4, Me.lciCoPay, Me.lciPOS, Me.LayoutControlItem12, Me.LayoutControlItem13, Me.lciM1, Me.lciM3, Me.lciCharge, Me.lciExpected, Me.EmptySpaceItem1})
        Me.LayoutControlGroupFeeScheduleDetails.Name = "LayoutControlGroupFeeScheduleDetails"
        Me.LayoutControlGroupFeeScheduleDetails.Size = New System.Drawing.Size(599, 320)
        Me.LayoutControlGroupFeeScheduleDetails.TextVisible = False
        '
        'lciCPT
        '
        Me.lciCPT.Control = Me.txtCPT
        Me.lciCPT.Location = New System.Drawing.Point(0, 24)
        Me.lciCPT.Name = "lciCPT"
        Me.lciCPT.Size = New System.Drawing.Size(579, 24)
        Me.lciCPT.Text = "CPT"
        Me.lciCPT.TextSize = New System.Drawing.Size(84, 13)
        '
        'lciRevenueCode
        '
        Me.lciRevenueCode.Control = Me.txtRevenueCode
        Me.lciRevenueCode.Location = New System.Drawing.Point(0, 48)
        Me.lciRevenueCode.Name = "lciRevenueCode"
        Me.lciRevenueCode.Size = New System.Drawing.Size(579, 24)
        Me.lciRevenueCode.Text = "Revenue Code"
        Me.lciRevenueCode.TextSize = New System.Drawing.Size(84, 13)
        '
        'lciM2
        '
        Me.lciM2.Control = Me.txtM2
        Me.lciM2.Location = New System.Drawing.Point(0, 96)
        Me.lciM2.Name = "lciM2"
        Me.lciM2.Size = New System.Drawing.Size(579, 24)
        Me.lciM2.Text = "Modifier 2"
        Me.lciM2.TextSize = New System.Drawing.Size(84, 13)
        '
        'lciTransactionCode
        '
        Me.lciTransactionCode.Control = Me.lupTransactionCode
        Me.lciTransactionCode.Location = New System.Drawing.Point(0, 0)
        Me.lciTransactionCode.Name = "lciTransactionCode"
        Me.lciTransactionCode.Size = New System.Drawing.Size(579, 24)
        Me.lciTransactionCode.Text = "Transaction Code"
        Me.lciTransactionCode.TextSize = New System.Drawing.Size(84, 13)
        '
        'lciM4
        '
        Me.lciM4.Control = Me.txtM4
        Me.lciM4.Location = New System.Drawing.Point(0, 144)
        Me.lciM4.Name = "lciM4"
        Me.lciM4.Size = New System.Drawing.Size(579, 24)
        Me.lciM4.Text = "Modifier 4"
        Me.lciM4.TextSize = New System.Drawing.Size(84, 13)
        '
        'lciCoPay
        '
        Me.lciCoPay.Control = Me.txtCoPay
        Me.lciCoPay.Location = New System.Drawing.Point(0, 192)
        Me.lciCoPay.Name = "lciCoPay"
        Me.lciCoPay.Size = New System.Drawing.Size(579, 24)
        Me.lciCoPay.Text = "Co-Pay"
        Me.lciCoPay.TextSize = New System.Drawing.Size(84, 13)
        '
        'lciPOS
        '
        Me.lciPOS.Control = Me.lupPOS
        Me.lciPOS.Location = New System.Drawing.Point(0, 240)
        Me.lciPOS.Name = "lciPOS"
        Me.lciPOS.Size = New System.Drawing.Size(579, 24)
        Me.lciPOS.Text = "Place of Service"
        Me.lciPOS.TextSize = New System.Drawing.Size(84, 13)
        '
        'LayoutControlItem12
        '
        Me.LayoutControlItem12.Control = Me.cmdFSDCancel
        Me.LayoutControlItem12.Location = New System.Drawing.Point(0, 264)
        Me.LayoutControlItem12.Name = "LayoutControlItem12"
        Me.LayoutControlItem12.Size = New System.Drawing.Size(289, 26)
        Me.LayoutControlItem12.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem12.TextVisible = False
        '
        'LayoutControlItem13
        '
        Me.LayoutControlItem13.Control = Me.cmdFSDOK
        Me.LayoutControlItem13.Location = New System.Drawing.Point(289, 264)
        Me.LayoutControlItem13.Name = "LayoutControlItem13"
        Me.LayoutControlItem13.Size = New System.Drawing.Size(290, 26)
        Me.LayoutControlItem13.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem13.TextVisible = False
        '
        'lciM1
        '
        Me.lciM1.Control = Me.txtM1
        Me.lciM1.Location = New System.Drawing.Point(0, 72)
        Me.lciM1.Name = "lciM1"
        Me.lciM1.Size = New System.Drawing.Size(579, 24)
        Me.lciM1.Text = "Modifier 1"
        Me.lciM1.TextSize = New System.Drawing.Size(84, 13)
        '
        'lciM3
        '
        Me.lciM3.Control = Me.txtM3
        Me.lciM3.Location = New System.Drawing.Point(0, 120)
        Me.lciM3.Name = "lciM3"
        Me.lciM3.Size = New System.Drawing.Size(579, 24)
        Me.lciM3.Text = "Modifier 3"
        Me.lciM3.TextSize = New System.Drawing.Size(84, 13)
        '
        'lciCharge
        '
        Me.lciCharge.Control = Me.txtCharge
        Me.lciCharge.Location = New System.Drawing.Point(0, 168)
        Me.lciCharge.Name = "lciCharge"
        Me.lciCharge.Size = New System.Drawing.Size(579, 24)
        Me.lciCharge.Text = "Charge"
        Me.lciCharge.TextSize = New System.Drawing.Size(84, 13)
        '
        'lciExpected
        '
        Me.lciExpected.Control = Me.txtExpected
        Me.lciExpected.Location = New System.Drawing.Point(0, 216)
        Me.lciExpected.Name = "lciExpected"
        Me.lciExpected.Size = New System.Drawing.Size(579, 24)
        Me.lciExpected.Text = "Expected"
        Me.lciExpected.TextSize = New System.Drawing.Size(84, 13)
        '
        'EmptySpaceItem1
        '
        Me.EmptySpaceItem1.AllowHotTrack = False
        Me.EmptySpaceItem1.Location = New System.Drawing.Point(0, 290)
        Me.EmptySpaceItem1.Name = "EmptySpaceItem1"
        Me.EmptySpaceItem1.Size = New System.Drawing.Size(579, 10)
        Me.EmptySpaceItem1.TextSize = New System.Drawing.Size(0, 0)
        '
        'splitDates
        '
        Me.splitDates.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.splitDates.Location = New System.Drawing.Point(24, 358)
        Me.splitDates.MaximumSize = New System.Drawing.Size(0, 100)
        Me.splitDates.MinimumSize = New System.Drawing.Size(0, 85)
        Me.splitDates.Name = "splitDates"
        Me.splitDates.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'splitDates.Panel1
        '
        Me.splitDates.Panel1.Controls.Add(Me.flxDates)
        '
        'splitDates.Panel2
        '
        Me.splitDates.Panel2.Controls.Add(Me.LayoutControlDateDetails)
        Me.splitDates.Size = New System.Drawing.Size(928, 85)
        Me.splitDates.SplitterDistance = 35
        Me.splitDates.TabIndex = 9
        '
        'flxDates
        '
        Me.flxDates.AllowUserToAddRows = False
        Me.flxDates.AllowUserToDeleteRows = False
        Me.flxDates.BackgroundColor = System.Drawing.SystemColors.ControlLight
        Me.flxDates.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.flxDates.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.flxDates.ColumnHeadersVisible = False
        Me.flxDates.Dock = System.Windows.Forms.DockStyle.Fill
        Me.flxDates.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.flxDates.Location = New System.Drawing.Point(0, 0)
        Me.flxDates.MinimumSize = New System.Drawing.Size(0, 35)
        Me.flxDates.Name = "flxDates"
        Me.flxDates.ReadOnly = True
        Me.flxDates.RowHeadersVisible = False
        Me.flxDates.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.flxDates.RowTemplate.Height = 44
        Me.flxDates.Size = New System.Drawing.Size(928, 35)
        Me.flxDates.TabIndex = 0
        '
        'LayoutControlDateDetails
        '
        Me.LayoutControlDateDetails.Controls.Add(Me.dteStart)
        Me.LayoutControlDateDetails.Controls.Add(Me.dteEnd)
        Me.LayoutControlDateDetails.Controls.Add(Me.cmdDateEditCancel)
        Me.LayoutControlDateDetails.Controls.Add(Me.cmdDateEditOK)
        Me.LayoutControlDateDetails.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutControlDateDetails.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlDateDetails.Name = "LayoutControlDateDetails"
        Me.LayoutControlDateDetails.Root = Me.LayoutControlGroup2
        Me.LayoutControlDateDetails.Size = New System.Drawing.Size(928, 46)
        Me.LayoutControlDateDetails.TabIndex = 0
        Me.LayoutControlDateDetails.Text = "LayoutControlDateDetails"
        '
        'dteStart
        '
        Me.dteStart.EditValue = Nothing
        Me.dteStart.Location = New System.Drawing.Point(112, 12)
        Me.dteStart.Name = "dteStart"
        Me.dteStart.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dteStart.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dteStart.Size = New System.Drawing.Size(179, 20)
        Me.dteStart.StyleController = Me.LayoutControlDateDetails
        Me.dteStart.TabIndex = 4
        '
        'dteEnd
        '
        Me.dteEnd.EditValue = Nothing
        Me.dteEnd.Location = New System.Drawing.Point(395, 12)
        Me.dteEnd.Name = "dteEnd"
        Me.dteEnd.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dteEnd.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dteEnd.Size = New System.Drawing.Size(150, 20)
        Me.dteEnd.StyleController = Me.LayoutControlDateDetails
        Me.dteEnd.TabIndex = 5
        '
        'cmdDateEditCancel
        '
        Me.cmdDateEditCancel.Location = New System.Drawing.Point(549, 12)
        Me.cmdDateEditCancel.Name = "cmdDateEditCancel"
        Me.cmdDateEditCancel.Size = New System.Drawing.Size(186, 22)
        Me.cmdDateEditCancel.StyleController = Me.LayoutControlDateDetails
        Me.cmdDateEditCancel.TabIndex = 6
        Me.cmdDateEditCancel.Text = "Cancel"
        '
        'cmdDateEditOK
        '
        Me.cmdDateEditOK.Location = New System.Drawing.Point(739, 12)
        Me.cmdDateEditOK.Name = "cmdDateEditOK"
        Me.cmdDateEditOK.Size = New System.Drawing.Size(177, 22)
        Me.cmdDateEditOK.StyleController = Me.LayoutControlDateDetails
        Me.cmdDateEditOK.TabIndex = 7
        Me.cmdDateEditOK.Text = "OK"
        '
        'LayoutControlGroup2
        '
        Me.LayoutControlGroup2.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup2.GroupBordersVisible = False
        Me.LayoutControlGroup2.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciStart, Me.lciEnd, Me.lciDateEditOk, Me.lciDateEditCancel})
        Me.LayoutControlGroup2.Name = "LayoutControlGroup2"
        Me.LayoutControlGroup2.Size = New System.Drawing.Size(928, 46)
        Me.LayoutControlGroup2.TextVisible = False
        '
        'lciStart
        '
        Me.lciStart.Control = Me.dteStart
        Me.lciStart.Location = New System.Drawing.Point(0, 0)
        Me.lciStart.Name = "lciStart"
        Me.lciStart.Size = New System.Drawing.Size(283, 26)
        Me.lciStart.Text = "Effective Start Date"
        Me.lciStart.TextSize = New System.Drawing.Size(96, 13)
        '
        'lciEnd
        '
        Me.lciEnd.Control = Me.dteEnd
        Me.lciEnd.Location = New System.Drawing.Point(283, 0)
        Me.lciEnd.Name = "lciEnd"
        Me.lciEnd.Size = New System.Drawing.Size(254, 26)
        Me.lciEnd.Text = "Effective End Date"
        Me.lciEnd.TextSize = New System.Drawing.Size(96, 13)
        '
        'lciDateEditOk
        '
        Me.lciDateEditOk.Control = Me.cmdDateEditOK
        Me.lciDateEditOk.Location = New System.Drawing.Point(727, 0)
        Me.lciDateEditOk.Name = "lciDateEditOk"
        Me.lciDateEditOk.Size = New System.Drawing.Size(181, 26)
        Me.lciDateEditOk.TextSize = New System.Drawing.Size(0, 0)
        Me.lciDateEditOk.TextVisible = False
        '
        'lciDateEditCancel
        '
        Me.lciDateEditCancel.Control = Me.cmdDateEditCancel
        Me.lciDateEditCancel.Location = New System.Drawing.Point(537, 0)
        Me.lciDateEditCancel.Name = "lciDateEditCancel"
        Me.lciDateEditCancel.Size = New System.Drawing.Size(190, 26)
        Me.lciDateEditCancel.TextSize = New System.Drawing.Size(0, 0)
        Me.lciDateEditCancel.TextVisible = False
        '
        'flxInsurances
        '
        Me.flxInsurances.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.flxInsurances.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colInsUID, Me.colInsSelect, Me.colInsQCode, Me.colInsName, Me.colInsAddress, Me.colInsCity, Me.colInsState, Me.colInsZip, Me.colInsFeeSchedule, Me.colInsOriginalFeeSchedule, Me.colInsOriginalFeeScheduleID, Me.colInsPayerID})
        Me.flxInsurances.Cursor = System.Windows.Forms.Cursors.Default
        Me.flxInsurances.Location = New System.Drawing.Point(24, 112)
        Me.flxInsurances.Name = "flxInsurances"
        Me.flxInsurances.RowHeadersWidth = 24
        Me.flxInsurances.Size = New System.Drawing.Size(928, 196)
        Me.flxInsurances.TabIndex = 1
        '
        'colInsUID
        '
        Me.colInsUID.HeaderText = "UID"
        Me.colInsUID.Name = "colInsUID"
        Me.colInsUID.Visible = False
        '
        'colInsSelect
        '
        Me.colInsSelect.HeaderText = "Select"
        Me.colInsSelect.Name = "colInsSelect"
        Me.colInsSelect.Width = 50
        '
        'colInsQCode
        '
        Me.colInsQCode.HeaderText = "Quick Code"
        Me.colInsQCode.Name = "colInsQCode"
        Me.colInsQCode.Width = 90
        '
        'colInsName
        '
        Me.colInsName.HeaderText = "Insurance Name"
        Me.colInsName.Name = "colInsName"
        Me.colInsName.Width = 140
        '
        'colInsAddress
        '
        Me.colInsAddress.HeaderText = "Address"
        Me.colInsAddress.Name = "colInsAddress"
        '
        'colInsCity
        '
        Me.colInsCity.HeaderText = "City"
        Me.colInsCity.Name = "colInsCity"
        '
        'colInsState
        '
        Me.colInsState.HeaderText = "State"
        Me.colInsState.Name = "colInsState"
        Me.colInsState.Width = 50
        '
        'colInsZip
        '
        Me.colInsZip.HeaderText = "Zip"
        Me.colInsZip.Name = "colInsZip"
        Me.colInsZip.Width = 50
        '
        'colInsFeeSchedule
        '
        Me.colInsFeeSchedule.HeaderText = "Fee Schedule"
        Me.colInsFeeSchedule.Name = "colInsFeeSchedule"
        '
        'colInsOriginalFeeSchedule
        '
        Me.colInsOriginalFeeSchedule.HeaderText = "Original Fee Schedule"
        Me.colInsOriginalFeeSchedule.Name = "colInsOriginalFeeSchedule"
        Me.colInsOriginalFeeSchedule.Visible = False
        '
        'colInsOriginalFeeScheduleID
        '
        Me.colInsOriginalFeeScheduleID.HeaderText = "Original Fee Schedule ID"
        Me.colInsOriginalFeeScheduleID.Name = "colInsOriginalFeeScheduleID"
        Me.colInsOriginalFeeScheduleID.Visible = False
        '
        'colInsPayerID
        '
        Me.colInsPayerID.HeaderText = "Payer ID"
        Me.colInsPayerID.Name = "colInsPayerID"
        '
        'txtFeeScheduleName
        '
        Me.txtFeeScheduleName.Location = New System.Drawing.Point(172, 44)
        Me.txtFeeScheduleName.Name = "txtFeeScheduleName"
        Me.txtFeeScheduleName.Size = New System.Drawing.Size(780, 20)
        Me.txtFeeScheduleName.StyleController = Me.LayoutControlFeeSchedules
        Me.txtFeeScheduleName.TabIndex = 2
        '
        'cboIncrease
        '
        Me.cboIncrease.EditValue = "Increase"
        Me.cboIncrease.Location = New System.Drawing.Point(184, 689)
        Me.cboIncrease.Name = "cboIncrease"
        Me.cboIncrease.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboIncrease.Properties.Items.AddRange(New Object() {"Increase", "Decrease"})
        Me.cboIncrease.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboIncrease.Size = New System.Drawing.Size(302, 20)
        Me.cboIncrease.StyleController = Me.LayoutControlFeeSchedules
        Me.cboIncrease.TabIndex = 11
        '
        'ckCharge
        '
        Me.ckCharge.Location = New System.Drawing.Point(490, 689)
        Me.ckCharge.Name = "ckCharge"
        Me.ckCharge.Properties.Caption = "the Charge"
        Me.ckCharge.Size = New System.Drawing.Size(141, 20)
        Me.ckCharge.StyleController = Me.LayoutControlFeeSchedules
        Me.ckCharge.TabIndex = 12
        '
        'ckExpected
        '
        Me.ckExpected.Location = New System.Drawing.Point(635, 689)
        Me.ckExpected.Name = "ckExpected"
        Me.ckExpected.Properties.Caption = "Expected"
        Me.ckExpected.Size = New System.Drawing.Size(160, 20)
        Me.ckExpected.StyleController = Me.LayoutControlFeeSchedules
        Me.ckExpected.TabIndex = 13
        '
        'ckCoPay
        '
        Me.ckCoPay.Location = New System.Drawing.Point(799, 689)
        Me.ckCoPay.Name = "ckCoPay"
        Me.ckCoPay.Properties.Caption = "the Co-Pay"
        Me.ckCoPay.Size = New System.Drawing.Size(141, 20)
        Me.ckCoPay.StyleController = Me.LayoutControlFeeSchedules
        Me.ckCoPay.TabIndex = 14
        '
        'spinAmount
        '
        Me.spinAmount.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.spinAmount.Location = New System.Drawing.Point(184, 713)
        Me.spinAmount.Name = "spinAmount"
        Me.spinAmount.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.spinAmount.Properties.MaskSettings.Set("mask", "n")
        Me.spinAmount.Properties.UseMaskAsDisplayFormat = True
        Me.spinAmount.Size = New System.Drawing.Size(302, 20)
        Me.spinAmount.StyleController = Me.LayoutControlFeeSchedules
        Me.spinAmount.TabIndex = 15
        '
        'txtCPTFrom
        '
        Me.txtCPTFrom.Location = New System.Drawing.Point(196, 769)
        Me.txtCPTFrom.Name = "txtCPTFrom"
        Me.txtCPTFrom.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCPTFrom.Properties.MaxLength = 5
        Me.txtCPTFrom.Size = New System.Drawing.Size(290, 20)
        Me.txtCPTFrom.StyleController = Me.LayoutControlFeeSchedules
        Me.txtCPTFrom.TabIndex = 18
        '
        'txtCPTTo
        '
        Me.txtCPTTo.Location = New System.Drawing.Point(638, 769)
        Me.txtCPTTo.Name = "txtCPTTo"
        Me.txtCPTTo.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCPTTo.Properties.MaxLength = 5
        Me.txtCPTTo.Size = New System.Drawing.Size(290, 20)
        Me.txtCPTTo.StyleController = Me.LayoutControlFeeSchedules
        Me.txtCPTTo.TabIndex = 19
        '
        'cmdRunUpdate
        '
        Me.cmdRunUpdate.Location = New System.Drawing.Point(36, 829)
        Me.cmdRunUpdate.Name = "cmdRunUpdate"
        Me.cmdRunUpdate.Size = New System.Drawing.Size(904, 22)
        Me.cmdRunUpdate.StyleController = Me.LayoutControlFeeSchedules
        Me.cmdRunUpdate.TabIndex = 22
        Me.cmdRunUpdate.Text = "Run Update Now"
        '
        'cboAmountPercent
        '
        Me.cboAmountPercent.EditValue = "Amount"
        Me.cboAmountPercent.Location = New System.Drawing.Point(638, 713)
        Me.cboAmountPercent.Name = "cboAmountPercent"
        Me.cboAmountPercent.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboAmountPercent.Properties.Items.AddRange(New Object() {"Amount", "Percentage"})
        Me.cboAmountPercent.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboAmountPercent.Size = New System.Drawing.Size(302, 20)
        Me.cboAmountPercent.StyleController = Me.LayoutControlFeeSchedules
        Me.cboAmountPercent.TabIndex = 23
        '
        'Root
        '
        Me.Root.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.Root.GroupBordersVisible = False
        Me.Root.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lcgFeeSchedule, Me.lcgName, Me.lcgInsurances, Me.lcgEffectiveDates})
        Me.Root.Name = "Root"
        Me.Root.Size = New System.Drawing.Size(976, 887)
        Me.Root.TextVisible = False
        '
        'lcgFeeSchedule
        '
        Me.lcgFeeSchedule.CustomHeaderButtons.AddRange(New DevExpress.XtraEditors.ButtonPanel.IBaseButton() {New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("Add Row", True, ButtonImageOptions1, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "", -1, True, Nothing, True, False, True, Nothing, -1), New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("Edit Row", True, ButtonImageOptions2, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "", -1, True, Nothing, True, False, True, Nothing, -1), New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("Delete Row", True, ButtonImageOptions3, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "", -1, True, Nothing, True, False, True, Nothing, -1), New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("Add Default Codes", True, ButtonImageOptions4, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "", -1, True, Nothing, True, False, True, Nothing, -1), New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("Copy Fee Schedule", True, ButtonImageOptions5, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "", -1, True, Nothing, True, False, True, Nothing, -1)})
        Me.lcgFeeSchedule.ExpandButtonVisible = True
        Me.lcgFeeSchedule.ExpandOnDoubleClick = True
        Me.lcgFeeSchedule.HeaderButtonsLocation = DevExpress.Utils.GroupElementLocation.AfterText
        Me.lcgFeeSchedule.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciSplitFeeSchedule, Me.lcgFeeScheduleUpdateTools})
        Me.lcgFeeSchedule.Location = New System.Drawing.Point(0, 437)
        Me.lcgFeeSchedule.Name = "lcgFeeSchedule"
        Me.lcgFeeSchedule.Size = New System.Drawing.Size(956, 430)
        Me.lcgFeeSchedule.Text = "Fee Schedule"
        '
        'lciSplitFeeSchedule
        '
        Me.lciSplitFeeSchedule.Control = Me.splitFeeSchedule
        Me.lciSplitFeeSchedule.Location = New System.Drawing.Point(0, 0)
        Me.lciSplitFeeSchedule.Name = "lciSplitFeeSchedule"
        Me.lciSplitFeeSchedule.Size = New System.Drawing.Size(932, 174)
        Me.lciSplitFeeSchedule.TextSize = New System.Drawing.Size(0, 0)
        Me.lciSplitFeeSchedule.TextVisible = False
        '
        'lcgFeeScheduleUpdateTools
        '
        Me.lcgFeeScheduleUpdateTools.ExpandButtonVisible = True
        Me.lcgFeeScheduleUpdateTools.ExpandOnDoubleClick = True
        Me.lcgFeeScheduleUpdateTools.HeaderButtonsLocation = DevExpress.Utils.GroupElementLocation.AfterText
        Me.lcgFeeScheduleUpdateTools.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciIncrease, Me.LayoutControlItem1, Me.LayoutControlItem2, Me.LayoutControlItem3, Me.lciAmount, Me.lcgLimit, Me.LayoutControlItem8, Me.lciAmountPercent})
        Me.lcgFeeScheduleUpdateTools.Location = New System.Drawing.Point(0, 174)
        Me.lcgFeeScheduleUpdateTools.Name = "lcgFeeScheduleUpdateTools"
        Me.lcgFeeScheduleUpdateTools.Size = New System.Drawing.Size(932, 210)
        Me.lcgFeeScheduleUpdateTools.Text = "Fee Schedule Update Tools"
        '
        'lciIncrease
        '
        Me.lciIncrease.Control = Me.cboIncrease
        Me.lciIncrease.Location = New System.Drawing.Point(0, 0)
        Me.lciIncrease.Name = "lciIncrease"
        Me.lciIncrease.Size = New System.Drawing.Size(454, 24)
        Me.lciIncrease.Text = "I would like to "
        Me.lciIncrease.TextSize = New System.Drawing.Size(144, 13)
        '
        'LayoutControlItem1
        '
        Me.LayoutControlItem1.Control = Me.ckCharge
        Me.LayoutControlItem1.Location = New System.Drawing.Point(454, 0)
        Me.LayoutControlItem1.Name = "LayoutControlItem1"
        Me.LayoutControlItem1.Size = New System.Drawing.Size(145, 24)
        Me.LayoutControlItem1.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem1.TextVisible = False
        '
        'LayoutControlItem2
        '
        Me.LayoutControlItem2.Control = Me.ckExpected
        Me.LayoutControlItem2.Location = New System.Drawing.Point(599, 0)
        Me.LayoutControlItem2.Name = "LayoutControlItem2"
        Me.LayoutControlItem2.Size = New System.Drawing.Size(164, 24)
        Me.LayoutControlItem2.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem2.TextVisible = False
        '
        'LayoutControlItem3
        '
        Me.LayoutControlItem3.Control = Me.ckCoPay
        Me.LayoutControlItem3.Location = New System.Drawing.Point(763, 0)
        Me.LayoutControlItem3.Name = "LayoutControlItem3"
        Me.LayoutControlItem3.Size = New System.Drawing.Size(145, 24)
        Me.LayoutControlItem3.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem3.TextVisible = False
        '
        'lciAmount
        '
        Me.lciAmount.Control = Me.spinAmount
        Me.lciAmount.Location = New System.Drawing.Point(0, 24)
        Me.lciAmount.Name = "lciAmount"
        Me.lciAmount.Size = New System.Drawing.Size(454, 24)
        Me.lciAmount.Text = "of the fee schedule above by "
        Me.lciAmount.TextSize = New System.Drawing.Size(144, 13)
        '
        'lcgLimit
        '
        Me.lcgLimit.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciCPTFrom, Me.lciCPTTo, Me.lciTCTo, Me.lciTCFrom})
        Me.lcgLimit.Location = New System.Drawing.Point(0, 48)
        Me.lcgLimit.Name = "lcgLimit"
        Me.lcgLimit.Size = New System.Drawing.Size(908, 92)
        Me.lcgLimit.Text = "Limit my Update to the Following Ranges"
        '
        'lciCPTFrom
        '
        Me.lciCPTFrom.Control = Me.txtCPTFrom
        Me.lciCPTFrom.Location = New System.Drawing.Point(0, 0)
        Me.lciCPTFrom.Name = "lciCPTFrom"
        Me.lciCPTFrom.Size = New System.Drawing.Size(442, 24)
        Me.lciCPTFrom.Text = "From CPT Code"
        Me.lciCPTFrom.TextSize = New System.Drawing.Size(144, 13)
        '
        'lciCPTTo
        '
        Me.lciCPTTo.Control = Me.txtCPTTo
        Me.lciCPTTo.Location = New System.Drawing.Point(442, 0)
        Me.lciCPTTo.Name = "lciCPTTo"
        Me.lciCPTTo.Size = New System.Drawing.Size(442, 24)
        Me.lciCPTTo.Text = "To CPT Code"
        Me.lciCPTTo.TextSize = New System.Drawing.Size(144, 13)
        '
        'lciTCTo
        '
        Me.lciTCTo.Control = Me.lupTCTo
        Me.lciTCTo.Location = New System.Drawing.Point(442, 24)
        Me.lciTCTo.Name = "lciTCTo"
        Me.lciTCTo.Size = New System.Drawing.Size(442, 24)
        Me.lciTCTo.Text = "To Transaction Code"
        Me.lciTCTo.TextSize = New System.Drawing.Size(144, 13)
        '
        'lciTCFrom
        '
        Me.lciTCFrom.Control = Me.lupTCFrom
        Me.lciTCFrom.Location = New System.Drawing.Point(0, 24)
        Me.lciTCFrom.Name = "lciTCFrom"
        Me.lciTCFrom.Size = New System.Drawing.Size(442, 24)
        Me.lciTCFrom.Text = "From Transaction Code"
        Me.lciTCFrom.TextSize = New System.Drawing.Size(144, 13)
        '
        'LayoutControlItem8
        '
        Me.LayoutControlItem8.Control = Me.cmdRunUpdate
        Me.LayoutControlItem8.Location = New System.Drawing.Point(0, 140)
        Me.LayoutControlItem8.Name = "LayoutControlItem8"
        Me.LayoutControlItem8.Size = New System.Drawing.Size(908, 26)
        Me.LayoutControlItem8.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem8.TextVisible = False
        '
        'lciAmountPercent
        '
        Me.lciAmountPercent.Control = Me.cboAmountPercent
        Me.lciAmountPercent.Location = New System.Drawing.Point(454, 24)
        Me.lciAmountPercent.Name = "lciAmountPercent"
        Me.lciAmountPercent.Size = New System.Drawing.Size(454, 24)
        Me.lciAmountPercent.Text = "Amount or Percent"
        Me.lciAmountPercent.TextSize = New System.Drawing.Size(144, 13)
        '
        'lcgName
        '
        Me.lcgName.ExpandButtonVisible = True
        Me.lcgName.ExpandOnDoubleClick = True
        Me.lcgName.HeaderButtonsLocation = DevExpress.Utils.GroupElementLocation.AfterText
        Me.lcgName.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciFeeScheduleName})
        Me.lcgName.Location = New System.Drawing.Point(0, 0)
        Me.lcgName.Name = "lcgName"
        Me.lcgName.Size = New System.Drawing.Size(956, 68)
        Me.lcgName.Text = "Name"
        '
        'lciFeeScheduleName
        '
        Me.lciFeeScheduleName.Control = Me.txtFeeScheduleName
        Me.lciFeeScheduleName.Location = New System.Drawing.Point(0, 0)
        Me.lciFeeScheduleName.Name = "lciFeeScheduleName"
        Me.lciFeeScheduleName.Size = New System.Drawing.Size(932, 24)
        Me.lciFeeScheduleName.Text = "Fee Schedule Name"
        Me.lciFeeScheduleName.TextSize = New System.Drawing.Size(144, 13)
        '
        'lcgInsurances
        '
        Me.lcgInsurances.ExpandButtonVisible = True
        Me.lcgInsurances.ExpandOnDoubleClick = True
        Me.lcgInsurances.HeaderButtonsLocation = DevExpress.Utils.GroupElementLocation.AfterText
        Me.lcgInsurances.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciInsurances})
        Me.lcgInsurances.Location = New System.Drawing.Point(0, 68)
        Me.lcgInsurances.Name = "lcgInsurances"
        Me.lcgInsurances.Size = New System.Drawing.Size(956, 244)
        Me.lcgInsurances.Text = "Insurance Companies that use this Fee Schedule"
        '
        'lciInsurances
        '
        Me.lciInsurances.Control = Me.flxInsurances
        Me.lciInsurances.Location = New System.Drawing.Point(0, 0)
        Me.lciInsurances.MinSize = New System.Drawing.Size(104, 200)
        Me.lciInsurances.Name = "lciInsurances"
        Me.lciInsurances.Size = New System.Drawing.Size(932, 200)
        Me.lciInsurances.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.lciInsurances.TextSize = New System.Drawing.Size(0, 0)
        Me.lciInsurances.TextVisible = False
        '
        'lcgEffectiveDates
        '
        Me.lcgEffectiveDates.CustomHeaderButtons.AddRange(New DevExpress.XtraEditors.ButtonPanel.IBaseButton() {New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("Add", True, ButtonImageOptions6, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "", -1, True, Nothing, True, False, True, Nothing, -1), New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("Edit", True, ButtonImageOptions7, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "", -1, True, Nothing, True, False, True, Nothing, -1), New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("Delete", True, ButtonImageOptions8, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "", -1, True, Nothing, True, False, True, Nothing, -1)})
        Me.lcgEffectiveDates.ExpandButtonVisible = True
        Me.lcgEffectiveDates.HeaderButtonsLocation = DevExpress.Utils.GroupElementLocation.AfterText
        Me.lcgEffectiveDates.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciDateSplit})
        Me.lcgEffectiveDates.Location = New System.Drawing.Point(0, 312)
        Me.lcgEffectiveDates.Name = "lcgEffectiveDates"
        Me.lcgEffectiveDates.Size = New System.Drawing.Size(956, 125)
        Me.lcgEffectiveDates.Text = "Effective Dates"
        '
        'lciDateSplit
        '
        Me.lciDateSplit.Control = Me.splitDates
        Me.lciDateSplit.Location = New System.Drawing.Point(0, 0)
        Me.lciDateSplit.MaxSize = New System.Drawing.Size(0, 89)
        Me.lciDateSplit.MinSize = New System.Drawing.Size(24, 24)
        Me.lciDateSplit.Name = "lciDateSplit"
        Me.lciDateSplit.Size = New System.Drawing.Size(932, 79)
        Me.lciDateSplit.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.lciDateSplit.TextSize = New System.Drawing.Size(0, 0)
        Me.lciDateSplit.TextVisible = False
        '
        'tbrTop
        '
        Me.tbrTop.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmdFirst, Me.cmdPrevious, Me.txtQCode, Me.cmdLayout, Me.cmdSave, Me.cmdNext, Me.cmdLast, Me.ToolStripSeparator1, Me.cmdLookup, Me.cmdDelete, Me.cmdAdd})
        Me.tbrTop.Location = New System.Drawing.Point(0, 0)
        Me.tbrTop.Name = "tbrTop"
        Me.tbrTop.Size = New System.Drawing.Size(976, 25)
        Me.tbrTop.TabIndex = 2
        Me.tbrTop.TabStop = True
        Me.tbrTop.Text = "ToolStrip1"
        '
        'cmdFirst
        '
        Me.cmdFirst.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.cmdFirst.Image = CType(resources.GetObject("cmdFirst.Image"), System.Drawing.Image)
        Me.cmdFirst.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdFirst.Name = "cmdFirst"
        Me.cmdFirst.Size = New System.Drawing.Size(23, 22)
        Me.cmdFirst.Text = "|<"
        '
        'cmdPrevious
        '
        Me.cmdPrevious.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.cmdPrevious.Image = CType(resources.GetObject("cmdPrevious.Image"), System.Drawing.Image)
        Me.cmdPrevious.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdPrevious.Name = "cmdPrevious"
        Me.cmdPrevious.Size = New System.Drawing.Size(23, 22)
        Me.cmdPrevious.Text = "<"
        '
        'txtQCode
        '
        Me.txtQCode.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtQCode.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtQCode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtQCode.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.txtQCode.Name = "txtQCode"
        Me.txtQCode.Size = New System.Drawing.Size(100, 25)
        '
        'cmdLayout
        '
        Me.cmdLayout.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.cmdLayout.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.cmdLayout.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuCustomizeLayout, Me.mnuSaveLayout, Me.mnuLoadLayout, Me.ToolStripSeparator5})
        Me.cmdLayout.Image = My.Resources.Resources.design2
        Me.cmdLayout.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdLayout.Name = "cmdLayout"
        Me.cmdLayout.Size = New System.Drawing.Size(29, 22)
        Me.cmdLayout.Text = "Layout"
        '
        'mnuCustomizeLayout
        '
        Me.mnuCustomizeLayout.Name = "mnuCustomizeLayout"
        Me.mnuCustomizeLayout.Size = New System.Drawing.Size(169, 22)
        Me.mnuCustomizeLayout.Text = "Customize Layout"
        '
        'mnuSaveLayout
        '
        Me.mnuSaveLayout.Name = "mnuSaveLayout"
        Me.mnuSaveLayout.Size = New System.Drawing.Size(169, 22)
        Me.mnuSaveLayout.Text = "Save Layout"
        '
        'mnuLoadLayout
        '
        Me.mnuLoadLayout.Name = "mnuLoadLayout"
        Me.mnuLoadLayout.Size = New System.Drawing.Size(169, 22)
        Me.mnuLoadLayout.Text = "Load Layout"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(166, 6)
        '
        'cmdSave
        '
        Me.cmdSave.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.cmdSave.Enabled = False
        Me.cmdSave.Image = CType(resources.GetObject("cmdSave.Image"), System.Drawing.Image)
        Me.cmdSave.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(51, 22)
        Me.cmdSave.Text = "&Save"
        '
        'cmdNext
        '
        Me.cmdNext.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.cmdNext.Image = CType(resources.GetObject("cmdNext.Image"), System.Drawing.Image)
        Me.cmdNext.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdNext.Name = "cmdNext"
        Me.cmdNext.Size = New System.Drawing.Size(23, 22)
        Me.cmdNext.Text = ">"
        '
        'cmdLast
        '
        Me.cmdLast.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.cmdLast.Image = CType(resources.GetObject("cmdLast.Image"), System.Drawing.Image)
        Me.cmdLast.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdLast.Name = "cmdLast"
        Me.cmdLast.Size = New System.Drawing.Size(23, 22)
        Me.cmdLast.Text = ">|"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'cmdLookup
        '
        Me.cmdLookup.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.cmdLookup.Image = My.Resources.Resources.lookup
        Me.cmdLookup.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdLookup.Name = "cmdLookup"
        Me.cmdLookup.Size = New System.Drawing.Size(23, 22)
        Me.cmdLookup.Text = "ToolStripButton3"
        '
        'cmdDelete
        '
        Me.cmdDelete.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.cmdDelete.Image = My.Resources.Resources.delete
        Me.cmdDelete.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdDelete.Name = "cmdDelete"
        Me.cmdDelete.Size = New System.Drawing.Size(60, 22)
        Me.cmdDelete.Text = "&Delete"
        '
        'cmdAdd
        '
        Me.cmdAdd.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.cmdAdd.Image = My.Resources.Resources.add
        Me.cmdAdd.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdAdd.Name = "cmdAdd"
        Me.cmdAdd.Size = New System.Drawing.Size(49, 22)
        Me.cmdAdd.Text = "&Add"
        '
        'frmFeeSchedules
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(976, 912)
        Me.Controls.Add(Me.LayoutControlFeeSchedules)
        Me.Controls.Add(Me.tbrTop)
        Me.Name = "frmFeeSchedules"
        Me.Text = "Fee Schedules"
        CType(Me.LayoutControlFeeSchedules, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControlFeeSchedules.ResumeLayout(False)
        CType(Me.lupTCTo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lupTCFrom.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.splitFeeSchedule.Panel1.ResumeLayout(False)
        Me.splitFeeSchedule.Panel2.ResumeLayout(False)
        CType(Me.splitFeeSchedule, System.ComponentModel.ISupportInitialize).EndInit()
        Me.splitFeeSchedule.ResumeLayout(False)
        CType(Me.flxFeeScheduleDetails, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlFeeScheduleDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControlFeeScheduleDetails.ResumeLayout(False)
        CType(Me.lupPOS.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lupTransactionCode.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCPT.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtRevenueCode.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtM1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtM2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtM3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtM4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCharge.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCoPay.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtExpected.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroupFeeScheduleDetails, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciCPT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciRevenueCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciM2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciTransactionCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciM4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciCoPay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciPOS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciM1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciM3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciCharge, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciExpected, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.splitDates.Panel1.ResumeLayout(False)
        Me.splitDates.Panel2.ResumeLayout(False)
        CType(Me.splitDates, System.ComponentModel.ISupportInitialize).EndInit()
        Me.splitDates.ResumeLayout(False)
        CType(Me.flxDates, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlDateDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControlDateDetails.ResumeLayout(False)
        CType(Me.dteStart.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dteStart.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dteEnd.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dteEnd.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciStart, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciEnd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciDateEditOk, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciDateEditCancel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.flxInsurances, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFeeScheduleName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboIncrease.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ckCharge.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ckExpected.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ckCoPay.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spinAmount.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCPTFrom.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCPTTo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboAmountPercent.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Root, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcgFeeSchedule, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciSplitFeeSchedule, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcgFeeScheduleUpdateTools, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciIncrease, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcgLimit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciCPTFrom, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciCPTTo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciTCTo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciTCFrom, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciAmountPercent, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcgName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciFeeScheduleName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcgInsurances, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciInsurances, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcgEffectiveDates, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciDateSplit, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tbrTop.ResumeLayout(False)
        Me.tbrTop.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
