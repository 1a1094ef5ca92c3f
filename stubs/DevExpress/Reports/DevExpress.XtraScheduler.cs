// Stand-in for the DevExpress WinForms suite (not to be had here); laid from the compile-only skeleton.
namespace DevExpress.XtraScheduler
{
    public class Appointment
    {
        public Appointment() { }
        public object End { get; set; }
        public object ResourceId { get; set; }
        public object Start { get; set; }
    }

    public class AppointmentBaseCollection
    {
        public AppointmentBaseCollection() { }
        public object Where(params object[] args) { return null; }
    }

    public class AppointmentCustomFieldMapping
    {
        public AppointmentCustomFieldMapping() { }
        public AppointmentCustomFieldMapping(object arg0, params object[] args) : this() { }
    }

    public class AppointmentFormEventArgs : System.EventArgs
    {
        public AppointmentFormEventArgs() { }
        public object Appointment { get; set; }
        public object Handled { get; set; }
    }

    public class AppointmentImagesEventArgs : System.EventArgs
    {
        public AppointmentImagesEventArgs() { }
        public object ImageInfoList { get; set; }
        public object ViewInfo { get; set; }
    }

    public class AppointmentOperationEventArgs : System.EventArgs
    {
        public AppointmentOperationEventArgs() { }
        public object Allow { get; set; }
    }

    public enum AppointmentStatusType { Busy = 0, Custom = 1, Free = 2, OutOfOffice = 3, Tentative = 4 }

    public enum AppointmentType { Normal = 0 }

    public class AppointmentViewInfoCustomizingEventArgs : System.EventArgs
    {
        public AppointmentViewInfoCustomizingEventArgs() { }
        public object ViewInfo { get; set; }
    }

    public class CustomizeAppointmentFlyoutEventArgs : System.EventArgs
    {
        public CustomizeAppointmentFlyoutEventArgs() { }
        public object ShowReminder { get; set; }
    }

    public class DateNavigator : System.Windows.Forms.MonthCalendar, System.ComponentModel.ISupportInitialize
    {
        public DateNavigator() { }
        public virtual void BeginInit() { }
        public virtual void EndInit() { }
        public object CalendarTimeProperties { get; set; }
        public object DateTime { get; set; }
        public object EditValue { get; set; }
        public object SchedulerControl { get; set; }
    }

    public enum EmptyResourceId { Id = 0 }

    public enum FieldValueType { DateTime = 0, Integer = 1, String = 2 }

    public class PersistentObjectsEventArgs : System.EventArgs
    {
        public PersistentObjectsEventArgs() { }
    }

    public class QueryWorkTimeEventArgs : System.EventArgs
    {
        public QueryWorkTimeEventArgs() { }
        public object Interval { get; set; }
        public object Resource { get; set; }
        public object WorkTimes { get; set; }
    }

    public class SchedulerCompatibility
    {
        public SchedulerCompatibility() { }
        public static object Base64XmlObjectSerialization { get; set; }
    }

    public class SchedulerControl : System.Windows.Forms.Control, System.ComponentModel.ISupportInitialize
    {
        public SchedulerControl() { }
        public virtual void BeginInit() { }
        public virtual void EndInit() { }
        public object ActiveView { get; set; }
        public object ActiveViewType { get; set; }
        public event System.EventHandler<DevExpress.XtraScheduler.AppointmentOperationEventArgs> AllowAppointmentCreate;
        public event System.EventHandler<DevExpress.XtraScheduler.AppointmentViewInfoCustomizingEventArgs> AppointmentViewInfoCustomizing;
        public event System.EventHandler<DevExpress.XtraScheduler.CustomizeAppointmentFlyoutEventArgs> CustomizeAppointmentFlyout;
        public object DataStorage { get; set; }
        public object DayView { get; set; }
        public event System.EventHandler<DevExpress.XtraScheduler.AppointmentFormEventArgs> EditAppointmentFormShowing;
        public object GroupType { get; set; }
        public event System.EventHandler<DevExpress.XtraScheduler.AppointmentImagesEventArgs> InitAppointmentImages;
        public object LookAndFeel { get; set; }
        public object OptionsBehavior { get; set; }
        public object OptionsCustomization { get; set; }
        public object OptionsPrint { get; set; }
        public object PrintStyles { get; set; }
        public event System.EventHandler<DevExpress.XtraScheduler.QueryWorkTimeEventArgs> QueryWorkTime;
        public object SelectedAppointments(params object[] args) { return null; }
        public object SelectedInterval { get; set; }
        public object SelectedResource { get; set; }
        public object ShowPrintPreview(params object[] args) { return null; }
        public object Start { get; set; }
        public object Views { get; set; }
    }

    public enum SchedulerGroupType { Date = 0, None = 1, Resource = 2 }

    public class SchedulerStorage : System.ComponentModel.Component, System.ComponentModel.ISupportInitialize
    {
        public SchedulerStorage() { }
        public SchedulerStorage(object arg0, params object[] args) : this() { }
        public virtual void BeginInit() { }
        public virtual void EndInit() { }
        public object Appointments { get; set; }
        public event System.EventHandler<DevExpress.XtraScheduler.PersistentObjectsEventArgs> AppointmentsChanged;
        public event System.EventHandler<DevExpress.XtraScheduler.PersistentObjectsEventArgs> AppointmentsDeleted;
        public event System.EventHandler<DevExpress.XtraScheduler.PersistentObjectsEventArgs> AppointmentsInserted;
        public object EnableReminders { get; set; }
        public object EnableTimeZones { get; set; }
        public object RefreshData(params object[] args) { return null; }
        public object Resources { get; set; }
        public object TimeZoneId { get; set; }
    }

    public enum SchedulerViewType { Day = 0, Month = 1, Week = 2, WorkWeek = 3 }

    public class TimeInterval
    {
        public TimeInterval() { }
        public TimeInterval(object arg0, params object[] args) : this() { }
    }

    public class TimeOfDayInterval
    {
        public TimeOfDayInterval() { }
        public TimeOfDayInterval(object arg0, params object[] args) : this() { }
    }

    public class TimeOfDayIntervalCollection
    {
        public TimeOfDayIntervalCollection() { }
    }

    public class TimeRuler
    {
        public TimeRuler() { }
    }

    public class TimeSlot
    {
        public TimeSlot() { }
        public TimeSlot(object arg0, params object[] args) : this() { }
    }

    public enum UsedAppointmentType { Custom = 0 }

    public class UserInterfaceObject
    {
        public UserInterfaceObject() { }
        public object MenuCaption { get; set; }
    }

    public class WorkTimeInterval
    {
        public WorkTimeInterval() { }
        public WorkTimeInterval(object arg0, params object[] args) : this() { }
    }
}
