// Stand-in for DevExpress.XtraBars.Navigation (accordion of the DevExpress WinForms suite, not to be had here):
// the elements shown as a tree; clicking one raises ElementClick.
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;

namespace DevExpress.XtraBars.Navigation
{
    public enum ElementStyle { Group = 0, Item = 1 }

    public enum ExpandElementMode { Single = 0, Multiple = 1 }

    public enum ShowFilterControl { Never = 0, None = 1, Always = 2, Auto = 3 }

    public class ElementClickEventArgs : EventArgs
    {
        public ElementClickEventArgs(AccordionControlElement element) { Element = element; }
        public AccordionControlElement Element { get; }
    }

    public class AccordionElementCollection : Collection<AccordionControlElement>
    {
        readonly Func<AccordionControl> owner;
        internal AccordionElementCollection(Func<AccordionControl> owner) { this.owner = owner; }
        public void AddRange(AccordionControlElement[] elements) { foreach (var e in elements) Add(e); }
        // An element lives in one collection: adding it here takes it out of the one it was in.
        protected override void InsertItem(int index, AccordionControlElement item)
        {
            if (item.container != null && item.container != this) item.container.Remove(item);
            item.container = this;
            base.InsertItem(Math.Min(index, Count), item);
            owner()?.Rebuild();
        }
        protected override void RemoveItem(int index) { this[index].container = null; base.RemoveItem(index); owner()?.Rebuild(); }
        protected override void ClearItems() { foreach (var e in this) e.container = null; base.ClearItems(); owner()?.Rebuild(); }
    }

    public class AccordionControlElement : Component
    {
        string text = "";
        bool expanded;
        internal AccordionControl owner;
        internal AccordionControlElement parent;
        internal AccordionElementCollection container;

        public AccordionControlElement() { Elements = new AccordionElementCollection(() => Owner); }
        public AccordionControlElement(ElementStyle style) : this() { Style = style; }

        internal AccordionControl Owner { get { return owner ?? parent?.Owner; } }
        public AccordionElementCollection Elements { get; }
        public string Name { get; set; }
        public object Tag { get; set; }
        public ElementStyle Style { get; set; }
        public string Text { get { return text; } set { text = value ?? ""; Owner?.Rebuild(); } }
        public bool Expanded { get { return expanded; } set { expanded = value; Owner?.Rebuild(); } }
    }

    public class AccordionControl : Control, ISupportInitialize
    {
        readonly TreeView tree = new TreeView { Dock = DockStyle.Fill, HideSelection = false, ShowLines = false, FullRowSelect = true, ItemHeight = 22 };
        bool building;

        public AccordionControl()
        {
            Elements = new AccordionElementCollection(() => this);
            Controls.Add(tree);
            tree.NodeMouseClick += (s, e) =>
            {
                var el = e.Node.Tag as AccordionControlElement;
                if (el == null) return;
                if (el.Style == ElementStyle.Group && ExpandGroupOnHeaderClick) el.Expanded = !el.Expanded;
                ElementClick?.Invoke(this, new ElementClickEventArgs(el));
            };
            tree.AfterExpand += (s, e) => { if (!building) ((AccordionControlElement)e.Node.Tag).Expanded = true; };
            tree.AfterCollapse += (s, e) => { if (!building) ((AccordionControlElement)e.Node.Tag).Expanded = false; };
        }

        public event EventHandler<ElementClickEventArgs> ElementClick;
        public AccordionElementCollection Elements { get; }
        public bool AllowItemSelection { get; set; }
        /// <summary>
        /// Stored only: this stub lets several groups stay expanded at once, whereas Single mode in
        /// the real accordion collapses the others when one expands.
        /// </summary>
        public ExpandElementMode ExpandElementMode { get; set; }
        public bool ExpandGroupOnHeaderClick { get; set; } = true;
        /// <summary>
        /// Never read: only groups toggle on a header click here, whereas the real accordion also
        /// expands an item that has child items when this is true.
        /// </summary>
        public bool ExpandItemOnHeaderClick { get; set; } = true;
        /// <summary>
        /// Stored only: the stub shows no filter box, unlike the real accordion's search panel.
        /// </summary>
        public ShowFilterControl ShowFilterControl { get; set; }
        /// <summary>
        /// The TreeView keeps its plus/minus buttons whatever these two are set to, whereas the
        /// real accordion hides a group's or item's expand button when its flag is false.
        /// </summary>
        public bool ShowGroupExpandButtons { get; set; } = true;
        public bool ShowItemExpandButtons { get; set; } = true;
        public void BeginInit() { }
        public void EndInit() { Rebuild(); }

        public AccordionControlElement AddGroup() { var e = new AccordionControlElement(ElementStyle.Group); Elements.Add(e); return e; }
        public AccordionControlElement AddItem() { var e = new AccordionControlElement(ElementStyle.Item); Elements.Add(e); return e; }

        // Every element, nested ones included, parents before their children.
        public IEnumerable<AccordionControlElement> GetElements() { return Elements.SelectMany(Walk).ToList(); }
        static IEnumerable<AccordionControlElement> Walk(AccordionControlElement e) { return new[] { e }.Concat(e.Elements.SelectMany(Walk)); }

        internal void Rebuild()
        {
            if (building) return;
            building = true;
            tree.BeginUpdate();
            try
            {
                tree.Nodes.Clear();
                Fill(tree.Nodes, Elements, null);
            }
            finally { tree.EndUpdate(); building = false; }
        }

        void Fill(TreeNodeCollection nodes, IEnumerable<AccordionControlElement> elements, AccordionControlElement parent)
        {
            foreach (var e in elements)
            {
                if (parent == null) e.owner = this; else { e.owner = null; e.parent = parent; }
                var n = nodes.Add(e.Text);
                n.Tag = e;
                if (e.Style == ElementStyle.Group) n.NodeFont = new Font(Font, FontStyle.Bold);
                Fill(n.Nodes, e.Elements, e);
                if (e.Expanded) n.Expand();
            }
        }
    }
}
