// Stand-in for the DevExpress WinForms suite (not to be had here).
namespace DevExpress.Utils.CommonDialogs
{
    public enum FolderBrowserDialogStyle { Wide = 0 }
}
