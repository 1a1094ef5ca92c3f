// Stand-in for the DevExpress WinForms suite (not to be had here); laid from the compile-only skeleton.
namespace DevExpress.XtraBars.Docking2010
{
    public class BaseButtonEventArgs : System.EventArgs
    {
        public BaseButtonEventArgs() { }
        public object Button { get; set; }
    }

    public enum ButtonStyle { CheckButton = 0, PushButton = 1 }
}
