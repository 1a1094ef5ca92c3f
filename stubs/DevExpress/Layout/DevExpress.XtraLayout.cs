// Stand-in for DevExpress.XtraLayout (the layout control of the DevExpress WinForms suite, not to be had here).
// LayoutControl places each item's control where the designer stored it (Location/Size inside the parent group),
// paints captions beside the controls, frames groups and draws the tabs of tabbed groups. Hidden items and
// collapsed groups give up their height: what lies below them moves up. A layout control stored with no size fits its
// root to its client area. A group in Table mode puts its items in its rows and columns (an AutoSize row as high as its
// items); a Table root fills the control.
using System;
using System.Collections;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;
using DevExpress.XtraEditors.ButtonPanel;
using DevExpress.XtraLayout.Utils;
using WinPadding = System.Windows.Forms.Padding;

namespace DevExpress.XtraLayout
{
    public class BaseLayoutItem : Component, ISupportInitialize
    {
        string text = "";
        Point location;
        Size size;
        bool textVisible = true, enabled = true;
        LayoutVisibility visibility;
        internal bool hidden;
        internal LayoutControl owner;
        internal Rectangle bounds;   // placed rectangle in layout coordinates
        internal int effHeight;
        internal bool shown, wasShown;

        public string Name { get; set; }
        public object Tag { get; set; }
        public string CustomizationFormText { get; set; }
        public LayoutGroup Parent { get; internal set; }
        public virtual string Text { get { return text; } set { text = value ?? ""; Changed(); } }
        public Point Location { get { return location; } set { if (location != value) { location = value; Changed(); } } }
        public Size Size { get { return size; } set { if (size != value) { size = value; Changed(); } } }
        public int X { get { return location.X; } set { Location = new Point(value, location.Y); } }
        public int Y { get { return location.Y; } set { Location = new Point(location.X, value); } }
        public int Width { get { return size.Width; } set { Size = new Size(value, size.Height); } }
        public int Height { get { return size.Height; } set { Size = new Size(size.Width, value); } }
        // Where the item is shown, in layout coordinates (its stored place until it belongs to a LayoutControl).
        public Rectangle Bounds { get { var lc = Owner; lc?.EnsureArranged(); return lc != null ? bounds : new Rectangle(location, size); } }
        public bool TextVisible { get { return textVisible; } set { textVisible = value; Changed(); } }
        public Size TextSize { get; set; }
        public object TextLocation { get; set; }
        public int TextToControlDistance { get; set; } = -1;
        public TextAlignModeItem TextAlignMode { get; set; }
        public Size MinSize { get; set; }
        public Size MaxSize { get; set; }
        public SizeConstraintsType SizeConstraintsType { get; set; }
        public OptionsTableLayoutItem OptionsTableLayoutItem { get; } = new OptionsTableLayoutItem();
        public DevExpress.Utils.AppearanceObject AppearanceItemCaption { get; } = new DevExpress.Utils.AppearanceObject();
        public DevExpress.Utils.AppearanceObject AppearanceItemCaptionDisabled { get; } = new DevExpress.Utils.AppearanceObject();
        public LayoutVisibility Visibility { get { return visibility; } set { visibility = value; Changed(); } }
        public bool Visible { get { Owner?.EnsureArranged(); return shown; } }
        public bool IsHidden { get { return hidden; } }

        public bool Enabled
        {
            get { return enabled && (Parent == null || Parent.Enabled); }
            set { enabled = value; ApplyEnabled(Enabled); Changed(); }
        }

        internal virtual void ApplyEnabled(bool on) { }

        public virtual void BeginInit() { }
        public virtual void EndInit() { Changed(); }

        /// <summary>
        /// Only sets a flag: the item stays in its group's Items and gives up its height there, and
        /// it is not added to HiddenItems, whereas the real layout moves a hidden item out of its
        /// group into HiddenItems.
        /// </summary>
        public void HideToCustomization() { hidden = true; Changed(); }

        // (item to place beside, InsertType): an item with no group joins the other item's group beside it;
        // one hidden in place comes back where it was.
        public void RestoreFromCustomization(params object[] args)
        {
            hidden = false;
            var rel = args.Length > 0 ? args[0] as BaseLayoutItem : null;
            if (Parent == null && rel != null && rel.Parent != null)
            {
                var type = args.Length > 1 && args[1] is InsertType t ? t : InsertType.Bottom;
                rel.Parent.InsertBeside(this, rel, type);
            }
            Changed();
        }

        internal LayoutControl Owner { get { return owner ?? Parent?.Owner; } }
        internal bool HiddenSelf { get { return hidden || visibility == LayoutVisibility.Never; } }
        internal void Changed() { Owner?.RequestArrange(); }

        protected override void Dispose(bool disposing) { if (disposing) Parent?.Items.Remove(this); base.Dispose(disposing); }
        // Taken out of its group: its control (and those of its items) leave the layout control.
        internal virtual void Detach() { }
        internal bool autoSized;

        // A Custom size constraint caps the shown height at MaxSize.Height (0: no cap).
        internal virtual void Measure() { effHeight = HiddenSelf ? 0 : SizeConstraintsType == SizeConstraintsType.Custom && MaxSize.Height > 0 ? Math.Min(size.Height, MaxSize.Height) : size.Height; }

        // The height an AutoSize table row gives the item: its own, as it was before a table first sized it.
        internal int rowHeight = -1;
        internal int RowHeight { get { return rowHeight >= 0 ? rowHeight : size.Height; } }
        internal virtual void SizeToCell(Size cell) { rowHeight = RowHeight; Size = cell; }

        internal virtual void Place(Point origin, bool parentShown)
        {
            shown = parentShown && !HiddenSelf;
            bounds = new Rectangle(origin, new Size(size.Width, effHeight));
        }

        internal virtual void Paint(Graphics g, LayoutControl lc) { }
        internal virtual bool ClickAt(Point p, bool dbl) { return false; }
    }

    public class LayoutControlItem : BaseLayoutItem
    {
        Control control;
        bool placed;
        public LayoutControlItem() { }

        /// <summary>
        /// Declared but never raised in this stub; the real layout raises an item's Click when the
        /// user clicks the item.
        /// </summary>
        public event EventHandler Click;
        public Control Control
        {
            get { return control; }
            set
            {
                control = value;
                if (value != null && Owner != null && value.Parent != Owner) Owner.Controls.Add(value);
                // an item made in code takes its control's height
                if (value != null && autoSized && Height < value.Height + 4) { Height = value.Height + 4; Parent?.GrowTo(Parent.Items.Max(i => i.Y + i.Height)); }
                Changed();
            }
        }
        internal override void Detach()
        {
            if (control == null) return;
            control.Visible = false;
            control.Parent?.Controls.Remove(control);
            placed = false;
        }
        /// <summary>
        /// ControlAlignment is stored only: the control always fills its whole control area,
        /// whereas the real item uses it to align the control within that area. AllowHide is not
        /// checked by HideToCustomization either.
        /// </summary>
        public ContentAlignment ControlAlignment { get; set; }
        public bool AllowHide { get; set; } = true;
        public OptionsCustomization OptionsCustomization { get; } = new OptionsCustomization();

        internal override void ApplyEnabled(bool on) { if (control != null) control.Enabled = on; }

        // Text area and control area inside the item (2 px padding), text Left/Top/Right/Bottom of the control.
        internal Rectangle TextRect, ControlRect;

        internal override void Place(Point origin, bool parentShown)
        {
            base.Place(origin, parentShown);
            var inner = Rectangle.Inflate(bounds, -2, -2);
            TextRect = Rectangle.Empty;
            ControlRect = inner;
            if (TextVisible && Text.Length > 0)
            {
                int dist = TextToControlDistance >= 0 ? TextToControlDistance : Parent?.OptionsItemText.TextToControlDistance ?? 5;
                Size ts = TextSize.Width > 0 ? TextSize : TextRenderer.MeasureText(Text, Owner?.Font ?? Control.DefaultFont);
                string where = TextLocation?.ToString();
                if (where == "Top")
                {
                    TextRect = new Rectangle(inner.X, inner.Y, inner.Width, ts.Height);
                    ControlRect = new Rectangle(inner.X, inner.Y + ts.Height + dist, inner.Width, Math.Max(0, inner.Height - ts.Height - dist));
                }
                else if (where == "Bottom")
                {
                    TextRect = new Rectangle(inner.X, inner.Bottom - ts.Height, inner.Width, ts.Height);
                    ControlRect = new Rectangle(inner.X, inner.Y, inner.Width, Math.Max(0, inner.Height - ts.Height - dist));
                }
                else if (where == "Right")
                {
                    TextRect = new Rectangle(inner.Right - ts.Width, inner.Y, ts.Width, inner.Height);
                    ControlRect = new Rectangle(inner.X, inner.Y, Math.Max(0, inner.Width - ts.Width - dist), inner.Height);
                }
                else
                {
                    TextRect = new Rectangle(inner.X, inner.Y, ts.Width, inner.Height);
                    ControlRect = new Rectangle(inner.X + ts.Width + dist, inner.Y, Math.Max(0, inner.Width - ts.Width - dist), inner.Height);
                }
            }
            var lc = Owner;
            if (control == null || lc == null) return;
            if (control.Parent != lc) lc.Controls.Add(control);
            if (shown)
            {
                var r = ControlRect;
                r.Offset(lc.AutoScrollPosition);
                if (control.Bounds != r) control.Bounds = r;
            }
            if (shown != wasShown || !placed) control.Visible = shown;
            wasShown = shown;
            placed = true;
        }

        internal override void Paint(Graphics g, LayoutControl lc)
        {
            if (TextRect.IsEmpty) return;
            // Disabled captions go through DrawCaption in GrayText, and
            // AppearanceItemCaptionDisabled is never read, unlike the real layout, which paints a
            // disabled item's caption with that appearance.
            lc.DrawCaption(g, Text, TextRect, AppearanceItemCaption, Enabled, TextLocation?.ToString() == "Top" ? "Near" : null);
        }
    }

    public class EmptySpaceItem : BaseLayoutItem
    {
        public bool AllowHotTrack { get; set; }
    }

    public enum SimpleLabelAutoSizeMode { None = 0, Both = 1 }

    public class SimpleLabelItem : BaseLayoutItem
    {
        public SimpleLabelAutoSizeMode AutoSizeMode { get; set; }
        public OptionsPrintItem OptionsPrint { get; } = new OptionsPrintItem();

        internal override void Paint(Graphics g, LayoutControl lc)
        {
            if (Text.Length > 0) lc.DrawCaption(g, Text, Rectangle.Inflate(bounds, -2, -2), AppearanceItemCaption, Enabled, null);
        }
    }

    public class OptionsPrintItem
    {
        public DevExpress.Utils.AppearanceObject AppearanceItemText { get; } = new DevExpress.Utils.AppearanceObject();
    }

    public class OptionsCustomization
    {
        public ItemDragDropMode AllowDrag { get; set; }
        public ItemDragDropMode AllowDrop { get; set; }
    }

    public enum ItemDragDropMode { Default = 0, AllowDragAndAllowDrop = 1 }

    public class OptionsTableLayoutItem
    {
        public int ColumnIndex { get; set; }
        public int RowIndex { get; set; }
        public int ColumnSpan { get; set; } = 1;
        public int RowSpan { get; set; } = 1;
    }

    public class OptionsItemText
    {
        public int TextToControlDistance { get; set; } = 5;
    }

    public class ColumnDefinition
    {
        public SizeType SizeType { get; set; }
        public double Width { get; set; }
    }

    public class RowDefinition
    {
        public SizeType SizeType { get; set; }
        public double Height { get; set; }
    }

    public class OptionsTableLayoutGroup
    {
        public List<ColumnDefinition> ColumnDefinitions { get; } = new List<ColumnDefinition>();
        public List<RowDefinition> RowDefinitions { get; } = new List<RowDefinition>();
    }

    // Items of a group (or the flat list of a LayoutControl when it has no group): adding sets the item's Parent.
    public class LayoutItemCollection : Collection<BaseLayoutItem>
    {
        readonly LayoutGroup group;
        readonly bool hides;
        internal LayoutItemCollection(LayoutGroup group, bool hides = false) { this.group = group; this.hides = hides; }

        public void AddRange(IEnumerable<BaseLayoutItem> items) { foreach (var i in items) Add(i); }
        public BaseLayoutItem FindByName(string name) { return this.FirstOrDefault(i => i.Name == name); }

        protected override void InsertItem(int index, BaseLayoutItem item)
        {
            base.InsertItem(index, item);
            if (hides) item.hidden = true;
            if (group == null) return;
            if (item.Parent != null && item.Parent != group) item.Parent.Items.Remove(item);
            item.Parent = group;
            group.Changed();
        }

        protected override void RemoveItem(int index)
        {
            var item = this[index];
            base.RemoveItem(index);
            if (group != null && item.Parent == group) { foreach (var i in LayoutControl.Flatten(item)) i.Detach(); item.Parent = null; group.Changed(); }
        }

        protected override void ClearItems()
        {
            if (group != null) foreach (var i in this) { foreach (var d in LayoutControl.Flatten(i)) d.Detach(); i.Parent = null; }
            base.ClearItems();
            group?.Changed();
        }
    }

    public class HeaderButtonCollection : Collection<IBaseButton>
    {
        public void AddRange(IEnumerable<IBaseButton> buttons) { foreach (var b in buttons) Add(b); }
    }

    public class LayoutGroup : BaseLayoutItem
    {
        bool expanded = true;
        internal WinPadding insets;
        readonly List<KeyValuePair<Rectangle, IBaseButton>> buttonRects = new List<KeyValuePair<Rectangle, IBaseButton>>();
        Rectangle headerRect, expandRect;

        public LayoutGroup() { Items = new LayoutItemCollection(this); }
        public LayoutItemCollection Items { get; }
        public HeaderButtonCollection CustomHeaderButtons { get; } = new HeaderButtonCollection();
        public OptionsItemText OptionsItemText { get; } = new OptionsItemText();
        public OptionsTableLayoutGroup OptionsTableLayoutGroup { get; } = new OptionsTableLayoutGroup();
        public DevExpress.Utils.AppearanceObject AppearanceGroup { get; } = new DevExpress.Utils.AppearanceObject();
        public LayoutMode LayoutMode { get; set; }
        /// <summary>
        /// Stored only: AddItem and AddGroup always stack the new item below the others, whereas
        /// the real group places items side by side when this is Horizontal.
        /// </summary>
        public LayoutType DefaultLayoutType { get; set; }
        /// <summary>
        /// Stored only: Insets works out the space around the items from the stored sizes and never
        /// reads this padding, unlike the real group, which applies it.
        /// </summary>
        public Utils.Padding Padding { get; set; }
        public bool GroupBordersVisible { get; set; } = true;
        public object EnableIndentsWithoutBorders { get; set; }
        public object HeaderButtonsLocation { get; set; }
        public object ExpandButtonMode { get; set; }
        public bool ExpandButtonVisible { get; set; }
        public bool ExpandOnDoubleClick { get; set; }
        /// <summary>
        /// Captions are drawn as plain text whatever this is set to, so any formatting tags show
        /// literally, whereas the real layout renders them as formatting.
        /// </summary>
        public bool AllowHtmlStringInCaption { get; set; }

        public event EventHandler<XtraBars.Docking2010.BaseButtonEventArgs> CustomButtonClick;
        public event EventHandler<XtraBars.Docking2010.BaseButtonEventArgs> CustomButtonChecked;
        public event EventHandler<XtraBars.Docking2010.BaseButtonEventArgs> CustomButtonUnchecked;
        public event EventHandler Showing;

        public bool Expanded
        {
            get { return expanded; }
            set
            {
                if (expanded == value) return;
                expanded = value;
                Changed();
                Owner?.OnGroupExpandChanged(this);
            }
        }

        internal override void ApplyEnabled(bool on)
        {
            foreach (var i in Items) i.ApplyEnabled(on && i.Enabled);
        }

        public void BeginUpdate() { Owner?.BeginUpdate(); }
        public void EndUpdate() { Owner?.EndUpdate(); }
        public void Clear() { Items.Clear(); }
        public void Add(BaseLayoutItem item) { AddItemAtBottom(item); }
        public LayoutControlItem AddItem() { var i = new LayoutControlItem(); AddItemAtBottom(i); return i; }
        public BaseLayoutItem AddItem(BaseLayoutItem item) { AddItemAtBottom(item); return item; }
        public LayoutControlItem AddItem(string text, Control control) { var i = AddItem(); i.Text = text; i.Control = control; return i; }

        public LayoutControlGroup AddGroup() { var g = new LayoutControlGroup(); AddItemAtBottom(g); return g; }
        public LayoutControlGroup AddGroup(BaseLayoutItem beside, InsertType type)
        {
            var g = new LayoutControlGroup { Size = new Size(beside.Width, 60) };
            InsertBeside(g, beside, type);
            return g;
        }
        public TabbedControlGroup AddTabbedGroup() { var g = new TabbedControlGroup(); AddItemAtBottom(g); return g; }

        // Moves this group beside another (above/below/left/right of it, in that item's group).
        public void Move(BaseLayoutItem target, InsertType type)
        {
            Parent?.Items.Remove(this);
            target.Parent?.InsertBeside(this, target, type);
        }

        internal void AddItemAtBottom(BaseLayoutItem item)
        {
            int bottom = Items.Count == 0 ? 0 : Items.Max(i => i.Y + i.Height);
            if (item.Width == 0 && item is LayoutGroup g && g.Items.Count > 0)
            {
                // a group built in code before it is added: its items fill its width, with room for its caption and margins
                int w = Math.Max(ContentWidth, 100), side = 5, top = g.GroupBordersVisible && g.TextVisible ? 26 : side;
                foreach (var i in g.Items) if (i.autoSized) i.Width = w - 2 * side;
                item.Size = new Size(w, g.Items.Max(i => i.Y + i.Height) + top + side);
            }
            if (item.Width == 0) { item.Size = new Size(Math.Max(ContentWidth, 100), item.Height == 0 ? 24 : item.Height); item.autoSized = true; }
            item.Location = new Point(0, bottom);
            Items.Add(item);
            GrowTo(bottom + item.Height);
        }

        internal int ContentWidth { get { return Items.Count == 0 ? Width : Items.Max(i => i.X + i.Width); } }

        // Puts item against another item of this group, pushing what lies on that side further away.
        internal void InsertBeside(BaseLayoutItem item, BaseLayoutItem rel, InsertType type)
        {
            var r = new Rectangle(rel.Location, rel.Size);
            if (type == InsertType.Bottom || type == InsertType.Top)
            {
                int y = type == InsertType.Bottom ? r.Bottom : r.Y, h = item.Height;
                foreach (var i in Items) if (i.Y >= y && i != item) i.Y += h;
                item.Location = new Point(r.X, y);
                item.Width = r.Width;
                GrowTo(Items.Count == 0 ? y + h : Math.Max(Items.Max(i => i.Y + i.Height), y + h));
            }
            else
            {
                int x = type == InsertType.Right ? r.Right : r.X, w = item.Width;
                foreach (var i in Items) if (i.X >= x && i != item && i.Y < r.Bottom && r.Y < i.Y + i.Height) i.X += w;
                item.Location = new Point(x, r.Y);
                item.Height = r.Height;
            }
            Items.Add(item);
        }

        internal void GrowTo(int contentBottom)
        {
            var pad = Insets();
            int need = contentBottom + pad.Top + pad.Bottom;
            if (Height < need)
            {
                int d = need - Height;
                Height = need;
                if (Parent != null) foreach (var i in Parent.Items) if (i != this && i.Y >= Y + Height - d) i.Y += d;
                Parent?.GrowTo(Parent.Items.Max(i => i.Y + i.Height));
            }
        }

        // Space between the group's edge and its items, read from the stored sizes: the items are laid edge to edge,
        // so what is left of the group's size is border/caption (top) and equal margins left, right and bottom.
        internal WinPadding Insets()
        {
            if (Items.Count == 0) return GroupBordersVisible && TextVisible ? new WinPadding(2, Math.Min(Height, 24), 2, 2) : WinPadding.Empty;
            int w = Items.Max(i => i.X + i.Width), h = Items.Max(i => i.Y + i.Height);
            int side = Math.Min(14, Math.Max(0, (Width - w) / 2));
            int top = HasHeader || this is TabbedControlGroup ? Math.Min(Math.Max(side, Height - h - side), side + 30) : side;
            return new WinPadding(side, top, side, side);
        }

        internal bool HasHeader { get { return GroupBordersVisible && TextVisible && !(Parent is TabbedControlGroup); } }

        internal override void Measure()
        {
            insets = Insets();
            // a table sizes its items to their cells before they measure their own items
            if (LayoutMode == LayoutMode.Table) foreach (var i in Items) i.SizeToCell(TableCell(i).Size);
            foreach (var i in Items) i.Measure();
            if (HiddenSelf) { effHeight = 0; return; }
            if (!expanded) { effHeight = Math.Min(Height, insets.Top); return; }
            if (LayoutMode == LayoutMode.Table || Items.Count == 0) { effHeight = Height; return; }
            int origBottom = Items.Max(i => i.Y + i.Height);
            int newBottom = Compact();
            effHeight = Math.Max(0, Height - (origBottom - newBottom));
        }

        // Moves each item up to rest on the items above it (by their shown heights); returns the new content bottom.
        readonly Dictionary<BaseLayoutItem, int> newY = new Dictionary<BaseLayoutItem, int>();
        int Compact()
        {
            newY.Clear();
            int bottom = 0;
            foreach (var c in Items.OrderBy(i => i.Y))
            {
                int y = c.Y, best = -1;
                foreach (var d in Items)
                {
                    if (d == c || !newY.ContainsKey(d) || d.Y + d.Height > c.Y) continue;
                    if (d.X < c.X + c.Width && c.X < d.X + d.Width) best = Math.Max(best, newY[d] + d.effHeight);
                }
                if (best >= 0) y = best;
                newY[c] = y;
                bottom = Math.Max(bottom, y + c.effHeight);
            }
            return bottom;
        }

        internal Point ChildOffset(BaseLayoutItem c)
        {
            if (LayoutMode == LayoutMode.Table) return TableCell(c).Location;
            return new Point(c.X, newY.TryGetValue(c, out int y) ? y : c.Y);
        }

        Rectangle TableCell(BaseLayoutItem c)
        {
            var o = OptionsTableLayoutGroup; var t = c.OptionsTableLayoutItem;
            int W = Width - insets.Horizontal, H = Height - insets.Vertical;
            int[] xs = Spans(o.ColumnDefinitions.Select(d => Tuple.Create(d.Width, d.SizeType)).ToList(), W);
            // an AutoSize row is as high as the highest shown item that lies in it alone
            int[] ys = Spans(o.RowDefinitions.Select((d, r) => Tuple.Create(d.SizeType != SizeType.AutoSize ? d.Height
                : Items.Where(i => !i.HiddenSelf && i.OptionsTableLayoutItem.RowIndex == r && i.OptionsTableLayoutItem.RowSpan == 1)
                       .Select(i => (double)i.RowHeight).DefaultIfEmpty(0).Max(), d.SizeType)).ToList(), H);
            int Pos(int[] a, int i) { return a.Take(Math.Min(i, a.Length)).Sum(); }
            return new Rectangle(Pos(xs, t.ColumnIndex), Pos(ys, t.RowIndex),
                Pos(xs, t.ColumnIndex + t.ColumnSpan) - Pos(xs, t.ColumnIndex), Pos(ys, t.RowIndex + t.RowSpan) - Pos(ys, t.RowIndex));
        }

        static int[] Spans(List<Tuple<double, SizeType>> defs, int total)
        {
            double abs = defs.Where(d => d.Item2 != SizeType.Percent).Sum(d => d.Item1);
            double pct = defs.Where(d => d.Item2 == SizeType.Percent).Sum(d => d.Item1);
            return defs.Select(d => (int)(d.Item2 == SizeType.Percent ? Math.Max(0, total - abs) * d.Item1 / (pct == 0 ? 1 : pct) : d.Item1)).ToArray();
        }

        internal override void Place(Point origin, bool parentShown)
        {
            base.Place(origin, parentShown);
            if (shown && !wasShown) Showing?.Invoke(this, EventArgs.Empty);
            wasShown = shown;
            var inner = new Point(origin.X + insets.Left, origin.Y + insets.Top);
            foreach (var c in Items)
            {
                var p = ChildOffset(c);
                if (LayoutMode == LayoutMode.Table)
                {
                    c.effHeight = c.HiddenSelf ? 0 : c.Height;
                }
                c.Place(new Point(inner.X + p.X, inner.Y + p.Y), shown && expanded);
            }
        }

        internal override void Paint(Graphics g, LayoutControl lc)
        {
            headerRect = expandRect = Rectangle.Empty;
            buttonRects.Clear();
            if (!shown) return;
            if (HasHeader)
            {
                var b = bounds;
                using (var pen = new Pen(SystemColors.ControlDark)) g.DrawRectangle(pen, b.X, b.Y, b.Width - 1, b.Height - 1);
                headerRect = new Rectangle(b.X + 1, b.Y + 1, b.Width - 2, Math.Max(18, Math.Min(insets.Top, 26) - 4));
                using (var br = new SolidBrush(SystemColors.ControlLight)) g.FillRectangle(br, headerRect);
                int x = headerRect.X + 6;
                if (ExpandButtonVisible)
                {
                    expandRect = new Rectangle(x, headerRect.Y + (headerRect.Height - 11) / 2, 11, 11);
                    g.DrawRectangle(SystemPens.ControlDarkDark, expandRect);
                    g.DrawLine(SystemPens.ControlText, expandRect.X + 2, expandRect.Y + 5, expandRect.Right - 2, expandRect.Y + 5);
                    if (!expanded) g.DrawLine(SystemPens.ControlText, expandRect.X + 5, expandRect.Y + 2, expandRect.X + 5, expandRect.Bottom - 2);
                    x = expandRect.Right + 6;
                }
                // Only AppearanceGroup.ForeColor is read: the caption always uses the layout
                // control's font in bold, unlike the real group, which honours the appearance
                // font.
                using (var f = new Font(lc.Font, FontStyle.Bold))
                {
                    var fore = AppearanceGroup.ForeColor.IsEmpty ? SystemColors.ControlText : AppearanceGroup.ForeColor;
                    var ts = TextRenderer.MeasureText(g, Text, f);
                    TextRenderer.DrawText(g, Text, f, new Rectangle(x, headerRect.Y, ts.Width, headerRect.Height), Enabled ? fore : SystemColors.GrayText, TextFormatFlags.VerticalCenter | TextFormatFlags.SingleLine);
                    x += ts.Width + 8;
                }
                foreach (var btn in CustomHeaderButtons)
                {
                    var p = btn.Properties;
                    if (!p.Visible) continue;
                    var ts = TextRenderer.MeasureText(g, p.Caption ?? "", lc.Font);
                    var r = new Rectangle(x, headerRect.Y + 1, ts.Width + 12, headerRect.Height - 2);
                    ButtonRenderer.DrawButton(g, r, p.Caption ?? "", lc.Font, false,
                        !p.Enabled ? System.Windows.Forms.VisualStyles.PushButtonState.Disabled : p.Checked ? System.Windows.Forms.VisualStyles.PushButtonState.Pressed : System.Windows.Forms.VisualStyles.PushButtonState.Normal);
                    buttonRects.Add(new KeyValuePair<Rectangle, IBaseButton>(r, btn));
                    x = r.Right + 4;
                }
            }
            if (expanded) foreach (var c in Items) if (c.shown) c.Paint(g, lc);
        }

        internal override bool ClickAt(Point p, bool dbl)
        {
            if (!shown || !bounds.Contains(p)) return false;
            if (!dbl && expandRect.Contains(p)) { Expanded = !Expanded; return true; }
            foreach (var kv in buttonRects)
            {
                if (dbl || !kv.Key.Contains(p)) continue;
                var props = kv.Value.Properties;
                if (!props.Enabled) return true;
                var e = new XtraBars.Docking2010.BaseButtonEventArgs { Button = kv.Value };
                // GroupIndex is not read, so check buttons that share one toggle on their own,
                // whereas in the real header buttons only one button of a group can be checked at
                // a time.
                if (props.Style?.ToString() == "CheckButton")
                {
                    props.Checked = !props.Checked;
                    (props.Checked ? CustomButtonChecked : CustomButtonUnchecked)?.Invoke(this, e);
                }
                CustomButtonClick?.Invoke(this, e);
                Owner?.Invalidate();
                return true;
            }
            if (headerRect.Contains(p)) { if (dbl && ExpandOnDoubleClick) Expanded = !Expanded; return true; }
            if (expanded) foreach (var c in Items) if (c.shown && c.ClickAt(p, dbl)) return true;
            return false;
        }
    }

    public class LayoutControlGroup : LayoutGroup
    {
    }

    public class LayoutTabPageChangedEventArgs : EventArgs
    {
        public LayoutTabPageChangedEventArgs(LayoutGroup prevPage, LayoutGroup page) { PrevPage = prevPage; Page = page; }
        public LayoutGroup Page { get; }
        public LayoutGroup PrevPage { get; }
    }

    public class TabbedControlGroup : LayoutGroup
    {
        LayoutControlGroup selected;
        readonly List<KeyValuePair<Rectangle, LayoutControlGroup>> tabRects = new List<KeyValuePair<Rectangle, LayoutControlGroup>>();

        public TabbedControlGroup() { GroupBordersVisible = false; }
        public LayoutItemCollection TabPages { get { return Items; } }
        public event EventHandler<LayoutTabPageChangedEventArgs> SelectedPageChanged;

        public LayoutControlGroup SelectedTabPage
        {
            get { return selected ?? TabPages.OfType<LayoutControlGroup>().FirstOrDefault(); }
            set
            {
                var prev = SelectedTabPage;
                selected = value;
                Changed();
                if (prev != value) SelectedPageChanged?.Invoke(this, new LayoutTabPageChangedEventArgs(prev, value));
            }
        }
        public int SelectedTabPageIndex
        {
            get { return TabPages.IndexOf(SelectedTabPage); }
            set { SelectedTabPage = TabPages[value] as LayoutControlGroup; }
        }
        public string SelectedTabPageName { get { return SelectedTabPage?.Name; } }

        public LayoutControlGroup AddTabPage() { return AddTabPage(""); }
        public LayoutControlGroup AddTabPage(string text)
        {
            var ins = Insets();
            var page = new LayoutControlGroup { Text = text, Size = new Size(Math.Max(0, Width - ins.Horizontal), Math.Max(0, Height - ins.Vertical)) };
            TabPages.Add(page);
            return page;
        }

        internal override void Measure()
        {
            base.Measure();
            if (!HiddenSelf) effHeight = Height;
        }

        // Its pages fill the cell below the tab strip (24 px), 2 px in from the sides and bottom.
        internal override void SizeToCell(Size cell)
        {
            base.SizeToCell(cell);
            foreach (var p in TabPages) p.Size = new Size(Math.Max(0, cell.Width - 4), Math.Max(0, cell.Height - 26));
        }

        internal override void Place(Point origin, bool parentShown)
        {
            shown = parentShown && !HiddenSelf;
            bounds = new Rectangle(origin, new Size(Width, effHeight));
            var sel = SelectedTabPage;
            foreach (var c in Items)
                c.Place(new Point(origin.X + insets.Left + c.X, origin.Y + insets.Top + c.Y), shown && c == sel);
        }

        internal override void Paint(Graphics g, LayoutControl lc)
        {
            tabRects.Clear();
            if (!shown) return;
            var sel = SelectedTabPage;
            int h = Math.Max(18, Math.Min(insets.Top, 24) - 2);
            int x = bounds.X + insets.Left, y = bounds.Y + insets.Top - h - 2;
            if (y < bounds.Y) y = bounds.Y;
            var page = new Rectangle(bounds.X + insets.Left - 4, y + h, bounds.Width - insets.Horizontal + 8, bounds.Bottom - (y + h) - insets.Bottom + 4);
            g.DrawRectangle(SystemPens.ControlDark, page);
            foreach (var p in Items.OfType<LayoutControlGroup>())
            {
                if (p.HiddenSelf) continue;
                var w = TextRenderer.MeasureText(g, p.Text, lc.Font).Width + 16;
                var r = new Rectangle(x, y, w, h);
                using (var br = new SolidBrush(p == sel ? SystemColors.Window : SystemColors.ControlLight)) g.FillRectangle(br, r);
                g.DrawRectangle(SystemPens.ControlDark, r);
                if (p == sel) g.DrawLine(SystemPens.Window, r.X + 1, r.Bottom, r.Right - 1, r.Bottom);
                TextRenderer.DrawText(g, p.Text, lc.Font, r, p.Enabled ? SystemColors.ControlText : SystemColors.GrayText, TextFormatFlags.HorizontalCenter | TextFormatFlags.VerticalCenter | TextFormatFlags.SingleLine);
                tabRects.Add(new KeyValuePair<Rectangle, LayoutControlGroup>(r, p));
                x = r.Right + 1;
            }
            if (sel != null && sel.shown) sel.Paint(g, lc);
        }

        internal override bool ClickAt(Point p, bool dbl)
        {
            if (!shown || !bounds.Contains(p)) return false;
            foreach (var kv in tabRects)
                if (kv.Key.Contains(p)) { if (kv.Value.Enabled) SelectedTabPage = kv.Value; return true; }
            var sel = SelectedTabPage;
            return sel != null && sel.ClickAt(p, dbl);
        }
    }

    public enum TextAlignModeItem { UseParentOptions = 0, AutoSize = 1, CustomSize = 2 }

    public enum SizeConstraintsType { Default = 0, Custom = 1 }

    public enum MoveFocusDirection { AcrossThenDown = 0, AcrossGroupsThenDown = 1, DownThenAcross = 2 }

    public class OptionsFocus
    {
        public OptionsFocus() { }
        public OptionsFocus(MoveFocusDirection direction, bool allowFocusGroups) { MoveFocusDirection = direction; AllowFocusGroups = allowFocusGroups; }
        public MoveFocusDirection MoveFocusDirection { get; set; }
        public bool AllowFocusGroups { get; set; }
        public bool AllowFocusTabbedGroups { get; set; }
        public bool AllowFocusControlOnActivatedTabPage { get; set; }
    }

    public class OptionsCustomizationForm
    {
        public Rectangle? DesignTimeCustomizationFormPositionAndSize { get; set; }
        /// <summary>
        /// The stub's customization form has no load, save or property-grid buttons, so these
        /// options are stored only.
        /// </summary>
        public bool ShowLoadButton { get; set; } = true;
        public bool ShowSaveButton { get; set; } = true;
        public bool ShowPropertyGrid { get; set; }
    }

    public class FocusHelper
    {
        readonly LayoutControl lc;
        internal FocusHelper(LayoutControl lc) { this.lc = lc; }

        // Focuses the first shown control of the group, across then down.
        public bool FocusFirstInGroup(LayoutGroup group, bool forward)
        {
            lc.EnsureArranged();
            var first = LayoutControl.Flatten(group).OfType<LayoutControlItem>()
                .Where(i => i.shown && i.Control != null && i.Control.CanFocus)
                .OrderBy(i => i.bounds.Y).ThenBy(i => i.bounds.X).FirstOrDefault();
            if (first == null) return false;
            lc.ScrollControlIntoView(first.Control);
            return first.Control.Focus();
        }
    }

    public class LayoutControl : Panel, ISupportInitialize, DevExpress.XtraEditors.IStyleController
    {
        LayoutControlGroup root;
        int updates;
        bool dirty, arranging, posted;

        public LayoutControl()
        {
            AutoScroll = true;
            DoubleBuffered = true;
            ResizeRedraw = true;
            FocusHelper = new FocusHelper(this);
            HiddenItems = new LayoutItemCollection(null, true);
        }

        public event EventHandler<LayoutGroupEventArgs> GroupExpandChanged;
        public FocusHelper FocusHelper { get; }
        public LayoutItemCollection HiddenItems { get; }
        /// <summary>
        /// Stored only: the stub sets no tab order from these options, whereas the real layout
        /// orders Tab moves across its items by MoveFocusDirection.
        /// </summary>
        public OptionsFocus OptionsFocus { get; } = new OptionsFocus();
        public OptionsCustomizationForm OptionsCustomizationForm { get; } = new OptionsCustomizationForm();

        public LayoutControlGroup Root
        {
            get { return root; }
            set { if (root != null) root.owner = null; root = value; if (value != null) value.owner = this; RequestArrange(); }
        }

        // Every item of the layout, groups and tab pages included, and the hidden ones.
        public LayoutItemCollection Items
        {
            get
            {
                var all = new LayoutItemCollection(null);
                foreach (var i in Flatten(root).Concat(HiddenItems.SelectMany(Flatten)).Distinct()) all.Add(i);
                return all;
            }
        }

        internal static IEnumerable<BaseLayoutItem> Flatten(BaseLayoutItem item)
        {
            if (item == null) yield break;
            yield return item;
            if (item is LayoutGroup g) foreach (var c in g.Items.ToList()) foreach (var d in Flatten(c)) yield return d;
        }

        public LayoutControlItem AddItem() { if (Root == null) Root = new LayoutControlGroup { Size = Size }; return Root.AddItem(); }
        public LayoutControlItem AddItem(string text, Control control) { var i = AddItem(); i.Text = text; i.Control = control; return i; }
        public void Clear() { Root?.Clear(); HiddenItems.Clear(); }
        public Control GetControlByName(string name) { return Controls.Find(name, true).FirstOrDefault(); }

        public void BeginInit() { updates++; }
        public void EndInit() { EndUpdate(); }
        public void BeginUpdate() { updates++; }
        public void EndUpdate() { if (updates > 0) updates--; if (updates == 0) RequestArrange(); }
        public void LayoutChanged() { dirty = true; EnsureArranged(); }

        internal void OnGroupExpandChanged(LayoutGroup g) { GroupExpandChanged?.Invoke(this, new LayoutGroupEventArgs(g)); }

        internal void RequestArrange()
        {
            if (arranging) return;
            dirty = true;
            if (updates > 0 || !IsHandleCreated || posted) return;
            posted = true;
            BeginInvoke((Action)(() => { posted = false; EnsureArranged(); }));
        }

        internal void EnsureArranged()
        {
            if (!dirty || arranging || updates > 0 || root == null) return;
            arranging = true;
            SuspendLayout();
            try
            {
                dirty = false;
                // a table root fills the control, as the real layout's root does (its cells are shares of it)
                if (root.LayoutMode == LayoutMode.Table) root.Size = ClientSize; else FitRoot();
                root.Measure();
                root.Place(root.Location, true);
                foreach (var h in HiddenItems.Where(h => h.Parent == null)) { h.owner = this; h.Measure(); h.Place(Point.Empty, false); }
                AutoScrollMinSize = new Size(root.Width, root.effHeight);
            }
            finally { ResumeLayout(false); arranging = false; }
            Invalidate();
        }

        // DevExpress fits the root group to the layout control. The stand-in keeps the designer's places (a form opens
        // at the size it was designed at), except in a layout control the designer stored with no size (designed with
        // its panel collapsed, as the NPI search panels): there the items share the client area's extra width in
        // proportion, and those whose control has no fixed height (a grid), with the groups holding them, take its
        // extra height.
        bool storedEmpty;
        Dictionary<BaseLayoutItem, Rectangle> designed;
        protected override void OnSizeChanged(EventArgs e) { if (updates > 0 && Size.IsEmpty) storedEmpty = true; base.OnSizeChanged(e); }
        protected override void OnResize(EventArgs e) { if (storedEmpty) dirty = true; base.OnResize(e); if (root?.LayoutMode == LayoutMode.Table) RequestArrange(); }

        void FitRoot()
        {
            if (!storedEmpty || ClientSize.Width == 0 || root.Items.Count == 0) return;
            if (designed == null) designed = Flatten(root).Distinct().ToDictionary(i => i, i => new Rectangle(i.Location, i.Size));
            Rectangle r0 = designed[root];
            Fit(root, Math.Max(r0.Width, ClientSize.Width), root.Items.Any(Grows) ? Math.Max(0, ClientSize.Height - r0.Height) : 0);
        }

        // The group takes width w and dy more height; its items are spread over its width, margins kept.
        void Fit(LayoutGroup g, int w, int dy)
        {
            Rectangle r0 = designed[g];
            var items = g.Items.Where(designed.ContainsKey).ToList();
            g.Size = new Size(w, r0.Height + dy);
            if (items.Count == 0) return;
            int w0 = items.Max(i => designed[i].Right);
            double fx = Math.Max(1.0, (double)(w - (r0.Width - w0)) / Math.Max(1, w0));
            var grow = items.Where(Grows).ToList();
            int growTop = grow.Count == 0 ? int.MaxValue : grow.Min(i => designed[i].Y);
            int growBottom = grow.Count == 0 ? int.MaxValue : grow.Where(i => designed[i].Y == growTop).Max(i => designed[i].Bottom);
            foreach (var i in items)
            {
                Rectangle d = designed[i];
                int x = (int)(d.X * fx), h = grow.Contains(i) && d.Y == growTop ? dy : 0;
                i.Location = new Point(x, d.Y >= growBottom ? d.Y + dy : d.Y);
                if (i is LayoutGroup sub) Fit(sub, (int)(d.Right * fx) - x, h);
                else i.Size = new Size((int)(d.Right * fx) - x, d.Height + h);
            }
        }

        static bool Grows(BaseLayoutItem i)
        {
            if (i is LayoutGroup g) return g.Items.Any(Grows);
            var c = (i as LayoutControlItem)?.Control;
            return c != null && !(c is XtraEditors.BaseEdit && !(c is XtraEditors.MemoEdit)) && !(c is XtraEditors.SimpleButton) && !(c is XtraEditors.LabelControl);
        }

        protected override void OnHandleCreated(EventArgs e) { base.OnHandleCreated(e); EnsureArranged(); }
        protected override void OnLayout(LayoutEventArgs levent) { EnsureArranged(); base.OnLayout(levent); }
        protected override void OnScroll(ScrollEventArgs se) { base.OnScroll(se); Invalidate(); }
        protected override void OnMouseWheel(MouseEventArgs e) { base.OnMouseWheel(e); Invalidate(); }

        protected override void OnPaint(PaintEventArgs e)
        {
            base.OnPaint(e);
            EnsureArranged();
            if (root == null) return;
            e.Graphics.TranslateTransform(AutoScrollPosition.X, AutoScrollPosition.Y);
            root.Paint(e.Graphics, this);
        }

        protected override void OnMouseClick(MouseEventArgs e) { base.OnMouseClick(e); HitClick(e.Location, false); }
        protected override void OnMouseDoubleClick(MouseEventArgs e) { base.OnMouseDoubleClick(e); HitClick(e.Location, true); }

        void HitClick(Point p, bool dbl)
        {
            EnsureArranged();
            p.Offset(-AutoScrollPosition.X, -AutoScrollPosition.Y);
            if (root != null && root.ClickAt(p, dbl)) Invalidate();
        }

        internal void DrawCaption(Graphics g, string text, Rectangle r, DevExpress.Utils.AppearanceObject app, bool enabled, string hAlign)
        {
            var font = app.Options.UseFont && app.Font != null ? app.Font : Font;
            var fore = !enabled ? SystemColors.GrayText : !app.ForeColor.IsEmpty ? app.ForeColor : ForeColor;
            var flags = TextFormatFlags.VerticalCenter | TextFormatFlags.EndEllipsis | TextFormatFlags.WordBreak;
            string h = app.Options.UseTextOptions ? app.TextOptions.HAlignment.ToString() : hAlign;
            if (h == "Center") flags |= TextFormatFlags.HorizontalCenter; else if (h == "Far") flags |= TextFormatFlags.Right;
            if (text.Length > 0 && r.Height < font.Height * 2) flags &= ~TextFormatFlags.WordBreak;
            TextRenderer.DrawText(g, text, font, r, fore, flags);
        }

        // Layout file: each item's name, place, size and whether it is hidden or collapsed.
        public void SaveLayoutToXml(string path)
        {
            var doc = new System.Xml.Linq.XElement("Layout", Items.Where(i => !string.IsNullOrEmpty(i.Name)).Select(i =>
                new System.Xml.Linq.XElement("Item", new System.Xml.Linq.XAttribute("Name", i.Name),
                    new System.Xml.Linq.XAttribute("X", i.X), new System.Xml.Linq.XAttribute("Y", i.Y),
                    new System.Xml.Linq.XAttribute("Width", i.Width), new System.Xml.Linq.XAttribute("Height", i.Height),
                    new System.Xml.Linq.XAttribute("Hidden", i.hidden), new System.Xml.Linq.XAttribute("Expanded", !(i is LayoutGroup g) || g.Expanded))));
            doc.Save(path);
        }

        public void RestoreLayoutFromXml(string path)
        {
            var items = Items;
            BeginUpdate();
            try
            {
                foreach (var e in System.Xml.Linq.XElement.Load(path).Elements("Item"))
                {
                    var i = items.FindByName((string)e.Attribute("Name"));
                    if (i == null) continue;
                    i.Location = new Point((int)e.Attribute("X"), (int)e.Attribute("Y"));
                    i.Size = new Size((int)e.Attribute("Width"), (int)e.Attribute("Height"));
                    i.hidden = (bool)e.Attribute("Hidden");
                    if (i is LayoutGroup g) g.Expanded = (bool)e.Attribute("Expanded");
                }
            }
            finally { EndUpdate(); }
        }

        // The hidden items, listed; double-clicking one brings it back.
        public void ShowCustomizationForm()
        {
            var list = new ListBox { Dock = DockStyle.Fill, DisplayMember = "Text" };
            foreach (var i in Items.Where(i => i.hidden && !string.IsNullOrEmpty(i.Text))) list.Items.Add(i);
            var f = new Form { Text = "Customization", Size = new Size(260, 400), StartPosition = FormStartPosition.CenterParent, ShowInTaskbar = false };
            list.DoubleClick += (s, e) => { if (list.SelectedItem is BaseLayoutItem i) { i.RestoreFromCustomization(); list.Items.Remove(i); } };
            f.Controls.Add(list);
            f.Show(FindForm());
        }
    }
}
