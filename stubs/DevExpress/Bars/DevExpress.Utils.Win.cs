// Stand-in for the DevExpress WinForms suite (not to be had here).
namespace DevExpress.Utils.Win
{
    public enum PopupToolWindowAnchor { TopRight = 0 }

    public enum PopupToolWindowAnimation { Slide = 0 }
}
