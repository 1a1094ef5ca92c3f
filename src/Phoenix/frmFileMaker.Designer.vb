Partial Class frmFileMaker
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        components = New ComponentModel.Container()
        Dim resources As ComponentModel.ComponentResourceManager = New ComponentModel.ComponentResourceManager(GetType(frmFileMaker))
        Dim GroupBoxButtonImageOptions5 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Dim GroupBoxButtonImageOptions6 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Dim GroupBoxButtonImageOptions1 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Me.tabsFileMaker = New DevExpress.XtraTab.XtraTabControl()
        Me.tabLayout = New DevExpress.XtraTab.XtraTabPage()
        Me.splitFields = New DevExpress.XtraEditors.SplitContainerControl()
        Me.splitSections = New DevExpress.XtraEditors.SplitContainerControl()
        Me.LayoutControlSectionDetails = New DevExpress.XtraLayout.LayoutControl()
        Me.cboGroupByField = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.flxSections = New System.Windows.Forms.DataGridView()
        Me.colSectionUID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colSectionKey = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colSectionOrder = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colSectionName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colSectionGroupBy = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colSectionGroupOption = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colSectionOptional = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colSectionText = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colSectionConditionalField = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colSectionConditionalOption = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colSectionConditionalValue = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colSectionConditionAndOr = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colSectionConditionalField2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colSectionConditionalOption2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colSectionConditionalValue2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.tbrSectionDetailsTop = New System.Windows.Forms.ToolStrip()
        Me.cmdAddSection = New System.Windows.Forms.ToolStripButton()
        Me.cmdDeleteSection = New System.Windows.Forms.ToolStripButton()
        Me.cmdMoveUp = New System.Windows.Forms.ToolStripButton()
        Me.cmdMoveDown = New System.Windows.Forms.ToolStripButton()
        Me.ckExpandSelected = New DevExpress.XtraEditors.CheckEdit()
        Me.cboConditionalField = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cboConditionalOption = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cboConditionalAndOr = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cboConditionalField2 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cboConditionalOption2 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cboConditionalValue1 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cboConditionalValue2 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cboGroupOption = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.lcgSections = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.lcgSectionOptions = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.EmptySpaceItem3 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.lcgSectionConditional = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.lciConditionalField = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciCondition = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciConditionalAndOr = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciConditionalField2 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciCondtionalOption2 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciConditionalValue2 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciConditionalValue1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lcgSectionGroupBy = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.lciGroupBy = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciSectionGroupOptions = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciTbrSectionDetailsTop = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciflxSections = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciExpandSelected = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlSections = New DevExpress.XtraLayout.LayoutControl()
        Me.tbrSections = New System.Windows.Forms.ToolStrip()
        Me.cmdFields = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmdSections = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.lcgLayout = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.lciTbrSections = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlFields = New DevExpress.XtraLayout.LayoutControl()
        Me.flxFunctions = New System.Windows.Forms.DataGridView()
        Me.colFunctionUID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colFunction = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colFunctionDescription = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colFunctionFormat = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.flxFormulas = New System.Windows.Forms.DataGridView()
        Me.colFormulaUID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colFormulaName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colFormulaText = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.lstFields = New DevExpress.XtraEditors.ListBoxControl()
        Me.Root = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.lcgFields = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.lciLstFields = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lcgFormulas = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.lciFlxFormulas = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lcgFunctions = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.lciFlxFunctions = New DevExpress.XtraLayout.LayoutControlItem()
        Me.tabReportOptions = New DevExpress.XtraTab.XtraTabPage()
        Me.LayoutControlReportOptions = New DevExpress.XtraLayout.LayoutControl()
        Me.lupEDIConnections = New DevExpress.XtraEditors.LookUpEdit()
        Me.lupFileType = New DevExpress.XtraEditors.LookUpEdit()
        Me.cboReportAppliesTo = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.txtSQL = New System.Windows.Forms.RichTextBox()
        Me.cmdTestAutoSQL = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdCopyAutoSQL = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdUnlockAutoSQL = New DevExpress.XtraEditors.SimpleButton()
        Me.lstTables = New DevExpress.XtraEditors.ListBoxControl()
        Me.cmdRefreshAutoTables = New DevExpress.XtraEditors.SimpleButton()
        Me.LayoutControlGroup1 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.lcgGeneralOptions = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.lciReportAppliesTo = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lblReportID = New DevExpress.XtraLayout.SimpleLabelItem()
        Me.lblReportUID = New DevExpress.XtraLayout.SimpleLabelItem()
        Me.lciFileType = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciEDIConnections = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lcgAdvanced = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.lciSQL1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciTestSQL1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciCopySQL1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciUnlockSQL1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciListSQL1Tables = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciRefreshAutoTables = New DevExpress.XtraLayout.LayoutControlItem()
        Me.EmptySpaceItem1 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.tbrTop = New System.Windows.Forms.ToolStrip()
        Me.cmdImportExport = New System.Windows.Forms.ToolStripDropDownButton()
        Me.mnuImport = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuExport = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmdFirst = New System.Windows.Forms.ToolStripButton()
        Me.cmdPrevious = New System.Windows.Forms.ToolStripButton()
        Me.lblReportName = New System.Windows.Forms.ToolStripLabel()
        Me.txtReportName = New System.Windows.Forms.ToolStripTextBox()
        Me.cmdNext = New System.Windows.Forms.ToolStripButton()
        Me.cmdLast = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmdSave = New System.Windows.Forms.ToolStripButton()
        Me.cmdDelete = New System.Windows.Forms.ToolStripButton()
        Me.cmdAdd = New System.Windows.Forms.ToolStripButton()
        Me.cmdCopyReport = New System.Windows.Forms.ToolStripButton()
        Me.cmdOpenReport = New System.Windows.Forms.ToolStripButton()
        Me.tmrGo = New System.Windows.Forms.Timer(Me.components)
        Me.tmrExpandSections = New System.Windows.Forms.Timer(Me.components)
        Me.flyPanelForMemoEdits = New DevExpress.Utils.FlyoutPanel()
        Me.flyControlForMemoEdits = New DevExpress.Utils.FlyoutPanelControl()
        Me.txtFlyoutSelection = New DevExpress.XtraEditors.TextEdit()
        Me.flyoutPanelForFormulas = New DevExpress.Utils.FlyoutPanel()
        Me.flyoutPanelControlForFormulas = New DevExpress.Utils.FlyoutPanelControl()
        Me.cmdOKFormula = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdCancelFormula = New DevExpress.XtraEditors.SimpleButton()
        Me.lblFormulaName = New DevExpress.XtraEditors.LabelControl()
        Me.txtFormula = New DevExpress.XtraEditors.MemoEdit()
        Me.txtFormulaName = New DevExpress.XtraEditors.TextEdit()
        CType(Me.tabsFileMaker, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabsFileMaker.SuspendLayout()
        Me.tabLayout.SuspendLayout()
        CType(Me.splitFields, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.splitFields.Panel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.splitFields.Panel1.SuspendLayout()
        CType(Me.splitFields.Panel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.splitFields.Panel2.SuspendLayout()
        Me.splitFields.SuspendLayout()
        CType(Me.splitSections, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.splitSections.Panel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.splitSections.Panel1.SuspendLayout()
        CType(Me.splitSections.Panel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.splitSections.Panel2.SuspendLayout()
        Me.splitSections.SuspendLayout()
        CType(Me.LayoutControlSectionDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControlSectionDetails.SuspendLayout()
        CType(Me.cboGroupByField.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.flxSections, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tbrSectionDetailsTop.SuspendLayout()
        CType(Me.ckExpandSelected.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboConditionalField.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboConditionalOption.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboConditionalAndOr.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboConditionalField2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboConditionalOption2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboConditionalValue1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboConditionalValue2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboGroupOption.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcgSections, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcgSectionOptions, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcgSectionConditional, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciConditionalField, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciCondition, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciConditionalAndOr, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciConditionalField2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciCondtionalOption2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciConditionalValue2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciConditionalValue1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcgSectionGroupBy, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciGroupBy, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciSectionGroupOptions, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciTbrSectionDetailsTop, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciflxSections, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciExpandSelected, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlSections, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControlSections.SuspendLayout()
        Me.tbrSections.SuspendLayout()
        CType(Me.lcgLayout, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciTbrSections, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlFields, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControlFields.SuspendLayout()
        CType(Me.flxFunctions, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.flxFormulas, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lstFields, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Root, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcgFields, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciLstFields, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcgFormulas, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciFlxFormulas, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcgFunctions, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciFlxFunctions, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabReportOptions.SuspendLayout()
        CType(Me.LayoutControlReportOptions, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControlReportOptions.SuspendLayout()
        CType(Me.lupEDIConnections.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lupFileType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboReportAppliesTo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lstTables, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcgGeneralOptions, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciReportAppliesTo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblReportID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblReportUID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciFileType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciEDIConnections, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcgAdvanced, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciSQL1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciTestSQL1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciCopySQL1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciUnlockSQL1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciListSQL1Tables, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciRefreshAutoTables, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tbrTop.SuspendLayout()
        CType(Me.flyPanelForMemoEdits, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.flyPanelForMemoEdits.SuspendLayout()
        CType(Me.flyControlForMemoEdits, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.flyControlForMemoEdits.SuspendLayout()
        CType(Me.txtFlyoutSelection.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.flyoutPanelForFormulas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.flyoutPanelForFormulas.SuspendLayout()
        CType(Me.flyoutPanelControlForFormulas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.flyoutPanelControlForFormulas.SuspendLayout()
        CType(Me.txtFormula.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFormulaName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tabsFileMaker
        '
        Me.tabsFileMaker.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabsFileMaker.Location = New System.Drawing.Point(0, 25)
        Me.tabsFileMaker.Name = "tabsFileMaker"
        Me.tabsFileMaker.SelectedTabPage = Me.tabLayout
        Me.tabsFileMaker.Size = New System.Drawing.Size(1146, 887)
        Me.tabsFileMaker.TabIndex = 0
        Me.tabsFileMaker.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.tabLayout, Me.tabReportOptions})
        '
        'tabLayout
        '
        Me.tabLayout.Controls.Add(Me.splitFields)
        Me.tabLayout.Name = "tabLayout"
        Me.tabLayout.Size = New System.Drawing.Size(1138, 857)
        Me.tabLayout.Text = "Layout"
        '
        'splitFields
        '
        Me.splitFields.CollapsePanel = DevExpress.XtraEditors.SplitCollapsePanel.Panel2
        Me.splitFields.Dock = System.Windows.Forms.DockStyle.Fill
        Me.splitFields.Location = New System.Drawing.Point(0, 0)
        Me.splitFields.Name = "splitFields"
        '
        'splitFields.Panel1
        '
        Me.splitFields.Panel1.Controls.Add(Me.splitSections)
        Me.splitFields.Panel1.Text = "Panel1"
        '
        'splitFields.Panel2
        '
        Me.splitFields.Panel2.Controls.Add(Me.LayoutControlFields)
        Me.splitFields.Panel2.Text = "Panel2"
        Me.splitFields.Size = New System.Drawing.Size(1138, 857)
        Me.splitFields.SplitterPosition = 832
        Me.splitFields.TabIndex = 0
        '
        'splitSections
        '
        Me.splitSections.CollapsePanel = DevExpress.XtraEditors.SplitCollapsePanel.Panel1
        Me.splitSections.Dock = System.Windows.Forms.DockStyle.Fill
        Me.splitSections.Location = New System.Drawing.Point(0, 0)
        Me.splitSections.Name = "splitSections"
        '
        'splitSections.Panel1
        '
        Me.splitSections.Panel1.Controls.Add(Me.LayoutControlSectionDetails)
        Me.splitSections.Panel1.Text = "Panel1"
        '
        'splitSections.Panel2
        '
        Me.splitSections.Panel2.Controls.Add(Me.LayoutControlSections)
        Me.splitSections.Panel2.Text = "Panel2"
        Me.splitSections.Size = New System.Drawing.Size(832, 857)
        Me.splitSections.SplitterPosition = 230
        Me.splitSections.TabIndex = 1
        '
        'LayoutControlSectionDetails
        '
        Me.LayoutControlSectionDetails.Controls.Add(Me.cboGroupByField)
        Me.LayoutControlSectionDetails.Controls.Add(Me.flxSections)
        Me.LayoutControlSectionDetails.Controls.Add(Me.tbrSectionDetailsTop)
        Me.LayoutControlSectionDetails.Controls.Add(Me.ckExpandSelected)
        Me.LayoutControlSectionDetails.Controls.Add(Me.cboConditionalField)
        Me.LayoutControlSectionDetails.Controls.Add(Me.cboConditionalOption)
        Me.LayoutControlSectionDetails.Controls.Add(Me.cboConditionalAndOr)
        Me.LayoutControlSectionDetails.Controls.Add(Me.cboConditionalField2)
        Me.LayoutControlSectionDetails.Controls.Add(Me.cboConditionalOption2)
        Me.LayoutControlSectionDetails.Controls.Add(Me.cboConditionalValue1)
        Me.LayoutControlSectionDetails.Controls.Add(Me.cboConditionalValue2)
        Me.LayoutControlSectionDetails.Controls.Add(Me.cboGroupOption)
        Me.LayoutControlSectionDetails.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutControlSectionDetails.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlSectionDetails.Name = "LayoutControlSectionDetails"
        Me.LayoutControlSectionDetails.Root = Me.lcgSections
        Me.LayoutControlSectionDetails.Size = New System.Drawing.Size(230, 857)
        Me.LayoutControlSectionDetails.TabIndex = 0
        Me.LayoutControlSectionDetails.Text = "LayoutControl1"
        '
        'cboGroupByField
        '
        Me.cboGroupByField.Location = New System.Drawing.Point(31, 512)
        Me.cboGroupByField.Name = "cboGroupByField"
        Me.cboGroupByField.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboGroupByField.Size = New System.Drawing.Size(168, 20)
        Me.cboGroupByField.StyleController = Me.LayoutControlSectionDetails
        Me.cboGroupByField.TabIndex = 88
        '
        'flxSections
        '
        Me.flxSections.AllowUserToAddRows = False
        Me.flxSections.AllowUserToDeleteRows = False
        Me.flxSections.AllowUserToResizeColumns = False
        Me.flxSections.AllowUserToResizeRows = False
        Me.flxSections.BackgroundColor = System.Drawing.SystemColors.Window
        Me.flxSections.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.flxSections.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colSectionUID, Me.colSectionKey, Me.colSectionOrder, Me.colSectionName, Me.colSectionGroupBy, Me.colSectionGroupOption, Me.colSectionOptional, Me.colSectionText, Me.colSectionConditionalField, Me.colSectionConditionalOption, Me.colSectionConditionalValue, Me.colSectionConditionAndOr, Me.colSectionConditionalField2, Me.colSectionConditionalOption2, Me.colSectionConditionalValue2})
        Me.flxSections.Location = New System.Drawing.Point(7, 31)
        Me.flxSections.MultiSelect = False
        Me.flxSections.Name = "flxSections"
        Me.flxSections.RowHeadersVisible = False
        Me.flxSections.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.flxSections.Size = New System.Drawing.Size(216, 389)
        Me.flxSections.TabIndex = 90
        '
        'colSectionUID
        '
        Me.colSectionUID.HeaderText = "UID"
        Me.colSectionUID.Name = "colSectionUID"
        Me.colSectionUID.ReadOnly = True
        Me.colSectionUID.Visible = False
        '
        'colSectionKey
        '
        Me.colSectionKey.HeaderText = "Section Key"
        Me.colSectionKey.Name = "colSectionKey"
        Me.colSectionKey.Visible = False
        '
        'colSectionOrder
        '
        Me.colSectionOrder.HeaderText = "Order"
        Me.colSectionOrder.Name = "colSectionOrder"
        Me.colSectionOrder.ReadOnly = True
        Me.colSectionOrder.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.colSectionOrder.Visible = False
        Me.colSectionOrder.Width = 50
        '
        'colSectionName
        '
        Me.colSectionName.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colSectionName.HeaderText = "Section"
        Me.colSectionName.Name = "colSectionName"
        Me.colSectionName.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        '
        'colSectionGroupBy
        '
        Me.colSectionGroupBy.HeaderText = "Group By"
        Me.colSectionGroupBy.Name = "colSectionGroupBy"
        Me.colSectionGroupBy.ReadOnly = True
        Me.colSectionGroupBy.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.colSectionGroupBy.Visible = False
        Me.colSectionGroupBy.Width = 150
        '
        'colSectionGroupOption
        '
        Me.colSectionGroupOption.HeaderText = "Group Option"
        Me.colSectionGroupOption.Name = "colSectionGroupOption"
        Me.colSectionGroupOption.Visible = False
        '
        'colSectionOptional
        '
        Me.colSectionOptional.HeaderText = "Optional"
        Me.colSectionOptional.Name = "colSectionOptional"
        Me.colSectionOptional.ReadOnly = True
        Me.colSectionOptional.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.colSectionOptional.Visible = False
        '
        'colSectionText
        '
        Me.colSectionText.HeaderText = "Text"
        Me.colSectionText.Name = "colSectionText"
        Me.colSectionText.ReadOnly = True
        Me.colSectionText.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.colSectionText.Visible = False
        '
        'colSectionConditionalField
        '
        Me.colSectionConditionalField.HeaderText = "Conditional Field"
        Me.colSectionConditionalField.Name = "colSectionConditionalField"
        Me.colSectionConditionalField.Visible = False
        '
        'colSectionConditionalOption
        '
        Me.colSectionConditionalOption.HeaderText = "Conditional Option"
        Me.colSectionConditionalOption.Name = "colSectionConditionalOption"
        Me.colSectionConditionalOption.Visible = False
        '
        'colSectionConditionalValue
        '
        Me.colSectionConditionalValue.HeaderText = "Condition"
        Me.colSectionConditionalValue.Name = "colSectionConditionalValue"
        Me.colSectionConditionalValue.Visible = False
        '
        'colSectionConditionAndOr
        '
        Me.colSectionConditionAndOr.HeaderText = "And\Or"
        Me.colSectionConditionAndOr.Name = "colSectionConditionAndOr"
        Me.colSectionConditionAndOr.Visible = False
        '
        'colSectionConditionalField2
        '
        Me.colSectionConditionalField2.HeaderText = "Conditional Field 2"
        Me.colSectionConditionalField2.Name = "colSectionConditionalField2"
        Me.colSectionConditionalField2.Visible = False
        '
        'colSectionConditionalOption2
        '
        Me.colSectionConditionalOption2.HeaderText = "Conditional Option 2"
        Me.colSectionConditionalOption2.Name = "colSectionConditionalOption2"
        Me.colSectionConditionalOption2.Visible = False
        '
        'colSectionConditionalValue2
        '
        Me.colSectionConditionalValue2.HeaderText = "Conditional Value 2"
        Me.colSectionConditionalValue2.Name = "colSectionConditionalValue2"
        Me.colSectionConditionalValue2.Visible = False
        '
        'tbrSectionDetailsTop
        '
        Me.tbrSectionDetailsTop.AutoSize = False
        Me.tbrSectionDetailsTop.Dock = System.Windows.Forms.DockStyle.None
        Me.tbrSectionDetailsTop.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmdAddSection, Me.cmdDeleteSection, Me.cmdMoveUp, Me.cmdMoveDown})
        Me.tbrSectionDetailsTop.Location = New System.Drawing.Point(7, 7)
        Me.tbrSectionDetailsTop.Name = "tbrSectionDetailsTop"
        Me.tbrSectionDetailsTop.Size = New System.Drawing.Size(216, 20)
        Me.tbrSectionDetailsTop.TabIndex = 86
        Me.tbrSectionDetailsTop.Text = "ToolStrip1"
        '
        'cmdAddSection
        '
        Me.cmdAddSection.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.cmdAddSection.Image = My.Resources.Resources.add
        Me.cmdAddSection.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdAddSection.Name = "cmdAddSection"
        Me.cmdAddSection.Size = New System.Drawing.Size(23, 17)
        Me.cmdAddSection.Text = "Add Section"
        '
        'cmdDeleteSection
        '
        Me.cmdDeleteSection.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.cmdDeleteSection.Image = My.Resources.Resources.delete
        Me.cmdDeleteSection.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdDeleteSection.Name = "cmdDeleteSection"
        Me.cmdDeleteSection.Size = New System.Drawing.Size(23, 17)
        Me.cmdDeleteSection.Text = "Delete Section"
        '
        'cmdMoveUp
        '
        Me.cmdMoveUp.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.cmdMoveUp.Image = My.Resources.Resources.up
        Me.cmdMoveUp.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdMoveUp.Name = "cmdMoveUp"
        Me.cmdMoveUp.Size = New System.Drawing.Size(23, 17)
        Me.cmdMoveUp.Text = "Move Up"
        '
        'cmdMoveDown
        '
        Me.cmdMoveDown.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.cmdMoveDown.Image = My.Resources.Resources.down
        Me.cmdMoveDown.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdMoveDown.Name = "cmdMoveDown"
        Me.cmdMoveDown.Size = New System.Drawing.Size(23, 17)
        Me.cmdMoveDown.Text = "Move Down"
        '
        'ckExpandSelected
        '
        Me.ckExpandSelected.Location = New System.Drawing.Point(7, 424)
        Me.ckExpandSelected.Name = "ckExpandSelected"
        Me.ckExpandSelected.Properties.Caption = "Automatically Expand Selected Section"
        Me.ckExpandSelected.Size = New System.Drawing.Size(216, 20)
        Me.ckExpandSelected.StyleController = Me.LayoutControlSectionDetails
        Me.ckExpandSelected.TabIndex = 91
        '
        'cboConditionalField
        '
        Me.cboConditionalField.Location = New System.Drawing.Point(31, 604)
        Me.cboConditionalField.Name = "cboConditionalField"
        Me.cboConditionalField.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboConditionalField.Size = New System.Drawing.Size(168, 20)
        Me.cboConditionalField.StyleController = Me.LayoutControlSectionDetails
        Me.cboConditionalField.TabIndex = 93
        '
        'cboConditionalOption
        '
        Me.cboConditionalOption.Location = New System.Drawing.Point(31, 628)
        Me.cboConditionalOption.Name = "cboConditionalOption"
        Me.cboConditionalOption.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[True]
        Me.cboConditionalOption.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboConditionalOption.Properties.Items.AddRange(New Object() {"Is Equal To", "Is Not Equal To", "Is Greater Than", "Is Less Than"})
        Me.cboConditionalOption.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.cboConditionalOption.Size = New System.Drawing.Size(168, 20)
        Me.cboConditionalOption.StyleController = Me.LayoutControlSectionDetails
        Me.cboConditionalOption.TabIndex = 94
        '
        'cboConditionalAndOr
        '
        Me.cboConditionalAndOr.EditValue = ""
        Me.cboConditionalAndOr.Location = New System.Drawing.Point(31, 676)
        Me.cboConditionalAndOr.Name = "cboConditionalAndOr"
        Me.cboConditionalAndOr.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboConditionalAndOr.Properties.Items.AddRange(New Object() {"", "AND", "OR"})
        Me.cboConditionalAndOr.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.cboConditionalAndOr.Size = New System.Drawing.Size(168, 20)
        Me.cboConditionalAndOr.StyleController = Me.LayoutControlSectionDetails
        Me.cboConditionalAndOr.TabIndex = 96
        '
        'cboConditionalField2
        '
        Me.cboConditionalField2.Location = New System.Drawing.Point(31, 700)
        Me.cboConditionalField2.Name = "cboConditionalField2"
        Me.cboConditionalField2.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboConditionalField2.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.cboConditionalField2.Size = New System.Drawing.Size(168, 20)
        Me.cboConditionalField2.StyleController = Me.LayoutControlSectionDetails
        Me.cboConditionalField2.TabIndex = 97
        '
        'cboConditionalOption2
        '
        Me.cboConditionalOption2.Location = New System.Drawing.Point(31, 724)
        Me.cboConditionalOption2.Name = "cboConditionalOption2"
        Me.cboConditionalOption2.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboConditionalOption2.Properties.Items.AddRange(New Object() {"Is Equal To", "Is Not Equal To", "Is Greater Than", "Is Less Than"})
        Me.cboConditionalOption2.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.cboConditionalOption2.Size = New System.Drawing.Size(168, 20)
        Me.cboConditionalOption2.StyleController = Me.LayoutControlSectionDetails
        Me.cboConditionalOption2.TabIndex = 98
        '
        'cboConditionalValue1
        '
        Me.cboConditionalValue1.Location = New System.Drawing.Point(31, 652)
        Me.cboConditionalValue1.Name = "cboConditionalValue1"
        Me.cboConditionalValue1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboConditionalValue1.Size = New System.Drawing.Size(168, 20)
        Me.cboConditionalValue1.StyleController = Me.LayoutControlSectionDetails
        Me.cboConditionalValue1.TabIndex = 100
        '
        'cboConditionalValue2
        '
        Me.cboConditionalValue2.Location = New System.Drawing.Point(31, 748)
        Me.cboConditionalValue2.Name = "cboConditionalValue2"
        Me.cboConditionalValue2.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboConditionalValue2.Size = New System.Drawing.Size(168, 20)
        Me.cboConditionalValue2.StyleController = Me.LayoutControlSectionDetails
        Me.cboConditionalValue2.TabIndex = 101
        '
        'cboGroupOption
        '
        Me.cboGroupOption.Location = New System.Drawing.Point(31, 536)
        Me.cboGroupOption.Name = "cboGroupOption"
        Me.cboGroupOption.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[True]
        Me.cboGroupOption.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboGroupOption.Properties.Items.AddRange(New Object() {"Repeats", "Only Show First", "Only Show Last"})
        Me.cboGroupOption.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.cboGroupOption.Size = New System.Drawing.Size(168, 20)
        Me.cboGroupOption.StyleController = Me.LayoutControlSectionDetails
        Me.cboGroupOption.TabIndex = 102
        '
        'lcgSections
        '
        Me.lcgSections.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.lcgSections.GroupBordersVisible = False
        Me.lcgSections.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lcgSectionOptions, Me.lciTbrSectionDetailsTop, Me.lciflxSections, Me.lciExpandSelected})
        Me.lcgSections.Name = "lcgSections"
        Me.lcgSections.Padding = New DevExpress.XtraLayout.Utils.Padding(5, 5, 5, 5)
        Me.lcgSections.Size = New System.Drawing.Size(230, 857)
        Me.lcgSections.TextVisible = False
        '
        'lcgSectionOptions
        '
        Me.lcgSectionOptions.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.EmptySpaceItem3, Me.lcgSectionConditional, Me.lcgSectionGroupBy})
        Me.lcgSectionOptions.Location = New System.Drawing.Point(0, 441)
        Me.lcgSectionOptions.Name = "lcgSectionOptions"
        Me.lcgSectionOptions.Size = New System.Drawing.Size(220, 406)
        Me.lcgSectionOptions.Text = "Section Options"
        '
        'EmptySpaceItem3
        '
        Me.EmptySpaceItem3.Location = New System.Drawing.Point(0, 304)
        Me.EmptySpaceItem3.Name = "EmptySpaceItem3"
        Me.EmptySpaceItem3.Size = New System.Drawing.Size(196, 58)
        '
        'lcgSectionConditional
        '
        Me.lcgSectionConditional.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciConditionalField, Me.lciCondition, Me.lciConditionalAndOr, Me.lciConditionalField2, Me.lciCondtionalOption2, Me.lciConditionalValue2, Me.lciConditionalValue1})
        Me.lcgSectionConditional.Location = New System.Drawing.Point(0, 92)
        Me.lcgSectionConditional.Name = "lcgSectionConditional"
        Me.lcgSectionConditional.Size = New System.Drawing.Size(196, 212)
        Me.lcgSectionConditional.Text = "Only Include Section If"
        '
        'lciConditionalField
        '
        Me.lciConditionalField.AppearanceItemCaption.Options.UseTextOptions = True
        Me.lciConditionalField.AppearanceItemCaption.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lciConditionalField.AppearanceItemCaptionDisabled.Options.UseTextOptions = True
        Me.lciConditionalField.AppearanceItemCaptionDisabled.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Top
        Me.lciConditionalField.Control = Me.cboConditionalField
        Me.lciConditionalField.Location = New System.Drawing.Point(0, 0)
        Me.lciConditionalField.Name = "lciConditionalField"
        Me.lciConditionalField.Size = New System.Drawing.Size(172, 24)
        Me.lciConditionalField.Text = "Field"
        Me.lciConditionalField.TextLocation = DevExpress.Utils.Locations.Left
        Me.lciConditionalField.TextVisible = False
        '
        'lciCondition
        '
        Me.lciCondition.Control = Me.cboConditionalOption
        Me.lciCondition.Location = New System.Drawing.Point(0, 24)
        Me.lciCondition.Name = "lciCondition"
        Me.lciCondition.Size = New System.Drawing.Size(172, 24)
        Me.lciCondition.TextVisible = False
        '
        'lciConditionalAndOr
        '
        Me.lciConditionalAndOr.Control = Me.cboConditionalAndOr
        Me.lciConditionalAndOr.Location = New System.Drawing.Point(0, 72)
        Me.lciConditionalAndOr.Name = "lciConditionalAndOr"
        Me.lciConditionalAndOr.Size = New System.Drawing.Size(172, 24)
        Me.lciConditionalAndOr.TextVisible = False
        '
        'lciConditionalField2
        '
        Me.lciConditionalField2.Control = Me.cboConditionalField2
        Me.lciConditionalField2.Location = New System.Drawing.Point(0, 96)
        Me.lciConditionalField2.Name = "lciConditionalField2"
        Me.lciConditionalField2.Size = New System.Drawing.Size(172, 24)
        Me.lciConditionalField2.TextVisible = False
        '
        'lciCondtionalOption2
        '
        Me.lciCondtionalOption2.Control = Me.cboConditionalOption2
        Me.lciCondtionalOption2.Location = New System.Drawing.Point(0, 120)
        Me.lciCondtionalOption2.Name = "lciCondtionalOption2"
        Me.lciCondtionalOption2.Size = New System.Drawing.Size(172, 24)
        Me.lciCondtionalOption2.TextVisible = False
        '
        'lciConditionalValue2
        '
        Me.lciConditionalValue2.Control = Me.cboConditionalValue2
        Me.lciConditionalValue2.Location = New System.Drawing.Point(0, 144)
        Me.lciConditionalValue2.Name = "lciConditionalValue2"
        Me.lciConditionalValue2.Size = New System.Drawing.Size(172, 24)
        Me.lciConditionalValue2.TextVisible = False
        '
        'lciConditionalValue1
        '
        Me.lciConditionalValue1.Control = Me.cboConditionalValue1
        Me.lciConditionalValue1.Location = New System.Drawing.Point(0, 48)
        Me.lciConditionalValue1.Name = "lciConditionalValue1"
        Me.lciConditionalValue1.Size = New System.Drawing.Size(172, 24)
        Me.lciConditionalValue1.TextVisible = False
        '
        'lcgSectionGroupBy
        '
        Me.lcgSectionGroupBy.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciGroupBy, Me.lciSectionGroupOptions})
        Me.lcgSectionGroupBy.Location = New System.Drawing.Point(0, 0)
        Me.lcgSectionGroupBy.Name = "lcgSectionGroupBy"
        Me.lcgSectionGroupBy.Size = New System.Drawing.Size(196, 92)
        Me.lcgSectionGroupBy.Text = "Group Section By"
        '
        'lciGroupBy
        '
        Me.lciGroupBy.AppearanceItemCaption.Options.UseTextOptions = True
        Me.lciGroupBy.AppearanceItemCaption.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lciGroupBy.Control = Me.cboGroupByField
        Me.lciGroupBy.Location = New System.Drawing.Point(0, 0)
        Me.lciGroupBy.Name = "lciGroupBy"
        Me.lciGroupBy.Size = New System.Drawing.Size(172, 24)
        Me.lciGroupBy.Text = "Field"
        Me.lciGroupBy.TextLocation = DevExpress.Utils.Locations.Left
        Me.lciGroupBy.TextVisible = False
        '
        'lciSectionGroupOptions
        '
        Me.lciSectionGroupOptions.Control = Me.cboGroupOption
        Me.lciSectionGroupOptions.Location = New System.Drawing.Point(0, 24)
        Me.lciSectionGroupOptions.Name = "lciSectionGroupOptions"
        Me.lciSectionGroupOptions.Size = New System.Drawing.Size(172, 24)
        Me.lciSectionGroupOptions.TextVisible = False
        '
        'lciTbrSectionDetailsTop
        '
        Me.lciTbrSectionDetailsTop.Control = Me.tbrSectionDetailsTop
        Me.lciTbrSectionDetailsTop.Location = New System.Drawing.Point(0, 0)
        Me.lciTbrSectionDetailsTop.MaxSize = New System.Drawing.Size(0, 30)
        Me.lciTbrSectionDetailsTop.MinSize = New System.Drawing.Size(104, 24)
        Me.lciTbrSectionDetailsTop.Name = "lciTbrSectionDetailsTop"
        Me.lciTbrSectionDetailsTop.Size = New System.Drawing.Size(220, 24)
        Me.lciTbrSectionDetailsTop.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.lciTbrSectionDetailsTop.TextVisible = False
        '
        'lciflxSections
        '
        Me.lciflxSections.Control = Me.flxSections
        Me.lciflxSections.Location = New System.Drawing.Point(0, 24)
        Me.lciflxSections.Name = "lciflxSections"
        Me.lciflxSections.Size = New System.Drawing.Size(220, 393)
        Me.lciflxSections.Text = "Sections"
        Me.lciflxSections.TextLocation = DevExpress.Utils.Locations.Left
        Me.lciflxSections.TextVisible = False
        '
        'lciExpandSelected
        '
        Me.lciExpandSelected.Control = Me.ckExpandSelected
        Me.lciExpandSelected.Location = New System.Drawing.Point(0, 417)
        Me.lciExpandSelected.Name = "lciExpandSelected"
        Me.lciExpandSelected.Size = New System.Drawing.Size(220, 24)
        Me.lciExpandSelected.TextVisible = False
        '
        'LayoutControlSections
        '
        Me.LayoutControlSections.Controls.Add(Me.tbrSections)
        Me.LayoutControlSections.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutControlSections.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlSections.Name = "LayoutControlSections"
        Me.LayoutControlSections.Root = Me.lcgLayout
        Me.LayoutControlSections.Size = New System.Drawing.Size(596, 857)
        Me.LayoutControlSections.TabIndex = 0
        Me.LayoutControlSections.Text = "Sections"
        '
        'tbrSections
        '
        Me.tbrSections.AutoSize = False
        Me.tbrSections.Dock = System.Windows.Forms.DockStyle.None
        Me.tbrSections.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmdFields, Me.ToolStripSeparator1, Me.cmdSections, Me.ToolStripSeparator2})
        Me.tbrSections.Location = New System.Drawing.Point(7, 7)
        Me.tbrSections.Name = "tbrSections"
        Me.tbrSections.Size = New System.Drawing.Size(582, 26)
        Me.tbrSections.TabIndex = 7
        Me.tbrSections.Text = "ToolStrip1"
        '
        'cmdFields
        '
        Me.cmdFields.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.cmdFields.CheckOnClick = True
        Me.cmdFields.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.cmdFields.Image = CType(resources.GetObject("cmdFields.Image"), System.Drawing.Image)
        Me.cmdFields.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdFields.Name = "cmdFields"
        Me.cmdFields.Size = New System.Drawing.Size(41, 23)
        Me.cmdFields.Text = "Fields"
        Me.cmdFields.ToolTipText = "Fields"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 26)
        '
        'cmdSections
        '
        Me.cmdSections.CheckOnClick = True
        Me.cmdSections.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.cmdSections.Image = CType(resources.GetObject("cmdSections.Image"), System.Drawing.Image)
        Me.cmdSections.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdSections.Name = "cmdSections"
        Me.cmdSections.Size = New System.Drawing.Size(55, 23)
        Me.cmdSections.Text = "Sections"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 26)
        '
        'lcgLayout
        '
        Me.lcgLayout.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.lcgLayout.GroupBordersVisible = False
        Me.lcgLayout.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciTbrSections})
        Me.lcgLayout.Name = "lcgLayout"
        Me.lcgLayout.Padding = New DevExpress.XtraLayout.Utils.Padding(5, 5, 5, 5)
        Me.lcgLayout.Size = New System.Drawing.Size(596, 857)
        Me.lcgLayout.TextVisible = False
        '
        'lciTbrSections
        '
        Me.lciTbrSections.Control = Me.tbrSections
        Me.lciTbrSections.Location = New System.Drawing.Point(0, 0)
        Me.lciTbrSections.MaxSize = New System.Drawing.Size(0, 30)
        Me.lciTbrSections.MinSize = New System.Drawing.Size(173, 24)
        Me.lciTbrSections.Name = "lciTbrSections"
        Me.lciTbrSections.Size = New System.Drawing.Size(586, 847)
        Me.lciTbrSections.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.lciTbrSections.Text = "Toolbar Section Top"
        Me.lciTbrSections.TextLocation = DevExpress.Utils.Locations.Top
        Me.lciTbrSections.TextVisible = False
        '
        'LayoutControlFields
        '
        Me.LayoutControlFields.Controls.Add(Me.flxFunctions)
        Me.LayoutControlFields.Controls.Add(Me.flxFormulas)
        Me.LayoutControlFields.Controls.Add(Me.lstFields)
        Me.LayoutControlFields.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutControlFields.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlFields.Name = "LayoutControlFields"
        Me.LayoutControlFields.Root = Me.Root
        Me.LayoutControlFields.Size = New System.Drawing.Size(300, 857)
        Me.LayoutControlFields.TabIndex = 0
        Me.LayoutControlFields.Text = "LayoutControl1"
        '
        'flxFunctions
        '
        Me.flxFunctions.BackgroundColor = System.Drawing.SystemColors.Window
        Me.flxFunctions.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.flxFunctions.ColumnHeadersVisible = False
        Me.flxFunctions.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colFunctionUID, Me.colFunction, Me.colFunctionDescription, Me.colFunctionFormat})
        Me.flxFunctions.Location = New System.Drawing.Point(24, 651)
        Me.flxFunctions.MultiSelect = False
        Me.flxFunctions.Name = "flxFunctions"
        Me.flxFunctions.ReadOnly = True
        Me.flxFunctions.RowHeadersVisible = False
        Me.flxFunctions.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.flxFunctions.Size = New System.Drawing.Size(252, 182)
        Me.flxFunctions.TabIndex = 8
        '
        'colFunctionUID
        '
        Me.colFunctionUID.HeaderText = "UID"
        Me.colFunctionUID.Name = "colFunctionUID"
        Me.colFunctionUID.ReadOnly = True
        Me.colFunctionUID.Visible = False
        '
        'colFunction
        '
        Me.colFunction.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colFunction.HeaderText = "Function Text"
        Me.colFunction.Name = "colFunction"
        Me.colFunction.ReadOnly = True
        '
        'colFunctionDescription
        '
        Me.colFunctionDescription.HeaderText = "Description"
        Me.colFunctionDescription.Name = "colFunctionDescription"
        Me.colFunctionDescription.ReadOnly = True
        Me.colFunctionDescription.Visible = False
        '
        'colFunctionFormat
        '
        Me.colFunctionFormat.HeaderText = "Format"
        Me.colFunctionFormat.Name = "colFunctionFormat"
        Me.colFunctionFormat.ReadOnly = True
        Me.colFunctionFormat.Visible = False
        '
        'flxFormulas
        '
        Me.flxFormulas.BackgroundColor = System.Drawing.SystemColors.Window
        Me.flxFormulas.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.flxFormulas.ColumnHeadersVisible = False
        Me.flxFormulas.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colFormulaUID, Me.colFormulaName, Me.colFormulaText})
        Me.flxFormulas.Location = New System.Drawing.Point(24, 372)
        Me.flxFormulas.MultiSelect = False
        Me.flxFormulas.Name = "flxFormulas"
        Me.flxFormulas.RowHeadersVisible = False
        Me.flxFormulas.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.flxFormulas.Size = New System.Drawing.Size(252, 231)
        Me.flxFormulas.TabIndex = 7
        '
        'colFormulaUID
        '
        Me.colFormulaUID.HeaderText = "UID"
        Me.colFormulaUID.Name = "colFormulaUID"
        Me.colFormulaUID.Visible = False
        '
        'colFormulaName
        '
        Me.colFormulaName.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colFormulaName.HeaderText = "Name"
        Me.colFormulaName.Name = "colFormulaName"
        '
        'colFormulaText
        '
        Me.colFormulaText.HeaderText = "Text"
        Me.colFormulaText.Name = "colFormulaText"
        Me.colFormulaText.Visible = False
        '
        'lstFields
        '
        Me.lstFields.Location = New System.Drawing.Point(24, 44)
        Me.lstFields.Name = "lstFields"
        Me.lstFields.Size = New System.Drawing.Size(252, 278)
        Me.lstFields.SortOrder = System.Windows.Forms.SortOrder.Ascending
        Me.lstFields.StyleController = Me.LayoutControlFields
        Me.lstFields.TabIndex = 4
        '
        'Root
        '
        Me.Root.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.Root.GroupBordersVisible = False
        Me.Root.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lcgFields, Me.lcgFormulas, Me.lcgFunctions})
        Me.Root.Name = "Root"
        Me.Root.Size = New System.Drawing.Size(300, 857)
        Me.Root.TextVisible = False
        '
        'lcgFields
        '
        Me.lcgFields.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciLstFields})
        Me.lcgFields.Location = New System.Drawing.Point(0, 0)
        Me.lcgFields.Name = "lcgFields"
        Me.lcgFields.Size = New System.Drawing.Size(280, 326)
        Me.lcgFields.Text = "Fields"
        '
        'lciLstFields
        '
        Me.lciLstFields.Control = Me.lstFields
        Me.lciLstFields.Location = New System.Drawing.Point(0, 0)
        Me.lciLstFields.Name = "lciLstFields"
        Me.lciLstFields.Size = New System.Drawing.Size(256, 282)
        Me.lciLstFields.TextVisible = False
        '
        'lcgFormulas
        '
        Me.lcgFormulas.CustomHeaderButtons.AddRange(New DevExpress.XtraEditors.ButtonPanel.IBaseButton() {New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("Add", True, GroupBoxButtonImageOptions5, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "", -1, True, Nothing, True, False, True, Nothing, -1), New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("Edit", True, GroupBoxButtonImageOptions6, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "", -1, True, Nothing, True, False, True, Nothing, -1), New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("Delete", True, GroupBoxButtonImageOptions1, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "", -1, True, Nothing, True, False, True, Nothing, -1)})
        Me.lcgFormulas.HeaderButtonsLocation = DevExpress.Utils.GroupElementLocation.AfterText
        Me.lcgFormulas.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciFlxFormulas})
        Me.lcgFormulas.Location = New System.Drawing.Point(0, 326)
        Me.lcgFormulas.Name = "lcgFormulas"
        Me.lcgFormulas.Size = New System.Drawing.Size(280, 281)
        Me.lcgFormulas.Text = "Formulas"
        '
        'lciFlxFormulas
        '
        Me.lciFlxFormulas.Control = Me.flxFormulas
        Me.lciFlxFormulas.Location = New System.Drawing.Point(0, 0)
        Me.lciFlxFormulas.Name = "lciFlxFormulas"
        Me.lciFlxFormulas.Size = New System.Drawing.Size(256, 235)
        Me.lciFlxFormulas.TextVisible = False
        '
        'lcgFunctions
        '
        Me.lcgFunctions.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciFlxFunctions})
        Me.lcgFunctions.Location = New System.Drawing.Point(0, 607)
        Me.lcgFunctions.Name = "lcgFunctions"
        Me.lcgFunctions.Size = New System.Drawing.Size(280, 230)
        Me.lcgFunctions.Text = "Functions"
        '
        'lciFlxFunctions
        '
        Me.lciFlxFunctions.Control = Me.flxFunctions
        Me.lciFlxFunctions.Location = New System.Drawing.Point(0, 0)
        Me.lciFlxFunctions.Name = "lciFlxFunctions"
        Me.lciFlxFunctions.Size = New System.Drawing.Size(256, 186)
        Me.lciFlxFunctions.TextVisible = False
        '
        'tabReportOptions
        '
        Me.tabReportOptions.Controls.Add(Me.LayoutControlReportOptions)
        Me.tabReportOptions.Name = "tabReportOptions"
        Me.tabReportOptions.Size = New System.Drawing.Size(1138, 857)
        Me.tabReportOptions.Text = "Report Options"
        '
        'LayoutControlReportOptions
        '
        Me.LayoutControlReportOptions.Controls.Add(Me.lupEDIConnections)
        Me.LayoutControlReportOptions.Controls.Add(Me.lupFileType)
        Me.LayoutControlReportOptions.Controls.Add(Me.cboReportAppliesTo)
        Me.LayoutControlReportOptions.Controls.Add(Me.txtSQL)
        Me.LayoutControlReportOptions.Controls.Add(Me.cmdTestAutoSQL)
        Me.LayoutControlReportOptions.Controls.Add(Me.cmdCopyAutoSQL)
        Me.LayoutControlReportOptions.Controls.Add(Me.cmdUnlockAutoSQL)
        Me.LayoutControlReportOptions.Controls.Add(Me.lstTables)
        Me.LayoutControlReportOptions.Controls.Add(Me.cmdRefreshAutoTables)
        Me.LayoutControlReportOptions.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutControlReportOptions.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlReportOptions.Name = "LayoutControlReportOptions"
        Me.LayoutControlReportOptions.Root = Me.LayoutControlGroup1
        Me.LayoutControlReportOptions.Size = New System.Drawing.Size(1138, 857)
        Me.LayoutControlReportOptions.TabIndex = 0
        Me.LayoutControlReportOptions.Text = "LayoutControl2"
        '
        'lupEDIConnections
        '
        Me.lupEDIConnections.Location = New System.Drawing.Point(118, 68)
        Me.lupEDIConnections.Name = "lupEDIConnections"
        Me.lupEDIConnections.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.lupEDIConnections.Properties.NullText = ""
        Me.lupEDIConnections.Size = New System.Drawing.Size(931, 20)
        Me.lupEDIConnections.StyleController = Me.LayoutControlReportOptions
        Me.lupEDIConnections.TabIndex = 87
        '
        'lupFileType
        '
        Me.lupFileType.Location = New System.Drawing.Point(632, 44)
        Me.lupFileType.Name = "lupFileType"
        Me.lupFileType.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.lupFileType.Properties.NullText = ""
        Me.lupFileType.Size = New System.Drawing.Size(417, 20)
        Me.lupFileType.StyleController = Me.LayoutControlReportOptions
        Me.lupFileType.TabIndex = 86
        '
        'cboReportAppliesTo
        '
        Me.cboReportAppliesTo.Location = New System.Drawing.Point(118, 44)
        Me.cboReportAppliesTo.Name = "cboReportAppliesTo"
        Me.cboReportAppliesTo.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboReportAppliesTo.Properties.Items.AddRange(New Object() {"Transmit Claims", "Transmit Statements"})
        Me.cboReportAppliesTo.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.cboReportAppliesTo.Size = New System.Drawing.Size(416, 20)
        Me.cboReportAppliesTo.StyleController = Me.LayoutControlReportOptions
        Me.cboReportAppliesTo.TabIndex = 4
        '
        'txtSQL
        '
        Me.txtSQL.Enabled = False
        Me.txtSQL.Location = New System.Drawing.Point(24, 152)
        Me.txtSQL.Name = "txtSQL"
        Me.txtSQL.Size = New System.Drawing.Size(727, 655)
        Me.txtSQL.TabIndex = 59
        Me.txtSQL.Text = ""
        '
        'cmdTestAutoSQL
        '
        Me.cmdTestAutoSQL.Location = New System.Drawing.Point(394, 811)
        Me.cmdTestAutoSQL.Name = "cmdTestAutoSQL"
        Me.cmdTestAutoSQL.Size = New System.Drawing.Size(176, 22)
        Me.cmdTestAutoSQL.StyleController = Me.LayoutControlReportOptions
        Me.cmdTestAutoSQL.TabIndex = 62
        Me.cmdTestAutoSQL.Text = "Test"
        '
        'cmdCopyAutoSQL
        '
        Me.cmdCopyAutoSQL.Location = New System.Drawing.Point(574, 811)
        Me.cmdCopyAutoSQL.Name = "cmdCopyAutoSQL"
        Me.cmdCopyAutoSQL.Size = New System.Drawing.Size(177, 22)
        Me.cmdCopyAutoSQL.StyleController = Me.LayoutControlReportOptions
        Me.cmdCopyAutoSQL.TabIndex = 69
        Me.cmdCopyAutoSQL.Text = "Copy"
        '
        'cmdUnlockAutoSQL
        '
        Me.cmdUnlockAutoSQL.Location = New System.Drawing.Point(220, 811)
        Me.cmdUnlockAutoSQL.Name = "cmdUnlockAutoSQL"
        Me.cmdUnlockAutoSQL.Size = New System.Drawing.Size(170, 22)
        Me.cmdUnlockAutoSQL.StyleController = Me.LayoutControlReportOptions
        Me.cmdUnlockAutoSQL.TabIndex = 70
        Me.cmdUnlockAutoSQL.Text = "Unlock"
        '
        'lstTables
        '
        Me.lstTables.Location = New System.Drawing.Point(755, 152)
        Me.lstTables.Name = "lstTables"
        Me.lstTables.Size = New System.Drawing.Size(359, 655)
        Me.lstTables.StyleController = Me.LayoutControlReportOptions
        Me.lstTables.TabIndex = 65
        '
        'cmdRefreshAutoTables
        '
        Me.cmdRefreshAutoTables.Location = New System.Drawing.Point(755, 811)
        Me.cmdRefreshAutoTables.Name = "cmdRefreshAutoTables"
        Me.cmdRefreshAutoTables.Size = New System.Drawing.Size(359, 22)
        Me.cmdRefreshAutoTables.StyleController = Me.LayoutControlReportOptions
        Me.cmdRefreshAutoTables.TabIndex = 84
        Me.cmdRefreshAutoTables.Text = "Refresh Tables"
        '
        'LayoutControlGroup1
        '
        Me.LayoutControlGroup1.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup1.GroupBordersVisible = False
        Me.LayoutControlGroup1.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lcgGeneralOptions, Me.lcgAdvanced})
        Me.LayoutControlGroup1.Name = "LayoutControlGroup1"
        Me.LayoutControlGroup1.Size = New System.Drawing.Size(1138, 857)
        Me.LayoutControlGroup1.TextVisible = False
        '
        'lcgGeneralOptions
        '
        Me.lcgGeneralOptions.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciReportAppliesTo, Me.lblReportID, Me.lblReportUID, Me.lciFileType, Me.lciEDIConnections})
        Me.lcgGeneralOptions.Location = New System.Drawing.Point(0, 0)
        Me.lcgGeneralOptions.Name = "lcgGeneralOptions"
        Me.lcgGeneralOptions.Size = New System.Drawing.Size(1118, 92)
        Me.lcgGeneralOptions.Text = "General Options"
        '
        'lciReportAppliesTo
        '
        Me.lciReportAppliesTo.Control = Me.cboReportAppliesTo
        Me.lciReportAppliesTo.Location = New System.Drawing.Point(0, 0)
        Me.lciReportAppliesTo.Name = "lciReportAppliesTo"
        Me.lciReportAppliesTo.Size = New System.Drawing.Size(514, 24)
        Me.lciReportAppliesTo.Text = "Report Applies To"
        Me.lciReportAppliesTo.TextSize = New System.Drawing.Size(90, 13)
        '
        'lblReportID
        '
        Me.lblReportID.AutoSizeMode = DevExpress.XtraLayout.SimpleLabelAutoSizeMode.Both
        Me.lblReportID.Location = New System.Drawing.Point(1029, 0)
        Me.lblReportID.Name = "lblReportID"
        Me.lblReportID.Size = New System.Drawing.Size(55, 48)
        Me.lblReportID.Text = "Report ID:"
        Me.lblReportID.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.AutoSize
        Me.lblReportID.TextSize = New System.Drawing.Size(51, 13)
        '
        'lblReportUID
        '
        Me.lblReportUID.AutoSizeMode = DevExpress.XtraLayout.SimpleLabelAutoSizeMode.Both
        Me.lblReportUID.Location = New System.Drawing.Point(1084, 0)
        Me.lblReportUID.Name = "lblReportUID"
        Me.lblReportUID.Size = New System.Drawing.Size(10, 48)
        Me.lblReportUID.Text = "1"
        Me.lblReportUID.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.AutoSize
        Me.lblReportUID.TextSize = New System.Drawing.Size(6, 13)
        '
        'lciFileType
        '
        Me.lciFileType.Control = Me.lupFileType
        Me.lciFileType.Location = New System.Drawing.Point(514, 0)
        Me.lciFileType.Name = "lciFileType"
        Me.lciFileType.Size = New System.Drawing.Size(515, 24)
        Me.lciFileType.Text = "File Type"
        Me.lciFileType.TextSize = New System.Drawing.Size(90, 13)
        '
        'lciEDIConnections
        '
        Me.lciEDIConnections.Control = Me.lupEDIConnections
        Me.lciEDIConnections.Location = New System.Drawing.Point(0, 24)
        Me.lciEDIConnections.Name = "lciEDIConnections"
        Me.lciEDIConnections.Size = New System.Drawing.Size(1029, 24)
        Me.lciEDIConnections.Text = "EDI Connection"
        Me.lciEDIConnections.TextSize = New System.Drawing.Size(90, 13)
        '
        'lcgAdvanced
        '
        Me.lcgAdvanced.CustomizationFormText = "Advanced Task Options"
        Me.lcgAdvanced.ExpandButtonVisible = True
        Me.lcgAdvanced.ExpandOnDoubleClick = True
        Me.lcgAdvanced.HeaderButtonsLocation = DevExpress.Utils.GroupElementLocation.AfterText
        Me.lcgAdvanced.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciSQL1, Me.lciTestSQL1, Me.lciCopySQL1, Me.lciUnlockSQL1, Me.lciListSQL1Tables, Me.lciRefreshAutoTables, Me.EmptySpaceItem1})
        Me.lcgAdvanced.Location = New System.Drawing.Point(0, 92)
        Me.lcgAdvanced.Name = "lcgAdvanced"
        Me.lcgAdvanced.OptionsItemText.TextToControlDistance = 3
        Me.lcgAdvanced.Size = New System.Drawing.Size(1118, 745)
        Me.lcgAdvanced.Text = "Data Source"
        '
        'lciSQL1
        '
        Me.lciSQL1.Control = Me.txtSQL
        Me.lciSQL1.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.lciSQL1.CustomizationFormText = "Automatic SQL Query"
        Me.lciSQL1.Location = New System.Drawing.Point(0, 0)
        Me.lciSQL1.MinSize = New System.Drawing.Size(1, 100)
        Me.lciSQL1.Name = "lciSQL1"
        Me.lciSQL1.Size = New System.Drawing.Size(731, 675)
        Me.lciSQL1.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.lciSQL1.Text = "SQL Query"
        Me.lciSQL1.TextLocation = DevExpress.Utils.Locations.Left
        Me.lciSQL1.TextSize = New System.Drawing.Size(90, 13)
        '
        'lciTestSQL1
        '
        Me.lciTestSQL1.Control = Me.cmdTestAutoSQL
        Me.lciTestSQL1.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.lciTestSQL1.CustomizationFormText = "lciTestSQL1"
        Me.lciTestSQL1.Location = New System.Drawing.Point(370, 675)
        Me.lciTestSQL1.Name = "lciTestSQL1"
        Me.lciTestSQL1.Size = New System.Drawing.Size(180, 26)
        Me.lciTestSQL1.TextVisible = False
        '
        'lciCopySQL1
        '
        Me.lciCopySQL1.Control = Me.cmdCopyAutoSQL
        Me.lciCopySQL1.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.lciCopySQL1.CustomizationFormText = "lciCopySQL1"
        Me.lciCopySQL1.Location = New System.Drawing.Point(550, 675)
        Me.lciCopySQL1.Name = "lciCopySQL1"
        Me.lciCopySQL1.Size = New System.Drawing.Size(181, 26)
        Me.lciCopySQL1.TextVisible = False
        '
        'lciUnlockSQL1
        '
        Me.lciUnlockSQL1.Control = Me.cmdUnlockAutoSQL
        Me.lciUnlockSQL1.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.lciUnlockSQL1.CustomizationFormText = "lciUnlockSQL1"
        Me.lciUnlockSQL1.Location = New System.Drawing.Point(196, 675)
        Me.lciUnlockSQL1.Name = "lciUnlockSQL1"
        Me.lciUnlockSQL1.Size = New System.Drawing.Size(174, 26)
        Me.lciUnlockSQL1.TextVisible = False
        '
        'lciListSQL1Tables
        '
        Me.lciListSQL1Tables.Control = Me.lstTables
        Me.lciListSQL1Tables.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.lciListSQL1Tables.CustomizationFormText = "Tables Referenced"
        Me.lciListSQL1Tables.Location = New System.Drawing.Point(731, 0)
        Me.lciListSQL1Tables.Name = "lciListSQL1Tables"
        Me.lciListSQL1Tables.Size = New System.Drawing.Size(363, 675)
        Me.lciListSQL1Tables.Text = "Tables Referenced"
        Me.lciListSQL1Tables.TextLocation = DevExpress.Utils.Locations.Left
        Me.lciListSQL1Tables.TextSize = New System.Drawing.Size(90, 13)
        '
        'lciRefreshAutoTables
        '
        Me.lciRefreshAutoTables.Control = Me.cmdRefreshAutoTables
        Me.lciRefreshAutoTables.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.lciRefreshAutoTables.CustomizationFormText = "lciRefreshAutoTables"
        Me.lciRefreshAutoTables.Location = New System.Drawing.Point(731, 675)
        Me.lciRefreshAutoTables.Name = "lciRefreshAutoTables"
        Me.lciRefreshAutoTables.Size = New System.Drawing.Size(363, 26)
        Me.lciRefreshAutoTables.TextVisible = False
        '
        'EmptySpaceItem1
        '
        Me.EmptySpaceItem1.Location = New System.Drawing.Point(0, 675)
        Me.EmptySpaceItem1.Name = "EmptySpaceItem1"
        Me.EmptySpaceItem1.Size = New System.Drawing.Size(196, 26)
        '
        'tbrTop
        '
        Me.tbrTop.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmdImportExport, Me.cmdFirst, Me.cmdPrevious, Me.lblReportName, Me.txtReportName, Me.cmdNext, Me.cmdLast, Me.ToolStripSeparator8, Me.cmdSave, Me.cmdDelete, Me.cmdAdd, Me.cmdCopyReport, Me.cmdOpenReport})
        Me.tbrTop.Location = New System.Drawing.Point(0, 0)
        Me.tbrTop.Name = "tbrTop"
        Me.tbrTop.Size = New System.Drawing.Size(1146, 25)
        Me.tbrTop.TabIndex = 2
        Me.tbrTop.Text = "ToolStrip2"
        '
        'cmdImportExport
        '
        Me.cmdImportExport.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.cmdImportExport.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.cmdImportExport.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuImport, Me.mnuExport})
        Me.cmdImportExport.Image = My.Resources.Resources.hamburgerMenu16
        Me.cmdImportExport.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdImportExport.Name = "cmdImportExport"
        Me.cmdImportExport.Size = New System.Drawing.Size(29, 22)
        Me.cmdImportExport.Text = "ToolStripDropDownButton1"
        '
        'mnuImport
        '
        Me.mnuImport.Image = My.Resources.Resources.import16
        Me.mnuImport.Name = "mnuImport"
        Me.mnuImport.Size = New System.Drawing.Size(110, 22)
        Me.mnuImport.Text = "Import"
        '
        'mnuExport
        '
        Me.mnuExport.Image = My.Resources.Resources.export16
        Me.mnuExport.Name = "mnuExport"
        Me.mnuExport.Size = New System.Drawing.Size(110, 22)
        Me.mnuExport.Text = "Export"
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
        'lblReportName
        '
        Me.lblReportName.Name = "lblReportName"
        Me.lblReportName.Size = New System.Drawing.Size(83, 22)
        Me.lblReportName.Text = "Report Name: "
        '
        'txtReportName
        '
        Me.txtReportName.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.txtReportName.Name = "txtReportName"
        Me.txtReportName.Size = New System.Drawing.Size(300, 25)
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
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(6, 25)
        '
        'cmdSave
        '
        Me.cmdSave.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.cmdSave.Enabled = False
        Me.cmdSave.Image = My.Resources.Resources.save_32x32
        Me.cmdSave.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(51, 22)
        Me.cmdSave.Text = "Save"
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
        Me.cmdAdd.Text = "Add"
        '
        'cmdCopyReport
        '
        Me.cmdCopyReport.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.cmdCopyReport.Image = My.Resources.Resources.copy
        Me.cmdCopyReport.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdCopyReport.Name = "cmdCopyReport"
        Me.cmdCopyReport.Size = New System.Drawing.Size(55, 22)
        Me.cmdCopyReport.Text = "Copy"
        '
        'cmdOpenReport
        '
        Me.cmdOpenReport.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.cmdOpenReport.Image = My.Resources.Resources.lookup
        Me.cmdOpenReport.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdOpenReport.Name = "cmdOpenReport"
        Me.cmdOpenReport.Size = New System.Drawing.Size(23, 22)
        Me.cmdOpenReport.Text = "Open Report"
        '
        'tmrGo
        '
        Me.tmrGo.Interval = 5
        '
        'tmrExpandSections
        '
        Me.tmrExpandSections.Interval = 5
        '
        'flyPanelForMemoEdits
        '
        Me.flyPanelForMemoEdits.Controls.Add(Me.flyControlForMemoEdits)
        Me.flyPanelForMemoEdits.Location = New System.Drawing.Point(523, 12)
        Me.flyPanelForMemoEdits.Name = "flyPanelForMemoEdits"
        Me.flyPanelForMemoEdits.Size = New System.Drawing.Size(313, 23)
        Me.flyPanelForMemoEdits.TabIndex = 3
        '
        'flyControlForMemoEdits
        '
        Me.flyControlForMemoEdits.AutoSize = True
        Me.flyControlForMemoEdits.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.flyControlForMemoEdits.Controls.Add(Me.txtFlyoutSelection)
        Me.flyControlForMemoEdits.Dock = System.Windows.Forms.DockStyle.Fill
        Me.flyControlForMemoEdits.FlyoutPanel = Me.flyPanelForMemoEdits
        Me.flyControlForMemoEdits.Location = New System.Drawing.Point(0, 0)
        Me.flyControlForMemoEdits.Name = "flyControlForMemoEdits"
        Me.flyControlForMemoEdits.Size = New System.Drawing.Size(313, 23)
        Me.flyControlForMemoEdits.TabIndex = 0
        '
        'txtFlyoutSelection
        '
        Me.txtFlyoutSelection.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtFlyoutSelection.Location = New System.Drawing.Point(2, 2)
        Me.txtFlyoutSelection.Name = "txtFlyoutSelection"
        Me.txtFlyoutSelection.Properties.AdvancedModeOptions.AutoCompleteMode = DevExpress.XtraEditors.TextEditAutoCompleteMode.Suggest
        Me.txtFlyoutSelection.Properties.AdvancedModeOptions.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtFlyoutSelection.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.txtFlyoutSelection.Size = New System.Drawing.Size(309, 20)
        Me.txtFlyoutSelection.TabIndex = 0
        '
        'flyoutPanelForFormulas
        '
        Me.flyoutPanelForFormulas.Controls.Add(Me.flyoutPanelControlForFormulas)
        Me.flyoutPanelForFormulas.Location = New System.Drawing.Point(730, 13)
        Me.flyoutPanelForFormulas.Name = "flyoutPanelForFormulas"
        Me.flyoutPanelForFormulas.OwnerControl = Me.flxFormulas
        Me.flyoutPanelForFormulas.Size = New System.Drawing.Size(388, 233)
        Me.flyoutPanelForFormulas.TabIndex = 4
        '
        'flyoutPanelControlForFormulas
        '
        Me.flyoutPanelControlForFormulas.Controls.Add(Me.cmdOKFormula)
        Me.flyoutPanelControlForFormulas.Controls.Add(Me.cmdCancelFormula)
        Me.flyoutPanelControlForFormulas.Controls.Add(Me.lblFormulaName)
        Me.flyoutPanelControlForFormulas.Controls.Add(Me.txtFormula)
        Me.flyoutPanelControlForFormulas.Controls.Add(Me.txtFormulaName)
        Me.flyoutPanelControlForFormulas.Dock = System.Windows.Forms.DockStyle.Fill
        Me.flyoutPanelControlForFormulas.FlyoutPanel = Me.flyoutPanelForFormulas
        Me.flyoutPanelControlForFormulas.Location = New System.Drawing.Point(0, 0)
        Me.flyoutPanelControlForFormulas.Name = "flyoutPanelControlForFormulas"
        Me.flyoutPanelControlForFormulas.Size = New System.Drawing.Size(388, 233)
        Me.flyoutPanelControlForFormulas.TabIndex = 0
        '
        'cmdOKFormula
        '
        Me.cmdOKFormula.Location = New System.Drawing.Point(245, 205)
        Me.cmdOKFormula.Name = "cmdOKFormula"
        Me.cmdOKFormula.Size = New System.Drawing.Size(138, 23)
        Me.cmdOKFormula.TabIndex = 4
        Me.cmdOKFormula.Text = "&OK"
        '
        'cmdCancelFormula
        '
        Me.cmdCancelFormula.Location = New System.Drawing.Point(10, 205)
        Me.cmdCancelFormula.Name = "cmdCancelFormula"
        Me.cmdCancelFormula.Size = New System.Drawing.Size(153, 23)
        Me.cmdCancelFormula.TabIndex = 3
        Me.cmdCancelFormula.Text = "&Cancel"
        '
        'lblFormulaName
        '
        Me.lblFormulaName.Location = New System.Drawing.Point(10, 12)
        Me.lblFormulaName.Name = "lblFormulaName"
        Me.lblFormulaName.Size = New System.Drawing.Size(68, 13)
        Me.lblFormulaName.TabIndex = 2
        Me.lblFormulaName.Text = "Formula Name"
        '
        'txtFormula
        '
        Me.txtFormula.Location = New System.Drawing.Point(10, 44)
        Me.txtFormula.Name = "txtFormula"
        Me.txtFormula.Size = New System.Drawing.Size(378, 155)
        Me.txtFormula.TabIndex = 1
        '
        'txtFormulaName
        '
        Me.txtFormulaName.Location = New System.Drawing.Point(110, 9)
        Me.txtFormulaName.Name = "txtFormulaName"
        Me.txtFormulaName.Size = New System.Drawing.Size(273, 20)
        Me.txtFormulaName.TabIndex = 0
        '
        'frmFileMaker
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1146, 912)
        Me.Controls.Add(Me.flyoutPanelForFormulas)
        Me.Controls.Add(Me.flyPanelForMemoEdits)
        Me.Controls.Add(Me.tabsFileMaker)
        Me.Controls.Add(Me.tbrTop)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmFileMaker"
        Me.Text = "File Maker"
        CType(Me.tabsFileMaker, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabsFileMaker.ResumeLayout(False)
        Me.tabLayout.ResumeLayout(False)
        CType(Me.splitFields.Panel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.splitFields.Panel1.ResumeLayout(False)
        CType(Me.splitFields.Panel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.splitFields.Panel2.ResumeLayout(False)
        CType(Me.splitFields, System.ComponentModel.ISupportInitialize).EndInit()
        Me.splitFields.ResumeLayout(False)
        CType(Me.splitSections.Panel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.splitSections.Panel1.ResumeLayout(False)
        CType(Me.splitSections.Panel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.splitSections.Panel2.ResumeLayout(False)
        CType(Me.splitSections, System.ComponentModel.ISupportInitialize).EndInit()
        Me.splitSections.ResumeLayout(False)
        CType(Me.LayoutControlSectionDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControlSectionDetails.ResumeLayout(False)
        CType(Me.cboGroupByField.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.flxSections, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tbrSectionDetailsTop.ResumeLayout(False)
        Me.tbrSectionDetailsTop.PerformLayout()
        CType(Me.ckExpandSelected.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboConditionalField.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboConditionalOption.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboConditionalAndOr.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboConditionalField2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboConditionalOption2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboConditionalValue1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboConditionalValue2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboGroupOption.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcgSections, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcgSectionOptions, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcgSectionConditional, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciConditionalField, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciCondition, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciConditionalAndOr, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciConditionalField2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciCondtionalOption2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciConditionalValue2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciConditionalValue1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcgSectionGroupBy, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciGroupBy, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciSectionGroupOptions, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciTbrSectionDetailsTop, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciflxSections, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciExpandSelected, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlSections, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControlSections.ResumeLayout(False)
        Me.tbrSections.ResumeLayout(False)
        Me.tbrSections.PerformLayout()
        CType(Me.lcgLayout, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciTbrSections, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlFields, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControlFields.ResumeLayout(False)
        CType(Me.flxFunctions, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.flxFormulas, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lstFields, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Root, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcgFields, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciLstFields, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcgFormulas, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciFlxFormulas, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcgFunctions, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciFlxFunctions, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabReportOptions.ResumeLayout(False)
        CType(Me.LayoutControlReportOptions, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControlReportOptions.ResumeLayout(False)
        CType(Me.lupEDIConnections.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lupFileType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboReportAppliesTo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lstTables, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcgGeneralOptions, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciReportAppliesTo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblReportID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblReportUID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciFileType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciEDIConnections, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcgAdvanced, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciSQL1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciTestSQL1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciCopySQL1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciUnlockSQL1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciListSQL1Tables, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciRefreshAutoTables, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tbrTop.ResumeLayout(False)
        Me.tbrTop.PerformLayout()
        CType(Me.flyPanelForMemoEdits, System.ComponentModel.ISupportInitialize).EndInit()
        Me.flyPanelForMemoEdits.ResumeLayout(False)
        Me.flyPanelForMemoEdits.PerformLayout()
        CType(Me.flyControlForMemoEdits, System.ComponentModel.ISupportInitialize).EndInit()
        Me.flyControlForMemoEdits.ResumeLayout(False)
        CType(Me.txtFlyoutSelection.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.flyoutPanelForFormulas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.flyoutPanelForFormulas.ResumeLayout(False)
        CType(Me.flyoutPanelControlForFormulas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.flyoutPanelControlForFormulas.ResumeLayout(False)
        Me.flyoutPanelControlForFormulas.PerformLayout()
        CType(Me.txtFormula.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFormulaName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
