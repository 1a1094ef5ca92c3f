// Stand-in for the DevExpress WinForms suite (not to be had here).
namespace DevExpress.Utils.DragDrop
{
    public class DragDropEventArgs : System.EventArgs
    {
        public DragDropEventArgs() { }
    }

    public class DragDropEvents
    {
        public DragDropEvents() { }
        public DragDropEvents(object arg0, params object[] args) : this() { }
        /// <summary>
        /// Nothing in this stub raises DragDrop, unlike DevExpress, which raises it on a drop.
        /// </summary>
        public event System.EventHandler DragDrop;
    }

    public class DragOverEventArgs : System.EventArgs
    {
        public DragOverEventArgs() { }
        public object Action { get; set; }
        public object InsertIndicatorLocation { get; set; }
        public object InsertType { get; set; }
    }
}
