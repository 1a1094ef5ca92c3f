// Stand-in for the DevExpress WinForms suite (not to be had here); laid from the compile-only skeleton.
namespace DevExpress.XtraBars.Ribbon
{
    public class ApplicationMenu : System.ComponentModel.Component, System.ComponentModel.ISupportInitialize
    {
        public ApplicationMenu() { }
        public ApplicationMenu(object arg0, params object[] args) : this() { }
        public virtual void BeginInit() { }
        public virtual void EndInit() { }
        public object ItemLinks { get; set; }
        public object MenuDrawMode { get; set; }
        public object Name { get; set; }
        public object Ribbon { get; set; }
    }

    public class Gallery
    {
        public Gallery() { }
        public static object ItemCheckMode { get; set; }
    }

    public class RibbonControl : System.Windows.Forms.Control, System.ComponentModel.ISupportInitialize
    {
        public RibbonControl() { }
        public virtual void BeginInit() { }
        public virtual void EndInit() { }
        public object ApplicationButtonAccessibleName { get; set; }
        public object ApplicationButtonDropDownControl { get; set; }
        public object ApplicationButtonText { get; set; }
        public object AutoHideEmptyItems { get; set; }
        public object AutoSizeItems { get; set; }
        public object ExpandCollapseItem { get; set; }
        public object Items { get; set; }
        public object MaxItemId { get; set; }
        public object OptionsExpandCollapseMenu { get; set; }
        public object PageCategories { get; set; }
        public object PageHeaderItemLinks { get; set; }
        public object Pages { get; set; }
        public object QuickToolbarItemLinks { get; set; }
        public object RepositoryItems { get; set; }
        public object RibbonStyle { get; set; }
        public event System.EventHandler<DevExpress.XtraBars.Ribbon.RibbonStyleChangedEventArgs> RibbonStyleChanged;
        public object ShowApplicationButton { get; set; }
        public object ShowItemCaptionsInPageHeader { get; set; }
        public object StatusBar { get; set; }
        public object ToolbarLocation { get; set; }
        public object TransparentEditorsMode { get; set; }
    }

    public enum RibbonControlStyle { Default = 0, MacOffice = 1, Office2007 = 2, Office2010 = 3, Office2013 = 4, Office2019 = 5, Office365 = 6, OfficeUniversal = 7 }

    public class RibbonForm : DevExpress.XtraEditors.XtraForm
    {
        public RibbonForm() { }
        public object Appearance { get; set; }
        public object IconOptions { get; set; }
        public object LookAndFeel { get; set; }
        public object Ribbon { get; set; }
    }

    public enum RibbonItemStyles { SmallWithText = 0 }

    public class RibbonPage : System.ComponentModel.Component
    {
        public RibbonPage() { }
        public object Groups { get; set; }
        public object Name { get; set; }
        public object Text { get; set; }
        public object Visible { get; set; }
    }

    public class RibbonPageCategory : System.ComponentModel.Component
    {
        public RibbonPageCategory() { }
        public object Appearance { get; set; }
        public object AutoStretchPageHeaders { get; set; }
        public object Name { get; set; }
        public object Pages { get; set; }
        public object Text { get; set; }
        public object Visible { get; set; }
    }

    public class RibbonPageGroup : System.ComponentModel.Component
    {
        public RibbonPageGroup() { }
        public object Alignment { get; set; }
        public object AllowTextClipping { get; set; }
        public object CaptionButtonVisible { get; set; }
        public object Enabled { get; set; }
        public object ItemLinks { get; set; }
        public object ItemsLayout { get; set; }
        public object Name { get; set; }
        public object Text { get; set; }
    }

    public enum RibbonPageGroupAlignment { Far = 0 }

    public enum RibbonPageGroupItemsLayout { Flow = 0, OneRow = 1, TwoRows = 2 }

    public enum RibbonQuickAccessToolbarLocation { Hidden = 0 }

    public class RibbonStatusBar : System.Windows.Forms.Control
    {
        public RibbonStatusBar() { }
        public object ItemLinks { get; set; }
        public object Ribbon { get; set; }
    }

    public class RibbonStyleChangedEventArgs : System.EventArgs
    {
        public RibbonStyleChangedEventArgs() { }
    }
}
