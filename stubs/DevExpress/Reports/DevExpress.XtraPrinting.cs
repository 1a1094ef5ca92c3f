// Stand-in for the DevExpress WinForms suite (not to be had here); laid from the compile-only skeleton.
namespace DevExpress.XtraPrinting
{
    public enum PrintingSystemCommand { ClosePreview = 0, DocumentMap = 1, ExportCsv = 2, ExportDocx = 3, ExportFile = 4, ExportGraphic = 5, ExportHtm = 6, ExportMht = 7, ExportPdf = 8, ExportRtf = 9, ExportTxt = 10, ExportXls = 11, ExportXlsx = 12, FillBackground = 13, Find = 14, HandTool = 15, HighlightEditingFields = 16, Magnifier = 17, MultiplePages = 18, Open = 19, PageMargins = 20, PageOrientation = 21, PageSetup = 22, PaperSize = 23, Parameters = 24, Pointer = 25, Print = 26, PrintDirect = 27, Save = 28, Scale = 29, SendCsv = 30, SendDocx = 31, SendFile = 32, SendGraphic = 33, SendMht = 34, SendPdf = 35, SendRtf = 36, SendTxt = 37, SendXls = 38, SendXlsx = 39, ShowFirstPage = 40, ShowLastPage = 41, ShowNextPage = 42, ShowPrevPage = 43, StopPageBuilding = 44, Thumbnails = 45, Watermark = 46, Zoom = 47, ZoomIn = 48, ZoomOut = 49 }

    public class XlsxExportOptionsEx
    {
        public XlsxExportOptionsEx() { }
        public XlsxExportOptionsEx(object arg0, params object[] args) : this() { }
        public object ExportType { get; set; }
    }
}
