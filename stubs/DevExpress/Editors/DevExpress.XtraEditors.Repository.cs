// Stand-in for the DevExpress WinForms suite (not to be had here); laid from the compile-only skeleton.
namespace DevExpress.XtraEditors.Repository
{
    public class RepositoryItem : System.ComponentModel.Component
    {
        public RepositoryItem() { }
        public object AllowFocused { get; set; }
        public object AutoHeight { get; set; }
        public object BorderStyle { get; set; }
        public object Name { get; set; }
    }

    public class RepositoryItemButtonEdit : DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    {
        public RepositoryItemButtonEdit() { }
        public RepositoryItemButtonEdit(object arg0, params object[] args) : this() { }
        public event System.EventHandler<DevExpress.XtraEditors.Controls.ButtonPressedEventArgs> ButtonClick;
        public object Buttons(params object[] args) { return null; }
        public object TextEditStyle { get; set; }
    }

    public class RepositoryItemCheckEdit : DevExpress.XtraEditors.Repository.RepositoryItem, System.ComponentModel.ISupportInitialize
    {
        public RepositoryItemCheckEdit() { }
        public RepositoryItemCheckEdit(object arg0, params object[] args) : this() { }
        public virtual void BeginInit() { }
        public virtual void EndInit() { }
        public object AllowGrayed { get; set; }
        public object AutoHeight { get; set; }
        public object Name { get; set; }
        public object NullStyle { get; set; }
        public object ValueChecked { get; set; }
        public object ValueUnchecked { get; set; }
    }

    public class RepositoryItemCheckedComboBoxEdit : DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit, System.ComponentModel.ISupportInitialize
    {
        public RepositoryItemCheckedComboBoxEdit() { }
        public virtual void BeginInit() { }
        public virtual void EndInit() { }
        public object AutoHeight { get; set; }
        public object Buttons { get; set; }
        public object DataSource { get; set; }
        public object DisplayMember { get; set; }
        public object GetCheckedItems { get; set; }
        public object GetItems { get; set; }
        public object Items { get; set; }
        public object Name { get; set; }
        public object ValueMember { get; set; }
    }

    public class RepositoryItemComboBox : DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit, System.ComponentModel.ISupportInitialize
    {
        public RepositoryItemComboBox() { }
        public RepositoryItemComboBox(object arg0, params object[] args) : this() { }
        public virtual void BeginInit() { }
        public virtual void EndInit() { }
        public object AutoHeight { get; set; }
        public object Buttons { get; set; }
        public object Items(params object[] args) { return null; }
        public object Name { get; set; }
        public object TextEditStyle { get; set; }
    }

    public class RepositoryItemDateEdit : DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit, System.ComponentModel.ISupportInitialize
    {
        public RepositoryItemDateEdit() { }
        public virtual void BeginInit() { }
        public virtual void EndInit() { }
        public object AutoHeight { get; set; }
        public object Buttons { get; set; }
        public object CalendarTimeProperties { get; set; }
        public object Name { get; set; }
    }

    public class RepositoryItemHyperLinkEdit : DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit, System.ComponentModel.ISupportInitialize
    {
        public RepositoryItemHyperLinkEdit() { }
        public virtual void BeginInit() { }
        public virtual void EndInit() { }
        public object Appearance { get; set; }
        public object AppearanceFocused { get; set; }
        public object AutoHeight { get; set; }
        public object Caption { get; set; }
        public object Name { get; set; }
        public event System.EventHandler OpenLink;
        public object SingleClick { get; set; }
        public object TextEditStyle { get; set; }
    }

    public class RepositoryItemImageComboBox : DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit, System.ComponentModel.ISupportInitialize
    {
        public RepositoryItemImageComboBox() { }
        public virtual void BeginInit() { }
        public virtual void EndInit() { }
        public object AutoHeight { get; set; }
        public object Buttons { get; set; }
        public object Name { get; set; }
    }

    public class RepositoryItemLookUpEdit : DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit, System.ComponentModel.ISupportInitialize
    {
        public RepositoryItemLookUpEdit() { }
        public RepositoryItemLookUpEdit(object arg0, params object[] args) : this() { }
        public virtual void BeginInit() { }
        public virtual void EndInit() { }
        public object AllowMouseWheel { get; set; }
        public object AllowNullInput { get; set; }
        public object AutoHeight { get; set; }
        public object BestFitMode { get; set; }
        public object Buttons { get; set; }
        public object CharacterCasing { get; set; }
        public event System.EventHandler CloseUp;
        public object Columns(params object[] args) { return null; }
        public object DataSource { get; set; }
        public object DisplayMember { get; set; }
        public event System.EventHandler EditValueChanged;
        public object GetDisplayText(params object[] args) { return null; }
        public event System.EventHandler KeyDown;
        public object Name { get; set; }
        public object NullText { get; set; }
        public object PopulateColumns(params object[] args) { return null; }
        public event System.EventHandler PopupFilter;
        public object PopupWidth { get; set; }
        public event System.EventHandler ProcessNewValue;
        public event System.EventHandler QueryPopUp;
        public object SearchMode { get; set; }
        public object SelectFirstRowOnEnterKey { get; set; }
        public object ShowHeader { get; set; }
        public object TextEditStyle { get; set; }
        public object ValueMember { get; set; }
    }

    public class RepositoryItemMemoEdit : DevExpress.XtraEditors.Repository.RepositoryItem
    {
        public RepositoryItemMemoEdit() { }
        public RepositoryItemMemoEdit(object arg0, params object[] args) : this() { }
        public object WordWrap { get; set; }
    }

    public class RepositoryItemPageNumberEdit : DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit, System.ComponentModel.ISupportInitialize
    {
        public RepositoryItemPageNumberEdit() { }
        public virtual void BeginInit() { }
        public virtual void EndInit() { }
        public object AutoHeight { get; set; }
        public object Mask { get; set; }
        public object Name { get; set; }
    }

    public class RepositoryItemPopupContainerEdit : DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit, System.ComponentModel.ISupportInitialize
    {
        public RepositoryItemPopupContainerEdit() { }
        public virtual void BeginInit() { }
        public virtual void EndInit() { }
        public object AutoHeight { get; set; }
        public object Buttons { get; set; }
        public object Name { get; set; }
    }

    public class RepositoryItemProgressBar : DevExpress.XtraEditors.Repository.RepositoryItem, System.ComponentModel.ISupportInitialize
    {
        public RepositoryItemProgressBar() { }
        public virtual void BeginInit() { }
        public virtual void EndInit() { }
    }

    public class RepositoryItemRadioGroup : DevExpress.XtraEditors.Repository.RepositoryItem, System.ComponentModel.ISupportInitialize
    {
        public RepositoryItemRadioGroup() { }
        public virtual void BeginInit() { }
        public virtual void EndInit() { }
        public object Items { get; set; }
        public object ItemsLayout { get; set; }
        public object Name { get; set; }
    }

    public class RepositoryItemSpinEdit : DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit, System.ComponentModel.ISupportInitialize
    {
        public RepositoryItemSpinEdit() { }
        public virtual void BeginInit() { }
        public virtual void EndInit() { }
        public object AutoHeight { get; set; }
        public object Buttons { get; set; }
        public object MaxValue { get; set; }
        public object Name { get; set; }
    }

    public class RepositoryItemTextEdit : DevExpress.XtraEditors.Repository.RepositoryItem, System.ComponentModel.ISupportInitialize
    {
        public RepositoryItemTextEdit() { }
        public RepositoryItemTextEdit(object arg0, params object[] args) : this() { }
        public virtual void BeginInit() { }
        public virtual void EndInit() { }
        public object AllowMouseWheel { get; set; }
        public object Appearance { get; set; }
        public object CharacterCasing { get; set; }
        public object Mask { get; set; }
        public object MaskSettings { get; set; }
        public object MaxLength { get; set; }
        public object ReadOnly { get; set; }
        public object UseMaskAsDisplayFormat { get; set; }
    }

    public class RepositoryItemTrackBar : DevExpress.XtraEditors.Repository.RepositoryItem
    {
        public RepositoryItemTrackBar() { }
        public object Alignment { get; set; }
    }

    public class RepositoryItemZoomTrackBar : DevExpress.XtraEditors.Repository.RepositoryItemTrackBar, System.ComponentModel.ISupportInitialize
    {
        public RepositoryItemZoomTrackBar() { }
        public virtual void BeginInit() { }
        public virtual void EndInit() { }
        public object Maximum { get; set; }
    }
}
