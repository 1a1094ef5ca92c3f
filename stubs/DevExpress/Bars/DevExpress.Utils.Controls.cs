// Stand-in for the DevExpress WinForms suite (not to be had here).
namespace DevExpress.Utils.Controls
{
    public enum ExpandButtonMode { Inverted = 0 }
}
