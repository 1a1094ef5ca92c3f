Partial Class frmReportDesigner
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart8()
        Dim SuperToolTip13 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem38 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem31 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim XrDesignPanelListener1 As DevExpress.XtraReports.UserDesigner.XRDesignPanelListener = New DevExpress.XtraReports.UserDesigner.XRDesignPanelListener()
        Dim XrDesignPanelListener2 As DevExpress.XtraReports.UserDesigner.XRDesignPanelListener = New DevExpress.XtraReports.UserDesigner.XRDesignPanelListener()
        Dim XrDesignPanelListener3 As DevExpress.XtraReports.UserDesigner.XRDesignPanelListener = New DevExpress.XtraReports.UserDesigner.XRDesignPanelListener()
        Dim XrDesignPanelListener4 As DevExpress.XtraReports.UserDesigner.XRDesignPanelListener = New DevExpress.XtraReports.UserDesigner.XRDesignPanelListener()
        Dim XrDesignPanelListener5 As DevExpress.XtraReports.UserDesigner.XRDesignPanelListener = New DevExpress.XtraReports.UserDesigner.XRDesignPanelListener()
        Dim XrDesignPanelListener6 As DevExpress.XtraReports.UserDesigner.XRDesignPanelListener = New DevExpress.XtraReports.UserDesigner.XRDesignPanelListener()
        Dim XrDesignPanelListener7 As DevExpress.XtraReports.UserDesigner.XRDesignPanelListener = New DevExpress.XtraReports.UserDesigner.XRDesignPanelListener()
        Dim XrDesignPanelListener8 As DevExpress.XtraReports.UserDesigner.XRDesignPanelListener = New DevExpress.XtraReports.UserDesigner.XRDesignPanelListener()
        '
        'XrDesignRibbonPageGroup5
        '
        Me.XrDesignRibbonPageGroup5.Text = "Alignment"
        '
        'XrDesignRibbonPageGroup6
        '
        Me.XrDesignRibbonPageGroup6.AllowTextClipping = False
        Me.XrDesignRibbonPageGroup6.CaptionButtonVisible = DevExpress.Utils.DefaultBoolean.[False]
        Me.XrDesignRibbonPageGroup6.ItemLinks.Add(Me.XrDesignBarButtonGroup6)
        Me.XrDesignRibbonPageGroup6.ItemLinks.Add(Me.XrDesignBarButtonGroup7)
        Me.XrDesignRibbonPageGroup6.ItemLinks.Add(Me.XrDesignBarButtonGroup8)
        Me.XrDesignRibbonPageGroup6.Kind = DevExpress.XtraReports.UserDesigner.XRDesignRibbonPageGroupKind.Borders
        Me.XrDesignRibbonPageGroup6.Name = "XrDesignRibbonPageGroup6"
        Me.XrDesignRibbonPageGroup6.Text = "Borders"
        '
        'XrDesignRibbonPageGroup7
        '
        Me.XrDesignRibbonPageGroup7.AllowTextClipping = False
        Me.XrDesignRibbonPageGroup7.CaptionButtonVisible = DevExpress.Utils.DefaultBoolean.[True]
        Me.XrDesignRibbonPageGroup7.ItemLinks.Add(Me.CommandBarItem31)
        Me.XrDesignRibbonPageGroup7.ItemLinks.Add(Me.CommandGalleryBarItem1)
        Me.XrDesignRibbonPageGroup7.Kind = DevExpress.XtraReports.UserDesigner.XRDesignRibbonPageGroupKind.Styles
        Me.XrDesignRibbonPageGroup7.Name = "XrDesignRibbonPageGroup7"
        Me.XrDesignRibbonPageGroup7.Text = "Styles"
        '
        'XrDesignRibbonPageGroup2
        '
        Me.XrDesignRibbonPageGroup2.AllowTextClipping = False
        Me.XrDesignRibbonPageGroup2.CaptionButtonVisible = DevExpress.Utils.DefaultBoolean.[False]
        Me.XrDesignRibbonPageGroup2.ItemLinks.Add(Me.CommandBarItem28)
        Me.XrDesignRibbonPageGroup2.ItemLinks.Add(Me.CommandBarItem29)
        Me.XrDesignRibbonPageGroup2.Kind = DevExpress.XtraReports.UserDesigner.XRDesignRibbonPageGroupKind.Data
        Me.XrDesignRibbonPageGroup2.Name = "XrDesignRibbonPageGroup2"
        Me.XrDesignRibbonPageGroup2.Text = "Data"
        '
        'RibbonPage2
        '
        Me.RibbonPage2.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.XrDesignRibbonPageGroup8, Me.XrDesignRibbonPageGroup9, Me.XrDesignRibbonPageGroup10, Me.XrDesignRibbonPageGroup11})
        Me.RibbonPage2.Name = "RibbonPage2"
        Me.RibbonPage2.Text = "Layout"
        '
        'XrDesignRibbonPageGroup8
        '
        Me.XrDesignRibbonPageGroup8.AllowTextClipping = False
        Me.XrDesignRibbonPageGroup8.CaptionButtonVisible = DevExpress.Utils.DefaultBoolean.[False]
        Me.XrDesignRibbonPageGroup8.ItemLinks.Add(Me.XrDesignBarButtonGroup9)
        Me.XrDesignRibbonPageGroup8.ItemLinks.Add(Me.XrDesignBarButtonGroup10)
        Me.XrDesignRibbonPageGroup8.Kind = DevExpress.XtraReports.UserDesigner.XRDesignRibbonPageGroupKind.Controls
        Me.XrDesignRibbonPageGroup8.Name = "XrDesignRibbonPageGroup8"
        Me.XrDesignRibbonPageGroup8.Text = "Alignment"
        '
        'XrDesignRibbonPageGroup9
        '
        Me.XrDesignRibbonPageGroup9.AllowTextClipping = False
        Me.XrDesignRibbonPageGroup9.CaptionButtonVisible = DevExpress.Utils.DefaultBoolean.[False]
        Me.XrDesignRibbonPageGroup9.ItemLinks.Add(Me.CommandBarItem39)
        Me.XrDesignRibbonPageGroup9.ItemLinks.Add(Me.CommandBarItem47)
        Me.XrDesignRibbonPageGroup9.ItemLinks.Add(Me.CommandBarItem62)
        Me.XrDesignRibbonPageGroup9.ItemLinks.Add(Me.XrDesignBarButtonGroup11)
        Me.XrDesignRibbonPageGroup9.ItemLinks.Add(Me.XrDesignBarButtonGroup12)
        Me.XrDesignRibbonPageGroup9.ItemLinks.Add(Me.XrDesignBarButtonGroup13)
        Me.XrDesignRibbonPageGroup9.ItemLinks.Add(Me.XrDesignBarButtonGroup14)
        Me.XrDesignRibbonPageGroup9.Kind = DevExpress.XtraReports.UserDesigner.XRDesignRibbonPageGroupKind.Layout
        Me.XrDesignRibbonPageGroup9.Name = "XrDesignRibbonPageGroup9"
        Me.XrDesignRibbonPageGroup9.Text = "Layout"
        '
        'XrDesignRibbonPageGroup10
        '
        Me.XrDesignRibbonPageGroup10.AllowTextClipping = False
        Me.XrDesignRibbonPageGroup10.CaptionButtonVisible = DevExpress.Utils.DefaultBoolean.[False]
        Me.XrDesignRibbonPageGroup10.ItemLinks.Add(Me.CommandBarItem60)
        Me.XrDesignRibbonPageGroup10.ItemLinks.Add(Me.CommandBarItem61)
        Me.XrDesignRibbonPageGroup10.Kind = DevExpress.XtraReports.UserDesigner.XRDesignRibbonPageGroupKind.Arrangement
        Me.XrDesignRibbonPageGroup10.Name = "XrDesignRibbonPageGroup10"
        Me.XrDesignRibbonPageGroup10.Text = "Arrangement"
        '
        'XrDesignRibbonPageGroup11
        '
        Me.XrDesignRibbonPageGroup11.AllowTextClipping = False
        Me.XrDesignRibbonPageGroup11.CaptionButtonVisible = DevExpress.Utils.DefaultBoolean.[False]
        Me.XrDesignRibbonPageGroup11.ItemLinks.Add(Me.CommandBarCheckItem1)
        Me.XrDesignRibbonPageGroup11.ItemLinks.Add(Me.CommandBarCheckItem2)
        Me.XrDesignRibbonPageGroup11.Kind = DevExpress.XtraReports.UserDesigner.XRDesignRibbonPageGroupKind.Options
        Me.XrDesignRibbonPageGroup11.Name = "XrDesignRibbonPageGroup11"
        Me.XrDesignRibbonPageGroup11.Text = "Snapping"
        '
        'RibbonPage3
        '
        Me.RibbonPage3.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.XrDesignRibbonPageGroup12, Me.XrDesignRibbonPageGroup13})
        Me.RibbonPage3.Name = "RibbonPage3"
        Me.RibbonPage3.Text = "Page"
        '
        'XrDesignRibbonPageGroup12
        '
        Me.XrDesignRibbonPageGroup12.AllowTextClipping = False
        Me.XrDesignRibbonPageGroup12.CaptionButtonVisible = DevExpress.Utils.DefaultBoolean.[True]
        Me.XrDesignRibbonPageGroup12.ItemLinks.Add(Me.CommandBarItem65)
        Me.XrDesignRibbonPageGroup12.ItemLinks.Add(Me.CommandBarItem64)
        Me.XrDesignRibbonPageGroup12.ItemLinks.Add(Me.CommandBarItem63)
        Me.XrDesignRibbonPageGroup12.Kind = DevExpress.XtraReports.UserDesigner.XRDesignRibbonPageGroupKind.Page
        Me.XrDesignRibbonPageGroup12.Name = "XrDesignRibbonPageGroup12"
        Me.XrDesignRibbonPageGroup12.Text = "Page Setup"
        '
        'XrDesignRibbonPageGroup13
        '
        Me.XrDesignRibbonPageGroup13.AllowTextClipping = False
        Me.XrDesignRibbonPageGroup13.CaptionButtonVisible = DevExpress.Utils.DefaultBoolean.[False]
        Me.XrDesignRibbonPageGroup13.ItemLinks.Add(Me.CommandColorBarItem4)
        Me.XrDesignRibbonPageGroup13.ItemLinks.Add(Me.CommandBarItem66)
        Me.XrDesignRibbonPageGroup13.Kind = DevExpress.XtraReports.UserDesigner.XRDesignRibbonPageGroupKind.Appearance
        Me.XrDesignRibbonPageGroup13.Name = "XrDesignRibbonPageGroup13"
        Me.XrDesignRibbonPageGroup13.Text = "Appearance"
        '
        'RibbonPage4
        '
        Me.RibbonPage4.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.XrDesignRibbonPageGroup14, Me.XrDesignRibbonPageGroup15, Me.XrDesignRibbonPageGroup16, Me.XrDesignRibbonPageGroup17, Me.XrDesignRibbonPageGroup18})
        Me.RibbonPage4.Name = "RibbonPage4"
        Me.RibbonPage4.Text = "View"
        '
        'XrDesignRibbonPageGroup14
        '
        Me.XrDesignRibbonPageGroup14.AllowTextClipping = False
        Me.XrDesignRibbonPageGroup14.CaptionButtonVisible = DevExpress.Utils.DefaultBoolean.[False]
        Me.XrDesignRibbonPageGroup14.ItemLinks.Add(Me.CommandBarItem67)
        Me.XrDesignRibbonPageGroup14.ItemLinks.Add(Me.CommandBarItem68)
        Me.XrDesignRibbonPageGroup14.ItemLinks.Add(Me.CommandBarItem69, True)
        Me.XrDesignRibbonPageGroup14.ItemLinks.Add(Me.CommandBarItem70)
        Me.XrDesignRibbonPageGroup14.Kind = DevExpress.XtraReports.UserDesigner.XRDesignRibbonPageGroupKind.ShowHide
        Me.XrDesignRibbonPageGroup14.Name = "XrDesignRibbonPageGroup14"
        Me.XrDesignRibbonPageGroup14.Text = "Show"
        '
        'XrDesignRibbonPageGroup15
        '
        Me.XrDesignRibbonPageGroup15.AllowTextClipping = False
        Me.XrDesignRibbonPageGroup15.CaptionButtonVisible = DevExpress.Utils.DefaultBoolean.[False]
        Me.XrDesignRibbonPageGroup15.ItemLinks.Add(Me.CommandBarItem71)
        Me.XrDesignRibbonPageGroup15.ItemLinks.Add(Me.CommandBarItem72)
        Me.XrDesignRibbonPageGroup15.Kind = DevExpress.XtraReports.UserDesigner.XRDesignRibbonPageGroupKind.BandOrder
        Me.XrDesignRibbonPageGroup15.Name = "XrDesignRibbonPageGroup15"
        Me.XrDesignRibbonPageGroup15.Text = "Bands"
        '
        'XrDesignRibbonPageGroup16
        '
        Me.XrDesignRibbonPageGroup16.AllowTextClipping = False
        Me.XrDesignRibbonPageGroup16.CaptionButtonVisible = DevExpress.Utils.DefaultBoolean.[True]
        Me.XrDesignRibbonPageGroup16.ItemLinks.Add(Me.CommandBarEditItem1)
        Me.XrDesignRibbonPageGroup16.ItemLinks.Add(Me.CommandBarCheckItem3)
        Me.XrDesignRibbonPageGroup16.Kind = DevExpress.XtraReports.UserDesigner.XRDesignRibbonPageGroupKind.Localization
        Me.XrDesignRibbonPageGroup16.Name = "XrDesignRibbonPageGroup16"
        Me.XrDesignRibbonPageGroup16.Text = "Localization"
        '
        'XrDesignRibbonPageGroup17
        '
        Me.XrDesignRibbonPageGroup17.AllowTextClipping = False
        Me.XrDesignRibbonPageGroup17.CaptionButtonVisible = DevExpress.Utils.DefaultBoolean.[False]
        Me.XrDesignRibbonPageGroup17.ItemLinks.Add(Me.CommandBarItem75)
        Me.XrDesignRibbonPageGroup17.ItemLinks.Add(Me.CommandBarItem73)
        Me.XrDesignRibbonPageGroup17.ItemLinks.Add(Me.CommandBarItem74)
        Me.XrDesignRibbonPageGroup17.Kind = DevExpress.XtraReports.UserDesigner.XRDesignRibbonPageGroupKind.Zoom
        Me.XrDesignRibbonPageGroup17.Name = "XrDesignRibbonPageGroup17"
        Me.XrDesignRibbonPageGroup17.Text = "Zoom"
        '
        'XrDesignRibbonPageGroup18
        '
        Me.XrDesignRibbonPageGroup18.AllowTextClipping = False
        Me.XrDesignRibbonPageGroup18.CaptionButtonVisible = DevExpress.Utils.DefaultBoolean.[False]
        Me.XrDesignRibbonPageGroup18.ItemLinks.Add(Me.BarDockPanelsListItem1)
        Me.XrDesignRibbonPageGroup18.Kind = DevExpress.XtraReports.UserDesigner.XRDesignRibbonPageGroupKind.View
        Me.XrDesignRibbonPageGroup18.Name = "XrDesignRibbonPageGroup18"
        Me.XrDesignRibbonPageGroup18.Text = "View"
        '
        'RibbonPage5
        '
        Me.RibbonPage5.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.XrDesignRibbonPageGroup19})
        Me.RibbonPage5.Name = "RibbonPage5"
        Me.RibbonPage5.Text = "Scripts"
        Me.RibbonPage5.Visible = False
        '
        'XrDesignRibbonPageGroup19
        '
        Me.XrDesignRibbonPageGroup19.AllowTextClipping = False
        Me.XrDesignRibbonPageGroup19.CaptionButtonVisible = DevExpress.Utils.DefaultBoolean.[False]
        Me.XrDesignRibbonPageGroup19.ItemLinks.Add(Me.CommandBarEditItem7)
        Me.XrDesignRibbonPageGroup19.ItemLinks.Add(Me.CommandBarEditItem8)
        Me.XrDesignRibbonPageGroup19.ItemLinks.Add(Me.CommandBarItem76)
        Me.XrDesignRibbonPageGroup19.Kind = DevExpress.XtraReports.UserDesigner.XRDesignRibbonPageGroupKind.Edit
        Me.XrDesignRibbonPageGroup19.Name = "XrDesignRibbonPageGroup19"
        Me.XrDesignRibbonPageGroup19.Text = "Edit"
        '
        'RibbonPage15
        '
        Me.RibbonPage15.ContextSpecifier = Me.ribbonController
        Me.RibbonPage15.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.PrintPreviewRibbonPageGroup1, Me.PrintPreviewRibbonPageGroup2, Me.PrintPreviewRibbonPageGroup3, Me.PrintPreviewRibbonPageGroup4, Me.PrintPreviewRibbonPageGroup5, Me.PrintPreviewRibbonPageGroup6, Me.PrintPreviewRibbonPageGroup7, Me.PrintPreviewRibbonPageGroup8})
        Me.RibbonPage15.Name = "RibbonPage15"
        Me.RibbonPage15.Text = "Home"
        Me.RibbonPage15.Visible = False
        '
        'PrintPreviewRibbonPageGroup1
        '
        Me.PrintPreviewRibbonPageGroup1.AllowTextClipping = False
        Me.PrintPreviewRibbonPageGroup1.CaptionButtonVisible = DevExpress.Utils.DefaultBoolean.[False]
        Me.PrintPreviewRibbonPageGroup1.ContextSpecifier = Me.ribbonController
        Me.PrintPreviewRibbonPageGroup1.ItemLinks.Add(Me.PrintPreviewBarItem50)
        Me.PrintPreviewRibbonPageGroup1.ItemLinks.Add(Me.PrintPreviewBarItem51)
        Me.PrintPreviewRibbonPageGroup1.Kind = DevExpress.XtraPrinting.Preview.PrintPreviewRibbonPageGroupKind.Document
        Me.PrintPreviewRibbonPageGroup1.Name = "PrintPreviewRibbonPageGroup1"
        Me.PrintPreviewRibbonPageGroup1.Text = "Document"
        '
        'PrintPreviewRibbonPageGroup2
        '
        Me.PrintPreviewRibbonPageGroup2.AllowTextClipping = False
        Me.PrintPreviewRibbonPageGroup2.CaptionButtonVisible = DevExpress.Utils.DefaultBoolean.[False]
        Me.PrintPreviewRibbonPageGroup2.ContextSpecifier = Me.ribbonController
        Me.PrintPreviewRibbonPageGroup2.ItemLinks.Add(Me.PrintPreviewBarItem7)
        Me.PrintPreviewRibbonPageGroup2.ItemLinks.Add(Me.PrintPreviewBarItem8)
        Me.PrintPreviewRibbonPageGroup2.ItemLinks.Add(Me.PrintPreviewBarItem3)
        Me.PrintPreviewRibbonPageGroup2.Kind = DevExpress.XtraPrinting.Preview.PrintPreviewRibbonPageGroupKind.Print
        Me.PrintPreviewRibbonPageGroup2.Name = "PrintPreviewRibbonPageGroup2"
        Me.PrintPreviewRibbonPageGroup2.Text = "Print"
        '
        'PrintPreviewRibbonPageGroup3
        '
        Me.PrintPreviewRibbonPageGroup3.AllowTextClipping = False
        Me.PrintPreviewRibbonPageGroup3.CaptionButtonVisible = DevExpress.Utils.DefaultBoolean.[True]
        Me.PrintPreviewRibbonPageGroup3.ContextSpecifier = Me.ribbonController
        Me.PrintPreviewRibbonPageGroup3.ItemLinks.Add(Me.PrintPreviewBarItem11)
        Me.PrintPreviewRibbonPageGroup3.ItemLinks.Add(Me.PrintPreviewBarItem30)
        Me.PrintPreviewRibbonPageGroup3.ItemLinks.Add(Me.PrintPreviewBarItem28)
        Me.PrintPreviewRibbonPageGroup3.ItemLinks.Add(Me.PrintPreviewBarItem29)
        Me.PrintPreviewRibbonPageGroup3.Kind = DevExpress.XtraPrinting.Preview.PrintPreviewRibbonPageGroupKind.PageSetup
        Me.PrintPreviewRibbonPageGroup3.Name = "PrintPreviewRibbonPageGroup3"
        SuperToolTip13.FixedTooltipWidth = True
        ToolTipTitleItem38.Text = "Page Setup"
        ToolTipItem31.LeftIndent = 6
        ToolTipItem31.Text = "Show the Page Setup dialog."
        SuperToolTip13.Items.Add(ToolTipTitleItem38)
        SuperToolTip13.Items.Add(ToolTipItem31)
        SuperToolTip13.MaxWidth = 210
        Me.PrintPreviewRibbonPageGroup3.SuperTip = SuperToolTip13
        Me.PrintPreviewRibbonPageGroup3.Text = "Page Setup"
        '
        'PrintPreviewRibbonPageGroup4
        '
        Me.PrintPreviewRibbonPageGroup4.AllowTextClipping = False
        Me.PrintPreviewRibbonPageGroup4.CaptionButtonVisible = DevExpress.Utils.DefaultBoolean.[False]
        Me.PrintPreviewRibbonPageGroup4.ContextSpecifier = Me.ribbonController
        Me.PrintPreviewRibbonPageGroup4.ItemLinks.Add(Me.PrintPreviewBarItem4)
        Me.PrintPreviewRibbonPageGroup4.ItemLinks.Add(Me.PrintPreviewBarItem5)
        Me.PrintPreviewRibbonPageGroup4.ItemLinks.Add(Me.PrintPreviewBarItem2)
        Me.PrintPreviewRibbonPageGroup4.ItemLinks.Add(Me.PrintPreviewBarItem1)
        Me.PrintPreviewRibbonPageGroup4.ItemLinks.Add(Me.PrintPreviewBarItem18, True)
        Me.PrintPreviewRibbonPageGroup4.ItemLinks.Add(Me.PrintPreviewBarItem19)
        Me.PrintPreviewRibbonPageGroup4.ItemLinks.Add(Me.PrintPreviewBarItem20)
        Me.PrintPreviewRibbonPageGroup4.ItemLinks.Add(Me.PrintPreviewBarItem21)
        Me.PrintPreviewRibbonPageGroup4.Kind = DevExpress.XtraPrinting.Preview.PrintPreviewRibbonPageGroupKind.Navigation
        Me.PrintPreviewRibbonPageGroup4.Name = "PrintPreviewRibbonPageGroup4"
        Me.PrintPreviewRibbonPageGroup4.Text = "Navigation"
        '
        'PrintPreviewRibbonPageGroup5
        '
        Me.PrintPreviewRibbonPageGroup5.AllowTextClipping = False
        Me.PrintPreviewRibbonPageGroup5.CaptionButtonVisible = DevExpress.Utils.DefaultBoolean.[False]
        Me.PrintPreviewRibbonPageGroup5.ContextSpecifier = Me.ribbonController
        Me.PrintPreviewRibbonPageGroup5.ItemLinks.Add(Me.PrintPreviewBarItem12)
        Me.PrintPreviewRibbonPageGroup5.ItemLinks.Add(Me.PrintPreviewBarItem13)
        Me.PrintPreviewRibbonPageGroup5.ItemLinks.Add(Me.PrintPreviewBarItem14)
        Me.PrintPreviewRibbonPageGroup5.ItemLinks.Add(Me.PrintPreviewBarItem22)
        Me.PrintPreviewRibbonPageGroup5.ItemLinks.Add(Me.PrintPreviewBarItem15)
        Me.PrintPreviewRibbonPageGroup5.ItemLinks.Add(Me.PrintPreviewBarItem17)
        Me.PrintPreviewRibbonPageGroup5.ItemLinks.Add(Me.PrintPreviewBarItem16)
        Me.PrintPreviewRibbonPageGroup5.Kind = DevExpress.XtraPrinting.Preview.PrintPreviewRibbonPageGroupKind.Zoom
        Me.PrintPreviewRibbonPageGroup5.Name = "PrintPreviewRibbonPageGroup5"
        Me.PrintPreviewRibbonPageGroup5.Text = "Zoom"
        '
        'PrintPreviewRibbonPageGroup6
        '
        Me.PrintPreviewRibbonPageGroup6.AllowTextClipping = False
        Me.PrintPreviewRibbonPageGroup6.CaptionButtonVisible = DevExpress.Utils.DefaultBoolean.[False]
        Me.PrintPreviewRibbonPageGroup6.ContextSpecifier = Me.ribbonController
        Me.PrintPreviewRibbonPageGroup6.ItemLinks.Add(Me.PrintPreviewBarItem23)
        Me.PrintPreviewRibbonPageGroup6.ItemLinks.Add(Me.PrintPreviewBarItem24)
        Me.PrintPreviewRibbonPageGroup6.Kind = DevExpress.XtraPrinting.Preview.PrintPreviewRibbonPageGroupKind.Background
        Me.PrintPreviewRibbonPageGroup6.Name = "PrintPreviewRibbonPageGroup6"
        Me.PrintPreviewRibbonPageGroup6.Text = "Page Background"
        '
        'PrintPreviewRibbonPageGroup7
        '
        Me.PrintPreviewRibbonPageGroup7.AllowTextClipping = False
        Me.PrintPreviewRibbonPageGroup7.CaptionButtonVisible = DevExpress.Utils.DefaultBoolean.[False]
        Me.PrintPreviewRibbonPageGroup7.ContextSpecifier = Me.ribbonController
        Me.PrintPreviewRibbonPageGroup7.ItemLinks.Add(Me.PrintPreviewBarItem25)
        Me.PrintPreviewRibbonPageGroup7.ItemLinks.Add(Me.PrintPreviewBarItem26)
        Me.PrintPreviewRibbonPageGroup7.Kind = DevExpress.XtraPrinting.Preview.PrintPreviewRibbonPageGroupKind.Export
        Me.PrintPreviewRibbonPageGroup7.Name = "PrintPreviewRibbonPageGroup7"
        Me.PrintPreviewRibbonPageGroup7.Text = "Export"
        '
        'PrintPreviewRibbonPageGroup8
        '
        Me.PrintPreviewRibbonPageGroup8.AllowTextClipping = False
        Me.PrintPreviewRibbonPageGroup8.CaptionButtonVisible = DevExpress.Utils.DefaultBoolean.[False]
        Me.PrintPreviewRibbonPageGroup8.ContextSpecifier = Me.ribbonController
        Me.PrintPreviewRibbonPageGroup8.ItemLinks.Add(Me.PrintPreviewBarItem27)
        Me.PrintPreviewRibbonPageGroup8.Kind = DevExpress.XtraPrinting.Preview.PrintPreviewRibbonPageGroupKind.Close
        Me.PrintPreviewRibbonPageGroup8.Name = "PrintPreviewRibbonPageGroup8"
        Me.PrintPreviewRibbonPageGroup8.Text = "Close"
        '
        'RibbonStatusBar1
        '
        Me.RibbonStatusBar1.ItemLinks.Add(Me.PrintPreviewStaticItem1)
        Me.RibbonStatusBar1.ItemLinks.Add(Me.ProgressBarEditItem1)
        Me.RibbonStatusBar1.ItemLinks.Add(Me.PrintPreviewBarItem52)
        Me.RibbonStatusBar1.ItemLinks.Add(Me.CommandBarItem129)
        Me.RibbonStatusBar1.ItemLinks.Add(Me.PrintPreviewStaticItem2, True)
        Me.RibbonStatusBar1.ItemLinks.Add(Me.ZoomTrackBarEditItem1)
        Me.RibbonStatusBar1.Location = New System.Drawing.Point(0, 1025)
        Me.RibbonStatusBar1.Name = "RibbonStatusBar1"
        Me.RibbonStatusBar1.Ribbon = Me.RibbonControl1
        Me.RibbonStatusBar1.Size = New System.Drawing.Size(1078, 28)
        '
        'rptDesigner
        '
        Me.rptDesigner.ContainerControl = Nothing
        Me.rptDesigner.DataSourceWizardSettings.AvailableDataSourceTypes = DevExpress.DataAccess.UI.Wizard.WizardDataSourceType.Sql
        Me.rptDesigner.DataSourceWizardSettings.SqlWizardSettings.AvailableDataProviders = CType((DevExpress.DataAccess.UI.Wizard.SqlDataProviders.AdoNetProviders Or DevExpress.DataAccess.UI.Wizard.SqlDataProviders.OdbcProviders), DevExpress.DataAccess.UI.Wizard.SqlDataProviders)
        Me.rptDesigner.DataSourceWizardSettings.SqlWizardSettings.DbCommandTimeout = Nothing
        Me.rptDesigner.DataSourceWizardSettings.SqlWizardSettings.EnableCustomSql = True
        XrDesignPanelListener1.DesignControl = Me.ribbonController
        XrDesignPanelListener2.DesignControl = Me.dockManager
        XrDesignPanelListener3.DesignControl = Me.FieldListDockPanel1
        XrDesignPanelListener4.DesignControl = Me.PropertyGridDockPanel1
        XrDesignPanelListener5.DesignControl = Me.ReportExplorerDockPanel1
        XrDesignPanelListener6.DesignControl = Me.ReportGalleryDockPanel1
        XrDesignPanelListener7.DesignControl = Me.GroupAndSortDockPanel1
        XrDesignPanelListener8.DesignControl = Me.ErrorListDockPanel1
        Me.rptDesigner.DesignPanelListeners.AddRange(New DevExpress.XtraReports.UserDesigner.XRDesignPanelListener() {XrDesignPanelListener1, XrDesignPanelListener2, XrDesignPanelListener3, XrDesignPanelListener4, XrDesignPanelListener5, XrDesignPanelListener6, XrDesignPanelListener7, XrDesignPanelListener8})
        Me.rptDesigner.Form = Me
        '
        'tmrLoad
        '
        Me.tmrLoad.Interval = 5
        '
        'frmReportDesigner
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1078, 1053)
        Me.Controls.Add(Me.RibbonStatusBar1)
        Me.Controls.Add(Me.RibbonControl1)
        Me.Name = "frmReportDesigner"
        Me.Text = "Report Designer"
        CType(Me.ribbonController, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RibbonControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.appMenu, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RecentlyUsedItemsComboBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DesignRepositoryItemComboBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dockManager, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ReportExplorerDockPanel1.ResumeLayout(False)
        Me.FieldListDockPanel1.ResumeLayout(False)
        Me.ReportGalleryDockPanel1.ResumeLayout(False)
        Me.PropertyGridDockPanel1.ResumeLayout(False)
        Me.GroupAndSortDockPanel1.ResumeLayout(False)
        Me.ErrorListDockPanel1.ResumeLayout(False)
        CType(Me.RepositoryItemLookUpEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemSpinEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemSpinEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemSpinEdit3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemSpinEdit4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemLookUpEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemComboBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemImageComboBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemProgressBar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemZoomTrackBar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemPopupContainerEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemPopupContainerEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rptDesigner, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BehaviorManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
