// Stand-in for the DevExpress WinForms suite (not to be had here). PrintPages is
// this stand-in's own: how its printed pages (reports, grids, rich text, the scheduler) reach the printer and the
// print preview window that the grid, rich text and scheduler show.
using System.Drawing;
using System.Drawing.Printing;
using System.Windows.Forms;

namespace DevExpress.XtraPrinting
{
    /// <summary>
    /// A printed page is drawn in 1/100 inch, as .NET's print Graphics has it (PageUnit Display), its text unclipped
    /// and trimmed to its rectangle. Mono's printer Graphics (libgdiplus over cairo; not its preview) draws text in
    /// points whatever PageUnit says, with fonts sized at 96 dpi, and drops the text of a DrawString whose layout
    /// rectangle it clips (its clip bounds are empty); with PageUnit Point its shapes and text agree, and a scale of
    /// 0.72 brings both to 1/100 inch, fonts then at 96/100 of their size as in Mono's preview (a bitmap of 1/100 inch
    /// pixels whose fonts are sized at 96 dpi).
    /// </summary>
    internal static class PrintPages
    {
        internal static readonly StringFormat TextFormat = new StringFormat(StringFormatFlags.NoClip) { Trimming = StringTrimming.EllipsisCharacter };
        static readonly bool Mono = System.Type.GetType("Mono.Runtime") != null;

        /// <summary>Sets up a page's Graphics (sender: the PrintDocument printing it) for drawing in 1/100 inch.</summary>
        internal static void Begin(object sender, Graphics g)
        {
            if (!Mono || ((sender as PrintDocument)?.PrintController?.IsPreview ?? false)) { g.PageUnit = GraphicsUnit.Display; return; }
            g.PageUnit = GraphicsUnit.Point;
            g.ScaleTransform(0.72f, 0.72f);
        }

        /// <summary>The print dialog (printer, copies); OK prints the document there.</summary>
        internal static DialogResult PrintWithDialog(PrintDocument doc, IWin32Window owner)
        {
            using (var dlg = new PrintDialog { Document = doc, UseEXDialog = true })
            {
                var result = dlg.ShowDialog(owner);
                if (result == DialogResult.OK) PrintOut(doc);
                return result;
            }
        }

        /// <summary>Prints on the printer: Mono's PrintPreviewControl leaves its preview controller on the document.</summary>
        static void PrintOut(PrintDocument doc)
        {
            var controller = doc.PrintController;
            doc.PrintController = new StandardPrintController();
            try { doc.Print(); }
            finally { doc.PrintController = controller; }
        }

        /// <summary>
        /// The print preview window: the pages, Print (the print dialog), Quick Print (the default printer) and Close.
        /// Mono's PrintPreviewDialog is not used: its Print button only writes "do print here" to the console.
        /// </summary>
        internal static void ShowPreview(PrintDocument doc, IWin32Window owner)
        {
            using (var form = new Form { Text = "Print Preview", Width = 900, Height = 700, StartPosition = FormStartPosition.CenterParent, ShowInTaskbar = false })
            {
                var bar = new ToolStrip { Dock = DockStyle.Top };
                bar.Items.Add("Print", null, (s, e) => PrintWithDialog(doc, form));
                bar.Items.Add("Quick Print", null, (s, e) => PrintOut(doc));
                bar.Items.Add("Close", null, (s, e) => form.Close());
                form.Controls.Add(new PrintPreviewControl { Document = doc, Dock = DockStyle.Fill, AutoZoom = true });
                form.Controls.Add(bar);
                form.ShowDialog(owner);
            }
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
