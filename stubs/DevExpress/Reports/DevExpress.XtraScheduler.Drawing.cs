// Stand-in for DevExpress.XtraScheduler.Drawing: what an appointment is drawn with (its images, its appearance).
namespace DevExpress.XtraScheduler.Drawing
{
    public class AppointmentImageInfo { public System.Drawing.Image Image { get; set; } }

    public class AppointmentViewInfo
    {
        public AppointmentViewInfo(Appointment appointment) { Appointment = appointment; }
        public Appointment Appointment { get; }
        public DevExpress.Utils.AppearanceObject Appearance { get; } = new DevExpress.Utils.AppearanceObject();
    }
}
