// Stand-in for the DevExpress WinForms suite (not to be had here); laid from the compile-only skeleton.
namespace DevExpress.XtraGrid.Views.Grid.ViewInfo
{
    public class GridHitInfo
    {
        public GridHitInfo() { }
        public object InRow { get; set; }
        public object InRowCell { get; set; }
        public object RowHandle { get; set; }
    }
}
