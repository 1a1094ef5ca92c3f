// Stand-in for DevExpress.XtraBars.Docking2010.Views: a document is one form shown in a tabbed view.
using System;
using System.Windows.Forms;

namespace DevExpress.XtraBars.Docking2010.Views
{
    public class BaseDocument
    {
        public BaseDocument(Form form) { Form = form; }
        public Form Form { get; }
        public string Caption { get { return Form?.Text; } }
    }

    public class DocumentEventArgs : EventArgs
    {
        public DocumentEventArgs(BaseDocument document) { Document = document; }
        public BaseDocument Document { get; }
    }
}
