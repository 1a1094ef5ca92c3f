// Stand-in for the DevExpress WinForms suite (not to be had here); laid from the compile-only skeleton.
namespace DevExpress.XtraBars
{
    public class Bar : System.ComponentModel.Component
    {
        public Bar() { }
        public object BarName { get; set; }
        public object CanDockStyle { get; set; }
        public object DockCol { get; set; }
        public object DockRow { get; set; }
        public object DockStyle { get; set; }
        public object FloatLocation { get; set; }
        public object LinksPersistInfo { get; set; }
        public object OptionsBar { get; set; }
        public object StandaloneBarDockControl { get; set; }
        public object Text { get; set; }
    }

    public class BarButtonGroup : DevExpress.XtraBars.BarItem
    {
        public BarButtonGroup() { }
        public object Caption { get; set; }
        public object Id { get; set; }
        public object Name { get; set; }
    }

    public class BarButtonItem : DevExpress.XtraBars.BarItem
    {
        public BarButtonItem() { }
        public BarButtonItem(object arg0, params object[] args) : this() { }
        public object Alignment { get; set; }
        public object ButtonStyle { get; set; }
        public object Caption { get; set; }
        public object Enabled { get; set; }
        public object Hint { get; set; }
        public object Id { get; set; }
        public object ImageOptions { get; set; }
        public object ImageUri { get; set; }
        public event System.EventHandler<DevExpress.XtraBars.ItemClickEventArgs> ItemClick;
        public object ItemShortcut { get; set; }
        public object Name { get; set; }
        public object PaintStyle { get; set; }
        public object ShortcutKeyDisplayString { get; set; }
        public object ShowItemShortcut { get; set; }
        public object Size { get; set; }
        public object Tag { get; set; }
        public object Visibility { get; set; }
    }

    public enum BarButtonStyle { Check = 0, DropDown = 1 }

    public enum BarCanDockStyle { Bottom = 0, Standalone = 1 }

    public class BarCheckItem : DevExpress.XtraBars.BarItem
    {
        public BarCheckItem() { }
        public object BindableChecked { get; set; }
        public object Caption { get; set; }
        public object CheckBoxVisibility { get; set; }
        public object Checked { get; set; }
        public event System.EventHandler<DevExpress.XtraBars.ItemClickEventArgs> CheckedChanged;
        public object Id { get; set; }
        public event System.EventHandler<DevExpress.XtraBars.ItemClickEventArgs> ItemClick;
        public object ItemShortcut { get; set; }
        public object Name { get; set; }
        public object ShortcutKeyDisplayString { get; set; }
        public object ShowItemShortcut { get; set; }
    }

    public class BarDockControl : System.Windows.Forms.Control
    {
        public BarDockControl() { }
        public object Manager { get; set; }
    }

    public enum BarDockStyle { Bottom = 0, Standalone = 1, Top = 2 }

    public class BarEditItem : DevExpress.XtraBars.BarItem
    {
        public BarEditItem() { }
        public object AutoFillWidthInMenu { get; set; }
        public object Caption { get; set; }
        public object CaptionToEditorIndent { get; set; }
        public object Edit { get; set; }
        public object EditHeight { get; set; }
        public object EditValue { get; set; }
        public event System.EventHandler EditValueChanged;
        public object EditWidth { get; set; }
        public object Id { get; set; }
        public event System.EventHandler<DevExpress.XtraBars.ItemClickEventArgs> ItemClick;
        public object Name { get; set; }
        public object SuperTip { get; set; }
    }

    public class BarHeaderItem : DevExpress.XtraBars.BarItem
    {
        public BarHeaderItem() { }
        public object Caption { get; set; }
        public object Id { get; set; }
        public object Name { get; set; }
    }

    public class BarItem : System.ComponentModel.Component
    {
        public BarItem() { }
        public object Alignment { get; set; }
        public object Caption { get; set; }
        public object Enabled { get; set; }
        public object Id { get; set; }
        public object Name { get; set; }
        public object PaintStyle { get; set; }
        public object Tag { get; set; }
        public object Visibility { get; set; }
    }

    public enum BarItemLinkAlignment { Far = 0, Right = 1 }

    public class BarItemLinkCollection
    {
        public BarItemLinkCollection() { }
        public object Add(params object[] args) { return null; }
    }

    public enum BarItemPaintStyle { CaptionGlyph = 0, Standard = 1 }

    public enum BarItemVisibility { Always = 0, Never = 1, OnlyInCustomizing = 2 }

    public class BarLinkContainerItem : DevExpress.XtraBars.BarItem
    {
        public BarLinkContainerItem() { }
        public object Caption { get; set; }
        public object Id { get; set; }
        public object Name { get; set; }
    }

    public enum BarLinkUserDefines { KeyTip = 0, Width = 1 }

    public class BarManager : System.ComponentModel.Component, System.ComponentModel.ISupportInitialize
    {
        public BarManager() { }
        public BarManager(object arg0, params object[] args) : this() { }
        public virtual void BeginInit() { }
        public virtual void EndInit() { }
        public object Bars { get; set; }
        public object DockControls { get; set; }
        public object Form { get; set; }
        public event System.EventHandler<DevExpress.XtraBars.ItemClickEventArgs> ItemClick;
        public object Items { get; set; }
        public object MainMenu { get; set; }
        public object MaxItemId { get; set; }
        public object SetPopupContextMenu(params object[] args) { return null; }
        public object StatusBar { get; set; }
    }

    public class BarShortcut
    {
        public BarShortcut() { }
        public BarShortcut(object arg0, params object[] args) : this() { }
    }

    public class BarStaticItem : DevExpress.XtraBars.BarItem
    {
        public BarStaticItem() { }
        public object AutoSize { get; set; }
        public object Caption { get; set; }
        public object Id { get; set; }
        public event System.EventHandler<DevExpress.XtraBars.ItemClickEventArgs> ItemClick;
        public object Name { get; set; }
        public object Visibility { get; set; }
    }

    public enum BarStaticItemSize { None = 0 }

    public class BarSubItem : DevExpress.XtraBars.BarItem
    {
        public BarSubItem() { }
        public object Caption { get; set; }
        public object Id { get; set; }
        public object ImageOptions { get; set; }
        public event System.EventHandler<DevExpress.XtraBars.ItemClickEventArgs> ItemClick;
        public object LinksPersistInfo { get; set; }
        public object Name { get; set; }
        public object Visibility { get; set; }
    }

    public class BarToggleSwitchItem : DevExpress.XtraBars.BarItem
    {
        public BarToggleSwitchItem() { }
        public object Caption { get; set; }
        public object Id { get; set; }
        public object Name { get; set; }
    }

    public enum CheckBoxVisibility { BeforeText = 0 }

    public class ItemClickEventArgs : System.EventArgs
    {
        public ItemClickEventArgs() { }
        public object Item { get; set; }
    }

    public class LinkPersistInfo
    {
        public LinkPersistInfo() { }
        public LinkPersistInfo(object arg0, params object[] args) : this() { }
    }

    public enum MenuDrawMode { LargeImagesText = 0 }

    public class PopupControlContainer : System.Windows.Forms.Panel, System.ComponentModel.ISupportInitialize
    {
        public PopupControlContainer() { }
        public PopupControlContainer(object arg0, params object[] args) : this() { }
        public virtual void BeginInit() { }
        public virtual void EndInit() { }
        public event System.EventHandler<System.ComponentModel.CancelEventArgs> BeforePopup;
        public object HidePopup(params object[] args) { return null; }
        public object Manager { get; set; }
    }

    public class PopupMenu : System.ComponentModel.Component, System.ComponentModel.ISupportInitialize
    {
        public PopupMenu() { }
        public PopupMenu(object arg0, params object[] args) : this() { }
        public virtual void BeginInit() { }
        public virtual void EndInit() { }
        public object AddItem(params object[] args) { return null; }
        public object ItemLinks { get; set; }
        public object LinksPersistInfo { get; set; }
        public object Manager { get; set; }
        public object Name { get; set; }
        public object Ribbon { get; set; }
        public object Tag { get; set; }
    }

    public class SkinBarSubItem : DevExpress.XtraBars.BarSubItem
    {
        public SkinBarSubItem() { }
        public object AllowSerializeChildren { get; set; }
        public object Caption { get; set; }
        public object Id { get; set; }
        public object ItemLinks(params object[] args) { return null; }
        public object Name { get; set; }
    }

    public class SkinPaletteDropDownButtonItem : DevExpress.XtraBars.BarButtonItem
    {
        public SkinPaletteDropDownButtonItem() { }
        public object Enabled { get; set; }
        public object Id { get; set; }
        public object Name { get; set; }
    }

    public class SkinPaletteRibbonGalleryBarItem : DevExpress.XtraBars.BarItem
    {
        public SkinPaletteRibbonGalleryBarItem() { }
        public object Caption { get; set; }
        public object Id { get; set; }
        public object Name { get; set; }
    }

    public class StandaloneBarDockControl : System.Windows.Forms.Control
    {
        public StandaloneBarDockControl() { }
        public object Manager { get; set; }
    }
}
