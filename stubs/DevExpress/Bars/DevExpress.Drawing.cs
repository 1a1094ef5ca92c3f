// Stand-in for the DevExpress WinForms suite (not to be had here).
namespace DevExpress.Drawing
{
    public class DXFont
    {
        public DXFont() { }
        public DXFont(object arg0, params object[] args) : this() { }
    }

    public class DXMargins
    {
        public DXMargins() { }
        public DXMargins(object arg0, params object[] args) : this() { }
    }
}
