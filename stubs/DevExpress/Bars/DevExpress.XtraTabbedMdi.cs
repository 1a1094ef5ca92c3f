// Stand-in for DevExpress.XtraTabbedMdi: while MdiParent is set, the parent's MDI children are shown maximized
// with a strip of tabs (one per child) below the parent's other top-docked controls (the ribbon); MdiParent = Nothing gives
// plain MDI windows back. A page closes from its tab (the × on the active tab, the × at the strip's right end, a middle
// click, Ctrl+F4): the child's Close(), so its own FormClosing runs. A child's title change renames its tab only.
using System;
using System.ComponentModel;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;

namespace DevExpress.XtraTabbedMdi
{
    public class XtraTabbedMdiManager : Component, ISupportInitialize, IMessageFilter
    {
        readonly Panel strip = new Panel { Dock = DockStyle.Top, Height = 24 };
        readonly TabControl tabs = new TabControl { Dock = DockStyle.Fill, DrawMode = TabDrawMode.OwnerDrawFixed, Padding = new Point(14, 3) };
        readonly Label closeButton = new Label { Dock = DockStyle.Right, Width = 22, Text = "×", TextAlign = ContentAlignment.MiddleCenter, Font = new Font(Control.DefaultFont.FontFamily, 11f) };
        readonly MenuStrip hiddenMenu = new MenuStrip { Visible = false };
        Form parent;
        bool syncing;

        public XtraTabbedMdiManager()
        {
            strip.Controls.Add(tabs);
            strip.Controls.Add(closeButton);
            closeButton.Click += (s, e) => CloseChild(parent?.ActiveMdiChild);
            tabs.SelectedIndexChanged += (s, e) =>
            {
                if (!syncing && tabs.SelectedTab?.Tag is Form f) f.Activate();
            };
            tabs.DrawItem += DrawTab;
            tabs.MouseUp += (s, e) =>
            {
                for (int i = 0; i < tabs.TabCount; i++)
                {
                    if (!tabs.GetTabRect(i).Contains(e.Location)) continue;
                    bool onCross = i == tabs.SelectedIndex && CrossRect(tabs.GetTabRect(i)).Contains(e.Location);
                    if (e.Button == MouseButtons.Middle || (e.Button == MouseButtons.Left && onCross)) CloseChild(tabs.TabPages[i].Tag as Form);
                    return;
                }
            };
        }
        public XtraTabbedMdiManager(IContainer container) : this() { container?.Add(this); }
        public void BeginInit() { }
        public void EndInit() { }
        public DevExpress.XtraTab.ClosePageButtonShowMode ClosePageButtonShowMode { get; set; }
        public TabbedView View => new TabbedView(parent);
        public void Invalidate() { tabs.Invalidate(); }
        public void Update() { tabs.Update(); }

        public Form MdiParent
        {
            get { return parent; }
            set
            {
                if (parent == value) return;
                if (parent != null)
                {
                    parent.MdiChildActivate -= OnChildActivate;
                    parent.Controls.Remove(strip);
                    Application.RemoveMessageFilter(this);
                    // (Mono's MainMenuStrip takes no null: shown, the strip carries the maximized child's buttons)
                    hiddenMenu.Visible = parent.MainMenuStrip == hiddenMenu;
                    foreach (var f in parent.MdiChildren) f.WindowState = FormWindowState.Normal;
                }
                parent = value;
                if (parent != null)
                {
                    parent.Controls.Add(strip);
                    strip.BringToFront();
                    parent.MdiChildActivate += OnChildActivate;
                    Application.AddMessageFilter(this);
                    // Mono gives a maximized child of a parent without a MainMenuStrip a menu bar of its own on the
                    // parent (19 px, shown on its first title change); a hidden MainMenuStrip keeps the layout as it is.
                    if (parent.MainMenuStrip == null) { parent.Controls.Add(hiddenMenu); parent.MainMenuStrip = hiddenMenu; }
                    hiddenMenu.Visible = false;
                    foreach (var f in parent.MdiChildren) f.WindowState = FormWindowState.Maximized;
                }
                Sync();
            }
        }

        static Rectangle CrossRect(Rectangle tab) { return new Rectangle(tab.Right - 16, tab.Top + (tab.Height - 12) / 2, 12, 12); }

        void DrawTab(object sender, DrawItemEventArgs e)
        {
            var rc = tabs.GetTabRect(e.Index);
            var page = tabs.TabPages[e.Index];
            bool active = e.Index == tabs.SelectedIndex;
            TextRenderer.DrawText(e.Graphics, page.Text, tabs.Font, new Rectangle(rc.X + 4, rc.Y, rc.Width - 22, rc.Height), SystemColors.ControlText,
                TextFormatFlags.VerticalCenter | TextFormatFlags.Left | TextFormatFlags.EndEllipsis);
            if (active) TextRenderer.DrawText(e.Graphics, "×", tabs.Font, CrossRect(rc), SystemColors.ControlText, TextFormatFlags.HorizontalCenter | TextFormatFlags.VerticalCenter);
        }

        /// <summary>Closes the child as its own close box would: its FormClosing may keep it open.</summary>
        void CloseChild(Form f)
        {
            if (f == null || f.IsDisposed || parent == null || f.MdiParent != parent) return;
            f.Close();
        }

        /// <summary>Ctrl+F4 in the parent or one of its children closes the active child.</summary>
        public bool PreFilterMessage(ref Message m)
        {
            const int WM_KEYDOWN = 0x100;
            if (m.Msg != WM_KEYDOWN || ((Keys)(int)m.WParam.ToInt64() & Keys.KeyCode) != Keys.F4 || Control.ModifierKeys != Keys.Control) return false;
            var child = parent?.ActiveMdiChild;
            var form = Control.FromHandle(m.HWnd)?.FindForm();
            if (child == null || form == null || (form != parent && form.MdiParent != parent)) return false;
            parent.BeginInvoke(new Action(() => CloseChild(child)));
            return true;
        }

        void OnChildActivate(object sender, EventArgs e)
        {
            var child = parent?.ActiveMdiChild;
            if (child != null && child.WindowState != FormWindowState.Maximized) child.WindowState = FormWindowState.Maximized;
            Sync();
        }

        TabPage PageOf(Form f) { return f == null ? null : tabs.TabPages.Cast<TabPage>().FirstOrDefault(p => p.Tag == f); }

        /// <summary>One tab per open MDI child, the active child's tab selected; tabs of open children stay as they are.</summary>
        void Sync()
        {
            syncing = true;
            try
            {
                var shown = parent == null ? new Form[0] : parent.MdiChildren.Where(f => !f.IsDisposed && f.Visible).ToArray();
                foreach (var page in tabs.TabPages.Cast<TabPage>().ToList())
                    if (!shown.Contains(page.Tag as Form)) { tabs.TabPages.Remove(page); page.Dispose(); }
                foreach (var f in shown)
                {
                    if (PageOf(f) != null) continue;
                    tabs.TabPages.Add(new TabPage(f.Text) { Tag = f });
                    f.FormClosed -= OnChildClosed;
                    f.FormClosed += OnChildClosed;
                    f.TextChanged -= OnChildText;
                    f.TextChanged += OnChildText;
                }
                var active = PageOf(parent?.ActiveMdiChild);
                if (active != null && tabs.SelectedTab != active) tabs.SelectedTab = active;
                bool any = tabs.TabPages.Count > 0;
                if (strip.Visible != any) strip.Visible = any;
            }
            finally { syncing = false; }
        }

        void OnChildClosed(object sender, FormClosedEventArgs e) { if (parent != null) parent.BeginInvoke(new Action(Sync)); }
        void OnChildText(object sender, EventArgs e)
        {
            var f = (Form)sender;
            var page = PageOf(f);
            if (page != null && page.Text != f.Text) page.Text = f.Text;
        }
    }

    /// <summary>The parent's open MDI children as documents.</summary>
    public class TabbedView
    {
        readonly Form parent;
        internal TabbedView(Form parent) { this.parent = parent; }
        public System.Collections.Generic.List<DevExpress.XtraBars.Docking2010.Views.BaseDocument> Documents =>
            (parent?.MdiChildren ?? new Form[0]).Select(f => new DevExpress.XtraBars.Docking2010.Views.BaseDocument(f)).ToList();
        public DevExpress.XtraBars.Docking2010.Views.BaseDocument ActiveDocument =>
            parent?.ActiveMdiChild == null ? null : new DevExpress.XtraBars.Docking2010.Views.BaseDocument(parent.ActiveMdiChild);
        public void ActivateDocument(Control control) { (control as Form)?.Activate(); }
    }
}
