// Stand-in for the DevExpress WinForms suite (not to be had here); laid from the compile-only skeleton.
namespace DevExpress.Export
{
    public enum ExportType { WYSIWYG = 0 }
}
