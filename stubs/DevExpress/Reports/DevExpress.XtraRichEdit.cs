// Stand-in for the DevExpress WinForms suite (not to be had here); laid from the compile-only skeleton.
namespace DevExpress.XtraRichEdit
{
    public enum DocumentCapability { Enabled = 0 }

    public enum DocumentFormat { Html = 0, PlainText = 1 }

    public enum DocumentLayoutUnit { Pixel = 0 }

    public enum PrintPreviewFormKind { Bars = 0 }

    public class RichEditControl : System.Windows.Forms.RichTextBox
    {
        public RichEditControl() { }
        public object ActiveViewType { get; set; }
        public object LayoutUnit { get; set; }
        public object LoadDocument(params object[] args) { return null; }
        public object MenuManager { get; set; }
        public object Options { get; set; }
        public object RtfText { get; set; }
        public event System.EventHandler RtfTextChanged;
        public object SaveDocument(params object[] args) { return null; }
        public object SaveDocumentAs(params object[] args) { return null; }
        public object ShowPrintDialog(params object[] args) { return null; }
        public object ShowPrintPreview(params object[] args) { return null; }
    }

    public enum RichEditViewType { Simple = 0 }
}
