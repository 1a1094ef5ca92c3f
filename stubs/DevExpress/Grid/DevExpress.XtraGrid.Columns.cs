// Stand-in for the DevExpress WinForms suite (not to be had here); laid from the compile-only skeleton.
namespace DevExpress.XtraGrid.Columns
{
    public class ColumnFilterInfo
    {
        public ColumnFilterInfo() { }
        public ColumnFilterInfo(object arg0, params object[] args) : this() { }
    }

    public class GridColumn : System.ComponentModel.Component
    {
        public GridColumn() { }
        public GridColumn(object arg0, params object[] args) : this() { }
        public object AbsoluteIndex { get; set; }
        public object Caption { get; set; }
        public object ColumnEdit { get; set; }
        public object FieldName { get; set; }
        public object Name { get; set; }
        public object OptionsColumn { get; set; }
        public object UnboundType { get; set; }
        public object Visible { get; set; }
        public object VisibleIndex { get; set; }
        public object Width { get; set; }
    }

    public class GridColumnSortInfo
    {
        public GridColumnSortInfo() { }
        public GridColumnSortInfo(object arg0, params object[] args) : this() { }
    }
}
