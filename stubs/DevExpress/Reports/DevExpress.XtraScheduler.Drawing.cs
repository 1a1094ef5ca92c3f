// Stand-in for the DevExpress WinForms suite (not to be had here); laid from the compile-only skeleton.
namespace DevExpress.XtraScheduler.Drawing
{
    public class AppointmentImageInfo
    {
        public AppointmentImageInfo() { }
        public AppointmentImageInfo(object arg0, params object[] args) : this() { }
        public object Image { get; set; }
    }
}
