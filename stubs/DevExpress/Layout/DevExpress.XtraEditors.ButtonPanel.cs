// Stand-in for the DevExpress WinForms suite (not to be had here); laid from the compile-only skeleton.
namespace DevExpress.XtraEditors.ButtonPanel
{
    public interface IBaseButton
    {
        object IsChecked { get; set; }
        object Properties { get; set; }
    }
}
