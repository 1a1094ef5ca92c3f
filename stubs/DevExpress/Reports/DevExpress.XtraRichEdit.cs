// Stand-in for DevExpress.XtraRichEdit (rich-text editor): RichEditControl over the Windows Forms RichTextBox.
// Documents are read as RTF, HTML (tags dropped, text kept) or plain text; HTML is written as the text in
// paragraphs with the RTF kept in a comment, so a saved note loads back with its formatting.
using System;
using System.Drawing;
using System.IO;
using System.Net;
using System.Text;
using System.Text.RegularExpressions;
using System.Windows.Forms;

namespace DevExpress.XtraRichEdit
{
    public enum DocumentCapability { Default = 0, Enabled = 1, Disabled = 2 }
    public enum DocumentFormat { Undefined = 0, PlainText = 1, Rtf = 2, Html = 3 }
    public enum DocumentLayoutUnit { Document = 0, Pixel = 1 }
    public enum PrintPreviewFormKind { Bars = 0 }
    public enum RichEditViewType { Simple = 0, Draft = 1, PrintLayout = 2 }

    public class DocumentCapabilitiesOptions
    {
        public DocumentCapability CharacterFormatting { get; set; }
        public DocumentCapability ParagraphFormatting { get; set; }
    }
    public class DocumentSaveOptions { public DocumentFormat CurrentFormat { get; set; } }
    public class PrintingOptions { public PrintPreviewFormKind PrintPreviewFormKind { get; set; } }

    public class RichEditControlOptions
    {
        public DocumentCapabilitiesOptions DocumentCapabilities { get; } = new DocumentCapabilitiesOptions();
        public DocumentSaveOptions DocumentSaveOptions { get; } = new DocumentSaveOptions();
        public PrintingOptions Printing { get; } = new PrintingOptions();
    }

    public class RichEditControl : RichTextBox
    {
        const string RtfMark = "<!--rtf:";
        public RichEditControl() { TextChanged += (s, e) => RtfTextChanged?.Invoke(this, EventArgs.Empty); }
        public RichEditViewType ActiveViewType { get; set; }
        public DocumentLayoutUnit LayoutUnit { get; set; }
        public object MenuManager { get; set; }
        public RichEditControlOptions Options { get; } = new RichEditControlOptions();
        public event EventHandler RtfTextChanged;

        public string RtfText
        {
            get { return Rtf; }
            set { if (string.IsNullOrEmpty(value)) Clear(); else Rtf = value; }
        }

        public string HtmlText
        {
            get
            {
                var sb = new StringBuilder("<html><body>");
                // Only the plain text of each line is written, one paragraph per line, with the
                // RTF in a comment; DevExpress exports formatted HTML.
                sb.Append(RtfMark).Append(Convert.ToBase64String(Encoding.UTF8.GetBytes(Rtf))).Append("-->");
                foreach (var line in Lines) sb.Append("<p>").Append(WebUtility.HtmlEncode(line)).Append("</p>");
                return sb.Append("</body></html>").ToString();
            }
            set { SetDocumentText(value ?? ""); }
        }

        public void LoadDocument(string fileName) { SetDocumentText(File.ReadAllText(fileName)); }
        public void LoadDocument(Stream stream) { SetDocumentText(new StreamReader(stream).ReadToEnd()); }
        /// <summary>
        /// The format argument is ignored; SetDocumentText picks the format from the content.
        /// </summary>
        public void LoadDocument(Stream stream, DocumentFormat format) { LoadDocument(stream); }

        public void SaveDocument(Stream stream, DocumentFormat format)
        {
            var text = format == DocumentFormat.Html ? HtmlText : format == DocumentFormat.Rtf ? Rtf : Text;
            var bytes = Encoding.UTF8.GetBytes(text);
            stream.Write(bytes, 0, bytes.Length);
        }

        public void SaveDocumentAs()
        {
            // Only RTF, HTML and plain text can be chosen, fewer formats than DevExpress offers.
            using (var dlg = new SaveFileDialog { Filter = "Rich Text (*.rtf)|*.rtf|Web page (*.html)|*.html|Text (*.txt)|*.txt" })
            {
                if (dlg.ShowDialog(FindForm()) != DialogResult.OK) return;
                using (var fs = File.Create(dlg.FileName))
                    SaveDocument(fs, dlg.FilterIndex == 2 ? DocumentFormat.Html : dlg.FilterIndex == 3 ? DocumentFormat.PlainText : DocumentFormat.Rtf);
            }
        }

        /// <summary>RTF as RTF; HTML this control wrote back from its RTF; other HTML as its text; else plain text.</summary>
        void SetDocumentText(string s)
        {
            int mark = s.IndexOf(RtfMark, StringComparison.Ordinal);
            if (mark >= 0)
            {
                int end = s.IndexOf("-->", mark, StringComparison.Ordinal);
                RtfText = Encoding.UTF8.GetString(Convert.FromBase64String(s.Substring(mark + RtfMark.Length, end - mark - RtfMark.Length)));
            }
            else if (s.TrimStart().StartsWith("{\\rtf", StringComparison.Ordinal)) RtfText = s.TrimStart();
            else if (Regex.IsMatch(s, @"<\s*(html|body|p|br|div|table|h\d)\b", RegexOptions.IgnoreCase))
            {
                s = Regex.Replace(s, @"<(script|style|head)\b.*?</\1\s*>", "", RegexOptions.IgnoreCase | RegexOptions.Singleline);
                s = Regex.Replace(s, @"\s+", " ");
                s = Regex.Replace(s, @"<br\s*/?>|</(p|div|tr|h\d|li|table)\s*>", "\n", RegexOptions.IgnoreCase);
                s = Regex.Replace(s, @"</t[dh]\s*>", "\t", RegexOptions.IgnoreCase);
                s = WebUtility.HtmlDecode(Regex.Replace(s, "<[^>]*>", ""));
                Text = Regex.Replace(s, @"[ \t]*\n[ \t]*", "\n").Trim();
            }
            else Text = s;
        }

        public void ShowPrintDialog() { Print(true); }
        public void ShowPrintPreview() { Print(false); }

        /// <summary>
        /// Prints the plain lines in the control font, with no formatting and no word wrap, unlike
        /// DevExpress, which prints the laid-out formatted document.
        /// </summary>
        void Print(bool dialog)
        {
            var lines = Lines;
            int next = 0;
            var doc = new System.Drawing.Printing.PrintDocument();
            doc.PrintPage += (s, e) =>
            {
                DevExpress.XtraPrinting.PrintPages.Begin(s, e.Graphics);
                float y = e.MarginBounds.Top, h = Font.GetHeight(e.Graphics);
                while (next < lines.Length && y + h <= e.MarginBounds.Bottom)
                    e.Graphics.DrawString(lines[next++], Font, Brushes.Black, e.MarginBounds.Left, (y += h) - h);
                e.HasMorePages = next < lines.Length;
                if (!e.HasMorePages) next = 0;
            };
            if (dialog) DevExpress.XtraPrinting.PrintPages.PrintWithDialog(doc, FindForm());
            else DevExpress.XtraPrinting.PrintPages.ShowPreview(doc, FindForm());
        }

        /// <summary>Turns one style of the selection's font on or off (bar items call it).</summary>
        internal void ToggleStyle(FontStyle style)
        {
            var f = SelectionFont ?? Font;
            SelectionFont = new Font(f, f.Style ^ style);
        }

        internal void SetSelectionFont(string family, float size)
        {
            var f = SelectionFont ?? Font;
            SelectionFont = new Font(family ?? f.FontFamily.Name, size > 0 ? size : f.Size, f.Style);
        }
    }
}
