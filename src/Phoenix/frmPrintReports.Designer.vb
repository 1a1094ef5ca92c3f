<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmPrintReports
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPrintReports))
        Dim ColumnDefinition1 As DevExpress.XtraLayout.ColumnDefinition = New DevExpress.XtraLayout.ColumnDefinition()
        Dim ColumnDefinition2 As DevExpress.XtraLayout.ColumnDefinition = New DevExpress.XtraLayout.ColumnDefinition()
        Dim RowDefinition1 As DevExpress.XtraLayout.RowDefinition = New DevExpress.XtraLayout.RowDefinition()
        Dim RowDefinition2 As DevExpress.XtraLayout.RowDefinition = New DevExpress.XtraLayout.RowDefinition()
        Me.docViewer = New DevExpress.XtraPrinting.Preview.DocumentViewer()
        Me.tmrLoadReport = New System.Windows.Forms.Timer(Me.components)
        Me.ribbonTop = New DevExpress.XtraBars.Ribbon.RibbonControl()
        Me.cmdPrintClaim = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdQuickPrint = New DevExpress.XtraBars.BarButtonItem()
        Me.barCkWithForm = New DevExpress.XtraBars.BarEditItem()
        Me.ckWithForm = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit()
        Me.cmdFirst = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdPrev = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdNext = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdLast = New DevExpress.XtraBars.BarButtonItem()
        Me.ckShowAging = New DevExpress.XtraBars.BarCheckItem()
        Me.ckIncludeWatermark = New DevExpress.XtraBars.BarCheckItem()
        Me.ckShowSummary = New DevExpress.XtraBars.BarCheckItem()
        Me.cmdExportToPDF = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdRunReport = New DevExpress.XtraBars.BarButtonItem()
        Me.barlupReport = New DevExpress.XtraBars.BarEditItem()
        Me.lupReport = New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit()
        Me.barCkShowRanges = New DevExpress.XtraBars.BarEditItem()
        Me.ckShowRanges = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit()
        Me.ribpageReportOptions = New DevExpress.XtraBars.Ribbon.RibbonPage()
        Me.rpgReportSelection = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.rpgNavigation = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.rpgRunReport = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.rpgExport = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.rpgPrint = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.rpgRanges = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RepositoryItemPageNumberEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemPageNumberEdit()
        Me.RepositoryItemComboBox1 = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox()
        Me.cboReport = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox()
        Me.RepositoryItemRadioGroup2 = New DevExpress.XtraEditors.Repository.RepositoryItemRadioGroup()
        Me.RepositoryItemSpinEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemSpinEdit()
        Me.RepositoryItemComboBox2 = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox()
        Me.BarButtonGroup1 = New DevExpress.XtraBars.BarButtonGroup()
        Me.BarEditItem1 = New DevExpress.XtraBars.BarEditItem()
        Me.BarCheckItem1 = New DevExpress.XtraBars.BarCheckItem()
        Me.BarEditItem3 = New DevExpress.XtraBars.BarEditItem()
        Me.splitPrintReports = New DevExpress.XtraEditors.SplitContainerControl()
        Me.lcRanges = New DevExpress.XtraLayout.LayoutControl()
        Me.Root = New DevExpress.XtraLayout.LayoutControlGroup()
        CType(Me.ribbonTop, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ckWithForm, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lupReport, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ckShowRanges, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemPageNumberEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemComboBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboReport, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemRadioGroup2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemSpinEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemComboBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.splitPrintReports, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.splitPrintReports.Panel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.splitPrintReports.Panel1.SuspendLayout()
        CType(Me.splitPrintReports.Panel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.splitPrintReports.Panel2.SuspendLayout()
        Me.splitPrintReports.SuspendLayout()
        CType(Me.lcRanges, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Root, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'docViewer
        '
        Me.docViewer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.docViewer.IsMetric = False
        Me.docViewer.Location = New System.Drawing.Point(0, 0)
        Me.docViewer.Name = "docViewer"
        Me.docViewer.Size = New System.Drawing.Size(1035, 777)
        Me.docViewer.TabIndex = 0
        '
        'ribbonTop
        '
        Me.ribbonTop.ExpandCollapseItem.Id = 0
        Me.ribbonTop.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.ribbonTop.ExpandCollapseItem, Me.cmdPrintClaim, Me.cmdQuickPrint, Me.barCkWithForm, Me.cmdFirst, Me.cmdPrev, Me.cmdNext, Me.cmdLast, Me.ckShowAging, Me.ckIncludeWatermark, Me.ckShowSummary, Me.cmdExportToPDF, Me.cmdRunReport, Me.barlupReport, Me.barCkShowRanges})
        Me.ribbonTop.Location = New System.Drawing.Point(0, 0)
        Me.ribbonTop.MaxItemId = 27
        Me.ribbonTop.Name = "ribbonTop"
        Me.ribbonTop.OptionsExpandCollapseMenu.ShowQuickAccessToolbarItem = DevExpress.Utils.DefaultBoolean.[False]
        Me.ribbonTop.Pages.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPage() {Me.ribpageReportOptions})
        Me.ribbonTop.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemPageNumberEdit1, Me.RepositoryItemComboBox1, Me.cboReport, Me.RepositoryItemRadioGroup2, Me.ckWithForm, Me.RepositoryItemSpinEdit1, Me.RepositoryItemComboBox2, Me.lupReport, Me.ckShowRanges})
        Me.ribbonTop.Size = New System.Drawing.Size(1041, 117)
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
        'barCkWithForm
        '
        Me.barCkWithForm.Caption = "Show Watermark"
        Me.barCkWithForm.Edit = Me.ckWithForm
        Me.barCkWithForm.EditValue = True
        Me.barCkWithForm.Id = 10
        Me.barCkWithForm.Name = "barCkWithForm"
        '
        'ckWithForm
        '
        Me.ckWithForm.AutoHeight = False
        Me.ckWithForm.Name = "ckWithForm"
        Me.ckWithForm.NullStyle = DevExpress.XtraEditors.Controls.StyleIndeterminate.Grayed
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
        'ckShowAging
        '
        Me.ckShowAging.Caption = "Show Aging Amounts"
        Me.ckShowAging.CheckBoxVisibility = DevExpress.XtraBars.CheckBoxVisibility.BeforeText
        Me.ckShowAging.Id = 16
        Me.ckShowAging.Name = "ckShowAging"
        '
        'ckIncludeWatermark
        '
        Me.ckIncludeWatermark.Caption = "Show Watermark"
        Me.ckIncludeWatermark.CheckBoxVisibility = DevExpress.XtraBars.CheckBoxVisibility.BeforeText
        Me.ckIncludeWatermark.Id = 17
        Me.ckIncludeWatermark.Name = "ckIncludeWatermark"
        '
        'ckShowSummary
        '
        Me.ckShowSummary.Caption = "Show Summary"
        Me.ckShowSummary.CheckBoxVisibility = DevExpress.XtraBars.CheckBoxVisibility.BeforeText
        Me.ckShowSummary.Id = 18
        Me.ckShowSummary.Name = "ckShowSummary"
        '
        'cmdExportToPDF
        '
        Me.cmdExportToPDF.Caption = "Export to PDF"
        Me.cmdExportToPDF.Id = 20
        Me.cmdExportToPDF.Name = "cmdExportToPDF"
        '
        'cmdRunReport
        '
        Me.cmdRunReport.Caption = "Run Report"
        Me.cmdRunReport.Id = 23
        Me.cmdRunReport.ImageOptions.Image = CType(resources.GetObject("cmdRunReport.ImageOptions.Image"), System.Drawing.Image)
        Me.cmdRunReport.ImageOptions.LargeImage = CType(resources.GetObject("cmdRunReport.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.cmdRunReport.Name = "cmdRunReport"
        '
        'barlupReport
        '
        Me.barlupReport.AutoFillWidthInMenu = DevExpress.Utils.DefaultBoolean.[True]
        Me.barlupReport.Edit = Me.lupReport
        Me.barlupReport.EditWidth = 200
        Me.barlupReport.Id = 24
        Me.barlupReport.Name = "barlupReport"
        '
        'lupReport
        '
        Me.lupReport.AllowMouseWheel = False
        Me.lupReport.AutoHeight = False
        Me.lupReport.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.lupReport.Name = "lupReport"
        Me.lupReport.NullText = ""
        '
        'barCkShowRanges
        '
        Me.barCkShowRanges.Caption = "Show Ranges"
        Me.barCkShowRanges.Edit = Me.ckShowRanges
        Me.barCkShowRanges.EditValue = True
        Me.barCkShowRanges.Id = 26
        Me.barCkShowRanges.Name = "barCkShowRanges"
        '
        'ckShowRanges
        '
        Me.ckShowRanges.AutoHeight = False
        Me.ckShowRanges.Name = "ckShowRanges"
        '
        'ribpageReportOptions
        '
        Me.ribpageReportOptions.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.rpgReportSelection, Me.rpgNavigation, Me.rpgRunReport, Me.rpgExport, Me.rpgPrint, Me.rpgRanges})
        Me.ribpageReportOptions.Name = "ribpageReportOptions"
        Me.ribpageReportOptions.Text = "Report Print Options"
        '
        'rpgReportSelection
        '
        Me.rpgReportSelection.ItemLinks.Add(Me.barlupReport)
        Me.rpgReportSelection.Name = "rpgReportSelection"
        Me.rpgReportSelection.Text = "Report Selection"
        '
        'rpgNavigation
        '
        Me.rpgNavigation.Alignment = DevExpress.XtraBars.Ribbon.RibbonPageGroupAlignment.Far
        Me.rpgNavigation.ItemLinks.Add(Me.cmdFirst)
        Me.rpgNavigation.ItemLinks.Add(Me.cmdPrev)
        Me.rpgNavigation.ItemLinks.Add(Me.cmdNext)
        Me.rpgNavigation.ItemLinks.Add(Me.cmdLast)
        Me.rpgNavigation.ItemsLayout = DevExpress.XtraBars.Ribbon.RibbonPageGroupItemsLayout.OneRow
        Me.rpgNavigation.Name = "rpgNavigation"
        Me.rpgNavigation.Text = "Navigation"
        '
        'rpgRunReport
        '
        Me.rpgRunReport.Alignment = DevExpress.XtraBars.Ribbon.RibbonPageGroupAlignment.Far
        Me.rpgRunReport.ItemLinks.Add(Me.cmdRunReport)
        Me.rpgRunReport.Name = "rpgRunReport"
        Me.rpgRunReport.Text = "Run Report"
        '
        'rpgExport
        '
        Me.rpgExport.Alignment = DevExpress.XtraBars.Ribbon.RibbonPageGroupAlignment.Far
        Me.rpgExport.ItemLinks.Add(Me.cmdExportToPDF)
        Me.rpgExport.Name = "rpgExport"
        Me.rpgExport.Text = "Export"
        '
        'rpgPrint
        '
        Me.rpgPrint.Alignment = DevExpress.XtraBars.Ribbon.RibbonPageGroupAlignment.Far
        Me.rpgPrint.ItemLinks.Add(Me.cmdPrintClaim)
        Me.rpgPrint.ItemLinks.Add(Me.cmdQuickPrint)
        Me.rpgPrint.Name = "rpgPrint"
        Me.rpgPrint.Text = "Print"
        '
        'rpgRanges
        '
        Me.rpgRanges.ItemLinks.Add(Me.barCkShowRanges)
        Me.rpgRanges.Name = "rpgRanges"
        Me.rpgRanges.Text = "Ranges"
        '
        'RepositoryItemPageNumberEdit1
        '
        Me.RepositoryItemPageNumberEdit1.AutoHeight = False
        Me.RepositoryItemPageNumberEdit1.Mask.EditMask = "########;"
        Me.RepositoryItemPageNumberEdit1.Name = "RepositoryItemPageNumberEdit1"
        '
        'RepositoryItemComboBox1
        '
        Me.RepositoryItemComboBox1.AutoHeight = False
        Me.RepositoryItemComboBox1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemComboBox1.Name = "RepositoryItemComboBox1"
        '
        'cboReport
        '
        Me.cboReport.AutoHeight = False
        Me.cboReport.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboReport.Name = "cboReport"
        Me.cboReport.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        '
        'RepositoryItemRadioGroup2
        '
        Me.RepositoryItemRadioGroup2.Name = "RepositoryItemRadioGroup2"
        '
        'RepositoryItemSpinEdit1
        '
        Me.RepositoryItemSpinEdit1.AutoHeight = False
        Me.RepositoryItemSpinEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemSpinEdit1.Name = "RepositoryItemSpinEdit1"
        '
        'RepositoryItemComboBox2
        '
        Me.RepositoryItemComboBox2.AutoHeight = False
        Me.RepositoryItemComboBox2.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemComboBox2.Name = "RepositoryItemComboBox2"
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
        'splitPrintReports
        '
        Me.splitPrintReports.Collapsed = True
        Me.splitPrintReports.CollapsePanel = DevExpress.XtraEditors.SplitCollapsePanel.Panel1
        Me.splitPrintReports.Dock = System.Windows.Forms.DockStyle.Fill
        Me.splitPrintReports.Location = New System.Drawing.Point(0, 117)
        Me.splitPrintReports.Name = "splitPrintReports"
        '
        'splitPrintReports.Panel1
        '
        Me.splitPrintReports.Panel1.Controls.Add(Me.lcRanges)
        Me.splitPrintReports.Panel1.Text = "Panel1"
        '
        'splitPrintReports.Panel2
        '
        Me.splitPrintReports.Panel2.Controls.Add(Me.docViewer)
        Me.splitPrintReports.Panel2.Text = "Panel2"
        Me.splitPrintReports.Size = New System.Drawing.Size(1041, 777)
        Me.splitPrintReports.SplitterPosition = 915
        Me.splitPrintReports.TabIndex = 2
        '
        'lcRanges
        '
        Me.lcRanges.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lcRanges.Location = New System.Drawing.Point(0, 0)
        Me.lcRanges.Name = "lcRanges"
        Me.lcRanges.Root = Me.Root
        Me.lcRanges.Size = New System.Drawing.Size(0, 0)
        Me.lcRanges.TabIndex = 0
        Me.lcRanges.Text = "LayoutControl1"
        '
        'Root
        '
        Me.Root.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.Root.GroupBordersVisible = False
        Me.Root.LayoutMode = DevExpress.XtraLayout.Utils.LayoutMode.Table
        Me.Root.Name = "Root"
        ColumnDefinition1.SizeType = System.Windows.Forms.SizeType.Percent
        ColumnDefinition1.Width = 100.0R
        ColumnDefinition2.SizeType = System.Windows.Forms.SizeType.Percent
        ColumnDefinition2.Width = 100.0R
        Me.Root.OptionsTableLayoutGroup.ColumnDefinitions.AddRange(New DevExpress.XtraLayout.ColumnDefinition() {ColumnDefinition1, ColumnDefinition2})
        RowDefinition1.Height = 100.0R
        RowDefinition1.SizeType = System.Windows.Forms.SizeType.Percent
        RowDefinition2.Height = 100.0R
        RowDefinition2.SizeType = System.Windows.Forms.SizeType.Percent
        Me.Root.OptionsTableLayoutGroup.RowDefinitions.AddRange(New DevExpress.XtraLayout.RowDefinition() {RowDefinition1, RowDefinition2})
        Me.Root.Size = New System.Drawing.Size(22, 22)
        Me.Root.TextVisible = False
        '
        'frmPrintReports
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1041, 894)
        Me.Controls.Add(Me.splitPrintReports)
        Me.Controls.Add(Me.ribbonTop)
        Me.IconOptions.Icon = CType(resources.GetObject("frmPrintReports.IconOptions.Icon"), System.Drawing.Icon)
        Me.Name = "frmPrintReports"
        Me.Text = "Print Reports"
        CType(Me.ribbonTop, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ckWithForm, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lupReport, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ckShowRanges, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemPageNumberEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemComboBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboReport, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemRadioGroup2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemSpinEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemComboBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.splitPrintReports.Panel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.splitPrintReports.Panel1.ResumeLayout(False)
        CType(Me.splitPrintReports.Panel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.splitPrintReports.Panel2.ResumeLayout(False)
        CType(Me.splitPrintReports, System.ComponentModel.ISupportInitialize).EndInit()
        Me.splitPrintReports.ResumeLayout(False)
        CType(Me.lcRanges, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Root, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents docViewer As DevExpress.XtraPrinting.Preview.DocumentViewer
    Friend WithEvents tmrLoadReport As Windows.Forms.Timer
    Friend WithEvents ribbonTop As DevExpress.XtraBars.Ribbon.RibbonControl
    Friend WithEvents cmdPrintClaim As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdQuickPrint As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents ribpageReportOptions As DevExpress.XtraBars.Ribbon.RibbonPage
    Friend WithEvents rpgReportSelection As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents rpgPrint As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents BarButtonGroup1 As DevExpress.XtraBars.BarButtonGroup
    Friend WithEvents BarEditItem1 As DevExpress.XtraBars.BarEditItem
    Friend WithEvents RepositoryItemPageNumberEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemPageNumberEdit
    Friend WithEvents RepositoryItemComboBox1 As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents cboReport As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents RepositoryItemRadioGroup2 As DevExpress.XtraEditors.Repository.RepositoryItemRadioGroup
    Friend WithEvents BarCheckItem1 As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents barCkWithForm As DevExpress.XtraBars.BarEditItem
    Friend WithEvents ckWithForm As DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
    Friend WithEvents cmdFirst As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdPrev As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdNext As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdLast As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarEditItem3 As DevExpress.XtraBars.BarEditItem
    Friend WithEvents RepositoryItemSpinEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemSpinEdit
    Friend WithEvents rpgNavigation As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents ckShowAging As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents ckIncludeWatermark As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents ckShowSummary As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents cmdExportToPDF As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents rpgExport As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents splitPrintReports As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents RepositoryItemComboBox2 As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents lcRanges As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents Root As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents cmdRunReport As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents rpgRunReport As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents barlupReport As DevExpress.XtraBars.BarEditItem
    Friend WithEvents lupReport As DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit
    Friend WithEvents barCkShowRanges As DevExpress.XtraBars.BarEditItem
    Friend WithEvents ckShowRanges As DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
    Friend WithEvents rpgRanges As DevExpress.XtraBars.Ribbon.RibbonPageGroup
End Class
