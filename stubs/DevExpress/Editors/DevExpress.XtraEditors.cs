// Stand-in for the DevExpress WinForms suite (not to be had here); laid from the compile-only skeleton.
namespace DevExpress.XtraEditors
{
    public class BaseEdit : System.Windows.Forms.Control
    {
        public BaseEdit() { }
        public object EditValue { get; set; }
    }

    public class ButtonEdit : DevExpress.XtraEditors.TextEdit
    {
        public ButtonEdit() { }
        public ButtonEdit(object arg0, params object[] args) : this() { }
        public event System.EventHandler<DevExpress.XtraEditors.Controls.ButtonPressedEventArgs> ButtonClick;
        public object EditValue { get; set; }
        public event System.EventHandler EditValueChanged;
        public object EnterMoveNextControl { get; set; }
        public object MenuManager { get; set; }
        public object Properties { get; set; }
        public object SelectAll(params object[] args) { return null; }
        public object StyleController { get; set; }
    }

    public class CheckEdit : DevExpress.XtraEditors.BaseEdit
    {
        public CheckEdit() { }
        public CheckEdit(object arg0, params object[] args) : this() { }
        public object Checked { get; set; }
        public event System.EventHandler CheckedChanged;
        public event System.EventHandler CheckStateChanged;
        public object EditValue { get; set; }
        public event System.EventHandler EditValueChanged;
        public event System.EventHandler<DevExpress.XtraEditors.Controls.ChangingEventArgs> EditValueChanging;
        public object EnterMoveNextControl { get; set; }
        public object MenuManager { get; set; }
        public object Properties { get; set; }
        public object StyleController { get; set; }
    }

    public class CheckedComboBoxEdit : DevExpress.XtraEditors.PopupBaseEdit
    {
        public CheckedComboBoxEdit() { }
        public object EditValue { get; set; }
        public event System.EventHandler EditValueChanged;
        public object EnterMoveNextControl { get; set; }
        public event System.EventHandler<DevExpress.XtraEditors.Controls.ItemCheckEventArgs> ItemCheck;
        public object Properties { get; set; }
        public object StyleController { get; set; }
    }

    public class ColorEdit : DevExpress.XtraEditors.PopupBaseEdit
    {
        public ColorEdit() { }
        public object EditValue { get; set; }
        public object Properties { get; set; }
        public object StyleController { get; set; }
    }

    public class ColorPickEdit : DevExpress.XtraEditors.ColorEdit
    {
        public ColorPickEdit() { }
        public object Color { get; set; }
        public event System.EventHandler<DevExpress.XtraEditors.Controls.CustomDisplayTextEventArgs> CustomDisplayText;
        public object EditValue { get; set; }
        public event System.EventHandler EditValueChanged;
        public object EnterMoveNextControl { get; set; }
        public object Properties { get; set; }
        public object StyleController { get; set; }
    }

    public class ComboBoxEdit : DevExpress.XtraEditors.PopupBaseEdit
    {
        public ComboBoxEdit() { }
        public ComboBoxEdit(object arg0, params object[] args) : this() { }
        public event System.EventHandler<DevExpress.XtraEditors.Controls.ButtonPressedEventArgs> ButtonClick;
        public event System.EventHandler<DevExpress.XtraEditors.ListBoxDrawItemEventArgs> DrawItem;
        public object EditValue { get; set; }
        public event System.EventHandler EditValueChanged;
        public object EnterMoveNextControl { get; set; }
        public object MenuManager { get; set; }
        public object Properties { get; set; }
        public object SelectedIndex { get; set; }
        public event System.EventHandler SelectedIndexChanged;
        public object SelectedItem { get; set; }
        public object SelectedText { get; set; }
        public object StyleController { get; set; }
    }

    public class DateEdit : DevExpress.XtraEditors.PopupBaseEdit
    {
        public DateEdit() { }
        public DateEdit(object arg0, params object[] args) : this() { }
        public object EditValue { get; set; }
        public event System.EventHandler EditValueChanged;
        public object EnterMoveNextControl { get; set; }
        public object MenuManager { get; set; }
        public object Properties { get; set; }
        public object ReadOnly { get; set; }
        public object SelectAll(params object[] args) { return null; }
        public object StyleController { get; set; }
    }

    public enum DropDownArrowStyle { Hide = 0, Show = 1 }

    public class DropDownButton : System.Windows.Forms.Button
    {
        public DropDownButton() { }
        public event System.EventHandler ArrowButtonClick;
        public object DropDownArrowStyle { get; set; }
        public object DropDownControl { get; set; }
        public object ImageOptions { get; set; }
        public object MenuManager { get; set; }
        public object PaintStyle { get; set; }
        public object StyleController { get; set; }
    }

    public enum FindMode { Always = 0 }

    public enum FindPanelBehavior { Filter = 0 }

    public class HyperLinkEdit : DevExpress.XtraEditors.ButtonEdit
    {
        public HyperLinkEdit() { }
        public event System.EventHandler EditValueChanged;
        public object EnterMoveNextControl { get; set; }
        public object Properties { get; set; }
        public object SelectAll(params object[] args) { return null; }
        public object StyleController { get; set; }
    }

    public class HyperlinkLabelControl : System.Windows.Forms.LinkLabel
    {
        public HyperlinkLabelControl() { }
        public object StyleController { get; set; }
    }

    public enum LabelAutoSizeMode { Horizontal = 0, None = 1, Vertical = 2 }

    public class LabelControl : System.Windows.Forms.Label
    {
        public LabelControl() { }
        public LabelControl(object arg0, params object[] args) : this() { }
        public object Appearance { get; set; }
        public object AutoSizeMode { get; set; }
        public object StyleController { get; set; }
    }

    public class ListBoxControl : System.Windows.Forms.ListBox, System.ComponentModel.ISupportInitialize
    {
        public ListBoxControl() { }
        public virtual void BeginInit() { }
        public virtual void EndInit() { }
        public object SortOrder { get; set; }
        public object StyleController { get; set; }
    }

    public class ListBoxDrawItemEventArgs : System.EventArgs
    {
        public ListBoxDrawItemEventArgs() { }
        public object Appearance { get; set; }
        public object Bounds { get; set; }
        public object Cache { get; set; }
        public object Handled { get; set; }
        public object Item { get; set; }
    }

    public class LookUpEdit : DevExpress.XtraEditors.LookUpEditBase
    {
        public LookUpEdit() { }
        public event System.EventHandler<DevExpress.XtraEditors.Controls.ButtonPressedEventArgs> ButtonClick;
        public event System.EventHandler<DevExpress.XtraEditors.Controls.CloseUpEventArgs> CloseUp;
        public object EditValue { get; set; }
        public event System.EventHandler EditValueChanged;
        public event System.EventHandler<DevExpress.XtraEditors.Controls.ChangingEventArgs> EditValueChanging;
        public object EnterMoveNextControl { get; set; }
        public object IsPopupOpen { get; set; }
        public object MenuManager { get; set; }
        public object New(params object[] args) { return null; }
        public event System.EventHandler<DevExpress.XtraEditors.Controls.PopupFilterEventArgs> PopupFilter;
        public event System.EventHandler<DevExpress.XtraEditors.Controls.ProcessNewValueEventArgs> ProcessNewValue;
        public object Properties { get; set; }
        public event System.EventHandler<System.ComponentModel.CancelEventArgs> QueryPopUp;
        public object SelectAll(params object[] args) { return null; }
        public object SelectionLength { get; set; }
        public object ShowPopup(params object[] args) { return null; }
        public object StyleController { get; set; }
    }

    public class MarqueeProgressBarControl : DevExpress.XtraEditors.BaseEdit
    {
        public MarqueeProgressBarControl() { }
        public MarqueeProgressBarControl(object arg0, params object[] args) : this() { }
        public object EditValue { get; set; }
        public object Properties { get; set; }
    }

    public class MemoEdit : DevExpress.XtraEditors.TextEdit
    {
        public MemoEdit() { }
        public MemoEdit(object arg0, params object[] args) : this() { }
        public object EditValue { get; set; }
        public event System.EventHandler EditValueChanged;
        public object EnterMoveNextControl { get; set; }
        public object GetPositionFromCharIndex(params object[] args) { return null; }
        public object Properties { get; set; }
        public object SelectedText { get; set; }
        public object SelectionLength { get; set; }
        public object SelectionStart { get; set; }
        public object StyleController { get; set; }
    }

    public class PanelControl : System.Windows.Forms.Panel, System.ComponentModel.ISupportInitialize
    {
        public PanelControl() { }
        public virtual void BeginInit() { }
        public virtual void EndInit() { }
    }

    public class PictureEdit : DevExpress.XtraEditors.BaseEdit
    {
        public PictureEdit() { }
        public PictureEdit(object arg0, params object[] args) : this() { }
        public object EditValue { get; set; }
        public object Image { get; set; }
        public object LoadImage(params object[] args) { return null; }
        public object Properties { get; set; }
        public object StyleController { get; set; }
    }

    public enum PopupCloseMode { Cancel = 0 }

    public enum PopupWidthMode { ContentWidth = 0, UseEditorWidth = 1 }

    public class ProgressBarControl : DevExpress.XtraEditors.BaseEdit
    {
        public ProgressBarControl() { }
        public event System.EventHandler<DevExpress.XtraEditors.Controls.CustomDisplayTextEventArgs> CustomDisplayText;
        public object Position { get; set; }
        public object Properties { get; set; }
        public object StyleController { get; set; }
    }

    public class RadioGroup : DevExpress.XtraEditors.BaseEdit
    {
        public RadioGroup() { }
        public object EditValue { get; set; }
        public event System.EventHandler EditValueChanged;
        public event System.EventHandler<DevExpress.XtraEditors.Controls.ChangingEventArgs> EditValueChanging;
        public object EnterMoveNextControl { get; set; }
        public object Properties { get; set; }
        public object ReadOnly { get; set; }
        public object SelectedIndex { get; set; }
        public event System.EventHandler SelectedIndexChanged;
        public object StyleController { get; set; }
    }

    public enum RadioGroupItemsLayout { Flow = 0 }

    public class SearchLookUpEdit : DevExpress.XtraEditors.LookUpEditBase
    {
        public SearchLookUpEdit() { }
        public event System.EventHandler<DevExpress.XtraEditors.Controls.AddNewValueEventArgs> AddNewValue;
        public event System.EventHandler<DevExpress.XtraEditors.Controls.ButtonPressedEventArgs> ButtonClick;
        public object EditValue { get; set; }
        public event System.EventHandler EditValueChanged;
        public object EnterMoveNextControl { get; set; }
        public object MenuManager { get; set; }
        public object Properties { get; set; }
        public event System.EventHandler<System.ComponentModel.CancelEventArgs> QueryPopUp;
        public object SelectAll(params object[] args) { return null; }
        public object StyleController { get; set; }
    }

    public class SimpleButton : System.Windows.Forms.Button
    {
        public SimpleButton() { }
        public SimpleButton(object arg0, params object[] args) : this() { }
        public object Appearance { get; set; }
        public object ImageOptions { get; set; }
        public object PaintStyle { get; set; }
        public object StyleController { get; set; }
    }

    public class SpinEdit : DevExpress.XtraEditors.ButtonEdit
    {
        public SpinEdit() { }
        public object EditValue { get; set; }
        public event System.EventHandler EditValueChanged;
        public object EnterMoveNextControl { get; set; }
        public object Properties { get; set; }
        public object StyleController { get; set; }
        public object Value { get; set; }
    }

    public enum SplitCollapsePanel { Panel1 = 0, Panel2 = 1 }

    public class SplitContainerControl : System.Windows.Forms.SplitContainer, System.ComponentModel.ISupportInitialize
    {
        public SplitContainerControl() { }
        public virtual void BeginInit() { }
        public virtual void EndInit() { }
        public object Collapsed { get; set; }
        public object CollapsePanel { get; set; }
        public object Horizontal { get; set; }
        public new event System.EventHandler<DevExpress.XtraEditors.SplitMovingEventArgs> SplitterMoving;
        public object SplitterPosition { get; set; }
    }

    public enum SplitFixedPanel { Panel2 = 0 }

    public class SplitMovingEventArgs : System.EventArgs
    {
        public SplitMovingEventArgs() { }
        public object Cancel { get; set; }
    }

    public class TextEdit : DevExpress.XtraEditors.BaseEdit
    {
        public TextEdit() { }
        public TextEdit(object arg0, params object[] args) : this() { }
        public object EditValue { get; set; }
        public event System.EventHandler EditValueChanged;
        public object EnterMoveNextControl { get; set; }
        public object MaskBox { get; set; }
        public object MenuManager { get; set; }
        public object Properties { get; set; }
        public object SelectAll(params object[] args) { return null; }
        public object SelectionLength { get; set; }
        public object SelectionStart { get; set; }
        public object StyleController { get; set; }
    }

    public enum TextEditAutoCompleteMode { Suggest = 0, SuggestAppend = 1 }

    public class TokenEdit : DevExpress.XtraEditors.BaseEdit
    {
        public TokenEdit() { }
        public TokenEdit(object arg0, params object[] args) : this() { }
        public object CalcHitInfo(params object[] args) { return null; }
        public object EditValue { get; set; }
        public object EnterMoveNextControl { get; set; }
        public object MenuManager { get; set; }
        public object Properties { get; set; }
        public object SelectedItems(params object[] args) { return null; }
        public event System.EventHandler<System.ComponentModel.ListChangedEventArgs> SelectedItemsChanged;
        public object StyleController { get; set; }
    }

    public enum TokenEditAutoHeightMode {  }

    public enum TokenEditDropDownShowMode {  }

    public enum TokenEditMode { Manual = 0, TokenList = 1 }

    public enum TokenEditPopupFilterMode { Contains = 0, StartWith = 1 }

    public class TokenEditToken
    {
        public TokenEditToken() { }
        public TokenEditToken(object arg0, params object[] args) : this() { }
        public object Description { get; set; }
        public object Value { get; set; }
    }

    public enum TokenEditValueType {  }

    public class XtraFolderBrowserDialog : System.ComponentModel.Component
    {
        public XtraFolderBrowserDialog() { }
        public XtraFolderBrowserDialog(object arg0, params object[] args) : this() { }
        public object DialogStyle { get; set; }
        public object RootFolder { get; set; }
        public object SelectedPath { get; set; }
        public object ShowDialog { get; set; }
        public object Title { get; set; }
    }

    public class XtraForm : System.Windows.Forms.Form
    {
        public XtraForm() { }
        public object Appearance { get; set; }
        public object IconOptions { get; set; }
        public object New(params object[] args) { return null; }
    }

    public class XtraMessageBox
    {
        public XtraMessageBox() { }
        public static object Show(params object[] args) { return null; }
    }

    public class XtraOpenFileDialog : System.ComponentModel.Component
    {
        public XtraOpenFileDialog() { }
        public XtraOpenFileDialog(object arg0, params object[] args) : this() { }
        public object FileName { get; set; }
        public object Filter { get; set; }
        public object ShowDialog { get; set; }
        public object Title { get; set; }
    }

    public class XtraSaveFileDialog : System.ComponentModel.Component
    {
        public XtraSaveFileDialog() { }
        public XtraSaveFileDialog(object arg0, params object[] args) : this() { }
        public object FileName { get; set; }
        public object Filter { get; set; }
        public object ShowDialog { get; set; }
    }

    public class XtraScrollableControl : System.Windows.Forms.Panel
    {
        public XtraScrollableControl() { }
    }

    public class PopupBaseEdit : DevExpress.XtraEditors.ButtonEdit
    {
    }

    public class LookUpEditBase : DevExpress.XtraEditors.PopupBaseEdit
    {
    }
}
