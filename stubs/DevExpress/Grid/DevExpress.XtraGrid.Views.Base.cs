// Stand-in for the DevExpress WinForms grid (not to be had here): the view base, its event arguments,
// and the cell appearance the style events hand to the code.
using System.Drawing;
using DevExpress.XtraGrid.Columns;

namespace DevExpress.XtraGrid.Views.Base
{
    public class BaseView : System.ComponentModel.Component
    {
        public BaseView() { }
    }

    public class AppearanceOptions
    {
        public bool UseBackColor { get; set; }
        public bool UseForeColor { get; set; }
        public bool UseFont { get; set; }
    }

    // Colours and font of a row, cell or view part; empty colours leave the grid's own.
    public class CellAppearance
    {
        private Color backColor, foreColor;
        private Font font;
        public AppearanceOptions Options { get; } = new AppearanceOptions();
        public Color BackColor { get { return backColor; } set { backColor = value; Options.UseBackColor = true; } }
        public Color BackColor2 { get; set; }
        public Color ForeColor { get { return foreColor; } set { foreColor = value; Options.UseForeColor = true; } }
        public Font Font { get { return font ?? System.Windows.Forms.Control.DefaultFont; } set { font = value; Options.UseFont = true; } }
        public FontStyle FontStyleDelta { get; set; }
        internal void Init(Color back, Color fore, Font f) { backColor = back; foreColor = fore; font = f; }
        internal bool HasFont { get { return font != null || FontStyleDelta != FontStyle.Regular; } }
        internal Font FontFor(Font baseFont) { Font f = font ?? baseFont; return FontStyleDelta == FontStyle.Regular ? f : new Font(f, f.Style | FontStyleDelta); }
        public void Assign(CellAppearance other)
        {
            backColor = other.backColor; foreColor = other.foreColor; font = other.font; BackColor2 = other.BackColor2;
            FontStyleDelta = other.FontStyleDelta; Options.UseBackColor = other.Options.UseBackColor;
            Options.UseForeColor = other.Options.UseForeColor; Options.UseFont = other.Options.UseFont;
        }
        public void FillRectangle(DrawCache cache, Rectangle r)
        {
            // Only BackColor is painted, with the system window colour when it is empty.
            // BackColor2 and the Use options are ignored here, whereas DevExpress's FillRectangle
            // paints by the appearance's settings and gives a gradient when a second colour is
            // set.
            using (var b = new SolidBrush(backColor.IsEmpty ? SystemColors.Window : backColor)) cache.Graphics.FillRectangle(b, r);
        }
    }

    // The drawing surface handed to CustomDrawCell.
    public class DrawCache
    {
        public DrawCache(Graphics g) { Graphics = g; }
        public Graphics Graphics { get; }
    }

    public class CellValueChangedEventArgs : System.EventArgs
    {
        public CellValueChangedEventArgs(int rowHandle, GridColumn column, object value) { RowHandle = rowHandle; Column = column; Value = value; }
        public GridColumn Column { get; }
        public int RowHandle { get; }
        public object Value { get; }
    }

    public class CustomColumnDisplayTextEventArgs : System.EventArgs
    {
        public GridColumn Column { get; internal set; }
        public string DisplayText { get; set; }
        public int ListSourceRowIndex { get; internal set; }
        public object Value { get; internal set; }
    }

    public class FocusedRowChangedEventArgs : System.EventArgs
    {
        public FocusedRowChangedEventArgs(int prev, int focused) { PrevFocusedRowHandle = prev; FocusedRowHandle = focused; }
        public int PrevFocusedRowHandle { get; }
        public int FocusedRowHandle { get; }
    }

    public class RowAllowEventArgs : System.EventArgs
    {
        public RowAllowEventArgs(int rowHandle) { RowHandle = rowHandle; }
        public int RowHandle { get; }
        public bool Allow { get; set; } = true;
    }

    public class RowCellCustomDrawEventArgs : System.EventArgs
    {
        public CellAppearance Appearance { get; internal set; }
        public Rectangle Bounds { get; internal set; }
        public DrawCache Cache { get; internal set; }
        public GridColumn Column { get; internal set; }
        public object CellValue { get; internal set; }
        public string DisplayText { get; set; }
        public bool Handled { get; set; }
        public int RowHandle { get; internal set; }
    }

    public class RowObjectEventArgs : System.EventArgs
    {
        public RowObjectEventArgs(int rowHandle, object row) { RowHandle = rowHandle; Row = row; }
        public int RowHandle { get; }
        public object Row { get; }
    }

    public class ValidateRowEventArgs : RowObjectEventArgs
    {
        public ValidateRowEventArgs(int rowHandle, object row) : base(rowHandle, row) { }
        public string ErrorText { get; set; }
        public bool Valid { get; set; } = true;
    }
}
