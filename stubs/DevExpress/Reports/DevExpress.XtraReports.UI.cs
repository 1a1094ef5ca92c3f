// Stand-in for DevExpress.XtraReports.UI (reports): a report holds bands of labels and a data source. CreateDocument
// lays the bands out on letter pages (units: 1/100 inch): page header, one detail band per data row ([Field] in a
// label's text takes the row's value, [?Name] a parameter's), report footer, page footer. A report with no detail
// labels lists its rows as text lines, one column per field. The pages are shown by DocumentViewer, printed through
// PrintDocument and exported as a plain PDF (Helvetica text). Layout XML is this stand-in's own format.
using System;
using System.Collections;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Data;
using System.Drawing;
using System.Drawing.Printing;
using System.Globalization;
using System.IO;
using System.Linq;
using System.Text;
using System.Text.RegularExpressions;
using System.Windows.Forms;
using System.Xml.Linq;
using DevExpress.Utils;
using DevExpress.XtraPrinting;
using DevExpress.XtraReports.Parameters;

namespace DevExpress.XtraReports.UI
{
    public enum BandKind { TopMargin, ReportHeader, PageHeader, Detail, ReportFooter, PageFooter, BottomMargin }
    public enum ReportUnit { HundredthsOfAnInch = 0, TenthsOfAMillimeter = 1, Inch = 2 }
    [Flags] public enum SnappingMode { None = 0, SnapLines = 1, SnapToGrid = 2 }

    public class XRControl : Component
    {
        public XRControl() { Controls = new XRControlCollection(this); }
        public string Name { get; set; } = "";
        public virtual string Text { get; set; } = "";
        public Font Font { get; set; }
        public PointFloat LocationF { get; set; } = new PointFloat(0, 0);
        public SizeF SizeF { get; set; } = new SizeF(100, 25);
        public XRControlCollection Controls { get; }
    }

    public class XRControlCollection : Collection<XRControl>
    {
        /// <summary>
        /// The owner is ignored here, so an added control gets no link to its parent; in
        /// DevExpress, adding a control to this collection makes the owner its parent.
        /// </summary>
        internal XRControlCollection(XRControl owner) { }
        public void AddRange(XRControl[] controls) { foreach (var c in controls) Add(c); }
    }

    public class XRLabel : XRControl { }

    public abstract class Band : XRControl
    {
        public abstract BandKind Kind { get; }
        public float HeightF { get; set; } = 100;
        internal static Band Create(BandKind kind)
        {
            switch (kind)
            {
                case BandKind.TopMargin: return new TopMarginBand();
                case BandKind.BottomMargin: return new BottomMarginBand();
                case BandKind.ReportHeader: return new ReportHeaderBand();
                case BandKind.PageHeader: return new PageHeaderBand();
                case BandKind.ReportFooter: return new ReportFooterBand();
                case BandKind.PageFooter: return new PageFooterBand();
                default: return new DetailBand();
            }
        }
    }

    public class TopMarginBand : Band { public override BandKind Kind => BandKind.TopMargin; }
    public class BottomMarginBand : Band { public override BandKind Kind => BandKind.BottomMargin; }
    public class ReportHeaderBand : Band { public override BandKind Kind => BandKind.ReportHeader; }
    public class PageHeaderBand : Band { public override BandKind Kind => BandKind.PageHeader; }
    public class DetailBand : Band { public override BandKind Kind => BandKind.Detail; }
    public class ReportFooterBand : Band { public override BandKind Kind => BandKind.ReportFooter; }
    public class PageFooterBand : Band { public override BandKind Kind => BandKind.PageFooter; }

    public class BandCollection : Collection<Band>
    {
        public Band this[BandKind kind] => this.FirstOrDefault(b => b.Kind == kind);
        public void AddRange(Band[] bands) { foreach (var b in bands) Add(b); }
    }

    public class ComponentCollection : Collection<IComponent>
    {
        public void AddRange(IComponent[] items) { foreach (var i in items) Add(i); }
    }

    public class Watermark { public int ImageTransparency { get; set; } public string Text { get; set; } = ""; }
    public class WatermarkCollection : Collection<Watermark> { }
    public class ReportPrintOptions { public int DetailCount { get; set; } }

    /// <summary>One text placed on a page (1/100 inch).</summary>
    internal class PageText
    {
        public string Text; public Font Font; public RectangleF Bounds;
    }

    public class XtraReport : Component, ISupportInitialize
    {
        /// <summary>
        /// Every page here is letter size, 850 by 1100 units, whatever the printer or the report
        /// asks for, while DevExpress lays pages out on the report's own paper kind.
        /// </summary>
        internal const float PageWidth = 850, PageHeight = 1100;
        static readonly Font DefaultFont = new Font("Arial", 9.75f);
        internal List<List<PageText>> Pages = new List<List<PageText>>();
        internal event EventHandler DocumentCreated;

        public XtraReport() { }
        public XtraReport(IContainer container) : this() { container?.Add(this); }
        public void BeginInit() { }
        public void EndInit() { }
        public BandCollection Bands { get; } = new BandCollection();
        public ComponentCollection ComponentStorage { get; } = new ComponentCollection();
        public object DataSource { get; set; }
        public string DataMember { get; set; } = "";
        public string DataSourceSchema { get; set; } = "";
        public string DisplayName { get; set; } = "";
        public string Name { get; set; } = "";
        /// <summary>A System.Drawing.Font (DXFont values from the designer are kept but not read).</summary>
        public object Font { get; set; }
        /// <summary>
        /// Margins is kept but never read in this stub; pages get fixed 50-unit side margins and
        /// the margin bands' heights (or 50) at top and bottom, where DevExpress lays the page out
        /// within Margins.
        /// </summary>
        public object Margins { get; set; }
        public ParameterCollection Parameters { get; } = new ParameterCollection();
        public ReportPrintOptions ReportPrintOptions { get; } = new ReportPrintOptions();
        /// <summary>
        /// ReportUnit is kept but not read here, so positions and sizes are always in 1/100 inch,
        /// whereas DevExpress reads them in the unit this sets.
        /// </summary>
        public ReportUnit ReportUnit { get; set; }
        public bool RequestParameters { get; set; } = true;
        public float SnapGridSize { get; set; }
        public SnappingMode SnappingMode { get; set; }
        public object Tag { get; set; }
        public string Version { get; set; } = "";
        /// <summary>
        /// Watermarks are kept and saved but never drawn here, unlike DevExpress, which prints them
        /// on the report's pages.
        /// </summary>
        public WatermarkCollection Watermarks { get; } = new WatermarkCollection();

        // ---- layout XML (own format) ----
        public void SaveLayoutToXml(string fileName) { using (var fs = File.Create(fileName)) SaveLayoutToXml(fs); }
        public void SaveLayoutToXml(Stream stream)
        {
            var root = new XElement("Report", new XAttribute("DisplayName", DisplayName ?? ""), new XAttribute("Name", Name ?? ""));
            foreach (var p in Parameters)
                root.Add(new XElement("Parameter", new XAttribute("Name", p.Name ?? ""), new XAttribute("Value", Convert.ToString(p.Value, CultureInfo.InvariantCulture)), new XAttribute("Visible", p.Visible)));
            foreach (var w in Watermarks) root.Add(new XElement("Watermark", new XAttribute("Text", w.Text ?? ""), new XAttribute("ImageTransparency", w.ImageTransparency)));
            foreach (var b in Bands)
            {
                var be = new XElement("Band", new XAttribute("Kind", b.Kind), new XAttribute("HeightF", F(b.HeightF)));
                // Only each band's own controls are written, each as a Label with just its text,
                // bounds and font; nested controls and other settings are dropped, so a reload
                // gives plain XRLabels.
                foreach (var c in b.Controls)
                    be.Add(new XElement("Label", new XAttribute("Name", c.Name ?? ""), new XAttribute("Text", c.Text ?? ""),
                        new XAttribute("X", F(c.LocationF.X)), new XAttribute("Y", F(c.LocationF.Y)), new XAttribute("W", F(c.SizeF.Width)), new XAttribute("H", F(c.SizeF.Height)),
                        new XAttribute("Font", c.Font == null ? "" : new FontConverter().ConvertToInvariantString(c.Font))));
                root.Add(be);
            }
            root.Save(stream);
        }

        public void LoadLayoutFromXml(string fileName) { using (var fs = File.OpenRead(fileName)) LoadLayoutFromXml(fs); }
        public void LoadLayoutFromXml(string fileName, bool ignored) { LoadLayoutFromXml(fileName); }
        public void LoadLayoutFromXml(Stream stream, bool ignored) { LoadLayoutFromXml(stream); }
        public void LoadLayoutFromXml(Stream stream)
        {
            var root = XElement.Load(stream);
            DisplayName = (string)root.Attribute("DisplayName") ?? "";
            Name = (string)root.Attribute("Name") ?? "";
            Parameters.Clear(); Watermarks.Clear(); Bands.Clear();
            foreach (var p in root.Elements("Parameter"))
                Parameters.Add(new Parameter { Name = (string)p.Attribute("Name"), Value = (string)p.Attribute("Value"), Visible = (bool?)p.Attribute("Visible") ?? true });
            foreach (var w in root.Elements("Watermark"))
                Watermarks.Add(new Watermark { Text = (string)w.Attribute("Text"), ImageTransparency = (int?)w.Attribute("ImageTransparency") ?? 0 });
            foreach (var be in root.Elements("Band"))
            {
                var band = Band.Create((BandKind)Enum.Parse(typeof(BandKind), (string)be.Attribute("Kind")));
                band.HeightF = P(be, "HeightF");
                foreach (var le in be.Elements("Label"))
                {
                    var font = (string)le.Attribute("Font");
                    band.Controls.Add(new XRLabel
                    {
                        Name = (string)le.Attribute("Name") ?? "", Text = (string)le.Attribute("Text") ?? "",
                        LocationF = new PointFloat(P(le, "X"), P(le, "Y")), SizeF = new SizeF(P(le, "W"), P(le, "H")),
                        Font = string.IsNullOrEmpty(font) ? null : (Font)new FontConverter().ConvertFromInvariantString(font)
                    });
                }
                Bands.Add(band);
            }
        }

        static string F(float f) { return f.ToString(CultureInfo.InvariantCulture); }
        static float P(XElement e, string name) { return float.Parse((string)e.Attribute(name) ?? "0", CultureInfo.InvariantCulture); }

        // ---- document ----
        public void CreateDocument() { CreateDocument(false); }
        /// <summary>
        /// buildPagesInBackground is ignored, and all pages are built at once on the calling
        /// thread, unlike DevExpress, which builds them in the background when it is true.
        /// </summary>
        public void CreateDocument(bool buildPagesInBackground)
        {
            Pages = new List<List<PageText>>();
            var font = Font as Font ?? DefaultFont;
            float top = Bands[BandKind.TopMargin]?.HeightF ?? 50, bottom = PageHeight - (Bands[BandKind.BottomMargin]?.HeightF ?? 50);
            const float left = 50, width = PageWidth - 2 * left;
            var pageHeader = Bands[BandKind.PageHeader];
            var pageFooter = Bands[BandKind.PageFooter];
            var detail = Bands[BandKind.Detail];
            bottom -= pageFooter?.HeightF ?? 0;
            List<PageText> page = null;
            float y = 0;

            IList rows = GetRows(out var props);
            bool listRows = rows != null && (detail == null || detail.Controls.Count == 0);
            float lineHeight = font.Size * 2f;
            float colWidth = listRows && props.Count > 0 ? width / props.Count : width;

            Action newPage = () =>
            {
                page = new List<PageText>();
                Pages.Add(page);
                y = top;
                if (pageHeader != null) { Place(page, pageHeader, left, y, null, props, font); y += pageHeader.HeightF; }
                if (listRows)
                {
                    for (int i = 0; i < props.Count; i++)
                        page.Add(new PageText { Text = props[i].Name, Font = new Font(font, FontStyle.Bold), Bounds = new RectangleF(left + i * colWidth, y, colWidth, lineHeight) });
                    y += lineHeight;
                }
            };
            Action<float> need = h => { if (page == null || (y + h > bottom && y > top)) newPage(); };

            need(0);
            var header = Bands[BandKind.ReportHeader];
            if (header != null) { need(header.HeightF); Place(page, header, left, y, null, props, font); y += header.HeightF; }
            int count = rows?.Count ?? Math.Max(1, ReportPrintOptions.DetailCount);
            for (int r = 0; r < count; r++)
            {
                object row = rows?[r];
                if (listRows)
                {
                    need(lineHeight);
                    for (int i = 0; i < props.Count; i++)
                        page.Add(new PageText { Text = Format(props[i].GetValue(row)), Font = font, Bounds = new RectangleF(left + i * colWidth, y, colWidth, lineHeight) });
                    y += lineHeight;
                }
                else if (detail != null)
                {
                    need(detail.HeightF);
                    Place(page, detail, left, y, row, props, font);
                    y += detail.HeightF;
                }
            }
            var footer = Bands[BandKind.ReportFooter];
            if (footer != null) { need(footer.HeightF); Place(page, footer, left, y, null, props, font); }
            if (pageFooter != null) foreach (var p in Pages) Place(p, pageFooter, left, bottom, null, props, font);
            DocumentCreated?.Invoke(this, EventArgs.Empty);
        }

        /// <summary>The rows of DataSource/DataMember (a DataTable ignores DataMember), with their fields.</summary>
        IList GetRows(out PropertyDescriptorCollection props)
        {
            props = PropertyDescriptorCollection.Empty;
            if (DataSource == null) return null;
            object list = DataSource is DataTable t ? t.DefaultView
                : ListBindingHelper.GetList(DataSource, string.IsNullOrEmpty(DataMember) ? null : DataMember);
            if (!(list is IList l)) return null;
            props = ListBindingHelper.GetListItemProperties(l);
            return l;
        }

        void Place(List<PageText> page, Band band, float left, float top, object row, PropertyDescriptorCollection props, Font font)
        {
            foreach (var c in band.Controls)
                page.Add(new PageText { Text = Expand(c.Text, row, props), Font = c.Font ?? font, Bounds = new RectangleF(left + c.LocationF.X, top + c.LocationF.Y, c.SizeF.Width, c.SizeF.Height) });
        }

        string Expand(string text, object row, PropertyDescriptorCollection props)
        {
            return Regex.Replace(text ?? "", @"\[(\??)([^\[\]]+)\]", m =>
            {
                if (m.Groups[1].Value == "?") return Format(Parameters[m.Groups[2].Value]?.Value);
                var p = row == null ? null : props.Find(m.Groups[2].Value, true);
                return p == null ? m.Value : Format(p.GetValue(row));
            });
        }

        static string Format(object v)
        {
            if (v == null || v is DBNull) return "";
            if (v is DateTime d) return d.TimeOfDay == TimeSpan.Zero ? d.ToString("MM/dd/yyyy") : d.ToString("MM/dd/yyyy HH:mm");
            return Convert.ToString(v, CultureInfo.CurrentCulture);
        }

        internal void EnsureDocument() { if (Pages.Count == 0) CreateDocument(); }

        /// <summary>Draws one page in 1/100 inch units, on the screen and on a printed page alike (PrintPages).</summary>
        internal void DrawPage(Graphics g, int index)
        {
            foreach (var t in Pages[index])
                g.DrawString(t.Text, t.Font, Brushes.Black, t.Bounds, PrintPages.TextFormat);
        }

        // ---- printing ----
        PrintDocument MakePrintDocument()
        {
            EnsureDocument();
            int next = 0;
            var doc = new PrintDocument { DocumentName = DisplayName };
            // The pages are laid out on letter paper; the printer's own default may be another (cups-pdf's is A4).
            var letter = doc.PrinterSettings.PaperSizes.Cast<PaperSize>().FirstOrDefault(p => p.Kind == PaperKind.Letter);
            if (letter != null) doc.DefaultPageSettings.PaperSize = letter;
            doc.PrintPage += (s, e) =>
            {
                PrintPages.Begin(s, e.Graphics);
                DrawPage(e.Graphics, next++);
                e.HasMorePages = next < Pages.Count;
            };
            return doc;
        }

        public void Print() { Print(""); }
        public void Print(string printerName)
        {
            var doc = MakePrintDocument();
            if (!string.IsNullOrEmpty(printerName)) doc.PrinterSettings.PrinterName = printerName;
            doc.Print();
        }

        public DialogResult PrintDialog() { return PrintPages.PrintWithDialog(MakePrintDocument(), null); }

        // ---- PDF ----
        public void ExportToPdf(string fileName) { using (var fs = File.Create(fileName)) ExportToPdf(fs); }

        /// <summary>A PDF 1.4 file: one page per document page, each text drawn in Helvetica (bold where the font is).</summary>
        public void ExportToPdf(Stream stream)
        {
            EnsureDocument();
            // Text is written in code page 1252 with the standard Helvetica fonts, so characters
            // that code page lacks become replacement characters; DevExpress's PDF export embeds
            // the fonts it uses.
            var enc = Encoding.GetEncoding(1252);
            var objects = new List<byte[]>();
            int pageCount = Pages.Count, firstPage = 5;
            var kids = string.Join(" ", Enumerable.Range(0, pageCount).Select(i => (firstPage + 2 * i) + " 0 R"));
            objects.Add(enc.GetBytes("<< /Type /Catalog /Pages 2 0 R >>"));
            objects.Add(enc.GetBytes("<< /Type /Pages /Kids [" + kids + "] /Count " + pageCount + " >>"));
            objects.Add(enc.GetBytes("<< /Type /Font /Subtype /Type1 /BaseFont /Helvetica /Encoding /WinAnsiEncoding >>"));
            objects.Add(enc.GetBytes("<< /Type /Font /Subtype /Type1 /BaseFont /Helvetica-Bold /Encoding /WinAnsiEncoding >>"));
            foreach (var page in Pages)
            {
                var sb = new StringBuilder();
                foreach (var t in page)
                {
                    float size = t.Font.SizeInPoints;
                    // Only the first line of each text is exported, cut at an estimated half the
                    // font size per character and not wrapped; for example, a 200-unit-wide text
                    // at 9.75 pt keeps (int)(200 × 0.72 / 4.875) = 29 characters, while DevExpress
                    // exports the text as laid out.
                    int maxChars = (int)(t.Bounds.Width * 0.72f / (size * 0.5f));
                    var text = t.Text.Replace("\r", "").Split('\n')[0];
                    if (text.Length > maxChars) text = text.Substring(0, Math.Max(0, maxChars));
                    text = text.Replace("\\", "\\\\").Replace("(", "\\(").Replace(")", "\\)");
                    sb.AppendFormat(CultureInfo.InvariantCulture, "BT /{0} {1:0.##} Tf {2:0.##} {3:0.##} Td ({4}) Tj ET\n",
                        t.Font.Bold ? "F2" : "F1", size, t.Bounds.X * 0.72f, (PageHeight - t.Bounds.Y) * 0.72f - size, text);
                }
                var content = enc.GetBytes(sb.ToString());
                objects.Add(enc.GetBytes("<< /Type /Page /Parent 2 0 R /MediaBox [0 0 612 792] /Resources << /Font << /F1 3 0 R /F2 4 0 R >> >> /Contents " + (objects.Count + 2) + " 0 R >>"));
                var obj = new MemoryStream();
                var head = enc.GetBytes("<< /Length " + content.Length + " >>\nstream\n");
                obj.Write(head, 0, head.Length); obj.Write(content, 0, content.Length);
                var tail = enc.GetBytes("\nendstream");
                obj.Write(tail, 0, tail.Length);
                objects.Add(obj.ToArray());
            }
            var output = new MemoryStream();
            Action<string> write = s => { var b = enc.GetBytes(s); output.Write(b, 0, b.Length); };
            write("%PDF-1.4\n");
            var offsets = new List<long>();
            for (int i = 0; i < objects.Count; i++)
            {
                offsets.Add(output.Position);
                write((i + 1) + " 0 obj\n");
                output.Write(objects[i], 0, objects[i].Length);
                write("\nendobj\n");
            }
            long xref = output.Position;
            write("xref\n0 " + (objects.Count + 1) + "\n0000000000 65535 f \n");
            foreach (var o in offsets) write(o.ToString("D10") + " 00000 n \n");
            write("trailer\n<< /Size " + (objects.Count + 1) + " /Root 1 0 R >>\nstartxref\n" + xref + "\n%%EOF\n");
            output.WriteTo(stream);
        }
    }
}
