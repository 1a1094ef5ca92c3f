// Stand-in for the DevExpress WinForms suite (not to be had here); laid from the compile-only skeleton. PrintUnits is
// this stand-in's own: how its printed pages (reports, grids, rich text, the scheduler) are drawn on a printer's page.
using System.Drawing;

namespace DevExpress.XtraPrinting
{
    /// <summary>
    /// A printed page is drawn in points: Mono's printer Graphics (libgdiplus over cairo) draws in points whatever
    /// PageUnit says, and drops the text of a DrawString whose layout rectangle it clips (its clip bounds are empty),
    /// so text is laid out unclipped (NoClip) and trimmed to its rectangle. PageUnit Point is the same on .NET and in
    /// Mono's print preview. Page bounds (1/100 inch) become points through ToPoints.
    /// </summary>
    internal static class PrintUnits
    {
        internal const float PointsPerHundredth = 0.72f;
        internal static readonly StringFormat TextFormat = new StringFormat(StringFormatFlags.NoClip) { Trimming = StringTrimming.EllipsisCharacter };

        internal static void Begin(Graphics g) { g.PageUnit = GraphicsUnit.Point; }

        internal static RectangleF ToPoints(RectangleF r)
        {
            float k = PointsPerHundredth;
            return new RectangleF(r.X * k, r.Y * k, r.Width * k, r.Height * k);
        }
    }

    public enum PrintingSystemCommand { ClosePreview = 0, DocumentMap = 1, ExportCsv = 2, ExportDocx = 3, ExportFile = 4, ExportGraphic = 5, ExportHtm = 6, ExportMht = 7, ExportPdf = 8, ExportRtf = 9, ExportTxt = 10, ExportXls = 11, ExportXlsx = 12, FillBackground = 13, Find = 14, HandTool = 15, HighlightEditingFields = 16, Magnifier = 17, MultiplePages = 18, Open = 19, PageMargins = 20, PageOrientation = 21, PageSetup = 22, PaperSize = 23, Parameters = 24, Pointer = 25, Print = 26, PrintDirect = 27, Save = 28, Scale = 29, SendCsv = 30, SendDocx = 31, SendFile = 32, SendGraphic = 33, SendMht = 34, SendPdf = 35, SendRtf = 36, SendTxt = 37, SendXls = 38, SendXlsx = 39, ShowFirstPage = 40, ShowLastPage = 41, ShowNextPage = 42, ShowPrevPage = 43, StopPageBuilding = 44, Thumbnails = 45, Watermark = 46, Zoom = 47, ZoomIn = 48, ZoomOut = 49 }

    public class XlsxExportOptionsEx
    {
        public XlsxExportOptionsEx() { }
        public XlsxExportOptionsEx(object arg0, params object[] args) : this() { }
        public object ExportType { get; set; }
    }
}
