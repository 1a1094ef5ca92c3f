// Stand-in for the DevExpress WinForms suite (not to be had here): the appearance settings the parts share.
using System;
using System.Drawing;

namespace DevExpress.Utils
{
    public class AppearanceOptions
    {
        internal Action Changed;
        bool useBackColor, useForeColor, useFont, useTextOptions, useBorderColor, useImage;
        bool Set(ref bool f, bool v) { f = v; Changed?.Invoke(); return v; }
        public bool UseBackColor { get => useBackColor; set => Set(ref useBackColor, value); }
        public bool UseForeColor { get => useForeColor; set => Set(ref useForeColor, value); }
        public bool UseFont { get => useFont; set => Set(ref useFont, value); }
        public bool UseTextOptions { get => useTextOptions; set => Set(ref useTextOptions, value); }
        public bool UseBorderColor { get => useBorderColor; set => Set(ref useBorderColor, value); }
        public bool UseImage { get => useImage; set => Set(ref useImage, value); }
    }

    public class TextOptions
    {
        internal Action Changed;
        HorzAlignment? h; VertAlignment? v; WordWrap? w; Trimming? t;
        public HorzAlignment HAlignment { get => h ?? default(HorzAlignment); set { h = value; Changed?.Invoke(); } }
        public VertAlignment VAlignment { get => v ?? default(VertAlignment); set { v = value; Changed?.Invoke(); } }
        public WordWrap WordWrap { get => w ?? default(WordWrap); set { w = value; Changed?.Invoke(); } }
        public Trimming Trimming { get => t ?? default(Trimming); set { t = value; Changed?.Invoke(); } }
        /// <summary>True when a wrap setting was made and it is NoWrap.</summary>
        public bool IsNoWrap => w.HasValue && w.Value.ToString() == "NoWrap";

        /// <summary>The WinForms alignment for these options; parts left unset keep the fallback's.</summary>
        public ContentAlignment ToContentAlignment(ContentAlignment fallback)
        {
            int f = (int)Math.Log((int)fallback, 2);
            int col = f % 4, row = f / 4;
            if (h.HasValue) col = Index(h.Value.ToString(), "Near", "Center", "Far", col);
            if (v.HasValue) row = Index(v.Value.ToString(), "Top", "Center", "Bottom", row);
            return (ContentAlignment)(1 << (row * 4 + col));
        }
        static int Index(string name, string a, string b, string c, int keep)
            => name == a ? 0 : name == b ? 1 : name == c ? 2 : keep;
        public System.Windows.Forms.HorizontalAlignment ToHorizontalAlignment()
            => !h.HasValue ? System.Windows.Forms.HorizontalAlignment.Left
             : (System.Windows.Forms.HorizontalAlignment)new[] { 0, 2, 1 }[Index(h.Value.ToString(), "Near", "Center", "Far", 0)];
    }

    public class AppearanceObject
    {
        public event EventHandler Changed;
        Color backColor, foreColor, borderColor; Font font;
        public AppearanceObject()
        {
            Options = new AppearanceOptions { Changed = OnChanged };
            TextOptions = new TextOptions { Changed = OnChanged };
        }
        protected void OnChanged() { Changed?.Invoke(this, EventArgs.Empty); }
        public AppearanceOptions Options { get; }
        public TextOptions TextOptions { get; }
        /// <summary>
        /// Setting BackColor, ForeColor, BorderColor or Font leaves the matching Options flag
        /// untouched in this stub, whereas the library turns UseBackColor and its siblings on when
        /// such a value is assigned.
        /// </summary>
        public Color BackColor { get => backColor; set { backColor = value; OnChanged(); } }
        public Color ForeColor { get => foreColor; set { foreColor = value; OnChanged(); } }
        public Color BorderColor { get => borderColor; set { borderColor = value; OnChanged(); } }
        public Font Font { get => font; set { font = value; OnChanged(); } }
        /// <summary>
        /// BackColor2 and Image raise no Changed here, unlike the library, which reports their
        /// changes too.
        /// </summary>
        public Color BackColor2 { get; set; }
        public Image Image { get; set; }

        /// <summary>Paints the back colour into the rectangle; cache is a Graphics (or anything with a Graphics property).</summary>
        public void DrawBackground(object cache, Rectangle bounds)
        {
            Graphics g = cache as Graphics ?? cache?.GetType().GetProperty("Graphics")?.GetValue(cache) as Graphics;
            if (g == null || backColor.IsEmpty) return;
            using (var b = new SolidBrush(backColor)) g.FillRectangle(b, bounds);
        }

        /// <summary>Applies the set colours and font to a WinForms control.</summary>
        public void ApplyTo(System.Windows.Forms.Control c)
        {
            if (!backColor.IsEmpty) c.BackColor = backColor;
            if (!foreColor.IsEmpty) c.ForeColor = foreColor;
            if (font != null) c.Font = font;
        }
    }

    public class AppearanceObjectEx : AppearanceObject { }
}
