// Stand-in for DevExpress.XtraTab (tab control of the DevExpress WinForms suite, not to be had here): a TabControl.
namespace DevExpress.XtraTab
{
    public enum ClosePageButtonShowMode { Default = 0, InActiveTabPageAndTabControlHeader = 1 }

    public class XtraTabControl : System.Windows.Forms.TabControl, System.ComponentModel.ISupportInitialize
    {
        public void BeginInit() { }
        public void EndInit() { }
        public XtraTabPage SelectedTabPage
        {
            get { return SelectedTab as XtraTabPage; }
            set { SelectedTab = value; }
        }
    }

    public class XtraTabPage : System.Windows.Forms.TabPage
    {
    }
}
