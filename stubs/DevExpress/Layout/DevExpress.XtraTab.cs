// Stand-in for the DevExpress WinForms suite (not to be had here); laid from the compile-only skeleton.
namespace DevExpress.XtraTab
{
    public enum ClosePageButtonShowMode { InActiveTabPageAndTabControlHeader = 0 }

    public class XtraTabControl : System.Windows.Forms.TabControl, System.ComponentModel.ISupportInitialize
    {
        public XtraTabControl() { }
        public virtual void BeginInit() { }
        public virtual void EndInit() { }
        public object SelectedTabPage { get; set; }
    }

    public class XtraTabPage : System.Windows.Forms.TabPage
    {
        public XtraTabPage() { }
    }
}
