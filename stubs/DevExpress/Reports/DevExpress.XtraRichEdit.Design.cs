// Stand-in for the DevExpress WinForms suite (not to be had here); laid from the compile-only skeleton.
namespace DevExpress.XtraRichEdit.Design
{
    public class RepositoryItemRichEditFontSizeEdit
    {
        public RepositoryItemRichEditFontSizeEdit() { }
    }

    public class RepositoryItemRichEditStyleEdit
    {
        public RepositoryItemRichEditStyleEdit() { }
    }
}
