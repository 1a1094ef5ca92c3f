// Stand-in for the DevExpress data layer (not to be had here): the sort, unbound-column and selection
// types the grid hands to the code.
namespace DevExpress.Data
{
    /// <summary>
    /// Sort order, row-deleted and selection-change event arguments, and unbound column types used
    /// by the grid stub.
    /// </summary>
    public enum ColumnSortOrder { None = 0, Ascending = 1, Descending = 2 }

    public class RowDeletedEventArgs : System.EventArgs
    {
        public RowDeletedEventArgs(int rowHandle, object row) { RowHandle = rowHandle; Row = row; }
        public int RowHandle { get; }
        public object Row { get; }
    }

    public class SelectionChangedEventArgs : System.EventArgs
    {
        public SelectionChangedEventArgs(System.ComponentModel.CollectionChangeAction action, int controllerRow) { Action = action; ControllerRow = controllerRow; }
        public System.ComponentModel.CollectionChangeAction Action { get; }
        public int ControllerRow { get; }
    }

    public class SelectionChangingEventArgs : System.ComponentModel.CancelEventArgs
    {
        public SelectionChangingEventArgs(System.ComponentModel.CollectionChangeAction action, int controllerRow) { Action = action; ControllerRow = controllerRow; }
        public System.ComponentModel.CollectionChangeAction Action { get; }
        public int ControllerRow { get; }
    }

    public enum UnboundColumnType { Bound = 0, Object = 1 }
}
