Partial Class frmInsurance
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim ButtonsPanelControl1 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmInsurance))
        Me.tbrPatients = New System.Windows.Forms.ToolStrip()
        Me.txtQCode = New System.Windows.Forms.ToolStripTextBox()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.layoutControlInsurance = New DevExpress.XtraLayout.LayoutControl()
        Me.flxPlanParticipatingProviders = New System.Windows.Forms.DataGridView()
        Me.colPPPUID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colPPPSelect = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.colPPPQCode = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colPPPName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.flxPlans = New System.Windows.Forms.DataGridView()
        Me.colPlanUID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colPlanName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colPlanParticipating = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colPlanSelectPP = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.colPlanProviderUIDs = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.lcgInsurance = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.lcgReceiver = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.lcgPlans = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.lciPlans = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciPlanParticipatingProviders = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lcgCategories = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.lcgPrintedClaims = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.SimpleLabelItem1 = New DevExpress.XtraLayout.SimpleLabelItem()
        Me.SimpleLabelItem2 = New DevExpress.XtraLayout.SimpleLabelItem()
        Me.EmptySpaceItem1 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.sluXmit3 = New DevExpress.XtraEditors.SearchLookUpEdit()
        Me.GridView6 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.sluXmit2 = New DevExpress.XtraEditors.SearchLookUpEdit()
        Me.GridView5 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.sluXmit1 = New DevExpress.XtraEditors.SearchLookUpEdit()
        Me.GridView4 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.sluDefaultReport3 = New DevExpress.XtraEditors.SearchLookUpEdit()
        Me.SearchLookUpEdit2View = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.sluDefaultReport2 = New DevExpress.XtraEditors.SearchLookUpEdit()
        Me.GridView3 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.sluDefaultReport1 = New DevExpress.XtraEditors.SearchLookUpEdit()
        Me.GridView2 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.lupEligConnection = New DevExpress.XtraEditors.LookUpEdit()
        Me.lupClaimConnection = New DevExpress.XtraEditors.LookUpEdit()
        Me.txtGroupName = New DevExpress.XtraEditors.TextEdit()
        Me.lupInsType = New DevExpress.XtraEditors.SearchLookUpEdit()
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.txtInsAppealDays = New DevExpress.XtraEditors.TextEdit()
        Me.txtInsTimelyFilingDays = New DevExpress.XtraEditors.TextEdit()
        Me.lupFeeSchedule = New DevExpress.XtraEditors.SearchLookUpEdit()
        Me.SearchLookUpEdit1View = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.txtInsName = New DevExpress.XtraEditors.TextEdit()
        Me.txtInsAddress1 = New DevExpress.XtraEditors.TextEdit()
        Me.txtInsAddress2 = New DevExpress.XtraEditors.TextEdit()
        Me.txtInsCity = New DevExpress.XtraEditors.TextEdit()
        Me.txtInsState = New DevExpress.XtraEditors.TextEdit()
        Me.txtInsZip = New DevExpress.XtraEditors.TextEdit()
        Me.txtInsPhone = New DevExpress.XtraEditors.TextEdit()
        Me.txtInsFax = New DevExpress.XtraEditors.TextEdit()
        Me.txtInsEmail = New DevExpress.XtraEditors.TextEdit()
        Me.lupInsCat1 = New DevExpress.XtraEditors.SearchLookUpEdit()
        Me.SearchLookUpEdit1View1 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.lupInsCat2 = New DevExpress.XtraEditors.SearchLookUpEdit()
        Me.SearchLookUpEdit1View2 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.lupInsCat3 = New DevExpress.XtraEditors.SearchLookUpEdit()
        Me.SearchLookUpEdit1View3 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.chkInactive = New DevExpress.XtraEditors.CheckEdit()
        Me.lupRTEligConnection = New DevExpress.XtraEditors.LookUpEdit()
        Me.txtPayerID = New DevExpress.XtraEditors.ButtonEdit()
        Me.txtEliPayerID = New DevExpress.XtraEditors.ButtonEdit()
        Me.txtRTPayerID = New DevExpress.XtraEditors.ButtonEdit()
        Me.lciInsuranceName = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem3 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem6 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem8 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciClaimConnection = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciEigConnection = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciRTEigConnection = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciPayerID = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciRTPayerID = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciEliPayerID = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem2 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem4 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem5 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem7 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciFeeScheduleType1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciFeeScheduleType2 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciFeeScheduleType3 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciInactive = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciFeeSchedule = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciTimelyFilingDays = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciAppealDays = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciInsType = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciGroupName = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciDefaultReport1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciDefaultReport2 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciDefaultReport3 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciXmit2 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciXmit3 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciXmit1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.cmdFirst = New System.Windows.Forms.ToolStripButton()
        Me.cmdPrevious = New System.Windows.Forms.ToolStripButton()
        Me.cmdLayout = New System.Windows.Forms.ToolStripDropDownButton()
        Me.mnuCustomizeLayout = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSaveLayout = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuLoadLayout = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmdSave = New System.Windows.Forms.ToolStripButton()
        Me.cmdNext = New System.Windows.Forms.ToolStripButton()
        Me.cmdLast = New System.Windows.Forms.ToolStripButton()
        Me.cmdLookup = New System.Windows.Forms.ToolStripButton()
        Me.cmdDelete = New System.Windows.Forms.ToolStripButton()
        Me.cmdAdd = New System.Windows.Forms.ToolStripButton()
        Me.tbrPatients.SuspendLayout()
        CType(Me.layoutControlInsurance, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.layoutControlInsurance.SuspendLayout()
        CType(Me.flxPlanParticipatingProviders, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.flxPlans, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcgInsurance, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcgReceiver, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcgPlans, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciPlans, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciPlanParticipatingProviders, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcgCategories, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcgPrintedClaims, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SimpleLabelItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SimpleLabelItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sluXmit3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sluXmit2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sluXmit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sluDefaultReport3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SearchLookUpEdit2View, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sluDefaultReport2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sluDefaultReport1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lupEligConnection.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lupClaimConnection.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtGroupName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lupInsType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtInsAppealDays.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtInsTimelyFilingDays.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lupFeeSchedule.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SearchLookUpEdit1View, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtInsName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtInsAddress1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtInsAddress2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtInsCity.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtInsState.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtInsZip.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtInsPhone.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtInsFax.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtInsEmail.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lupInsCat1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SearchLookUpEdit1View1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lupInsCat2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SearchLookUpEdit1View2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lupInsCat3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SearchLookUpEdit1View3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkInactive.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lupRTEligConnection.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPayerID.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEliPayerID.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRTPayerID.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciInsuranceName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciClaimConnection, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciEigConnection, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciRTEigConnection, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciPayerID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciRTPayerID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciEliPayerID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciFeeScheduleType1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciFeeScheduleType2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciFeeScheduleType3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciInactive, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciFeeSchedule, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciTimelyFilingDays, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciAppealDays, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciInsType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciGroupName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciDefaultReport1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciDefaultReport2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciDefaultReport3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciXmit2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciXmit3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciXmit1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tbrPatients
        '
        Me.tbrPatients.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmdFirst, Me.cmdPrevious, Me.txtQCode, Me.cmdLayout, Me.cmdSave, Me.cmdNext, Me.cmdLast, Me.ToolStripSeparator1, Me.cmdLookup, Me.cmdDelete, Me.cmdAdd})
        Me.tbrPatients.Location = New System.Drawing.Point(0, 0)
        Me.tbrPatients.Name = "tbrPatients"
        Me.tbrPatients.Size = New System.Drawing.Size(969, 25)
        Me.tbrPatients.TabIndex = 1
        Me.tbrPatients.Text = "ToolStrip1"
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
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'layoutControlInsurance
        '
        Me.layoutControlInsurance.Controls.Add(Me.sluXmit3)
        Me.layoutControlInsurance.Controls.Add(Me.sluXmit2)
        Me.layoutControlInsurance.Controls.Add(Me.sluXmit1)
        Me.layoutControlInsurance.Controls.Add(Me.sluDefaultReport3)
        Me.layoutControlInsurance.Controls.Add(Me.sluDefaultReport2)
        Me.layoutControlInsurance.Controls.Add(Me.sluDefaultReport1)
        Me.layoutControlInsurance.Controls.Add(Me.flxPlanParticipatingProviders)
        Me.layoutControlInsurance.Controls.Add(Me.flxPlans)
        Me.layoutControlInsurance.Controls.Add(Me.lupEligConnection)
        Me.layoutControlInsurance.Controls.Add(Me.lupClaimConnection)
        Me.layoutControlInsurance.Controls.Add(Me.txtGroupName)
        Me.layoutControlInsurance.Controls.Add(Me.lupInsType)
        Me.layoutControlInsurance.Controls.Add(Me.txtInsAppealDays)
        Me.layoutControlInsurance.Controls.Add(Me.txtInsTimelyFilingDays)
        Me.layoutControlInsurance.Controls.Add(Me.lupFeeSchedule)
        Me.layoutControlInsurance.Controls.Add(Me.txtInsName)
        Me.layoutControlInsurance.Controls.Add(Me.txtInsAddress1)
        Me.layoutControlInsurance.Controls.Add(Me.txtInsAddress2)
        Me.layoutControlInsurance.Controls.Add(Me.txtInsCity)
        Me.layoutControlInsurance.Controls.Add(Me.txtInsState)
        Me.layoutControlInsurance.Controls.Add(Me.txtInsZip)
        Me.layoutControlInsurance.Controls.Add(Me.txtInsPhone)
        Me.layoutControlInsurance.Controls.Add(Me.txtInsFax)
        Me.layoutControlInsurance.Controls.Add(Me.txtInsEmail)
        Me.layoutControlInsurance.Controls.Add(Me.lupInsCat1)
        Me.layoutControlInsurance.Controls.Add(Me.lupInsCat2)
        Me.layoutControlInsurance.Controls.Add(Me.lupInsCat3)
        Me.layoutControlInsurance.Controls.Add(Me.chkInactive)
        Me.layoutControlInsurance.Controls.Add(Me.lupRTEligConnection)
        Me.layoutControlInsurance.Controls.Add(Me.txtPayerID)
        Me.layoutControlInsurance.Controls.Add(Me.txtEliPayerID)
        Me.layoutControlInsurance.Controls.Add(Me.txtRTPayerID)
        Me.layoutControlInsurance.Dock = System.Windows.Forms.DockStyle.Fill
        Me.layoutControlInsurance.Location = New System.Drawing.Point(0, 25)
        Me.layoutControlInsurance.Name = "layoutControlInsurance"
        Me.layoutControlInsurance.Root = Me.lcgInsurance
        Me.layoutControlInsurance.Size = New System.Drawing.Size(969, 874)
        Me.layoutControlInsurance.TabIndex = 2
        Me.layoutControlInsurance.Text = "LayoutControl1"
        '
        'flxPlanParticipatingProviders
        '
        Me.flxPlanParticipatingProviders.AllowUserToAddRows = False
        Me.flxPlanParticipatingProviders.AllowUserToDeleteRows = False
        Me.flxPlanParticipatingProviders.AllowUserToOrderColumns = True
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle11.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle11.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.flxPlanParticipatingProviders.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle11
        Me.flxPlanParticipatingProviders.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.flxPlanParticipatingProviders.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colPPPUID, Me.colPPPSelect, Me.colPPPQCode, Me.colPPPName})
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle12.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle12.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle12.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.flxPlanParticipatingProviders.DefaultCellStyle = DataGridViewCellStyle12
        Me.flxPlanParticipatingProviders.Location = New System.Drawing.Point(635, 583)
        Me.flxPlanParticipatingProviders.Name = "flxPlanParticipatingProviders"
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle13.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle13.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle13.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle13.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.flxPlanParticipatingProviders.RowHeadersDefaultCellStyle = DataGridViewCellStyle13
        Me.flxPlanParticipatingProviders.RowHeadersVisible = False
        Me.flxPlanParticipatingProviders.Size = New System.Drawing.Size(298, 255)
        Me.flxPlanParticipatingProviders.TabIndex = 33
        '
        'colPPPUID
        '
        Me.colPPPUID.HeaderText = "UID"
        Me.colPPPUID.Name = "colPPPUID"
        Me.colPPPUID.Visible = False
        '
        'colPPPSelect
        '
        Me.colPPPSelect.HeaderText = "Select"
        Me.colPPPSelect.Name = "colPPPSelect"
        Me.colPPPSelect.Width = 50
        '
        'colPPPQCode
        '
        Me.colPPPQCode.HeaderText = "Quick Code"
        Me.colPPPQCode.Name = "colPPPQCode"
        Me.colPPPQCode.ReadOnly = True
        '
        'colPPPName
        '
        Me.colPPPName.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colPPPName.HeaderText = "Provider Name"
        Me.colPPPName.Name = "colPPPName"
        Me.colPPPName.ReadOnly = True
        '
        'flxPlans
        '
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle9.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.flxPlans.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle9
        Me.flxPlans.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.flxPlans.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colPlanUID, Me.colPlanName, Me.colPlanParticipating, Me.colPlanSelectPP, Me.colPlanProviderUIDs})
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle10.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle10.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.flxPlans.DefaultCellStyle = DataGridViewCellStyle10
        Me.flxPlans.Location = New System.Drawing.Point(36, 567)
        Me.flxPlans.Name = "flxPlans"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.flxPlans.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.flxPlans.RowHeadersWidth = 20
        Me.flxPlans.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.flxPlans.Size = New System.Drawing.Size(595, 271)
        Me.flxPlans.TabIndex = 32
        '
        'colPlanUID
        '
        Me.colPlanUID.HeaderText = "UID"
        Me.colPlanUID.Name = "colPlanUID"
        Me.colPlanUID.Visible = False
        '
        'colPlanName
        '
        Me.colPlanName.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colPlanName.HeaderText = "Plan Name"
        Me.colPlanName.Name = "colPlanName"
        '
        'colPlanParticipating
        '
        Me.colPlanParticipating.HeaderText = "Participating Providers"
        Me.colPlanParticipating.Name = "colPlanParticipating"
        Me.colPlanParticipating.ReadOnly = True
        Me.colPlanParticipating.Width = 150
        '
        'colPlanSelectPP
        '
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle7.NullValue = "..."
        Me.colPlanSelectPP.DefaultCellStyle = DataGridViewCellStyle7
        Me.colPlanSelectPP.HeaderText = "..."
        Me.colPlanSelectPP.Name = "colPlanSelectPP"
        Me.colPlanSelectPP.UseColumnTextForButtonValue = True
        Me.colPlanSelectPP.Width = 25
        '
        'colPlanProviderUIDs
        '
        Me.colPlanProviderUIDs.HeaderText = "Provider UIDs"
        Me.colPlanProviderUIDs.Name = "colPlanProviderUIDs"
        Me.colPlanProviderUIDs.Visible = False
        '
        'lcgInsurance
        '
        Me.lcgInsurance.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.lcgInsurance.GroupBordersVisible = False
        Me.lcgInsurance.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciInsuranceName, Me.LayoutControlItem1, Me.LayoutControlItem3, Me.LayoutControlItem6, Me.LayoutControlItem8, Me.lcgReceiver, Me.LayoutControlItem2, Me.LayoutControlItem4, Me.LayoutControlItem5, Me.LayoutControlItem7, Me.lcgCategories, Me.lciInactive, Me.lciFeeSchedule, Me.lciTimelyFilingDays, Me.lciAppealDays, Me.lciInsType, Me.lciGroupName, Me.lcgPrintedClaims})
        Me.lcgInsurance.Name = "Root"
        Me.lcgInsurance.Size = New System.Drawing.Size(969, 874)
        Me.lcgInsurance.TextVisible = False
        '
        'lcgReceiver
        '
        Me.lcgReceiver.CustomizationFormText = "Electronic Data Interchange"
        Me.lcgReceiver.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciClaimConnection, Me.lciEigConnection, Me.lciRTEigConnection, Me.lciPayerID, Me.lciRTPayerID, Me.lciEliPayerID, Me.lcgPlans})
        Me.lcgReceiver.Location = New System.Drawing.Point(0, 417)
        Me.lcgReceiver.Name = "lcgReceiver"
        Me.lcgReceiver.Size = New System.Drawing.Size(949, 437)
        Me.lcgReceiver.Text = "Electronic Data Interchange"
        '
        'lcgPlans
        '
        Me.lcgPlans.CustomHeaderButtons.AddRange(New DevExpress.XtraEditors.ButtonPanel.IBaseButton() {New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("Delete Plan", True, ButtonsPanelControl1, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "", -1, True, Nothing, True, False, True, Nothing, -1)})
        Me.lcgPlans.HeaderButtonsLocation = DevExpress.Utils.GroupElementLocation.AfterText
        Me.lcgPlans.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciPlans, Me.lciPlanParticipatingProviders})
        Me.lcgPlans.Location = New System.Drawing.Point(0, 72)
        Me.lcgPlans.Name = "lcgPlans"
        Me.lcgPlans.Size = New System.Drawing.Size(925, 321)
        Me.lcgPlans.Text = "Insurance Plans"
        '
        'lciPlans
        '
        Me.lciPlans.Control = Me.flxPlans
        Me.lciPlans.Location = New System.Drawing.Point(0, 0)
        Me.lciPlans.Name = "lciPlans"
        Me.lciPlans.Size = New System.Drawing.Size(599, 275)
        Me.lciPlans.TextVisible = False
        '
        'lciPlanParticipatingProviders
        '
        Me.lciPlanParticipatingProviders.Control = Me.flxPlanParticipatingProviders
        Me.lciPlanParticipatingProviders.Location = New System.Drawing.Point(599, 0)
        Me.lciPlanParticipatingProviders.Name = "lciPlanParticipatingProviders"
        Me.lciPlanParticipatingProviders.Size = New System.Drawing.Size(302, 275)
        Me.lciPlanParticipatingProviders.Text = "Participating Providers"
        Me.lciPlanParticipatingProviders.TextLocation = DevExpress.Utils.Locations.Right
        Me.lciPlanParticipatingProviders.TextSize = New System.Drawing.Size(164, 13)
        '
        'lcgCategories
        '
        Me.lcgCategories.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciFeeScheduleType1, Me.lciFeeScheduleType2, Me.lciFeeScheduleType3})
        Me.lcgCategories.Location = New System.Drawing.Point(0, 168)
        Me.lcgCategories.Name = "lcgCategories"
        Me.lcgCategories.Size = New System.Drawing.Size(949, 116)
        Me.lcgCategories.Text = "Insurance Categories"
        '
        'lcgPrintedClaims
        '
        Me.lcgPrintedClaims.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciDefaultReport1, Me.lciDefaultReport2, Me.lciDefaultReport3, Me.lciXmit2, Me.lciXmit3, Me.lciXmit1, Me.SimpleLabelItem1, Me.SimpleLabelItem2, Me.EmptySpaceItem1})
        Me.lcgPrintedClaims.Location = New System.Drawing.Point(0, 284)
        Me.lcgPrintedClaims.Name = "lcgPrintedClaims"
        Me.lcgPrintedClaims.Size = New System.Drawing.Size(949, 133)
        Me.lcgPrintedClaims.Text = "Default Claim Formats"
        '
        'SimpleLabelItem1
        '
        Me.SimpleLabelItem1.AppearanceItemCaption.Options.UseTextOptions = True
        Me.SimpleLabelItem1.AppearanceItemCaption.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.SimpleLabelItem1.Location = New System.Drawing.Point(109, 0)
        Me.SimpleLabelItem1.Name = "SimpleLabelItem1"
        Me.SimpleLabelItem1.Size = New System.Drawing.Size(378, 17)
        Me.SimpleLabelItem1.Text = "Paper"
        Me.SimpleLabelItem1.TextSize = New System.Drawing.Size(164, 13)
        '
        'SimpleLabelItem2
        '
        Me.SimpleLabelItem2.AppearanceItemCaption.Options.UseTextOptions = True
        Me.SimpleLabelItem2.AppearanceItemCaption.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.SimpleLabelItem2.Location = New System.Drawing.Point(487, 0)
        Me.SimpleLabelItem2.Name = "SimpleLabelItem2"
        Me.SimpleLabelItem2.Size = New System.Drawing.Size(438, 17)
        Me.SimpleLabelItem2.Text = "Electronic \ File"
        Me.SimpleLabelItem2.TextSize = New System.Drawing.Size(164, 13)
        '
        'EmptySpaceItem1
        '
        Me.EmptySpaceItem1.Location = New System.Drawing.Point(0, 0)
        Me.EmptySpaceItem1.Name = "EmptySpaceItem1"
        Me.EmptySpaceItem1.Size = New System.Drawing.Size(109, 17)
        '
        'sluXmit3
        '
        Me.sluXmit3.EditValue = ""
        Me.sluXmit3.EnterMoveNextControl = True
        Me.sluXmit3.Location = New System.Drawing.Point(511, 393)
        Me.sluXmit3.Name = "sluXmit3"
        Me.sluXmit3.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.sluXmit3.Properties.NullText = ""
        Me.sluXmit3.Properties.PopupView = Me.GridView6
        Me.sluXmit3.Properties.SelectFirstRowOnEnterKey = DevExpress.Utils.DefaultBoolean.[True]
        Me.sluXmit3.Size = New System.Drawing.Size(434, 20)
        Me.sluXmit3.StyleController = Me.layoutControlInsurance
        Me.sluXmit3.TabIndex = 127
        '
        'GridView6
        '
        Me.GridView6.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridView6.Name = "GridView6"
        Me.GridView6.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridView6.OptionsView.ShowGroupPanel = False
        '
        'sluXmit2
        '
        Me.sluXmit2.EditValue = ""
        Me.sluXmit2.EnterMoveNextControl = True
        Me.sluXmit2.Location = New System.Drawing.Point(511, 369)
        Me.sluXmit2.Name = "sluXmit2"
        Me.sluXmit2.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.sluXmit2.Properties.NullText = ""
        Me.sluXmit2.Properties.PopupView = Me.GridView5
        Me.sluXmit2.Properties.SelectFirstRowOnEnterKey = DevExpress.Utils.DefaultBoolean.[True]
        Me.sluXmit2.Size = New System.Drawing.Size(434, 20)
        Me.sluXmit2.StyleController = Me.layoutControlInsurance
        Me.sluXmit2.TabIndex = 126
        '
        'GridView5
        '
        Me.GridView5.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridView5.Name = "GridView5"
        Me.GridView5.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridView5.OptionsView.ShowGroupPanel = False
        '
        'sluXmit1
        '
        Me.sluXmit1.EditValue = ""
        Me.sluXmit1.EnterMoveNextControl = True
        Me.sluXmit1.Location = New System.Drawing.Point(511, 345)
        Me.sluXmit1.Name = "sluXmit1"
        Me.sluXmit1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.sluXmit1.Properties.NullText = ""
        Me.sluXmit1.Properties.PopupView = Me.GridView4
        Me.sluXmit1.Properties.SelectFirstRowOnEnterKey = DevExpress.Utils.DefaultBoolean.[True]
        Me.sluXmit1.Size = New System.Drawing.Size(434, 20)
        Me.sluXmit1.StyleController = Me.layoutControlInsurance
        Me.sluXmit1.TabIndex = 125
        '
        'GridView4
        '
        Me.GridView4.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridView4.Name = "GridView4"
        Me.GridView4.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridView4.OptionsView.ShowGroupPanel = False
        '
        'sluDefaultReport3
        '
        Me.sluDefaultReport3.EditValue = ""
        Me.sluDefaultReport3.EnterMoveNextControl = True
        Me.sluDefaultReport3.Location = New System.Drawing.Point(129, 393)
        Me.sluDefaultReport3.Name = "sluDefaultReport3"
        Me.sluDefaultReport3.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.sluDefaultReport3.Properties.NullText = ""
        Me.sluDefaultReport3.Properties.PopupView = Me.SearchLookUpEdit2View
        Me.sluDefaultReport3.Properties.SelectFirstRowOnEnterKey = DevExpress.Utils.DefaultBoolean.[True]
        Me.sluDefaultReport3.Size = New System.Drawing.Size(378, 20)
        Me.sluDefaultReport3.StyleController = Me.layoutControlInsurance
        Me.sluDefaultReport3.TabIndex = 36
        '
        'SearchLookUpEdit2View
        '
        Me.SearchLookUpEdit2View.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.SearchLookUpEdit2View.Name = "SearchLookUpEdit2View"
        Me.SearchLookUpEdit2View.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.SearchLookUpEdit2View.OptionsView.ShowGroupPanel = False
        '
        'sluDefaultReport2
        '
        Me.sluDefaultReport2.EditValue = ""
        Me.sluDefaultReport2.EnterMoveNextControl = True
        Me.sluDefaultReport2.Location = New System.Drawing.Point(129, 369)
        Me.sluDefaultReport2.Name = "sluDefaultReport2"
        Me.sluDefaultReport2.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.sluDefaultReport2.Properties.NullText = ""
        Me.sluDefaultReport2.Properties.PopupView = Me.GridView3
        Me.sluDefaultReport2.Properties.SelectFirstRowOnEnterKey = DevExpress.Utils.DefaultBoolean.[True]
        Me.sluDefaultReport2.Size = New System.Drawing.Size(378, 20)
        Me.sluDefaultReport2.StyleController = Me.layoutControlInsurance
        Me.sluDefaultReport2.TabIndex = 35
        '
        'GridView3
        '
        Me.GridView3.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridView3.Name = "GridView3"
        Me.GridView3.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridView3.OptionsView.ShowGroupPanel = False
        '
        'sluDefaultReport1
        '
        Me.sluDefaultReport1.EditValue = ""
        Me.sluDefaultReport1.EnterMoveNextControl = True
        Me.sluDefaultReport1.Location = New System.Drawing.Point(129, 345)
        Me.sluDefaultReport1.Name = "sluDefaultReport1"
        Me.sluDefaultReport1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.sluDefaultReport1.Properties.NullText = ""
        Me.sluDefaultReport1.Properties.PopupView = Me.GridView2
        Me.sluDefaultReport1.Properties.SelectFirstRowOnEnterKey = DevExpress.Utils.DefaultBoolean.[True]
        Me.sluDefaultReport1.Size = New System.Drawing.Size(378, 20)
        Me.sluDefaultReport1.StyleController = Me.layoutControlInsurance
        Me.sluDefaultReport1.TabIndex = 34
        '
        'GridView2
        '
        Me.GridView2.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridView2.Name = "GridView2"
        Me.GridView2.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridView2.OptionsView.ShowGroupPanel = False
        '
        'lupEligConnection
        '
        Me.lupEligConnection.EditValue = "-1"
        Me.lupEligConnection.EnterMoveNextControl = True
        Me.lupEligConnection.Location = New System.Drawing.Point(192, 485)
        Me.lupEligConnection.Name = "lupEligConnection"
        Me.lupEligConnection.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.lupEligConnection.Properties.NullText = ""
        Me.lupEligConnection.Properties.SelectFirstRowOnEnterKey = DevExpress.Utils.DefaultBoolean.[True]
        Me.lupEligConnection.Size = New System.Drawing.Size(290, 20)
        Me.lupEligConnection.StyleController = Me.layoutControlInsurance
        Me.lupEligConnection.TabIndex = 24
        '
        'lupClaimConnection
        '
        Me.lupClaimConnection.EditValue = "-1"
        Me.lupClaimConnection.EnterMoveNextControl = True
        Me.lupClaimConnection.Location = New System.Drawing.Point(192, 461)
        Me.lupClaimConnection.Name = "lupClaimConnection"
        Me.lupClaimConnection.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.lupClaimConnection.Properties.NullText = ""
        Me.lupClaimConnection.Properties.SelectFirstRowOnEnterKey = DevExpress.Utils.DefaultBoolean.[True]
        Me.lupClaimConnection.Size = New System.Drawing.Size(290, 20)
        Me.lupClaimConnection.StyleController = Me.layoutControlInsurance
        Me.lupClaimConnection.TabIndex = 23
        '
        'txtGroupName
        '
        Me.txtGroupName.Location = New System.Drawing.Point(624, 108)
        Me.txtGroupName.Name = "txtGroupName"
        Me.txtGroupName.Properties.MaxLength = 50
        Me.txtGroupName.Size = New System.Drawing.Size(333, 20)
        Me.txtGroupName.StyleController = Me.layoutControlInsurance
        Me.txtGroupName.TabIndex = 22
        '
        'lupInsType
        '
        Me.lupInsType.Location = New System.Drawing.Point(180, 132)
        Me.lupInsType.Name = "lupInsType"
        Me.lupInsType.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.lupInsType.Properties.NullText = ""
        Me.lupInsType.Properties.PopupView = Me.GridView1
        Me.lupInsType.Size = New System.Drawing.Size(272, 20)
        Me.lupInsType.StyleController = Me.layoutControlInsurance
        Me.lupInsType.TabIndex = 21
        '
        'GridView1
        '
        Me.GridView1.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridView1.OptionsView.ShowGroupPanel = False
        '
        'txtInsAppealDays
        '
        Me.txtInsAppealDays.Location = New System.Drawing.Point(624, 156)
        Me.txtInsAppealDays.Name = "txtInsAppealDays"
        Me.txtInsAppealDays.Size = New System.Drawing.Size(333, 20)
        Me.txtInsAppealDays.StyleController = Me.layoutControlInsurance
        Me.txtInsAppealDays.TabIndex = 20
        '
        'txtInsTimelyFilingDays
        '
        Me.txtInsTimelyFilingDays.Location = New System.Drawing.Point(180, 156)
        Me.txtInsTimelyFilingDays.Name = "txtInsTimelyFilingDays"
        Me.txtInsTimelyFilingDays.Size = New System.Drawing.Size(272, 20)
        Me.txtInsTimelyFilingDays.StyleController = Me.layoutControlInsurance
        Me.txtInsTimelyFilingDays.TabIndex = 19
        '
        'lupFeeSchedule
        '
        Me.lupFeeSchedule.EditValue = ""
        Me.lupFeeSchedule.Location = New System.Drawing.Point(624, 132)
        Me.lupFeeSchedule.Name = "lupFeeSchedule"
        Me.lupFeeSchedule.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.lupFeeSchedule.Properties.NullText = ""
        Me.lupFeeSchedule.Properties.PopupView = Me.SearchLookUpEdit1View
        Me.lupFeeSchedule.Size = New System.Drawing.Size(333, 20)
        Me.lupFeeSchedule.StyleController = Me.layoutControlInsurance
        Me.lupFeeSchedule.TabIndex = 14
        '
        'SearchLookUpEdit1View
        '
        Me.SearchLookUpEdit1View.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.SearchLookUpEdit1View.Name = "SearchLookUpEdit1View"
        Me.SearchLookUpEdit1View.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.SearchLookUpEdit1View.OptionsView.ShowGroupPanel = False
        '
        'txtInsName
        '
        Me.txtInsName.Location = New System.Drawing.Point(180, 12)
        Me.txtInsName.Name = "txtInsName"
        Me.txtInsName.Properties.MaxLength = 50
        Me.txtInsName.Size = New System.Drawing.Size(701, 20)
        Me.txtInsName.StyleController = Me.layoutControlInsurance
        Me.txtInsName.TabIndex = 4
        '
        'txtInsAddress1
        '
        Me.txtInsAddress1.Location = New System.Drawing.Point(180, 36)
        Me.txtInsAddress1.Name = "txtInsAddress1"
        Me.txtInsAddress1.Properties.MaxLength = 80
        Me.txtInsAddress1.Size = New System.Drawing.Size(272, 20)
        Me.txtInsAddress1.StyleController = Me.layoutControlInsurance
        Me.txtInsAddress1.TabIndex = 5
        '
        'txtInsAddress2
        '
        Me.txtInsAddress2.Location = New System.Drawing.Point(624, 36)
        Me.txtInsAddress2.Name = "txtInsAddress2"
        Me.txtInsAddress2.Size = New System.Drawing.Size(333, 20)
        Me.txtInsAddress2.StyleController = Me.layoutControlInsurance
        Me.txtInsAddress2.TabIndex = 6
        '
        'txtInsCity
        '
        Me.txtInsCity.Location = New System.Drawing.Point(624, 60)
        Me.txtInsCity.Name = "txtInsCity"
        Me.txtInsCity.Properties.MaxLength = 25
        Me.txtInsCity.Size = New System.Drawing.Size(52, 20)
        Me.txtInsCity.StyleController = Me.layoutControlInsurance
        Me.txtInsCity.TabIndex = 7
        '
        'txtInsState
        '
        Me.txtInsState.Location = New System.Drawing.Point(848, 60)
        Me.txtInsState.Name = "txtInsState"
        Me.txtInsState.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtInsState.Properties.MaxLength = 2
        Me.txtInsState.Size = New System.Drawing.Size(109, 20)
        Me.txtInsState.StyleController = Me.layoutControlInsurance
        Me.txtInsState.TabIndex = 8
        '
        'txtInsZip
        '
        Me.txtInsZip.Location = New System.Drawing.Point(180, 60)
        Me.txtInsZip.Name = "txtInsZip"
        Me.txtInsZip.Properties.MaskSettings.Set("MaskManagerType", GetType(DevExpress.Data.Mask.SimpleMaskManager))
        Me.txtInsZip.Properties.MaskSettings.Set("mask", "00000-9999")
        Me.txtInsZip.Properties.MaxLength = 10
        Me.txtInsZip.Size = New System.Drawing.Size(272, 20)
        Me.txtInsZip.StyleController = Me.layoutControlInsurance
        Me.txtInsZip.TabIndex = 9
        '
        'txtInsPhone
        '
        Me.txtInsPhone.Location = New System.Drawing.Point(180, 84)
        Me.txtInsPhone.Name = "txtInsPhone"
        Me.txtInsPhone.Properties.MaskSettings.Set("MaskManagerType", GetType(DevExpress.Data.Mask.SimpleMaskManager))
        Me.txtInsPhone.Properties.MaskSettings.Set("mask", "(000) 000-0000")
        Me.txtInsPhone.Properties.MaskSettings.Set("saveLiterals", False)
        Me.txtInsPhone.Properties.UseMaskAsDisplayFormat = True
        Me.txtInsPhone.Size = New System.Drawing.Size(272, 20)
        Me.txtInsPhone.StyleController = Me.layoutControlInsurance
        Me.txtInsPhone.TabIndex = 10
        '
        'txtInsFax
        '
        Me.txtInsFax.Location = New System.Drawing.Point(624, 84)
        Me.txtInsFax.Name = "txtInsFax"
        Me.txtInsFax.Properties.MaskSettings.Set("MaskManagerType", GetType(DevExpress.Data.Mask.SimpleMaskManager))
        Me.txtInsFax.Properties.MaskSettings.Set("saveLiterals", False)
        Me.txtInsFax.Properties.MaskSettings.Set("mask", "(000) 000-0000")
        Me.txtInsFax.Properties.UseMaskAsDisplayFormat = True
        Me.txtInsFax.Size = New System.Drawing.Size(333, 20)
        Me.txtInsFax.StyleController = Me.layoutControlInsurance
        Me.txtInsFax.TabIndex = 11
        '
        'txtInsEmail
        '
        Me.txtInsEmail.Location = New System.Drawing.Point(180, 108)
        Me.txtInsEmail.Name = "txtInsEmail"
        Me.txtInsEmail.Properties.MaskSettings.Set("MaskManagerType", GetType(DevExpress.Data.Mask.RegularMaskManager))
        Me.txtInsEmail.Properties.MaxLength = 50
        Me.txtInsEmail.Size = New System.Drawing.Size(272, 20)
        Me.txtInsEmail.StyleController = Me.layoutControlInsurance
        Me.txtInsEmail.TabIndex = 12
        '
        'lupInsCat1
        '
        Me.lupInsCat1.EditValue = ""
        Me.lupInsCat1.EnterMoveNextControl = True
        Me.lupInsCat1.Location = New System.Drawing.Point(192, 212)
        Me.lupInsCat1.Name = "lupInsCat1"
        Me.lupInsCat1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.lupInsCat1.Properties.NullText = ""
        Me.lupInsCat1.Properties.PopupView = Me.SearchLookUpEdit1View1
        Me.lupInsCat1.Properties.SelectFirstRowOnEnterKey = DevExpress.Utils.DefaultBoolean.[True]
        Me.lupInsCat1.Size = New System.Drawing.Size(753, 20)
        Me.lupInsCat1.StyleController = Me.layoutControlInsurance
        Me.lupInsCat1.TabIndex = 14
        '
        'SearchLookUpEdit1View1
        '
        Me.SearchLookUpEdit1View1.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.SearchLookUpEdit1View1.Name = "SearchLookUpEdit1View1"
        Me.SearchLookUpEdit1View1.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.SearchLookUpEdit1View1.OptionsView.ShowGroupPanel = False
        '
        'lupInsCat2
        '
        Me.lupInsCat2.EditValue = ""
        Me.lupInsCat2.EnterMoveNextControl = True
        Me.lupInsCat2.Location = New System.Drawing.Point(192, 236)
        Me.lupInsCat2.Name = "lupInsCat2"
        Me.lupInsCat2.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.lupInsCat2.Properties.NullText = ""
        Me.lupInsCat2.Properties.PopupView = Me.SearchLookUpEdit1View2
        Me.lupInsCat2.Properties.SelectFirstRowOnEnterKey = DevExpress.Utils.DefaultBoolean.[True]
        Me.lupInsCat2.Size = New System.Drawing.Size(753, 20)
        Me.lupInsCat2.StyleController = Me.layoutControlInsurance
        Me.lupInsCat2.TabIndex = 14
        '
        'SearchLookUpEdit1View2
        '
        Me.SearchLookUpEdit1View2.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.SearchLookUpEdit1View2.Name = "SearchLookUpEdit1View2"
        Me.SearchLookUpEdit1View2.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.SearchLookUpEdit1View2.OptionsView.ShowGroupPanel = False
        '
        'lupInsCat3
        '
        Me.lupInsCat3.EditValue = ""
        Me.lupInsCat3.EnterMoveNextControl = True
        Me.lupInsCat3.Location = New System.Drawing.Point(192, 260)
        Me.lupInsCat3.Name = "lupInsCat3"
        Me.lupInsCat3.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.lupInsCat3.Properties.NullText = ""
        Me.lupInsCat3.Properties.PopupView = Me.SearchLookUpEdit1View3
        Me.lupInsCat3.Properties.SelectFirstRowOnEnterKey = DevExpress.Utils.DefaultBoolean.[True]
        Me.lupInsCat3.Size = New System.Drawing.Size(753, 20)
        Me.lupInsCat3.StyleController = Me.layoutControlInsurance
        Me.lupInsCat3.TabIndex = 14
        '
        'SearchLookUpEdit1View3
        '
        Me.SearchLookUpEdit1View3.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.SearchLookUpEdit1View3.Name = "SearchLookUpEdit1View3"
        Me.SearchLookUpEdit1View3.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.SearchLookUpEdit1View3.OptionsView.ShowGroupPanel = False
        '
        'chkInactive
        '
        Me.chkInactive.Location = New System.Drawing.Point(885, 12)
        Me.chkInactive.Name = "chkInactive"
        Me.chkInactive.Properties.Caption = "Inactive"
        Me.chkInactive.Size = New System.Drawing.Size(72, 20)
        Me.chkInactive.StyleController = Me.layoutControlInsurance
        Me.chkInactive.TabIndex = 18
        '
        'lupRTEligConnection
        '
        Me.lupRTEligConnection.EditValue = "-1"
        Me.lupRTEligConnection.EnterMoveNextControl = True
        Me.lupRTEligConnection.Location = New System.Drawing.Point(192, 509)
        Me.lupRTEligConnection.Name = "lupRTEligConnection"
        Me.lupRTEligConnection.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.lupRTEligConnection.Properties.NullText = ""
        Me.lupRTEligConnection.Properties.SelectFirstRowOnEnterKey = DevExpress.Utils.DefaultBoolean.[True]
        Me.lupRTEligConnection.Size = New System.Drawing.Size(290, 20)
        Me.lupRTEligConnection.StyleController = Me.layoutControlInsurance
        Me.lupRTEligConnection.TabIndex = 24
        '
        'txtPayerID
        '
        Me.txtPayerID.EditValue = ""
        Me.txtPayerID.Location = New System.Drawing.Point(654, 461)
        Me.txtPayerID.Name = "txtPayerID"
        Me.txtPayerID.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Redo)})
        Me.txtPayerID.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtPayerID.Properties.MaxLength = 10
        Me.txtPayerID.Size = New System.Drawing.Size(291, 20)
        Me.txtPayerID.StyleController = Me.layoutControlInsurance
        Me.txtPayerID.TabIndex = 29
        '
        'txtEliPayerID
        '
        Me.txtEliPayerID.EditValue = ""
        Me.txtEliPayerID.Location = New System.Drawing.Point(654, 485)
        Me.txtEliPayerID.Name = "txtEliPayerID"
        Me.txtEliPayerID.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Redo)})
        Me.txtEliPayerID.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtEliPayerID.Properties.MaxLength = 10
        Me.txtEliPayerID.Size = New System.Drawing.Size(291, 20)
        Me.txtEliPayerID.StyleController = Me.layoutControlInsurance
        Me.txtEliPayerID.TabIndex = 30
        '
        'txtRTPayerID
        '
        Me.txtRTPayerID.EditValue = ""
        Me.txtRTPayerID.Location = New System.Drawing.Point(654, 509)
        Me.txtRTPayerID.Name = "txtRTPayerID"
        Me.txtRTPayerID.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Redo)})
        Me.txtRTPayerID.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtRTPayerID.Properties.MaxLength = 10
        Me.txtRTPayerID.Size = New System.Drawing.Size(291, 20)
        Me.txtRTPayerID.StyleController = Me.layoutControlInsurance
        Me.txtRTPayerID.TabIndex = 31
        '
        'lciInsuranceName
        '
        Me.lciInsuranceName.Control = Me.txtInsName
        Me.lciInsuranceName.Location = New System.Drawing.Point(0, 0)
        Me.lciInsuranceName.Name = "lciInsuranceName"
        Me.lciInsuranceName.Size = New System.Drawing.Size(873, 24)
        Me.lciInsuranceName.Text = "Insurance Name"
        Me.lciInsuranceName.TextSize = New System.Drawing.Size(164, 13)
        '
        'LayoutControlItem1
        '
        Me.LayoutControlItem1.Control = Me.txtInsAddress1
        Me.LayoutControlItem1.Location = New System.Drawing.Point(0, 24)
        Me.LayoutControlItem1.Name = "LayoutControlItem1"
        Me.LayoutControlItem1.Size = New System.Drawing.Size(444, 24)
        Me.LayoutControlItem1.Text = "Address 1"
        Me.LayoutControlItem1.TextSize = New System.Drawing.Size(164, 13)
        '
        'LayoutControlItem3
        '
        Me.LayoutControlItem3.Control = Me.txtInsCity
        Me.LayoutControlItem3.Location = New System.Drawing.Point(444, 48)
        Me.LayoutControlItem3.Name = "LayoutControlItem3"
        Me.LayoutControlItem3.Size = New System.Drawing.Size(224, 24)
        Me.LayoutControlItem3.Text = "City"
        Me.LayoutControlItem3.TextSize = New System.Drawing.Size(164, 13)
        '
        'LayoutControlItem6
        '
        Me.LayoutControlItem6.Control = Me.txtInsPhone
        Me.LayoutControlItem6.Location = New System.Drawing.Point(0, 72)
        Me.LayoutControlItem6.Name = "LayoutControlItem6"
        Me.LayoutControlItem6.Size = New System.Drawing.Size(444, 24)
        Me.LayoutControlItem6.Text = "Telephone"
        Me.LayoutControlItem6.TextSize = New System.Drawing.Size(164, 13)
        '
        'LayoutControlItem8
        '
        Me.LayoutControlItem8.Control = Me.txtInsEmail
        Me.LayoutControlItem8.Location = New System.Drawing.Point(0, 96)
        Me.LayoutControlItem8.Name = "LayoutControlItem8"
        Me.LayoutControlItem8.Size = New System.Drawing.Size(444, 24)
        Me.LayoutControlItem8.Text = "Email"
        Me.LayoutControlItem8.TextSize = New System.Drawing.Size(164, 13)
        '
        'lciClaimConnection
        '
        Me.lciClaimConnection.Control = Me.lupClaimConnection
        Me.lciClaimConnection.Location = New System.Drawing.Point(0, 0)
        Me.lciClaimConnection.Name = "lciClaimConnection"
        Me.lciClaimConnection.Size = New System.Drawing.Size(462, 24)
        Me.lciClaimConnection.Text = "Claim EDI Connection"
        Me.lciClaimConnection.TextSize = New System.Drawing.Size(164, 13)
        '
        'lciEigConnection
        '
        Me.lciEigConnection.Control = Me.lupEligConnection
        Me.lciEigConnection.Location = New System.Drawing.Point(0, 24)
        Me.lciEigConnection.Name = "lciEigConnection"
        Me.lciEigConnection.Size = New System.Drawing.Size(462, 24)
        Me.lciEigConnection.Text = "Batch Eigibility EDI Connection"
        Me.lciEigConnection.TextSize = New System.Drawing.Size(164, 13)
        '
        'lciRTEigConnection
        '
        Me.lciRTEigConnection.Control = Me.lupRTEligConnection
        Me.lciRTEigConnection.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.lciRTEigConnection.CustomizationFormText = "Batch Eigibility EDI Connection"
        Me.lciRTEigConnection.Location = New System.Drawing.Point(0, 48)
        Me.lciRTEigConnection.Name = "lciRTEigConnection"
        Me.lciRTEigConnection.Size = New System.Drawing.Size(462, 24)
        Me.lciRTEigConnection.Text = "Real Time Eigibility EDI Connection"
        Me.lciRTEigConnection.TextSize = New System.Drawing.Size(164, 13)
        '
        'lciPayerID
        '
        Me.lciPayerID.Control = Me.txtPayerID
        Me.lciPayerID.Location = New System.Drawing.Point(462, 0)
        Me.lciPayerID.Name = "lciPayerID"
        Me.lciPayerID.Size = New System.Drawing.Size(463, 24)
        Me.lciPayerID.Text = "Claims Payer ID"
        Me.lciPayerID.TextSize = New System.Drawing.Size(164, 13)
        '
        'lciRTPayerID
        '
        Me.lciRTPayerID.Control = Me.txtRTPayerID
        Me.lciRTPayerID.Location = New System.Drawing.Point(462, 48)
        Me.lciRTPayerID.Name = "lciRTPayerID"
        Me.lciRTPayerID.Size = New System.Drawing.Size(463, 24)
        Me.lciRTPayerID.Text = "Real Time Payer ID"
        Me.lciRTPayerID.TextSize = New System.Drawing.Size(164, 13)
        '
        'lciEliPayerID
        '
        Me.lciEliPayerID.Control = Me.txtEliPayerID
        Me.lciEliPayerID.Location = New System.Drawing.Point(462, 24)
        Me.lciEliPayerID.Name = "lciEliPayerID"
        Me.lciEliPayerID.Size = New System.Drawing.Size(463, 24)
        Me.lciEliPayerID.Text = "Eligibility Payer ID"
        Me.lciEliPayerID.TextSize = New System.Drawing.Size(164, 13)
        '
        'LayoutControlItem2
        '
        Me.LayoutControlItem2.Control = Me.txtInsAddress2
        Me.LayoutControlItem2.Location = New System.Drawing.Point(444, 24)
        Me.LayoutControlItem2.Name = "LayoutControlItem2"
        Me.LayoutControlItem2.Size = New System.Drawing.Size(505, 24)
        Me.LayoutControlItem2.Text = "Address 2"
        Me.LayoutControlItem2.TextSize = New System.Drawing.Size(164, 13)
        '
        'LayoutControlItem4
        '
        Me.LayoutControlItem4.Control = Me.txtInsState
        Me.LayoutControlItem4.Location = New System.Drawing.Point(668, 48)
        Me.LayoutControlItem4.Name = "LayoutControlItem4"
        Me.LayoutControlItem4.Size = New System.Drawing.Size(281, 24)
        Me.LayoutControlItem4.Text = "State"
        Me.LayoutControlItem4.TextSize = New System.Drawing.Size(164, 13)
        '
        'LayoutControlItem5
        '
        Me.LayoutControlItem5.Control = Me.txtInsZip
        Me.LayoutControlItem5.Location = New System.Drawing.Point(0, 48)
        Me.LayoutControlItem5.Name = "LayoutControlItem5"
        Me.LayoutControlItem5.Size = New System.Drawing.Size(444, 24)
        Me.LayoutControlItem5.Text = "Zip"
        Me.LayoutControlItem5.TextSize = New System.Drawing.Size(164, 13)
        '
        'LayoutControlItem7
        '
        Me.LayoutControlItem7.Control = Me.txtInsFax
        Me.LayoutControlItem7.Location = New System.Drawing.Point(444, 72)
        Me.LayoutControlItem7.Name = "LayoutControlItem7"
        Me.LayoutControlItem7.Size = New System.Drawing.Size(505, 24)
        Me.LayoutControlItem7.Text = "Fax"
        Me.LayoutControlItem7.TextSize = New System.Drawing.Size(164, 13)
        '
        'lciFeeScheduleType1
        '
        Me.lciFeeScheduleType1.Control = Me.lupInsCat1
        Me.lciFeeScheduleType1.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.lciFeeScheduleType1.CustomizationFormText = "Fee Schedule Type"
        Me.lciFeeScheduleType1.Location = New System.Drawing.Point(0, 0)
        Me.lciFeeScheduleType1.Name = "lciFeeScheduleType1"
        Me.lciFeeScheduleType1.Size = New System.Drawing.Size(925, 24)
        Me.lciFeeScheduleType1.Text = "Insurance Category 1"
        Me.lciFeeScheduleType1.TextSize = New System.Drawing.Size(164, 13)
        '
        'lciFeeScheduleType2
        '
        Me.lciFeeScheduleType2.Control = Me.lupInsCat2
        Me.lciFeeScheduleType2.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.lciFeeScheduleType2.CustomizationFormText = "Fee Schedule Type"
        Me.lciFeeScheduleType2.Location = New System.Drawing.Point(0, 24)
        Me.lciFeeScheduleType2.Name = "lciFeeScheduleType2"
        Me.lciFeeScheduleType2.Size = New System.Drawing.Size(925, 24)
        Me.lciFeeScheduleType2.Text = "Insurance Category 2"
        Me.lciFeeScheduleType2.TextSize = New System.Drawing.Size(164, 13)
        '
        'lciFeeScheduleType3
        '
        Me.lciFeeScheduleType3.Control = Me.lupInsCat3
        Me.lciFeeScheduleType3.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.lciFeeScheduleType3.CustomizationFormText = "Fee Schedule Type"
        Me.lciFeeScheduleType3.Location = New System.Drawing.Point(0, 48)
        Me.lciFeeScheduleType3.Name = "lciFeeScheduleType3"
        Me.lciFeeScheduleType3.Size = New System.Drawing.Size(925, 24)
        Me.lciFeeScheduleType3.Text = "Insurance Category 3"
        Me.lciFeeScheduleType3.TextSize = New System.Drawing.Size(164, 13)
        '
        'lciInactive
        '
        Me.lciInactive.Control = Me.chkInactive
        Me.lciInactive.Location = New System.Drawing.Point(873, 0)
        Me.lciInactive.Name = "lciInactive"
        Me.lciInactive.Size = New System.Drawing.Size(76, 24)
        Me.lciInactive.Text = "Inactive"
        Me.lciInactive.TextVisible = False
        '
        'lciFeeSchedule
        '
        Me.lciFeeSchedule.Control = Me.lupFeeSchedule
        Me.lciFeeSchedule.Location = New System.Drawing.Point(444, 120)
        Me.lciFeeSchedule.Name = "lciFeeSchedule"
        Me.lciFeeSchedule.Size = New System.Drawing.Size(505, 24)
        Me.lciFeeSchedule.Text = "Fee Schedule"
        Me.lciFeeSchedule.TextSize = New System.Drawing.Size(164, 13)
        '
        'lciTimelyFilingDays
        '
        Me.lciTimelyFilingDays.Control = Me.txtInsTimelyFilingDays
        Me.lciTimelyFilingDays.Location = New System.Drawing.Point(0, 144)
        Me.lciTimelyFilingDays.Name = "lciTimelyFilingDays"
        Me.lciTimelyFilingDays.Size = New System.Drawing.Size(444, 24)
        Me.lciTimelyFilingDays.Text = "Timely Filing Days"
        Me.lciTimelyFilingDays.TextSize = New System.Drawing.Size(164, 13)
        '
        'lciAppealDays
        '
        Me.lciAppealDays.Control = Me.txtInsAppealDays
        Me.lciAppealDays.Location = New System.Drawing.Point(444, 144)
        Me.lciAppealDays.Name = "lciAppealDays"
        Me.lciAppealDays.Size = New System.Drawing.Size(505, 24)
        Me.lciAppealDays.Text = "Appeal Days"
        Me.lciAppealDays.TextSize = New System.Drawing.Size(164, 13)
        '
        'lciInsType
        '
        Me.lciInsType.Control = Me.lupInsType
        Me.lciInsType.Location = New System.Drawing.Point(0, 120)
        Me.lciInsType.Name = "lciInsType"
        Me.lciInsType.Size = New System.Drawing.Size(444, 24)
        Me.lciInsType.Text = "Insurance Type"
        Me.lciInsType.TextSize = New System.Drawing.Size(164, 13)
        '
        'lciGroupName
        '
        Me.lciGroupName.Control = Me.txtGroupName
        Me.lciGroupName.Location = New System.Drawing.Point(444, 96)
        Me.lciGroupName.Name = "lciGroupName"
        Me.lciGroupName.Size = New System.Drawing.Size(505, 24)
        Me.lciGroupName.Text = "Group Name"
        Me.lciGroupName.TextSize = New System.Drawing.Size(164, 13)
        '
        'lciDefaultReport1
        '
        Me.lciDefaultReport1.Control = Me.sluDefaultReport1
        Me.lciDefaultReport1.Location = New System.Drawing.Point(0, 17)
        Me.lciDefaultReport1.Name = "lciDefaultReport1"
        Me.lciDefaultReport1.Size = New System.Drawing.Size(487, 24)
        Me.lciDefaultReport1.Text = "Primary Claims"
        Me.lciDefaultReport1.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.CustomSize
        Me.lciDefaultReport1.TextSize = New System.Drawing.Size(100, 13)
        Me.lciDefaultReport1.TextToControlDistance = 5
        '
        'lciDefaultReport2
        '
        Me.lciDefaultReport2.Control = Me.sluDefaultReport2
        Me.lciDefaultReport2.Location = New System.Drawing.Point(0, 41)
        Me.lciDefaultReport2.Name = "lciDefaultReport2"
        Me.lciDefaultReport2.Size = New System.Drawing.Size(487, 24)
        Me.lciDefaultReport2.Text = "Secondary Claims"
        Me.lciDefaultReport2.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.CustomSize
        Me.lciDefaultReport2.TextSize = New System.Drawing.Size(100, 13)
        Me.lciDefaultReport2.TextToControlDistance = 5
        '
        'lciDefaultReport3
        '
        Me.lciDefaultReport3.Control = Me.sluDefaultReport3
        Me.lciDefaultReport3.Location = New System.Drawing.Point(0, 65)
        Me.lciDefaultReport3.Name = "lciDefaultReport3"
        Me.lciDefaultReport3.Size = New System.Drawing.Size(487, 24)
        Me.lciDefaultReport3.Text = "Tertiary Claims"
        Me.lciDefaultReport3.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.CustomSize
        Me.lciDefaultReport3.TextSize = New System.Drawing.Size(100, 13)
        Me.lciDefaultReport3.TextToControlDistance = 5
        '
        'lciXmit2
        '
        Me.lciXmit2.Control = Me.sluXmit2
        Me.lciXmit2.Location = New System.Drawing.Point(487, 41)
        Me.lciXmit2.Name = "lciXmit2"
        Me.lciXmit2.Size = New System.Drawing.Size(438, 24)
        Me.lciXmit2.Text = "Secondary Electronic"
        Me.lciXmit2.TextVisible = False
        '
        'lciXmit3
        '
        Me.lciXmit3.Control = Me.sluXmit3
        Me.lciXmit3.Location = New System.Drawing.Point(487, 65)
        Me.lciXmit3.Name = "lciXmit3"
        Me.lciXmit3.Size = New System.Drawing.Size(438, 24)
        Me.lciXmit3.Text = "Tertiary Electronic"
        Me.lciXmit3.TextVisible = False
        '
        'lciXmit1
        '
        Me.lciXmit1.Control = Me.sluXmit1
        Me.lciXmit1.Location = New System.Drawing.Point(487, 17)
        Me.lciXmit1.Name = "lciXmit1"
        Me.lciXmit1.Size = New System.Drawing.Size(438, 24)
        Me.lciXmit1.Text = "Primary Electronic"
        Me.lciXmit1.TextVisible = False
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
        Me.cmdSave.Text = "Save"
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
        Me.cmdDelete.Text = "Delete"
        '
        'cmdAdd
        '
        Me.cmdAdd.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.cmdAdd.Image = My.Resources.Resources.add
        Me.cmdAdd.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdAdd.Name = "cmdAdd"
        Me.cmdAdd.Size = New System.Drawing.Size(49, 22)
        Me.cmdAdd.Text = "Add"
        '
        'frmInsurance
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(969, 899)
        Me.Controls.Add(Me.layoutControlInsurance)
        Me.Controls.Add(Me.tbrPatients)
        Me.KeyPreview = True
        Me.Name = "frmInsurance"
        Me.Text = "Insurance"
        Me.tbrPatients.ResumeLayout(False)
        Me.tbrPatients.PerformLayout()
        CType(Me.layoutControlInsurance, System.ComponentModel.ISupportInitialize).EndInit()
        Me.layoutControlInsurance.ResumeLayout(False)
        CType(Me.flxPlanParticipatingProviders, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.flxPlans, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcgInsurance, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcgReceiver, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcgPlans, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciPlans, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciPlanParticipatingProviders, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcgCategories, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcgPrintedClaims, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SimpleLabelItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SimpleLabelItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sluXmit3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sluXmit2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sluXmit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sluDefaultReport3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SearchLookUpEdit2View, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sluDefaultReport2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sluDefaultReport1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lupEligConnection.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lupClaimConnection.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtGroupName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lupInsType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtInsAppealDays.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtInsTimelyFilingDays.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lupFeeSchedule.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SearchLookUpEdit1View, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtInsName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtInsAddress1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtInsAddress2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtInsCity.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtInsState.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtInsZip.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtInsPhone.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtInsFax.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtInsEmail.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lupInsCat1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SearchLookUpEdit1View1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lupInsCat2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SearchLookUpEdit1View2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lupInsCat3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SearchLookUpEdit1View3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkInactive.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lupRTEligConnection.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPayerID.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEliPayerID.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtRTPayerID.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciInsuranceName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciClaimConnection, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciEigConnection, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciRTEigConnection, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciPayerID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciRTPayerID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciEliPayerID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciFeeScheduleType1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciFeeScheduleType2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciFeeScheduleType3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciInactive, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciFeeSchedule, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciTimelyFilingDays, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciAppealDays, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciInsType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciGroupName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciDefaultReport1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciDefaultReport2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciDefaultReport3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciXmit2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciXmit3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciXmit1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
