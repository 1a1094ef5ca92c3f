// Stand-in for DevExpress.XtraBars.Ribbon over Windows Forms: the ribbon is a header ToolStrip (application
// button, quick and page-header links) above a TabControl with one tab per visible page; each page group is a
// captioned box holding a ToolStrip of its item links, in order; groups that don't fit the page collapse, the last
// first, each into one drop-down button listing its items.
using System;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;
using DevExpress.XtraBars;

namespace DevExpress.XtraBars.Ribbon
{
    public enum RibbonControlStyle { Default = 0, Office2007 = 1, Office2010 = 2, Office2013 = 3, MacOffice = 4, Office365 = 5, OfficeUniversal = 6, Office2019 = 7 }
    public enum RibbonItemStyles { Default = 0, Large = 1, SmallWithText = 2, SmallWithoutText = 3 }
    public enum RibbonPageGroupAlignment { Default = 0, Near = 1, Far = 2 }
    public enum RibbonPageGroupItemsLayout { Default = 0, OneRow = 1, TwoRows = 2, ThreeRows = 3, Flow = 4 }
    public enum RibbonQuickAccessToolbarLocation { Default = 0, Above = 1, Below = 2, Hidden = 3 }

    public class RibbonStyleChangedEventArgs : EventArgs { }

    public class Gallery
    {
        public enum ItemCheckMode { None = 0, SingleCheck = 1, Multiple = 2 }
    }

    /// <summary>
    /// The item does nothing in this stub: the ribbon never collapses to its page headers, unlike
    /// DevExpress, where this item toggles that.
    /// </summary>
    public class RibbonExpandCollapseItem : BarItem { }

    public class RibbonOptionsExpandCollapseMenu
    {
        public DevExpress.Utils.DefaultBoolean ShowQuickAccessToolbarItem { get; set; }
    }

    public class RibbonPageCollection : BarCollectionBase<RibbonPage>
    {
        readonly Action changed;
        internal RibbonPageCollection(Action changed) { this.changed = changed; }
        protected override void InsertItem(int index, RibbonPage item) { base.InsertItem(index, item); item.Changed = changed; changed(); }
    }

    public class RibbonPageGroupCollection : BarCollectionBase<RibbonPageGroup>
    {
        readonly RibbonPage page;
        internal RibbonPageGroupCollection(RibbonPage page) { this.page = page; }
        protected override void InsertItem(int index, RibbonPageGroup item) { base.InsertItem(index, item); page.RebuildGroups(); }
    }

    public class RibbonPageCategoryCollection : BarCollectionBase<RibbonPageCategory>
    {
        readonly Action changed;
        internal RibbonPageCategoryCollection(Action changed) { this.changed = changed; }
        protected override void InsertItem(int index, RibbonPageCategory item) { base.InsertItem(index, item); item.Changed = changed; item.Pages.Changed = changed; changed(); }
    }

    /// <summary>One tab of the ribbon; its groups side by side. Hidden (Visible = False) pages have no tab.</summary>
    public class RibbonPage : Component
    {
        string text = "";
        bool visible = true;
        internal Action Changed;
        internal TabPage Tab;
        readonly FlowLayoutPanel panel = new FlowLayoutPanel { Dock = DockStyle.Fill, WrapContents = false, AutoScroll = true };
        bool fitting;

        public RibbonPage() { Groups = new RibbonPageGroupCollection(this); panel.Resize += (s, e) => FitGroups(); }
        public RibbonPage(string text) : this() { Text = text; }
        public string Name { get; set; }
        public string Text { get { return text; } set { text = value ?? ""; if (Tab != null) Tab.Text = text; } }
        public bool Visible { get { return visible; } set { if (visible == value) return; visible = value; Changed?.Invoke(); } }
        public RibbonPageGroupCollection Groups { get; }

        internal TabPage GetTab()
        {
            if (Tab == null)
            {
                Tab = new TabPage(text);
                Tab.Controls.Add(panel);
                RebuildGroups();
            }
            return Tab;
        }

        internal void RebuildGroups()
        {
            if (Tab == null) return;
            panel.SuspendLayout();
            panel.Controls.Clear();
            foreach (var g in Groups) { g.Page = this; panel.Controls.Add(g.GetView()); panel.Controls.Add(g.GetCollapsedView()); }
            panel.ResumeLayout();
            FitGroups();
        }

        /// <summary>As the ribbon does when a page is too narrow: groups collapse, the last first, each into one
        /// drop-down button of its items, until the page fits (what still does not fit scrolls).</summary>
        internal void FitGroups()
        {
            if (Tab == null || fitting) return;
            fitting = true;
            panel.SuspendLayout();
            try
            {
                int width = panel.ClientSize.Width, total = 0;
                var groups = new System.Collections.Generic.List<RibbonPageGroup>(Groups);
                foreach (var g in groups) total += g.GetView().Width + g.GetView().Margin.Horizontal;
                int collapsed = 0;
                for (int i = groups.Count - 1; i >= 0 && total > width; i--, collapsed++)
                    total += groups[i].GetCollapsedView().Width - groups[i].GetView().Width;
                for (int i = 0; i < groups.Count; i++)
                {
                    bool collapse = i >= groups.Count - collapsed;
                    groups[i].GetView().Visible = !collapse;
                    groups[i].GetCollapsedView().Visible = collapse;
                }
            }
            finally { panel.ResumeLayout(); fitting = false; }
        }
    }

    public class RibbonPageCategoryPages : BarCollectionBase<RibbonPage>
    {
        internal Action Changed;
        protected override void InsertItem(int index, RibbonPage item) { base.InsertItem(index, item); item.Changed = () => Changed?.Invoke(); Changed?.Invoke(); }
    }

    /// <summary>A set of contextual pages: their tabs show while the category is Visible.</summary>
    public class RibbonPageCategory : Component
    {
        bool visible = true;
        internal Action Changed;
        public string Name { get; set; }
        /// <summary>
        /// Text and Appearance are only kept: a category's visible pages get plain tabs after the
        /// ordinary pages, unlike DevExpress, which draws a captioned header over a category's
        /// tabs.
        /// </summary>
        public string Text { get; set; }
        public bool Visible { get { return visible; } set { if (visible == value) return; visible = value; Changed?.Invoke(); } }
        public bool AutoStretchPageHeaders { get; set; }
        public DevExpress.Utils.AppearanceObject Appearance { get; } = new DevExpress.Utils.AppearanceObject();
        public RibbonPageCategoryPages Pages { get; } = new RibbonPageCategoryPages();
    }

    /// <summary>A captioned box holding a ToolStrip of the group's item links.</summary>
    public class RibbonPageGroup : Component
    {
        string text = "";
        bool enabled = true;
        GroupBox box, collapsedBox;
        ToolStrip strip;
        ToolStripDropDownButton collapsedButton;
        internal RibbonPage Page;

        public RibbonPageGroup() { ItemLinks.Changed += (s, e) => FillStrip(); }
        public RibbonPageGroup(string text) : this() { Text = text; }
        public string Name { get; set; }
        public string Text { get { return text; } set { text = value ?? ""; if (box != null) box.Text = text; if (collapsedBox != null) collapsedBox.Text = collapsedButton.Text = text; } }
        public bool Enabled { get { return enabled; } set { enabled = value; if (box != null) box.Enabled = value; if (collapsedBox != null) collapsedBox.Enabled = value; } }
        public BarItemLinkCollection ItemLinks { get; } = new BarItemLinkCollection();
        /// <summary>
        /// Alignment, AllowTextClipping, CaptionButtonVisible and ItemsLayout are only kept in this
        /// stub: every group lays its links out in one ToolStrip row, whereas DevExpress arranges
        /// them by these settings.
        /// </summary>
        public RibbonPageGroupAlignment Alignment { get; set; }
        public bool AllowTextClipping { get; set; }
        public DevExpress.Utils.DefaultBoolean CaptionButtonVisible { get; set; }
        public RibbonPageGroupItemsLayout ItemsLayout { get; set; }

        internal Control GetView()
        {
            if (box == null)
            {
                box = new GroupBox { Text = text, Enabled = enabled, Padding = new Padding(3, 0, 3, 3), Margin = new Padding(2), Height = 84 };
                strip = new ToolStrip { GripStyle = ToolStripGripStyle.Hidden, Dock = DockStyle.Fill, CanOverflow = false, BackColor = Color.Transparent };
                // An item that grows after the fill (an edit item's caption measured again in the strip's font) widens the box, so no item is cut off.
                strip.LayoutCompleted += (s, e) => { if (box.Width != BoxWidth()) { box.Width = BoxWidth(); Page?.FitGroups(); } };
                box.Controls.Add(strip);
                FillStrip();
            }
            return box;
        }

        /// <summary>The group collapsed: a box holding one drop-down button that lists the group's items.</summary>
        internal Control GetCollapsedView()
        {
            if (collapsedBox == null)
            {
                collapsedBox = new GroupBox { Text = text, Enabled = enabled, Padding = new Padding(3, 0, 3, 3), Margin = new Padding(2), Height = 84, Visible = false };
                var bar = new ToolStrip { GripStyle = ToolStripGripStyle.Hidden, Dock = DockStyle.Fill, CanOverflow = false, BackColor = Color.Transparent };
                collapsedButton = new ToolStripDropDownButton(text);
                collapsedButton.DropDownItems.Add(new ToolStripMenuItem());
                collapsedButton.DropDownOpening += (s, e) => ItemLinks.FillStrip(collapsedButton.DropDownItems, true);
                bar.Items.Add(collapsedButton);
                collapsedBox.Controls.Add(bar);
                bar.PerformLayout();
                collapsedBox.Width = Math.Max(bar.PreferredSize.Width, TextRenderer.MeasureText(text, collapsedBox.Font).Width + 10) + 10;
            }
            return collapsedBox;
        }

        void FillStrip()
        {
            if (strip == null) return;
            ItemLinks.FillStrip(strip.Items, false);
            strip.PerformLayout();
            box.Width = BoxWidth();
            Page?.FitGroups();
        }

        int BoxWidth() { return Math.Max(strip.PreferredSize.Width, TextRenderer.MeasureText(text, box.Font).Width + 10) + 10; }
    }

    /// <summary>The ribbon: application button, quick-access and page-header links, and one tab per visible page.</summary>
    public class RibbonControl : Control, ISupportInitialize
    {
        readonly ToolStrip header = new ToolStrip { GripStyle = ToolStripGripStyle.Hidden, Dock = DockStyle.Top };
        readonly ToolStripDropDownButton appButton = new ToolStripDropDownButton { ShowDropDownArrow = false, Font = new Font(Control.DefaultFont, FontStyle.Bold) };
        readonly TabControl tabs = new TabControl { Dock = DockStyle.Fill };
        bool initializing;
        RibbonControlStyle ribbonStyle;
        RibbonStatusBar statusBar;

        public RibbonControl()
        {
            Dock = DockStyle.Top;
            // The height stays 150 whatever the content, unlike DevExpress, which sizes the ribbon
            // itself.
            Height = 150;
            Items = new BarManagerItems(this);
            Pages = new RibbonPageCollection(RebuildTabs);
            PageCategories = new RibbonPageCategoryCollection(RebuildTabs);
            Items.Add(ExpandCollapseItem);
            header.Items.Add(appButton);
            appButton.DropDownItems.Add(new ToolStripMenuItem());
            appButton.DropDownOpening += (s, e) =>
            {
                if (ApplicationButtonDropDownControl is PopupMenu menu) menu.ItemLinks.FillStrip(appButton.DropDownItems, true);
            };
            QuickToolbarItemLinks.Changed += (s, e) => RebuildHeader();
            PageHeaderItemLinks.Changed += (s, e) => RebuildHeader();
            tabs.SelectedIndexChanged += (s, e) => SelectedPage?.FitGroups();
            Controls.Add(tabs);
            Controls.Add(header);
        }

        internal bool IsInitializing { get { return initializing; } }
        public void BeginInit() { initializing = true; }
        public void EndInit() { initializing = false; RebuildHeader(); RebuildTabs(); }

        public BarManagerItems Items { get; }
        public RibbonPageCollection Pages { get; }
        public RibbonPageCategoryCollection PageCategories { get; }
        public BarRepositoryItems RepositoryItems { get; } = new BarRepositoryItems();
        public BarItemLinkCollection QuickToolbarItemLinks { get; } = new BarItemLinkCollection();
        public BarItemLinkCollection PageHeaderItemLinks { get; } = new BarItemLinkCollection();
        public RibbonExpandCollapseItem ExpandCollapseItem { get; } = new RibbonExpandCollapseItem();
        public RibbonOptionsExpandCollapseMenu OptionsExpandCollapseMenu { get; } = new RibbonOptionsExpandCollapseMenu();
        public object ApplicationButtonDropDownControl { get; set; }
        public string ApplicationButtonText { get { return appButton.Text; } set { appButton.Text = value; } }
        public string ApplicationButtonAccessibleName { get { return appButton.AccessibleName; } set { appButton.AccessibleName = value; } }
        public DevExpress.Utils.DefaultBoolean ShowApplicationButton
        {
            // The getter gives Default whenever the button is shown, so a True that was set comes
            // back as Default, unlike DevExpress, which returns the value that was set.
            get { return appButton.Available ? DevExpress.Utils.DefaultBoolean.Default : DevExpress.Utils.DefaultBoolean.False; }
            set { appButton.Available = value != DevExpress.Utils.DefaultBoolean.False; }
        }
        /// <summary>
        /// AutoHideEmptyItems, AutoSizeItems, ShowItemCaptionsInPageHeader and
        /// TransparentEditorsMode are only kept; the stub's layout does not use them, unlike
        /// DevExpress, where they change how items show.
        /// </summary>
        public bool AutoHideEmptyItems { get; set; }
        public bool AutoSizeItems { get; set; }
        public bool ShowItemCaptionsInPageHeader { get; set; }
        public DevExpress.Utils.DefaultBoolean TransparentEditorsMode { get; set; }
        /// <summary>
        /// ToolbarLocation is only kept: quick-access links always show at the left of the header
        /// strip, unlike DevExpress, which can place the toolbar above or below the ribbon or hide
        /// it.
        /// </summary>
        public RibbonQuickAccessToolbarLocation ToolbarLocation { get; set; }
        public int MaxItemId { get; set; }
        public RibbonStatusBar StatusBar
        {
            get { return statusBar; }
            set { statusBar = value; if (value != null && value.Ribbon != this) value.Ribbon = this; }
        }

        /// <summary>The chosen style is kept (the program saves it); the look stays the same.</summary>
        public RibbonControlStyle RibbonStyle
        {
            get { return ribbonStyle; }
            set
            {
                if (ribbonStyle == value) return;
                ribbonStyle = value;
                RibbonStyleChanged?.Invoke(this, new RibbonStyleChangedEventArgs());
            }
        }

        public RibbonPage SelectedPage
        {
            get
            {
                foreach (var p in Pages) if (p.Tab != null && p.Tab == tabs.SelectedTab) return p;
                return null;
            }
            set { if (value?.Tab != null && tabs.TabPages.Contains(value.Tab)) tabs.SelectedTab = value.Tab; }
        }

        public event EventHandler<RibbonStyleChangedEventArgs> RibbonStyleChanged;
        public event EventHandler<ItemClickEventArgs> ItemClick;
        internal void RaiseItemClick(ItemClickEventArgs e) { ItemClick?.Invoke(this, e); }

        void RebuildHeader()
        {
            if (initializing) return;
            var views = QuickToolbarItemLinks.CreateViews(false);
            foreach (var v in PageHeaderItemLinks.CreateViews(false)) { v.Alignment = ToolStripItemAlignment.Right; views.Add(v); }
            while (header.Items.Count > 1) header.Items[1].Dispose();
            header.Items.AddRange(views.ToArray());
        }

        /// <summary>Shows a tab for each visible page (and each visible category's visible pages), in order.</summary>
        void RebuildTabs()
        {
            if (initializing) return;
            var selected = tabs.SelectedTab;
            tabs.SuspendLayout();
            tabs.TabPages.Clear();
            foreach (var p in Pages) if (p.Visible) tabs.TabPages.Add(p.GetTab());
            foreach (var c in PageCategories)
                if (c.Visible) foreach (var p in c.Pages) if (p.Visible) tabs.TabPages.Add(p.GetTab());
            if (selected != null && tabs.TabPages.Contains(selected)) tabs.SelectedTab = selected;
            tabs.ResumeLayout();
        }
    }

    /// <summary>The application menu: a popup menu of links opened by the application button.</summary>
    public class ApplicationMenu : PopupMenu
    {
        public ApplicationMenu() { }
        public ApplicationMenu(IContainer container) : base(container) { }
        /// <summary>
        /// MenuDrawMode is only kept; the menu shows as a plain drop-down list of its links.
        /// </summary>
        public MenuDrawMode MenuDrawMode { get; set; }
    }

    /// <summary>The ribbon's status bar: a ToolStrip of its item links at the bottom of the form.</summary>
    public class RibbonStatusBar : Control
    {
        readonly ToolStrip strip = new ToolStrip { GripStyle = ToolStripGripStyle.Hidden, Dock = DockStyle.Fill };
        RibbonControl ribbon;

        public RibbonStatusBar()
        {
            Dock = DockStyle.Bottom;
            Height = 27;
            Controls.Add(strip);
            ItemLinks.Changed += (s, e) => ItemLinks.FillStrip(strip.Items, false);
        }
        public BarItemLinkCollection ItemLinks { get; } = new BarItemLinkCollection();
        public RibbonControl Ribbon
        {
            get { return ribbon; }
            set { ribbon = value; if (value != null && value.StatusBar != this) value.StatusBar = this; }
        }
    }

    /// <summary>A form with a ribbon. Its look and feel is the application's default one.</summary>
    public class RibbonForm : DevExpress.XtraEditors.XtraForm
    {
        public RibbonForm() { }
        public RibbonControl Ribbon { get; set; }

        /// <summary>A form that opens in its normal state at CenterScreen is kept within the screen's working area, as
        /// Windows keeps a window: no larger than the area, centred in it.</summary>
        protected override void OnLoad(EventArgs e)
        {
            base.OnLoad(e);
            if (WindowState != FormWindowState.Normal || StartPosition != FormStartPosition.CenterScreen) return;
            var area = Screen.FromControl(this).WorkingArea;
            var size = new Size(Math.Min(Width, area.Width), Math.Min(Height, area.Height));
            Bounds = new Rectangle(area.X + (area.Width - size.Width) / 2, area.Y + (area.Height - size.Height) / 2, size.Width, size.Height);
        }
        public DevExpress.LookAndFeel.UserLookAndFeel LookAndFeel { get { return DevExpress.LookAndFeel.UserLookAndFeel.Default; } }
    }
}
