// Stand-in for the DevExpress WinForms suite (not to be had here): editor buttons, item collections and event data.
using System;
using System.Collections;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Drawing;
using System.Windows.Forms;

namespace DevExpress.XtraEditors.Controls
{
    public enum BestFitMode { None = 0, BestFit = 1, BestFitResizePopup = 2 }
    public enum BorderStyles { Default = 0, NoBorder = 1, Simple = 2 }
    public enum ButtonPredefines { Clear = 0, Close = 1, Combo = 2, Delete = 3, DropDown = 4, Ellipsis = 5, Glyph = 6, Minus = 7, Options = 8, Plus = 9, Redo = 10, Search = 11, SpinUp = 12, SpinDown = 13 }
    public enum CameraMenuItemVisibility { Auto = 0, Always = 1, Never = 2 }
    public enum PaintStyles { Default = 0, Light = 1 }
    public enum PictureSizeMode { Clip = 0, Stretch = 1, Zoom = 2 }
    public enum SearchMode { AutoComplete = 0, AutoFilter = 1, AutoSearch = 2, AutoSuggest = 3, OnlyInPopup = 4 }
    public enum ShowDropDown { SingleClick = 0, DoubleClick = 1, Never = 2 }
    public enum StyleIndeterminate { Inactive = 0, Grayed = 1, Unchecked = 2 }
    public enum TextEditStyles { Standard = 0, DisableTextEditor = 1, HideTextEditor = 2 }

    public class EditorButtonImageOptions
    {
        public Image Image { get; set; }
    }

    /// <summary>A button at the side of a ButtonEdit; a change tells the owning collection so the editor redraws.</summary>
    public class EditorButton
    {
        internal EditorButtonCollection Owner;
        ButtonPredefines kind; string caption = ""; bool enabled = true, visible = true; Image image;
        public EditorButton() : this(ButtonPredefines.Ellipsis) { }
        public EditorButton(ButtonPredefines kind) { this.kind = kind; ImageOptions = new EditorButtonImageOptions(); }
        /// <summary>
        /// Of rest, only the tooltip and the tag are kept; the shortcut, the four appearances, the
        /// super tooltip and the tooltip anchor, which the library's constructor applies, are
        /// dropped here.
        /// </summary>
        public EditorButton(ButtonPredefines kind, string caption, int width, bool enabled, bool visible, bool isLeft,
            EditorButtonImageOptions imageOptions, params object[] rest)
        {
            this.kind = kind; this.caption = caption ?? ""; Width = width; this.enabled = enabled; this.visible = visible;
            IsLeft = isLeft; ImageOptions = imageOptions ?? new EditorButtonImageOptions();
            // rest: shortcut, four appearances, tooltip, tag, super tooltip, tooltip anchor
            if (rest != null && rest.Length > 5) ToolTip = rest[5] as string;
            if (rest != null && rest.Length > 6) Tag = rest[6];
        }
        void Changed() { Owner?.OnChanged(); }
        public ButtonPredefines Kind { get => kind; set { kind = value; Changed(); } }
        public string Caption { get => caption; set { caption = value ?? ""; Changed(); } }
        public bool Enabled { get => enabled; set { enabled = value; Changed(); } }
        public bool Visible { get => visible; set { visible = value; Changed(); } }
        public Image Image { get => image ?? ImageOptions.Image; set { image = value; Changed(); } }
        public EditorButtonImageOptions ImageOptions { get; }
        /// <summary>
        /// Width, IsLeft, ToolTip and Tag are plain properties that do not call Changed, so setting
        /// them after the button is in a collection raises no CollectionChanged, unlike the
        /// library's buttons, which notify on any property change.
        /// </summary>
        public int Width { get; set; } = -1;
        public bool IsLeft { get; set; }
        public string ToolTip { get; set; }
        public object Tag { get; set; }
        public int Index => Owner == null ? -1 : Owner.IndexOf(this);
    }

    public class EditorButtonCollection : Collection<EditorButton>
    {
        public event EventHandler CollectionChanged;
        internal void OnChanged() { CollectionChanged?.Invoke(this, EventArgs.Empty); }
        public void AddRange(EditorButton[] buttons) { foreach (var b in buttons) Items.Add(Own(b)); OnChanged(); }
        EditorButton Own(EditorButton b) { b.Owner = this; return b; }
        protected override void InsertItem(int index, EditorButton item) { base.InsertItem(index, Own(item)); OnChanged(); }
        protected override void SetItem(int index, EditorButton item) { base.SetItem(index, Own(item)); OnChanged(); }
        protected override void RemoveItem(int index) { base.RemoveItem(index); OnChanged(); }
        protected override void ClearItems() { base.ClearItems(); OnChanged(); }
    }

    /// <summary>Items of a combo box: any objects, shown by ToString().</summary>
    public class ComboBoxItemCollection : Collection<object>
    {
        public event EventHandler CollectionChanged;
        int updating;
        void OnChanged() { if (updating == 0) CollectionChanged?.Invoke(this, EventArgs.Empty); }
        public void AddRange(IEnumerable items) { updating++; foreach (var i in items) Add(i); updating--; OnChanged(); }
        public void BeginUpdate() { updating++; }
        public void EndUpdate() { updating--; OnChanged(); }
        protected override void InsertItem(int index, object item) { base.InsertItem(index, item); OnChanged(); }
        protected override void SetItem(int index, object item) { base.SetItem(index, item); OnChanged(); }
        protected override void RemoveItem(int index) { base.RemoveItem(index); OnChanged(); }
        protected override void ClearItems() { base.ClearItems(); OnChanged(); }
    }

    public class RadioGroupItem
    {
        public RadioGroupItem() { }
        public RadioGroupItem(object value, string description) { Value = value; Description = description; }
        public object Value { get; set; }
        public string Description { get; set; }
        public bool Enabled { get; set; } = true;
    }

    /// <summary>
    /// Removing an item or replacing it by index raises no CollectionChanged in this stub, because
    /// only insert and clear are overridden, while the library's collection reports every change.
    /// </summary>
    public class RadioGroupItemCollection : Collection<RadioGroupItem>
    {
        public event EventHandler CollectionChanged;
        public void AddRange(RadioGroupItem[] items) { foreach (var i in items) Items.Add(i); CollectionChanged?.Invoke(this, EventArgs.Empty); }
        protected override void InsertItem(int index, RadioGroupItem item) { base.InsertItem(index, item); CollectionChanged?.Invoke(this, EventArgs.Empty); }
        protected override void ClearItems() { base.ClearItems(); CollectionChanged?.Invoke(this, EventArgs.Empty); }
    }

    public class CheckedListBoxItem
    {
        public CheckedListBoxItem() { }
        public CheckedListBoxItem(object value) { Value = value; }
        public CheckedListBoxItem(object value, string description) { Value = value; Description = description; }
        public CheckedListBoxItem(object value, bool isChecked) { Value = value; CheckState = isChecked ? CheckState.Checked : CheckState.Unchecked; }
        public object Value { get; set; }
        public string Description { get; set; }
        public CheckState CheckState { get; set; }
        public bool Enabled { get; set; } = true;
        public override string ToString() => Description ?? Convert.ToString(Value);
    }

    /// <summary>
    /// Replacing an item by index raises no CollectionChanged here, since SetItem is not
    /// overridden, and changing an item's CheckState in place is not reported either.
    /// </summary>
    public class CheckedListBoxItemCollection : Collection<CheckedListBoxItem>
    {
        public event EventHandler CollectionChanged;
        void OnChanged() { CollectionChanged?.Invoke(this, EventArgs.Empty); }
        public void AddRange(CheckedListBoxItem[] items) { foreach (var i in items) Items.Add(i); OnChanged(); }
        public CheckedListBoxItem Add(object value, bool isChecked) { var i = new CheckedListBoxItem(value, isChecked); Add(i); return i; }
        public CheckedListBoxItem Add(object value, string description) { var i = new CheckedListBoxItem(value, description); Add(i); return i; }
        public List<object> GetCheckedValues()
        {
            var l = new List<object>();
            foreach (var i in this) if (i.CheckState == CheckState.Checked) l.Add(i.Value);
            return l;
        }
        protected override void InsertItem(int index, CheckedListBoxItem item) { base.InsertItem(index, item); OnChanged(); }
        protected override void RemoveItem(int index) { base.RemoveItem(index); OnChanged(); }
        protected override void ClearItems() { base.ClearItems(); OnChanged(); }
    }

    public class LookUpColumnInfo
    {
        public LookUpColumnInfo() { }
        public LookUpColumnInfo(string fieldName) { FieldName = fieldName; Caption = fieldName; }
        public LookUpColumnInfo(string fieldName, string caption) { FieldName = fieldName; Caption = caption; }
        public LookUpColumnInfo(string fieldName, string caption, int width) { FieldName = fieldName; Caption = caption; Width = width; }
        public string FieldName { get; set; }
        public string Caption { get; set; }
        public int Width { get; set; }
        public bool Visible { get; set; } = true;
        public string FormatString { get; set; }
    }

    public class LookUpColumnInfoCollection : Collection<LookUpColumnInfo>
    {
        public LookUpColumnInfo this[string fieldName]
        {
            get
            {
                foreach (var c in this) if (string.Equals(c.FieldName, fieldName, StringComparison.OrdinalIgnoreCase)) return c;
                return null;
            }
        }
        public int VisibleCount { get { int n = 0; foreach (var c in this) if (c.Visible) n++; return n; } }
    }

    public class ButtonPressedEventArgs : EventArgs
    {
        public ButtonPressedEventArgs(EditorButton button) { Button = button; }
        public EditorButton Button { get; }
    }
    public delegate void ButtonPressedEventHandler(object sender, ButtonPressedEventArgs e);

    public class ChangingEventArgs : System.ComponentModel.CancelEventArgs
    {
        public ChangingEventArgs(object oldValue, object newValue) { OldValue = oldValue; NewValue = newValue; }
        public object OldValue { get; }
        public object NewValue { get; set; }
    }
    public delegate void ChangingEventHandler(object sender, ChangingEventArgs e);

    public class CloseUpEventArgs : EventArgs
    {
        public CloseUpEventArgs(object value, bool accept, PopupCloseMode mode) { Value = value; AcceptValue = accept; CloseMode = mode; }
        public object Value { get; set; }
        public bool AcceptValue { get; set; }
        public PopupCloseMode CloseMode { get; }
    }
    public delegate void CloseUpEventHandler(object sender, CloseUpEventArgs e);

    public class PopupFilterEventArgs : EventArgs
    {
        public PopupFilterEventArgs(string searchText) { SearchText = searchText; }
        /// <summary>A filter for the popup rows (a CriteriaOperator or its text); null keeps the editor's own filter.</summary>
        public object Criteria { get; set; }
        public string SearchText { get; }
    }
    public delegate void PopupFilterEventHandler(object sender, PopupFilterEventArgs e);

    public class ProcessNewValueEventArgs : EventArgs
    {
        public ProcessNewValueEventArgs(object displayValue) { DisplayValue = displayValue; }
        public object DisplayValue { get; set; }
        public bool Handled { get; set; }
    }
    public delegate void ProcessNewValueEventHandler(object sender, ProcessNewValueEventArgs e);

    public class CustomDisplayTextEventArgs : EventArgs
    {
        public CustomDisplayTextEventArgs(object value, string displayText) { Value = value; DisplayText = displayText; }
        public object Value { get; }
        public string DisplayText { get; set; }
    }
    public delegate void CustomDisplayTextEventHandler(object sender, CustomDisplayTextEventArgs e);

    public class ConvertEditValueEventArgs : EventArgs
    {
        public ConvertEditValueEventArgs(object value) { Value = value; }
        public object Value { get; set; }
        public bool Handled { get; set; }
    }

    public class ItemCheckEventArgs : EventArgs
    {
        public ItemCheckEventArgs(int index, CheckState state) { Index = index; State = state; }
        public int Index { get; }
        public CheckState State { get; }
    }
    public delegate void ItemCheckEventHandler(object sender, ItemCheckEventArgs e);

    public class AddNewValueEventArgs : EventArgs
    {
        public object NewValue { get; set; }
        public bool Cancel { get; set; }
    }
    public delegate void AddNewValueEventHandler(object sender, AddNewValueEventArgs e);

    public class OpenLinkEventArgs : EventArgs
    {
        public OpenLinkEventArgs(object editValue) { EditValue = editValue; }
        public object EditValue { get; set; }
        public bool Handled { get; set; }
    }
    public delegate void OpenLinkEventHandler(object sender, OpenLinkEventArgs e);

    /// <summary>Data of a grid's ValidatingEditor event (raised by the Grid part).</summary>
    public class BaseContainerValidateEditorEventArgs : EventArgs
    {
        public BaseContainerValidateEditorEventArgs() { }
        public BaseContainerValidateEditorEventArgs(object value) { Value = value; }
        public object Value { get; set; }
        public bool Valid { get; set; } = true;
        public string ErrorText { get; set; }
    }
    public delegate void BaseContainerValidateEditorEventHandler(object sender, BaseContainerValidateEditorEventArgs e);
}
