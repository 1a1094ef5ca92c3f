// Stand-in for the DevExpress WinForms suite (not to be had here); laid from the compile-only skeleton.
namespace DevExpress.XtraReports.UI
{
    public class Band : DevExpress.XtraReports.UI.XRControl
    {
        public Band() { }
    }

    public enum BandKind { ReportFooter = 0 }

    public class BottomMarginBand : DevExpress.XtraReports.UI.Band
    {
        public BottomMarginBand() { }
        public object HeightF { get; set; }
        public object Name { get; set; }
    }

    public class DetailBand : DevExpress.XtraReports.UI.Band
    {
        public DetailBand() { }
        public object Name { get; set; }
    }

    public class PageFooterBand : DevExpress.XtraReports.UI.Band
    {
        public PageFooterBand() { }
        public object Name { get; set; }
    }

    public class PageHeaderBand : DevExpress.XtraReports.UI.Band
    {
        public PageHeaderBand() { }
        public object HeightF { get; set; }
        public object Name { get; set; }
    }

    public class ReportFooterBand : DevExpress.XtraReports.UI.Band
    {
        public ReportFooterBand() { }
        public object Controls { get; set; }
        public object HeightF { get; set; }
    }

    public enum ReportUnit { Inch = 0 }

    [System.Flags] public enum SnappingMode { SnapToGrid = 1 }

    public class TopMarginBand : DevExpress.XtraReports.UI.Band
    {
        public TopMarginBand() { }
        public object HeightF { get; set; }
        public object Name { get; set; }
    }

    public class XRLabel : DevExpress.XtraReports.UI.XRControl
    {
        public XRLabel() { }
        public object Font { get; set; }
        public object LocationF { get; set; }
        public object SizeF { get; set; }
        public object Text { get; set; }
    }

    public class XtraReport : System.ComponentModel.Component
    {
        public XtraReport() { }
        public XtraReport(object arg0, params object[] args) : this() { }
        public object Bands(params object[] args) { return null; }
        public object ComponentStorage { get; set; }
        public object CreateDocument(params object[] args) { return null; }
        public object DataMember { get; set; }
        public object DataSource { get; set; }
        public object DisplayName { get; set; }
        public object ExportToPdf(params object[] args) { return null; }
        public object Font { get; set; }
        public object LoadLayoutFromXml(params object[] args) { return null; }
        public object Margins { get; set; }
        public object Parameters(params object[] args) { return null; }
        public object Print(params object[] args) { return null; }
        public object PrintDialog(params object[] args) { return null; }
        public object ReportPrintOptions { get; set; }
        public object ReportUnit { get; set; }
        public object RequestParameters { get; set; }
        public object SaveLayoutToXml(params object[] args) { return null; }
        public object SnapGridSize { get; set; }
        public object SnappingMode { get; set; }
        public object Tag { get; set; }
        public object Version { get; set; }
        public object Watermarks(params object[] args) { return null; }
    }

    public class XRControl : System.ComponentModel.Component
    {
    }
}
