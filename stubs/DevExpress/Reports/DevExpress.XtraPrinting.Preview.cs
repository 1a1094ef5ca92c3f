// Stand-in for DevExpress.XtraPrinting.Preview: DocumentViewer shows the pages of its report (DocumentSource) one at a
// time, scaled to the viewer's width, with the page number; the print-preview ribbon items are plain bar items.
using System;
using System.Drawing;
using System.Windows.Forms;
using DevExpress.XtraReports.UI;

namespace DevExpress.XtraPrinting.Preview
{
    public class DocumentViewer : Panel
    {
        XtraReport report;
        int pageIndex;

        public DocumentViewer() { AutoScroll = true; DoubleBuffered = true; BackColor = Color.Gray; }
        public bool IsMetric { get; set; }
        /// <summary>
        /// AutoZoom and IsMetric are only kept in this stub, and the page is always scaled to the
        /// viewer's width; in DevExpress's viewer, AutoZoom sets how the page is zoomed.
        /// </summary>
        public object AutoZoom { get; set; }

        public object DocumentSource
        {
            get { return report; }
            set
            {
                if (report != null) report.DocumentCreated -= OnDocumentCreated;
                // Any source other than an XtraReport leaves this stub's viewer empty, while
                // DevExpress's viewer also takes a printing system as its document source.
                report = value as XtraReport;
                if (report != null) report.DocumentCreated += OnDocumentCreated;
                pageIndex = 0;
                Invalidate();
            }
        }

        public int PageCount => report?.Pages.Count ?? 0;
        public int SelectedPageIndex => pageIndex;

        void OnDocumentCreated(object sender, EventArgs e) { pageIndex = 0; UpdateScroll(); Invalidate(); }

        public void SelectFirstPage() { ShowPage(0); }
        public void SelectLastPage() { ShowPage(PageCount - 1); }
        public void SelectNextPage() { ShowPage(pageIndex + 1); }
        public void SelectPrevPage() { ShowPage(pageIndex - 1); }

        void ShowPage(int index)
        {
            pageIndex = Math.Max(0, Math.Min(index, PageCount - 1));
            AutoScrollPosition = Point.Empty;
            Invalidate();
        }

        float Scale => Math.Max(0.2f, (ClientSize.Width - 40) / XtraReport.PageWidth);

        void UpdateScroll() { AutoScrollMinSize = new Size(0, (int)(XtraReport.PageHeight * Scale) + 40); }

        protected override void OnResize(EventArgs e) { base.OnResize(e); UpdateScroll(); Invalidate(); }

        protected override void OnPaint(PaintEventArgs e)
        {
            base.OnPaint(e);
            if (PageCount == 0) return;
            float s = Scale;
            var g = e.Graphics;
            // Mono hands the same double-buffer Graphics to every paint: its transform must not carry over.
            var state = g.Save();
            g.TranslateTransform(20, 20 + AutoScrollPosition.Y);
            g.FillRectangle(Brushes.White, 0, 0, XtraReport.PageWidth * s, XtraReport.PageHeight * s);
            g.DrawString("Page " + (pageIndex + 1) + " of " + PageCount, Font, Brushes.DimGray, XtraReport.PageWidth * s - 90, 4);
            // The page is drawn in 1/100 inch, one unit to a pixel before scaling.
            g.ScaleTransform(s, s);
            report.DrawPage(g, pageIndex);
            g.Restore(state);
        }
    }

    public class PrintPreviewBarItem : DevExpress.XtraBars.BarButtonItem
    {
        public object Command { get; set; }
        public object ContextSpecifier { get; set; }
        public object GroupIndex { get; set; }
        public object RibbonStyle { get; set; }
    }

    public class PrintPreviewRibbonPage : DevExpress.XtraBars.Ribbon.RibbonPage
    {
        public object ContextSpecifier { get; set; }
    }

    public class PrintPreviewRibbonPageGroup : DevExpress.XtraBars.Ribbon.RibbonPageGroup
    {
        public object ContextSpecifier { get; set; }
        public object Kind { get; set; }
        public object SuperTip { get; set; }
    }

    public enum PrintPreviewRibbonPageGroupKind { Background = 0, Close = 1, Document = 2, Export = 3, Navigation = 4, PageSetup = 5, Print = 6, Zoom = 7 }

    public class PrintPreviewStaticItem : DevExpress.XtraBars.BarStaticItem
    {
        public object LeftIndent { get; set; }
        public object RightIndent { get; set; }
        public object Type { get; set; }
    }

    public class ProgressBarEditItem : DevExpress.XtraBars.BarEditItem { }

    public class ZoomTrackBarEditItem : DevExpress.XtraBars.BarEditItem
    {
        public object Range { get; set; }
    }
}
