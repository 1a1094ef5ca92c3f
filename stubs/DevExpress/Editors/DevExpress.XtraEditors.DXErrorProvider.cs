// Stand-in for the DevExpress WinForms suite (not to be had here).
namespace DevExpress.XtraEditors.DXErrorProvider
{
    public class DXValidationProvider : System.ComponentModel.Component, System.ComponentModel.ISupportInitialize
    {
        public DXValidationProvider() { }
        public DXValidationProvider(object arg0, params object[] args) : this() { }
        public virtual void BeginInit() { }
        public virtual void EndInit() { }
    }
}
