// Stand-in for DevExpress.XtraBars.Docking2010.Views: a document is one form shown in a tabbed view.
using System;
using System.Windows.Forms;

namespace DevExpress.XtraBars.Docking2010.Views
{
    public class BaseDocument
    {
        public BaseDocument(Form form) { Form = form; }
        /// <summary>The document's form (object: the code TryCasts it to the form type it hosts).</summary>
        public object Form { get; }
        public string Caption { get { return (Form as Form)?.Text; } }
    }

    public class DocumentEventArgs : EventArgs
    {
        public DocumentEventArgs(BaseDocument document) { Document = document; }
        public BaseDocument Document { get; }
    }
}
