// Stand-in for the DevExpress WinForms suite (not to be had here); laid from the compile-only skeleton.
namespace DevExpress.XtraEditors.Mask
{
    public enum MaskType { Numeric = 0 }
}
