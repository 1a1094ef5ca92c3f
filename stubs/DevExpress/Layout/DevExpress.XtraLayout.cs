// Stand-in for the DevExpress WinForms suite (not to be had here); laid from the compile-only skeleton.
namespace DevExpress.XtraLayout
{
    public class BaseLayoutItem : System.ComponentModel.Component
    {
        public BaseLayoutItem() { }
        public object Parent { get; set; }
    }

    public class ColumnDefinition
    {
        public ColumnDefinition() { }
        public ColumnDefinition(object arg0, params object[] args) : this() { }
        public object SizeType { get; set; }
        public object Width { get; set; }
    }

    public class EmptySpaceItem : DevExpress.XtraLayout.BaseLayoutItem, System.ComponentModel.ISupportInitialize
    {
        public EmptySpaceItem() { }
        public EmptySpaceItem(object arg0, params object[] args) : this() { }
        public virtual void BeginInit() { }
        public virtual void EndInit() { }
        public object AllowHotTrack { get; set; }
        public object Location { get; set; }
        public object Name { get; set; }
        public object OptionsTableLayoutItem { get; set; }
        public object Size { get; set; }
        public object TextSize { get; set; }
    }

    public enum ItemDragDropMode { AllowDragAndAllowDrop = 0 }

    public class LayoutControl : System.Windows.Forms.Panel, System.ComponentModel.ISupportInitialize
    {
        public LayoutControl() { }
        public virtual void BeginInit() { }
        public virtual void EndInit() { }
        public object AddItem(params object[] args) { return null; }
        public object BeginUpdate(params object[] args) { return null; }
        public object Clear(params object[] args) { return null; }
        public object EndUpdate(params object[] args) { return null; }
        public object FocusHelper { get; set; }
        public object GetControlByName(params object[] args) { return null; }
        public event System.EventHandler<DevExpress.XtraLayout.Utils.LayoutGroupEventArgs> GroupExpandChanged;
        public object HiddenItems { get; set; }
        public object Items { get; set; }
        public object LayoutChanged(params object[] args) { return null; }
        public object OptionsCustomizationForm { get; set; }
        public object OptionsFocus { get; set; }
        public object RestoreLayoutFromXml(params object[] args) { return null; }
        public object Root { get; set; }
        public object SaveLayoutToXml(params object[] args) { return null; }
        public object ShowCustomizationForm(params object[] args) { return null; }
    }

    public class LayoutControlGroup : DevExpress.XtraLayout.LayoutGroup, System.ComponentModel.ISupportInitialize
    {
        public LayoutControlGroup() { }
        public LayoutControlGroup(object arg0, params object[] args) : this() { }
        public virtual void BeginInit() { }
        public virtual void EndInit() { }
        public object Add(params object[] args) { return null; }
        public object AddItem(params object[] args) { return null; }
        public object AllowHtmlStringInCaption { get; set; }
        public object AppearanceGroup { get; set; }
        public object AppearanceItemCaption { get; set; }
        public object BeginInit(params object[] args) { return null; }
        public object BeginUpdate(params object[] args) { return null; }
        public object Clear(params object[] args) { return null; }
        public event System.EventHandler<DevExpress.XtraBars.Docking2010.BaseButtonEventArgs> CustomButtonChecked;
        public event System.EventHandler<DevExpress.XtraBars.Docking2010.BaseButtonEventArgs> CustomButtonClick;
        public event System.EventHandler<DevExpress.XtraBars.Docking2010.BaseButtonEventArgs> CustomButtonUnchecked;
        public object CustomHeaderButtons(params object[] args) { return null; }
        public object CustomizationFormText { get; set; }
        public object DefaultLayoutType { get; set; }
        public object Enabled { get; set; }
        public object EnableIndentsWithoutBorders { get; set; }
        public object EndInit(params object[] args) { return null; }
        public object EndUpdate(params object[] args) { return null; }
        public object ExpandButtonMode { get; set; }
        public object ExpandButtonVisible { get; set; }
        public object Expanded { get; set; }
        public object ExpandOnDoubleClick { get; set; }
        public object GroupBordersVisible { get; set; }
        public object HeaderButtonsLocation { get; set; }
        public object HideToCustomization(params object[] args) { return null; }
        public object Items(params object[] args) { return null; }
        public object LayoutMode { get; set; }
        public object Location { get; set; }
        public object Move(params object[] args) { return null; }
        public object Name { get; set; }
        public object OptionsItemText { get; set; }
        public object OptionsTableLayoutGroup { get; set; }
        public object Padding { get; set; }
        public object Parent { get; set; }
        public object RestoreFromCustomization(params object[] args) { return null; }
        public event System.EventHandler Showing;
        public object Size { get; set; }
        public object Text { get; set; }
        public object TextLocation { get; set; }
        public object TextVisible { get; set; }
        public object Visibility { get; set; }
    }

    public class LayoutControlItem : DevExpress.XtraLayout.BaseLayoutItem, System.ComponentModel.ISupportInitialize
    {
        public LayoutControlItem() { }
        public LayoutControlItem(object arg0, params object[] args) : this() { }
        public virtual void BeginInit() { }
        public virtual void EndInit() { }
        public object AllowHide { get; set; }
        public object AppearanceItemCaption { get; set; }
        public object AppearanceItemCaptionDisabled { get; set; }
        public object BeginInit(params object[] args) { return null; }
        public event System.EventHandler Click;
        public object Control { get; set; }
        public object ControlAlignment { get; set; }
        public object CustomizationFormText { get; set; }
        public object Enabled { get; set; }
        public object EndInit(params object[] args) { return null; }
        public object Height { get; set; }
        public object HideToCustomization(params object[] args) { return null; }
        public object Location { get; set; }
        public object MaxSize { get; set; }
        public object MinSize { get; set; }
        public object Name { get; set; }
        public object OptionsCustomization { get; set; }
        public object OptionsTableLayoutItem { get; set; }
        public object RestoreFromCustomization(params object[] args) { return null; }
        public object Size { get; set; }
        public object SizeConstraintsType { get; set; }
        public object Tag { get; set; }
        public object Text { get; set; }
        public object TextAlignMode { get; set; }
        public object TextLocation { get; set; }
        public object TextSize { get; set; }
        public object TextToControlDistance { get; set; }
        public object TextVisible { get; set; }
        public object Visibility { get; set; }
        public object Visible { get; set; }
        public object X { get; set; }
        public object Y { get; set; }
    }

    public class LayoutGroup : DevExpress.XtraLayout.BaseLayoutItem
    {
        public LayoutGroup() { }
        public object CustomHeaderButtons(params object[] args) { return null; }
        public object Name { get; set; }
    }

    public class LayoutTabPageChangedEventArgs : System.EventArgs
    {
        public LayoutTabPageChangedEventArgs() { }
    }

    public enum MoveFocusDirection { AcrossGroupsThenDown = 0, AcrossThenDown = 1 }

    public class OptionsFocus
    {
        public OptionsFocus() { }
        public OptionsFocus(object arg0, params object[] args) : this() { }
    }

    public class RowDefinition
    {
        public RowDefinition() { }
        public RowDefinition(object arg0, params object[] args) : this() { }
        public object Height { get; set; }
        public object SizeType { get; set; }
    }

    public enum SimpleLabelAutoSizeMode { Both = 0 }

    public class SimpleLabelItem : DevExpress.XtraLayout.BaseLayoutItem, System.ComponentModel.ISupportInitialize
    {
        public SimpleLabelItem() { }
        public virtual void BeginInit() { }
        public virtual void EndInit() { }
        public object AppearanceItemCaption { get; set; }
        public object AutoSizeMode { get; set; }
        public object Location { get; set; }
        public object MaxSize { get; set; }
        public object MinSize { get; set; }
        public object Name { get; set; }
        public object OptionsPrint { get; set; }
        public object Size { get; set; }
        public object SizeConstraintsType { get; set; }
        public object Tag { get; set; }
        public object Text { get; set; }
        public object TextAlignMode { get; set; }
        public object TextSize { get; set; }
        public object Visibility { get; set; }
    }

    public enum SizeConstraintsType { Custom = 0 }

    public class TabbedControlGroup : DevExpress.XtraLayout.LayoutGroup, System.ComponentModel.ISupportInitialize
    {
        public TabbedControlGroup() { }
        public virtual void BeginInit() { }
        public virtual void EndInit() { }
        public object AddTabPage(params object[] args) { return null; }
        public object Location { get; set; }
        public object Name { get; set; }
        public object OptionsTableLayoutItem { get; set; }
        public event System.EventHandler<DevExpress.XtraLayout.LayoutTabPageChangedEventArgs> SelectedPageChanged;
        public object SelectedTabPage { get; set; }
        public object SelectedTabPageIndex { get; set; }
        public object SelectedTabPageName { get; set; }
        public object Size { get; set; }
        public object TabPages(params object[] args) { return null; }
        public object Text { get; set; }
    }

    public enum TextAlignModeItem { AutoSize = 0, CustomSize = 1 }
}
