Partial Class frmReportOptions
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim ButtonImageOptions1 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Dim ButtonImageOptions2 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Dim ButtonImageOptions3 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Me.LayoutControlMain = New DevExpress.XtraLayout.LayoutControl()
        Me.splitRanges = New DevExpress.XtraEditors.SplitContainerControl()
        Me.gridRanges = New DevExpress.XtraGrid.GridControl()
        Me.viewRanges = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.LayoutControlRangeDetails = New DevExpress.XtraLayout.LayoutControl()
        Me.cboRangeType = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.txtRangeLabel = New DevExpress.XtraEditors.TextEdit()
        Me.txtLookupSQL = New DevExpress.XtraEditors.MemoEdit()
        Me.cboTableName = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.txtLeftParameter = New DevExpress.XtraEditors.TextEdit()
        Me.txtRightParameter = New DevExpress.XtraEditors.TextEdit()
        Me.txtFormula = New DevExpress.XtraEditors.TextEdit()
        Me.cboRangeCalculations = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.txtLeftVariable = New DevExpress.XtraEditors.TextEdit()
        Me.txtRightVariable = New DevExpress.XtraEditors.TextEdit()
        Me.cmdCancelRange = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdSaveRange = New DevExpress.XtraEditors.SimpleButton()
        Me.cboFieldName = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.txtDefaultHighValue = New DevExpress.XtraEditors.TextEdit()
        Me.BarManagerMain = New DevExpress.XtraBars.BarManager(Me.components)
        Me.Bar2 = New DevExpress.XtraBars.Bar()
        Me.cmdShowDesigner = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdSave = New DevExpress.XtraBars.BarButtonItem()
        Me.Bar3 = New DevExpress.XtraBars.Bar()
        Me.tbrRanges = New DevExpress.XtraBars.Bar()
        Me.cmdRangeUp = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdRangeDown = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdAddRange = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdCopyRange = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdEditRange = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdDeleteRange = New DevExpress.XtraBars.BarButtonItem()
        Me.StandaloneBarDockControlRanges = New DevExpress.XtraBars.StandaloneBarDockControl()
        Me.Bar4 = New DevExpress.XtraBars.Bar()
        Me.cmdViewUp = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdViewDown = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdAddView = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdEditView = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdDeleteView = New DevExpress.XtraBars.BarButtonItem()
        Me.StandaloneBarDockControlViews = New DevExpress.XtraBars.StandaloneBarDockControl()
        Me.tbrOptions = New DevExpress.XtraBars.Bar()
        Me.cmdOptionUp = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdOptionDown = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdOptionAdd = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdOptionEdit = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdOptionDelete = New DevExpress.XtraBars.BarButtonItem()
        Me.StandaloneBarDockOptions = New DevExpress.XtraBars.StandaloneBarDockControl()
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl()
        Me.txtDefaultLowValue = New DevExpress.XtraEditors.TextEdit()
        Me.ckShowInHeader = New DevExpress.XtraEditors.CheckEdit()
        Me.ckAllowExclude = New DevExpress.XtraEditors.CheckEdit()
        Me.ckIsRequired = New DevExpress.XtraEditors.CheckEdit()
        Me.cboMultiSelect = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.dteLow = New DevExpress.XtraEditors.DateEdit()
        Me.dteHigh = New DevExpress.XtraEditors.DateEdit()
        Me.cboDefaultHigh = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cboDefaultLow = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LayoutControlGroupRangeDetailsOld = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem5 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem6 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.EmptySpaceItem1 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.lciRangeType = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciLookupSQL = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciLabel = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lcgTextDefaults = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.lciDefaultLowValue = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciDefaultHighValue = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lcgDateDefaults = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.lciDefaultLowDate = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciCboDefaultLow = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciDefaultHighDate = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciCBODefaultHigh = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lcgParameters = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.lciLeftParameter = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciRightParameter = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lcgRangeValues = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.lciRangeCalculation = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciTableName = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciCboFieldName = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciLeftVariable = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciRightVariable = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciFormula = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lcgRangeOptions = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.lciMultiSelect = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciShowInHeader = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciIsRequired = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciAllowExclude = New DevExpress.XtraLayout.LayoutControlItem()
        Me.splitOptions = New DevExpress.XtraEditors.SplitContainerControl()
        Me.GridOptions = New DevExpress.XtraGrid.GridControl()
        Me.viewOptions = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.LayoutControlOptions = New DevExpress.XtraLayout.LayoutControl()
        Me.gridOptionItems = New DevExpress.XtraGrid.GridControl()
        Me.viewOptionItems = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.txtOptionLabel = New DevExpress.XtraEditors.TextEdit()
        Me.cboOptionType = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.txtOptionParameter = New DevExpress.XtraEditors.TextEdit()
        Me.txtOptionVariable = New DevExpress.XtraEditors.TextEdit()
        Me.txtOptionDefaultValue = New DevExpress.XtraEditors.TextEdit()
        Me.ckOptionShowInHeader = New DevExpress.XtraEditors.CheckEdit()
        Me.cmdCancelOptionDetails = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdSaveOptionDetails = New DevExpress.XtraEditors.SimpleButton()
        Me.ckOptionIsRequired = New DevExpress.XtraEditors.CheckEdit()
        Me.lcgOptionsEdits = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.lciOptionLabel = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciOptionType = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciParameter = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciVariable = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciOptionDefaultValue = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciOptionShowInHeader = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciCmdCancelOption = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciCmdSaveOption = New DevExpress.XtraLayout.LayoutControlItem()
        Me.EmptySpaceItem3 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.lciOptionIsRequired = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciGridOptionItems = New DevExpress.XtraLayout.LayoutControlItem()
        Me.splitViews = New DevExpress.XtraEditors.SplitContainerControl()
        Me.gridViews = New DevExpress.XtraGrid.GridControl()
        Me.viewViews = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.LayoutControlViewDetails = New DevExpress.XtraLayout.LayoutControl()
        Me.txtViewSQL = New System.Windows.Forms.RichTextBox()
        Me.cmdCancelView = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdSaveView = New DevExpress.XtraEditors.SimpleButton()
        Me.txtViewName = New DevExpress.XtraEditors.TextEdit()
        Me.LayoutControlGroup2 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.lciViewSQL = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem2 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem3 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.EmptySpaceItem2 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.lciViewName = New DevExpress.XtraLayout.LayoutControlItem()
        Me.pnlRanges = New DevExpress.XtraEditors.PanelControl()
        Me.splitDataSource = New System.Windows.Forms.SplitContainer()
        Me.LayoutControlSQLEditorPopup = New DevExpress.XtraLayout.LayoutControl()
        Me.txtSQL = New System.Windows.Forms.RichTextBox()
        Me.cboTablesReferenced = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.txtFind = New DevExpress.XtraEditors.TextEdit()
        Me.cmdFind = New DevExpress.XtraEditors.SimpleButton()
        Me.LayoutControlGroup1 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.lciSQLQuery = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciFind = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciFindButton = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciTablesReferenced = New DevExpress.XtraLayout.LayoutControlItem()
        Me.flxPreview = New System.Windows.Forms.DataGridView()
        Me.txtReportName = New DevExpress.XtraEditors.TextEdit()
        Me.cboReportAvailableFor = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.ckFavorite = New DevExpress.XtraEditors.CheckEdit()
        Me.ckCore = New DevExpress.XtraEditors.CheckEdit()
        Me.Root = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.tabsOptions = New DevExpress.XtraLayout.TabbedControlGroup()
        Me.lcgOptions = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.lciSplitOptions = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem4 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lcgTabGeneral = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.lcgGeneralOptions = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.lciReportName = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciCkFavorite = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciReportAvailableFor = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciCore = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lcgDataSource = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.lciSplitDataSource = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lcgTabRanges = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.lciPnlRanges = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem8 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lcgViews = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem7 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.tmrColorText = New System.Windows.Forms.Timer(Me.components)
        Me.Bar1 = New DevExpress.XtraBars.Bar()
        CType(Me.LayoutControlMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControlMain.SuspendLayout()
        CType(Me.splitRanges, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.splitRanges.Panel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.splitRanges.Panel1.SuspendLayout()
        CType(Me.splitRanges.Panel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.splitRanges.Panel2.SuspendLayout()
        Me.splitRanges.SuspendLayout()
        CType(Me.gridRanges, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.viewRanges, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlRangeDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControlRangeDetails.SuspendLayout()
        CType(Me.cboRangeType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRangeLabel.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtLookupSQL.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboTableName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtLeftParameter.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRightParameter.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFormula.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboRangeCalculations.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtLeftVariable.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRightVariable.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboFieldName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDefaultHighValue.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BarManagerMain, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDefaultLowValue.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ckShowInHeader.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ckAllowExclude.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ckIsRequired.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboMultiSelect.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dteLow.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dteLow.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dteHigh.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dteHigh.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboDefaultHigh.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboDefaultLow.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroupRangeDetailsOld, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciRangeType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciLookupSQL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcgTextDefaults, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciDefaultLowValue, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciDefaultHighValue, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcgDateDefaults, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciDefaultLowDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciCboDefaultLow, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciDefaultHighDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciCBODefaultHigh, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcgParameters, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciLeftParameter, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciRightParameter, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcgRangeValues, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciRangeCalculation, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciTableName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciCboFieldName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciLeftVariable, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciRightVariable, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciFormula, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcgRangeOptions, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciMultiSelect, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciShowInHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciIsRequired, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciAllowExclude, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.splitOptions, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.splitOptions.Panel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.splitOptions.Panel1.SuspendLayout()
        CType(Me.splitOptions.Panel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.splitOptions.Panel2.SuspendLayout()
        Me.splitOptions.SuspendLayout()
        CType(Me.GridOptions, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.viewOptions, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlOptions, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControlOptions.SuspendLayout()
        CType(Me.gridOptionItems, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.viewOptionItems, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtOptionLabel.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboOptionType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtOptionParameter.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtOptionVariable.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtOptionDefaultValue.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ckOptionShowInHeader.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ckOptionIsRequired.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcgOptionsEdits, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciOptionLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciOptionType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciParameter, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciVariable, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciOptionDefaultValue, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciOptionShowInHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciCmdCancelOption, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciCmdSaveOption, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciOptionIsRequired, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciGridOptionItems, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.splitViews, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.splitViews.Panel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.splitViews.Panel1.SuspendLayout()
        CType(Me.splitViews.Panel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.splitViews.Panel2.SuspendLayout()
        Me.splitViews.SuspendLayout()
        CType(Me.gridViews, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.viewViews, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlViewDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControlViewDetails.SuspendLayout()
        CType(Me.txtViewName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciViewSQL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciViewName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnlRanges, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlRanges.SuspendLayout()
        CType(Me.splitDataSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.splitDataSource.Panel1.SuspendLayout()
        Me.splitDataSource.Panel2.SuspendLayout()
        Me.splitDataSource.SuspendLayout()
        CType(Me.LayoutControlSQLEditorPopup, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControlSQLEditorPopup.SuspendLayout()
        CType(Me.cboTablesReferenced.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFind.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciSQLQuery, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciFind, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciFindButton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciTablesReferenced, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.flxPreview, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtReportName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboReportAvailableFor.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ckFavorite.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ckCore.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Root, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabsOptions, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcgOptions, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciSplitOptions, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcgTabGeneral, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcgGeneralOptions, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciReportName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciCkFavorite, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciReportAvailableFor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciCore, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcgDataSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciSplitDataSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcgTabRanges, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciPnlRanges, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcgViews, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LayoutControlMain
        '
        Me.LayoutControlMain.Controls.Add(Me.splitRanges)
        Me.LayoutControlMain.Controls.Add(Me.splitOptions)
        Me.LayoutControlMain.Controls.Add(Me.splitViews)
        Me.LayoutControlMain.Controls.Add(Me.pnlRanges)
        Me.LayoutControlMain.Controls.Add(Me.StandaloneBarDockOptions)
        Me.LayoutControlMain.Controls.Add(Me.StandaloneBarDockControlViews)
        Me.LayoutControlMain.Controls.Add(Me.splitDataSource)
        Me.LayoutControlMain.Controls.Add(Me.txtReportName)
        Me.LayoutControlMain.Controls.Add(Me.cboReportAvailableFor)
        Me.LayoutControlMain.Controls.Add(Me.ckFavorite)
        Me.LayoutControlMain.Controls.Add(Me.ckCore)
        Me.LayoutControlMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutControlMain.Location = New System.Drawing.Point(0, 29)
        Me.LayoutControlMain.Name = "LayoutControlMain"
        Me.LayoutControlMain.Root = Me.Root
        Me.LayoutControlMain.Size = New System.Drawing.Size(909, 841)
        Me.LayoutControlMain.TabIndex = 0
        Me.LayoutControlMain.Text = "LayoutControl1"
        '
        'splitRanges
        '
        Me.splitRanges.CollapsePanel = DevExpress.XtraEditors.SplitCollapsePanel.Panel2
        Me.splitRanges.Horizontal = False
        Me.splitRanges.Location = New System.Drawing.Point(24, 85)
        Me.splitRanges.Name = "splitRanges"
        '
        'splitRanges.Panel1
        '
        Me.splitRanges.Panel1.Controls.Add(Me.gridRanges)
        Me.splitRanges.Panel1.Text = "Panel1"
        '
        'splitRanges.Panel2
        '
        Me.splitRanges.Panel2.Controls.Add(Me.LayoutControlRangeDetails)
        Me.splitRanges.Panel2.Text = "Panel2"
        Me.splitRanges.Size = New System.Drawing.Size(861, 732)
        Me.splitRanges.SplitterPosition = 267
        Me.splitRanges.TabIndex = 10
        '
        'gridRanges
        '
        Me.gridRanges.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridRanges.Location = New System.Drawing.Point(0, 0)
        Me.gridRanges.MainView = Me.viewRanges
        Me.gridRanges.Name = "gridRanges"
        Me.gridRanges.Size = New System.Drawing.Size(861, 267)
        Me.gridRanges.TabIndex = 0
        Me.gridRanges.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.viewRanges})
        '
        'viewRanges
        '
        Me.viewRanges.GridControl = Me.gridRanges
        Me.viewRanges.Name = "viewRanges"
        Me.viewRanges.OptionsBehavior.Editable = False
        Me.viewRanges.OptionsView.ShowGroupPanel = False
        '
        'LayoutControlRangeDetails
        '
        Me.LayoutControlRangeDetails.Controls.Add(Me.cboRangeType)
        Me.LayoutControlRangeDetails.Controls.Add(Me.txtRangeLabel)
        Me.LayoutControlRangeDetails.Controls.Add(Me.txtLookupSQL)
        Me.LayoutControlRangeDetails.Controls.Add(Me.cboTableName)
        Me.LayoutControlRangeDetails.Controls.Add(Me.txtLeftParameter)
        Me.LayoutControlRangeDetails.Controls.Add(Me.txtRightParameter)
        Me.LayoutControlRangeDetails.Controls.Add(Me.txtFormula)
        Me.LayoutControlRangeDetails.Controls.Add(Me.cboRangeCalculations)
        Me.LayoutControlRangeDetails.Controls.Add(Me.txtLeftVariable)
        Me.LayoutControlRangeDetails.Controls.Add(Me.txtRightVariable)
        Me.LayoutControlRangeDetails.Controls.Add(Me.cmdCancelRange)
        Me.LayoutControlRangeDetails.Controls.Add(Me.cmdSaveRange)
        Me.LayoutControlRangeDetails.Controls.Add(Me.cboFieldName)
        Me.LayoutControlRangeDetails.Controls.Add(Me.txtDefaultHighValue)
        Me.LayoutControlRangeDetails.Controls.Add(Me.txtDefaultLowValue)
        Me.LayoutControlRangeDetails.Controls.Add(Me.ckShowInHeader)
        Me.LayoutControlRangeDetails.Controls.Add(Me.ckAllowExclude)
        Me.LayoutControlRangeDetails.Controls.Add(Me.ckIsRequired)
        Me.LayoutControlRangeDetails.Controls.Add(Me.cboMultiSelect)
        Me.LayoutControlRangeDetails.Controls.Add(Me.dteLow)
        Me.LayoutControlRangeDetails.Controls.Add(Me.dteHigh)
        Me.LayoutControlRangeDetails.Controls.Add(Me.cboDefaultHigh)
        Me.LayoutControlRangeDetails.Controls.Add(Me.cboDefaultLow)
        Me.LayoutControlRangeDetails.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutControlRangeDetails.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlRangeDetails.Name = "LayoutControlRangeDetails"
        Me.LayoutControlRangeDetails.Root = Me.LayoutControlGroupRangeDetailsOld
        Me.LayoutControlRangeDetails.Size = New System.Drawing.Size(861, 459)
        Me.LayoutControlRangeDetails.TabIndex = 0
        Me.LayoutControlRangeDetails.Text = "LayoutControl2"
        '
        'cboRangeType
        '
        Me.cboRangeType.Location = New System.Drawing.Point(153, 12)
        Me.cboRangeType.Name = "cboRangeType"
        Me.cboRangeType.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboRangeType.Properties.Items.AddRange(New Object() {"Textbox ", "Standard Lookup ", "Date Lookup"})
        Me.cboRangeType.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboRangeType.Size = New System.Drawing.Size(696, 20)
        Me.cboRangeType.StyleController = Me.LayoutControlRangeDetails
        Me.cboRangeType.TabIndex = 4
        '
        'txtRangeLabel
        '
        Me.txtRangeLabel.Location = New System.Drawing.Point(153, 36)
        Me.txtRangeLabel.Name = "txtRangeLabel"
        Me.txtRangeLabel.Size = New System.Drawing.Size(696, 20)
        Me.txtRangeLabel.StyleController = Me.LayoutControlRangeDetails
        Me.txtRangeLabel.TabIndex = 5
        '
        'txtLookupSQL
        '
        Me.txtLookupSQL.Location = New System.Drawing.Point(153, 60)
        Me.txtLookupSQL.Name = "txtLookupSQL"
        Me.txtLookupSQL.Size = New System.Drawing.Size(696, 76)
        Me.txtLookupSQL.StyleController = Me.LayoutControlRangeDetails
        Me.txtLookupSQL.TabIndex = 6
        '
        'cboTableName
        '
        Me.cboTableName.Location = New System.Drawing.Point(165, 196)
        Me.cboTableName.Name = "cboTableName"
        Me.cboTableName.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboTableName.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboTableName.Size = New System.Drawing.Size(246, 20)
        Me.cboTableName.StyleController = Me.LayoutControlRangeDetails
        Me.cboTableName.TabIndex = 7
        '
        'txtLeftParameter
        '
        Me.txtLeftParameter.Location = New System.Drawing.Point(165, 312)
        Me.txtLeftParameter.Name = "txtLeftParameter"
        Me.txtLeftParameter.Size = New System.Drawing.Size(246, 20)
        Me.txtLeftParameter.StyleController = Me.LayoutControlRangeDetails
        Me.txtLeftParameter.TabIndex = 10
        '
        'txtRightParameter
        '
        Me.txtRightParameter.Location = New System.Drawing.Point(556, 312)
        Me.txtRightParameter.Name = "txtRightParameter"
        Me.txtRightParameter.Size = New System.Drawing.Size(281, 20)
        Me.txtRightParameter.StyleController = Me.LayoutControlRangeDetails
        Me.txtRightParameter.TabIndex = 11
        '
        'txtFormula
        '
        Me.txtFormula.Location = New System.Drawing.Point(165, 244)
        Me.txtFormula.Name = "txtFormula"
        Me.txtFormula.Size = New System.Drawing.Size(672, 20)
        Me.txtFormula.StyleController = Me.LayoutControlRangeDetails
        Me.txtFormula.TabIndex = 12
        '
        'cboRangeCalculations
        '
        Me.cboRangeCalculations.Location = New System.Drawing.Point(165, 172)
        Me.cboRangeCalculations.Name = "cboRangeCalculations"
        Me.cboRangeCalculations.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboRangeCalculations.Properties.Items.AddRange(New Object() {"Field in a Table", "A Formula", "Replace the following variables in the source query"})
        Me.cboRangeCalculations.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboRangeCalculations.Size = New System.Drawing.Size(672, 20)
        Me.cboRangeCalculations.StyleController = Me.LayoutControlRangeDetails
        Me.cboRangeCalculations.TabIndex = 13
        '
        'txtLeftVariable
        '
        Me.txtLeftVariable.Location = New System.Drawing.Point(165, 220)
        Me.txtLeftVariable.Name = "txtLeftVariable"
        Me.txtLeftVariable.Size = New System.Drawing.Size(246, 20)
        Me.txtLeftVariable.StyleController = Me.LayoutControlRangeDetails
        Me.txtLeftVariable.TabIndex = 14
        '
        'txtRightVariable
        '
        Me.txtRightVariable.Location = New System.Drawing.Point(556, 220)
        Me.txtRightVariable.Name = "txtRightVariable"
        Me.txtRightVariable.Size = New System.Drawing.Size(281, 20)
        Me.txtRightVariable.StyleController = Me.LayoutControlRangeDetails
        Me.txtRightVariable.TabIndex = 15
        '
        'cmdCancelRange
        '
        Me.cmdCancelRange.Location = New System.Drawing.Point(12, 576)
        Me.cmdCancelRange.Name = "cmdCancelRange"
        Me.cmdCancelRange.Size = New System.Drawing.Size(152, 22)
        Me.cmdCancelRange.StyleController = Me.LayoutControlRangeDetails
        Me.cmdCancelRange.TabIndex = 16
        Me.cmdCancelRange.Text = "Cancel Range Edits"
        '
        'cmdSaveRange
        '
        Me.cmdSaveRange.Location = New System.Drawing.Point(652, 576)
        Me.cmdSaveRange.Name = "cmdSaveRange"
        Me.cmdSaveRange.Size = New System.Drawing.Size(197, 22)
        Me.cmdSaveRange.StyleController = Me.LayoutControlRangeDetails
        Me.cmdSaveRange.TabIndex = 17
        Me.cmdSaveRange.Text = "Save Range Edit"
        '
        'cboFieldName
        '
        Me.cboFieldName.Location = New System.Drawing.Point(556, 196)
        Me.cboFieldName.Name = "cboFieldName"
        Me.cboFieldName.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboFieldName.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboFieldName.Size = New System.Drawing.Size(281, 20)
        Me.cboFieldName.StyleController = Me.LayoutControlRangeDetails
        Me.cboFieldName.TabIndex = 18
        '
        'txtDefaultHighValue
        '
        Me.txtDefaultHighValue.Location = New System.Drawing.Point(556, 380)
        Me.txtDefaultHighValue.MenuManager = Me.BarManagerMain
        Me.txtDefaultHighValue.Name = "txtDefaultHighValue"
        Me.txtDefaultHighValue.Size = New System.Drawing.Size(281, 20)
        Me.txtDefaultHighValue.StyleController = Me.LayoutControlRangeDetails
        Me.txtDefaultHighValue.TabIndex = 19
        '
        'BarManagerMain
        '
        Me.BarManagerMain.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.Bar2, Me.Bar3, Me.tbrRanges, Me.Bar4, Me.tbrOptions})
        Me.BarManagerMain.DockControls.Add(Me.barDockControlTop)
        Me.BarManagerMain.DockControls.Add(Me.barDockControlBottom)
        Me.BarManagerMain.DockControls.Add(Me.barDockControlLeft)
        Me.BarManagerMain.DockControls.Add(Me.barDockControlRight)
        Me.BarManagerMain.DockControls.Add(Me.StandaloneBarDockControlRanges)
        Me.BarManagerMain.DockControls.Add(Me.StandaloneBarDockControlViews)
        Me.BarManagerMain.DockControls.Add(Me.StandaloneBarDockOptions)
        Me.BarManagerMain.Form = Me
        Me.BarManagerMain.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.cmdSave, Me.cmdShowDesigner, Me.cmdRangeUp, Me.cmdRangeDown, Me.cmdAddRange, Me.cmdCopyRange, Me.cmdEditRange, Me.cmdDeleteRange, Me.cmdViewUp, Me.cmdViewDown, Me.cmdAddView, Me.cmdDeleteView, Me.cmdEditView, Me.cmdOptionUp, Me.cmdOptionDown, Me.cmdOptionAdd, Me.cmdOptionEdit, Me.cmdOptionDelete})
        Me.BarManagerMain.MainMenu = Me.Bar2
        Me.BarManagerMain.MaxItemId = 19
        Me.BarManagerMain.StatusBar = Me.Bar3
        '
        'Bar2
        '
        Me.Bar2.BarName = "Main menu"
        Me.Bar2.DockCol = 0
        Me.Bar2.DockRow = 0
        Me.Bar2.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.Bar2.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.cmdShowDesigner), New DevExpress.XtraBars.LinkPersistInfo(Me.cmdSave)})
        Me.Bar2.OptionsBar.MultiLine = True
        Me.Bar2.OptionsBar.UseWholeRow = True
        Me.Bar2.Text = "Main menu"
        '
        'cmdShowDesigner
        '
        Me.cmdShowDesigner.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right
        Me.cmdShowDesigner.Caption = "Designer"
        Me.cmdShowDesigner.Id = 1
        Me.cmdShowDesigner.ImageOptions.Image = My.Resources.Resources.design2
        Me.cmdShowDesigner.Name = "cmdShowDesigner"
        Me.cmdShowDesigner.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'cmdSave
        '
        Me.cmdSave.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right
        Me.cmdSave.Caption = "Save"
        Me.cmdSave.Id = 0
        Me.cmdSave.ImageOptions.Image = My.Resources.Resources.Save16
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'Bar3
        '
        Me.Bar3.BarName = "Status bar"
        Me.Bar3.CanDockStyle = DevExpress.XtraBars.BarCanDockStyle.Bottom
        Me.Bar3.DockCol = 0
        Me.Bar3.DockRow = 0
        Me.Bar3.DockStyle = DevExpress.XtraBars.BarDockStyle.Bottom
        Me.Bar3.OptionsBar.AllowQuickCustomization = False
        Me.Bar3.OptionsBar.DrawDragBorder = False
        Me.Bar3.OptionsBar.UseWholeRow = True
        Me.Bar3.Text = "Status bar"
        '
        'tbrRanges
        '
        Me.tbrRanges.BarName = "Custom 4"
        Me.tbrRanges.DockCol = 0
        Me.tbrRanges.DockRow = 0
        Me.tbrRanges.DockStyle = DevExpress.XtraBars.BarDockStyle.Standalone
        Me.tbrRanges.FloatLocation = New System.Drawing.Point(2109, 249)
        Me.tbrRanges.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.cmdRangeUp), New DevExpress.XtraBars.LinkPersistInfo(Me.cmdRangeDown), New DevExpress.XtraBars.LinkPersistInfo(Me.cmdAddRange), New DevExpress.XtraBars.LinkPersistInfo(Me.cmdCopyRange), New DevExpress.XtraBars.LinkPersistInfo(Me.cmdEditRange), New DevExpress.XtraBars.LinkPersistInfo(Me.cmdDeleteRange)})
        Me.tbrRanges.OptionsBar.MinHeight = 32
        Me.tbrRanges.OptionsBar.UseWholeRow = True
        Me.tbrRanges.StandaloneBarDockControl = Me.StandaloneBarDockControlRanges
        Me.tbrRanges.Text = "Custom 4"
        '
        'cmdRangeUp
        '
        Me.cmdRangeUp.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right
        Me.cmdRangeUp.Caption = "Up"
        Me.cmdRangeUp.Id = 2
        Me.cmdRangeUp.ImageOptions.Image = My.Resources.Resources.up
        Me.cmdRangeUp.Name = "cmdRangeUp"
        Me.cmdRangeUp.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        Me.cmdRangeUp.Size = New System.Drawing.Size(0, 32)
        '
        'cmdRangeDown
        '
        Me.cmdRangeDown.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right
        Me.cmdRangeDown.Caption = "Down"
        Me.cmdRangeDown.Id = 3
        Me.cmdRangeDown.ImageOptions.Image = My.Resources.Resources.down
        Me.cmdRangeDown.Name = "cmdRangeDown"
        Me.cmdRangeDown.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'cmdAddRange
        '
        Me.cmdAddRange.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right
        Me.cmdAddRange.Caption = "Add"
        Me.cmdAddRange.Id = 4
        Me.cmdAddRange.ImageOptions.Image = My.Resources.Resources.add
        Me.cmdAddRange.Name = "cmdAddRange"
        Me.cmdAddRange.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'cmdCopyRange
        '
        Me.cmdCopyRange.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right
        Me.cmdCopyRange.Caption = "Copy"
        Me.cmdCopyRange.Id = 5
        Me.cmdCopyRange.ImageOptions.Image = My.Resources.Resources.copy
        Me.cmdCopyRange.Name = "cmdCopyRange"
        Me.cmdCopyRange.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'cmdEditRange
        '
        Me.cmdEditRange.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right
        Me.cmdEditRange.Caption = "Edit"
        Me.cmdEditRange.Id = 6
        Me.cmdEditRange.ImageOptions.Image = My.Resources.Resources.edit16
        Me.cmdEditRange.Name = "cmdEditRange"
        Me.cmdEditRange.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'cmdDeleteRange
        '
        Me.cmdDeleteRange.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right
        Me.cmdDeleteRange.Caption = "Delete"
        Me.cmdDeleteRange.Id = 7
        Me.cmdDeleteRange.ImageOptions.Image = My.Resources.Resources.delete
        Me.cmdDeleteRange.Name = "cmdDeleteRange"
        Me.cmdDeleteRange.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'StandaloneBarDockControlRanges
        '
        Me.StandaloneBarDockControlRanges.CausesValidation = False
        Me.StandaloneBarDockControlRanges.Dock = System.Windows.Forms.DockStyle.Top
        Me.StandaloneBarDockControlRanges.Location = New System.Drawing.Point(2, 2)
        Me.StandaloneBarDockControlRanges.Manager = Me.BarManagerMain
        Me.StandaloneBarDockControlRanges.Name = "StandaloneBarDockControlRanges"
        Me.StandaloneBarDockControlRanges.Size = New System.Drawing.Size(857, 40)
        Me.StandaloneBarDockControlRanges.Text = "StandaloneBarDockControl1"
        '
        'Bar4
        '
        Me.Bar4.BarName = "Custom 5"
        Me.Bar4.DockCol = 0
        Me.Bar4.DockRow = 0
        Me.Bar4.DockStyle = DevExpress.XtraBars.BarDockStyle.Standalone
        Me.Bar4.FloatLocation = New System.Drawing.Point(376, 225)
        Me.Bar4.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.cmdViewUp), New DevExpress.XtraBars.LinkPersistInfo(Me.cmdViewDown), New DevExpress.XtraBars.LinkPersistInfo(Me.cmdAddView), New DevExpress.XtraBars.LinkPersistInfo(Me.cmdEditView), New DevExpress.XtraBars.LinkPersistInfo(Me.cmdDeleteView)})
        Me.Bar4.OptionsBar.UseWholeRow = True
        Me.Bar4.StandaloneBarDockControl = Me.StandaloneBarDockControlViews
        Me.Bar4.Text = "Custom 5"
        '
        'cmdViewUp
        '
        Me.cmdViewUp.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right
        Me.cmdViewUp.Caption = "Up"
        Me.cmdViewUp.Id = 8
        Me.cmdViewUp.ImageOptions.Image = My.Resources.Resources.up
        Me.cmdViewUp.Name = "cmdViewUp"
        Me.cmdViewUp.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'cmdViewDown
        '
        Me.cmdViewDown.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right
        Me.cmdViewDown.Caption = "Down"
        Me.cmdViewDown.Id = 9
        Me.cmdViewDown.ImageOptions.Image = My.Resources.Resources.down
        Me.cmdViewDown.Name = "cmdViewDown"
        Me.cmdViewDown.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'cmdAddView
        '
        Me.cmdAddView.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right
        Me.cmdAddView.Caption = "Add"
        Me.cmdAddView.Id = 10
        Me.cmdAddView.ImageOptions.Image = My.Resources.Resources.add
        Me.cmdAddView.Name = "cmdAddView"
        Me.cmdAddView.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'cmdEditView
        '
        Me.cmdEditView.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right
        Me.cmdEditView.Caption = "Edit"
        Me.cmdEditView.Id = 13
        Me.cmdEditView.ImageOptions.Image = My.Resources.Resources.edit16
        Me.cmdEditView.Name = "cmdEditView"
        Me.cmdEditView.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'cmdDeleteView
        '
        Me.cmdDeleteView.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right
        Me.cmdDeleteView.Caption = "Delete"
        Me.cmdDeleteView.Id = 12
        Me.cmdDeleteView.ImageOptions.Image = My.Resources.Resources.delete
        Me.cmdDeleteView.Name = "cmdDeleteView"
        Me.cmdDeleteView.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'StandaloneBarDockControlViews
        '
        Me.StandaloneBarDockControlViews.CausesValidation = False
        Me.StandaloneBarDockControlViews.Location = New System.Drawing.Point(24, 46)
        Me.StandaloneBarDockControlViews.Manager = Me.BarManagerMain
        Me.StandaloneBarDockControlViews.MinimumSize = New System.Drawing.Size(0, 30)
        Me.StandaloneBarDockControlViews.Name = "StandaloneBarDockControlViews"
        Me.StandaloneBarDockControlViews.Size = New System.Drawing.Size(861, 30)
        Me.StandaloneBarDockControlViews.Text = "StandaloneBarDockControl1"
        '
        'tbrOptions
        '
        Me.tbrOptions.BarName = "Options"
        Me.tbrOptions.DockCol = 0
        Me.tbrOptions.DockRow = 0
        Me.tbrOptions.DockStyle = DevExpress.XtraBars.BarDockStyle.Standalone
        Me.tbrOptions.FloatLocation = New System.Drawing.Point(352, 231)
        Me.tbrOptions.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.cmdOptionUp), New DevExpress.XtraBars.LinkPersistInfo(Me.cmdOptionDown), New DevExpress.XtraBars.LinkPersistInfo(Me.cmdOptionAdd), New DevExpress.XtraBars.LinkPersistInfo(Me.cmdOptionEdit), New DevExpress.XtraBars.LinkPersistInfo(Me.cmdOptionDelete)})
        Me.tbrOptions.OptionsBar.UseWholeRow = True
        Me.tbrOptions.StandaloneBarDockControl = Me.StandaloneBarDockOptions
        Me.tbrOptions.Text = "Custom 6"
        '
        'cmdOptionUp
        '
        Me.cmdOptionUp.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right
        Me.cmdOptionUp.Caption = "Up"
        Me.cmdOptionUp.Id = 14
        Me.cmdOptionUp.ImageOptions.Image = My.Resources.Resources.up
        Me.cmdOptionUp.Name = "cmdOptionUp"
        Me.cmdOptionUp.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'cmdOptionDown
        '
        Me.cmdOptionDown.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right
        Me.cmdOptionDown.Caption = "Down"
        Me.cmdOptionDown.Id = 15
        Me.cmdOptionDown.ImageOptions.Image = My.Resources.Resources.down
        Me.cmdOptionDown.Name = "cmdOptionDown"
        Me.cmdOptionDown.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'cmdOptionAdd
        '
        Me.cmdOptionAdd.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right
        Me.cmdOptionAdd.Caption = "Add"
        Me.cmdOptionAdd.Id = 16
        Me.cmdOptionAdd.ImageOptions.Image = My.Resources.Resources.add
        Me.cmdOptionAdd.Name = "cmdOptionAdd"
        Me.cmdOptionAdd.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'cmdOptionEdit
        '
        Me.cmdOptionEdit.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right
        Me.cmdOptionEdit.Caption = "Edit"
        Me.cmdOptionEdit.Id = 17
        Me.cmdOptionEdit.ImageOptions.Image = My.Resources.Resources.edit16
        Me.cmdOptionEdit.Name = "cmdOptionEdit"
        Me.cmdOptionEdit.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'cmdOptionDelete
        '
        Me.cmdOptionDelete.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right
        Me.cmdOptionDelete.Caption = "Delete"
        Me.cmdOptionDelete.Id = 18
        Me.cmdOptionDelete.ImageOptions.Image = My.Resources.Resources.delete
        Me.cmdOptionDelete.Name = "cmdOptionDelete"
        Me.cmdOptionDelete.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'StandaloneBarDockOptions
        '
        Me.StandaloneBarDockOptions.CausesValidation = False
        Me.StandaloneBarDockOptions.Location = New System.Drawing.Point(24, 46)
        Me.StandaloneBarDockOptions.Manager = Me.BarManagerMain
        Me.StandaloneBarDockOptions.MinimumSize = New System.Drawing.Size(0, 30)
        Me.StandaloneBarDockOptions.Name = "StandaloneBarDockOptions"
        Me.StandaloneBarDockOptions.Size = New System.Drawing.Size(861, 35)
        Me.StandaloneBarDockOptions.Text = "StandaloneBarDockControl1"
        '
        'barDockControlTop
        '
        Me.barDockControlTop.CausesValidation = False
        Me.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.barDockControlTop.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlTop.Manager = Me.BarManagerMain
        Me.barDockControlTop.Size = New System.Drawing.Size(909, 29)
        '
        'barDockControlBottom
        '
        Me.barDockControlBottom.CausesValidation = False
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Location = New System.Drawing.Point(0, 870)
        Me.barDockControlBottom.Manager = Me.BarManagerMain
        Me.barDockControlBottom.Size = New System.Drawing.Size(909, 22)
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(0, 29)
        Me.barDockControlLeft.Manager = Me.BarManagerMain
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 841)
        '
        'barDockControlRight
        '
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(909, 29)
        Me.barDockControlRight.Manager = Me.BarManagerMain
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 841)
        '
        'txtDefaultLowValue
        '
        Me.txtDefaultLowValue.Location = New System.Drawing.Point(165, 380)
        Me.txtDefaultLowValue.MenuManager = Me.BarManagerMain
        Me.txtDefaultLowValue.Name = "txtDefaultLowValue"
        Me.txtDefaultLowValue.Size = New System.Drawing.Size(246, 20)
        Me.txtDefaultLowValue.StyleController = Me.LayoutControlRangeDetails
        Me.txtDefaultLowValue.TabIndex = 20
        '
        'ckShowInHeader
        '
        Me.ckShowInHeader.Location = New System.Drawing.Point(24, 540)
        Me.ckShowInHeader.MenuManager = Me.BarManagerMain
        Me.ckShowInHeader.Name = "ckShowInHeader"
        Me.ckShowInHeader.Properties.Caption = "Show Selections in Report Header"
        Me.ckShowInHeader.Size = New System.Drawing.Size(404, 20)
        Me.ckShowInHeader.StyleController = Me.LayoutControlRangeDetails
        Me.ckShowInHeader.TabIndex = 21
        '
        'ckAllowExclude
        '
        Me.ckAllowExclude.Location = New System.Drawing.Point(635, 540)
        Me.ckAllowExclude.MenuManager = Me.BarManagerMain
        Me.ckAllowExclude.Name = "ckAllowExclude"
        Me.ckAllowExclude.Properties.Caption = "Allow Exclude"
        Me.ckAllowExclude.Size = New System.Drawing.Size(202, 20)
        Me.ckAllowExclude.StyleController = Me.LayoutControlRangeDetails
        Me.ckAllowExclude.TabIndex = 22
        '
        'ckIsRequired
        '
        Me.ckIsRequired.Location = New System.Drawing.Point(432, 540)
        Me.ckIsRequired.MenuManager = Me.BarManagerMain
        Me.ckIsRequired.Name = "ckIsRequired"
        Me.ckIsRequired.Properties.Caption = "This Range Is Required"
        Me.ckIsRequired.Size = New System.Drawing.Size(199, 20)
        Me.ckIsRequired.StyleController = Me.LayoutControlRangeDetails
        Me.ckIsRequired.TabIndex = 24
        '
        'cboMultiSelect
        '
        Me.cboMultiSelect.Location = New System.Drawing.Point(165, 516)
        Me.cboMultiSelect.MenuManager = Me.BarManagerMain
        Me.cboMultiSelect.Name = "cboMultiSelect"
        Me.cboMultiSelect.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboMultiSelect.Properties.Items.AddRange(New Object() {"Allow Multi-Select but Default to From\To Ranges", "Allow and Default to Multi-Select", "Require Multi-Select Only", "Don't allow Muti-Select. This range will always show a From/To"})
        Me.cboMultiSelect.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboMultiSelect.Size = New System.Drawing.Size(672, 20)
        Me.cboMultiSelect.StyleController = Me.LayoutControlRangeDetails
        Me.cboMultiSelect.TabIndex = 25
        '
        'dteLow
        '
        Me.dteLow.EditValue = Nothing
        Me.dteLow.Location = New System.Drawing.Point(165, 448)
        Me.dteLow.MenuManager = Me.BarManagerMain
        Me.dteLow.Name = "dteLow"
        Me.dteLow.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dteLow.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dteLow.Properties.MaskSettings.Set("MaskManagerType", GetType(DevExpress.Data.Mask.DateOnlyMaskManager))
        Me.dteLow.Properties.MaskSettings.Set("MaskManagerSignature", "allowNull=False")
        Me.dteLow.Properties.MaskSettings.Set("mask", "MM/dd/yyyy")
        Me.dteLow.Properties.UseMaskAsDisplayFormat = True
        Me.dteLow.Size = New System.Drawing.Size(126, 20)
        Me.dteLow.StyleController = Me.LayoutControlRangeDetails
        Me.dteLow.TabIndex = 26
        '
        'dteHigh
        '
        Me.dteHigh.EditValue = Nothing
        Me.dteHigh.Location = New System.Drawing.Point(599, 448)
        Me.dteHigh.MenuManager = Me.BarManagerMain
        Me.dteHigh.Name = "dteHigh"
        Me.dteHigh.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dteHigh.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dteHigh.Properties.MaskSettings.Set("MaskManagerType", GetType(DevExpress.Data.Mask.DateOnlyMaskManager))
        Me.dteHigh.Properties.MaskSettings.Set("MaskManagerSignature", "allowNull=False")
        Me.dteHigh.Properties.MaskSettings.Set("mask", "MM/dd/yyyy")
        Me.dteHigh.Properties.UseMaskAsDisplayFormat = True
        Me.dteHigh.Size = New System.Drawing.Size(96, 20)
        Me.dteHigh.StyleController = Me.LayoutControlRangeDetails
        Me.dteHigh.TabIndex = 27
        '
        'cboDefaultHigh
        '
        Me.cboDefaultHigh.Location = New System.Drawing.Point(720, 448)
        Me.cboDefaultHigh.MenuManager = Me.BarManagerMain
        Me.cboDefaultHigh.Name = "cboDefaultHigh"
        Me.cboDefaultHigh.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboDefaultHigh.Properties.Items.AddRange(New Object() {"{Month_Start}", "{Month_End}", "{Year_Start}", "{Year_End}", "{Last_Year_Start}", "{Last_Year_End}", "{Last_Month_Start}", "{Last_Month_End}", "{Quarter_Start}", "{Quarter_End}", "{Today}", "{Yesterday}"})
        Me.cboDefaultHigh.Size = New System.Drawing.Size(117, 20)
        Me.cboDefaultHigh.StyleController = Me.LayoutControlRangeDetails
        Me.cboDefaultHigh.TabIndex = 28
        '
        'cboDefaultLow
        '
        Me.cboDefaultLow.Location = New System.Drawing.Point(310, 448)
        Me.cboDefaultLow.MenuManager = Me.BarManagerMain
        Me.cboDefaultLow.Name = "cboDefaultLow"
        Me.cboDefaultLow.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboDefaultLow.Properties.Items.AddRange(New Object() {"{Month_Start}", "{Month_End}", "{Year_Start}", "{Year_End}", "{Last_Year_Start}", "{Last_Year_End}", "{Last_Month_Start}", "{Last_Month_End}", "{Quarter_Start}", "{Quarter_End}", "{Today}", "{Yesterday}"})
        Me.cboDefaultLow.Size = New System.Drawing.Size(144, 20)
        Me.cboDefaultLow.StyleController = Me.LayoutControlRangeDetails
        Me.cboDefaultLow.TabIndex = 29
        '
        'LayoutControlGroupRangeDetailsOld
        '
        Me.LayoutControlGroupRangeDetailsOld.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroupRangeDetailsOld.GroupBordersVisible = False
        Me.LayoutControlGroupRangeDetailsOld.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem5, Me.LayoutControlItem6, Me.EmptySpaceItem1, Me.lciRangeType, Me.lciLookupSQL, Me.lciLabel, Me.lcgTextDefaults, Me.lcgDateDefaults, Me.lcgParameters, Me.lcgRangeValues, Me.lcgRangeOptions})
        Me.LayoutControlGroupRangeDetailsOld.Name = "LayoutControlGroupRangeDetailsOld"
        Me.LayoutControlGroupRangeDetailsOld.Size = New System.Drawing.Size(861, 610)
        Me.LayoutControlGroupRangeDetailsOld.TextVisible = False
        '
        'LayoutControlItem5
        '
        Me.LayoutControlItem5.Control = Me.cmdCancelRange
        Me.LayoutControlItem5.Location = New System.Drawing.Point(0, 564)
        Me.LayoutControlItem5.Name = "LayoutControlItem5"
        Me.LayoutControlItem5.Size = New System.Drawing.Size(156, 26)
        Me.LayoutControlItem5.TextVisible = False
        '
        'LayoutControlItem6
        '
        Me.LayoutControlItem6.Control = Me.cmdSaveRange
        Me.LayoutControlItem6.Location = New System.Drawing.Point(640, 564)
        Me.LayoutControlItem6.Name = "LayoutControlItem6"
        Me.LayoutControlItem6.Size = New System.Drawing.Size(201, 26)
        Me.LayoutControlItem6.TextVisible = False
        '
        'EmptySpaceItem1
        '
        Me.EmptySpaceItem1.Location = New System.Drawing.Point(156, 564)
        Me.EmptySpaceItem1.Name = "EmptySpaceItem1"
        Me.EmptySpaceItem1.Size = New System.Drawing.Size(484, 26)
        '
        'lciRangeType
        '
        Me.lciRangeType.Control = Me.cboRangeType
        Me.lciRangeType.Location = New System.Drawing.Point(0, 0)
        Me.lciRangeType.Name = "lciRangeType"
        Me.lciRangeType.Size = New System.Drawing.Size(841, 24)
        Me.lciRangeType.Text = "Range Type"
        Me.lciRangeType.TextSize = New System.Drawing.Size(137, 13)
        '
        'lciLookupSQL
        '
        Me.lciLookupSQL.Control = Me.txtLookupSQL
        Me.lciLookupSQL.Location = New System.Drawing.Point(0, 48)
        Me.lciLookupSQL.MinSize = New System.Drawing.Size(155, 80)
        Me.lciLookupSQL.Name = "lciLookupSQL"
        Me.lciLookupSQL.Size = New System.Drawing.Size(841, 80)
        Me.lciLookupSQL.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.lciLookupSQL.Text = "Lookup SQL"
        Me.lciLookupSQL.TextSize = New System.Drawing.Size(137, 13)
        '
        'lciLabel
        '
        Me.lciLabel.Control = Me.txtRangeLabel
        Me.lciLabel.Location = New System.Drawing.Point(0, 24)
        Me.lciLabel.Name = "lciLabel"
        Me.lciLabel.Size = New System.Drawing.Size(841, 24)
        Me.lciLabel.Text = "Label to Display"
        Me.lciLabel.TextSize = New System.Drawing.Size(137, 13)
        '
        'lcgTextDefaults
        '
        Me.lcgTextDefaults.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciDefaultLowValue, Me.lciDefaultHighValue})
        Me.lcgTextDefaults.Location = New System.Drawing.Point(0, 336)
        Me.lcgTextDefaults.Name = "lcgTextDefaults"
        Me.lcgTextDefaults.Size = New System.Drawing.Size(841, 68)
        Me.lcgTextDefaults.Text = "Defaults"
        '
        'lciDefaultLowValue
        '
        Me.lciDefaultLowValue.Control = Me.txtDefaultLowValue
        Me.lciDefaultLowValue.Location = New System.Drawing.Point(0, 0)
        Me.lciDefaultLowValue.Name = "lciDefaultLowValue"
        Me.lciDefaultLowValue.Size = New System.Drawing.Size(391, 24)
        Me.lciDefaultLowValue.Text = "Default Low Value"
        Me.lciDefaultLowValue.TextSize = New System.Drawing.Size(137, 13)
        '
        'lciDefaultHighValue
        '
        Me.lciDefaultHighValue.Control = Me.txtDefaultHighValue
        Me.lciDefaultHighValue.Location = New System.Drawing.Point(391, 0)
        Me.lciDefaultHighValue.Name = "lciDefaultHighValue"
        Me.lciDefaultHighValue.Size = New System.Drawing.Size(426, 24)
        Me.lciDefaultHighValue.Text = "Default High Value"
        Me.lciDefaultHighValue.TextSize = New System.Drawing.Size(137, 13)
        '
        'lcgDateDefaults
        '
        Me.lcgDateDefaults.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciDefaultLowDate, Me.lciCboDefaultLow, Me.lciDefaultHighDate, Me.lciCBODefaultHigh})
        Me.lcgDateDefaults.Location = New System.Drawing.Point(0, 404)
        Me.lcgDateDefaults.Name = "lcgDateDefaults"
        Me.lcgDateDefaults.Size = New System.Drawing.Size(841, 68)
        Me.lcgDateDefaults.Text = "Date Defaults"
        '
        'lciDefaultLowDate
        '
        Me.lciDefaultLowDate.Control = Me.dteLow
        Me.lciDefaultLowDate.Location = New System.Drawing.Point(0, 0)
        Me.lciDefaultLowDate.Name = "lciDefaultLowDate"
        Me.lciDefaultLowDate.Size = New System.Drawing.Size(271, 24)
        Me.lciDefaultLowDate.Text = "Default Low Date"
        Me.lciDefaultLowDate.TextSize = New System.Drawing.Size(137, 13)
        '
        'lciCboDefaultLow
        '
        Me.lciCboDefaultLow.Control = Me.cboDefaultLow
        Me.lciCboDefaultLow.Location = New System.Drawing.Point(271, 0)
        Me.lciCboDefaultLow.Name = "lciCboDefaultLow"
        Me.lciCboDefaultLow.Size = New System.Drawing.Size(163, 24)
        Me.lciCboDefaultLow.Text = "or"
        Me.lciCboDefaultLow.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.AutoSize
        Me.lciCboDefaultLow.TextSize = New System.Drawing.Size(10, 13)
        Me.lciCboDefaultLow.TextToControlDistance = 5
        '
        'lciDefaultHighDate
        '
        Me.lciDefaultHighDate.Control = Me.dteHigh
        Me.lciDefaultHighDate.Location = New System.Drawing.Point(434, 0)
        Me.lciDefaultHighDate.Name = "lciDefaultHighDate"
        Me.lciDefaultHighDate.Size = New System.Drawing.Size(241, 24)
        Me.lciDefaultHighDate.Text = "Default High Date"
        Me.lciDefaultHighDate.TextSize = New System.Drawing.Size(137, 13)
        '
        'lciCBODefaultHigh
        '
        Me.lciCBODefaultHigh.Control = Me.cboDefaultHigh
        Me.lciCBODefaultHigh.Location = New System.Drawing.Point(675, 0)
        Me.lciCBODefaultHigh.Name = "lciCBODefaultHigh"
        Me.lciCBODefaultHigh.Size = New System.Drawing.Size(142, 24)
        Me.lciCBODefaultHigh.Text = " or "
        Me.lciCBODefaultHigh.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.AutoSize
        Me.lciCBODefaultHigh.TextSize = New System.Drawing.Size(16, 13)
        Me.lciCBODefaultHigh.TextToControlDistance = 5
        '
        'lcgParameters
        '
        Me.lcgParameters.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciLeftParameter, Me.lciRightParameter})
        Me.lcgParameters.Location = New System.Drawing.Point(0, 268)
        Me.lcgParameters.Name = "lcgParameters"
        Me.lcgParameters.Size = New System.Drawing.Size(841, 68)
        Me.lcgParameters.Text = "Report Parameters"
        '
        'lciLeftParameter
        '
        Me.lciLeftParameter.Control = Me.txtLeftParameter
        Me.lciLeftParameter.Location = New System.Drawing.Point(0, 0)
        Me.lciLeftParameter.Name = "lciLeftParameter"
        Me.lciLeftParameter.Size = New System.Drawing.Size(391, 24)
        Me.lciLeftParameter.Text = "Left Parameter"
        Me.lciLeftParameter.TextSize = New System.Drawing.Size(137, 13)
        '
        'lciRightParameter
        '
        Me.lciRightParameter.Control = Me.txtRightParameter
        Me.lciRightParameter.Location = New System.Drawing.Point(391, 0)
        Me.lciRightParameter.Name = "lciRightParameter"
        Me.lciRightParameter.Size = New System.Drawing.Size(426, 24)
        Me.lciRightParameter.Text = "Right Parameter"
        Me.lciRightParameter.TextSize = New System.Drawing.Size(137, 13)
        '
        'lcgRangeValues
        '
        Me.lcgRangeValues.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciRangeCalculation, Me.lciTableName, Me.lciCboFieldName, Me.lciLeftVariable, Me.lciRightVariable, Me.lciFormula})
        Me.lcgRangeValues.Location = New System.Drawing.Point(0, 128)
        Me.lcgRangeValues.Name = "lcgRangeValues"
        Me.lcgRangeValues.Size = New System.Drawing.Size(841, 140)
        Me.lcgRangeValues.Text = "Range Values"
        '
        'lciRangeCalculation
        '
        Me.lciRangeCalculation.Control = Me.cboRangeCalculations
        Me.lciRangeCalculation.Location = New System.Drawing.Point(0, 0)
        Me.lciRangeCalculation.Name = "lciRangeCalculation"
        Me.lciRangeCalculation.Size = New System.Drawing.Size(817, 24)
        Me.lciRangeCalculation.Text = "The Values in this Range Are"
        Me.lciRangeCalculation.TextSize = New System.Drawing.Size(137, 13)
        '
        'lciTableName
        '
        Me.lciTableName.Control = Me.cboTableName
        Me.lciTableName.Location = New System.Drawing.Point(0, 24)
        Me.lciTableName.Name = "lciTableName"
        Me.lciTableName.Size = New System.Drawing.Size(391, 24)
        Me.lciTableName.Text = "Table Name"
        Me.lciTableName.TextSize = New System.Drawing.Size(137, 13)
        '
        'lciCboFieldName
        '
        Me.lciCboFieldName.Control = Me.cboFieldName
        Me.lciCboFieldName.Location = New System.Drawing.Point(391, 24)
        Me.lciCboFieldName.Name = "lciCboFieldName"
        Me.lciCboFieldName.Size = New System.Drawing.Size(426, 24)
        Me.lciCboFieldName.Text = "Field Name"
        Me.lciCboFieldName.TextSize = New System.Drawing.Size(137, 13)
        '
        'lciLeftVariable
        '
        Me.lciLeftVariable.Control = Me.txtLeftVariable
        Me.lciLeftVariable.Location = New System.Drawing.Point(0, 48)
        Me.lciLeftVariable.Name = "lciLeftVariable"
        Me.lciLeftVariable.Size = New System.Drawing.Size(391, 24)
        Me.lciLeftVariable.Text = "Left Variable"
        Me.lciLeftVariable.TextSize = New System.Drawing.Size(137, 13)
        '
        'lciRightVariable
        '
        Me.lciRightVariable.Control = Me.txtRightVariable
        Me.lciRightVariable.Location = New System.Drawing.Point(391, 48)
        Me.lciRightVariable.Name = "lciRightVariable"
        Me.lciRightVariable.Size = New System.Drawing.Size(426, 24)
        Me.lciRightVariable.Text = "Right Variable"
        Me.lciRightVariable.TextSize = New System.Drawing.Size(137, 13)
        '
        'lciFormula
        '
        Me.lciFormula.Control = Me.txtFormula
        Me.lciFormula.Location = New System.Drawing.Point(0, 72)
        Me.lciFormula.Name = "lciFormula"
        Me.lciFormula.Size = New System.Drawing.Size(817, 24)
        Me.lciFormula.Text = "Formula"
        Me.lciFormula.TextSize = New System.Drawing.Size(137, 13)
        '
        'lcgRangeOptions
        '
        Me.lcgRangeOptions.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciMultiSelect, Me.lciShowInHeader, Me.lciIsRequired, Me.lciAllowExclude})
        Me.lcgRangeOptions.Location = New System.Drawing.Point(0, 472)
        Me.lcgRangeOptions.Name = "lcgRangeOptions"
        Me.lcgRangeOptions.Size = New System.Drawing.Size(841, 92)
        Me.lcgRangeOptions.Text = "Range Options"
        '
        'lciMultiSelect
        '
        Me.lciMultiSelect.Control = Me.cboMultiSelect
        Me.lciMultiSelect.Location = New System.Drawing.Point(0, 0)
        Me.lciMultiSelect.Name = "lciMultiSelect"
        Me.lciMultiSelect.Size = New System.Drawing.Size(817, 24)
        Me.lciMultiSelect.Text = "Multi-Select"
        Me.lciMultiSelect.TextSize = New System.Drawing.Size(137, 13)
        '
        'lciShowInHeader
        '
        Me.lciShowInHeader.Control = Me.ckShowInHeader
        Me.lciShowInHeader.Location = New System.Drawing.Point(0, 24)
        Me.lciShowInHeader.Name = "lciShowInHeader"
        Me.lciShowInHeader.Size = New System.Drawing.Size(408, 24)
        Me.lciShowInHeader.TextVisible = False
        '
        'lciIsRequired
        '
        Me.lciIsRequired.Control = Me.ckIsRequired
        Me.lciIsRequired.Location = New System.Drawing.Point(408, 24)
        Me.lciIsRequired.Name = "lciIsRequired"
        Me.lciIsRequired.Size = New System.Drawing.Size(203, 24)
        Me.lciIsRequired.TextVisible = False
        '
        'lciAllowExclude
        '
        Me.lciAllowExclude.Control = Me.ckAllowExclude
        Me.lciAllowExclude.Location = New System.Drawing.Point(611, 24)
        Me.lciAllowExclude.Name = "lciAllowExclude"
        Me.lciAllowExclude.Size = New System.Drawing.Size(206, 24)
        Me.lciAllowExclude.TextVisible = False
        '
        'splitOptions
        '
        Me.splitOptions.CollapsePanel = DevExpress.XtraEditors.SplitCollapsePanel.Panel2
        Me.splitOptions.Horizontal = False
        Me.splitOptions.Location = New System.Drawing.Point(24, 85)
        Me.splitOptions.Name = "splitOptions"
        '
        'splitOptions.Panel1
        '
        Me.splitOptions.Panel1.Controls.Add(Me.GridOptions)
        Me.splitOptions.Panel1.Text = "Panel1"
        '
        'splitOptions.Panel2
        '
        Me.splitOptions.Panel2.Controls.Add(Me.LayoutControlOptions)
        Me.splitOptions.Panel2.Text = "Panel2"
        Me.splitOptions.Size = New System.Drawing.Size(861, 732)
        Me.splitOptions.SplitterPosition = 286
        Me.splitOptions.TabIndex = 9
        '
        'GridOptions
        '
        Me.GridOptions.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridOptions.Location = New System.Drawing.Point(0, 0)
        Me.GridOptions.MainView = Me.viewOptions
        Me.GridOptions.MenuManager = Me.BarManagerMain
        Me.GridOptions.Name = "GridOptions"
        Me.GridOptions.Size = New System.Drawing.Size(861, 286)
        Me.GridOptions.TabIndex = 1
        Me.GridOptions.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.viewOptions})
        '
        'viewOptions
        '
        Me.viewOptions.GridControl = Me.GridOptions
        Me.viewOptions.Name = "viewOptions"
        Me.viewOptions.OptionsBehavior.Editable = False
        Me.viewOptions.OptionsView.ShowGroupPanel = False
        '
        'LayoutControlOptions
        '
        Me.LayoutControlOptions.Controls.Add(Me.gridOptionItems)
        Me.LayoutControlOptions.Controls.Add(Me.txtOptionLabel)
        Me.LayoutControlOptions.Controls.Add(Me.cboOptionType)
        Me.LayoutControlOptions.Controls.Add(Me.txtOptionParameter)
        Me.LayoutControlOptions.Controls.Add(Me.txtOptionVariable)
        Me.LayoutControlOptions.Controls.Add(Me.txtOptionDefaultValue)
        Me.LayoutControlOptions.Controls.Add(Me.ckOptionShowInHeader)
        Me.LayoutControlOptions.Controls.Add(Me.cmdCancelOptionDetails)
        Me.LayoutControlOptions.Controls.Add(Me.cmdSaveOptionDetails)
        Me.LayoutControlOptions.Controls.Add(Me.ckOptionIsRequired)
        Me.LayoutControlOptions.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutControlOptions.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlOptions.Name = "LayoutControlOptions"
        Me.LayoutControlOptions.Root = Me.lcgOptionsEdits
        Me.LayoutControlOptions.Size = New System.Drawing.Size(861, 440)
        Me.LayoutControlOptions.TabIndex = 0
        Me.LayoutControlOptions.Text = "LayoutControl2"
        '
        'gridOptionItems
        '
        Me.gridOptionItems.Location = New System.Drawing.Point(12, 60)
        Me.gridOptionItems.MainView = Me.viewOptionItems
        Me.gridOptionItems.MenuManager = Me.BarManagerMain
        Me.gridOptionItems.Name = "gridOptionItems"
        Me.gridOptionItems.Size = New System.Drawing.Size(837, 246)
        Me.gridOptionItems.TabIndex = 14
        Me.gridOptionItems.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.viewOptionItems})
        '
        'viewOptionItems
        '
        Me.viewOptionItems.GridControl = Me.gridOptionItems
        Me.viewOptionItems.Name = "viewOptionItems"
        Me.viewOptionItems.OptionsBehavior.AllowAddRows = DevExpress.Utils.DefaultBoolean.[True]
        Me.viewOptionItems.OptionsMenu.EnableGroupPanelMenu = False
        Me.viewOptionItems.OptionsView.NewItemRowPosition = DevExpress.XtraGrid.Views.Grid.NewItemRowPosition.Bottom
        Me.viewOptionItems.OptionsView.ShowGroupPanel = False
        '
        'txtOptionLabel
        '
        Me.txtOptionLabel.Location = New System.Drawing.Point(80, 12)
        Me.txtOptionLabel.MenuManager = Me.BarManagerMain
        Me.txtOptionLabel.Name = "txtOptionLabel"
        Me.txtOptionLabel.Size = New System.Drawing.Size(769, 20)
        Me.txtOptionLabel.StyleController = Me.LayoutControlOptions
        Me.txtOptionLabel.TabIndex = 4
        '
        'cboOptionType
        '
        Me.cboOptionType.Location = New System.Drawing.Point(80, 36)
        Me.cboOptionType.MenuManager = Me.BarManagerMain
        Me.cboOptionType.Name = "cboOptionType"
        Me.cboOptionType.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboOptionType.Properties.Items.AddRange(New Object() {"Checkbox", "ComboBox", "TokenEdit", "TextBox"})
        Me.cboOptionType.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboOptionType.Size = New System.Drawing.Size(769, 20)
        Me.cboOptionType.StyleController = Me.LayoutControlOptions
        Me.cboOptionType.TabIndex = 5
        '
        'txtOptionParameter
        '
        Me.txtOptionParameter.Location = New System.Drawing.Point(80, 310)
        Me.txtOptionParameter.MenuManager = Me.BarManagerMain
        Me.txtOptionParameter.Name = "txtOptionParameter"
        Me.txtOptionParameter.Size = New System.Drawing.Size(769, 20)
        Me.txtOptionParameter.StyleController = Me.LayoutControlOptions
        Me.txtOptionParameter.TabIndex = 6
        '
        'txtOptionVariable
        '
        Me.txtOptionVariable.Location = New System.Drawing.Point(80, 334)
        Me.txtOptionVariable.MenuManager = Me.BarManagerMain
        Me.txtOptionVariable.Name = "txtOptionVariable"
        Me.txtOptionVariable.Size = New System.Drawing.Size(769, 20)
        Me.txtOptionVariable.StyleController = Me.LayoutControlOptions
        Me.txtOptionVariable.TabIndex = 7
        '
        'txtOptionDefaultValue
        '
        Me.txtOptionDefaultValue.Location = New System.Drawing.Point(80, 358)
        Me.txtOptionDefaultValue.MenuManager = Me.BarManagerMain
        Me.txtOptionDefaultValue.Name = "txtOptionDefaultValue"
        Me.txtOptionDefaultValue.Size = New System.Drawing.Size(769, 20)
        Me.txtOptionDefaultValue.StyleController = Me.LayoutControlOptions
        Me.txtOptionDefaultValue.TabIndex = 8
        '
        'ckOptionShowInHeader
        '
        Me.ckOptionShowInHeader.Location = New System.Drawing.Point(12, 382)
        Me.ckOptionShowInHeader.MenuManager = Me.BarManagerMain
        Me.ckOptionShowInHeader.Name = "ckOptionShowInHeader"
        Me.ckOptionShowInHeader.Properties.Caption = "Show In Header"
        Me.ckOptionShowInHeader.Size = New System.Drawing.Size(416, 20)
        Me.ckOptionShowInHeader.StyleController = Me.LayoutControlOptions
        Me.ckOptionShowInHeader.TabIndex = 9
        '
        'cmdCancelOptionDetails
        '
        Me.cmdCancelOptionDetails.Location = New System.Drawing.Point(12, 406)
        Me.cmdCancelOptionDetails.Name = "cmdCancelOptionDetails"
        Me.cmdCancelOptionDetails.Size = New System.Drawing.Size(252, 22)
        Me.cmdCancelOptionDetails.StyleController = Me.LayoutControlOptions
        Me.cmdCancelOptionDetails.TabIndex = 11
        Me.cmdCancelOptionDetails.Text = "Cancel"
        '
        'cmdSaveOptionDetails
        '
        Me.cmdSaveOptionDetails.Location = New System.Drawing.Point(569, 406)
        Me.cmdSaveOptionDetails.Name = "cmdSaveOptionDetails"
        Me.cmdSaveOptionDetails.Size = New System.Drawing.Size(280, 22)
        Me.cmdSaveOptionDetails.StyleController = Me.LayoutControlOptions
        Me.cmdSaveOptionDetails.TabIndex = 12
        Me.cmdSaveOptionDetails.Text = "Save Option Details"
        '
        'ckOptionIsRequired
        '
        Me.ckOptionIsRequired.Location = New System.Drawing.Point(432, 382)
        Me.ckOptionIsRequired.MenuManager = Me.BarManagerMain
        Me.ckOptionIsRequired.Name = "ckOptionIsRequired"
        Me.ckOptionIsRequired.Properties.Caption = "Is Required"
        Me.ckOptionIsRequired.Size = New System.Drawing.Size(417, 20)
        Me.ckOptionIsRequired.StyleController = Me.LayoutControlOptions
        Me.ckOptionIsRequired.TabIndex = 13
        '
        'lcgOptionsEdits
        '
        Me.lcgOptionsEdits.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.lcgOptionsEdits.GroupBordersVisible = False
        Me.lcgOptionsEdits.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciOptionLabel, Me.lciOptionType, Me.lciParameter, Me.lciVariable, Me.lciOptionDefaultValue, Me.lciOptionShowInHeader, Me.lciCmdCancelOption, Me.lciCmdSaveOption, Me.EmptySpaceItem3, Me.lciOptionIsRequired, Me.lciGridOptionItems})
        Me.lcgOptionsEdits.Name = "lcgOptionsEdits"
        Me.lcgOptionsEdits.Size = New System.Drawing.Size(861, 440)
        Me.lcgOptionsEdits.TextVisible = False
        '
        'lciOptionLabel
        '
        Me.lciOptionLabel.Control = Me.txtOptionLabel
        Me.lciOptionLabel.Location = New System.Drawing.Point(0, 0)
        Me.lciOptionLabel.Name = "lciOptionLabel"
        Me.lciOptionLabel.Size = New System.Drawing.Size(841, 24)
        Me.lciOptionLabel.Text = "Label"
        Me.lciOptionLabel.TextSize = New System.Drawing.Size(64, 13)
        '
        'lciOptionType
        '
        Me.lciOptionType.Control = Me.cboOptionType
        Me.lciOptionType.Location = New System.Drawing.Point(0, 24)
        Me.lciOptionType.Name = "lciOptionType"
        Me.lciOptionType.Size = New System.Drawing.Size(841, 24)
        Me.lciOptionType.Text = "Control Type"
        Me.lciOptionType.TextSize = New System.Drawing.Size(64, 13)
        '
        'lciParameter
        '
        Me.lciParameter.Control = Me.txtOptionParameter
        Me.lciParameter.Location = New System.Drawing.Point(0, 298)
        Me.lciParameter.Name = "lciParameter"
        Me.lciParameter.Size = New System.Drawing.Size(841, 24)
        Me.lciParameter.Text = "Parameter"
        Me.lciParameter.TextSize = New System.Drawing.Size(64, 13)
        '
        'lciVariable
        '
        Me.lciVariable.Control = Me.txtOptionVariable
        Me.lciVariable.Location = New System.Drawing.Point(0, 322)
        Me.lciVariable.Name = "lciVariable"
        Me.lciVariable.Size = New System.Drawing.Size(841, 24)
        Me.lciVariable.Text = "Variable"
        Me.lciVariable.TextSize = New System.Drawing.Size(64, 13)
        '
        'lciOptionDefaultValue
        '
        Me.lciOptionDefaultValue.Control = Me.txtOptionDefaultValue
        Me.lciOptionDefaultValue.Location = New System.Drawing.Point(0, 346)
        Me.lciOptionDefaultValue.Name = "lciOptionDefaultValue"
        Me.lciOptionDefaultValue.Size = New System.Drawing.Size(841, 24)
        Me.lciOptionDefaultValue.Text = "Default Value"
        Me.lciOptionDefaultValue.TextSize = New System.Drawing.Size(64, 13)
        '
        'lciOptionShowInHeader
        '
        Me.lciOptionShowInHeader.Control = Me.ckOptionShowInHeader
        Me.lciOptionShowInHeader.Location = New System.Drawing.Point(0, 370)
        Me.lciOptionShowInHeader.Name = "lciOptionShowInHeader"
        Me.lciOptionShowInHeader.Size = New System.Drawing.Size(420, 24)
        Me.lciOptionShowInHeader.TextVisible = False
        '
        'lciCmdCancelOption
        '
        Me.lciCmdCancelOption.Control = Me.cmdCancelOptionDetails
        Me.lciCmdCancelOption.Location = New System.Drawing.Point(0, 394)
        Me.lciCmdCancelOption.Name = "lciCmdCancelOption"
        Me.lciCmdCancelOption.Size = New System.Drawing.Size(256, 26)
        Me.lciCmdCancelOption.TextVisible = False
        '
        'lciCmdSaveOption
        '
        Me.lciCmdSaveOption.Control = Me.cmdSaveOptionDetails
        Me.lciCmdSaveOption.Location = New System.Drawing.Point(557, 394)
        Me.lciCmdSaveOption.Name = "lciCmdSaveOption"
        Me.lciCmdSaveOption.Size = New System.Drawing.Size(284, 26)
        Me.lciCmdSaveOption.TextVisible = False
        '
        'EmptySpaceItem3
        '
        Me.EmptySpaceItem3.Location = New System.Drawing.Point(256, 394)
        Me.EmptySpaceItem3.Name = "EmptySpaceItem3"
        Me.EmptySpaceItem3.Size = New System.Drawing.Size(301, 26)
        '
        'lciOptionIsRequired
        '
        Me.lciOptionIsRequired.Control = Me.ckOptionIsRequired
        Me.lciOptionIsRequired.Location = New System.Drawing.Point(420, 370)
        Me.lciOptionIsRequired.Name = "lciOptionIsRequired"
        Me.lciOptionIsRequired.Size = New System.Drawing.Size(421, 24)
        Me.lciOptionIsRequired.TextVisible = False
        '
        'lciGridOptionItems
        '
        Me.lciGridOptionItems.Control = Me.gridOptionItems
        Me.lciGridOptionItems.Location = New System.Drawing.Point(0, 48)
        Me.lciGridOptionItems.Name = "lciGridOptionItems"
        Me.lciGridOptionItems.Size = New System.Drawing.Size(841, 250)
        Me.lciGridOptionItems.TextVisible = False
        '
        'splitViews
        '
        Me.splitViews.CollapsePanel = DevExpress.XtraEditors.SplitCollapsePanel.Panel2
        Me.splitViews.Horizontal = False
        Me.splitViews.Location = New System.Drawing.Point(24, 80)
        Me.splitViews.Name = "splitViews"
        '
        'splitViews.Panel1
        '
        Me.splitViews.Panel1.Controls.Add(Me.gridViews)
        Me.splitViews.Panel1.Text = "Panel1"
        '
        'splitViews.Panel2
        '
        Me.splitViews.Panel2.Controls.Add(Me.LayoutControlViewDetails)
        Me.splitViews.Panel2.Text = "Panel2"
        Me.splitViews.Size = New System.Drawing.Size(861, 737)
        Me.splitViews.SplitterPosition = 391
        Me.splitViews.TabIndex = 8
        '
        'gridViews
        '
        Me.gridViews.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridViews.Location = New System.Drawing.Point(0, 0)
        Me.gridViews.MainView = Me.viewViews
        Me.gridViews.MenuManager = Me.BarManagerMain
        Me.gridViews.Name = "gridViews"
        Me.gridViews.Size = New System.Drawing.Size(861, 391)
        Me.gridViews.TabIndex = 0
        Me.gridViews.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.viewViews})
        '
        'viewViews
        '
        Me.viewViews.GridControl = Me.gridViews
        Me.viewViews.Name = "viewViews"
        Me.viewViews.OptionsBehavior.Editable = False
        Me.viewViews.OptionsView.RowAutoHeight = True
        Me.viewViews.OptionsView.ShowGroupPanel = False
        '
        'LayoutControlViewDetails
        '
        Me.LayoutControlViewDetails.Controls.Add(Me.txtViewSQL)
        Me.LayoutControlViewDetails.Controls.Add(Me.cmdCancelView)
        Me.LayoutControlViewDetails.Controls.Add(Me.cmdSaveView)
        Me.LayoutControlViewDetails.Controls.Add(Me.txtViewName)
        Me.LayoutControlViewDetails.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutControlViewDetails.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlViewDetails.Name = "LayoutControlViewDetails"
        Me.LayoutControlViewDetails.Root = Me.LayoutControlGroup2
        Me.LayoutControlViewDetails.Size = New System.Drawing.Size(861, 340)
        Me.LayoutControlViewDetails.TabIndex = 0
        Me.LayoutControlViewDetails.Text = "LayoutControl2"
        '
        'txtViewSQL
        '
        Me.txtViewSQL.Location = New System.Drawing.Point(134, 36)
        Me.txtViewSQL.Name = "txtViewSQL"
        Me.txtViewSQL.Size = New System.Drawing.Size(715, 266)
        Me.txtViewSQL.TabIndex = 2
        Me.txtViewSQL.Text = ""
        '
        'cmdCancelView
        '
        Me.cmdCancelView.Location = New System.Drawing.Point(12, 306)
        Me.cmdCancelView.Name = "cmdCancelView"
        Me.cmdCancelView.Size = New System.Drawing.Size(201, 22)
        Me.cmdCancelView.StyleController = Me.LayoutControlViewDetails
        Me.cmdCancelView.TabIndex = 4
        Me.cmdCancelView.Text = "Cancel"
        '
        'cmdSaveView
        '
        Me.cmdSaveView.Location = New System.Drawing.Point(635, 306)
        Me.cmdSaveView.Name = "cmdSaveView"
        Me.cmdSaveView.Size = New System.Drawing.Size(214, 22)
        Me.cmdSaveView.StyleController = Me.LayoutControlViewDetails
        Me.cmdSaveView.TabIndex = 5
        Me.cmdSaveView.Text = "Save View"
        '
        'txtViewName
        '
        Me.txtViewName.Location = New System.Drawing.Point(134, 12)
        Me.txtViewName.MenuManager = Me.BarManagerMain
        Me.txtViewName.Name = "txtViewName"
        Me.txtViewName.Size = New System.Drawing.Size(715, 20)
        Me.txtViewName.StyleController = Me.LayoutControlViewDetails
        Me.txtViewName.TabIndex = 6
        '
        'LayoutControlGroup2
        '
        Me.LayoutControlGroup2.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup2.GroupBordersVisible = False
        Me.LayoutControlGroup2.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciViewSQL, Me.LayoutControlItem2, Me.LayoutControlItem3, Me.EmptySpaceItem2, Me.lciViewName})
        Me.LayoutControlGroup2.Name = "LayoutControlGroup2"
        Me.LayoutControlGroup2.Size = New System.Drawing.Size(861, 340)
        Me.LayoutControlGroup2.TextVisible = False
        '
        'lciViewSQL
        '
        Me.lciViewSQL.Control = Me.txtViewSQL
        Me.lciViewSQL.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.lciViewSQL.CustomizationFormText = "lciSQLQuery"
        Me.lciViewSQL.Location = New System.Drawing.Point(0, 24)
        Me.lciViewSQL.Name = "lciViewSQL"
        Me.lciViewSQL.Size = New System.Drawing.Size(841, 270)
        Me.lciViewSQL.Text = "SQL View Creation Script"
        Me.lciViewSQL.TextSize = New System.Drawing.Size(118, 13)
        '
        'LayoutControlItem2
        '
        Me.LayoutControlItem2.Control = Me.cmdCancelView
        Me.LayoutControlItem2.Location = New System.Drawing.Point(0, 294)
        Me.LayoutControlItem2.Name = "LayoutControlItem2"
        Me.LayoutControlItem2.Size = New System.Drawing.Size(205, 26)
        Me.LayoutControlItem2.TextVisible = False
        '
        'LayoutControlItem3
        '
        Me.LayoutControlItem3.Control = Me.cmdSaveView
        Me.LayoutControlItem3.Location = New System.Drawing.Point(623, 294)
        Me.LayoutControlItem3.Name = "LayoutControlItem3"
        Me.LayoutControlItem3.Size = New System.Drawing.Size(218, 26)
        Me.LayoutControlItem3.TextVisible = False
        '
        'EmptySpaceItem2
        '
        Me.EmptySpaceItem2.Location = New System.Drawing.Point(205, 294)
        Me.EmptySpaceItem2.Name = "EmptySpaceItem2"
        Me.EmptySpaceItem2.Size = New System.Drawing.Size(418, 26)
        '
        'lciViewName
        '
        Me.lciViewName.Control = Me.txtViewName
        Me.lciViewName.Location = New System.Drawing.Point(0, 0)
        Me.lciViewName.Name = "lciViewName"
        Me.lciViewName.Size = New System.Drawing.Size(841, 24)
        Me.lciViewName.Text = "Name"
        Me.lciViewName.TextSize = New System.Drawing.Size(118, 13)
        '
        'pnlRanges
        '
        Me.pnlRanges.Controls.Add(Me.StandaloneBarDockControlRanges)
        Me.pnlRanges.Location = New System.Drawing.Point(24, 46)
        Me.pnlRanges.Name = "pnlRanges"
        Me.pnlRanges.Size = New System.Drawing.Size(861, 35)
        Me.pnlRanges.TabIndex = 6
        '
        'splitDataSource
        '
        Me.splitDataSource.Location = New System.Drawing.Point(36, 172)
        Me.splitDataSource.Name = "splitDataSource"
        Me.splitDataSource.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'splitDataSource.Panel1
        '
        Me.splitDataSource.Panel1.Controls.Add(Me.LayoutControlSQLEditorPopup)
        '
        'splitDataSource.Panel2
        '
        Me.splitDataSource.Panel2.Controls.Add(Me.flxPreview)
        Me.splitDataSource.Panel2Collapsed = True
        Me.splitDataSource.Size = New System.Drawing.Size(837, 633)
        Me.splitDataSource.SplitterDistance = 303
        Me.splitDataSource.TabIndex = 1
        '
        'LayoutControlSQLEditorPopup
        '
        Me.LayoutControlSQLEditorPopup.Controls.Add(Me.txtSQL)
        Me.LayoutControlSQLEditorPopup.Controls.Add(Me.cboTablesReferenced)
        Me.LayoutControlSQLEditorPopup.Controls.Add(Me.txtFind)
        Me.LayoutControlSQLEditorPopup.Controls.Add(Me.cmdFind)
        Me.LayoutControlSQLEditorPopup.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutControlSQLEditorPopup.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlSQLEditorPopup.Name = "LayoutControlSQLEditorPopup"
        Me.LayoutControlSQLEditorPopup.Root = Me.LayoutControlGroup1
        Me.LayoutControlSQLEditorPopup.Size = New System.Drawing.Size(837, 633)
        Me.LayoutControlSQLEditorPopup.TabIndex = 4
        Me.LayoutControlSQLEditorPopup.Text = "LayoutControl1"
        '
        'txtSQL
        '
        Me.txtSQL.Location = New System.Drawing.Point(177, 38)
        Me.txtSQL.Name = "txtSQL"
        Me.txtSQL.Size = New System.Drawing.Size(648, 583)
        Me.txtSQL.TabIndex = 2
        Me.txtSQL.Text = ""
        '
        'cboTablesReferenced
        '
        Me.cboTablesReferenced.Location = New System.Drawing.Point(601, 12)
        Me.cboTablesReferenced.Name = "cboTablesReferenced"
        Me.cboTablesReferenced.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboTablesReferenced.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboTablesReferenced.Properties.UseReadOnlyAppearance = False
        Me.cboTablesReferenced.Size = New System.Drawing.Size(224, 20)
        Me.cboTablesReferenced.StyleController = Me.LayoutControlSQLEditorPopup
        Me.cboTablesReferenced.TabIndex = 6
        '
        'txtFind
        '
        Me.txtFind.Location = New System.Drawing.Point(177, 12)
        Me.txtFind.Name = "txtFind"
        Me.txtFind.Size = New System.Drawing.Size(224, 20)
        Me.txtFind.StyleController = Me.LayoutControlSQLEditorPopup
        Me.txtFind.TabIndex = 12
        '
        'cmdFind
        '
        Me.cmdFind.ImageOptions.Image = My.Resources.Resources.lookup
        Me.cmdFind.Location = New System.Drawing.Point(405, 12)
        Me.cmdFind.Name = "cmdFind"
        Me.cmdFind.Size = New System.Drawing.Size(27, 22)
        Me.cmdFind.StyleController = Me.LayoutControlSQLEditorPopup
        Me.cmdFind.TabIndex = 13
        '
        'LayoutControlGroup1
        '
        Me.LayoutControlGroup1.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup1.GroupBordersVisible = False
        Me.LayoutControlGroup1.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciSQLQuery, Me.lciFind, Me.lciFindButton, Me.lciTablesReferenced})
        Me.LayoutControlGroup1.Name = "Root"
        Me.LayoutControlGroup1.Size = New System.Drawing.Size(837, 633)
        Me.LayoutControlGroup1.TextVisible = False
        '
        'lciSQLQuery
        '
        Me.lciSQLQuery.Control = Me.txtSQL
        Me.lciSQLQuery.Location = New System.Drawing.Point(0, 26)
        Me.lciSQLQuery.Name = "lciSQLQuery"
        Me.lciSQLQuery.Size = New System.Drawing.Size(817, 587)
        Me.lciSQLQuery.TextSize = New System.Drawing.Size(161, 13)
        '
        'lciFind
        '
        Me.lciFind.Control = Me.txtFind
        Me.lciFind.Location = New System.Drawing.Point(0, 0)
        Me.lciFind.Name = "lciFind"
        Me.lciFind.Size = New System.Drawing.Size(393, 26)
        Me.lciFind.Text = "Find"
        Me.lciFind.TextSize = New System.Drawing.Size(161, 13)
        '
        'lciFindButton
        '
        Me.lciFindButton.Control = Me.cmdFind
        Me.lciFindButton.Location = New System.Drawing.Point(393, 0)
        Me.lciFindButton.Name = "lciFindButton"
        Me.lciFindButton.Size = New System.Drawing.Size(31, 26)
        Me.lciFindButton.TextVisible = False
        '
        'lciTablesReferenced
        '
        Me.lciTablesReferenced.Control = Me.cboTablesReferenced
        Me.lciTablesReferenced.Location = New System.Drawing.Point(424, 0)
        Me.lciTablesReferenced.Name = "lciTablesReferenced"
        Me.lciTablesReferenced.Size = New System.Drawing.Size(393, 26)
        Me.lciTablesReferenced.Text = "Tables Referenced in this Query: "
        Me.lciTablesReferenced.TextSize = New System.Drawing.Size(161, 13)
        '
        'flxPreview
        '
        Me.flxPreview.AllowUserToAddRows = False
        Me.flxPreview.AllowUserToDeleteRows = False
        Me.flxPreview.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.flxPreview.Dock = System.Windows.Forms.DockStyle.Fill
        Me.flxPreview.Location = New System.Drawing.Point(0, 0)
        Me.flxPreview.Name = "flxPreview"
        Me.flxPreview.ReadOnly = True
        Me.flxPreview.Size = New System.Drawing.Size(150, 46)
        Me.flxPreview.TabIndex = 0
        '
        'txtReportName
        '
        Me.txtReportName.Location = New System.Drawing.Point(138, 78)
        Me.txtReportName.Name = "txtReportName"
        Me.txtReportName.Properties.MaxLength = 50
        Me.txtReportName.Size = New System.Drawing.Size(735, 20)
        Me.txtReportName.StyleController = Me.LayoutControlMain
        Me.txtReportName.TabIndex = 1
        '
        'cboReportAvailableFor
        '
        Me.cboReportAvailableFor.Location = New System.Drawing.Point(138, 102)
        Me.cboReportAvailableFor.Name = "cboReportAvailableFor"
        Me.cboReportAvailableFor.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboReportAvailableFor.Properties.Items.AddRange(New Object() {"Claims", "EOBs", "ERAs", "Reports", "Statements", "Superbills"})
        Me.cboReportAvailableFor.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboReportAvailableFor.Size = New System.Drawing.Size(450, 20)
        Me.cboReportAvailableFor.StyleController = Me.LayoutControlMain
        Me.cboReportAvailableFor.TabIndex = 1
        '
        'ckFavorite
        '
        Me.ckFavorite.Location = New System.Drawing.Point(734, 102)
        Me.ckFavorite.Name = "ckFavorite"
        Me.ckFavorite.Properties.Caption = "Favorite"
        Me.ckFavorite.Size = New System.Drawing.Size(139, 20)
        Me.ckFavorite.StyleController = Me.LayoutControlMain
        Me.ckFavorite.TabIndex = 5
        '
        'ckCore
        '
        Me.ckCore.Location = New System.Drawing.Point(592, 102)
        Me.ckCore.MenuManager = Me.BarManagerMain
        Me.ckCore.Name = "ckCore"
        Me.ckCore.Properties.Caption = "Core Report"
        Me.ckCore.Size = New System.Drawing.Size(138, 20)
        Me.ckCore.StyleController = Me.LayoutControlMain
        Me.ckCore.TabIndex = 7
        '
        'Root
        '
        Me.Root.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.Root.GroupBordersVisible = False
        Me.Root.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.tabsOptions})
        Me.Root.Name = "Root"
        Me.Root.Size = New System.Drawing.Size(909, 841)
        Me.Root.TextVisible = False
        '
        'tabsOptions
        '
        Me.tabsOptions.Location = New System.Drawing.Point(0, 0)
        Me.tabsOptions.Name = "tabsOptions"
        Me.tabsOptions.SelectedTabPage = Me.lcgOptions
        Me.tabsOptions.Size = New System.Drawing.Size(889, 821)
        Me.tabsOptions.TabPages.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lcgTabGeneral, Me.lcgOptions, Me.lcgTabRanges, Me.lcgViews})
        '
        'lcgOptions
        '
        Me.lcgOptions.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciSplitOptions, Me.LayoutControlItem4})
        Me.lcgOptions.Location = New System.Drawing.Point(0, 0)
        Me.lcgOptions.Name = "lcgOptions"
        Me.lcgOptions.Size = New System.Drawing.Size(865, 775)
        Me.lcgOptions.Text = "Options"
        '
        'lciSplitOptions
        '
        Me.lciSplitOptions.Control = Me.splitOptions
        Me.lciSplitOptions.Location = New System.Drawing.Point(0, 39)
        Me.lciSplitOptions.Name = "lciSplitOptions"
        Me.lciSplitOptions.Size = New System.Drawing.Size(865, 736)
        Me.lciSplitOptions.TextVisible = False
        '
        'LayoutControlItem4
        '
        Me.LayoutControlItem4.Control = Me.StandaloneBarDockOptions
        Me.LayoutControlItem4.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem4.Name = "LayoutControlItem4"
        Me.LayoutControlItem4.Size = New System.Drawing.Size(865, 39)
        Me.LayoutControlItem4.TextVisible = False
        '
        'lcgTabGeneral
        '
        Me.lcgTabGeneral.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lcgGeneralOptions, Me.lcgDataSource})
        Me.lcgTabGeneral.Location = New System.Drawing.Point(0, 0)
        Me.lcgTabGeneral.Name = "lcgTabGeneral"
        Me.lcgTabGeneral.Size = New System.Drawing.Size(865, 775)
        Me.lcgTabGeneral.Text = "General"
        '
        'lcgGeneralOptions
        '
        Me.lcgGeneralOptions.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciReportName, Me.lciCkFavorite, Me.lciReportAvailableFor, Me.lciCore})
        Me.lcgGeneralOptions.Location = New System.Drawing.Point(0, 0)
        Me.lcgGeneralOptions.Name = "lcgGeneralOptions"
        Me.lcgGeneralOptions.Size = New System.Drawing.Size(865, 92)
        Me.lcgGeneralOptions.Text = "General Options"
        '
        'lciReportName
        '
        Me.lciReportName.Control = Me.txtReportName
        Me.lciReportName.Location = New System.Drawing.Point(0, 0)
        Me.lciReportName.Name = "lciReportName"
        Me.lciReportName.Size = New System.Drawing.Size(841, 24)
        Me.lciReportName.Text = "Report Name"
        Me.lciReportName.TextSize = New System.Drawing.Size(98, 13)
        '
        'lciCkFavorite
        '
        Me.lciCkFavorite.Control = Me.ckFavorite
        Me.lciCkFavorite.Location = New System.Drawing.Point(698, 24)
        Me.lciCkFavorite.Name = "lciCkFavorite"
        Me.lciCkFavorite.Size = New System.Drawing.Size(143, 24)
        Me.lciCkFavorite.TextVisible = False
        '
        'lciReportAvailableFor
        '
        Me.lciReportAvailableFor.Control = Me.cboReportAvailableFor
        Me.lciReportAvailableFor.Location = New System.Drawing.Point(0, 24)
        Me.lciReportAvailableFor.Name = "lciReportAvailableFor"
        Me.lciReportAvailableFor.Size = New System.Drawing.Size(556, 24)
        Me.lciReportAvailableFor.Text = "Report Available For"
        Me.lciReportAvailableFor.TextSize = New System.Drawing.Size(98, 13)
        '
        'lciCore
        '
        Me.lciCore.Control = Me.ckCore
        Me.lciCore.Location = New System.Drawing.Point(556, 24)
        Me.lciCore.Name = "lciCore"
        Me.lciCore.Size = New System.Drawing.Size(142, 24)
        Me.lciCore.TextVisible = False
        '
        'lcgDataSource
        '
        Me.lcgDataSource.CustomHeaderButtons.AddRange(New DevExpress.XtraEditors.ButtonPanel.IBaseButton() {New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("Test Query", True, ButtonImageOptions1, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "", -1, True, Nothing, True, False, True, Nothing, -1), New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("Hide Grid", True, ButtonImageOptions2, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "", -1, True, Nothing, True, False, True, Nothing, -1), New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("Save Query", True, ButtonImageOptions3, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "", -1, True, Nothing, True, False, True, Nothing, -1)})
        Me.lcgDataSource.HeaderButtonsLocation = DevExpress.Utils.GroupElementLocation.AfterText
        Me.lcgDataSource.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciSplitDataSource})
        Me.lcgDataSource.Location = New System.Drawing.Point(0, 92)
        Me.lcgDataSource.Name = "lcgDataSource"
        Me.lcgDataSource.Size = New System.Drawing.Size(865, 683)
        Me.lcgDataSource.Text = "Data Source"
        '
        'lciSplitDataSource
        '
        Me.lciSplitDataSource.Control = Me.splitDataSource
        Me.lciSplitDataSource.Location = New System.Drawing.Point(0, 0)
        Me.lciSplitDataSource.Name = "lciSplitDataSource"
        Me.lciSplitDataSource.Size = New System.Drawing.Size(841, 637)
        Me.lciSplitDataSource.TextVisible = False
        '
        'lcgTabRanges
        '
        Me.lcgTabRanges.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciPnlRanges, Me.LayoutControlItem8})
        Me.lcgTabRanges.Location = New System.Drawing.Point(0, 0)
        Me.lcgTabRanges.Name = "lcgTabRanges"
        Me.lcgTabRanges.Size = New System.Drawing.Size(865, 775)
        Me.lcgTabRanges.Text = "Ranges"
        '
        'lciPnlRanges
        '
        Me.lciPnlRanges.Control = Me.pnlRanges
        Me.lciPnlRanges.Location = New System.Drawing.Point(0, 0)
        Me.lciPnlRanges.Name = "lciPnlRanges"
        Me.lciPnlRanges.Size = New System.Drawing.Size(865, 39)
        Me.lciPnlRanges.TextVisible = False
        '
        'LayoutControlItem8
        '
        Me.LayoutControlItem8.Control = Me.splitRanges
        Me.LayoutControlItem8.Location = New System.Drawing.Point(0, 39)
        Me.LayoutControlItem8.Name = "LayoutControlItem8"
        Me.LayoutControlItem8.Size = New System.Drawing.Size(865, 736)
        Me.LayoutControlItem8.TextVisible = False
        '
        'lcgViews
        '
        Me.lcgViews.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem1, Me.LayoutControlItem7})
        Me.lcgViews.Location = New System.Drawing.Point(0, 0)
        Me.lcgViews.Name = "lcgViews"
        Me.lcgViews.Size = New System.Drawing.Size(865, 775)
        Me.lcgViews.Text = "Views"
        '
        'LayoutControlItem1
        '
        Me.LayoutControlItem1.Control = Me.splitViews
        Me.LayoutControlItem1.Location = New System.Drawing.Point(0, 34)
        Me.LayoutControlItem1.Name = "LayoutControlItem1"
        Me.LayoutControlItem1.Size = New System.Drawing.Size(865, 741)
        Me.LayoutControlItem1.TextVisible = False
        '
        'LayoutControlItem7
        '
        Me.LayoutControlItem7.Control = Me.StandaloneBarDockControlViews
        Me.LayoutControlItem7.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem7.Name = "LayoutControlItem7"
        Me.LayoutControlItem7.Size = New System.Drawing.Size(865, 34)
        Me.LayoutControlItem7.TextVisible = False
        '
        'tmrColorText
        '
        Me.tmrColorText.Interval = 500
        '
        'Bar1
        '
        Me.Bar1.BarName = "Custom 4"
        Me.Bar1.DockCol = 0
        Me.Bar1.DockRow = 0
        Me.Bar1.DockStyle = DevExpress.XtraBars.BarDockStyle.Standalone
        Me.Bar1.FloatLocation = New System.Drawing.Point(2109, 249)
        Me.Bar1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.cmdRangeUp), New DevExpress.XtraBars.LinkPersistInfo(Me.cmdRangeDown), New DevExpress.XtraBars.LinkPersistInfo(Me.cmdAddRange), New DevExpress.XtraBars.LinkPersistInfo(Me.cmdCopyRange), New DevExpress.XtraBars.LinkPersistInfo(Me.cmdEditRange), New DevExpress.XtraBars.LinkPersistInfo(Me.cmdDeleteRange)})
        Me.Bar1.OptionsBar.MinHeight = 32
        Me.Bar1.OptionsBar.UseWholeRow = True
        Me.Bar1.StandaloneBarDockControl = Me.StandaloneBarDockControlRanges
        Me.Bar1.Text = "Custom 4"
        '
        'frmReportOptions
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(909, 892)
        Me.Controls.Add(Me.LayoutControlMain)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.Name = "frmReportOptions"
        Me.Text = "Report Manager"
        CType(Me.LayoutControlMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControlMain.ResumeLayout(False)
        CType(Me.splitRanges.Panel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.splitRanges.Panel1.ResumeLayout(False)
        CType(Me.splitRanges.Panel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.splitRanges.Panel2.ResumeLayout(False)
        CType(Me.splitRanges, System.ComponentModel.ISupportInitialize).EndInit()
        Me.splitRanges.ResumeLayout(False)
        CType(Me.gridRanges, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.viewRanges, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlRangeDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControlRangeDetails.ResumeLayout(False)
        CType(Me.cboRangeType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtRangeLabel.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtLookupSQL.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboTableName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtLeftParameter.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtRightParameter.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFormula.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboRangeCalculations.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtLeftVariable.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtRightVariable.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboFieldName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDefaultHighValue.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BarManagerMain, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDefaultLowValue.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ckShowInHeader.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ckAllowExclude.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ckIsRequired.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboMultiSelect.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dteLow.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dteLow.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dteHigh.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dteHigh.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboDefaultHigh.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboDefaultLow.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroupRangeDetailsOld, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciRangeType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciLookupSQL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcgTextDefaults, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciDefaultLowValue, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciDefaultHighValue, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcgDateDefaults, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciDefaultLowDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciCboDefaultLow, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciDefaultHighDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciCBODefaultHigh, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcgParameters, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciLeftParameter, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciRightParameter, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcgRangeValues, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciRangeCalculation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciTableName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciCboFieldName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciLeftVariable, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciRightVariable, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciFormula, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcgRangeOptions, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciMultiSelect, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciShowInHeader, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciIsRequired, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciAllowExclude, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.splitOptions.Panel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.splitOptions.Panel1.ResumeLayout(False)
        CType(Me.splitOptions.Panel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.splitOptions.Panel2.ResumeLayout(False)
        CType(Me.splitOptions, System.ComponentModel.ISupportInitialize).EndInit()
        Me.splitOptions.ResumeLayout(False)
        CType(Me.GridOptions, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.viewOptions, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlOptions, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControlOptions.ResumeLayout(False)
        CType(Me.gridOptionItems, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.viewOptionItems, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtOptionLabel.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboOptionType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtOptionParameter.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtOptionVariable.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtOptionDefaultValue.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ckOptionShowInHeader.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ckOptionIsRequired.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcgOptionsEdits, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciOptionLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciOptionType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciParameter, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciVariable, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciOptionDefaultValue, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciOptionShowInHeader, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciCmdCancelOption, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciCmdSaveOption, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciOptionIsRequired, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciGridOptionItems, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.splitViews.Panel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.splitViews.Panel1.ResumeLayout(False)
        CType(Me.splitViews.Panel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.splitViews.Panel2.ResumeLayout(False)
        CType(Me.splitViews, System.ComponentModel.ISupportInitialize).EndInit()
        Me.splitViews.ResumeLayout(False)
        CType(Me.gridViews, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.viewViews, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlViewDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControlViewDetails.ResumeLayout(False)
        CType(Me.txtViewName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciViewSQL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciViewName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnlRanges, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlRanges.ResumeLayout(False)
        Me.splitDataSource.Panel1.ResumeLayout(False)
        Me.splitDataSource.Panel2.ResumeLayout(False)
        CType(Me.splitDataSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.splitDataSource.ResumeLayout(False)
        CType(Me.LayoutControlSQLEditorPopup, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControlSQLEditorPopup.ResumeLayout(False)
        CType(Me.cboTablesReferenced.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFind.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciSQLQuery, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciFind, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciFindButton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciTablesReferenced, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.flxPreview, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtReportName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboReportAvailableFor.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ckFavorite.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ckCore.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Root, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabsOptions, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcgOptions, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciSplitOptions, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcgTabGeneral, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcgGeneralOptions, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciReportName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciCkFavorite, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciReportAvailableFor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciCore, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcgDataSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciSplitDataSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcgTabRanges, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciPnlRanges, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcgViews, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
