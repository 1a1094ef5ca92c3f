// Stand-in for DevExpress.XtraReports.UserDesigner (the report designer): its ribbon, panels and command items are
// plain bar items and dock panels; a report opened by XRDesignMdiController is shown as its preview in a child window.
namespace DevExpress.XtraReports.UserDesigner
{
    public class BarDockPanelsListItem : DevExpress.XtraBars.BarButtonItem
    {
        public object DockManager { get; set; }
        public object ShowCustomizationItem { get; set; }
        public object ShowDockPanels { get; set; }
        public object ShowToolbars { get; set; }
    }

    public class CommandBarCheckItem : DevExpress.XtraBars.BarCheckItem
    {
        public ReportCommand Command { get; set; }
    }

    public class CommandBarEditItem : DevExpress.XtraBars.BarEditItem
    {
        public ReportCommand Command { get; set; }
    }

    public class CommandBarItem : DevExpress.XtraBars.BarButtonItem
    {
        public ReportCommand Command { get; set; }
        public string Description { get; set; }
        public object RibbonStyle { get; set; }
    }

    public class CommandColorBarItem : DevExpress.XtraBars.BarButtonItem
    {
        public object CloseSubMenuOnClickMode { get; set; }
        public ReportCommand Command { get; set; }
    }

    /// <summary>A gallery command shown as a plain button; its gallery's settings are kept, not drawn.</summary>
    public class CommandGalleryBarItem : DevExpress.XtraBars.BarButtonItem
    {
        public ReportCommand Command { get; set; }
        public GallerySettings Gallery { get; } = new GallerySettings();
    }

    public class GallerySettings
    {
        public GalleryAppearances Appearance { get; } = new GalleryAppearances();
        public int ColumnCount { get; set; }
        public int DistanceBetweenItems { get; set; }
        public System.Drawing.Size ImageSize { get; set; }
        public object ItemCheckMode { get; set; }
        public object ScaleImages { get; set; }
        public bool ShowItemText { get; set; }
    }

    public class GalleryAppearances { public StateAppearances ItemCaptionAppearance { get; } = new StateAppearances(); }

    public class StateAppearances
    {
        public DevExpress.Utils.AppearanceObject Normal { get; } = new DevExpress.Utils.AppearanceObject();
        public DevExpress.Utils.AppearanceObject Hovered { get; } = new DevExpress.Utils.AppearanceObject();
        public DevExpress.Utils.AppearanceObject Pressed { get; } = new DevExpress.Utils.AppearanceObject();
        public DevExpress.Utils.AppearanceObject Disabled { get; } = new DevExpress.Utils.AppearanceObject();
    }

    public enum CommandVisibility { None = 0 }

    public class DesignControlContainer : System.Windows.Forms.Control
    {
        public DesignControlContainer() { }
    }

    public enum DesignDockPanelType {  }

    public class DesignRepositoryItemComboBox : DevExpress.XtraEditors.Repository.RepositoryItemComboBox { }

    public class DesignerLoadedEventArgs : System.EventArgs
    {
        public DesignerLoadedEventArgs() { }
    }

    public class ErrorListDockPanel : DevExpress.XtraBars.Docking.DockPanel { }

    public class FieldListDockPanel : DevExpress.XtraBars.Docking.DockPanel { }

    public class GroupAndSortDockPanel : DevExpress.XtraBars.Docking.DockPanel { }

    public class PropertyGridDockPanel : DevExpress.XtraBars.Docking.DockPanel { }

    public class RecentlyUsedItemsComboBox : DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    {
        public DevExpress.Utils.AppearanceObject AppearanceDropDown { get; } = new DevExpress.Utils.AppearanceObject();
    }

    public enum ReportCommand { AddChartDataSource = 0, AddChartImageAnnotation = 1, AddChartTextAnnotation = 2, AddFieldToHeaders = 3, AddSparklineDataSource = 4, AlignBottom = 5, AlignHorizontalCenters = 6, AlignLeft = 7, AlignRight = 8, AlignToGrid = 9, AlignTop = 10, AlignVerticalCenters = 11, AutoWidth = 12, BackColor = 13, BarModuleAuto = 14, BestFit = 15, BorderColor = 16, BorderDashStyle = 17, BorderWidth = 18, BringToFront = 19, CanGrow = 20, CanShrink = 21, CanWordWrap = 22, CellAutoHeight = 23, CellAutoWidth = 24, CellDelete = 25, CenterHorizontally = 26, CenterVertically = 27, ChartPalette = 28, ChartRemoveSeries = 29, ChartSelectedExportedControl = 30, ChartSelectedExportedControlEvent = 31, ChartSeriesAreaDropDownGroup = 32, ChartSeriesBarDropDownGroup = 33, ChartSeriesLineDropDownGroup = 34, ChartSeriesOtherDropDownGroup = 35, ChartSeriesPieAndDoughnutDropDownGroup = 36, ChartSeriesRadarAndPolarDropDownGroup = 37, ChartSeriesRangeDropDownGroup = 38, Close = 39, CollapseAllBands = 40, ColumnDelete = 41, ColumnInsertLeft = 42, ColumnInsertRight = 43, ColumnSelection = 44, Copy = 45, CustomizeChart = 46, Cut = 47, Exit = 48, ExpandAllBands = 49, FillPathGradientDialog = 50, FitBoundsToContainer = 51, FontBold = 52, FontItalic = 53, FontStrikeout = 54, FontUnderline = 55, ForeColor = 56, FormatPainter = 57, GaugeThemeFlatDark = 58, GaugeThemeFlatLight = 59, HorizSpaceConcatenate = 60, HorizSpaceDecrease = 61, HorizSpaceIncrease = 62, HorizSpaceMakeEqual = 63, ImageStretch = 64, JustifyCenter = 65, JustifyJustify = 66, JustifyLeft = 67, JustifyRight = 68, Landscape = 69, LoadXMLDialog = 70, MarginsCommand = 71, NewReport = 72, NewReportWizard = 73, OpenFile = 74, PageColor = 75, PaperKind = 76, Paste = 77, PivotGridDataSoruceDesigner = 78, PivotGridDataSourceWizard = 79, PivotGridPrintColumnHeaders = 80, PivotGridPrintColumnRepeatHeader = 81, PivotGridPrintDataHeaders = 82, PivotGridPrintHLines = 83, PivotGridPrintRowHeaders = 84, PivotGridPrintRowRepeatHeader = 85, PivotGridPrintVLines = 86, PivotGridRemoveField = 87, Redo = 88, RemoveChartAnnotation = 89, RowDelete = 90, RowInsertAbove = 91, RowInsertBelow = 92, RowSelection = 93, SaveAll = 94, SaveFile = 95, SaveFileAs = 96, SaveXMLDialog = 97, SelectGaugeStyle = 98, SelectSparklineStyle = 99, SendToBack = 100, SetBorderBottom = 101, SetBorderRight = 102, SetLocalizableComponentCulture = 103, ShowDesignerTab = 104, ShowExportWarnings = 105, ShowGrid = 106, ShowKeyDataText = 107, ShowLocalizableProperties = 108, ShowMarginsWarning = 109, ShowPageSettings = 110, ShowPreviewTab = 111, ShowScriptsTab = 112, ShowWatermark = 113, SizeToControl = 114, SizeToControlHeight = 115, SizeToControlWidth = 116, SizeToGrid = 117, TableCellHeight = 118, TableCellHorizontalSpacing = 119, TableCellVerticalSpacing = 120, TableCellWidth = 121, TableColumnsDistributeEvenly = 122, TableDelete = 123, TableMergeCells = 124, TableRowsDistributeEvenly = 125, TableSelection = 126, TableSplitCells = 127, TableStyle = 128, TextOrientation = 129, ToggleSnapLines = 130, ToggleSnapToGrid = 131, Undo = 132, ValidateScripts = 133, VertSpaceConcatenate = 134, VertSpaceDecrease = 135, VertSpaceIncrease = 136, VertSpaceMakeEqual = 137, Watermark = 138, ZoomCommand = 139, ZoomIn = 142, ZoomOut = 140, ZoomToPercent = 141 }

    public class ReportExplorerDockPanel : DevExpress.XtraBars.Docking.DockPanel { }

    public class ReportGalleryDockPanel : DevExpress.XtraBars.Docking.DockPanel { }

    public enum ReportState { None = 0, Opened = 1, Changed = 2, Saved = 3 }

    public class ReportStateEventArgs : System.EventArgs
    {
        public ReportStateEventArgs() { }
    }

    public class XRBarCodeRibbonPageCategory : DevExpress.XtraBars.Ribbon.RibbonPageCategory
    {
        public XRBarCodeRibbonPageCategory() { }
    }

    public class XRBarcodeDesignContextRibbonPage : DevExpress.XtraBars.Ribbon.RibbonPage
    {
        public XRBarcodeDesignContextRibbonPage() { }
    }

    public class XRCharacterCombDesignContextRibbonPage : DevExpress.XtraBars.Ribbon.RibbonPage
    {
        public XRCharacterCombDesignContextRibbonPage() { }
    }

    public class XRCharacterCombRibbonPageCategory : DevExpress.XtraBars.Ribbon.RibbonPageCategory
    {
        public XRCharacterCombRibbonPageCategory() { }
    }

    public class XRChartDesignContextRibbonPage : DevExpress.XtraBars.Ribbon.RibbonPage
    {
        public XRChartDesignContextRibbonPage() { }
    }

    public class XRChartRibbonPageCategory : DevExpress.XtraBars.Ribbon.RibbonPageCategory
    {
        public XRChartRibbonPageCategory() { }
    }

    public class XRDesignBarButtonGroup : DevExpress.XtraBars.BarButtonGroup { }

    /// <summary>Holds the designer's dock panels; they stay hidden (the layout is not edited here).</summary>
    public class XRDesignDockManager : System.ComponentModel.Component, System.ComponentModel.ISupportInitialize
    {
        public XRDesignDockManager() { }
        public XRDesignDockManager(System.ComponentModel.IContainer container) : this() { container?.Add(this); }
        public virtual void BeginInit() { }
        public virtual void EndInit() { }
        public object Form { get; set; }
        public System.Collections.Generic.List<DevExpress.XtraBars.Docking.DockPanel> HiddenPanels { get; } = new System.Collections.Generic.List<DevExpress.XtraBars.Docking.DockPanel>();
        public object ImageStream { get; set; }
        /// <summary>
        /// Both arguments are ignored here, whereas DevExpress shows or hides the named dock panel.
        /// </summary>
        public void SetWindowVisibility(DesignDockPanelType panel, bool visible) { }
        public System.Collections.Generic.List<string> TopZIndexControls { get; } = new System.Collections.Generic.List<string>();
    }

    /// <summary>Opens each report in a child window of Form (an MDI parent) that shows its preview.</summary>
    public class XRDesignMdiController : System.ComponentModel.Component, System.ComponentModel.ISupportInitialize
    {
        public XRDesignMdiController() { }
        public XRDesignMdiController(System.ComponentModel.IContainer container) : this() { container?.Add(this); }
        public virtual void BeginInit() { }
        public virtual void EndInit() { }
        System.Windows.Forms.Form form;
        public XRDesignPanel ActiveDesignPanel { get; set; }
        /// <summary>
        /// AnyDocumentActivated is never raised in this stub, since activating a child window only
        /// sets ActiveDesignPanel; DevExpress raises it when a designer document becomes active.
        /// </summary>
        public event System.EventHandler<DevExpress.XtraBars.Docking2010.Views.DocumentEventArgs> AnyDocumentActivated;
        public object ContainerControl { get; set; }
        public WizardSettings DataSourceWizardSettings { get; } = new WizardSettings();
        public System.Collections.Generic.List<XRDesignPanelListener> DesignPanelListeners { get; } = new System.Collections.Generic.List<XRDesignPanelListener>();
        public event System.EventHandler<DesignerLoadedEventArgs> DesignPanelLoaded;
        /// <summary>The form becomes an MDI parent whose children are shown as tabs.</summary>
        public System.Windows.Forms.Form Form
        {
            get { return form; }
            set
            {
                form = value;
                value.IsMdiContainer = true;
                XtraTabbedMdiManager = new DevExpress.XtraTabbedMdi.XtraTabbedMdiManager { MdiParent = value };
            }
        }
        public DevExpress.XtraTabbedMdi.XtraTabbedMdiManager XtraTabbedMdiManager { get; private set; }
        /// <summary>
        /// Both SetCommandVisibility overloads do nothing here and every command item stays as it
        /// is, whereas DevExpress hides or shows the command's items in the designer.
        /// </summary>
        public void SetCommandVisibility(ReportCommand command, CommandVisibility visibility) { }
        public void SetCommandVisibility(ReportCommand[] commands, CommandVisibility visibility) { }

        public void OpenReport(DevExpress.XtraReports.UI.XtraReport report)
        {
            var child = new Native.XRDesignPanelForm();
            child.DesignPanel.Report = report;
            child.Text = report.DisplayName;
            if (Form is System.Windows.Forms.Form parent && parent.IsMdiContainer) child.MdiParent = parent;
            child.Activated += (s, e) => ActiveDesignPanel = child.DesignPanel;
            ActiveDesignPanel = child.DesignPanel;
            DesignPanelLoaded?.Invoke(child.DesignPanel, new DesignerLoadedEventArgs());
            child.Show();
        }
    }

    public class WizardSettings
    {
        public object AvailableDataSourceTypes { get; set; }
        public SqlWizardSettings SqlWizardSettings { get; } = new SqlWizardSettings();
    }

    public class SqlWizardSettings
    {
        public object AvailableDataProviders { get; set; }
        public int? DbCommandTimeout { get; set; }
        public bool EnableCustomSql { get; set; }
    }

    /// <summary>Shows its report's pages (the layout itself is not edited here).</summary>
    public class XRDesignPanel : DevExpress.XtraPrinting.Preview.DocumentViewer
    {
        DevExpress.XtraReports.UI.XtraReport report;
        ReportState state;
        readonly ChangeService changes = new ChangeService();
        /// <summary>
        /// Only the change service is served, and any other type gives null; DevExpress's design
        /// panel also serves its designer services, such as IDesignerHost, once a report is loaded.
        /// </summary>
        public T GetService<T>() where T : class { return changes as T; }
        public new object GetService(System.Type type) { return type.IsInstanceOfType(changes) ? changes : null; }
        public DevExpress.XtraReports.UI.XtraReport Report
        {
            get { return report; }
            set { report = value; DocumentSource = value; value?.CreateDocument(); }
        }
        public ReportState ReportState
        {
            get { return state; }
            set { state = value; ReportStateChanged?.Invoke(this, new ReportStateEventArgs()); }
        }
        public event System.EventHandler<ReportStateEventArgs> ReportStateChanged;

        class ChangeService : System.ComponentModel.Design.IComponentChangeService
        {
            public event System.ComponentModel.Design.ComponentEventHandler ComponentAdded, ComponentAdding, ComponentRemoved, ComponentRemoving;
            public event System.ComponentModel.Design.ComponentChangedEventHandler ComponentChanged;
            public event System.ComponentModel.Design.ComponentChangingEventHandler ComponentChanging;
            public event System.ComponentModel.Design.ComponentRenameEventHandler ComponentRename;
            /// <summary>
            /// OnComponentChanged and OnComponentChanging raise nothing here, and no event of this
            /// service is ever raised; a designer's IComponentChangeService raises ComponentChanged
            /// and ComponentChanging for these calls.
            /// </summary>
            public void OnComponentChanged(object component, System.ComponentModel.MemberDescriptor member, object oldValue, object newValue) { }
            public void OnComponentChanging(object component, System.ComponentModel.MemberDescriptor member) { }
        }
    }

    public class XRDesignPanelListener
    {
        public XRDesignPanelListener() { }
        public object DesignControl { get; set; }
    }

    public class XRDesignRibbonController : System.ComponentModel.Component, System.ComponentModel.ISupportInitialize
    {
        public XRDesignRibbonController() { }
        public XRDesignRibbonController(object arg0, params object[] args) : this() { }
        public virtual void BeginInit() { }
        public virtual void EndInit() { }
        /// <summary>
        /// RibbonControl, RibbonStatusBar, XRDesignDockManager and XRDesignPanel are kept but never
        /// read, so no ribbon is built; DevExpress's controller fills the ribbon with the
        /// designer's pages and commands.
        /// </summary>
        public object RibbonControl { get; set; }
        public object RibbonStatusBar { get; set; }
        public object XRDesignDockManager { get; set; }
        public object XRDesignPanel { get; set; }
    }

    public class XRDesignRibbonPageGroup : DevExpress.XtraBars.Ribbon.RibbonPageGroup
    {
        public object Kind { get; set; }
    }

    public enum XRDesignRibbonPageGroupKind { Appearance = 0, Arrangement = 1, BandOrder = 2, BarCodeOptions = 3, BarCodeSymbology = 4, BindingExpression = 5, Borders = 6, ChartAnnotations = 7, ChartAppearance = 8, ChartLayout = 9, ChartSeries = 10, Clipboard = 11, Controls = 12, Data = 13, Edit = 14, EditFormat = 15, Font = 16, GaugeAppearance = 17, Layout = 18, Localization = 19, Navigation = 20, Options = 21, Page = 22, Paragraph = 23, PivotGridFieldList = 24, PivotGridOptions = 25, Report = 26, RichTextDesign = 27, ShowHide = 28, Styles = 29, TableDeletion = 30, TableDistribution = 31, TableInsertion = 32, TableMerge = 33, TextBehavior = 34, View = 35, Zoom = 36 }

    public class XRGaugeDesignContextRibbonPage : DevExpress.XtraBars.Ribbon.RibbonPage
    {
        public XRGaugeDesignContextRibbonPage() { }
    }

    public class XRGaugeRibbonPageCategory : DevExpress.XtraBars.Ribbon.RibbonPageCategory
    {
        public XRGaugeRibbonPageCategory() { }
    }

    public class XRHomeRibbonPage : DevExpress.XtraBars.Ribbon.RibbonPage
    {
        public XRHomeRibbonPage() { }
    }

    public class XRLabelRibbonPageCategory : DevExpress.XtraBars.Ribbon.RibbonPageCategory
    {
        public XRLabelRibbonPageCategory() { }
    }

    public class XRLabelTextContextRibbonPage : DevExpress.XtraBars.Ribbon.RibbonPage
    {
        public XRLabelTextContextRibbonPage() { }
    }

    public class XRLayoutRibbonPage : DevExpress.XtraBars.Ribbon.RibbonPage { }

    public class XRPageRibbonPage : DevExpress.XtraBars.Ribbon.RibbonPage { }

    public class XRPivotGridDesignContextRibbonPage : DevExpress.XtraBars.Ribbon.RibbonPage
    {
        public XRPivotGridDesignContextRibbonPage() { }
    }

    public class XRPivotGridRibbonPageCategory : DevExpress.XtraBars.Ribbon.RibbonPageCategory
    {
        public XRPivotGridRibbonPageCategory() { }
    }

    public class XRScriptsRibbonPage : DevExpress.XtraBars.Ribbon.RibbonPage { }

    public class XRShapeDesignContextRibbonPage : DevExpress.XtraBars.Ribbon.RibbonPage
    {
        public XRShapeDesignContextRibbonPage() { }
    }

    public class XRShapeRibbonPageCategory : DevExpress.XtraBars.Ribbon.RibbonPageCategory
    {
        public XRShapeRibbonPageCategory() { }
    }

    public class XRSparklineDesignContextRibbonPage : DevExpress.XtraBars.Ribbon.RibbonPage
    {
        public XRSparklineDesignContextRibbonPage() { }
    }

    public class XRSparklineRibbonPageCategory : DevExpress.XtraBars.Ribbon.RibbonPageCategory
    {
        public XRSparklineRibbonPageCategory() { }
    }

    public class XRTableDesignContextRibbonPage : DevExpress.XtraBars.Ribbon.RibbonPage
    {
        public XRTableDesignContextRibbonPage() { }
    }

    public class XRTableRibbonPageCategory : DevExpress.XtraBars.Ribbon.RibbonPageCategory
    {
        public XRTableRibbonPageCategory() { }
    }

    public class XRToolBoxPanel : System.Windows.Forms.Control
    {
        public XRToolBoxPanel() { }
    }

    public class XRViewRibbonPage : DevExpress.XtraBars.Ribbon.RibbonPage { }
}
