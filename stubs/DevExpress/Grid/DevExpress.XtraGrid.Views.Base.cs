// Stand-in for the DevExpress WinForms suite (not to be had here); laid from the compile-only skeleton.
namespace DevExpress.XtraGrid.Views.Base
{
    public class BaseView : System.ComponentModel.Component
    {
        public BaseView() { }
    }

    public class CellValueChangedEventArgs : System.EventArgs
    {
        public CellValueChangedEventArgs() { }
        public object Column { get; set; }
        public object RowHandle { get; set; }
        public object Value { get; set; }
    }

    public class CustomColumnDisplayTextEventArgs : System.EventArgs
    {
        public CustomColumnDisplayTextEventArgs() { }
        public object Column { get; set; }
        public object DisplayText { get; set; }
        public object ListSourceRowIndex { get; set; }
        public object Value { get; set; }
    }

    public class FocusedRowChangedEventArgs : System.EventArgs
    {
        public FocusedRowChangedEventArgs() { }
        public object FocusedRowHandle { get; set; }
    }

    public class RowAllowEventArgs : System.EventArgs
    {
        public RowAllowEventArgs() { }
        public object Allow { get; set; }
    }

    public class RowCellCustomDrawEventArgs : System.EventArgs
    {
        public RowCellCustomDrawEventArgs() { }
        public object Appearance { get; set; }
        public object Bounds { get; set; }
        public object Cache { get; set; }
        public object Column { get; set; }
        public object DisplayText { get; set; }
        public object Handled { get; set; }
        public object RowHandle { get; set; }
    }

    public class RowObjectEventArgs : System.EventArgs
    {
        public RowObjectEventArgs() { }
        public object RowHandle { get; set; }
    }

    public class ValidateRowEventArgs : System.EventArgs
    {
        public ValidateRowEventArgs() { }
        public object ErrorText { get; set; }
        public object Valid { get; set; }
    }
}
