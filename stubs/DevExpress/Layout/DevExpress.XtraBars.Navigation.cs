// Stand-in for the DevExpress WinForms suite (not to be had here); laid from the compile-only skeleton.
namespace DevExpress.XtraBars.Navigation
{
    public class AccordionControl : System.Windows.Forms.Control, System.ComponentModel.ISupportInitialize
    {
        public AccordionControl() { }
        public virtual void BeginInit() { }
        public virtual void EndInit() { }
        public object AddGroup(params object[] args) { return null; }
        public object AddItem(params object[] args) { return null; }
        public object AllowItemSelection { get; set; }
        public event System.EventHandler<DevExpress.XtraBars.Navigation.ElementClickEventArgs> ElementClick;
        public object Elements { get; set; }
        public object ExpandElementMode { get; set; }
        public object ExpandGroupOnHeaderClick { get; set; }
        public object ExpandItemOnHeaderClick { get; set; }
        public object GetElements(params object[] args) { return null; }
        public object ShowFilterControl { get; set; }
        public object ShowGroupExpandButtons { get; set; }
        public object ShowItemExpandButtons { get; set; }
    }

    public class AccordionControlElement : System.ComponentModel.Component
    {
        public AccordionControlElement() { }
        public AccordionControlElement(object arg0, params object[] args) : this() { }
        public object Elements { get; set; }
        public object Expanded { get; set; }
        public object Name { get; set; }
        public object Style { get; set; }
        public object Tag { get; set; }
        public object Text { get; set; }
    }

    public class ElementClickEventArgs : System.EventArgs
    {
        public ElementClickEventArgs() { }
        public object Element { get; set; }
    }

    public enum ElementStyle { Group = 0, Item = 1 }

    public enum ExpandElementMode { Multiple = 0 }

    public enum ShowFilterControl { Never = 0, None = 1 }
}
