// Stand-in for DevExpress.XtraTabbedMdi: while MdiParent is set, the parent's MDI children are shown maximized
// with a strip of tabs (one per child) below the parent's other top-docked controls (the ribbon); MdiParent = Nothing gives
// plain MDI windows back.
using System;
using System.ComponentModel;
using System.Linq;
using System.Windows.Forms;

namespace DevExpress.XtraTabbedMdi
{
    public class XtraTabbedMdiManager : Component, ISupportInitialize
    {
        readonly TabControl tabs = new TabControl { Dock = DockStyle.Top, Height = 24 };
        Form parent;
        bool syncing;

        public XtraTabbedMdiManager()
        {
            tabs.SelectedIndexChanged += (s, e) =>
            {
                if (!syncing && tabs.SelectedTab?.Tag is Form f) f.Activate();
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
                    parent.Controls.Remove(tabs);
                    foreach (var f in parent.MdiChildren) f.WindowState = FormWindowState.Normal;
                }
                parent = value;
                if (parent != null)
                {
                    parent.Controls.Add(tabs);
                    tabs.BringToFront();
                    parent.MdiChildActivate += OnChildActivate;
                    foreach (var f in parent.MdiChildren) f.WindowState = FormWindowState.Maximized;
                }
                Sync();
            }
        }

        void OnChildActivate(object sender, EventArgs e)
        {
            var child = parent?.ActiveMdiChild;
            if (child != null && child.WindowState != FormWindowState.Maximized) child.WindowState = FormWindowState.Maximized;
            Sync();
        }

        /// <summary>One tab per open MDI child, the active child's tab selected.</summary>
        void Sync()
        {
            syncing = true;
            try
            {
                tabs.TabPages.Clear();
                if (parent == null) return;
                foreach (var f in parent.MdiChildren)
                {
                    if (f.IsDisposed || !f.Visible) continue;
                    var page = new TabPage(f.Text) { Tag = f };
                    tabs.TabPages.Add(page);
                    if (f == parent.ActiveMdiChild) tabs.SelectedTab = page;
                    f.FormClosed -= OnChildClosed;
                    f.FormClosed += OnChildClosed;
                    f.TextChanged -= OnChildText;
                    f.TextChanged += OnChildText;
                }
                tabs.Visible = tabs.TabPages.Count > 0;
            }
            finally { syncing = false; }
        }

        void OnChildClosed(object sender, FormClosedEventArgs e) { if (parent != null) parent.BeginInvoke(new Action(Sync)); }
        void OnChildText(object sender, EventArgs e) { Sync(); }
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
