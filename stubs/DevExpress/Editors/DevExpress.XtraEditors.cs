// Stand-in for the DevExpress WinForms suite (not to be had here): the editors over Windows Forms controls
// (BaseEdit and the text, button, spin, memo, check, radio, picture and progress editors; labels, buttons, panels,
// split containers, forms and dialogs). The popup editors are in DevExpress.XtraEditors.Popup.cs.
using System;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;
using DevExpress.Utils;
using DevExpress.XtraEditors.Controls;
using DevExpress.XtraEditors.Repository;

namespace DevExpress.XtraEditors
{
    /// <summary>What an editor's StyleController is: a StyleController or a layout control.</summary>
    public interface IStyleController { }

    public class StyleController : Component, IStyleController
    {
        public AppearanceObject Appearance { get; } = new AppearanceObject();
    }

    /// <summary>A control DropDownButton can drop down (popup menus and popup containers).</summary>
    public interface IDXDropDownControl
    {
        void Show(Control owner, Point screenLocation);
    }

    public enum LabelAutoSizeMode { Default = 0, Horizontal = 1, None = 2, Vertical = 3 }
    public enum DropDownArrowStyle { Default = 0, Hide = 1, Show = 2, SplitButton = 3 }
    public enum FindMode { Default = 0, Always = 1, FindClick = 2 }
    public enum FindPanelBehavior { Default = 0, Filter = 1, Search = 2 }
    public enum PopupCloseMode { Normal = 0, Cancel = 1, Immediate = 2, ButtonClick = 3, CloseUpKey = 4 }
    public enum PopupWidthMode { Default = 0, ContentWidth = 1, UseEditorWidth = 2 }
    public enum RadioGroupItemsLayout { Default = 0, Column = 1, Flow = 2 }
    public enum SplitCollapsePanel { None = 0, Panel1 = 1, Panel2 = 2 }
    public enum SplitFixedPanel { None = 0, Panel1 = 1, Panel2 = 2 }
    public enum TextEditAutoCompleteMode { None = 0, Suggest = 1, Append = 2, SuggestAppend = 3 }

    /// <summary>The base of all editors: a control holding EditValue, with its settings in Properties.</summary>
    [ToolboxItem(false)]
    public class BaseEdit : Control
    {
        RepositoryItem properties;
        object editValue;

        public BaseEdit()
        {
            AttachProperties(CreateRepositoryItem());
        }
        protected virtual RepositoryItem CreateRepositoryItem() { return new RepositoryItem(); }
        /// <summary>Makes an item this editor's settings (a grid or bar item shares one among its editors).</summary>
        internal void AttachProperties(RepositoryItem item)
        {
            if (properties != null) properties.PropertiesChanged -= PropertiesChangedHandler;
            properties = item;
            properties.PropertiesChanged += PropertiesChangedHandler;
            OnPropertiesChanged();
        }
        void PropertiesChangedHandler(object sender, EventArgs e) { OnPropertiesChanged(); }
        /// <summary>Applies the settings to the hosted controls.</summary>
        protected virtual void OnPropertiesChanged() { UpdateDisplay(); }

        [DesignerSerializationVisibility(DesignerSerializationVisibility.Content)]
        public RepositoryItem Properties => properties;

        public event EventHandler EditValueChanged;
        public event ChangingEventHandler EditValueChanging;

        [Bindable(true), DefaultValue(null)]
        public virtual object EditValue
        {
            get => editValue;
            set => SetEditValue(value, false, true);
        }

        protected static bool SameValue(object a, object b)
        {
            bool na = a == null || a is DBNull, nb = b == null || b is DBNull;
            if (na || nb) return na && nb && (a == null) == (b == null);
            return a.Equals(b) && a.GetType() == b.GetType();
        }

        /// <summary>Sets the value; a change by the user can be cancelled in EditValueChanging. rewrite shows it.</summary>
        protected internal bool SetEditValue(object value, bool byUser, bool rewrite)
        {
            if (SameValue(editValue, value)) { if (rewrite) UpdateDisplay(); return true; }
            if (byUser)
            {
                if (ReadOnly) { UpdateDisplay(); return false; }
                var e = new ChangingEventArgs(editValue, value);
                OnEditValueChanging(e);
                if (e.Cancel) { UpdateDisplay(); return false; }
                value = e.NewValue;
                IsModified = true;
            }
            editValue = value;
            if (rewrite) UpdateDisplay();
            if (!properties.IsLoading) OnEditValueChanged(EventArgs.Empty);
            return true;
        }
        protected virtual void OnEditValueChanging(ChangingEventArgs e)
        {
            properties.RaiseEditValueChanging(this, e);
            EditValueChanging?.Invoke(this, e);
        }
        protected virtual void OnEditValueChanged(EventArgs e)
        {
            properties.RaiseEditValueChanged(this, e);
            EditValueChanged?.Invoke(this, e);
        }
        /// <summary>Shows EditValue in the hosted controls.</summary>
        protected virtual void UpdateDisplay() { }

        public virtual string DisplayText => properties.GetDisplayText(editValue);
        public bool ReadOnly { get => properties.ReadOnly; set => properties.ReadOnly = value; }
        /// <summary>
        /// StyleController is only stored here. DevExpress takes the editor's appearance and border
        /// from the controller, but nothing in this stub reads it.
        /// </summary>
        [DefaultValue(null)] public IStyleController StyleController { get; set; }
        [DefaultValue(false)] public bool EnterMoveNextControl { get; set; }
        [DefaultValue(null)] public object MenuManager { get; set; }
        [Browsable(false)] public bool IsModified { get; set; }
        /// <summary>
        /// ErrorText is only stored. DevExpress shows an error icon beside the editor with this
        /// text as its hint, which this stub never draws.
        /// </summary>
        [DefaultValue("")] public string ErrorText { get; set; } = "";
        public virtual void SelectAll() { }
        public virtual void Reset() { EditValue = null; }
        /// <summary>
        /// This stub always returns true. DevExpress's DoValidate runs the editor's validation (the
        /// Validating events) and returns false when the value fails it.
        /// </summary>
        public virtual bool DoValidate() { return true; }

        protected override void OnKeyDown(KeyEventArgs e)
        {
            properties.RaiseKeyDown(this, e);
            if (!e.Handled) base.OnKeyDown(e);
            if (!e.Handled && EnterMoveNextControl && e.KeyCode == Keys.Enter && e.Modifiers == Keys.None)
            {
                e.Handled = e.SuppressKeyPress = true;
                (FindForm() ?? Parent)?.SelectNextControl(this, true, true, true, true);
            }
        }
        protected override void OnKeyPress(KeyPressEventArgs e)
        {
            properties.RaiseKeyPress(this, e);
            if (!e.Handled) base.OnKeyPress(e);
        }
        internal void RaiseGotFocus(EventArgs e) { base.OnGotFocus(e); }
        internal void RaiseLostFocus(EventArgs e) { base.OnLostFocus(e); }
        /// <summary>Passes the hosted control's keyboard, mouse and focus events on as this editor's.</summary>
        internal void Forward(Control c)
        {
            c.KeyDown += (s, e) => OnKeyDown(e);
            c.KeyUp += (s, e) => OnKeyUp(e);
            c.KeyPress += (s, e) => OnKeyPress(e);
            c.GotFocus += (s, e) => RaiseGotFocus(e);
            c.LostFocus += (s, e) => RaiseLostFocus(e);
            c.Click += (s, e) => OnClick(e);
            c.DoubleClick += (s, e) => OnDoubleClick(e);
            c.MouseDown += (s, e) => OnMouseDown(Translate(c, e));
            c.MouseUp += (s, e) => OnMouseUp(Translate(c, e));
            c.MouseMove += (s, e) => OnMouseMove(Translate(c, e));
            c.MouseEnter += (s, e) => OnMouseEnter(e);
            c.MouseLeave += (s, e) => OnMouseLeave(e);
            c.DragEnter += (s, e) => OnDragEnter(e);
            c.DragOver += (s, e) => OnDragOver(e);
            c.DragDrop += (s, e) => OnDragDrop(e);
        }
        MouseEventArgs Translate(Control c, MouseEventArgs e)
        {
            var p = PointToClient(c.PointToScreen(e.Location));
            return new MouseEventArgs(e.Button, e.Clicks, p.X, p.Y, e.Delta);
        }
        /// <summary>The hosted control that takes the keyboard.</summary>
        protected virtual Control FocusTarget => null;
        protected override void OnGotFocus(EventArgs e)
        {
            var t = FocusTarget;
            if (t != null && t.CanFocus) t.Focus(); else base.OnGotFocus(e);
        }
        public override bool Focused => base.Focused || ContainsFocus;
    }

    /// <summary>The text box inside a TextEdit.</summary>
    [ToolboxItem(false)]
    public class TextBoxMaskBox : TextBox
    {
        public TextBoxMaskBox(BaseEdit owner) { OwnerEdit = owner; }
        public BaseEdit OwnerEdit { get; }
        // Mono gives a multiline box back its first height when its handle is made: the editor lays it out again.
        protected override void OnHandleCreated(EventArgs e) { base.OnHandleCreated(e); if (Multiline) Parent?.PerformLayout(); }
        protected override bool IsInputKey(Keys keyData)
        {
            if ((keyData & Keys.KeyCode) == Keys.Enter && OwnerEdit is TextEdit t && t.WantsEnter) return true;
            return base.IsInputKey(keyData);
        }
    }

    public class TextEdit : BaseEdit
    {
        internal readonly TextBoxMaskBox box;
        internal bool updating;
        DevExpress.Data.Mask.MaskEngine mask;

        public TextEdit()
        {
            box = new TextBoxMaskBox(this) { BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle, Dock = DockStyle.Fill };
            Controls.Add(box);
            Forward(box);
            box.TextChanged += (s, e) => { if (!updating) OnUserText(); OnTextChanged(e); };
            box.Enter += (s, e) => OnBoxEnter();
            box.Leave += (s, e) => OnBoxLeave();
            box.KeyPress += (s, e) => { if (!e.Handled && mask != null && !mask.Accepts(e.KeyChar)) e.Handled = true; };
            box.MouseWheel += (s, e) => OnMouseWheel(e);
            box.KeyDown += (s, e) => { if (e.KeyCode == Keys.Enter && !e.Handled) CommitText(); };
            Size = new Size(100, 20);
            OnPropertiesChanged();
        }
        protected override RepositoryItem CreateRepositoryItem() { return new RepositoryItemTextEdit(); }
        public new RepositoryItemTextEdit Properties => (RepositoryItemTextEdit)base.Properties;
        protected override Control FocusTarget => box;
        /// <summary>The text box the user types into.</summary>
        [Browsable(false)] public TextBox MaskBox => box;
        internal virtual bool WantsEnter => false;
        internal DevExpress.Data.Mask.MaskEngine Mask => mask;

        protected override void OnPropertiesChanged()
        {
            if (box == null) return;
            var p = Properties;
            mask = p.GetMask();
            if (mask.Kind == DevExpress.Data.Mask.MaskKind.None) mask = null;
            box.MaxLength = p.MaxLength > 0 ? p.MaxLength : 32767;
            box.CharacterCasing = p.CharacterCasing;
            box.PasswordChar = p.PasswordChar;
            box.ReadOnly = p.ReadOnly || BoxReadOnly;
            box.BorderStyle = p.BorderStyle == BorderStyles.NoBorder ? System.Windows.Forms.BorderStyle.None : System.Windows.Forms.BorderStyle.FixedSingle;
            var a = p.Appearance;
            box.BackColor = !a.BackColor.IsEmpty ? a.BackColor : SystemColors.Window;
            if (!a.ForeColor.IsEmpty) box.ForeColor = a.ForeColor;
            if (a.Font != null) box.Font = a.Font;
            box.TextAlign = a.TextOptions.ToHorizontalAlignment();
            var ao = p.AdvancedModeOptions;
            if (ao.AutoCompleteSource != AutoCompleteSource.None)
            {
                if (ao.AutoCompleteCustomSource != null) box.AutoCompleteCustomSource = ao.AutoCompleteCustomSource;
                box.AutoCompleteMode = (AutoCompleteMode)(int)ao.AutoCompleteMode;
                box.AutoCompleteSource = ao.AutoCompleteSource;
            }
            base.OnPropertiesChanged();
        }
        internal virtual bool BoxReadOnly => false;

        /// <summary>The text shown while the editor does not have the focus.</summary>
        public override string DisplayText => base.DisplayText;
        /// <summary>The text put in the box for the current value.</summary>
        protected virtual string BoxText()
        {
            if (mask != null && box.Focused) return mask.EditText(EditValue);
            return DisplayText;
        }
        protected override void UpdateDisplay()
        {
            if (box == null) return;
            updating = true;
            try { box.Text = BoxText(); }
            finally { updating = false; }
        }
        /// <summary>The user changed the text: the value follows it.</summary>
        protected virtual void OnUserText()
        {
            if (mask == null) { SetEditValue(box.Text, true, false); return; }
            if (mask.Kind == DevExpress.Data.Mask.MaskKind.Simple)
            {
                string laid = mask.Lay(box.Text);
                if (laid != box.Text)
                {
                    updating = true;
                    box.Text = laid; box.SelectionStart = laid.Length;
                    updating = false;
                }
            }
            if (mask.Kind == DevExpress.Data.Mask.MaskKind.Date) return; // a date is read when the box is left
            bool ok;
            object v = mask.Parse(box.Text, out ok);
            if (ok) SetEditValue(v, true, false);
        }
        protected virtual void OnBoxEnter() { if (mask != null && mask.Kind == DevExpress.Data.Mask.MaskKind.Numeric) UpdateDisplay(); }
        protected virtual void OnBoxLeave()
        {
            CommitText();
            if (IsHandleCreated && !IsDisposed) BeginInvoke((Action)UpdateDisplay);
        }
        /// <summary>Reads a masked text into EditValue (on leaving the box or Enter).</summary>
        void CommitText()
        {
            if (mask == null) return;
            // an empty box left over no value was not edited: the real editor raises no EditValueChanged
            if (box.Text.Length == 0 && (EditValue == null || EditValue is DBNull)) return;
            bool ok;
            object v = mask.Parse(box.Text, out ok);
            if (ok) SetEditValue(v, true, false);
        }

        public override string Text
        {
            get => box == null ? base.Text : box.Text;
            set
            {
                if (box == null) { base.Text = value; return; }
                if (ReadOnly) { EditValue = value; return; } // set by code, not typed: a read-only editor keeps it
                box.Text = value ?? "";
            }
        }
        public override void SelectAll() { box.SelectAll(); }
        public void Select(int start, int length) { box.Select(start, length); }
        public void DeselectAll() { box.DeselectAll(); }
        public int SelectionStart { get => box.SelectionStart; set => box.SelectionStart = value; }
        public int SelectionLength { get => box.SelectionLength; set => box.SelectionLength = value; }
        public string SelectedText { get => box.SelectedText; set => box.SelectedText = value; }
        public void ScrollToCaret() { box.ScrollToCaret(); }
        public Point GetPositionFromCharIndex(int index) => PointToClient(box.PointToScreen(box.GetPositionFromCharIndex(index)));
        public override bool AllowDrop { get => base.AllowDrop; set { base.AllowDrop = value; if (box != null) box.AllowDrop = value; } }
        protected override void OnEnabledChanged(EventArgs e) { base.OnEnabledChanged(e); }
    }

    public class MemoEdit : TextEdit
    {
        public MemoEdit()
        {
            box.Multiline = true; box.AcceptsReturn = true; box.ScrollBars = ScrollBars.Vertical;
            Size = new Size(100, 96);
            OnPropertiesChanged();
        }
        protected override RepositoryItem CreateRepositoryItem() { return new RepositoryItemMemoEdit(); }
        public new RepositoryItemMemoEdit Properties => (RepositoryItemMemoEdit)base.Properties;
        internal override bool WantsEnter => true;
        protected override void OnPropertiesChanged()
        {
            base.OnPropertiesChanged();
            if (box == null || !(base.Properties is RepositoryItemMemoEdit p)) return;
            box.WordWrap = p.WordWrap;
            box.ScrollBars = p.ScrollBars;
        }
    }

    /// <summary>A small button at the side of an editor that never takes the focus.</summary>
    [ToolboxItem(false)]
    internal class EditorButtonControl : Button
    {
        public EditorButtonControl(EditorButton b)
        {
            Button = b;
            SetStyle(ControlStyles.Selectable, false);
            TabStop = false;
            FlatStyle = FlatStyle.Flat;
            FlatAppearance.BorderColor = SystemColors.ControlDark;
            Width = b.Width > 0 ? b.Width : 18;
            Dock = b.IsLeft ? DockStyle.Left : DockStyle.Right;
            Enabled = b.Enabled;
            Visible = b.Visible;
            Font = new Font(FontFamily.GenericSansSerif, 7f);
            Padding = Padding.Empty;
            if (b.Image != null) Image = b.Image;
            else Text = Glyph(b);
        }
        public EditorButton Button { get; }
        static string Glyph(EditorButton b)
        {
            switch (b.Kind)
            {
                case ButtonPredefines.Combo: case ButtonPredefines.DropDown: return "\u25BC";
                case ButtonPredefines.Ellipsis: return "...";
                case ButtonPredefines.Plus: return "+";
                case ButtonPredefines.Minus: return "-";
                case ButtonPredefines.Delete: case ButtonPredefines.Close: case ButtonPredefines.Clear: return "\u00D7";
                case ButtonPredefines.Search: return "?";
                case ButtonPredefines.Redo: return "\u21BB";
                case ButtonPredefines.Options: return "\u2261";
                case ButtonPredefines.SpinUp: return "\u25B2";
                case ButtonPredefines.SpinDown: return "\u25BC";
                default: return b.Caption;
            }
        }
    }

    public class ButtonEdit : TextEdit
    {
        readonly Panel buttons = new Panel { Dock = DockStyle.Right, Width = 0 };
        public ButtonEdit()
        {
            Controls.Add(buttons);
            buttons.BringToFront();
            box.BringToFront();
            box.MouseDown += (s, e) => { if (e.Button == MouseButtons.Left) OnBoxMouseDown(); };
            OnPropertiesChanged();
        }
        protected override RepositoryItem CreateRepositoryItem() { return new RepositoryItemButtonEdit(); }
        public new RepositoryItemButtonEdit Properties => (RepositoryItemButtonEdit)base.Properties;
        internal override bool BoxReadOnly => Properties.TextEditStyle != TextEditStyles.Standard;
        public event ButtonPressedEventHandler ButtonClick;
        public event ButtonPressedEventHandler ButtonPressed;

        protected override void OnPropertiesChanged()
        {
            base.OnPropertiesChanged();
            if (buttons == null || box == null || !(base.Properties is RepositoryItemButtonEdit p)) return;
            buttons.SuspendLayout();
            foreach (Control c in buttons.Controls) c.Dispose();
            buttons.Controls.Clear();
            var list = new System.Collections.Generic.List<EditorButton>(p.Buttons);
            if (list.Count == 0 && p.DefaultButton.HasValue) list.Add(new EditorButton(p.DefaultButton.Value));
            AddExtraButtons(list);
            int w = 0;
            for (int i = list.Count - 1; i >= 0; i--)
            {
                var b = list[i];
                if (!b.Visible) continue;
                var c = new EditorButtonControl(b) { Dock = DockStyle.Left };
                c.MouseDown += (s, e) => { if (e.Button == MouseButtons.Left) OnEditorButtonDown(b); };
                c.Click += (s, e) => OnEditorButtonClick(b);
                buttons.Controls.Add(c);
                w += c.Width;
            }
            buttons.Width = w;
            buttons.ResumeLayout();
            // HideTextEditor: no typing (BoxReadOnly), but the value is still shown beside the buttons
            buttons.Dock = DockStyle.Right;
        }
        internal virtual void AddExtraButtons(System.Collections.Generic.List<EditorButton> list) { }
        internal virtual void OnEditorButtonDown(EditorButton b) { }
        /// <summary>A click on one of the side buttons.</summary>
        internal virtual void OnEditorButtonClick(EditorButton b)
        {
            if (!Enabled) return;
            if (box.Visible && box.CanFocus && !box.Focused) box.Focus();
            var e = new ButtonPressedEventArgs(b);
            ButtonPressed?.Invoke(this, e);
            Properties.RaiseButtonClick(this, e);
            ButtonClick?.Invoke(this, e);
        }
        internal virtual void OnBoxMouseDown() { }
    }

    public class HyperLinkEdit : ButtonEdit
    {
        public HyperLinkEdit()
        {
            box.ForeColor = Color.Blue;
            box.Font = new Font(box.Font, FontStyle.Underline);
            box.Cursor = Cursors.Hand;
            box.Click += (s, e) => { if (Properties.SingleClick) ShowBrowser(); };
            box.DoubleClick += (s, e) => { if (!Properties.SingleClick) ShowBrowser(); };
        }
        protected override RepositoryItem CreateRepositoryItem() { return new RepositoryItemHyperLinkEdit(); }
        public new RepositoryItemHyperLinkEdit Properties => (RepositoryItemHyperLinkEdit)base.Properties;
        public event OpenLinkEventHandler OpenLink;
        /// <summary>Opens the link (EditValue) unless an OpenLink handler handles it.</summary>
        public void ShowBrowser()
        {
            var e = new OpenLinkEventArgs(EditValue);
            OpenLink?.Invoke(this, e);
            if (Properties.RaiseOpenLink(this, e) || e.Handled) return;
            string s = Convert.ToString(e.EditValue);
            if (s.Length > 0) try { System.Diagnostics.Process.Start(s); } catch (Exception) { }
        }
    }

    /// <summary>A number editor with up/down buttons; EditValue and Value are Decimal.</summary>
    public class SpinEdit : ButtonEdit
    {
        public SpinEdit()
        {
            Properties.MaskSettings.Set("MaskManagerType", typeof(DevExpress.Data.Mask.NumericMaskManager));
            box.TextAlign = HorizontalAlignment.Right;
            box.KeyDown += (s, e) =>
            {
                if (e.KeyCode == Keys.Up) { Spin(1); e.Handled = true; }
                else if (e.KeyCode == Keys.Down) { Spin(-1); e.Handled = true; }
            };
            box.MouseWheel += (s, e) => { if (Properties.AllowMouseWheel && box.Focused) Spin(Math.Sign(e.Delta)); };
            base.EditValue = 0m;
        }
        protected override RepositoryItem CreateRepositoryItem() { return new RepositoryItemSpinEdit(); }
        public new RepositoryItemSpinEdit Properties => (RepositoryItemSpinEdit)base.Properties;
        internal override void AddExtraButtons(System.Collections.Generic.List<EditorButton> list)
        {
            list.Insert(0, new EditorButton(ButtonPredefines.SpinDown));
            list.Insert(0, new EditorButton(ButtonPredefines.SpinUp));
        }
        internal override void OnEditorButtonClick(EditorButton b)
        {
            if (b.Kind == ButtonPredefines.SpinUp) Spin(1);
            else if (b.Kind == ButtonPredefines.SpinDown) Spin(-1);
            else base.OnEditorButtonClick(b);
        }
        void Spin(int dir)
        {
            if (ReadOnly || !Enabled) return;
            SetEditValue(Properties.Clamp(Value + dir * Properties.Increment), true, true);
            if (box.Focused) box.SelectionStart = box.TextLength;
        }
        public override object EditValue
        {
            get => base.EditValue;
            set => base.EditValue = ToDecimal(value);
        }
        static object ToDecimal(object v)
        {
            if (v == null || v is DBNull) return v;
            if (v is string s && s.Trim().Length == 0) return null;
            try { return Convert.ToDecimal(v); } catch (Exception) { return v; }
        }
        public decimal Value
        {
            get { try { return Convert.ToDecimal(base.EditValue ?? 0m); } catch (Exception) { return 0m; } }
            set => EditValue = value;
        }
        protected override void OnBoxLeave()
        {
            if (base.EditValue is decimal d && Properties.Clamp(d) != d) SetEditValue(Properties.Clamp(d), true, true);
            base.OnBoxLeave();
        }
    }

    public class CheckEdit : BaseEdit
    {
        readonly CheckBox check;
        public CheckEdit()
        {
            check = new CheckBox { Dock = DockStyle.Fill, AutoCheck = false, UseVisualStyleBackColor = true };
            Controls.Add(check);
            Forward(check);
            check.Click += (s, e) => Toggle();
            check.KeyPress += (s, e) => { if (e.KeyChar == ' ') e.Handled = true; };
            Size = new Size(75, 19);
            base.EditValue = false;
            OnPropertiesChanged();
        }
        protected override RepositoryItem CreateRepositoryItem() { return new RepositoryItemCheckEdit(); }
        public new RepositoryItemCheckEdit Properties => (RepositoryItemCheckEdit)base.Properties;
        protected override Control FocusTarget => check;
        public event EventHandler CheckedChanged;
        public event EventHandler CheckStateChanged;

        void Toggle()
        {
            if (ReadOnly || !Enabled) return;
            var next = CheckState == CheckState.Checked ? CheckState.Unchecked
                : CheckState == CheckState.Unchecked && Properties.AllowGrayed ? CheckState.Indeterminate : CheckState.Checked;
            SetEditValue(Properties.FromCheckState(next), true, true);
        }
        protected override void OnPropertiesChanged()
        {
            if (check == null) return;
            var p = Properties;
            check.Text = p.Caption;
            p.Appearance.ApplyTo(check);
            check.CheckAlign = p.ContentAlignment.ToString() == "Far" ? ContentAlignment.MiddleRight : ContentAlignment.MiddleLeft;
            check.TextAlign = p.Appearance.TextOptions.ToContentAlignment(ContentAlignment.MiddleLeft);
            base.OnPropertiesChanged();
        }
        protected override void UpdateDisplay()
        {
            if (check == null) return;
            check.CheckState = Properties.ToCheckState(EditValue);
        }
        protected override void OnEditValueChanged(EventArgs e)
        {
            base.OnEditValueChanged(e);
            CheckStateChanged?.Invoke(this, e);
            CheckedChanged?.Invoke(this, e);
        }
        public CheckState CheckState
        {
            get => Properties.ToCheckState(EditValue);
            set => EditValue = Properties.FromCheckState(value);
        }
        [Bindable(true)]
        public bool Checked
        {
            get => CheckState == CheckState.Checked;
            set => CheckState = value ? CheckState.Checked : CheckState.Unchecked;
        }
        public override string Text { get => Properties.Caption; set => Properties.Caption = value; }
    }

    public class RadioGroup : BaseEdit
    {
        readonly TableLayoutPanel panel = new TableLayoutPanel { Dock = DockStyle.Fill };
        readonly FlowLayoutPanel flow = new FlowLayoutPanel { Dock = DockStyle.Fill };
        readonly System.Collections.Generic.List<RadioButton> radios = new System.Collections.Generic.List<RadioButton>();
        public RadioGroup()
        {
            Controls.Add(panel);
            Controls.Add(flow);
            Size = new Size(100, 96);
            OnPropertiesChanged();
        }
        protected override RepositoryItem CreateRepositoryItem() { return new RepositoryItemRadioGroup(); }
        public new RepositoryItemRadioGroup Properties => (RepositoryItemRadioGroup)base.Properties;
        protected override Control FocusTarget => radios.Find(r => r.Checked) ?? (radios.Count > 0 ? radios[0] : null);
        public event EventHandler SelectedIndexChanged;

        protected override void OnPropertiesChanged()
        {
            if (panel == null) return;
            var items = Properties.Items;
            if (radios.Count != items.Count || radios.Exists(r => !items.Contains((RadioGroupItem)r.Tag))) Build();
            base.OnPropertiesChanged();
        }
        protected override void OnSizeChanged(EventArgs e) { base.OnSizeChanged(e); if (panel != null && radios.Count > 0) Build(); }
        void Build()
        {
            foreach (var r in radios) r.Dispose();
            radios.Clear();
            panel.Controls.Clear(); panel.ColumnStyles.Clear(); panel.RowStyles.Clear();
            flow.Controls.Clear();
            var items = Properties.Items;
            bool useFlow = Properties.ItemsLayout == RadioGroupItemsLayout.Flow;
            flow.Visible = useFlow; panel.Visible = !useFlow;
            int n = Math.Max(1, items.Count);
            int cols = Properties.Columns > 0 ? Properties.Columns : Height >= n * 20 && Width < n * 90 ? 1 : n;
            int rows = (n + cols - 1) / cols;
            panel.ColumnCount = cols; panel.RowCount = rows;
            for (int c = 0; c < cols; c++) panel.ColumnStyles.Add(new ColumnStyle(SizeType.Percent, 100f / cols));
            for (int r = 0; r < rows; r++) panel.RowStyles.Add(new RowStyle(SizeType.Percent, 100f / rows));
            for (int i = 0; i < items.Count; i++)
            {
                var it = items[i];
                var rb = new RadioButton { Text = it.Description, Tag = it, Enabled = it.Enabled, AutoCheck = false, AutoSize = useFlow, Dock = useFlow ? DockStyle.None : DockStyle.Fill, Margin = new Padding(2, 0, 2, 0) };
                int idx = i;
                rb.Click += (s, e) => { if (!ReadOnly) SelectIndexByUser(idx); };
                Forward(rb);
                radios.Add(rb);
                if (useFlow) flow.Controls.Add(rb); else panel.Controls.Add(rb, i % cols, i / cols);
            }
            UpdateDisplay();
        }
        void SelectIndexByUser(int idx)
        {
            if (idx < 0 || idx >= Properties.Items.Count) return;
            SetEditValue(Properties.Items[idx].Value, true, true);
        }
        protected override void UpdateDisplay()
        {
            if (panel == null) return;
            int sel = SelectedIndex;
            for (int i = 0; i < radios.Count; i++) radios[i].Checked = i == sel;
        }
        protected override void OnEditValueChanged(EventArgs e)
        {
            base.OnEditValueChanged(e);
            SelectedIndexChanged?.Invoke(this, e);
        }
        public int SelectedIndex
        {
            get
            {
                var items = Properties.Items;
                for (int i = 0; i < items.Count; i++)
                    if (SameValue(items[i].Value, EditValue) || RepositoryItemLookUpEditBase.KeysEqual(items[i].Value, EditValue)) return i;
                return -1;
            }
            set => EditValue = value >= 0 && value < Properties.Items.Count ? Properties.Items[value].Value : null;
        }
    }

    public class PictureEdit : BaseEdit
    {
        readonly PictureBox picture = new PictureBox { Dock = DockStyle.Fill, SizeMode = PictureBoxSizeMode.Zoom, BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle };
        public PictureEdit()
        {
            Controls.Add(picture);
            Forward(picture);
            Size = new Size(100, 96);
            // The stub's menu has only Load and Clear. DevExpress's picture menu also offers Cut,
            // Copy, Paste and Save.
            var menu = new ContextMenuStrip();
            menu.Items.Add("Load...", null, (s, e) => LoadImage());
            menu.Items.Add("Clear", null, (s, e) => { if (!ReadOnly) SetEditValue(null, true, true); });
            picture.ContextMenuStrip = menu;
            OnPropertiesChanged();
        }
        protected override RepositoryItem CreateRepositoryItem() { return new RepositoryItemPictureEdit(); }
        public new RepositoryItemPictureEdit Properties => (RepositoryItemPictureEdit)base.Properties;
        protected override void OnPropertiesChanged()
        {
            if (picture == null) return;
            var m = Properties.SizeMode;
            picture.SizeMode = m == PictureSizeMode.Stretch ? PictureBoxSizeMode.StretchImage : m == PictureSizeMode.Clip ? PictureBoxSizeMode.Normal : PictureBoxSizeMode.Zoom;
            base.OnPropertiesChanged();
        }
        protected override void UpdateDisplay()
        {
            if (picture == null) return;
            var v = EditValue;
            if (v is Image img) picture.Image = img;
            else if (v is byte[] bytes && bytes.Length > 0)
                try { picture.Image = Image.FromStream(new System.IO.MemoryStream(bytes)); } catch (ArgumentException) { picture.Image = null; }
            else picture.Image = null;
        }
        /// <summary>The picture shown; setting it sets EditValue.</summary>
        public Image Image { get => picture.Image; set => EditValue = value; }
        /// <summary>Lets the user choose a picture file and shows it.</summary>
        public void LoadImage()
        {
            if (ReadOnly) return;
            using (var d = new OpenFileDialog { Filter = "Images|*.bmp;*.jpg;*.jpeg;*.png;*.gif;*.tif;*.tiff|All files|*.*" })
            {
                if (d.ShowDialog(FindForm()) != DialogResult.OK) return;
                using (var fs = System.IO.File.OpenRead(d.FileName))
                {
                    var ms = new System.IO.MemoryStream();
                    fs.CopyTo(ms); ms.Position = 0;
                    SetEditValue(Image.FromStream(ms), true, true);
                }
            }
        }
    }

    public class ProgressBarControl : BaseEdit
    {
        internal readonly ProgressBar bar = new ProgressBar { Dock = DockStyle.Fill };
        public ProgressBarControl()
        {
            Controls.Add(bar);
            Size = new Size(100, 18);
            base.EditValue = 0;
            OnPropertiesChanged();
        }
        protected override RepositoryItem CreateRepositoryItem() { return new RepositoryItemProgressBar(); }
        public new RepositoryItemProgressBar Properties => (RepositoryItemProgressBar)base.Properties;
        public event CustomDisplayTextEventHandler CustomDisplayText;
        protected override void OnPropertiesChanged()
        {
            if (bar == null || !(base.Properties is RepositoryItemProgressBar p)) return;
            bar.Minimum = Math.Min(p.Minimum, p.Maximum);
            bar.Maximum = Math.Max(p.Minimum, p.Maximum);
            bar.Step = p.Step;
            base.OnPropertiesChanged();
        }
        protected override void UpdateDisplay()
        {
            if (bar == null || !(base.Properties is RepositoryItemProgressBar)) return;
            bar.Value = Math.Max(bar.Minimum, Math.Min(bar.Maximum, Position));
            if (Properties.ShowTitle)
            {
                int range = Math.Max(1, bar.Maximum - bar.Minimum);
                string t = Properties.PercentView ? (100 * (bar.Value - bar.Minimum) / range) + "%" : Position.ToString();
                if (CustomDisplayText != null) { var e = new CustomDisplayTextEventArgs(Position, t); CustomDisplayText(this, e); t = e.DisplayText; }
                bar.Text = t;
            }
        }
        public int Position
        {
            get { try { return Convert.ToInt32(EditValue ?? 0); } catch (Exception) { return 0; } }
            set => EditValue = value;
        }
        public void PerformStep() { Position = Math.Min(Properties.Maximum, Position + Properties.Step); }
        public void Increment(int value) { Position = Math.Min(Properties.Maximum, Position + value); }
    }

    /// <summary>A progress bar that runs a marquee while not Stopped.</summary>
    public class MarqueeProgressBarControl : BaseEdit
    {
        readonly ProgressBar bar = new ProgressBar { Dock = DockStyle.Fill, Style = ProgressBarStyle.Marquee };
        public MarqueeProgressBarControl()
        {
            Controls.Add(bar);
            Size = new Size(100, 18);
            OnPropertiesChanged();
        }
        protected override RepositoryItem CreateRepositoryItem() { return new RepositoryItemMarqueeProgressBar(); }
        public new RepositoryItemMarqueeProgressBar Properties => (RepositoryItemMarqueeProgressBar)base.Properties;
        protected override void OnPropertiesChanged()
        {
            if (bar == null || !(base.Properties is RepositoryItemMarqueeProgressBar p)) return;
            bar.MarqueeAnimationSpeed = p.Stopped ? 0 : Math.Max(1, p.MarqueeAnimationSpeed);
            bar.Style = p.Stopped ? ProgressBarStyle.Blocks : ProgressBarStyle.Marquee;
            if (p.Stopped) bar.Value = bar.Minimum;
            base.OnPropertiesChanged();
        }
        public override string Text { get => base.Text; set { base.Text = value; if (bar != null) bar.Text = value; } }
    }

    public class LabelControl : Label
    {
        LabelAutoSizeMode autoSizeMode = LabelAutoSizeMode.Default;
        public LabelControl()
        {
            Appearance.Changed += (s, e) => ApplyAppearance();
            AutoSize = true;
        }
        public AppearanceObject Appearance { get; } = new AppearanceObject();
        [DefaultValue(null)] public IStyleController StyleController { get; set; }
        void ApplyAppearance()
        {
            Appearance.ApplyTo(this);
            TextAlign = Appearance.TextOptions.ToContentAlignment(ContentAlignment.TopLeft);
        }
        /// <summary>Horizontal grows the width to the text, Vertical the height (wrapping at the width), None keeps Size.</summary>
        [DefaultValue(LabelAutoSizeMode.Default)]
        public LabelAutoSizeMode AutoSizeMode
        {
            get => autoSizeMode;
            set
            {
                autoSizeMode = value;
                AutoSize = value == LabelAutoSizeMode.Default || value == LabelAutoSizeMode.Horizontal;
                FitHeight();
            }
        }
        void FitHeight()
        {
            if (autoSizeMode != LabelAutoSizeMode.Vertical || Width <= 0) return;
            var s = TextRenderer.MeasureText(Text, Font, new Size(Width, int.MaxValue), TextFormatFlags.WordBreak);
            if (s.Height + Padding.Vertical != Height) Height = s.Height + Padding.Vertical;
        }
        protected override void OnTextChanged(EventArgs e) { base.OnTextChanged(e); FitHeight(); }
        protected override void OnSizeChanged(EventArgs e) { base.OnSizeChanged(e); FitHeight(); }
        protected override void OnFontChanged(EventArgs e) { base.OnFontChanged(e); FitHeight(); }
    }

    public class HyperlinkLabelControl : LinkLabel
    {
        public HyperlinkLabelControl() { AutoSize = true; }
        [DefaultValue(null)] public IStyleController StyleController { get; set; }
        public AppearanceObject Appearance { get; } = new AppearanceObject();
    }

    public class SimpleButtonImageOptions
    {
        internal Action Changed;
        Image image;
        public Image Image { get => image; set { image = value; Changed?.Invoke(); } }
        public Size SvgImageSize { get; set; }
        public ContentAlignment Location { get; set; } = ContentAlignment.MiddleLeft;
    }

    public class SimpleButton : Button
    {
        PaintStyles paintStyle;
        public SimpleButton()
        {
            ImageOptions = new SimpleButtonImageOptions { Changed = ApplyImage };
            Appearance.Changed += (s, e) => ApplyAppearance();
            UseVisualStyleBackColor = true;
        }
        public AppearanceObject Appearance { get; } = new AppearanceObject();
        public SimpleButtonImageOptions ImageOptions { get; }
        [DefaultValue(null)] public IStyleController StyleController { get; set; }
        public PaintStyles PaintStyle
        {
            get => paintStyle;
            set { paintStyle = value; FlatStyle = value == PaintStyles.Light ? FlatStyle.Flat : FlatStyle.Standard; if (value == PaintStyles.Light) FlatAppearance.BorderSize = 0; }
        }
        void ApplyImage()
        {
            Image = ImageOptions.Image;
            ImageAlign = ContentAlignment.MiddleLeft;
            TextImageRelation = string.IsNullOrEmpty(Text) ? TextImageRelation.Overlay : TextImageRelation.ImageBeforeText;
            if (string.IsNullOrEmpty(Text)) ImageAlign = ContentAlignment.MiddleCenter;
        }
        void ApplyAppearance()
        {
            Appearance.ApplyTo(this);
            if (Appearance.Options.UseBorderColor && Appearance.BorderColor.A == 255) { FlatAppearance.BorderColor = Appearance.BorderColor; }
            TextAlign = Appearance.TextOptions.ToContentAlignment(ContentAlignment.MiddleCenter);
        }
    }

    /// <summary>A button with a drop-down arrow at its right; the arrow drops down DropDownControl.</summary>
    public class DropDownButton : SimpleButton
    {
        const int ArrowWidth = 16;
        DropDownArrowStyle arrowStyle;
        public event EventHandler ArrowButtonClick;
        [DefaultValue(null)] public object DropDownControl { get; set; }
        [DefaultValue(null)] public object MenuManager { get; set; }
        public DropDownArrowStyle DropDownArrowStyle { get => arrowStyle; set { arrowStyle = value; Invalidate(); } }
        bool ShowsArrow => arrowStyle != DropDownArrowStyle.Hide;
        protected override void OnPaint(PaintEventArgs e)
        {
            base.OnPaint(e);
            if (!ShowsArrow) return;
            int x = Width - ArrowWidth, cy = Height / 2;
            using (var pen = new Pen(SystemColors.ControlDark)) e.Graphics.DrawLine(pen, x, 4, x, Height - 5);
            var pts = new[] { new Point(x + 4, cy - 2), new Point(x + 12, cy - 2), new Point(x + 8, cy + 2) };
            using (var b = new SolidBrush(Enabled ? ForeColor : SystemColors.GrayText)) e.Graphics.FillPolygon(b, pts);
        }
        bool arrowHit;
        protected override void OnMouseDown(MouseEventArgs e)
        {
            arrowHit = ShowsArrow && e.X >= Width - ArrowWidth;
            base.OnMouseDown(e);
        }
        protected override void OnClick(EventArgs e)
        {
            if (arrowHit) { arrowHit = false; ShowDropDown(); return; }
            base.OnClick(e);
        }
        /// <summary>Raises ArrowButtonClick and drops the drop-down control down under the button.</summary>
        public void ShowDropDown()
        {
            ArrowButtonClick?.Invoke(this, EventArgs.Empty);
            var pt = PointToScreen(new Point(0, Height));
            if (DropDownControl is IDXDropDownControl dd) dd.Show(this, pt);
            else if (DropDownControl is ContextMenuStrip cms) cms.Show(this, new Point(0, Height));
        }
    }

    public class PanelControl : Panel, ISupportInitialize
    {
        BorderStyles borderStyle;
        public PanelControl() { base.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle; Appearance.Changed += (s, e) => Appearance.ApplyTo(this); }
        public void BeginInit() { }
        public void EndInit() { }
        public AppearanceObject Appearance { get; } = new AppearanceObject();
        public new BorderStyles BorderStyle
        {
            get => borderStyle;
            set { borderStyle = value; base.BorderStyle = value == BorderStyles.NoBorder ? System.Windows.Forms.BorderStyle.None : System.Windows.Forms.BorderStyle.FixedSingle; }
        }
    }

    public class GroupControl : GroupBox, ISupportInitialize
    {
        public void BeginInit() { }
        public void EndInit() { }
        public AppearanceObject Appearance { get; } = new AppearanceObject();
        public AppearanceObject AppearanceCaption { get; } = new AppearanceObject();
    }

    public class XtraScrollableControl : Panel
    {
        public XtraScrollableControl() { AutoScroll = true; }
    }

    public class XtraUserControl : UserControl { }

    /// <summary>A panel of a SplitContainerControl.</summary>
    [ToolboxItem(false)]
    public class SplitGroupPanel : Panel, ISupportInitialize
    {
        public void BeginInit() { }
        public void EndInit() { }
    }

    public class SplitMovingEventArgs : CancelEventArgs
    {
        public SplitMovingEventArgs() { }
        public SplitMovingEventArgs(int position) { Position = position; }
        public int Position { get; }
    }
    public delegate void SplitMovingEventHandler(object sender, SplitMovingEventArgs e);

    /// <summary>Two panels with a splitter; Horizontal places them side by side, Collapsed hides CollapsePanel.</summary>
    public class SplitContainerControl : SplitContainer
    {
        readonly SplitGroupPanel panel1 = new SplitGroupPanel { Dock = DockStyle.Fill };
        readonly SplitGroupPanel panel2 = new SplitGroupPanel { Dock = DockStyle.Fill };
        bool collapsed; SplitCollapsePanel collapsePanel; SplitFixedPanel fixedPanel = SplitFixedPanel.Panel1;
        int position = -1;
        public SplitContainerControl()
        {
            base.Panel1.Controls.Add(panel1);
            base.Panel2.Controls.Add(panel2);
            Orientation = Orientation.Vertical;
            base.SplitterMoving += (s, e) =>
            {
                if (SplitterMoving == null) return;
                var a = new SplitMovingEventArgs(e.SplitX);
                SplitterMoving(this, a);
                e.Cancel = a.Cancel;
            };
            base.SplitterMoved += (s, e) => { position = CurrentPosition(); };
        }
        public new SplitGroupPanel Panel1 => panel1;
        public new SplitGroupPanel Panel2 => panel2;
        public new event SplitMovingEventHandler SplitterMoving;
        /// <summary>True: panels side by side (a vertical splitter); false: one above the other.</summary>
        [DefaultValue(true)]
        public bool Horizontal
        {
            get => Orientation == Orientation.Vertical;
            set { Orientation = value ? Orientation.Vertical : Orientation.Horizontal; ApplyPosition(); }
        }
        public bool Collapsed { get => collapsed; set { collapsed = value; ApplyCollapse(); } }
        public SplitCollapsePanel CollapsePanel { get => collapsePanel; set { collapsePanel = value; ApplyCollapse(); } }
        public new SplitFixedPanel FixedPanel
        {
            get => fixedPanel;
            set { fixedPanel = value; base.FixedPanel = value == SplitFixedPanel.Panel2 ? System.Windows.Forms.FixedPanel.Panel2 : value == SplitFixedPanel.Panel1 ? System.Windows.Forms.FixedPanel.Panel1 : System.Windows.Forms.FixedPanel.None; ApplyPosition(); }
        }
        void ApplyCollapse()
        {
            Panel1Collapsed = collapsed && collapsePanel == SplitCollapsePanel.Panel1;
            Panel2Collapsed = collapsed && collapsePanel == SplitCollapsePanel.Panel2;
        }
        int Extent => Orientation == Orientation.Vertical ? Width : Height;
        int CurrentPosition() => fixedPanel == SplitFixedPanel.Panel2 ? Extent - SplitterDistance - SplitterWidth : SplitterDistance;
        /// <summary>The size of the fixed panel (Panel1 unless FixedPanel is Panel2).</summary>
        public int SplitterPosition
        {
            get => position >= 0 ? position : CurrentPosition();
            set { position = value; ApplyPosition(); }
        }
        void ApplyPosition()
        {
            if (position < 0) return;
            int d = fixedPanel == SplitFixedPanel.Panel2 ? Extent - position - SplitterWidth : position;
            int max = Extent - Panel2MinSize - SplitterWidth;
            if (max < Panel1MinSize) return;
            d = Math.Max(Panel1MinSize, Math.Min(max, d));
            try { if (SplitterDistance != d) SplitterDistance = d; } catch (Exception) { }
        }
        protected override void OnSizeChanged(EventArgs e) { base.OnSizeChanged(e); ApplyPosition(); }
    }

    public class FormIconOptions
    {
        internal Form Owner;
        public Icon Icon { get => Owner?.Icon; set { if (Owner != null) Owner.Icon = value; } }
        public Image Image { get; set; }
        public bool ShowIcon { get => Owner?.ShowIcon ?? true; set { if (Owner != null) Owner.ShowIcon = value; } }
    }

    /// <summary>
    /// This is a plain Windows Forms Form. DevExpress's XtraForm paints a skinned title bar and
    /// border, while here only Appearance and IconOptions are carried over to the form.
    /// </summary>
    public class XtraForm : Form
    {
        public XtraForm()
        {
            IconOptions = new FormIconOptions { Owner = this };
            Appearance.Changed += (s, e) => Appearance.ApplyTo(this);
        }
        public AppearanceObject Appearance { get; } = new AppearanceObject();
        public FormIconOptions IconOptions { get; }
    }

    public static class XtraMessageBox
    {
        /// <summary>
        /// Each overload calls the standard Windows Forms MessageBox, so the box is the system one
        /// and not the skinned dialog that DevExpress draws.
        /// </summary>
        public static DialogResult Show(string text) => MessageBox.Show(text);
        public static DialogResult Show(string text, string caption) => MessageBox.Show(text, caption);
        public static DialogResult Show(string text, string caption, MessageBoxButtons buttons) => MessageBox.Show(text, caption, buttons);
        public static DialogResult Show(string text, string caption, MessageBoxButtons buttons, MessageBoxIcon icon) => MessageBox.Show(text, caption, buttons, icon);
        public static DialogResult Show(IWin32Window owner, string text, string caption, MessageBoxButtons buttons, MessageBoxIcon icon) => MessageBox.Show(owner, text, caption, buttons, icon);
    }

    /// <summary>
    /// This dialog and the save and folder dialogs after it show the standard Windows Forms
    /// dialogs, copying the settings in and the chosen path back only on OK. DevExpress draws its
    /// own skinned dialogs.
    /// </summary>
    public class XtraOpenFileDialog : Component
    {
        public XtraOpenFileDialog() { }
        public XtraOpenFileDialog(IContainer container) { container?.Add(this); }
        public string FileName { get; set; } = "";
        public string[] FileNames { get; private set; } = new string[0];
        public string Filter { get; set; } = "";
        public string Title { get; set; } = "";
        public string InitialDirectory { get; set; } = "";
        public bool Multiselect { get; set; }
        public DialogResult ShowDialog() => ShowDialog(null);
        public DialogResult ShowDialog(IWin32Window owner)
        {
            using (var d = new OpenFileDialog { FileName = FileName, Filter = Filter, Title = Title, InitialDirectory = InitialDirectory, Multiselect = Multiselect })
            {
                var r = d.ShowDialog(owner);
                if (r == DialogResult.OK) { FileName = d.FileName; FileNames = d.FileNames; }
                return r;
            }
        }
    }

    public class XtraSaveFileDialog : Component
    {
        public XtraSaveFileDialog() { }
        public XtraSaveFileDialog(IContainer container) { container?.Add(this); }
        public string FileName { get; set; } = "";
        public string Filter { get; set; } = "";
        public string Title { get; set; } = "";
        public string InitialDirectory { get; set; } = "";
        public DialogResult ShowDialog() => ShowDialog(null);
        public DialogResult ShowDialog(IWin32Window owner)
        {
            using (var d = new SaveFileDialog { FileName = FileName, Filter = Filter, Title = Title, InitialDirectory = InitialDirectory })
            {
                var r = d.ShowDialog(owner);
                if (r == DialogResult.OK) FileName = d.FileName;
                return r;
            }
        }
    }

    public class XtraFolderBrowserDialog : Component
    {
        public XtraFolderBrowserDialog() { }
        public XtraFolderBrowserDialog(IContainer container) { container?.Add(this); }
        public string SelectedPath { get; set; } = "";
        public string Title { get; set; } = "";
        public Environment.SpecialFolder RootFolder { get; set; } = Environment.SpecialFolder.Desktop;
        public object DialogStyle { get; set; }
        public DialogResult ShowDialog() => ShowDialog(null);
        public DialogResult ShowDialog(IWin32Window owner)
        {
            using (var d = new FolderBrowserDialog { SelectedPath = SelectedPath, Description = Title, RootFolder = RootFolder })
            {
                var r = d.ShowDialog(owner);
                if (r == DialogResult.OK) SelectedPath = d.SelectedPath;
                return r;
            }
        }
    }

    public class ListBoxControl : ListBox, ISupportInitialize
    {
        public void BeginInit() { }
        public void EndInit() { }
        [DefaultValue(null)] public IStyleController StyleController { get; set; }
        /// <summary>None keeps the order items were added in; Ascending sorts them.</summary>
        public SortOrder SortOrder { get => Sorted ? SortOrder.Ascending : SortOrder.None; set => Sorted = value != SortOrder.None; }
    }

    public class ListBoxDrawItemEventArgs : EventArgs
    {
        public ListBoxDrawItemEventArgs(Graphics g, AppearanceObject appearance, Rectangle bounds, object item, int index, DrawItemState state)
        {
            Cache = g; Graphics = g; Appearance = appearance; Bounds = bounds; Item = item; Index = index; State = state;
        }
        public AppearanceObject Appearance { get; }
        public Rectangle Bounds { get; }
        /// <summary>What to paint with (a Graphics).</summary>
        public object Cache { get; }
        public Graphics Graphics { get; }
        public object Item { get; }
        public int Index { get; }
        public DrawItemState State { get; }
        public bool Handled { get; set; }
    }
    public delegate void ListBoxDrawItemEventHandler(object sender, ListBoxDrawItemEventArgs e);
}
