// Stand-in for the DevExpress WinForms suite (not to be had here); laid from the compile-only skeleton.
namespace DevExpress.XtraLayout.Customization
{
    public class LayoutControlWalker
    {
        public LayoutControlWalker() { }
        public LayoutControlWalker(object arg0, params object[] args) : this() { }
        public object ArrangeElements(params object[] args) { return null; }
    }
}
