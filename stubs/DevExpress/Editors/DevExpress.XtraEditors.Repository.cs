// Stand-in for the DevExpress WinForms suite (not to be had here): the editors' settings (RepositoryItem family).
// An editor's Properties is one of these; a grid column or bar item holds one and makes editors from it (CreateEditor).
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;
using DevExpress.Utils;
using DevExpress.XtraEditors.Controls;
using DevExpress.XtraEditors.Mask;

namespace DevExpress.XtraEditors.Repository
{
    public class RepositoryItem : Component, ISupportInitialize
    {
        bool readOnly;
        BorderStyles borderStyle;
        /// <summary>Raised when a setting that changes what the editors show is made.</summary>
        public event EventHandler PropertiesChanged;
        protected internal void OnPropertiesChanged() { PropertiesChanged?.Invoke(this, EventArgs.Empty); }

        public RepositoryItem()
        {
            Appearance = new AppearanceObject(); Appearance.Changed += (s, e) => OnPropertiesChanged();
            // Unlike DevExpress, which paints an editor with these three appearances while it is
            // read-only, focused or disabled, this stub only stores them. Only Appearance raises
            // PropertiesChanged when it changes.
            AppearanceReadOnly = new AppearanceObject();
            AppearanceFocused = new AppearanceObject();
            AppearanceDisabled = new AppearanceObject();
        }
        int initCount;
        /// <summary>True between BeginInit and EndInit (the designer's set-up): editors raise no EditValueChanged then.</summary>
        [Browsable(false)] public bool IsLoading => initCount > 0;
        public virtual void BeginInit() { initCount++; }
        public virtual void EndInit() { if (initCount > 0) initCount--; OnPropertiesChanged(); }
        public string Name { get; set; }
        public bool AutoHeight { get; set; } = true;
        public bool AllowFocused { get; set; } = true;
        public object Tag { get; set; }
        public bool ReadOnly { get => readOnly; set { readOnly = value; OnPropertiesChanged(); } }
        public BorderStyles BorderStyle { get => borderStyle; set { borderStyle = value; OnPropertiesChanged(); } }
        public AppearanceObject Appearance { get; }
        public AppearanceObject AppearanceReadOnly { get; }
        public AppearanceObject AppearanceFocused { get; }
        public AppearanceObject AppearanceDisabled { get; }
        public FormatInfo DisplayFormat { get; } = new FormatInfo();
        public FormatInfo EditFormat { get; } = new FormatInfo();

        public event EventHandler EditValueChanged;
        public event ChangingEventHandler EditValueChanging;
        public event KeyEventHandler KeyDown;
        public event KeyPressEventHandler KeyPress;
        public event CustomDisplayTextEventHandler CustomDisplayText;
        internal void RaiseEditValueChanged(object sender, EventArgs e) { EditValueChanged?.Invoke(sender, e); }
        internal void RaiseEditValueChanging(object sender, ChangingEventArgs e) { EditValueChanging?.Invoke(sender, e); }
        internal void RaiseKeyDown(object sender, KeyEventArgs e) { KeyDown?.Invoke(sender, e); }
        internal void RaiseKeyPress(object sender, KeyPressEventArgs e) { KeyPress?.Invoke(sender, e); }
        internal string RaiseCustomDisplayText(object sender, object value, string text)
        {
            if (CustomDisplayText == null) return text;
            var e = new CustomDisplayTextEventArgs(value, text);
            CustomDisplayText(sender, e);
            return e.DisplayText;
        }

        /// <summary>The editor type these settings belong to.</summary>
        protected virtual BaseEdit CreateEditorInstance() { return new BaseEdit(); }
        /// <summary>A new editor that shares this item as its Properties.</summary>
        public virtual BaseEdit CreateEditor()
        {
            var e = CreateEditorInstance();
            e.AttachProperties(this);
            return e;
        }
        /// <summary>The text an editor with these settings shows for a value.</summary>
        public virtual string GetDisplayText(object editValue)
        {
            string s = editValue == null || editValue is DBNull ? "" : DisplayFormat.Format(editValue);
            return RaiseCustomDisplayText(this, editValue, s);
        }
    }

    /// <summary>Format type and string for showing a value.</summary>
    public class FormatInfo
    {
        public FormatType FormatType { get; set; }
        public string FormatString { get; set; } = "";
        public string Format(object value)
        {
            if (value == null || value is DBNull) return "";
            if (!string.IsNullOrEmpty(FormatString) && value is IFormattable f)
            {
                try { return FormatString.Contains("{") ? string.Format(FormatString, value) : f.ToString(FormatString, null); }
                catch (FormatException) { }
            }
            return Convert.ToString(value);
        }
    }

    public class TextEditAdvancedModeOptions
    {
        public AutoCompleteStringCollection AutoCompleteCustomSource { get; set; }
        public TextEditAutoCompleteMode AutoCompleteMode { get; set; }
        public AutoCompleteSource AutoCompleteSource { get; set; } = AutoCompleteSource.None;
    }

    public class RepositoryItemTextEdit : RepositoryItem
    {
        int maxLength; CharacterCasing casing; char passwordChar; bool useMaskAsDisplay;
        string nullText = "";
        public RepositoryItemTextEdit()
        {
            MaskSettings.Changed += (s, e) => OnPropertiesChanged();
            Mask.Changed += (s, e) => OnPropertiesChanged();
        }
        protected override BaseEdit CreateEditorInstance() { return new TextEdit(); }
        public MaskSettings MaskSettings { get; } = new MaskSettings();
        public MaskProperties Mask { get; } = new MaskProperties();
        public TextEditAdvancedModeOptions AdvancedModeOptions { get; } = new TextEditAdvancedModeOptions();
        public int MaxLength { get => maxLength; set { maxLength = value; OnPropertiesChanged(); } }
        public CharacterCasing CharacterCasing { get => casing; set { casing = value; OnPropertiesChanged(); } }
        public char PasswordChar { get => passwordChar; set { passwordChar = value; OnPropertiesChanged(); } }
        public bool UseMaskAsDisplayFormat { get => useMaskAsDisplay; set { useMaskAsDisplay = value; OnPropertiesChanged(); } }
        public string NullText { get => nullText; set { nullText = value ?? ""; OnPropertiesChanged(); } }
        /// <summary>
        /// NullValuePrompt is only stored here. DevExpress shows it greyed in an empty editor that
        /// does not have the focus.
        /// </summary>
        public string NullValuePrompt { get; set; }
        public bool AllowMouseWheel { get; set; } = true;
        public DefaultBoolean AllowNullInput { get; set; }
        public bool BeepOnError { get; set; }
        public bool ValidateOnEnterKey { get; set; }
        public DefaultBoolean UseAdvancedMode { get; set; }
        public bool UseReadOnlyAppearance { get; set; } = true;
        internal virtual bool IsDateEditor => false;
        internal DevExpress.Data.Mask.MaskEngine GetMask() => DevExpress.Data.Mask.MaskEngine.From(MaskSettings, Mask, IsDateEditor);
        public override string GetDisplayText(object editValue)
        {
            var m = GetMask();
            // Without a mask, a null or DBNull value gives an empty text here. DevExpress shows
            // NullText for such a value in a text editor, whereas in this stub only the lookups in
            // this file use NullText.
            string s = m.Kind != DevExpress.Data.Mask.MaskKind.None && (UseMaskAsDisplayFormat || string.IsNullOrEmpty(DisplayFormat.FormatString))
                ? m.Format(editValue) : (editValue == null || editValue is DBNull ? "" : DisplayFormat.Format(editValue));
            return RaiseCustomDisplayText(this, editValue, s);
        }
    }

    public class RepositoryItemMemoEdit : RepositoryItemTextEdit
    {
        protected override BaseEdit CreateEditorInstance() { return new MemoEdit(); }
        bool wordWrap = true; ScrollBars scrollBars = ScrollBars.Vertical;
        public bool WordWrap { get => wordWrap; set { wordWrap = value; OnPropertiesChanged(); } }
        public ScrollBars ScrollBars { get => scrollBars; set { scrollBars = value; OnPropertiesChanged(); } }
    }

    public class RepositoryItemButtonEdit : RepositoryItemTextEdit
    {
        TextEditStyles textEditStyle;
        public RepositoryItemButtonEdit() { Buttons.CollectionChanged += (s, e) => OnPropertiesChanged(); }
        /// <summary>The button an editor shows while Buttons is empty (the designers add the buttons themselves).</summary>
        protected internal virtual ButtonPredefines? DefaultButton => ButtonPredefines.Ellipsis;
        protected override BaseEdit CreateEditorInstance() { return new ButtonEdit(); }
        public EditorButtonCollection Buttons { get; } = new EditorButtonCollection();
        public TextEditStyles TextEditStyle { get => textEditStyle; set { textEditStyle = value; OnPropertiesChanged(); } }
        public event ButtonPressedEventHandler ButtonClick;
        public event ButtonPressedEventHandler ButtonPressed;
        internal void RaiseButtonClick(object sender, ButtonPressedEventArgs e) { ButtonPressed?.Invoke(sender, e); ButtonClick?.Invoke(sender, e); }
    }

    public class RepositoryItemHyperLinkEdit : RepositoryItemButtonEdit
    {
        protected internal override ButtonPredefines? DefaultButton => null;
        protected override BaseEdit CreateEditorInstance() { return new HyperLinkEdit(); }
        /// <summary>
        /// Caption is only stored here, and GetDisplayText does not read it. DevExpress shows
        /// Caption in place of the edit value when it is set.
        /// </summary>
        public string Caption { get; set; }
        public bool SingleClick { get; set; }
        public event OpenLinkEventHandler OpenLink;
        internal bool RaiseOpenLink(object sender, OpenLinkEventArgs e) { OpenLink?.Invoke(sender, e); return e.Handled; }
    }

    public class RepositoryItemSpinEdit : RepositoryItemButtonEdit
    {
        protected internal override ButtonPredefines? DefaultButton => null;
        protected override BaseEdit CreateEditorInstance() { return new SpinEdit(); }
        public bool IsFloatValue { get; set; } = true;
        public decimal MaxValue { get; set; }
        public decimal MinValue { get; set; }
        public decimal Increment { get; set; } = 1;
        public decimal Clamp(decimal v)
        {
            if (MaxValue != 0 || MinValue != 0) v = Math.Max(MinValue, Math.Min(MaxValue, v));
            return IsFloatValue ? v : Math.Round(v);
        }
    }

    public class RepositoryItemPageNumberEdit : RepositoryItemSpinEdit { }

    public class RepositoryItemPopupBase : RepositoryItemButtonEdit
    {
        protected internal override ButtonPredefines? DefaultButton => ButtonPredefines.Combo;
        public ShowDropDown ShowDropDown { get; set; }
        public PopupWidthMode PopupWidthMode { get; set; }
        public Size PopupFormMinSize { get; set; }
        public Size PopupFormSize { get; set; }
        public int PopupWidth { get; set; }
        public bool ImmediatePopup { get; set; }
        public event CloseUpEventHandler CloseUp;
        public event CancelEventHandler QueryPopUp;
        public event EventHandler Popup;
        internal void RaiseCloseUp(object sender, CloseUpEventArgs e) { CloseUp?.Invoke(sender, e); }
        internal void RaiseQueryPopUp(object sender, CancelEventArgs e) { QueryPopUp?.Invoke(sender, e); }
        internal void RaisePopup(object sender) { Popup?.Invoke(sender, EventArgs.Empty); }
    }

    public class RepositoryItemPopupContainerEdit : RepositoryItemPopupBase
    {
        protected override BaseEdit CreateEditorInstance() { return new PopupContainerEdit(); }
        public PopupContainerControl PopupControl { get; set; }
    }

    public class RepositoryItemComboBox : RepositoryItemPopupBase
    {
        public RepositoryItemComboBox() { Items.CollectionChanged += (s, e) => OnPropertiesChanged(); }
        protected override BaseEdit CreateEditorInstance() { return new ComboBoxEdit(); }
        public ComboBoxItemCollection Items { get; } = new ComboBoxItemCollection();
        public int DropDownRows { get; set; } = 7;
        public bool Sorted { get; set; }
    }

    public class RepositoryItemImageComboBox : RepositoryItemComboBox { }

    public class RepositoryItemDateEdit : RepositoryItemPopupBase
    {
        internal override bool IsDateEditor => true;
        protected override BaseEdit CreateEditorInstance() { return new DateEdit(); }
        public RepositoryItemButtonEdit CalendarTimeProperties { get; } = new RepositoryItemButtonEdit();
        public DateTime MinValue { get; set; }
        public DateTime MaxValue { get; set; }
        public override string GetDisplayText(object editValue)
        {
            if (!string.IsNullOrEmpty(DisplayFormat.FormatString) && !UseMaskAsDisplayFormat && editValue is DateTime)
                return RaiseCustomDisplayText(this, editValue, DisplayFormat.Format(editValue));
            return base.GetDisplayText(editValue);
        }
    }

    public class RepositoryItemColorEdit : RepositoryItemPopupBase
    {
        protected override BaseEdit CreateEditorInstance() { return new ColorEdit(); }
        public Color AutomaticColor { get; set; } = Color.Black;
        public string AutomaticColorButtonCaption { get; set; } = "Automatic";
        public Color NullColor { get; set; } = Color.Empty;
        public bool ShowSystemColors { get; set; } = true;
        public override string GetDisplayText(object editValue)
        {
            string s = editValue is Color c ? (c.IsEmpty ? "" : c.IsNamedColor ? c.Name : "#" + (c.ToArgb() & 0xFFFFFF).ToString("X6")) : Convert.ToString(editValue);
            return RaiseCustomDisplayText(this, editValue, s);
        }
    }

    public class RepositoryItemColorPickEdit : RepositoryItemColorEdit
    {
        protected override BaseEdit CreateEditorInstance() { return new ColorPickEdit(); }
    }

    /// <summary>Settings shared by the lookups: the rows of DataSource, the key column ValueMember and the shown DisplayMember.</summary>
    public class RepositoryItemLookUpEditBase : RepositoryItemPopupBase
    {
        object dataSource; string displayMember = "", valueMember = "";
        public object DataSource { get => dataSource; set { dataSource = value; OnPropertiesChanged(); } }
        public string DisplayMember { get => displayMember; set { displayMember = value ?? ""; OnPropertiesChanged(); } }
        public string ValueMember { get => valueMember; set { valueMember = value ?? ""; OnPropertiesChanged(); } }
        public SearchMode SearchMode { get; set; } = SearchMode.AutoComplete;
        public DefaultBoolean SelectFirstRowOnEnterKey { get; set; }
        public BestFitMode BestFitMode { get; set; }
        public DefaultBoolean AllowButtonNavigation { get; set; }
        public int DropDownRows { get; set; } = 7;
        public event ProcessNewValueEventHandler ProcessNewValue;
        public event PopupFilterEventHandler PopupFilter;
        internal bool RaiseProcessNewValue(object sender, ProcessNewValueEventArgs e) { ProcessNewValue?.Invoke(sender, e); return e.Handled; }
        internal object RaisePopupFilter(object sender, string searchText)
        {
            if (PopupFilter == null) return null;
            var e = new PopupFilterEventArgs(searchText);
            PopupFilter(sender, e);
            return e.Criteria;
        }

        /// <summary>The rows of DataSource (DataRowView for tables and views).</summary>
        public IList GetRows()
        {
            if (dataSource == null) return new object[0];
            return ListBindingHelper.GetList(dataSource) as IList ?? new object[0];
        }
        public PropertyDescriptorCollection GetRowProperties() => ListBindingHelper.GetListItemProperties(dataSource ?? new object[0]);
        /// <summary>A field of a row; null where the row or field is missing.</summary>
        public object GetRowValue(object row, string field)
        {
            if (row == null || string.IsNullOrEmpty(field)) return null;
            if (row is System.Data.DataRowView drv)
                return drv.Row.Table.Columns.Contains(field) ? drv[field] : null;
            return TypeDescriptor.GetProperties(row).Find(field, true)?.GetValue(row);
        }
        /// <summary>Whether a key from the data equals an edit value (numbers compare by value, text without case).</summary>
        public static bool KeysEqual(object a, object b)
        {
            if (a == null || a is DBNull || b == null || b is DBNull) return false;
            if (a.Equals(b)) return true;
            if (IsNumber(a) || IsNumber(b))
            {
                decimal x, y;
                if (decimal.TryParse(Convert.ToString(a, System.Globalization.CultureInfo.InvariantCulture), System.Globalization.NumberStyles.Any, System.Globalization.CultureInfo.InvariantCulture, out x)
                    && decimal.TryParse(Convert.ToString(b, System.Globalization.CultureInfo.InvariantCulture), System.Globalization.NumberStyles.Any, System.Globalization.CultureInfo.InvariantCulture, out y))
                    return x == y;
                return false;
            }
            return string.Equals(Convert.ToString(a).TrimEnd(), Convert.ToString(b).TrimEnd(), StringComparison.OrdinalIgnoreCase);
        }
        static bool IsNumber(object o) => o is int || o is long || o is short || o is decimal || o is double || o is float || o is byte;

        public int GetRowIndexByKeyValue(object keyValue)
        {
            var rows = GetRows();
            string vm = ValueMember.Length > 0 ? ValueMember : DisplayMember;
            for (int i = 0; i < rows.Count; i++) if (KeysEqual(GetRowValue(rows[i], vm), keyValue)) return i;
            return -1;
        }
        public object GetDataSourceRowByKeyValue(object keyValue)
        {
            int i = GetRowIndexByKeyValue(keyValue);
            return i < 0 ? null : GetRows()[i];
        }
        public object GetDataSourceValue(string fieldName, int rowIndex)
        {
            var rows = GetRows();
            return rowIndex < 0 || rowIndex >= rows.Count ? null : GetRowValue(rows[rowIndex], fieldName);
        }
        public object GetDataSourceRowByDisplayValue(object displayValue)
        {
            foreach (var r in GetRows()) if (KeysEqual(GetRowValue(r, DisplayMember), displayValue)) return r;
            return null;
        }
        public object GetKeyValue(int rowIndex) => GetDataSourceValue(ValueMember.Length > 0 ? ValueMember : DisplayMember, rowIndex);
        public string GetRowDisplayText(object row) => Convert.ToString(GetRowValue(row, DisplayMember.Length > 0 ? DisplayMember : ValueMember));

        public override string GetDisplayText(object editValue)
        {
            string s;
            if (editValue == null || editValue is DBNull) s = NullText;
            else
            {
                var row = GetDataSourceRowByKeyValue(editValue);
                s = row == null ? "" : GetRowDisplayText(row);
            }
            return RaiseCustomDisplayText(this, editValue, s);
        }
    }

    public class RepositoryItemLookUpEdit : RepositoryItemLookUpEditBase
    {
        protected override BaseEdit CreateEditorInstance() { return new LookUpEdit(); }
        public LookUpColumnInfoCollection Columns { get; } = new LookUpColumnInfoCollection();
        public bool ShowHeader { get; set; } = true;
        public bool ShowFooter { get; set; } = true;
        /// <summary>One column per field of the data source.</summary>
        public void PopulateColumns()
        {
            Columns.Clear();
            foreach (PropertyDescriptor p in GetRowProperties()) Columns.Add(new LookUpColumnInfo(p.Name, p.DisplayName));
        }
    }

    public class RepositoryItemSearchLookUpEdit : RepositoryItemLookUpEditBase
    {
        DevExpress.XtraGrid.Views.Grid.GridView view;
        protected override BaseEdit CreateEditorInstance() { return new SearchLookUpEdit(); }
        public DevExpress.XtraGrid.Views.Grid.GridView PopupView
        {
            get { return view ?? (view = new DevExpress.XtraGrid.Views.Grid.GridView()); }
            set { view = value; }
        }
        public DevExpress.XtraGrid.Views.Grid.GridView View { get => PopupView; set => PopupView = value; }
        public bool ShowAddNewButton { get; set; }
        public bool ShowFooter { get; set; } = true;
        public bool ShowClearButton { get; set; } = true;
        public event AddNewValueEventHandler AddNewValue;
        internal void RaiseAddNewValue(object sender, AddNewValueEventArgs e) { AddNewValue?.Invoke(sender, e); }

        /// <summary>The visible columns of PopupView (read by name: Columns, FieldName, Caption, Visible).</summary>
        internal List<KeyValuePair<string, string>> ViewColumns()
        {
            var l = new List<KeyValuePair<string, string>>();
            try
            {
                if (view?.GetType().GetProperty("Columns")?.GetValue(view) is IEnumerable cols)
                    foreach (var c in cols)
                    {
                        var t = c.GetType();
                        if (t.GetProperty("Visible")?.GetValue(c) is bool b && !b) continue;
                        string f = t.GetProperty("FieldName")?.GetValue(c) as string;
                        if (!string.IsNullOrEmpty(f)) l.Add(new KeyValuePair<string, string>(f, t.GetProperty("Caption")?.GetValue(c) as string ?? f));
                    }
            }
            catch (Exception) { }
            return l;
        }
    }

    public class RepositoryItemCheckedComboBoxEdit : RepositoryItemPopupBase
    {
        public RepositoryItemCheckedComboBoxEdit() { Items.CollectionChanged += (s, e) => OnPropertiesChanged(); }
        protected override BaseEdit CreateEditorInstance() { return new CheckedComboBoxEdit(); }
        object dataSource;
        public CheckedListBoxItemCollection Items { get; } = new CheckedListBoxItemCollection();
        public bool AllowMultiSelect { get; set; }
        public char SeparatorChar { get; set; } = ',';
        public string DisplayMember { get; set; } = "";
        public string ValueMember { get; set; } = "";
        /// <summary>Setting a data source fills Items from its rows (ValueMember as value, DisplayMember as text).</summary>
        public object DataSource
        {
            get => dataSource;
            set
            {
                dataSource = value;
                if (value == null) return;
                Items.Clear();
                var lb = new RepositoryItemLookUpEditBase { DataSource = value, DisplayMember = DisplayMember, ValueMember = ValueMember };
                foreach (var r in lb.GetRows())
                    Items.Add(new CheckedListBoxItem(lb.GetRowValue(r, ValueMember.Length > 0 ? ValueMember : DisplayMember), lb.GetRowDisplayText(r)));
            }
        }
        public CheckedListBoxItemCollection GetItems() => Items;
        /// <summary>The checked values joined by the separator (what EditValue holds).</summary>
        public object GetCheckedItems() => string.Join(SeparatorChar + " ", Items.GetCheckedValues());
        internal void SetCheckedFromValue(object value)
        {
            var parts = new HashSet<string>(StringComparer.OrdinalIgnoreCase);
            foreach (var p in Convert.ToString(value ?? "").Split(SeparatorChar)) if (p.Trim().Length > 0) parts.Add(p.Trim());
            foreach (var i in Items) i.CheckState = parts.Contains(Convert.ToString(i.Value)) ? CheckState.Checked : CheckState.Unchecked;
        }
        public override string GetDisplayText(object editValue)
        {
            var texts = new List<string>();
            var parts = new List<string>();
            foreach (var p in Convert.ToString(editValue ?? "").Split(SeparatorChar)) if (p.Trim().Length > 0) parts.Add(p.Trim());
            foreach (var p in parts)
            {
                string t = p;
                foreach (var i in Items) if (string.Equals(Convert.ToString(i.Value), p, StringComparison.OrdinalIgnoreCase)) { t = i.ToString(); break; }
                texts.Add(t);
            }
            return RaiseCustomDisplayText(this, editValue, string.Join(SeparatorChar + " ", texts));
        }
    }

    public class RepositoryItemCheckEdit : RepositoryItem
    {
        string caption = "";
        protected override BaseEdit CreateEditorInstance() { return new CheckEdit(); }
        public string Caption { get => caption; set { caption = value ?? ""; OnPropertiesChanged(); } }
        public HorzAlignment ContentAlignment { get; set; }
        public bool AllowGrayed { get; set; }
        public StyleIndeterminate NullStyle { get; set; }
        public object ValueChecked { get; set; } = true;
        public object ValueUnchecked { get; set; } = false;
        public object ValueGrayed { get; set; }
        /// <summary>The check state a value stands for.</summary>
        public CheckState ToCheckState(object value)
        {
            if (value == null || value is DBNull) return AllowGrayed ? CheckState.Indeterminate : CheckState.Unchecked;
            if (RepositoryItemLookUpEditBase.KeysEqual(value, ValueChecked) || Equals(value, ValueChecked)) return CheckState.Checked;
            if (RepositoryItemLookUpEditBase.KeysEqual(value, ValueUnchecked) || Equals(value, ValueUnchecked)) return CheckState.Unchecked;
            if (value is bool b) return b ? CheckState.Checked : CheckState.Unchecked;
            if (value is string s) { bool p; if (bool.TryParse(s, out p)) return p ? CheckState.Checked : CheckState.Unchecked; }
            try { return Convert.ToDecimal(value) != 0 ? CheckState.Checked : CheckState.Unchecked; } catch (Exception) { return CheckState.Unchecked; }
        }
        public object FromCheckState(CheckState s) => s == CheckState.Checked ? ValueChecked : s == CheckState.Unchecked ? ValueUnchecked : ValueGrayed;
        public override string GetDisplayText(object editValue) => RaiseCustomDisplayText(this, editValue, "");
    }

    public class RepositoryItemRadioGroup : RepositoryItem
    {
        public RepositoryItemRadioGroup() { Items.CollectionChanged += (s, e) => OnPropertiesChanged(); }
        protected override BaseEdit CreateEditorInstance() { return new RadioGroup(); }
        public RadioGroupItemCollection Items { get; } = new RadioGroupItemCollection();
        public RadioGroupItemsLayout ItemsLayout { get; set; }
        public int Columns { get; set; }
        public override string GetDisplayText(object editValue)
        {
            foreach (var i in Items) if (RepositoryItemLookUpEditBase.KeysEqual(i.Value, editValue)) return i.Description;
            return base.GetDisplayText(editValue);
        }
    }

    public class RepositoryItemPictureEdit : RepositoryItem
    {
        protected override BaseEdit CreateEditorInstance() { return new PictureEdit(); }
        PictureSizeMode sizeMode;
        public PictureSizeMode SizeMode { get => sizeMode; set { sizeMode = value; OnPropertiesChanged(); } }
        /// <summary>
        /// The value is only stored. No camera item is ever added to PictureEdit's menu in this
        /// stub, whereas DevExpress shows such an item according to this setting.
        /// </summary>
        public CameraMenuItemVisibility ShowCameraMenuItem { get; set; }
        public bool ShowMenu { get; set; } = true;
    }

    public class RepositoryItemProgressBar : RepositoryItem
    {
        int maximum = 100, minimum, step = 10; bool showTitle;
        protected override BaseEdit CreateEditorInstance() { return new ProgressBarControl(); }
        public int Maximum { get => maximum; set { maximum = value; OnPropertiesChanged(); } }
        public int Minimum { get => minimum; set { minimum = value; OnPropertiesChanged(); } }
        public int Step { get => step; set { step = value; OnPropertiesChanged(); } }
        public bool ShowTitle { get => showTitle; set { showTitle = value; OnPropertiesChanged(); } }
        public bool PercentView { get; set; } = true;
    }

    public class RepositoryItemMarqueeProgressBar : RepositoryItem
    {
        int speed = 100; bool stopped, showTitle;
        protected override BaseEdit CreateEditorInstance() { return new MarqueeProgressBarControl(); }
        public int MarqueeAnimationSpeed { get => speed; set { speed = value; OnPropertiesChanged(); } }
        public bool Stopped { get => stopped; set { stopped = value; OnPropertiesChanged(); } }
        public bool ShowTitle { get => showTitle; set { showTitle = value; OnPropertiesChanged(); } }
    }

    public class RepositoryItemTokenEdit : RepositoryItem
    {
        protected override BaseEdit CreateEditorInstance() { return new TokenEdit(); }
        public RepositoryItemTokenEdit() { Tokens.CollectionChanged += (s, e) => OnPropertiesChanged(); }
        public TokenEditTokenCollection Tokens { get; } = new TokenEditTokenCollection();
        public List<string> Separators { get; } = new List<string>();
        public TokenEditMode EditMode { get; set; }
        public int MaxTokenCount { get; set; }
        public bool ShowRemoveTokenButtons { get; set; }
        public TokenEditPopupFilterMode PopupFilterMode { get; set; }
        public TokenEditAutoHeightMode AutoHeightMode { get; set; }
        public TokenEditDropDownShowMode DropDownShowMode { get; set; }
        public TokenEditValueType EditValueType { get; set; }
        string displayMember = "", valueMember = "";
        public string DisplayMember { get => displayMember; set { displayMember = value ?? ""; BindTokens(); } }
        public string ValueMember { get => valueMember; set { valueMember = value ?? ""; BindTokens(); } }
        object dataSource;
        /// <summary>A data source makes one token per row (ValueMember as value, DisplayMember as description),
        /// made again when a member is set after it.</summary>
        public object DataSource
        {
            get => dataSource;
            set { dataSource = value; BindTokens(); }
        }
        void BindTokens()
        {
            if (dataSource == null) return;
            Tokens.Clear();
            var lb = new RepositoryItemLookUpEditBase { DataSource = dataSource, DisplayMember = DisplayMember, ValueMember = ValueMember };
            var made = new List<TokenEditToken>();
            foreach (var r in lb.GetRows())
                made.Add(new TokenEditToken(lb.GetRowDisplayText(r), Convert.ToString(lb.GetRowValue(r, ValueMember.Length > 0 ? ValueMember : DisplayMember))));
            Tokens.AddRange(made);
        }
    }

    public class RepositoryItemTrackBar : RepositoryItem
    {
        public VertAlignment Alignment { get; set; }
        public int Maximum { get; set; } = 10;
        public int Minimum { get; set; }
    }

    public class RepositoryItemZoomTrackBar : RepositoryItemTrackBar { }
}
