// Stand-in for the DevExpress WinForms suite (not to be had here); laid from the compile-only skeleton.
namespace DevExpress.Data
{
    public enum ColumnSortOrder { Ascending = 0 }

    public class RowDeletedEventArgs : System.EventArgs
    {
        public RowDeletedEventArgs() { }
    }

    public class SelectionChangedEventArgs : System.EventArgs
    {
        public SelectionChangedEventArgs() { }
        public object Action { get; set; }
        public object ControllerRow { get; set; }
    }

    public class SelectionChangingEventArgs : System.EventArgs
    {
        public SelectionChangingEventArgs() { }
        public object Cancel { get; set; }
    }

    public enum UnboundColumnType { Object = 0 }
}
