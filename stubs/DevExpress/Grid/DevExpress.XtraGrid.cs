// Stand-in for the DevExpress WinForms suite (not to be had here); laid from the compile-only skeleton.
namespace DevExpress.XtraGrid
{
    public class GridControl : System.Windows.Forms.Control, System.ComponentModel.ISupportInitialize
    {
        public GridControl() { }
        public virtual void BeginInit() { }
        public virtual void EndInit() { }
        public object BeginUpdate(params object[] args) { return null; }
        public object DataSource { get; set; }
        public object EndUpdate(params object[] args) { return null; }
        public object ExportToXlsx(params object[] args) { return null; }
        public object ForceInitialize(params object[] args) { return null; }
        public object MainView { get; set; }
        public object MenuManager { get; set; }
        public static object NewItemRowHandle { get; set; }
        public event System.EventHandler<System.Windows.Forms.KeyEventArgs> ProcessGridKey;
        public object RefreshDataSource(params object[] args) { return null; }
        public object RepositoryItems { get; set; }
        public object ShowPrintPreview(params object[] args) { return null; }
        public object ViewCollection { get; set; }
        public object Views { get; set; }
    }
}
