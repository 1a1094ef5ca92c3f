// Stand-in for the DevExpress WinForms suite (not to be had here); laid from the compile-only skeleton.
namespace DevExpress.XtraLayout.Utils
{
    public enum InsertType { Bottom = 0, Right = 1, Top = 2 }

    public class LayoutGroupEventArgs : System.EventArgs
    {
        public LayoutGroupEventArgs() { }
        public object Group { get; set; }
    }

    public enum LayoutMode { Table = 0 }

    public enum LayoutType { Horizontal = 0 }

    public enum LayoutVisibility { Always = 0, Never = 1 }

    public class Padding
    {
        public Padding() { }
        public Padding(object arg0, params object[] args) : this() { }
    }
}
