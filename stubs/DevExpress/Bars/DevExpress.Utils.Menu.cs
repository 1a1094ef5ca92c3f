// Stand-in for the DevExpress WinForms suite (not to be had here); laid from the compile-only skeleton.
namespace DevExpress.Utils.Menu
{
    public class DXMenuItem
    {
        public DXMenuItem() { }
        public DXMenuItem(object arg0, params object[] args) : this() { }
        public object Caption { get; set; }
        public event System.EventHandler Click;
        public object Tag { get; set; }
    }
}
