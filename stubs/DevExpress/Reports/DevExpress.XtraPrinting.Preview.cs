// Stand-in for the DevExpress WinForms suite (not to be had here); laid from the compile-only skeleton.
namespace DevExpress.XtraPrinting.Preview
{
    public class DocumentViewer : System.Windows.Forms.Control
    {
        public DocumentViewer() { }
        public object AutoZoom { get; set; }
        public object DocumentSource { get; set; }
        public object IsMetric { get; set; }
        public object SelectFirstPage(params object[] args) { return null; }
        public object SelectLastPage(params object[] args) { return null; }
        public object SelectNextPage(params object[] args) { return null; }
        public object SelectPrevPage(params object[] args) { return null; }
    }

    public class PrintPreviewBarItem : DevExpress.XtraBars.BarButtonItem
    {
        public PrintPreviewBarItem() { }
        public object ButtonStyle { get; set; }
        public object Caption { get; set; }
        public object Command { get; set; }
        public object ContextSpecifier { get; set; }
        public object Enabled { get; set; }
        public object GroupIndex { get; set; }
        public object Id { get; set; }
        public object Name { get; set; }
        public object RibbonStyle { get; set; }
        public object SuperTip { get; set; }
    }

    public class PrintPreviewRibbonPage : DevExpress.XtraBars.Ribbon.RibbonPage
    {
        public PrintPreviewRibbonPage() { }
        public object ContextSpecifier { get; set; }
        public object Groups { get; set; }
        public object Name { get; set; }
        public object Text { get; set; }
        public object Visible { get; set; }
    }

    public class PrintPreviewRibbonPageGroup : DevExpress.XtraBars.Ribbon.RibbonPageGroup
    {
        public PrintPreviewRibbonPageGroup() { }
        public object AllowTextClipping { get; set; }
        public object CaptionButtonVisible { get; set; }
        public object ContextSpecifier { get; set; }
        public object ItemLinks { get; set; }
        public object Kind { get; set; }
        public object Name { get; set; }
        public object SuperTip { get; set; }
        public object Text { get; set; }
    }

    public enum PrintPreviewRibbonPageGroupKind { Background = 0, Close = 1, Document = 2, Export = 3, Navigation = 4, PageSetup = 5, Print = 6, Zoom = 7 }

    public class PrintPreviewStaticItem : DevExpress.XtraBars.BarStaticItem
    {
        public PrintPreviewStaticItem() { }
        public object Caption { get; set; }
        public object Id { get; set; }
        public object LeftIndent { get; set; }
        public object Name { get; set; }
        public object RightIndent { get; set; }
        public object Type { get; set; }
    }

    public class ProgressBarEditItem : DevExpress.XtraBars.BarEditItem
    {
        public ProgressBarEditItem() { }
        public object Edit { get; set; }
    }

    public class ZoomTrackBarEditItem : DevExpress.XtraBars.BarEditItem
    {
        public ZoomTrackBarEditItem() { }
        public object Range { get; set; }
    }
}
