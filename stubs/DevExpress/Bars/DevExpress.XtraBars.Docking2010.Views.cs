// Stand-in for the DevExpress WinForms suite (not to be had here); laid from the compile-only skeleton.
namespace DevExpress.XtraBars.Docking2010.Views
{
    public class BaseDocument
    {
        public BaseDocument() { }
        public object Form { get; set; }
    }

    public class DocumentEventArgs : System.EventArgs
    {
        public DocumentEventArgs() { }
    }
}
