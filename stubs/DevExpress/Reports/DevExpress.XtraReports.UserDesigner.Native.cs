// Stand-in for DevExpress.XtraReports.UserDesigner.Native: the window that holds one report's design panel.
namespace DevExpress.XtraReports.UserDesigner.Native
{
    public class RibbonReportDesigner { }

    public class XRDesignPanelForm : System.Windows.Forms.Form
    {
        public XRDesignPanelForm()
        {
            DesignPanel = new XRDesignPanel { Dock = System.Windows.Forms.DockStyle.Fill };
            Controls.Add(DesignPanel);
        }
        public XRDesignPanel DesignPanel { get; }
    }
}
