// Stand-in for the DevExpress WinForms suite (not to be had here); laid from the compile-only skeleton.
namespace DevExpress.XtraEditors.ViewInfo
{
    public class TokenEditHitInfo
    {
        public TokenEditHitInfo() { }
        public object Token { get; set; }
    }
}
