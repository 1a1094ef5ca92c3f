// Stand-in for the DevExpress WinForms suite (not to be had here); laid from the compile-only skeleton.
namespace DevExpress.XtraReports.UserDesigner.Native
{
    public class RibbonReportDesigner
    {
        public RibbonReportDesigner() { }
    }

    public class XRDesignPanelForm
    {
        public XRDesignPanelForm() { }
        public object DesignPanel { get; set; }
    }
}
