// Stand-in for DevExpress.XtraBars (bar items, bars, bar manager, popup menus), shown with Windows Forms
// ToolStrips: each item link becomes a ToolStripItem that follows the item's Caption/Enabled/Visibility.
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Reflection;
using System.Windows.Forms;

namespace DevExpress.XtraBars
{
    /// <summary>
    /// Bar items keep a list of their ToolStrip views and re-apply caption, enabled state,
    /// visibility, image and hint to each view whenever a setter calls Refresh. A link collection
    /// rebuilds a strip by disposing its old views, which drops them from their items' lists, and
    /// then making new ones. A Bar refills its own ToolStrip on every link change. BarManager moves
    /// each bar's strip into the dock control that matches its DockStyle, but only once EndInit has
    /// run. A click raises the item's ItemClick and then the ItemClick of the manager or ribbon
    /// that owns it.
    /// </summary>
    public enum BarButtonStyle { Default = 0, Check = 1, DropDown = 2 }
    /// <summary>
    /// This enum has only Bottom and Standalone, unlike DevExpress, whose BarCanDockStyle is a
    /// flags enum that also covers Left, Top, Right, Floating and All.
    /// </summary>
    public enum BarCanDockStyle { Bottom = 0, Standalone = 1 }
    /// <summary>
    /// This enum lacks the Left and Right dock styles that DevExpress has, so PlaceBars can only
    /// dock a bar at the top or bottom or in a standalone control.
    /// </summary>
    public enum BarDockStyle { None = 0, Top = 1, Bottom = 2, Standalone = 3 }
    public enum BarItemLinkAlignment { Default = 0, Left = 1, Right = 2, Far = 3 }
    public enum BarItemPaintStyle { Standard = 0, Caption = 1, CaptionGlyph = 2 }
    public enum BarItemVisibility { Always = 0, Never = 1, OnlyInCustomizing = 2, OnlyInRuntime = 3 }
    public enum BarLinkUserDefines { None = 0, KeyTip = 1, Width = 2 }
    public enum BarStaticItemSize { None = 0, Content = 1, Spring = 2 }
    public enum CheckBoxVisibility { None = 0, BeforeText = 1, AfterText = 2 }
    public enum MenuDrawMode { Default = 0, LargeImagesText = 1 }

    public class ItemClickEventArgs : EventArgs
    {
        public ItemClickEventArgs(BarItem item, BarItemLink link) { Item = item; Link = link; }
        public BarItem Item { get; }
        public BarItemLink Link { get; }
    }

    public class BarItemLink
    {
        internal BarItemLink(BarItem item, bool beginGroup) { Item = item; BeginGroup = beginGroup; }
        public BarItem Item { get; }
        public bool BeginGroup { get; set; }
        public string Caption { get { return Item.Caption; } }
    }

    /// <summary>The links of a ribbon group, menu, bar or sub-item, in order; its owner redraws on change.</summary>
    public class BarItemLinkCollection : IEnumerable<BarItemLink>
    {
        readonly List<BarItemLink> links = new List<BarItemLink>();
        internal event EventHandler Changed;
        public BarItemLink Add(BarItem item) { return Add(item, false); }
        public BarItemLink Add(BarItem item, bool beginGroup)
        {
            var link = new BarItemLink(item, beginGroup);
            links.Add(link);
            Changed?.Invoke(this, EventArgs.Empty);
            return link;
        }
        public void Clear() { links.Clear(); Changed?.Invoke(this, EventArgs.Empty); }
        public int Count { get { return links.Count; } }
        public BarItemLink this[int index] { get { return links[index]; } }
        public IEnumerator<BarItemLink> GetEnumerator() { return links.GetEnumerator(); }
        IEnumerator IEnumerable.GetEnumerator() { return links.GetEnumerator(); }

        /// <summary>ToolStripItems for these links (separators where a link begins a group).</summary>
        internal List<ToolStripItem> CreateViews(bool inMenu)
        {
            var views = new List<ToolStripItem>();
            foreach (var link in links)
            {
                if (link.BeginGroup && views.Count > 0) views.Add(new ToolStripSeparator());
                views.Add(link.Item.CreateView(inMenu));
            }
            return views;
        }

        /// <summary>Puts fresh views of the links into a ToolStrip's item list, disposing the old ones.</summary>
        internal void FillStrip(ToolStripItemCollection target, bool inMenu)
        {
            var old = new List<ToolStripItem>();
            foreach (ToolStripItem i in target) old.Add(i);
            target.Clear();
            foreach (var i in old) i.Dispose();
            target.AddRange(CreateViews(inMenu).ToArray());
        }
    }

    public class LinkPersistInfo
    {
        public LinkPersistInfo(BarItem item) : this(item, false) { }
        public LinkPersistInfo(BarItem item, bool beginGroup) { Item = item; BeginGroup = beginGroup; }
        /// <summary>
        /// In this stub the link user defines, key tip and remaining arguments are ignored and only
        /// the item and BeginGroup are kept, unlike DevExpress, which applies them to the created
        /// link.
        /// </summary>
        public LinkPersistInfo(BarLinkUserDefines userDefines, BarItem item, string keyTip, bool beginGroup, params object[] rest)
            : this(item, beginGroup) { }
        public BarItem Item { get; }
        public bool BeginGroup { get; }
    }

    public class LinksPersistInfoCollection
    {
        readonly BarItemLinkCollection links;
        internal LinksPersistInfoCollection(BarItemLinkCollection links) { this.links = links; }
        public void AddRange(LinkPersistInfo[] infos) { foreach (var i in infos) links.Add(i.Item, i.BeginGroup); }
    }

    public class BarItemImageOptions
    {
        internal event EventHandler Changed;
        Image image;
        public Image Image { get { return image; } set { image = value; Changed?.Invoke(this, EventArgs.Empty); } }
        public Image LargeImage { get; set; }
        public object SvgImage { get; set; }
    }

    public class BarItemImageUri { public string Uri { get; set; } }

    public class BarShortcut
    {
        public BarShortcut(Keys key) { Key = key; }
        public Keys Key { get; }
    }

    /// <summary>Base of every bar and ribbon item. Each link of the item on screen is a ToolStripItem view
    /// that is kept in step with Caption, Enabled and Visibility.</summary>
    public class BarItem : Component
    {
        readonly List<ToolStripItem> views = new List<ToolStripItem>();
        string caption = "";
        bool enabled = true;
        BarItemVisibility visibility = BarItemVisibility.Always;
        BarItemLinkAlignment alignment;

        public BarItem() { ImageOptions.Changed += (s, e) => Refresh(); }
        public string Caption { get { return caption; } set { caption = value ?? ""; Refresh(); } }
        /// <summary>The item reads as its caption (the post report button's text is built from it).</summary>
        public override string ToString() { return Caption; }
        public bool Enabled { get { return enabled; } set { enabled = value; Refresh(); } }
        public BarItemVisibility Visibility { get { return visibility; } set { visibility = value; Refresh(); } }
        public BarItemLinkAlignment Alignment { get { return alignment; } set { alignment = value; Refresh(); } }
        public int Id { get; set; }
        public string Name { get; set; }
        public object Tag { get; set; }
        public string Hint { get; set; }
        public BarItemPaintStyle PaintStyle { get; set; }
        public BarItemImageOptions ImageOptions { get; } = new BarItemImageOptions();
        public BarItemImageUri ImageUri { get; } = new BarItemImageUri();
        public DevExpress.Utils.SuperToolTip SuperTip { get; set; }
        public BarShortcut ItemShortcut { get; set; }
        public string ShortcutKeyDisplayString { get; set; }
        public DevExpress.Utils.DefaultBoolean ShowItemShortcut { get; set; }
        public Size Size { get; set; }
        /// <summary>The BarManager or RibbonControl whose Items hold this item (its ItemClick is raised too).</summary>
        internal object Owner { get; set; }

        public event EventHandler<ItemClickEventArgs> ItemClick;

        public void PerformClick() { OnItemClick(); }

        internal virtual void OnItemClick()
        {
            // In this stub the event arguments always carry a null Link, unlike DevExpress, which
            // passes the link that was clicked.
            var e = new ItemClickEventArgs(this, null);
            ItemClick?.Invoke(this, e);
            (Owner as BarManager)?.RaiseItemClick(e);
            (Owner as Ribbon.RibbonControl)?.RaiseItemClick(e);
        }

        internal bool ShownAtRuntime
        {
            get { return visibility == BarItemVisibility.Always || visibility == BarItemVisibility.OnlyInRuntime; }
        }

        internal ToolStripItem CreateView(bool inMenu)
        {
            var view = MakeView(inMenu);
            views.Add(view);
            view.Disposed += (s, e) => views.Remove(view);
            UpdateView(view);
            return view;
        }

        /// <summary>Updates every view of this item after a property change.</summary>
        protected void Refresh() { foreach (var v in views.ToArray()) UpdateView(v); }

        internal virtual ToolStripItem MakeView(bool inMenu)
        {
            ToolStripItem view = inMenu ? (ToolStripItem)new ToolStripMenuItem() : new ToolStripButton();
            view.Click += (s, e) => OnItemClick();
            return view;
        }

        internal virtual void UpdateView(ToolStripItem view)
        {
            view.Text = caption;
            view.Enabled = enabled;
            view.Available = ShownAtRuntime;
            view.Image = ImageOptions.Image;
            view.ToolTipText = Hint;
            if (view is ToolStripMenuItem mi && ItemShortcut != null) mi.ShortcutKeys = ItemShortcut.Key;
            if (!(view is ToolStripMenuItem))
                view.Alignment = alignment == BarItemLinkAlignment.Right || alignment == BarItemLinkAlignment.Far
                    ? ToolStripItemAlignment.Right : ToolStripItemAlignment.Left;
            if (!(view is ToolStripMenuItem) && view.Image != null)
                view.DisplayStyle = PaintStyle == BarItemPaintStyle.CaptionGlyph || PaintStyle == BarItemPaintStyle.Standard
                    ? ToolStripItemDisplayStyle.ImageAndText : ToolStripItemDisplayStyle.Text;
        }
    }

    public class BarButtonItem : BarItem
    {
        public BarButtonItem() { }
        public BarButtonItem(BarManager manager, string caption) { Caption = caption; manager?.Items.Add(this); }
        public BarButtonStyle ButtonStyle { get; set; }
        public bool ActAsDropDown { get; set; }
        /// <summary>A PopupMenu (or PopupControlContainer) dropped down from the button.</summary>
        public object DropDownControl { get; set; }
        public bool Down { get; set; }

        internal override void OnItemClick()
        {
            if (ButtonStyle == BarButtonStyle.Check) Down = !Down;
            base.OnItemClick();
            Refresh();
        }

        internal override ToolStripItem MakeView(bool inMenu)
        {
            if (DropDownControl is PopupMenu popup && !inMenu)
            {
                var drop = new ToolStripSplitButton();
                drop.ButtonClick += (s, e) => { if (ActAsDropDown) drop.ShowDropDown(); else OnItemClick(); };
                drop.DropDownOpening += (s, e) => popup.ItemLinks.FillStrip(drop.DropDownItems, true);
                drop.DropDownItems.Add(new ToolStripMenuItem());
                return drop;
            }
            return base.MakeView(inMenu);
        }

        internal override void UpdateView(ToolStripItem view)
        {
            base.UpdateView(view);
            if (view is ToolStripButton b) b.Checked = Down;
            else if (view is ToolStripMenuItem m) m.Checked = Down;
        }
    }

    public class BarCheckItem : BarItem
    {
        bool isChecked;
        public bool Checked
        {
            get { return isChecked; }
            set
            {
                if (isChecked == value) return;
                isChecked = value;
                Refresh();
                CheckedChanged?.Invoke(this, new ItemClickEventArgs(this, null));
            }
        }
        public bool BindableChecked { get { return Checked; } set { Checked = value; } }
        public CheckBoxVisibility CheckBoxVisibility { get; set; }
        public int GroupIndex { get; set; }
        public event EventHandler<ItemClickEventArgs> CheckedChanged;

        internal override void OnItemClick()
        {
            Checked = !Checked;
            base.OnItemClick();
        }

        internal override void UpdateView(ToolStripItem view)
        {
            base.UpdateView(view);
            if (view is ToolStripButton b) b.Checked = isChecked;
            else if (view is ToolStripMenuItem m) m.Checked = isChecked;
        }
    }

    public class BarToggleSwitchItem : BarCheckItem { }

    public class BarStaticItem : BarItem
    {
        public BarStaticItemSize AutoSize { get; set; }

        internal override ToolStripItem MakeView(bool inMenu)
        {
            if (inMenu) return base.MakeView(true);
            var view = new ToolStripLabel();
            view.Click += (s, e) => OnItemClick();
            return view;
        }
    }

    public class BarHeaderItem : BarItem
    {
        internal override ToolStripItem MakeView(bool inMenu)
        {
            var view = new ToolStripLabel();
            view.Font = new Font(view.Font, FontStyle.Bold);
            return view;
        }
    }

    /// <summary>An item holding links: a drop-down of its links in a strip, a sub-menu in a menu.</summary>
    public class BarLinkContainerItem : BarItem
    {
        public BarLinkContainerItem()
        {
            ItemLinks.Changed += (s, e) => Refresh();
            LinksPersistInfo = new LinksPersistInfoCollection(ItemLinks);
        }
        public BarItemLinkCollection ItemLinks { get; } = new BarItemLinkCollection();
        public LinksPersistInfoCollection LinksPersistInfo { get; }
        public BarItem AddItem(BarItem item) { ItemLinks.Add(item); return item; }

        internal override ToolStripItem MakeView(bool inMenu)
        {
            ToolStripDropDownItem view = inMenu ? (ToolStripDropDownItem)new ToolStripMenuItem() : new ToolStripDropDownButton();
            view.Click += (s, e) => OnItemClick();
            return view;
        }

        internal override void UpdateView(ToolStripItem view)
        {
            base.UpdateView(view);
            if (view is ToolStripDropDownItem drop) ItemLinks.FillStrip(drop.DropDownItems, true);
        }
    }

    public class BarSubItem : BarLinkContainerItem { }

    public class BarButtonGroup : BarLinkContainerItem { }

    /// <summary>The skin menu: one button per skin; a click makes it the skin of the default look and feel.</summary>
    public class SkinBarSubItem : BarSubItem
    {
        /// <summary>
        /// In this stub the menu lists only this fixed set of five skin names, unlike DevExpress,
        /// whose skin menu lists the registered skins.
        /// </summary>
        static readonly string[] skins = { "DevExpress Style", "DevExpress Dark Style", "Basic", "Blue", "Black" };
        public SkinBarSubItem()
        {
            foreach (var name in skins)
            {
                var item = new BarButtonItem { Caption = name };
                item.ItemClick += (s, e) => DevExpress.LookAndFeel.UserLookAndFeel.Default.SetSkinStyle(name);
                ItemLinks.Add(item);
            }
        }
        public DevExpress.Utils.DefaultBoolean AllowSerializeChildren { get; set; }
    }

    public class SkinPaletteDropDownButtonItem : BarButtonItem { }

    public class SkinPaletteRibbonGalleryBarItem : BarItem { }

    /// <summary>An item that hosts the editor made from its repository item (Edit); EditValue follows the editor.</summary>
    public class BarEditItem : BarItem
    {
        object editValue;
        bool syncing;
        public object Edit { get; set; }
        public int EditWidth { get; set; } = 100;
        public int EditHeight { get; set; }
        public int CaptionToEditorIndent { get; set; }
        public DevExpress.Utils.DefaultBoolean AutoFillWidthInMenu { get; set; }
        public object EditValue
        {
            get { return editValue; }
            set
            {
                if (Equals(editValue, value)) return;
                editValue = value;
                Refresh();
                // A value set by the designer between BeginInit and EndInit raises no event.
                bool bLoading = (Owner as BarManager)?.IsInitializing == true || (Owner as DevExpress.XtraBars.Ribbon.RibbonControl)?.IsInitializing == true;
                if (!bLoading) EditValueChanged?.Invoke(this, EventArgs.Empty);
            }
        }
        public event EventHandler EditValueChanged;

        internal override ToolStripItem MakeView(bool inMenu)
        {
            var editor = CreateEditor();
            editor.Width = EditWidth;
            if (EditHeight > 0) editor.Height = EditHeight;
            var label = new Label { AutoSize = true, Location = new Point(0, 3) };
            var panel = new Panel { Height = editor.Height, BackColor = Color.Transparent };
            panel.Controls.Add(label);
            panel.Controls.Add(editor);
            var host = new ToolStripControlHost(panel);
            var valueProp = editor.GetType().GetProperty("EditValue");
            var changed = editor.GetType().GetEvent("EditValueChanged");
            EventHandler onChange = (s, e) =>
            {
                if (syncing) return;
                EditValue = valueProp != null ? valueProp.GetValue(editor) : editor.Text;
            };
            if (valueProp != null && changed != null) changed.AddEventHandler(editor, onChange);
            else editor.TextChanged += onChange;
            editor.Click += (s, e) => OnItemClick();
            return host;
        }

        internal override void UpdateView(ToolStripItem view)
        {
            base.UpdateView(view);
            var host = (ToolStripControlHost)view;
            var label = host.Control.Controls[0];
            var editor = host.Control.Controls[1];
            label.Text = Caption;
            label.Visible = Caption.Length > 0;
            editor.Left = label.Visible ? label.PreferredSize.Width + CaptionToEditorIndent + 4 : 0;
            host.Size = new Size(editor.Right, editor.Height);
            syncing = true;
            try
            {
                var valueProp = editor.GetType().GetProperty("EditValue");
                if (valueProp != null) valueProp.SetValue(editor, editValue);
                else editor.Text = Convert.ToString(editValue);
            }
            finally { syncing = false; }
        }

        /// <summary>The repository item's own editor (RepositoryItem.CreateEditor), else a text box.</summary>
        Control CreateEditor()
        {
            var create = Edit?.GetType().GetMethod("CreateEditor", BindingFlags.Public | BindingFlags.Instance, null, Type.EmptyTypes, null);
            return create?.Invoke(Edit, null) as Control ?? new TextBox();
        }
    }

    /// <summary>A context/drop-down menu of item links, shown as a ContextMenuStrip.</summary>
    public class PopupMenu : Component, ISupportInitialize, DevExpress.XtraEditors.IDXDropDownControl
    {
        ContextMenuStrip menu;
        public PopupMenu() { LinksPersistInfo = new LinksPersistInfoCollection(ItemLinks); }
        public PopupMenu(IContainer container) : this() { container?.Add(this); }
        public void BeginInit() { }
        public void EndInit() { }
        public BarItemLinkCollection ItemLinks { get; } = new BarItemLinkCollection();
        public LinksPersistInfoCollection LinksPersistInfo { get; }
        public BarManager Manager { get; set; }
        public Ribbon.RibbonControl Ribbon { get; set; }
        public string Name { get; set; }
        public object Tag { get; set; }
        /// <summary>An item added at run time joins the menu's manager, whose ItemClick it then raises.</summary>
        public BarItemLink AddItem(BarItem item) { if (item.Owner == null) Manager?.Items.Add(item); return ItemLinks.Add(item); }

        /// <summary>A ContextMenuStrip built from the current links each time it opens.</summary>
        public ContextMenuStrip ContextMenuStrip
        {
            get
            {
                if (menu == null)
                {
                    menu = new ContextMenuStrip();
                    menu.Items.Add(new ToolStripMenuItem());
                    menu.Opening += (s, e) => ItemLinks.FillStrip(menu.Items, true);
                }
                return menu;
            }
        }

        public void ShowPopup(Point screenPoint) { ContextMenuStrip.Show(screenPoint); }
        public void Show(Control owner, Point screenLocation) { ShowPopup(screenLocation); }
        public void HidePopup() { menu?.Close(); }
    }

    /// <summary>A panel shown as a drop-down (ToolStripDropDown) under a button.</summary>
    public class PopupControlContainer : Panel, ISupportInitialize, DevExpress.XtraEditors.IDXDropDownControl
    {
        ToolStripDropDown drop;
        public PopupControlContainer() { Visible = false; }
        public PopupControlContainer(IContainer container) : this() { }
        public void BeginInit() { }
        public void EndInit() { }
        public BarManager Manager { get; set; }
        public object Ribbon { get; set; }
        public new object BorderStyle { get; set; }
        public event EventHandler<CancelEventArgs> BeforePopup;

        public void ShowPopup(Point screenPoint)
        {
            var e = new CancelEventArgs();
            BeforePopup?.Invoke(this, e);
            if (e.Cancel) return;
            if (drop == null)
            {
                Parent?.Controls.Remove(this);
                // Mono's ToolStripControlHost keeps the hosted control's own Location: the panel's place on
                // its form would put its buttons outside the drop-down, which then shows empty.
                Location = Point.Empty;
                drop = new ToolStripDropDown { Padding = Padding.Empty };
                drop.Items.Add(new ToolStripControlHost(this) { Margin = Padding.Empty, Padding = Padding.Empty, AutoSize = false, Size = Size });
            }
            Visible = true;
            drop.Items[0].Size = Size;
            drop.Show(screenPoint);
        }

        public void Show(Control owner, Point screenLocation) { ShowPopup(screenLocation); }
        public void HidePopup() { DevExpress.Utils.DropDowns.Close(drop); }
    }

    /// <summary>A toolbar of a BarManager: a ToolStrip placed in the manager's dock control for its DockStyle,
    /// or in its StandaloneBarDockControl.</summary>
    public class Bar : Component
    {
        internal readonly ToolStrip Strip = new ToolStrip { GripStyle = ToolStripGripStyle.Hidden, Dock = System.Windows.Forms.DockStyle.Top };
        string text = "";

        public Bar()
        {
            LinksPersistInfo = new LinksPersistInfoCollection(ItemLinks);
            ItemLinks.Changed += (s, e) => ItemLinks.FillStrip(Strip.Items, false);
        }
        public Bar(BarManager manager, string name) : this() { BarName = name; manager?.Bars.Add(this); }
        public string BarName { get; set; }
        public string Text { get { return text; } set { text = value ?? ""; Strip.Text = text; } }
        public BarDockStyle DockStyle { get; set; } = XtraBars.BarDockStyle.Top;
        public BarCanDockStyle CanDockStyle { get; set; }
        public int DockCol { get; set; }
        public int DockRow { get; set; }
        public Point FloatLocation { get; set; }
        public BarOptions OptionsBar { get; } = new BarOptions();
        public StandaloneBarDockControl StandaloneBarDockControl { get; set; }
        public BarItemLinkCollection ItemLinks { get; } = new BarItemLinkCollection();
        public LinksPersistInfoCollection LinksPersistInfo { get; }
        public bool Visible { get { return Strip.Visible; } set { Strip.Visible = value; } }
        public BarManager Manager { get; internal set; }
    }

    public class BarOptions
    {
        public bool AllowQuickCustomization { get; set; }
        public bool DisableClose { get; set; }
        public bool DisableCustomization { get; set; }
        public bool DrawDragBorder { get; set; }
        public bool MultiLine { get; set; }
        public bool UseWholeRow { get; set; }
        public int MinHeight { get; set; }
    }

    public class BarsCollection : BarCollectionBase<Bar>
    {
        readonly BarManager manager;
        internal BarsCollection(BarManager manager) { this.manager = manager; }
        protected override void InsertItem(int index, Bar item)
        {
            base.InsertItem(index, item);
            item.Manager = manager;
            manager.PlaceBars();
        }
    }

    public class BarManagerItems : BarCollectionBase<BarItem>
    {
        readonly object owner;
        internal BarManagerItems(object owner) { this.owner = owner; }
        protected override void InsertItem(int index, BarItem item) { base.InsertItem(index, item); item.Owner = owner; }
    }

    /// <summary>The repository items (editor settings) that bar edit items of a manager or ribbon use.</summary>
    public class BarRepositoryItems : BarCollectionBase<object> { }

    public class BarDockControls : BarCollectionBase<Control>
    {
        readonly BarManager manager;
        internal BarDockControls(BarManager manager) { this.manager = manager; }
        protected override void InsertItem(int index, Control item) { base.InsertItem(index, item); manager.PlaceBars(); }
    }

    /// <summary>Keeps the items and bars of a form; puts each bar into the dock control for its dock style.</summary>
    public class BarManager : Component, ISupportInitialize
    {
        bool initializing;
        internal bool IsInitializing { get { return initializing; } }
        public BarManager() { Bars = new BarsCollection(this); Items = new BarManagerItems(this); DockControls = new BarDockControls(this); }
        public BarManager(IContainer container) : this() { container?.Add(this); }
        public void BeginInit() { initializing = true; }
        public void EndInit() { initializing = false; PlaceBars(); }
        public BarsCollection Bars { get; }
        public BarManagerItems Items { get; }
        public BarDockControls DockControls { get; }
        public BarRepositoryItems RepositoryItems { get; } = new BarRepositoryItems();
        public Control Form { get; set; }
        public Bar MainMenu { get; set; }
        public Bar StatusBar { get; set; }
        public int MaxItemId { get; set; }
        public event EventHandler<ItemClickEventArgs> ItemClick;

        internal void RaiseItemClick(ItemClickEventArgs e) { ItemClick?.Invoke(this, e); }

        /// <summary>Gives the control the popup menu as its context menu.</summary>
        public void SetPopupContextMenu(Control control, PopupMenu menu)
        {
            if (control != null) control.ContextMenuStrip = menu?.ContextMenuStrip;
        }

        internal void PlaceBars()
        {
            if (initializing) return;
            foreach (var bar in Bars)
            {
                Control host = bar.StandaloneBarDockControl;
                if (bar.DockStyle != BarDockStyle.Standalone || host == null)
                {
                    var side = bar.DockStyle == BarDockStyle.Bottom ? DockStyle.Bottom : DockStyle.Top;
                    foreach (var c in DockControls)
                        if (c is BarDockControl dc && dc.Dock == side) { host = dc; break; }
                }
                if (host == null || bar.Strip.Parent == host) continue;
                bar.Strip.Dock = DockStyle.Top;
                host.Controls.Add(bar.Strip);
                if (host is BarDockControl || host.Height < bar.Strip.Height) host.Height = Math.Max(host.Height, bar.Strip.Height);
            }
        }
    }

    /// <summary>The strip along one side of a form that holds that side's bars.</summary>
    public class BarDockControl : Control
    {
        public BarDockControl() { TabStop = false; }
        public BarManager Manager { get; set; }
    }

    public class StandaloneBarDockControl : Control
    {
        public StandaloneBarDockControl() { TabStop = false; }
        public BarManager Manager { get; set; }
    }

    public class BarCollectionBase<T> : System.Collections.ObjectModel.Collection<T>
    {
        public void AddRange(T[] items) { foreach (var i in items) Add(i); }
    }
}
