// Stand-in for the DevExpress WinForms suite (not to be had here): hit information of the token editor.
namespace DevExpress.XtraEditors.ViewInfo
{
    public class TokenEditHitInfo
    {
        public TokenEditHitInfo(DevExpress.XtraEditors.TokenEditToken token) { Token = token; }
        public DevExpress.XtraEditors.TokenEditToken Token { get; }
        public bool InToken => Token != null;
    }
}
