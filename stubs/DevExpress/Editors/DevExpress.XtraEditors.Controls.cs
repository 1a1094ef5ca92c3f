// Stand-in for the DevExpress WinForms suite (not to be had here); laid from the compile-only skeleton.
namespace DevExpress.XtraEditors.Controls
{
    public class AddNewValueEventArgs : System.EventArgs
    {
        public AddNewValueEventArgs() { }
    }

    public class BaseContainerValidateEditorEventArgs : System.EventArgs
    {
        public BaseContainerValidateEditorEventArgs() { }
        public object ErrorText { get; set; }
        public object Valid { get; set; }
        public object Value { get; set; }
    }

    public enum BestFitMode { BestFitResizePopup = 0 }

    public enum BorderStyles { NoBorder = 0 }

    public enum ButtonPredefines { Clear = 0, Close = 1, Combo = 2, Delete = 3, DropDown = 4, Ellipsis = 5, Glyph = 6, Minus = 7, Options = 8, Plus = 9, Redo = 10, Search = 11 }

    public class ButtonPressedEventArgs : System.EventArgs
    {
        public ButtonPressedEventArgs() { }
        public object Button { get; set; }
    }

    public enum CameraMenuItemVisibility { Auto = 0 }

    public class ChangingEventArgs : System.EventArgs
    {
        public ChangingEventArgs() { }
        public object Cancel { get; set; }
        public object NewValue { get; set; }
        public object OldValue { get; set; }
    }

    public class CheckedListBoxItem
    {
        public CheckedListBoxItem() { }
        public CheckedListBoxItem(object arg0, params object[] args) : this() { }
        public object CheckState { get; set; }
    }

    public class CloseUpEventArgs : System.EventArgs
    {
        public CloseUpEventArgs() { }
        public object CloseMode { get; set; }
    }

    public class ConvertEditValueEventArgs : System.EventArgs
    {
        public ConvertEditValueEventArgs() { }
        public object Value { get; set; }
    }

    public class CustomDisplayTextEventArgs : System.EventArgs
    {
        public CustomDisplayTextEventArgs() { }
        public object DisplayText { get; set; }
        public object Value { get; set; }
    }

    public class EditorButton
    {
        public EditorButton() { }
        public EditorButton(object arg0, params object[] args) : this() { }
        public object Caption { get; set; }
        public object Image { get; set; }
    }

    public class EditorButtonImageOptions
    {
        public EditorButtonImageOptions() { }
        public object Image { get; set; }
    }

    public class ItemCheckEventArgs : System.EventArgs
    {
        public ItemCheckEventArgs() { }
    }

    public class LookUpColumnInfo
    {
        public LookUpColumnInfo() { }
        public LookUpColumnInfo(object arg0, params object[] args) : this() { }
    }

    public class OpenLinkEventArgs : System.EventArgs
    {
        public OpenLinkEventArgs() { }
        public object EditValue { get; set; }
    }

    public enum PaintStyles { Light = 0 }

    public enum PictureSizeMode { Zoom = 0 }

    public class PopupFilterEventArgs : System.EventArgs
    {
        public PopupFilterEventArgs() { }
        public object Criteria { get; set; }
    }

    public class ProcessNewValueEventArgs : System.EventArgs
    {
        public ProcessNewValueEventArgs() { }
        public object DisplayValue { get; set; }
        public object Handled { get; set; }
    }

    public class RadioGroupItem
    {
        public RadioGroupItem() { }
        public RadioGroupItem(object arg0, params object[] args) : this() { }
    }

    public enum SearchMode { AutoComplete = 0, AutoFilter = 1, AutoSearch = 2, AutoSuggest = 3, OnlyInPopup = 4 }

    public enum ShowDropDown { DoubleClick = 0 }

    public enum StyleIndeterminate { Grayed = 0, Unchecked = 1 }

    public enum TextEditStyles { DisableTextEditor = 0, HideTextEditor = 1, Standard = 2 }
}
