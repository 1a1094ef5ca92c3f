// Stand-in for the DevExpress WinForms suite (not to be had here); laid from the compile-only skeleton.
namespace DevExpress.XtraBars.Docking
{
    public class DockPanel : System.Windows.Forms.Panel
    {
        public DockPanel() { }
    }

    public enum DockVisibility { Hidden = 0, Visible = 1 }

    public enum DockingStyle { Bottom = 0, Fill = 1, Right = 2 }
}
