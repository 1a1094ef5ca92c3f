Partial Class frmReportDesigner
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart7()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmReportDesigner))
        CType(Me.ProgressBarEditItem1, DevExpress.XtraBars.BarEditItem).EditHeight = 12
        CType(Me.ProgressBarEditItem1, DevExpress.XtraBars.BarEditItem).EditWidth = 150
        CType(Me.ProgressBarEditItem1, DevExpress.XtraBars.BarItem).Id = 1
        CType(Me.ProgressBarEditItem1, DevExpress.XtraBars.BarItem).Name = "ProgressBarEditItem1"
        CType(Me.ProgressBarEditItem1, DevExpress.XtraBars.BarItem).Visibility = DevExpress.XtraBars.BarItemVisibility.OnlyInCustomizing
        CType(Me.RepositoryItemProgressBar1, DevExpress.XtraEditors.Repository.RepositoryItem).Name = "RepositoryItemProgressBar1"
        CType(Me.PrintPreviewBarItem52, DevExpress.XtraBars.BarButtonItem).Caption = "Stop"
        Me.PrintPreviewBarItem52.Command = DevExpress.XtraPrinting.PrintingSystemCommand.StopPageBuilding
        CType(Me.PrintPreviewBarItem52, DevExpress.XtraBars.BarItem).Enabled = False
        CType(Me.PrintPreviewBarItem52, DevExpress.XtraBars.BarButtonItem).Hint = "Stop"
        CType(Me.PrintPreviewBarItem52, DevExpress.XtraBars.BarItem).Id = 2
        CType(Me.PrintPreviewBarItem52, DevExpress.XtraBars.BarItem).Name = "PrintPreviewBarItem52"
        CType(Me.PrintPreviewBarItem52, DevExpress.XtraBars.BarItem).Visibility = DevExpress.XtraBars.BarItemVisibility.OnlyInCustomizing
        CType(Me.CommandBarItem129, DevExpress.XtraBars.BarItem).Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Far
        Me.CommandBarItem129.Command = DevExpress.XtraReports.UserDesigner.ReportCommand.ShowPageSettings
        CType(Me.CommandBarItem129, DevExpress.XtraBars.BarItem).Enabled = False
        CType(Me.CommandBarItem129, DevExpress.XtraBars.BarItem).Id = 3
        CType(Me.CommandBarItem129, DevExpress.XtraBars.BarItem).Name = "CommandBarItem129"
        CType(Me.CommandBarItem129, DevExpress.XtraBars.BarItem).PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        CType(Me.PrintPreviewStaticItem2, DevExpress.XtraBars.BarItem).Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Far
        CType(Me.PrintPreviewStaticItem2, DevExpress.XtraBars.BarStaticItem).AutoSize = DevExpress.XtraBars.BarStaticItemSize.None
        CType(Me.PrintPreviewStaticItem2, DevExpress.XtraBars.BarItem).Caption = "100%"
        CType(Me.PrintPreviewStaticItem2, DevExpress.XtraBars.BarItem).Id = 4
        CType(Me.PrintPreviewStaticItem2, DevExpress.XtraBars.BarItem).Name = "PrintPreviewStaticItem2"
        Me.PrintPreviewStaticItem2.Type = "ZoomFactorText"
        CType(Me.ZoomTrackBarEditItem1, DevExpress.XtraBars.BarItem).Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Far
        CType(Me.ZoomTrackBarEditItem1, DevExpress.XtraBars.BarEditItem).Edit = Me.RepositoryItemZoomTrackBar1
        CType(Me.ZoomTrackBarEditItem1, DevExpress.XtraBars.BarEditItem).EditWidth = 140
        CType(Me.ZoomTrackBarEditItem1, DevExpress.XtraBars.BarItem).Enabled = False
        CType(Me.ZoomTrackBarEditItem1, DevExpress.XtraBars.BarItem).Id = 5
        CType(Me.ZoomTrackBarEditItem1, DevExpress.XtraBars.BarItem).Name = "ZoomTrackBarEditItem1"
        Me.ZoomTrackBarEditItem1.Range = New Integer() {10, 500}
        CType(Me.RepositoryItemZoomTrackBar1, DevExpress.XtraEditors.Repository.RepositoryItemTrackBar).Alignment = DevExpress.Utils.VertAlignment.Center
        CType(Me.RepositoryItemZoomTrackBar1, DevExpress.XtraEditors.Repository.RepositoryItem).AllowFocused = False
        CType(Me.RepositoryItemZoomTrackBar1, DevExpress.XtraEditors.Repository.RepositoryItem).BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.RepositoryItemZoomTrackBar1.Maximum = 180
        CType(Me.RepositoryItemZoomTrackBar1, DevExpress.XtraEditors.Repository.RepositoryItem).Name = "RepositoryItemZoomTrackBar1"
        Me.cmdAddPHxDS.Caption = "Add Phx Datasource"
        CType(Me.cmdAddPHxDS, DevExpress.XtraBars.BarItem).Id = 224
        CType(Me.cmdAddPHxDS, DevExpress.XtraBars.BarItem).Name = "cmdAddPHxDS"
        Me.cmdEditSQL.Caption = "Edit SQL"
        CType(Me.cmdEditSQL, DevExpress.XtraBars.BarItem).Id = 225
        CType(Me.cmdEditSQL, DevExpress.XtraBars.BarItem).Name = "cmdEditSQL"
        Me.cmdNewReport.Caption = "New Report"
        CType(Me.cmdNewReport, DevExpress.XtraBars.BarItem).Id = 226
        Me.cmdNewReport.ImageOptions.Image = My.Resources.Resources.add_list
        Me.cmdNewReport.ImageOptions.LargeImage = CType(resources.GetObject("cmdNewReport.ImageOptions.LargeImage"), System.Drawing.Image)
        CType(Me.cmdNewReport, DevExpress.XtraBars.BarItem).Name = "cmdNewReport"
        Me.cmdLoadReport.Caption = "Open Report"
        CType(Me.cmdLoadReport, DevExpress.XtraBars.BarItem).Id = 227
        Me.cmdLoadReport.ImageOptions.Image = CType(resources.GetObject("cmdLoadReport.ImageOptions.Image"), System.Drawing.Image)
        Me.cmdLoadReport.ImageOptions.LargeImage = CType(resources.GetObject("cmdLoadReport.ImageOptions.LargeImage"), System.Drawing.Image)
        CType(Me.cmdLoadReport, DevExpress.XtraBars.BarItem).Name = "cmdLoadReport"
        Me.cmdSaveReport.Caption = "Save Report"
        CType(Me.cmdSaveReport, DevExpress.XtraBars.BarItem).Id = 229
        Me.cmdSaveReport.ImageOptions.Image = CType(resources.GetObject("cmdSaveReport.ImageOptions.Image"), System.Drawing.Image)
        Me.cmdSaveReport.ImageOptions.LargeImage = CType(resources.GetObject("cmdSaveReport.ImageOptions.LargeImage"), System.Drawing.Image)
        CType(Me.cmdSaveReport, DevExpress.XtraBars.BarItem).Name = "cmdSaveReport"
        Me.cmdImportReport.Caption = "Import Report"
        CType(Me.cmdImportReport, DevExpress.XtraBars.BarItem).Id = 230
        Me.cmdImportReport.ImageOptions.Image = CType(resources.GetObject("cmdImportReport.ImageOptions.Image"), System.Drawing.Image)
        Me.cmdImportReport.ImageOptions.LargeImage = CType(resources.GetObject("cmdImportReport.ImageOptions.LargeImage"), System.Drawing.Image)
        CType(Me.cmdImportReport, DevExpress.XtraBars.BarItem).Name = "cmdImportReport"
        Me.cmdExportReport.Caption = "Export Report"
        CType(Me.cmdExportReport, DevExpress.XtraBars.BarItem).Id = 231
        Me.cmdExportReport.ImageOptions.Image = CType(resources.GetObject("cmdExportReport.ImageOptions.Image"), System.Drawing.Image)
        Me.cmdExportReport.ImageOptions.LargeImage = CType(resources.GetObject("cmdExportReport.ImageOptions.LargeImage"), System.Drawing.Image)
        CType(Me.cmdExportReport, DevExpress.XtraBars.BarItem).Name = "cmdExportReport"
        CType(Me.BarEditItem3, DevExpress.XtraBars.BarItem).Caption = "BarEditItem3"
        Me.BarEditItem3.Edit = Me.RepositoryItemPopupContainerEdit1
        CType(Me.BarEditItem3, DevExpress.XtraBars.BarItem).Id = 232
        CType(Me.BarEditItem3, DevExpress.XtraBars.BarItem).Name = "BarEditItem3"
        CType(Me.RepositoryItemPopupContainerEdit1, DevExpress.XtraEditors.Repository.RepositoryItem).AutoHeight = False
        CType(Me.RepositoryItemPopupContainerEdit1, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        CType(Me.RepositoryItemPopupContainerEdit1, DevExpress.XtraEditors.Repository.RepositoryItem).Name = "RepositoryItemPopupContainerEdit1"
        CType(Me.BarEditItem4, DevExpress.XtraBars.BarItem).Caption = "BarEditItem4"
        Me.BarEditItem4.Edit = Me.RepositoryItemPopupContainerEdit2
        CType(Me.BarEditItem4, DevExpress.XtraBars.BarItem).Id = 233
        CType(Me.BarEditItem4, DevExpress.XtraBars.BarItem).Name = "BarEditItem4"
        CType(Me.RepositoryItemPopupContainerEdit2, DevExpress.XtraEditors.Repository.RepositoryItem).AutoHeight = False
        CType(Me.RepositoryItemPopupContainerEdit2, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        CType(Me.RepositoryItemPopupContainerEdit2, DevExpress.XtraEditors.Repository.RepositoryItem).Name = "RepositoryItemPopupContainerEdit2"
        Me.cmdEditDataSource.Caption = "Edit Data Source"
        CType(Me.cmdEditDataSource, DevExpress.XtraBars.BarItem).Id = 234
        Me.cmdEditDataSource.ImageOptions.Image = CType(resources.GetObject("cmdEditDataSource.ImageOptions.Image"), System.Drawing.Image)
        Me.cmdEditDataSource.ImageOptions.LargeImage = CType(resources.GetObject("cmdEditDataSource.ImageOptions.LargeImage"), System.Drawing.Image)
        CType(Me.cmdEditDataSource, DevExpress.XtraBars.BarItem).Name = "cmdEditDataSource"
        CType(Me.BarEditItem5, DevExpress.XtraBars.BarItem).Caption = "BarEditItem5"
        Me.BarEditItem5.Edit = Me.RepositoryItemTextEdit1
        CType(Me.BarEditItem5, DevExpress.XtraBars.BarItem).Id = 235
        CType(Me.BarEditItem5, DevExpress.XtraBars.BarItem).Name = "BarEditItem5"
        CType(Me.RepositoryItemTextEdit1, DevExpress.XtraEditors.Repository.RepositoryItem).AutoHeight = False
        CType(Me.RepositoryItemTextEdit1, DevExpress.XtraEditors.Repository.RepositoryItem).Name = "RepositoryItemTextEdit1"
        Me.BarButtonItem1.Caption = "BarButtonItem1"
        CType(Me.BarButtonItem1, DevExpress.XtraBars.BarItem).Id = 241
        CType(Me.BarButtonItem1, DevExpress.XtraBars.BarItem).Name = "BarButtonItem1"
        Me.cmdSaveAs.Caption = "Save As"
        CType(Me.cmdSaveAs, DevExpress.XtraBars.BarItem).Id = 242
        Me.cmdSaveAs.ImageOptions.Image = CType(resources.GetObject("cmdSaveAs.ImageOptions.Image"), System.Drawing.Image)
        Me.cmdSaveAs.ImageOptions.LargeImage = CType(resources.GetObject("cmdSaveAs.ImageOptions.LargeImage"), System.Drawing.Image)
        CType(Me.cmdSaveAs, DevExpress.XtraBars.BarItem).Name = "cmdSaveAs"
        Me.cmdLoadReportOptions.Caption = "Report Options"
        CType(Me.cmdLoadReportOptions, DevExpress.XtraBars.BarItem).Id = 243
        Me.cmdLoadReportOptions.ImageOptions.Image = CType(resources.GetObject("cmdLoadReportOptions.ImageOptions.Image"), System.Drawing.Image)
        Me.cmdLoadReportOptions.ImageOptions.LargeImage = CType(resources.GetObject("cmdLoadReportOptions.ImageOptions.LargeImage"), System.Drawing.Image)
        CType(Me.cmdLoadReportOptions, DevExpress.XtraBars.BarItem).Name = "cmdLoadReportOptions"
        Me.cmdReportOptions.Caption = "Report Options"
        CType(Me.cmdReportOptions, DevExpress.XtraBars.BarItem).Id = 244
        Me.cmdReportOptions.ImageOptions.Image = CType(resources.GetObject("cmdReportOptions.ImageOptions.Image"), System.Drawing.Image)
        Me.cmdReportOptions.ImageOptions.LargeImage = CType(resources.GetObject("cmdReportOptions.ImageOptions.LargeImage"), System.Drawing.Image)
        CType(Me.cmdReportOptions, DevExpress.XtraBars.BarItem).Name = "cmdReportOptions"
        Me.cmdDeleteReport.Caption = "Delete Report"
        CType(Me.cmdDeleteReport, DevExpress.XtraBars.BarItem).Id = 245
        Me.cmdDeleteReport.ImageOptions.Image = CType(resources.GetObject("cmdDeleteReport.ImageOptions.Image"), System.Drawing.Image)
        Me.cmdDeleteReport.ImageOptions.LargeImage = CType(resources.GetObject("cmdDeleteReport.ImageOptions.LargeImage"), System.Drawing.Image)
        CType(Me.cmdDeleteReport, DevExpress.XtraBars.BarItem).Name = "cmdDeleteReport"
        CType(Me.RibbonPageCategory1, DevExpress.XtraBars.Ribbon.RibbonPageCategory).Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(147, Byte), Integer), CType(CType(94, Byte), Integer), CType(CType(211, Byte), Integer))
        CType(Me.RibbonPageCategory1, DevExpress.XtraBars.Ribbon.RibbonPageCategory).Appearance.Options.UseBackColor = True
        CType(Me.RibbonPageCategory1, DevExpress.XtraBars.Ribbon.RibbonPageCategory).AutoStretchPageHeaders = True
        CType(Me.RibbonPageCategory1, DevExpress.XtraBars.Ribbon.RibbonPageCategory).Name = "RibbonPageCategory1"
        CType(Me.RibbonPageCategory1, DevExpress.XtraBars.Ribbon.RibbonPageCategory).Pages.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPage() {Me.RibbonPage6})
        CType(Me.RibbonPageCategory1, DevExpress.XtraBars.Ribbon.RibbonPageCategory).Text = "Character Comb Tools"
        CType(Me.RibbonPageCategory1, DevExpress.XtraBars.Ribbon.RibbonPageCategory).Visible = False
        CType(Me.RibbonPage6, DevExpress.XtraBars.Ribbon.RibbonPage).Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.XrDesignRibbonPageGroup20})
        CType(Me.RibbonPage6, DevExpress.XtraBars.Ribbon.RibbonPage).Name = "RibbonPage6"
        CType(Me.RibbonPage6, DevExpress.XtraBars.Ribbon.RibbonPage).Text = "Design"
        CType(Me.RibbonPage6, DevExpress.XtraBars.Ribbon.RibbonPage).Visible = False
        CType(Me.XrDesignRibbonPageGroup20, DevExpress.XtraBars.Ribbon.RibbonPageGroup).AllowTextClipping = False
        CType(Me.XrDesignRibbonPageGroup20, DevExpress.XtraBars.Ribbon.RibbonPageGroup).CaptionButtonVisible = DevExpress.Utils.DefaultBoolean.[False]
        CType(CType(Me.XrDesignRibbonPageGroup20, DevExpress.XtraBars.Ribbon.RibbonPageGroup).ItemLinks, DevExpress.XtraBars.BarItemLinkCollection).Add(Me.CommandBarCheckItem8)
        CType(CType(Me.XrDesignRibbonPageGroup20, DevExpress.XtraBars.Ribbon.RibbonPageGroup).ItemLinks, DevExpress.XtraBars.BarItemLinkCollection).Add(Me.CommandBarCheckItem9)
        CType(CType(Me.XrDesignRibbonPageGroup20, DevExpress.XtraBars.Ribbon.RibbonPageGroup).ItemLinks, DevExpress.XtraBars.BarItemLinkCollection).Add(Me.CommandBarEditItem2, True)
        CType(CType(Me.XrDesignRibbonPageGroup20, DevExpress.XtraBars.Ribbon.RibbonPageGroup).ItemLinks, DevExpress.XtraBars.BarItemLinkCollection).Add(Me.CommandBarEditItem3)
        CType(CType(Me.XrDesignRibbonPageGroup20, DevExpress.XtraBars.Ribbon.RibbonPageGroup).ItemLinks, DevExpress.XtraBars.BarItemLinkCollection).Add(Me.CommandBarEditItem4, True)
        CType(CType(Me.XrDesignRibbonPageGroup20, DevExpress.XtraBars.Ribbon.RibbonPageGroup).ItemLinks, DevExpress.XtraBars.BarItemLinkCollection).Add(Me.CommandBarEditItem5)
        Me.XrDesignRibbonPageGroup20.Kind = DevExpress.XtraReports.UserDesigner.XRDesignRibbonPageGroupKind.EditFormat
        CType(Me.XrDesignRibbonPageGroup20, DevExpress.XtraBars.Ribbon.RibbonPageGroup).Name = "XrDesignRibbonPageGroup20"
        CType(Me.XrDesignRibbonPageGroup20, DevExpress.XtraBars.Ribbon.RibbonPageGroup).Text = "Cell Size"
        CType(Me.RibbonPageCategory2, DevExpress.XtraBars.Ribbon.RibbonPageCategory).Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(203, Byte), Integer), CType(CType(29, Byte), Integer))
        CType(Me.RibbonPageCategory2, DevExpress.XtraBars.Ribbon.RibbonPageCategory).Appearance.Options.UseBackColor = True
        CType(Me.RibbonPageCategory2, DevExpress.XtraBars.Ribbon.RibbonPageCategory).AutoStretchPageHeaders = True
        CType(Me.RibbonPageCategory2, DevExpress.XtraBars.Ribbon.RibbonPageCategory).Name = "RibbonPageCategory2"
        CType(Me.RibbonPageCategory2, DevExpress.XtraBars.Ribbon.RibbonPageCategory).Pages.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPage() {Me.RibbonPage7})
        CType(Me.RibbonPageCategory2, DevExpress.XtraBars.Ribbon.RibbonPageCategory).Text = "Table Tools"
        CType(Me.RibbonPageCategory2, DevExpress.XtraBars.Ribbon.RibbonPageCategory).Visible = False
        CType(Me.RibbonPage7, DevExpress.XtraBars.Ribbon.RibbonPage).Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.XrDesignRibbonPageGroup21, Me.XrDesignRibbonPageGroup22, Me.XrDesignRibbonPageGroup23, Me.XrDesignRibbonPageGroup24, Me.XrDesignRibbonPageGroup25})
        CType(Me.RibbonPage7, DevExpress.XtraBars.Ribbon.RibbonPage).Name = "RibbonPage7"
        CType(Me.RibbonPage7, DevExpress.XtraBars.Ribbon.RibbonPage).Text = "Design"
        CType(Me.RibbonPage7, DevExpress.XtraBars.Ribbon.RibbonPage).Visible = False
        CType(Me.XrDesignRibbonPageGroup21, DevExpress.XtraBars.Ribbon.RibbonPageGroup).AllowTextClipping = False
        CType(Me.XrDesignRibbonPageGroup21, DevExpress.XtraBars.Ribbon.RibbonPageGroup).CaptionButtonVisible = DevExpress.Utils.DefaultBoolean.[False]
        CType(CType(Me.XrDesignRibbonPageGroup21, DevExpress.XtraBars.Ribbon.RibbonPageGroup).ItemLinks, DevExpress.XtraBars.BarItemLinkCollection).Add(Me.CommandBarItem78)
        CType(CType(Me.XrDesignRibbonPageGroup21, DevExpress.XtraBars.Ribbon.RibbonPageGroup).ItemLinks, DevExpress.XtraBars.BarItemLinkCollection).Add(Me.CommandBarItem79)
        CType(CType(Me.XrDesignRibbonPageGroup21, DevExpress.XtraBars.Ribbon.RibbonPageGroup).ItemLinks, DevExpress.XtraBars.BarItemLinkCollection).Add(Me.CommandBarItem77)
        Me.XrDesignRibbonPageGroup21.Kind = DevExpress.XtraReports.UserDesigner.XRDesignRibbonPageGroupKind.Navigation
        CType(Me.XrDesignRibbonPageGroup21, DevExpress.XtraBars.Ribbon.RibbonPageGroup).Name = "XrDesignRibbonPageGroup21"
        CType(Me.XrDesignRibbonPageGroup21, DevExpress.XtraBars.Ribbon.RibbonPageGroup).Text = "Select"
        CType(Me.XrDesignRibbonPageGroup22, DevExpress.XtraBars.Ribbon.RibbonPageGroup).AllowTextClipping = False
        CType(Me.XrDesignRibbonPageGroup22, DevExpress.XtraBars.Ribbon.RibbonPageGroup).CaptionButtonVisible = DevExpress.Utils.DefaultBoolean.[False]
        CType(CType(Me.XrDesignRibbonPageGroup22, DevExpress.XtraBars.Ribbon.RibbonPageGroup).ItemLinks, DevExpress.XtraBars.BarItemLinkCollection).Add(Me.CommandBarItem84)
        CType(CType(Me.XrDesignRibbonPageGroup22, DevExpress.XtraBars.Ribbon.RibbonPageGroup).ItemLinks, DevExpress.XtraBars.BarItemLinkCollection).Add(Me.CommandBarItem85)
        CType(CType(Me.XrDesignRibbonPageGroup22, DevExpress.XtraBars.Ribbon.RibbonPageGroup).ItemLinks, DevExpress.XtraBars.BarItemLinkCollection).Add(Me.CommandBarItem86)
        CType(CType(Me.XrDesignRibbonPageGroup22, DevExpress.XtraBars.Ribbon.RibbonPageGroup).ItemLinks, DevExpress.XtraBars.BarItemLinkCollection).Add(Me.CommandBarItem87)
        Me.XrDesignRibbonPageGroup22.Kind = DevExpress.XtraReports.UserDesigner.XRDesignRibbonPageGroupKind.TableInsertion
        CType(Me.XrDesignRibbonPageGroup22, DevExpress.XtraBars.Ribbon.RibbonPageGroup).Name = "XrDesignRibbonPageGroup22"
        CType(Me.XrDesignRibbonPageGroup22, DevExpress.XtraBars.Ribbon.RibbonPageGroup).Text = "Insert"
        CType(Me.XrDesignRibbonPageGroup23, DevExpress.XtraBars.Ribbon.RibbonPageGroup).AllowTextClipping = False
        CType(Me.XrDesignRibbonPageGroup23, DevExpress.XtraBars.Ribbon.RibbonPageGroup).CaptionButtonVisible = DevExpress.Utils.DefaultBoolean.[False]
        CType(CType(Me.XrDesignRibbonPageGroup23, DevExpress.XtraBars.Ribbon.RibbonPageGroup).ItemLinks, DevExpress.XtraBars.BarItemLinkCollection).Add(Me.CommandBarItem80)
        CType(CType(Me.XrDesignRibbonPageGroup23, DevExpress.XtraBars.Ribbon.RibbonPageGroup).ItemLinks, DevExpress.XtraBars.BarItemLinkCollection).Add(Me.CommandBarItem81)
        CType(CType(Me.XrDesignRibbonPageGroup23, DevExpress.XtraBars.Ribbon.RibbonPageGroup).ItemLinks, DevExpress.XtraBars.BarItemLinkCollection).Add(Me.CommandBarItem82)
        CType(CType(Me.XrDesignRibbonPageGroup23, DevExpress.XtraBars.Ribbon.RibbonPageGroup).ItemLinks, DevExpress.XtraBars.BarItemLinkCollection).Add(Me.CommandBarItem83)
        Me.XrDesignRibbonPageGroup23.Kind = DevExpress.XtraReports.UserDesigner.XRDesignRibbonPageGroupKind.TableDeletion
        CType(Me.XrDesignRibbonPageGroup23, DevExpress.XtraBars.Ribbon.RibbonPageGroup).Name = "XrDesignRibbonPageGroup23"
        CType(Me.XrDesignRibbonPageGroup23, DevExpress.XtraBars.Ribbon.RibbonPageGroup).Text = "Delete"
        CType(Me.XrDesignRibbonPageGroup24, DevExpress.XtraBars.Ribbon.RibbonPageGroup).AllowTextClipping = False
        CType(Me.XrDesignRibbonPageGroup24, DevExpress.XtraBars.Ribbon.RibbonPageGroup).CaptionButtonVisible = DevExpress.Utils.DefaultBoolean.[False]
        CType(CType(Me.XrDesignRibbonPageGroup24, DevExpress.XtraBars.Ribbon.RibbonPageGroup).ItemLinks, DevExpress.XtraBars.BarItemLinkCollection).Add(Me.CommandBarItem90)
        CType(CType(Me.XrDesignRibbonPageGroup24, DevExpress.XtraBars.Ribbon.RibbonPageGroup).ItemLinks, DevExpress.XtraBars.BarItemLinkCollection).Add(Me.CommandBarItem91)
        Me.XrDesignRibbonPageGroup24.Kind = DevExpress.XtraReports.UserDesigner.XRDesignRibbonPageGroupKind.TableMerge
        CType(Me.XrDesignRibbonPageGroup24, DevExpress.XtraBars.Ribbon.RibbonPageGroup).Name = "XrDesignRibbonPageGroup24"
        CType(Me.XrDesignRibbonPageGroup24, DevExpress.XtraBars.Ribbon.RibbonPageGroup).Text = "Merge"
        CType(Me.XrDesignRibbonPageGroup25, DevExpress.XtraBars.Ribbon.RibbonPageGroup).AllowTextClipping = False
        CType(Me.XrDesignRibbonPageGroup25, DevExpress.XtraBars.Ribbon.RibbonPageGroup).CaptionButtonVisible = DevExpress.Utils.DefaultBoolean.[False]
        CType(CType(Me.XrDesignRibbonPageGroup25, DevExpress.XtraBars.Ribbon.RibbonPageGroup).ItemLinks, DevExpress.XtraBars.BarItemLinkCollection).Add(Me.CommandBarItem88)
        CType(CType(Me.XrDesignRibbonPageGroup25, DevExpress.XtraBars.Ribbon.RibbonPageGroup).ItemLinks, DevExpress.XtraBars.BarItemLinkCollection).Add(Me.CommandBarItem89)
        Me.XrDesignRibbonPageGroup25.Kind = DevExpress.XtraReports.UserDesigner.XRDesignRibbonPageGroupKind.TableDistribution
        CType(Me.XrDesignRibbonPageGroup25, DevExpress.XtraBars.Ribbon.RibbonPageGroup).Name = "XrDesignRibbonPageGroup25"
        CType(Me.XrDesignRibbonPageGroup25, DevExpress.XtraBars.Ribbon.RibbonPageGroup).Text = "Distribute"
        CType(Me.RibbonPageCategory3, DevExpress.XtraBars.Ribbon.RibbonPageCategory).Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(163, Byte), Integer), CType(CType(73, Byte), Integer))
        CType(Me.RibbonPageCategory3, DevExpress.XtraBars.Ribbon.RibbonPageCategory).Appearance.Options.UseBackColor = True
        CType(Me.RibbonPageCategory3, DevExpress.XtraBars.Ribbon.RibbonPageCategory).AutoStretchPageHeaders = True
        CType(Me.RibbonPageCategory3, DevExpress.XtraBars.Ribbon.RibbonPageCategory).Name = "RibbonPageCategory3"
        CType(Me.RibbonPageCategory3, DevExpress.XtraBars.Ribbon.RibbonPageCategory).Pages.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPage() {Me.RibbonPage8, Me.RibbonPage16})
        CType(Me.RibbonPageCategory3, DevExpress.XtraBars.Ribbon.RibbonPageCategory).Text = "Chart Tools"
        CType(Me.RibbonPageCategory3, DevExpress.XtraBars.Ribbon.RibbonPageCategory).Visible = False
        CType(Me.RibbonPage8, DevExpress.XtraBars.Ribbon.RibbonPage).Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.XrDesignRibbonPageGroup26, Me.XrDesignRibbonPageGroup27, Me.XrDesignRibbonPageGroup28, Me.XrDesignRibbonPageGroup29, Me.XrDesignRibbonPageGroup30})
        CType(Me.RibbonPage8, DevExpress.XtraBars.Ribbon.RibbonPage).Name = "RibbonPage8"
        CType(Me.RibbonPage8, DevExpress.XtraBars.Ribbon.RibbonPage).Text = "Design"
        CType(Me.RibbonPage8, DevExpress.XtraBars.Ribbon.RibbonPage).Visible = False
        CType(Me.XrDesignRibbonPageGroup26, DevExpress.XtraBars.Ribbon.RibbonPageGroup).AllowTextClipping = False
        CType(Me.XrDesignRibbonPageGroup26, DevExpress.XtraBars.Ribbon.RibbonPageGroup).CaptionButtonVisible = DevExpress.Utils.DefaultBoolean.[False]
        CType(CType(Me.XrDesignRibbonPageGroup26, DevExpress.XtraBars.Ribbon.RibbonPageGroup).ItemLinks, DevExpress.XtraBars.BarItemLinkCollection).Add(Me.CommandBarItem105)
        CType(CType(Me.XrDesignRibbonPageGroup26, DevExpress.XtraBars.Ribbon.RibbonPageGroup).ItemLinks, DevExpress.XtraBars.BarItemLinkCollection).Add(Me.CommandBarItem104)
        CType(CType(Me.XrDesignRibbonPageGroup26, DevExpress.XtraBars.Ribbon.RibbonPageGroup).ItemLinks, DevExpress.XtraBars.BarItemLinkCollection).Add(Me.CommandBarItem103)
        Me.XrDesignRibbonPageGroup26.Kind = DevExpress.XtraReports.UserDesigner.XRDesignRibbonPageGroupKind.ChartLayout
        CType(Me.XrDesignRibbonPageGroup26, DevExpress.XtraBars.Ribbon.RibbonPageGroup).Name = "XrDesignRibbonPageGroup26"
        CType(Me.XrDesignRibbonPageGroup26, DevExpress.XtraBars.Ribbon.RibbonPageGroup).Text = "Layout"
        CType(Me.XrDesignRibbonPageGroup27, DevExpress.XtraBars.Ribbon.RibbonPageGroup).AllowTextClipping = False
        CType(Me.XrDesignRibbonPageGroup27, DevExpress.XtraBars.Ribbon.RibbonPageGroup).CaptionButtonVisible = DevExpress.Utils.DefaultBoolean.[False]
        CType(CType(Me.XrDesignRibbonPageGroup27, DevExpress.XtraBars.Ribbon.RibbonPageGroup).ItemLinks, DevExpress.XtraBars.BarItemLinkCollection).Add(Me.CommandBarItem106)
        Me.XrDesignRibbonPageGroup27.Kind = DevExpress.XtraReports.UserDesigner.XRDesignRibbonPageGroupKind.BindingExpression
        CType(Me.XrDesignRibbonPageGroup27, DevExpress.XtraBars.Ribbon.RibbonPageGroup).Name = "XrDesignRibbonPageGroup27"
        CType(Me.XrDesignRibbonPageGroup27, DevExpress.XtraBars.Ribbon.RibbonPageGroup).Text = "Data"
        CType(Me.XrDesignRibbonPageGroup28, DevExpress.XtraBars.Ribbon.RibbonPageGroup).AllowTextClipping = False
        CType(Me.XrDesignRibbonPageGroup28, DevExpress.XtraBars.Ribbon.RibbonPageGroup).CaptionButtonVisible = DevExpress.Utils.DefaultBoolean.[True]
        CType(CType(Me.XrDesignRibbonPageGroup28, DevExpress.XtraBars.Ribbon.RibbonPageGroup).ItemLinks, DevExpress.XtraBars.BarItemLinkCollection).Add(Me.CommandBarItem108)
        CType(CType(Me.XrDesignRibbonPageGroup28, DevExpress.XtraBars.Ribbon.RibbonPageGroup).ItemLinks, DevExpress.XtraBars.BarItemLinkCollection).Add(Me.CommandBarItem109)
        CType(CType(Me.XrDesignRibbonPageGroup28, DevExpress.XtraBars.Ribbon.RibbonPageGroup).ItemLinks, DevExpress.XtraBars.BarItemLinkCollection).Add(Me.CommandBarItem110)
        CType(CType(Me.XrDesignRibbonPageGroup28, DevExpress.XtraBars.Ribbon.RibbonPageGroup).ItemLinks, DevExpress.XtraBars.BarItemLinkCollection).Add(Me.CommandBarItem111)
        CType(CType(Me.XrDesignRibbonPageGroup28, DevExpress.XtraBars.Ribbon.RibbonPageGroup).ItemLinks, DevExpress.XtraBars.BarItemLinkCollection).Add(Me.CommandBarItem112)
        CType(CType(Me.XrDesignRibbonPageGroup28, DevExpress.XtraBars.Ribbon.RibbonPageGroup).ItemLinks, DevExpress.XtraBars.BarItemLinkCollection).Add(Me.CommandBarItem113)
        CType(CType(Me.XrDesignRibbonPageGroup28, DevExpress.XtraBars.Ribbon.RibbonPageGroup).ItemLinks, DevExpress.XtraBars.BarItemLinkCollection).Add(Me.CommandBarItem114)
        CType(CType(Me.XrDesignRibbonPageGroup28, DevExpress.XtraBars.Ribbon.RibbonPageGroup).ItemLinks, DevExpress.XtraBars.BarItemLinkCollection).Add(Me.CommandBarItem115)
        Me.XrDesignRibbonPageGroup28.Kind = DevExpress.XtraReports.UserDesigner.XRDesignRibbonPageGroupKind.ChartSeries
        CType(Me.XrDesignRibbonPageGroup28, DevExpress.XtraBars.Ribbon.RibbonPageGroup).Name = "XrDesignRibbonPageGroup28"
        CType(Me.XrDesignRibbonPageGroup28, DevExpress.XtraBars.Ribbon.RibbonPageGroup).Text = "Series"
        CType(Me.XrDesignRibbonPageGroup29, DevExpress.XtraBars.Ribbon.RibbonPageGroup).AllowTextClipping = False
        CType(Me.XrDesignRibbonPageGroup29, DevExpress.XtraBars.Ribbon.RibbonPageGroup).CaptionButtonVisible = DevExpress.Utils.DefaultBoolean.[True]
        CType(CType(Me.XrDesignRibbonPageGroup29, DevExpress.XtraBars.Ribbon.RibbonPageGroup).ItemLinks, DevExpress.XtraBars.BarItemLinkCollection).Add(Me.CommandBarItem116)
        CType(CType(Me.XrDesignRibbonPageGroup29, DevExpress.XtraBars.Ribbon.RibbonPageGroup).ItemLinks, DevExpress.XtraBars.BarItemLinkCollection).Add(Me.CommandBarItem117)
        CType(CType(Me.XrDesignRibbonPageGroup29, DevExpress.XtraBars.Ribbon.RibbonPageGroup).ItemLinks, DevExpress.XtraBars.BarItemLinkCollection).Add(Me.CommandBarItem118)
        Me.XrDesignRibbonPageGroup29.Kind = DevExpress.XtraReports.UserDesigner.XRDesignRibbonPageGroupKind.ChartAnnotations
        CType(Me.XrDesignRibbonPageGroup29, DevExpress.XtraBars.Ribbon.RibbonPageGroup).Name = "XrDesignRibbonPageGroup29"
        CType(Me.XrDesignRibbonPageGroup29, DevExpress.XtraBars.Ribbon.RibbonPageGroup).Text = "Annotations"
        CType(Me.XrDesignRibbonPageGroup30, DevExpress.XtraBars.Ribbon.RibbonPageGroup).AllowTextClipping = False
        CType(Me.XrDesignRibbonPageGroup30, DevExpress.XtraBars.Ribbon.RibbonPageGroup).CaptionButtonVisible = DevExpress.Utils.DefaultBoolean.[True]
        CType(CType(Me.XrDesignRibbonPageGroup30, DevExpress.XtraBars.Ribbon.RibbonPageGroup).ItemLinks, DevExpress.XtraBars.BarItemLinkCollection).Add(Me.CommandBarItem107)
        CType(CType(Me.XrDesignRibbonPageGroup30, DevExpress.XtraBars.Ribbon.RibbonPageGroup).ItemLinks, DevExpress.XtraBars.BarItemLinkCollection).Add(Me.CommandGalleryBarItem3)
        Me.XrDesignRibbonPageGroup30.Kind = DevExpress.XtraReports.UserDesigner.XRDesignRibbonPageGroupKind.ChartAppearance
        CType(Me.XrDesignRibbonPageGroup30, DevExpress.XtraBars.Ribbon.RibbonPageGroup).Name = "XrDesignRibbonPageGroup30"
        CType(Me.XrDesignRibbonPageGroup30, DevExpress.XtraBars.Ribbon.RibbonPageGroup).Text = "Appearance"
        Me.RibbonPage16.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.RibbonPageGroup2})
        Me.RibbonPage16.Name = "RibbonPage16"
        Me.RibbonPage16.Text = "RibbonPage16"
        Me.RibbonPage16.Visible = False
        Me.RibbonPageGroup2.Name = "RibbonPageGroup2"
        Me.RibbonPageGroup2.Text = "RibbonPageGroup2"
        CType(Me.RibbonPageCategory4, DevExpress.XtraBars.Ribbon.RibbonPageCategory).Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(201, Byte), Integer), CType(CType(89, Byte), Integer), CType(CType(156, Byte), Integer))
        CType(Me.RibbonPageCategory4, DevExpress.XtraBars.Ribbon.RibbonPageCategory).Appearance.Options.UseBackColor = True
        CType(Me.RibbonPageCategory4, DevExpress.XtraBars.Ribbon.RibbonPageCategory).AutoStretchPageHeaders = True
        CType(Me.RibbonPageCategory4, DevExpress.XtraBars.Ribbon.RibbonPageCategory).Name = "RibbonPageCategory4"
        CType(Me.RibbonPageCategory4, DevExpress.XtraBars.Ribbon.RibbonPageCategory).Pages.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPage() {Me.RibbonPage9})
        CType(Me.RibbonPageCategory4, DevExpress.XtraBars.Ribbon.RibbonPageCategory).Text = "Pivot Grid Tools"
        CType(Me.RibbonPageCategory4, DevExpress.XtraBars.Ribbon.RibbonPageCategory).Visible = False
        CType(Me.RibbonPage9, DevExpress.XtraBars.Ribbon.RibbonPage).Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.XrDesignRibbonPageGroup31, Me.XrDesignRibbonPageGroup32, Me.XrDesignRibbonPageGroup33, Me.XrDesignRibbonPageGroup34})
        CType(Me.RibbonPage9, DevExpress.XtraBars.Ribbon.RibbonPage).Name = "RibbonPage9"
        CType(Me.RibbonPage9, DevExpress.XtraBars.Ribbon.RibbonPage).Text = "Design"
        CType(Me.RibbonPage9, DevExpress.XtraBars.Ribbon.RibbonPage).Visible = False
        CType(Me.XrDesignRibbonPageGroup31, DevExpress.XtraBars.Ribbon.RibbonPageGroup).AllowTextClipping = False
        CType(Me.XrDesignRibbonPageGroup31, DevExpress.XtraBars.Ribbon.RibbonPageGroup).CaptionButtonVisible = DevExpress.Utils.DefaultBoolean.[False]
        CType(CType(Me.XrDesignRibbonPageGroup31, DevExpress.XtraBars.Ribbon.RibbonPageGroup).ItemLinks, DevExpress.XtraBars.BarItemLinkCollection).Add(Me.CommandBarItem92)
        Me.XrDesignRibbonPageGroup31.Kind = DevExpress.XtraReports.UserDesigner.XRDesignRibbonPageGroupKind.ChartLayout
        CType(Me.XrDesignRibbonPageGroup31, DevExpress.XtraBars.Ribbon.RibbonPageGroup).Name = "XrDesignRibbonPageGroup31"
        CType(Me.XrDesignRibbonPageGroup31, DevExpress.XtraBars.Ribbon.RibbonPageGroup).Text = "Layout"
        CType(Me.XrDesignRibbonPageGroup32, DevExpress.XtraBars.Ribbon.RibbonPageGroup).AllowTextClipping = False
        CType(Me.XrDesignRibbonPageGroup32, DevExpress.XtraBars.Ribbon.RibbonPageGroup).CaptionButtonVisible = DevExpress.Utils.DefaultBoolean.[False]
        CType(CType(Me.XrDesignRibbonPageGroup32, DevExpress.XtraBars.Ribbon.RibbonPageGroup).ItemLinks, DevExpress.XtraBars.BarItemLinkCollection).Add(Me.CommandBarItem93)
        Me.XrDesignRibbonPageGroup32.Kind = DevExpress.XtraReports.UserDesigner.XRDesignRibbonPageGroupKind.BindingExpression
        CType(Me.XrDesignRibbonPageGroup32, DevExpress.XtraBars.Ribbon.RibbonPageGroup).Name = "XrDesignRibbonPageGroup32"
        CType(Me.XrDesignRibbonPageGroup32, DevExpress.XtraBars.Ribbon.RibbonPageGroup).Text = "Data"
        CType(Me.XrDesignRibbonPageGroup33, DevExpress.XtraBars.Ribbon.RibbonPageGroup).AllowTextClipping = False
        CType(Me.XrDesignRibbonPageGroup33, DevExpress.XtraBars.Ribbon.RibbonPageGroup).CaptionButtonVisible = DevExpress.Utils.DefaultBoolean.[False]
        CType(CType(Me.XrDesignRibbonPageGroup33, DevExpress.XtraBars.Ribbon.RibbonPageGroup).ItemLinks, DevExpress.XtraBars.BarItemLinkCollection).Add(Me.CommandBarItem95)
        CType(CType(Me.XrDesignRibbonPageGroup33, DevExpress.XtraBars.Ribbon.RibbonPageGroup).ItemLinks, DevExpress.XtraBars.BarItemLinkCollection).Add(Me.CommandBarItem94)
        Me.XrDesignRibbonPageGroup33.Kind = DevExpress.XtraReports.UserDesigner.XRDesignRibbonPageGroupKind.PivotGridFieldList
        CType(Me.XrDesignRibbonPageGroup33, DevExpress.XtraBars.Ribbon.RibbonPageGroup).Name = "XrDesignRibbonPageGroup33"
        CType(Me.XrDesignRibbonPageGroup33, DevExpress.XtraBars.Ribbon.RibbonPageGroup).Text = "Fields"
        CType(Me.XrDesignRibbonPageGroup34, DevExpress.XtraBars.Ribbon.RibbonPageGroup).AllowTextClipping = False
        CType(Me.XrDesignRibbonPageGroup34, DevExpress.XtraBars.Ribbon.RibbonPageGroup).CaptionButtonVisible = DevExpress.Utils.DefaultBoolean.[False]
        CType(CType(Me.XrDesignRibbonPageGroup34, DevExpress.XtraBars.Ribbon.RibbonPageGroup).ItemLinks, DevExpress.XtraBars.BarItemLinkCollection).Add(Me.CommandBarItem96)
        CType(CType(Me.XrDesignRibbonPageGroup34, DevExpress.XtraBars.Ribbon.RibbonPageGroup).ItemLinks, DevExpress.XtraBars.BarItemLinkCollection).Add(Me.CommandBarItem97)
        CType(CType(Me.XrDesignRibbonPageGroup34, DevExpress.XtraBars.Ribbon.RibbonPageGroup).ItemLinks, DevExpress.XtraBars.BarItemLinkCollection).Add(Me.CommandBarItem100, True)
        CType(CType(Me.XrDesignRibbonPageGroup34, DevExpress.XtraBars.Ribbon.RibbonPageGroup).ItemLinks, DevExpress.XtraBars.BarItemLinkCollection).Add(Me.CommandBarItem99)
        CType(CType(Me.XrDesignRibbonPageGroup34, DevExpress.XtraBars.Ribbon.RibbonPageGroup).ItemLinks, DevExpress.XtraBars.BarItemLinkCollection).Add(Me.CommandBarItem98)
        CType(CType(Me.XrDesignRibbonPageGroup34, DevExpress.XtraBars.Ribbon.RibbonPageGroup).ItemLinks, DevExpress.XtraBars.BarItemLinkCollection).Add(Me.CommandBarItem101, True)
        CType(CType(Me.XrDesignRibbonPageGroup34, DevExpress.XtraBars.Ribbon.RibbonPageGroup).ItemLinks, DevExpress.XtraBars.BarItemLinkCollection).Add(Me.CommandBarItem102)
        Me.XrDesignRibbonPageGroup34.Kind = DevExpress.XtraReports.UserDesigner.XRDesignRibbonPageGroupKind.PivotGridOptions
        CType(Me.XrDesignRibbonPageGroup34, DevExpress.XtraBars.Ribbon.RibbonPageGroup).Name = "XrDesignRibbonPageGroup34"
        CType(Me.XrDesignRibbonPageGroup34, DevExpress.XtraBars.Ribbon.RibbonPageGroup).Text = "Print Options"
        CType(Me.RibbonPageCategory5, DevExpress.XtraBars.Ribbon.RibbonPageCategory).Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(147, Byte), Integer), CType(CType(94, Byte), Integer), CType(CType(211, Byte), Integer))
        CType(Me.RibbonPageCategory5, DevExpress.XtraBars.Ribbon.RibbonPageCategory).Appearance.Options.UseBackColor = True
        CType(Me.RibbonPageCategory5, DevExpress.XtraBars.Ribbon.RibbonPageCategory).AutoStretchPageHeaders = True
        CType(Me.RibbonPageCategory5, DevExpress.XtraBars.Ribbon.RibbonPageCategory).Name = "RibbonPageCategory5"
        CType(Me.RibbonPageCategory5, DevExpress.XtraBars.Ribbon.RibbonPageCategory).Pages.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPage() {Me.RibbonPage10})
        CType(Me.RibbonPageCategory5, DevExpress.XtraBars.Ribbon.RibbonPageCategory).Text = "Barcode Tools"
        CType(Me.RibbonPageCategory5, DevExpress.XtraBars.Ribbon.RibbonPageCategory).Visible = False
        CType(Me.RibbonPage10, DevExpress.XtraBars.Ribbon.RibbonPage).Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.XrDesignRibbonPageGroup35, Me.XrDesignRibbonPageGroup36})
        CType(Me.RibbonPage10, DevExpress.XtraBars.Ribbon.RibbonPage).Name = "RibbonPage10"
        CType(Me.RibbonPage10, DevExpress.XtraBars.Ribbon.RibbonPage).Text = "Design"
        CType(Me.RibbonPage10, DevExpress.XtraBars.Ribbon.RibbonPage).Visible = False
        CType(Me.XrDesignRibbonPageGroup35, DevExpress.XtraBars.Ribbon.RibbonPageGroup).AllowTextClipping = False
        CType(Me.XrDesignRibbonPageGroup35, DevExpress.XtraBars.Ribbon.RibbonPageGroup).CaptionButtonVisible = DevExpress.Utils.DefaultBoolean.[False]
        CType(CType(Me.XrDesignRibbonPageGroup35, DevExpress.XtraBars.Ribbon.RibbonPageGroup).ItemLinks, DevExpress.XtraBars.BarItemLinkCollection).Add(Me.CommandBarItem119)
        CType(CType(Me.XrDesignRibbonPageGroup35, DevExpress.XtraBars.Ribbon.RibbonPageGroup).ItemLinks, DevExpress.XtraBars.BarItemLinkCollection).Add(Me.CommandBarItem120)
        Me.XrDesignRibbonPageGroup35.Kind = DevExpress.XtraReports.UserDesigner.XRDesignRibbonPageGroupKind.BarCodeOptions
        CType(Me.XrDesignRibbonPageGroup35, DevExpress.XtraBars.Ribbon.RibbonPageGroup).Name = "XrDesignRibbonPageGroup35"
        CType(Me.XrDesignRibbonPageGroup35, DevExpress.XtraBars.Ribbon.RibbonPageGroup).Text = "View"
        CType(Me.XrDesignRibbonPageGroup36, DevExpress.XtraBars.Ribbon.RibbonPageGroup).AllowTextClipping = False
        CType(Me.XrDesignRibbonPageGroup36, DevExpress.XtraBars.Ribbon.RibbonPageGroup).CaptionButtonVisible = DevExpress.Utils.DefaultBoolean.[False]
        CType(CType(Me.XrDesignRibbonPageGroup36, DevExpress.XtraBars.Ribbon.RibbonPageGroup).ItemLinks, DevExpress.XtraBars.BarItemLinkCollection).Add(Me.CommandGalleryBarItem2)
        Me.XrDesignRibbonPageGroup36.Kind = DevExpress.XtraReports.UserDesigner.XRDesignRibbonPageGroupKind.BarCodeSymbology
        CType(Me.XrDesignRibbonPageGroup36, DevExpress.XtraBars.Ribbon.RibbonPageGroup).Name = "XrDesignRibbonPageGroup36"
        CType(Me.XrDesignRibbonPageGroup36, DevExpress.XtraBars.Ribbon.RibbonPageGroup).Text = "Symbology"
        CType(Me.RibbonPageCategory6, DevExpress.XtraBars.Ribbon.RibbonPageCategory).Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(0, Byte), Integer))
        CType(Me.RibbonPageCategory6, DevExpress.XtraBars.Ribbon.RibbonPageCategory).Appearance.Options.UseBackColor = True
        CType(Me.RibbonPageCategory6, DevExpress.XtraBars.Ribbon.RibbonPageCategory).AutoStretchPageHeaders = True
        CType(Me.RibbonPageCategory6, DevExpress.XtraBars.Ribbon.RibbonPageCategory).Name = "RibbonPageCategory6"
        CType(Me.RibbonPageCategory6, DevExpress.XtraBars.Ribbon.RibbonPageCategory).Pages.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPage() {Me.RibbonPage11})
        CType(Me.RibbonPageCategory6, DevExpress.XtraBars.Ribbon.RibbonPageCategory).Text = "Gauge Tools"
        CType(Me.RibbonPageCategory6, DevExpress.XtraBars.Ribbon.RibbonPageCategory).Visible = False
        CType(Me.RibbonPage11, DevExpress.XtraBars.Ribbon.RibbonPage).Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.XrDesignRibbonPageGroup37, Me.XrDesignRibbonPageGroup38})
        CType(Me.RibbonPage11, DevExpress.XtraBars.Ribbon.RibbonPage).Name = "RibbonPage11"
        CType(Me.RibbonPage11, DevExpress.XtraBars.Ribbon.RibbonPage).Text = "Design"
        CType(Me.RibbonPage11, DevExpress.XtraBars.Ribbon.RibbonPage).Visible = False
        CType(Me.XrDesignRibbonPageGroup37, DevExpress.XtraBars.Ribbon.RibbonPageGroup).AllowTextClipping = False
        CType(Me.XrDesignRibbonPageGroup37, DevExpress.XtraBars.Ribbon.RibbonPageGroup).CaptionButtonVisible = DevExpress.Utils.DefaultBoolean.[False]
        CType(CType(Me.XrDesignRibbonPageGroup37, DevExpress.XtraBars.Ribbon.RibbonPageGroup).ItemLinks, DevExpress.XtraBars.BarItemLinkCollection).Add(Me.CommandGalleryBarItem5)
        Me.XrDesignRibbonPageGroup37.Kind = DevExpress.XtraReports.UserDesigner.XRDesignRibbonPageGroupKind.BarCodeOptions
        CType(Me.XrDesignRibbonPageGroup37, DevExpress.XtraBars.Ribbon.RibbonPageGroup).Name = "XrDesignRibbonPageGroup37"
        CType(Me.XrDesignRibbonPageGroup37, DevExpress.XtraBars.Ribbon.RibbonPageGroup).Text = "View"
        CType(Me.XrDesignRibbonPageGroup38, DevExpress.XtraBars.Ribbon.RibbonPageGroup).AllowTextClipping = False
        CType(Me.XrDesignRibbonPageGroup38, DevExpress.XtraBars.Ribbon.RibbonPageGroup).CaptionButtonVisible = DevExpress.Utils.DefaultBoolean.[False]
        CType(CType(Me.XrDesignRibbonPageGroup38, DevExpress.XtraBars.Ribbon.RibbonPageGroup).ItemLinks, DevExpress.XtraBars.BarItemLinkCollection).Add(Me.CommandBarItem124)
        CType(CType(Me.XrDesignRibbonPageGroup38, DevExpress.XtraBars.Ribbon.RibbonPageGroup).ItemLinks, DevExpress.XtraBars.BarItemLinkCollection).Add(Me.CommandBarItem125)
        Me.XrDesignRibbonPageGroup38.Kind = DevExpress.XtraReports.UserDesigner.XRDesignRibbonPageGroupKind.GaugeAppearance
        CType(Me.XrDesignRibbonPageGroup38, DevExpress.XtraBars.Ribbon.RibbonPageGroup).Name = "XrDesignRibbonPageGroup38"
        CType(Me.XrDesignRibbonPageGroup38, DevExpress.XtraBars.Ribbon.RibbonPageGroup).Text = "Theme"
        CType(Me.RibbonPageCategory7, DevExpress.XtraBars.Ribbon.RibbonPageCategory).Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(163, Byte), Integer), CType(CType(73, Byte), Integer))
        CType(Me.RibbonPageCategory7, DevExpress.XtraBars.Ribbon.RibbonPageCategory).Appearance.Options.UseBackColor = True
        CType(Me.RibbonPageCategory7, DevExpress.XtraBars.Ribbon.RibbonPageCategory).AutoStretchPageHeaders = True
        CType(Me.RibbonPageCategory7, DevExpress.XtraBars.Ribbon.RibbonPageCategory).Name = "RibbonPageCategory7"
        CType(Me.RibbonPageCategory7, DevExpress.XtraBars.Ribbon.RibbonPageCategory).Pages.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPage() {Me.RibbonPage12})
        CType(Me.RibbonPageCategory7, DevExpress.XtraBars.Ribbon.RibbonPageCategory).Text = "Sparkline Tools"
        CType(Me.RibbonPageCategory7, DevExpress.XtraBars.Ribbon.RibbonPageCategory).Visible = False
        CType(Me.RibbonPage12, DevExpress.XtraBars.Ribbon.RibbonPage).Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.XrDesignRibbonPageGroup39, Me.XrDesignRibbonPageGroup40})
        CType(Me.RibbonPage12, DevExpress.XtraBars.Ribbon.RibbonPage).Name = "RibbonPage12"
        CType(Me.RibbonPage12, DevExpress.XtraBars.Ribbon.RibbonPage).Text = "Design"
        CType(Me.RibbonPage12, DevExpress.XtraBars.Ribbon.RibbonPage).Visible = False
        CType(Me.XrDesignRibbonPageGroup39, DevExpress.XtraBars.Ribbon.RibbonPageGroup).AllowTextClipping = False
        CType(Me.XrDesignRibbonPageGroup39, DevExpress.XtraBars.Ribbon.RibbonPageGroup).CaptionButtonVisible = DevExpress.Utils.DefaultBoolean.[False]
        CType(CType(Me.XrDesignRibbonPageGroup39, DevExpress.XtraBars.Ribbon.RibbonPageGroup).ItemLinks, DevExpress.XtraBars.BarItemLinkCollection).Add(Me.CommandBarItem123)
        Me.XrDesignRibbonPageGroup39.Kind = DevExpress.XtraReports.UserDesigner.XRDesignRibbonPageGroupKind.BindingExpression
        CType(Me.XrDesignRibbonPageGroup39, DevExpress.XtraBars.Ribbon.RibbonPageGroup).Name = "XrDesignRibbonPageGroup39"
        CType(Me.XrDesignRibbonPageGroup39, DevExpress.XtraBars.Ribbon.RibbonPageGroup).Text = "Data"
        CType(Me.XrDesignRibbonPageGroup40, DevExpress.XtraBars.Ribbon.RibbonPageGroup).AllowTextClipping = False
        CType(Me.XrDesignRibbonPageGroup40, DevExpress.XtraBars.Ribbon.RibbonPageGroup).CaptionButtonVisible = DevExpress.Utils.DefaultBoolean.[False]
        CType(CType(Me.XrDesignRibbonPageGroup40, DevExpress.XtraBars.Ribbon.RibbonPageGroup).ItemLinks, DevExpress.XtraBars.BarItemLinkCollection).Add(Me.CommandGalleryBarItem4)
        Me.XrDesignRibbonPageGroup40.Kind = DevExpress.XtraReports.UserDesigner.XRDesignRibbonPageGroupKind.BarCodeOptions
        CType(Me.XrDesignRibbonPageGroup40, DevExpress.XtraBars.Ribbon.RibbonPageGroup).Name = "XrDesignRibbonPageGroup40"
        CType(Me.XrDesignRibbonPageGroup40, DevExpress.XtraBars.Ribbon.RibbonPageGroup).Text = "View"
        CType(Me.RibbonPageCategory8, DevExpress.XtraBars.Ribbon.RibbonPageCategory).Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(0, Byte), Integer))
        CType(Me.RibbonPageCategory8, DevExpress.XtraBars.Ribbon.RibbonPageCategory).Appearance.Options.UseBackColor = True
        CType(Me.RibbonPageCategory8, DevExpress.XtraBars.Ribbon.RibbonPageCategory).AutoStretchPageHeaders = True
        CType(Me.RibbonPageCategory8, DevExpress.XtraBars.Ribbon.RibbonPageCategory).Name = "RibbonPageCategory8"
        CType(Me.RibbonPageCategory8, DevExpress.XtraBars.Ribbon.RibbonPageCategory).Pages.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPage() {Me.RibbonPage13})
        CType(Me.RibbonPageCategory8, DevExpress.XtraBars.Ribbon.RibbonPageCategory).Text = "Shape Tools"
        CType(Me.RibbonPageCategory8, DevExpress.XtraBars.Ribbon.RibbonPageCategory).Visible = False
        CType(Me.RibbonPage13, DevExpress.XtraBars.Ribbon.RibbonPage).Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.XrDesignRibbonPageGroup41})
        CType(Me.RibbonPage13, DevExpress.XtraBars.Ribbon.RibbonPage).Name = "RibbonPage13"
        CType(Me.RibbonPage13, DevExpress.XtraBars.Ribbon.RibbonPage).Text = "Design"
        CType(Me.RibbonPage13, DevExpress.XtraBars.Ribbon.RibbonPage).Visible = False
        CType(Me.XrDesignRibbonPageGroup41, DevExpress.XtraBars.Ribbon.RibbonPageGroup).AllowTextClipping = False
        CType(Me.XrDesignRibbonPageGroup41, DevExpress.XtraBars.Ribbon.RibbonPageGroup).CaptionButtonVisible = DevExpress.Utils.DefaultBoolean.[False]
        CType(CType(Me.XrDesignRibbonPageGroup41, DevExpress.XtraBars.Ribbon.RibbonPageGroup).ItemLinks, DevExpress.XtraBars.BarItemLinkCollection).Add(Me.CommandBarItem126)
        CType(CType(Me.XrDesignRibbonPageGroup41, DevExpress.XtraBars.Ribbon.RibbonPageGroup).ItemLinks, DevExpress.XtraBars.BarItemLinkCollection).Add(Me.CommandGalleryBarItem6)
        Me.XrDesignRibbonPageGroup41.Kind = DevExpress.XtraReports.UserDesigner.XRDesignRibbonPageGroupKind.BarCodeOptions
        CType(Me.XrDesignRibbonPageGroup41, DevExpress.XtraBars.Ribbon.RibbonPageGroup).Name = "XrDesignRibbonPageGroup41"
        CType(Me.XrDesignRibbonPageGroup41, DevExpress.XtraBars.Ribbon.RibbonPageGroup).Text = "View"
        CType(Me.RibbonPageCategory9, DevExpress.XtraBars.Ribbon.RibbonPageCategory).Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(126, Byte), Integer))
        CType(Me.RibbonPageCategory9, DevExpress.XtraBars.Ribbon.RibbonPageCategory).Appearance.Options.UseBackColor = True
        CType(Me.RibbonPageCategory9, DevExpress.XtraBars.Ribbon.RibbonPageCategory).AutoStretchPageHeaders = True
        CType(Me.RibbonPageCategory9, DevExpress.XtraBars.Ribbon.RibbonPageCategory).Name = "RibbonPageCategory9"
        CType(Me.RibbonPageCategory9, DevExpress.XtraBars.Ribbon.RibbonPageCategory).Pages.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPage() {Me.RibbonPage14})
        CType(Me.RibbonPageCategory9, DevExpress.XtraBars.Ribbon.RibbonPageCategory).Text = "Text Tools"
        CType(Me.RibbonPageCategory9, DevExpress.XtraBars.Ribbon.RibbonPageCategory).Visible = False
        CType(Me.RibbonPage14, DevExpress.XtraBars.Ribbon.RibbonPage).Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.XrDesignRibbonPageGroup42, Me.XrDesignRibbonPageGroup43})
        CType(Me.RibbonPage14, DevExpress.XtraBars.Ribbon.RibbonPage).Name = "RibbonPage14"
        CType(Me.RibbonPage14, DevExpress.XtraBars.Ribbon.RibbonPage).Text = "Text"
        CType(Me.RibbonPage14, DevExpress.XtraBars.Ribbon.RibbonPage).Visible = False
        CType(Me.XrDesignRibbonPageGroup42, DevExpress.XtraBars.Ribbon.RibbonPageGroup).AllowTextClipping = False
        CType(Me.XrDesignRibbonPageGroup42, DevExpress.XtraBars.Ribbon.RibbonPageGroup).CaptionButtonVisible = DevExpress.Utils.DefaultBoolean.[False]
        CType(CType(Me.XrDesignRibbonPageGroup42, DevExpress.XtraBars.Ribbon.RibbonPageGroup).ItemLinks, DevExpress.XtraBars.BarItemLinkCollection).Add(Me.CommandBarItem121)
        CType(CType(Me.XrDesignRibbonPageGroup42, DevExpress.XtraBars.Ribbon.RibbonPageGroup).ItemLinks, DevExpress.XtraBars.BarItemLinkCollection).Add(Me.CommandBarItem122)
        Me.XrDesignRibbonPageGroup42.Kind = DevExpress.XtraReports.UserDesigner.XRDesignRibbonPageGroupKind.RichTextDesign
        CType(Me.XrDesignRibbonPageGroup42, DevExpress.XtraBars.Ribbon.RibbonPageGroup).Name = "XrDesignRibbonPageGroup42"
        CType(Me.XrDesignRibbonPageGroup42, DevExpress.XtraBars.Ribbon.RibbonPageGroup).Text = "Design"
        CType(Me.XrDesignRibbonPageGroup43, DevExpress.XtraBars.Ribbon.RibbonPageGroup).AllowTextClipping = False
        CType(Me.XrDesignRibbonPageGroup43, DevExpress.XtraBars.Ribbon.RibbonPageGroup).CaptionButtonVisible = DevExpress.Utils.DefaultBoolean.[False]
        CType(CType(Me.XrDesignRibbonPageGroup43, DevExpress.XtraBars.Ribbon.RibbonPageGroup).ItemLinks, DevExpress.XtraBars.BarItemLinkCollection).Add(Me.CommandBarCheckItem4)
        CType(CType(Me.XrDesignRibbonPageGroup43, DevExpress.XtraBars.Ribbon.RibbonPageGroup).ItemLinks, DevExpress.XtraBars.BarItemLinkCollection).Add(Me.CommandBarCheckItem5)
        CType(CType(Me.XrDesignRibbonPageGroup43, DevExpress.XtraBars.Ribbon.RibbonPageGroup).ItemLinks, DevExpress.XtraBars.BarItemLinkCollection).Add(Me.CommandBarCheckItem6, True)
        CType(CType(Me.XrDesignRibbonPageGroup43, DevExpress.XtraBars.Ribbon.RibbonPageGroup).ItemLinks, DevExpress.XtraBars.BarItemLinkCollection).Add(Me.CommandBarCheckItem7)
        Me.XrDesignRibbonPageGroup43.Kind = DevExpress.XtraReports.UserDesigner.XRDesignRibbonPageGroupKind.TextBehavior
        CType(Me.XrDesignRibbonPageGroup43, DevExpress.XtraBars.Ribbon.RibbonPageGroup).Name = "XrDesignRibbonPageGroup43"
        CType(Me.XrDesignRibbonPageGroup43, DevExpress.XtraBars.Ribbon.RibbonPageGroup).Text = "Behavior"
        CType(Me.RibbonPage1, DevExpress.XtraBars.Ribbon.RibbonPage).Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.XrDesignRibbonPageGroup1, Me.rpgOptionsForm, Me.XrDesignRibbonPageGroup3, Me.XrDesignRibbonPageGroup4, Me.XrDesignRibbonPageGroup5, Me.XrDesignRibbonPageGroup6, Me.XrDesignRibbonPageGroup7, Me.XrDesignRibbonPageGroup2})
        CType(Me.RibbonPage1, DevExpress.XtraBars.Ribbon.RibbonPage).Name = "RibbonPage1"
        CType(Me.RibbonPage1, DevExpress.XtraBars.Ribbon.RibbonPage).Text = "Home"
        CType(Me.XrDesignRibbonPageGroup1, DevExpress.XtraBars.Ribbon.RibbonPageGroup).AllowTextClipping = False
        CType(Me.XrDesignRibbonPageGroup1, DevExpress.XtraBars.Ribbon.RibbonPageGroup).CaptionButtonVisible = DevExpress.Utils.DefaultBoolean.[False]
        CType(CType(Me.XrDesignRibbonPageGroup1, DevExpress.XtraBars.Ribbon.RibbonPageGroup).ItemLinks, DevExpress.XtraBars.BarItemLinkCollection).Add(Me.cmdNewReport)
        CType(CType(Me.XrDesignRibbonPageGroup1, DevExpress.XtraBars.Ribbon.RibbonPageGroup).ItemLinks, DevExpress.XtraBars.BarItemLinkCollection).Add(Me.cmdLoadReport)
        CType(CType(Me.XrDesignRibbonPageGroup1, DevExpress.XtraBars.Ribbon.RibbonPageGroup).ItemLinks, DevExpress.XtraBars.BarItemLinkCollection).Add(Me.cmdSaveReport)
        CType(CType(Me.XrDesignRibbonPageGroup1, DevExpress.XtraBars.Ribbon.RibbonPageGroup).ItemLinks, DevExpress.XtraBars.BarItemLinkCollection).Add(Me.cmdSaveAs)
        CType(CType(Me.XrDesignRibbonPageGroup1, DevExpress.XtraBars.Ribbon.RibbonPageGroup).ItemLinks, DevExpress.XtraBars.BarItemLinkCollection).Add(Me.cmdImportReport)
        CType(CType(Me.XrDesignRibbonPageGroup1, DevExpress.XtraBars.Ribbon.RibbonPageGroup).ItemLinks, DevExpress.XtraBars.BarItemLinkCollection).Add(Me.cmdExportReport)
        CType(CType(Me.XrDesignRibbonPageGroup1, DevExpress.XtraBars.Ribbon.RibbonPageGroup).ItemLinks, DevExpress.XtraBars.BarItemLinkCollection).Add(Me.cmdDeleteReport)
        Me.XrDesignRibbonPageGroup1.Kind = DevExpress.XtraReports.UserDesigner.XRDesignRibbonPageGroupKind.Report
        CType(Me.XrDesignRibbonPageGroup1, DevExpress.XtraBars.Ribbon.RibbonPageGroup).Name = "XrDesignRibbonPageGroup1"
        CType(Me.XrDesignRibbonPageGroup1, DevExpress.XtraBars.Ribbon.RibbonPageGroup).Text = "Report"
        CType(Me.rpgOptionsForm.ItemLinks, DevExpress.XtraBars.BarItemLinkCollection).Add(Me.cmdReportOptions)
        Me.rpgOptionsForm.Name = "rpgOptionsForm"
        Me.rpgOptionsForm.Text = "Options"
        CType(Me.XrDesignRibbonPageGroup3, DevExpress.XtraBars.Ribbon.RibbonPageGroup).AllowTextClipping = False
        CType(Me.XrDesignRibbonPageGroup3, DevExpress.XtraBars.Ribbon.RibbonPageGroup).CaptionButtonVisible = DevExpress.Utils.DefaultBoolean.[False]
        CType(CType(Me.XrDesignRibbonPageGroup3, DevExpress.XtraBars.Ribbon.RibbonPageGroup).ItemLinks, DevExpress.XtraBars.BarItemLinkCollection).Add(Me.CommandBarItem14)
        CType(CType(Me.XrDesignRibbonPageGroup3, DevExpress.XtraBars.Ribbon.RibbonPageGroup).ItemLinks, DevExpress.XtraBars.BarItemLinkCollection).Add(Me.CommandBarItem15)
        CType(CType(Me.XrDesignRibbonPageGroup3, DevExpress.XtraBars.Ribbon.RibbonPageGroup).ItemLinks, DevExpress.XtraBars.BarItemLinkCollection).Add(Me.CommandBarItem16)
        Me.XrDesignRibbonPageGroup3.Kind = DevExpress.XtraReports.UserDesigner.XRDesignRibbonPageGroupKind.Clipboard
        CType(Me.XrDesignRibbonPageGroup3, DevExpress.XtraBars.Ribbon.RibbonPageGroup).Name = "XrDesignRibbonPageGroup3"
        CType(Me.XrDesignRibbonPageGroup3, DevExpress.XtraBars.Ribbon.RibbonPageGroup).Text = "Clipboard"
        CType(Me.XrDesignRibbonPageGroup4, DevExpress.XtraBars.Ribbon.RibbonPageGroup).AllowTextClipping = False
        CType(Me.XrDesignRibbonPageGroup4, DevExpress.XtraBars.Ribbon.RibbonPageGroup).CaptionButtonVisible = DevExpress.Utils.DefaultBoolean.[False]
        CType(CType(Me.XrDesignRibbonPageGroup4, DevExpress.XtraBars.Ribbon.RibbonPageGroup).ItemLinks, DevExpress.XtraBars.BarItemLinkCollection).Add(Me.XrDesignBarButtonGroup1)
        CType(CType(Me.XrDesignRibbonPageGroup4, DevExpress.XtraBars.Ribbon.RibbonPageGroup).ItemLinks, DevExpress.XtraBars.BarItemLinkCollection).Add(Me.XrDesignBarButtonGroup2)
        CType(CType(Me.XrDesignRibbonPageGroup4, DevExpress.XtraBars.Ribbon.RibbonPageGroup).ItemLinks, DevExpress.XtraBars.BarItemLinkCollection).Add(Me.XrDesignBarButtonGroup3)
        Me.XrDesignRibbonPageGroup4.Kind = DevExpress.XtraReports.UserDesigner.XRDesignRibbonPageGroupKind.Font
        CType(Me.XrDesignRibbonPageGroup4, DevExpress.XtraBars.Ribbon.RibbonPageGroup).Name = "XrDesignRibbonPageGroup4"
        CType(Me.XrDesignRibbonPageGroup4, DevExpress.XtraBars.Ribbon.RibbonPageGroup).Text = "Font"
        CType(Me.XrDesignRibbonPageGroup5, DevExpress.XtraBars.Ribbon.RibbonPageGroup).AllowTextClipping = False
        CType(Me.XrDesignRibbonPageGroup5, DevExpress.XtraBars.Ribbon.RibbonPageGroup).CaptionButtonVisible = DevExpress.Utils.DefaultBoolean.[False]
        CType(CType(Me.XrDesignRibbonPageGroup5, DevExpress.XtraBars.Ribbon.RibbonPageGroup).ItemLinks, DevExpress.XtraBars.BarItemLinkCollection).Add(Me.XrDesignBarButtonGroup4)
        CType(CType(Me.XrDesignRibbonPageGroup5, DevExpress.XtraBars.Ribbon.RibbonPageGroup).ItemLinks, DevExpress.XtraBars.BarItemLinkCollection).Add(Me.XrDesignBarButtonGroup5)
        Me.XrDesignRibbonPageGroup5.Kind = DevExpress.XtraReports.UserDesigner.XRDesignRibbonPageGroupKind.Paragraph
        CType(Me.XrDesignRibbonPageGroup5, DevExpress.XtraBars.Ribbon.RibbonPageGroup).Name = "XrDesignRibbonPageGroup5"
    End Sub

End Class
