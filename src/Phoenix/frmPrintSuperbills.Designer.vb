<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPrintSuperbills
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPrintSuperbills))
        Me.docViewer = New DevExpress.XtraPrinting.Preview.DocumentViewer()
        Me.tmrLoadReport = New System.Windows.Forms.Timer(Me.components)
        Me.ribbonTop = New DevExpress.XtraBars.Ribbon.RibbonControl()
        Me.cmdPrintClaim = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdQuickPrint = New DevExpress.XtraBars.BarButtonItem()
        Me.lciReport = New DevExpress.XtraBars.BarEditItem()
        Me.cboReport = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox()
        Me.cmdFirst = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdPrev = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdNext = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdLast = New DevExpress.XtraBars.BarButtonItem()
        Me.barResources = New DevExpress.XtraBars.BarEditItem()
        Me.cboResources = New DevExpress.XtraEditors.Repository.RepositoryItemCheckedComboBoxEdit()
        Me.BarEditItem4 = New DevExpress.XtraBars.BarEditItem()
        Me.RepositoryItemPopupContainerEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemPopupContainerEdit()
        Me.barApptDate = New DevExpress.XtraBars.BarEditItem()
        Me.dtpAppt = New DevExpress.XtraEditors.Repository.RepositoryItemDateEdit()
        Me.barProviders = New DevExpress.XtraBars.BarEditItem()
        Me.cboProviders = New DevExpress.XtraEditors.Repository.RepositoryItemCheckedComboBoxEdit()
        Me.ckMoreOptions = New DevExpress.XtraBars.BarCheckItem()
        Me.RibbonPage1 = New DevExpress.XtraBars.Ribbon.RibbonPage()
        Me.rpgPatients = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.rpgReportFormat = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.rpgPrint = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.rpgQuickFilters = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.rpgNavigation = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RepositoryItemPageNumberEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemPageNumberEdit()
        Me.optClaimType = New DevExpress.XtraEditors.Repository.RepositoryItemRadioGroup()
        Me.RepositoryItemRadioGroup2 = New DevExpress.XtraEditors.Repository.RepositoryItemRadioGroup()
        Me.ckWithForm = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit()
        Me.RepositoryItemSpinEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemSpinEdit()
        Me.RepositoryItemPopupContainerEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemPopupContainerEdit()
        Me.RepositoryItemCheckedComboBoxEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemCheckedComboBoxEdit()
        Me.BarButtonGroup1 = New DevExpress.XtraBars.BarButtonGroup()
        Me.BarEditItem1 = New DevExpress.XtraBars.BarEditItem()
        Me.BarEditItem2 = New DevExpress.XtraBars.BarEditItem()
        Me.BarCheckItem1 = New DevExpress.XtraBars.BarCheckItem()
        Me.BarEditItem3 = New DevExpress.XtraBars.BarEditItem()
        Me.splitPatientSuperbills = New DevExpress.XtraEditors.SplitContainerControl()
        Me.LayoutControlPatients = New DevExpress.XtraLayout.LayoutControl()
        Me.flxApptTypes = New System.Windows.Forms.DataGridView()
        Me.flxPatients = New System.Windows.Forms.DataGridView()
        Me.colPTID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colPTName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colRemovePatient = New System.Windows.Forms.DataGridViewImageColumn()
        Me.sluPatient = New DevExpress.XtraEditors.SearchLookUpEdit()
        Me.SearchLookUpEdit1View = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.ckIncludeWatermark = New DevExpress.XtraEditors.CheckEdit()
        Me.Root = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.lcgPatients = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.lciPatient = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciPatients = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lcgApptTypes = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.lciApptTypes = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lcgOptions = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.lciWatermark = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lblThereIsNothingToPrint = New DevExpress.XtraEditors.LabelControl()
        Me.colApptTypeUID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colApptTypeSelect = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.colApptTypeName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.ribbonTop, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboReport, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboResources, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemPopupContainerEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpAppt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpAppt.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboProviders, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemPageNumberEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optClaimType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemRadioGroup2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ckWithForm, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemSpinEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemPopupContainerEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCheckedComboBoxEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.splitPatientSuperbills, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.splitPatientSuperbills.Panel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.splitPatientSuperbills.Panel1.SuspendLayout()
        CType(Me.splitPatientSuperbills.Panel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.splitPatientSuperbills.Panel2.SuspendLayout()
        Me.splitPatientSuperbills.SuspendLayout()
        CType(Me.LayoutControlPatients, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControlPatients.SuspendLayout()
        CType(Me.flxApptTypes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.flxPatients, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sluPatient.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SearchLookUpEdit1View, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ckIncludeWatermark.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Root, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcgPatients, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciPatient, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciPatients, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcgApptTypes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciApptTypes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcgOptions, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciWatermark, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'docViewer
        '
        Me.docViewer.AutoZoom = True
        Me.docViewer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.docViewer.IsMetric = False
        Me.docViewer.Location = New System.Drawing.Point(0, 0)
        Me.docViewer.Name = "docViewer"
        Me.docViewer.Size = New System.Drawing.Size(1124, 777)
        Me.docViewer.TabIndex = 0
        '
        'tmrLoadReport
        '
        '
        'ribbonTop
        '
        Me.ribbonTop.ExpandCollapseItem.Id = 0
        Me.ribbonTop.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.ribbonTop.ExpandCollapseItem, Me.cmdPrintClaim, Me.cmdQuickPrint, Me.lciReport, Me.cmdFirst, Me.cmdPrev, Me.cmdNext, Me.cmdLast, Me.barResources, Me.BarEditItem4, Me.barApptDate, Me.barProviders, Me.ckMoreOptions})
        Me.ribbonTop.Location = New System.Drawing.Point(0, 0)
        Me.ribbonTop.MaxItemId = 31
        Me.ribbonTop.Name = "ribbonTop"
        Me.ribbonTop.OptionsExpandCollapseMenu.ShowQuickAccessToolbarItem = DevExpress.Utils.DefaultBoolean.[False]
        Me.ribbonTop.Pages.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPage() {Me.RibbonPage1})
        Me.ribbonTop.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemPageNumberEdit1, Me.optClaimType, Me.cboReport, Me.RepositoryItemRadioGroup2, Me.ckWithForm, Me.RepositoryItemSpinEdit1, Me.cboResources, Me.RepositoryItemPopupContainerEdit1, Me.dtpAppt, Me.RepositoryItemPopupContainerEdit2, Me.RepositoryItemCheckedComboBoxEdit2, Me.cboProviders})
        Me.ribbonTop.Size = New System.Drawing.Size(1130, 117)
        Me.ribbonTop.ToolbarLocation = DevExpress.XtraBars.Ribbon.RibbonQuickAccessToolbarLocation.Hidden
        '
        'cmdPrintClaim
        '
        Me.cmdPrintClaim.Caption = "Print"
        Me.cmdPrintClaim.Id = 1
        Me.cmdPrintClaim.ImageOptions.Image = My.Resources.Resources.print_32x32
        Me.cmdPrintClaim.Name = "cmdPrintClaim"
        '
        'cmdQuickPrint
        '
        Me.cmdQuickPrint.Caption = "Quick Print"
        Me.cmdQuickPrint.Id = 2
        Me.cmdQuickPrint.ImageOptions.Image = My.Resources.Resources.printer
        Me.cmdQuickPrint.Name = "cmdQuickPrint"
        '
        'lciReport
        '
        Me.lciReport.Caption = "Superbill Report"
        Me.lciReport.CaptionToEditorIndent = 10
        Me.lciReport.Edit = Me.cboReport
        Me.lciReport.EditValue = "Physician Superbill"
        Me.lciReport.EditWidth = 125
        Me.lciReport.Id = 7
        Me.lciReport.Name = "lciReport"
        '
        'cboReport
        '
        Me.cboReport.AutoHeight = False
        Me.cboReport.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboReport.Name = "cboReport"
        '
        'cmdFirst
        '
        Me.cmdFirst.Caption = "|<"
        Me.cmdFirst.Id = 11
        Me.cmdFirst.Name = "cmdFirst"
        '
        'cmdPrev
        '
        Me.cmdPrev.Caption = "<"
        Me.cmdPrev.Id = 12
        Me.cmdPrev.Name = "cmdPrev"
        '
        'cmdNext
        '
        Me.cmdNext.Caption = ">"
        Me.cmdNext.Id = 13
        Me.cmdNext.Name = "cmdNext"
        '
        'cmdLast
        '
        Me.cmdLast.Caption = ">|"
        Me.cmdLast.Id = 14
        Me.cmdLast.Name = "cmdLast"
        '
        'barResources
        '
        Me.barResources.Caption = "Resources  "
        Me.barResources.Edit = Me.cboResources
        Me.barResources.EditValue = ""
        Me.barResources.EditWidth = 250
        Me.barResources.Id = 16
        Me.barResources.Name = "barResources"
        '
        'cboResources
        '
        Me.cboResources.AutoHeight = False
        Me.cboResources.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboResources.Name = "cboResources"
        '
        'BarEditItem4
        '
        Me.BarEditItem4.Caption = "BarEditItem4"
        Me.BarEditItem4.Edit = Me.RepositoryItemPopupContainerEdit1
        Me.BarEditItem4.Id = 17
        Me.BarEditItem4.Name = "BarEditItem4"
        '
        'RepositoryItemPopupContainerEdit1
        '
        Me.RepositoryItemPopupContainerEdit1.AutoHeight = False
        Me.RepositoryItemPopupContainerEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemPopupContainerEdit1.Name = "RepositoryItemPopupContainerEdit1"
        '
        'barApptDate
        '
        Me.barApptDate.Caption = "Appt Date            "
        Me.barApptDate.Edit = Me.dtpAppt
        Me.barApptDate.EditValue = New Date(2025, 6, 24, 0, 0, 0, 0)
        Me.barApptDate.EditWidth = 125
        Me.barApptDate.Id = 18
        Me.barApptDate.Name = "barApptDate"
        '
        'dtpAppt
        '
        Me.dtpAppt.AutoHeight = False
        Me.dtpAppt.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtpAppt.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtpAppt.Name = "dtpAppt"
        '
        'barProviders
        '
        Me.barProviders.Caption = "Providers    "
        Me.barProviders.Edit = Me.cboProviders
        Me.barProviders.EditWidth = 250
        Me.barProviders.Id = 24
        Me.barProviders.Name = "barProviders"
        '
        'cboProviders
        '
        Me.cboProviders.AutoHeight = False
        Me.cboProviders.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboProviders.Name = "cboProviders"
        '
        'ckMoreOptions
        '
        Me.ckMoreOptions.Caption = "More Options"
        Me.ckMoreOptions.Id = 29
        Me.ckMoreOptions.ItemShortcut = New DevExpress.XtraBars.BarShortcut(CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys))
        Me.ckMoreOptions.Name = "ckMoreOptions"
        Me.ckMoreOptions.ShowItemShortcut = DevExpress.Utils.DefaultBoolean.[True]
        '
        'RibbonPage1
        '
        Me.RibbonPage1.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.rpgPatients, Me.rpgReportFormat, Me.rpgPrint, Me.rpgQuickFilters, Me.rpgNavigation})
        Me.RibbonPage1.Name = "RibbonPage1"
        Me.RibbonPage1.Text = "Superbill Print Options"
        '
        'rpgPatients
        '
        Me.rpgPatients.ItemLinks.Add(Me.ckMoreOptions)
        Me.rpgPatients.Name = "rpgPatients"
        Me.rpgPatients.Text = "Advanced"
        '
        'rpgReportFormat
        '
        Me.rpgReportFormat.ItemLinks.Add(Me.lciReport)
        Me.rpgReportFormat.ItemLinks.Add(Me.barApptDate)
        Me.rpgReportFormat.Name = "rpgReportFormat"
        Me.rpgReportFormat.Text = "Report Format"
        '
        'rpgPrint
        '
        Me.rpgPrint.Alignment = DevExpress.XtraBars.Ribbon.RibbonPageGroupAlignment.Far
        Me.rpgPrint.ItemLinks.Add(Me.cmdPrintClaim)
        Me.rpgPrint.ItemLinks.Add(Me.cmdQuickPrint)
        Me.rpgPrint.Name = "rpgPrint"
        Me.rpgPrint.Text = "Print"
        '
        'rpgQuickFilters
        '
        Me.rpgQuickFilters.ItemLinks.Add(Me.barResources)
        Me.rpgQuickFilters.ItemLinks.Add(Me.barProviders)
        Me.rpgQuickFilters.ItemsLayout = DevExpress.XtraBars.Ribbon.RibbonPageGroupItemsLayout.TwoRows
        Me.rpgQuickFilters.Name = "rpgQuickFilters"
        Me.rpgQuickFilters.Text = "Quick Filters"
        '
        'rpgNavigation
        '
        Me.rpgNavigation.ItemLinks.Add(Me.cmdFirst)
        Me.rpgNavigation.ItemLinks.Add(Me.cmdPrev)
        Me.rpgNavigation.ItemLinks.Add(Me.cmdNext)
        Me.rpgNavigation.ItemLinks.Add(Me.cmdLast)
        Me.rpgNavigation.ItemsLayout = DevExpress.XtraBars.Ribbon.RibbonPageGroupItemsLayout.OneRow
        Me.rpgNavigation.Name = "rpgNavigation"
        Me.rpgNavigation.Text = "Navigation"
        '
        'RepositoryItemPageNumberEdit1
        '
        Me.RepositoryItemPageNumberEdit1.AutoHeight = False
        Me.RepositoryItemPageNumberEdit1.Mask.EditMask = "########;"
        Me.RepositoryItemPageNumberEdit1.Name = "RepositoryItemPageNumberEdit1"
        '
        'optClaimType
        '
        Me.optClaimType.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem("P", "Primary"), New DevExpress.XtraEditors.Controls.RadioGroupItem("S", "Secondary"), New DevExpress.XtraEditors.Controls.RadioGroupItem("T", "Tertiary")})
        Me.optClaimType.ItemsLayout = DevExpress.XtraEditors.RadioGroupItemsLayout.Flow
        Me.optClaimType.Name = "optClaimType"
        '
        'RepositoryItemRadioGroup2
        '
        Me.RepositoryItemRadioGroup2.Name = "RepositoryItemRadioGroup2"
        '
        'ckWithForm
        '
        Me.ckWithForm.AutoHeight = False
        Me.ckWithForm.Name = "ckWithForm"
        Me.ckWithForm.NullStyle = DevExpress.XtraEditors.Controls.StyleIndeterminate.Unchecked
        '
        'RepositoryItemSpinEdit1
        '
        Me.RepositoryItemSpinEdit1.AutoHeight = False
        Me.RepositoryItemSpinEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemSpinEdit1.Name = "RepositoryItemSpinEdit1"
        '
        'RepositoryItemPopupContainerEdit2
        '
        Me.RepositoryItemPopupContainerEdit2.AutoHeight = False
        Me.RepositoryItemPopupContainerEdit2.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemPopupContainerEdit2.Name = "RepositoryItemPopupContainerEdit2"
        '
        'RepositoryItemCheckedComboBoxEdit2
        '
        Me.RepositoryItemCheckedComboBoxEdit2.AutoHeight = False
        Me.RepositoryItemCheckedComboBoxEdit2.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCheckedComboBoxEdit2.Name = "RepositoryItemCheckedComboBoxEdit2"
        '
        'BarButtonGroup1
        '
        Me.BarButtonGroup1.Caption = "BarButtonGroup1"
        Me.BarButtonGroup1.Id = 3
        Me.BarButtonGroup1.Name = "BarButtonGroup1"
        '
        'BarEditItem1
        '
        Me.BarEditItem1.Caption = "BarEditItem1"
        Me.BarEditItem1.Edit = Me.RepositoryItemPageNumberEdit1
        Me.BarEditItem1.Id = 4
        Me.BarEditItem1.Name = "BarEditItem1"
        '
        'BarEditItem2
        '
        Me.BarEditItem2.Caption = "BarEditItem2"
        Me.BarEditItem2.Edit = Me.optClaimType
        Me.BarEditItem2.Id = 5
        Me.BarEditItem2.Name = "BarEditItem2"
        '
        'BarCheckItem1
        '
        Me.BarCheckItem1.Caption = "BarCheckItem1"
        Me.BarCheckItem1.Id = 9
        Me.BarCheckItem1.Name = "BarCheckItem1"
        '
        'BarEditItem3
        '
        Me.BarEditItem3.Caption = "BarEditItem3"
        Me.BarEditItem3.Edit = Me.RepositoryItemSpinEdit1
        Me.BarEditItem3.Id = 15
        Me.BarEditItem3.Name = "BarEditItem3"
        '
        'splitPatientSuperbills
        '
        Me.splitPatientSuperbills.Collapsed = True
        Me.splitPatientSuperbills.CollapsePanel = DevExpress.XtraEditors.SplitCollapsePanel.Panel1
        Me.splitPatientSuperbills.Dock = System.Windows.Forms.DockStyle.Fill
        Me.splitPatientSuperbills.Location = New System.Drawing.Point(0, 117)
        Me.splitPatientSuperbills.Name = "splitPatientSuperbills"
        '
        'splitPatientSuperbills.Panel1
        '
        Me.splitPatientSuperbills.Panel1.Controls.Add(Me.LayoutControlPatients)
        Me.splitPatientSuperbills.Panel1.Text = "Panel1"
        '
        'splitPatientSuperbills.Panel2
        '
        Me.splitPatientSuperbills.Panel2.Controls.Add(Me.lblThereIsNothingToPrint)
        Me.splitPatientSuperbills.Panel2.Controls.Add(Me.docViewer)
        Me.splitPatientSuperbills.Panel2.Text = "Panel2"
        Me.splitPatientSuperbills.Size = New System.Drawing.Size(1130, 777)
        Me.splitPatientSuperbills.SplitterPosition = 250
        Me.splitPatientSuperbills.TabIndex = 2
        '
        'LayoutControlPatients
        '
        Me.LayoutControlPatients.Controls.Add(Me.flxApptTypes)
        Me.LayoutControlPatients.Controls.Add(Me.flxPatients)
        Me.LayoutControlPatients.Controls.Add(Me.sluPatient)
        Me.LayoutControlPatients.Controls.Add(Me.ckIncludeWatermark)
        Me.LayoutControlPatients.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutControlPatients.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlPatients.Name = "LayoutControlPatients"
        Me.LayoutControlPatients.Root = Me.Root
        Me.LayoutControlPatients.Size = New System.Drawing.Size(0, 0)
        Me.LayoutControlPatients.TabIndex = 0
        Me.LayoutControlPatients.Text = "Patients"
        '
        'flxApptTypes
        '
        Me.flxApptTypes.AllowUserToAddRows = False
        Me.flxApptTypes.AllowUserToDeleteRows = False
        Me.flxApptTypes.AllowUserToResizeColumns = False
        Me.flxApptTypes.AllowUserToResizeRows = False
        Me.flxApptTypes.BackgroundColor = System.Drawing.SystemColors.ControlLightLight
        Me.flxApptTypes.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.flxApptTypes.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.flxApptTypes.ColumnHeadersVisible = False
        Me.flxApptTypes.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colApptTypeUID, Me.colApptTypeSelect, Me.colApptTypeName})
        Me.flxApptTypes.Location = New System.Drawing.Point(15, 519)
        Me.flxApptTypes.Name = "flxApptTypes"
        Me.flxApptTypes.RowHeadersVisible = False
        Me.flxApptTypes.Size = New System.Drawing.Size(220, 175)
        Me.flxApptTypes.TabIndex = 10
        '
        'flxPatients
        '
        Me.flxPatients.AllowUserToAddRows = False
        Me.flxPatients.AllowUserToDeleteRows = False
        Me.flxPatients.AllowUserToOrderColumns = True
        Me.flxPatients.AllowUserToResizeColumns = False
        Me.flxPatients.AllowUserToResizeRows = False
        Me.flxPatients.BackgroundColor = System.Drawing.SystemColors.ControlLightLight
        Me.flxPatients.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.flxPatients.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.flxPatients.ColumnHeadersVisible = False
        Me.flxPatients.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colPTID, Me.colPTName, Me.colRemovePatient})
        Me.flxPatients.Location = New System.Drawing.Point(15, 59)
        Me.flxPatients.Name = "flxPatients"
        Me.flxPatients.RowHeadersVisible = False
        Me.flxPatients.Size = New System.Drawing.Size(220, 420)
        Me.flxPatients.TabIndex = 9
        '
        'colPTID
        '
        Me.colPTID.HeaderText = "PTID"
        Me.colPTID.Name = "colPTID"
        Me.colPTID.Visible = False
        '
        'colPTName
        '
        Me.colPTName.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colPTName.HeaderText = "Patient Name"
        Me.colPTName.Name = "colPTName"
        Me.colPTName.ReadOnly = True
        '
        'colRemovePatient
        '
        Me.colRemovePatient.HeaderText = "Remove"
        Me.colRemovePatient.Image = My.Resources.Resources.redx
        Me.colRemovePatient.Name = "colRemovePatient"
        Me.colRemovePatient.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colRemovePatient.Width = 20
        '
        'sluPatient
        '
        Me.sluPatient.EditValue = "-1"
        Me.sluPatient.Location = New System.Drawing.Point(75, 35)
        Me.sluPatient.MenuManager = Me.ribbonTop
        Me.sluPatient.Name = "sluPatient"
        Me.sluPatient.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.sluPatient.Properties.NullText = ""
        Me.sluPatient.Properties.PopupView = Me.SearchLookUpEdit1View
        Me.sluPatient.Properties.SelectFirstRowOnEnterKey = DevExpress.Utils.DefaultBoolean.[True]
        Me.sluPatient.Size = New System.Drawing.Size(160, 20)
        Me.sluPatient.StyleController = Me.LayoutControlPatients
        Me.sluPatient.TabIndex = 4
        '
        'SearchLookUpEdit1View
        '
        Me.SearchLookUpEdit1View.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.SearchLookUpEdit1View.Name = "SearchLookUpEdit1View"
        Me.SearchLookUpEdit1View.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.SearchLookUpEdit1View.OptionsView.ShowGroupPanel = False
        '
        'ckIncludeWatermark
        '
        Me.ckIncludeWatermark.EditValue = True
        Me.ckIncludeWatermark.Location = New System.Drawing.Point(19, 738)
        Me.ckIncludeWatermark.MenuManager = Me.ribbonTop
        Me.ckIncludeWatermark.Name = "ckIncludeWatermark"
        Me.ckIncludeWatermark.Properties.Caption = "Include Watermark"
        Me.ckIncludeWatermark.Size = New System.Drawing.Size(212, 20)
        Me.ckIncludeWatermark.StyleController = Me.LayoutControlPatients
        Me.ckIncludeWatermark.TabIndex = 12
        '
        'Root
        '
        Me.Root.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.Root.GroupBordersVisible = False
        Me.Root.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lcgPatients, Me.lcgApptTypes, Me.lcgOptions})
        Me.Root.Name = "Root"
        Me.Root.Padding = New DevExpress.XtraLayout.Utils.Padding(5, 5, 5, 5)
        Me.Root.Size = New System.Drawing.Size(250, 777)
        Me.Root.TextVisible = False
        '
        'lcgPatients
        '
        Me.lcgPatients.ExpandButtonVisible = True
        Me.lcgPatients.ExpandOnDoubleClick = True
        Me.lcgPatients.HeaderButtonsLocation = DevExpress.Utils.GroupElementLocation.AfterText
        Me.lcgPatients.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciPatient, Me.lciPatients})
        Me.lcgPatients.Location = New System.Drawing.Point(0, 0)
        Me.lcgPatients.Name = "lcgPatients"
        Me.lcgPatients.Padding = New DevExpress.XtraLayout.Utils.Padding(5, 5, 5, 5)
        Me.lcgPatients.Size = New System.Drawing.Size(240, 484)
        Me.lcgPatients.Text = "Patients"
        '
        'lciPatient
        '
        Me.lciPatient.Control = Me.sluPatient
        Me.lciPatient.Location = New System.Drawing.Point(0, 0)
        Me.lciPatient.Name = "lciPatient"
        Me.lciPatient.Size = New System.Drawing.Size(224, 24)
        Me.lciPatient.Text = "Add Patient"
        Me.lciPatient.TextSize = New System.Drawing.Size(56, 13)
        '
        'lciPatients
        '
        Me.lciPatients.Control = Me.flxPatients
        Me.lciPatients.Location = New System.Drawing.Point(0, 24)
        Me.lciPatients.Name = "lciPatients"
        Me.lciPatients.Size = New System.Drawing.Size(224, 424)
        Me.lciPatients.TextVisible = False
        '
        'lcgApptTypes
        '
        Me.lcgApptTypes.ExpandButtonVisible = True
        Me.lcgApptTypes.ExpandOnDoubleClick = True
        Me.lcgApptTypes.HeaderButtonsLocation = DevExpress.Utils.GroupElementLocation.AfterText
        Me.lcgApptTypes.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciApptTypes})
        Me.lcgApptTypes.Location = New System.Drawing.Point(0, 484)
        Me.lcgApptTypes.Name = "lcgApptTypes"
        Me.lcgApptTypes.Padding = New DevExpress.XtraLayout.Utils.Padding(5, 5, 5, 5)
        Me.lcgApptTypes.Size = New System.Drawing.Size(240, 215)
        Me.lcgApptTypes.Text = "Appointment Types"
        '
        'lciApptTypes
        '
        Me.lciApptTypes.Control = Me.flxApptTypes
        Me.lciApptTypes.Location = New System.Drawing.Point(0, 0)
        Me.lciApptTypes.Name = "lciApptTypes"
        Me.lciApptTypes.Size = New System.Drawing.Size(224, 179)
        Me.lciApptTypes.TextVisible = False
        '
        'lcgOptions
        '
        Me.lcgOptions.ExpandButtonVisible = True
        Me.lcgOptions.ExpandOnDoubleClick = True
        Me.lcgOptions.HeaderButtonsLocation = DevExpress.Utils.GroupElementLocation.AfterText
        Me.lcgOptions.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciWatermark})
        Me.lcgOptions.Location = New System.Drawing.Point(0, 699)
        Me.lcgOptions.Name = "lcgOptions"
        Me.lcgOptions.Size = New System.Drawing.Size(240, 68)
        Me.lcgOptions.Text = "Options"
        '
        'lciWatermark
        '
        Me.lciWatermark.Control = Me.ckIncludeWatermark
        Me.lciWatermark.Location = New System.Drawing.Point(0, 0)
        Me.lciWatermark.Name = "lciWatermark"
        Me.lciWatermark.Size = New System.Drawing.Size(216, 24)
        Me.lciWatermark.TextVisible = False
        '
        'lblThereIsNothingToPrint
        '
        Me.lblThereIsNothingToPrint.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom), System.Windows.Forms.AnchorStyles)
        Me.lblThereIsNothingToPrint.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.lblThereIsNothingToPrint.Appearance.Font = New System.Drawing.Font("Tahoma", 18.0!)
        Me.lblThereIsNothingToPrint.Appearance.Options.UseBackColor = True
        Me.lblThereIsNothingToPrint.Appearance.Options.UseFont = True
        Me.lblThereIsNothingToPrint.Appearance.Options.UseTextOptions = True
        Me.lblThereIsNothingToPrint.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lblThereIsNothingToPrint.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.lblThereIsNothingToPrint.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblThereIsNothingToPrint.Location = New System.Drawing.Point(439, 185)
        Me.lblThereIsNothingToPrint.Name = "lblThereIsNothingToPrint"
        Me.lblThereIsNothingToPrint.Size = New System.Drawing.Size(224, 67)
        Me.lblThereIsNothingToPrint.TabIndex = 1
        Me.lblThereIsNothingToPrint.Text = "No Superbills Found"
        Me.lblThereIsNothingToPrint.Visible = False
        '
        'colApptTypeUID
        '
        Me.colApptTypeUID.HeaderText = "Appt Type UID"
        Me.colApptTypeUID.Name = "colApptTypeUID"
        Me.colApptTypeUID.ReadOnly = True
        Me.colApptTypeUID.Visible = False
        '
        'colApptTypeSelect
        '
        Me.colApptTypeSelect.HeaderText = "Select"
        Me.colApptTypeSelect.Name = "colApptTypeSelect"
        Me.colApptTypeSelect.ReadOnly = True
        Me.colApptTypeSelect.Width = 25
        '
        'colApptTypeName
        '
        Me.colApptTypeName.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colApptTypeName.HeaderText = "Appointment Type"
        Me.colApptTypeName.Name = "colApptTypeName"
        Me.colApptTypeName.ReadOnly = True
        '
        'frmPrintSuperbills
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1130, 894)
        Me.Controls.Add(Me.splitPatientSuperbills)
        Me.Controls.Add(Me.ribbonTop)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmPrintSuperbills"
        Me.Text = "Print Superbills"
        CType(Me.ribbonTop, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboReport, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboResources, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemPopupContainerEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpAppt.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpAppt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboProviders, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemPageNumberEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optClaimType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemRadioGroup2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ckWithForm, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemSpinEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemPopupContainerEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCheckedComboBoxEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.splitPatientSuperbills.Panel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.splitPatientSuperbills.Panel1.ResumeLayout(False)
        CType(Me.splitPatientSuperbills.Panel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.splitPatientSuperbills.Panel2.ResumeLayout(False)
        CType(Me.splitPatientSuperbills, System.ComponentModel.ISupportInitialize).EndInit()
        Me.splitPatientSuperbills.ResumeLayout(False)
        CType(Me.LayoutControlPatients, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControlPatients.ResumeLayout(False)
        CType(Me.flxApptTypes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.flxPatients, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sluPatient.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SearchLookUpEdit1View, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ckIncludeWatermark.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Root, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcgPatients, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciPatient, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciPatients, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcgApptTypes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciApptTypes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcgOptions, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciWatermark, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents docViewer As DevExpress.XtraPrinting.Preview.DocumentViewer
    Friend WithEvents tmrLoadReport As System.Windows.Forms.Timer
    Friend WithEvents ribbonTop As DevExpress.XtraBars.Ribbon.RibbonControl
    Friend WithEvents cmdPrintClaim As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdQuickPrint As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RibbonPage1 As DevExpress.XtraBars.Ribbon.RibbonPage
    Friend WithEvents rpgReportFormat As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents rpgPrint As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents BarButtonGroup1 As DevExpress.XtraBars.BarButtonGroup
    Friend WithEvents BarEditItem1 As DevExpress.XtraBars.BarEditItem
    Friend WithEvents RepositoryItemPageNumberEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemPageNumberEdit
    Friend WithEvents BarEditItem2 As DevExpress.XtraBars.BarEditItem
    Friend WithEvents optClaimType As DevExpress.XtraEditors.Repository.RepositoryItemRadioGroup
    Friend WithEvents lciReport As DevExpress.XtraBars.BarEditItem
    Friend WithEvents cboReport As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents RepositoryItemRadioGroup2 As DevExpress.XtraEditors.Repository.RepositoryItemRadioGroup
    Friend WithEvents BarCheckItem1 As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents ckWithForm As DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
    Friend WithEvents cmdFirst As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdPrev As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdNext As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdLast As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarEditItem3 As DevExpress.XtraBars.BarEditItem
    Friend WithEvents RepositoryItemSpinEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemSpinEdit
    Friend WithEvents rpgNavigation As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents barResources As DevExpress.XtraBars.BarEditItem
    Friend WithEvents cboResources As DevExpress.XtraEditors.Repository.RepositoryItemCheckedComboBoxEdit
    Friend WithEvents rpgQuickFilters As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents BarEditItem4 As DevExpress.XtraBars.BarEditItem
    Friend WithEvents RepositoryItemPopupContainerEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemPopupContainerEdit
    Friend WithEvents barApptDate As DevExpress.XtraBars.BarEditItem
    Friend WithEvents dtpAppt As DevExpress.XtraEditors.Repository.RepositoryItemDateEdit
    Friend WithEvents RepositoryItemPopupContainerEdit2 As DevExpress.XtraEditors.Repository.RepositoryItemPopupContainerEdit
    Friend WithEvents RepositoryItemCheckedComboBoxEdit2 As DevExpress.XtraEditors.Repository.RepositoryItemCheckedComboBoxEdit
    Friend WithEvents barProviders As DevExpress.XtraBars.BarEditItem
    Friend WithEvents cboProviders As DevExpress.XtraEditors.Repository.RepositoryItemCheckedComboBoxEdit
    Friend WithEvents splitPatientSuperbills As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents LayoutControlPatients As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents Root As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents sluPatient As DevExpress.XtraEditors.SearchLookUpEdit
    Friend WithEvents SearchLookUpEdit1View As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents lciPatient As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lcgPatients As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents rpgPatients As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents ckMoreOptions As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents lblThereIsNothingToPrint As DevExpress.XtraEditors.LabelControl
    Friend WithEvents flxPatients As DataGridView
    Friend WithEvents lciPatients As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents colPTID As DataGridViewTextBoxColumn
    Friend WithEvents colPTName As DataGridViewTextBoxColumn
    Friend WithEvents colRemovePatient As DataGridViewImageColumn
    Friend WithEvents flxApptTypes As DataGridView
    Friend WithEvents lcgApptTypes As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents lciApptTypes As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents ckIncludeWatermark As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents lciWatermark As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lcgOptions As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents colApptTypeUID As DataGridViewTextBoxColumn
    Friend WithEvents colApptTypeSelect As DataGridViewCheckBoxColumn
    Friend WithEvents colApptTypeName As DataGridViewTextBoxColumn
End Class
