// Stand-in for DevExpress.XtraScheduler (the appointment book). SchedulerStorage reads appointments and resources
// from its data sources through the field mappings and writes changes back into the rows (then raises
// AppointmentsInserted/Changed/Deleted so the program saves them). SchedulerControl draws the visible days as a time
// grid (a column per day, or per day and resource; the month view five weeks of day cells), shows the storage's
// appointments (time, subject, label name and colour, a strip of the status's colour), selects, moves them by drag,
// and raises EditAppointmentFormShowing on a double click (after AllowAppointmentCreate for a new one). DateNavigator
// is the month calendar that follows the scheduler's first visible day and sets it to a day clicked.
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Data;
using System.Drawing;
using System.Linq;
using System.Text.RegularExpressions;
using System.Windows.Forms;
using DevExpress.XtraScheduler.Drawing;
using DevExpress.XtraScheduler.Printing;

namespace DevExpress.XtraScheduler
{
    public enum AppointmentStatusType { Free = 0, Tentative = 1, Busy = 2, OutOfOffice = 3, Custom = 4 }
    public enum AppointmentType { Normal = 0 }
    public enum EmptyResourceId { Id = 0 }
    public enum FieldValueType { DateTime = 0, Integer = 1, String = 2 }
    public enum SchedulerGroupType { None = 0, Date = 1, Resource = 2 }
    public enum SchedulerViewType { Day = 0, Week = 1, WorkWeek = 2, Month = 3 }
    public enum UsedAppointmentType { None = 0, All = 1, Custom = 2 }

    public static class SchedulerCompatibility { public static bool Base64XmlObjectSerialization { get; set; } = true; }

    public class TimeInterval
    {
        public TimeInterval(DateTime start, DateTime end) { Start = start; End = end; }
        public DateTime Start { get; set; }
        public DateTime End { get; set; }
        public bool Contains(TimeInterval other) { return other.Start >= Start && other.End <= End; }
    }

    public class TimeOfDayInterval
    {
        public TimeOfDayInterval(TimeSpan start, TimeSpan end) { Start = start; End = end; }
        public TimeSpan Start { get; set; }
        public TimeSpan End { get; set; }
    }

    public class WorkTimeInterval : TimeOfDayInterval { public WorkTimeInterval(TimeSpan start, TimeSpan end) : base(start, end) { } }
    public class TimeOfDayIntervalCollection : List<TimeOfDayInterval> { }
    public class TimeRuler { }

    public class TimeSlot
    {
        public TimeSlot(TimeSpan value, string displayName) : this(value, displayName, displayName) { }
        public TimeSlot(TimeSpan value, string displayName, string menuCaption) { Value = value; DisplayName = displayName; }
        public TimeSpan Value { get; }
        public string DisplayName { get; }
    }

    public class UserInterfaceObject
    {
        public UserInterfaceObject(Color color, string displayName, string menuCaption) { Color = color; DisplayName = displayName; MenuCaption = menuCaption; }
        public Color Color { get; }
        public string DisplayName { get; }
        public string MenuCaption { get; }
    }

    public class AppointmentLabelCollection : List<UserInterfaceObject>
    {
        public void Add(Color color, string displayName) { Add(color, displayName, displayName); }
        public void Add(Color color, string displayName, string menuCaption) { Add(new UserInterfaceObject(color, displayName, menuCaption)); }
        public UserInterfaceObject GetByIndex(int index) { return this[index]; }
    }

    public class AppointmentStatusCollection : AppointmentLabelCollection
    {
        public void Add(AppointmentStatusType type, string displayName, string menuCaption, Color color) { Add(color, displayName, menuCaption); }
    }

    public class CustomFieldCollection
    {
        readonly Dictionary<string, object> values = new Dictionary<string, object>(StringComparer.OrdinalIgnoreCase);
        /// <summary>The field's value; a database null reads as Nothing.</summary>
        public object this[string name]
        {
            get { return values.TryGetValue(name, out var v) && !(v is DBNull) ? v : null; }
            set { values[name] = value; }
        }
        internal CustomFieldCollection Clone() { var c = new CustomFieldCollection(); foreach (var kv in values) c.values[kv.Key] = kv.Value; return c; }
    }

    public class Appointment
    {
        internal DataRow Row;
        internal AppointmentStorage Storage;
        DateTime start, end;
        object statusKey;
        /// <summary>Setting it keeps the Duration: End = Start + Duration.</summary>
        public DateTime Start { get { return start; } set { end = value + (end - start); start = value; } }
        /// <summary>
        /// Unlike a DevExpress appointment, setting End here, or Start, Subject, Description,
        /// LabelKey or ResourceId, on a stored appointment neither writes its row nor raises
        /// AppointmentsChanged. Only setting StatusKey, or dragging the appointment on the control,
        /// does that in the stub.
        /// </summary>
        public DateTime End { get { return end; } set { end = value; } }
        public string Subject { get; set; } = "";
        public string Description { get; set; } = "";
        public object LabelKey { get; set; }
        /// <summary>The status's key (its index among the storage's statuses); set on a stored appointment, the storage writes it and raises AppointmentsChanged.</summary>
        public object StatusKey { get { return statusKey; } set { statusKey = value; Storage?.Change(this); } }
        public List<object> ResourceIds { get; } = new List<object>();
        public object ResourceId
        {
            get { return ResourceIds.Count > 0 ? ResourceIds[0] : EmptyResourceId.Id; }
            set { ResourceIds.Clear(); if (value != null && !EmptyResourceId.Id.Equals(value)) ResourceIds.Add(value); }
        }
        public CustomFieldCollection CustomFields { get; private set; } = new CustomFieldCollection();
        public TimeSpan Duration => End - Start;

        /// <summary>A new appointment (not in any storage) with the same times, text, resources and custom fields.</summary>
        public Appointment Copy()
        {
            var a = new Appointment { Start = Start, End = End, Subject = Subject, Description = Description, LabelKey = LabelKey, StatusKey = StatusKey, CustomFields = CustomFields.Clone() };
            a.ResourceIds.AddRange(ResourceIds);
            return a;
        }

        /// <summary>The value of a data-source column of this appointment's row (null for one not stored).</summary>
        public object GetValue(SchedulerStorage storage, string columnName)
        {
            return Row != null && Row.RowState != DataRowState.Deleted && Row.Table.Columns.Contains(columnName) ? Row[columnName] : null;
        }
    }

    public class AppointmentBaseCollection : List<Appointment> { }

    public class AppointmentCustomFieldMapping
    {
        public AppointmentCustomFieldMapping(string name, string member) : this(name, member, FieldValueType.String) { }
        public AppointmentCustomFieldMapping(string name, string member, FieldValueType valueType) { Name = name; Member = member; ValueType = valueType; }
        public string Name { get; }
        public string Member { get; }
        public FieldValueType ValueType { get; }
    }

    public class AppointmentMappingInfo
    {
        public string AllDay { get; set; } = "";
        public string AppointmentId { get; set; } = "";
        public string Description { get; set; } = "";
        public string End { get; set; } = "";
        public string Label { get; set; } = "";
        public string RecurrenceInfo { get; set; } = "";
        public string ReminderInfo { get; set; } = "";
        public string ResourceId { get; set; } = "";
        public string Start { get; set; } = "";
        public string Status { get; set; } = "";
        public string Subject { get; set; } = "";
    }

    public class ResourceMappingInfo
    {
        public string Caption { get; set; } = "";
        public string Color { get; set; } = "";
        public string Id { get; set; } = "";
        public string Image { get; set; } = "";
        public string ParentId { get; set; } = "";
    }

    public class Resource
    {
        public Resource(object id, string caption) { Id = id; Caption = caption; }
        public object Id { get; }
        public string Caption { get; }
        public static readonly Resource Empty = new Resource(EmptyResourceId.Id, "");
    }

    /// <summary>Rows of a data source (BindingSource, DataView, DataTable, DataSet...) as DataRows.</summary>
    static class DataRows
    {
        public static DataTable Table(object source)
        {
            var list = source == null ? null : ListBindingHelper.GetList(source) as System.Collections.IList;
            if (list is DataView v) return v.Table;
            if (source is DataTable t) return t;
            return list != null && list.Count > 0 && list[0] is DataRowView drv ? drv.Row.Table : null;
        }
        public static object Get(DataRow row, string column)
        {
            return !string.IsNullOrEmpty(column) && row.Table.Columns.Contains(column) ? row[column] : null;
        }
        public static void Set(DataRow row, string column, object value)
        {
            if (string.IsNullOrEmpty(column) || !row.Table.Columns.Contains(column)) return;
            row[column] = value ?? DBNull.Value;
        }
    }

    public class AppointmentStorage
    {
        readonly SchedulerStorage owner;
        List<Appointment> items;
        object dataSource;
        internal AppointmentStorage(SchedulerStorage owner) { this.owner = owner; }
        /// <summary>Setting it reads the appointments again.</summary>
        public object DataSource { get { return dataSource; } set { dataSource = value; owner.RefreshData(); } }
        public AppointmentMappingInfo Mappings { get; } = new AppointmentMappingInfo();
        public List<AppointmentCustomFieldMapping> CustomFieldMappings { get; } = new List<AppointmentCustomFieldMapping>();
        /// <summary>
        /// The stub's label and status lists start empty, so appointments are drawn in the default
        /// colour with no status strip until the program adds entries. A DevExpress storage starts
        /// with a set of built-in labels and statuses.
        /// </summary>
        public AppointmentLabelCollection Labels { get; } = new AppointmentLabelCollection();
        public AppointmentStatusCollection Statuses { get; } = new AppointmentStatusCollection();
        public bool ResourceSharing { get; set; }

        /// <summary>The appointments read from the data source (read again after RefreshData).</summary>
        public List<Appointment> Items
        {
            get
            {
                // The list is kept until RefreshData or a new DataSource. Rows that other code
                // adds, changes or deletes in the table are not seen before then, whereas a
                // DevExpress storage follows the changes its bound list reports.
                if (items != null) return items;
                items = new List<Appointment>();
                var table = DataRows.Table(DataSource);
                if (table != null)
                    foreach (DataRow row in table.Rows)
                        if (row.RowState != DataRowState.Deleted) items.Add(Read(row));
                return items;
            }
        }

        internal void Reset() { items = null; }

        /// <summary>
        /// Only the Start, End, Subject, Description, Label, Status and ResourceId mappings and the
        /// custom fields are read. AllDay, AppointmentId, RecurrenceInfo and ReminderInfo are
        /// ignored, so there are no all-day appointments, recurrences or reminders, unlike in
        /// DevExpress.
        /// </summary>
        Appointment Read(DataRow row)
        {
            var a = new Appointment { Row = row };
            a.Start = DataRows.Get(row, Mappings.Start) is DateTime s ? s : DateTime.MinValue;
            a.End = DataRows.Get(row, Mappings.End) is DateTime e ? e : a.Start.AddMinutes(15);
            a.Subject = Convert.ToString(DataRows.Get(row, Mappings.Subject));
            a.Description = Convert.ToString(DataRows.Get(row, Mappings.Description));
            a.LabelKey = DataRows.Get(row, Mappings.Label);
            a.StatusKey = DataRows.Get(row, Mappings.Status);
            // The empty resource (EmptyResourceId) is no resource: such an appointment is shown for every resource (and written back as the empty one).
            foreach (Match m in Regex.Matches(Convert.ToString(DataRows.Get(row, Mappings.ResourceId)), "Type=\"([^\"]*)\" Value=\"([^\"]*)\""))
                if (m.Groups[1].Value != typeof(EmptyResourceId).FullName) a.ResourceIds.Add(int.TryParse(m.Groups[2].Value, out var id) ? (object)id : m.Groups[2].Value);
            foreach (var f in CustomFieldMappings) a.CustomFields[f.Name] = DataRows.Get(row, f.Member);
            a.Storage = this;
            return a;
        }

        void Write(Appointment a)
        {
            var row = a.Row;
            DataRows.Set(row, Mappings.Start, a.Start);
            DataRows.Set(row, Mappings.End, a.End);
            DataRows.Set(row, Mappings.Subject, a.Subject);
            DataRows.Set(row, Mappings.Description, a.Description);
            DataRows.Set(row, Mappings.Label, a.LabelKey);
            DataRows.Set(row, Mappings.Status, a.StatusKey);
            // Resource ids are written, and read back in Read, only in this XML form, whatever
            // ResourceSharing is set to. DevExpress uses the XML only when ResourceSharing is true
            // and otherwise stores the single id as the field's value.
            var xml = "<ResourceIds>" + string.Concat(a.ResourceIds.DefaultIfEmpty(EmptyResourceId.Id).Select(id => "<ResourceId Type=\"" + id.GetType().FullName + "\" Value=\"" + id + "\" />")) + "</ResourceIds>";
            DataRows.Set(row, Mappings.ResourceId, xml);
            foreach (var f in CustomFieldMappings)
                if (a.CustomFields[f.Name] != null) DataRows.Set(row, f.Member, a.CustomFields[f.Name]);
        }

        /// <summary>Adds a row for the appointment to the data source, then raises AppointmentsInserted.</summary>
        public int Add(Appointment a)
        {
            var table = DataRows.Table(DataSource);
            if (table != null)
            {
                a.Row = table.NewRow();
                Write(a);
                table.Rows.Add(a.Row);
            }
            a.Storage = this;
            Items.Add(a);
            owner.Raise(0, a);
            return Items.Count - 1;
        }

        public void Remove(Appointment a)
        {
            Items.Remove(a);
            a.Storage = null;
            a.Row?.Delete();
            owner.Raise(2, a);
        }

        internal void Change(Appointment a)
        {
            if (a.Row != null) Write(a);
            owner.Raise(1, a);
        }
    }

    public class ResourceStorage
    {
        public object DataSource { get; set; }
        public ResourceMappingInfo Mappings { get; } = new ResourceMappingInfo();
        public List<Resource> Items
        {
            get
            {
                // Only the Id and Caption mappings are used; Color, Image and ParentId are ignored
                // here, while DevExpress reads them for the resource headers and the resource
                // tree.
                var list = new List<Resource>();
                var table = DataRows.Table(DataSource);
                if (table != null)
                    foreach (DataRow row in table.Rows)
                        if (row.RowState != DataRowState.Deleted)
                            list.Add(new Resource(DataRows.Get(row, Mappings.Id), Convert.ToString(DataRows.Get(row, Mappings.Caption))));
                return list;
            }
        }
    }

    public class PersistentObjectsEventArgs : EventArgs
    {
        public PersistentObjectsEventArgs(IList<Appointment> objects) { Objects = objects; }
        public IList<Appointment> Objects { get; }
    }

    public class SchedulerStorage : Component, ISupportInitialize
    {
        public SchedulerStorage() { Appointments = new AppointmentStorage(this); }
        public SchedulerStorage(IContainer container) : this() { container?.Add(this); }
        public void BeginInit() { }
        public void EndInit() { }
        public AppointmentStorage Appointments { get; }
        public ResourceStorage Resources { get; } = new ResourceStorage();
        /// <summary>
        /// EnableReminders, EnableTimeZones and TimeZoneId are only stored, and nothing in the stub
        /// reads them. DevExpress uses them to raise reminder alerts and to convert appointment
        /// times between time zones.
        /// </summary>
        public bool EnableReminders { get; set; }
        public bool EnableTimeZones { get; set; }
        public string TimeZoneId { get; set; }
        public event EventHandler<PersistentObjectsEventArgs> AppointmentsChanged, AppointmentsInserted, AppointmentsDeleted;
        internal event EventHandler DataChanged;

        /// <summary>
        /// The type argument is ignored. The new appointment belongs to no storage until
        /// AppointmentStorage.Add.
        /// </summary>
        public Appointment CreateAppointment(AppointmentType type) { return new Appointment(); }

        /// <summary>Reads the appointments from the data source again.</summary>
        public void RefreshData() { Appointments.Reset(); DataChanged?.Invoke(this, EventArgs.Empty); }

        /// <summary>0 inserted, 1 changed, 2 deleted.</summary>
        internal void Raise(int what, Appointment a)
        {
            var handler = what == 0 ? AppointmentsInserted : what == 1 ? AppointmentsChanged : AppointmentsDeleted;
            handler?.Invoke(this, new PersistentObjectsEventArgs(new[] { a }));
            DataChanged?.Invoke(this, EventArgs.Empty);
        }
    }

    // ---- event arguments ----
    public class AppointmentFormEventArgs : EventArgs
    {
        public AppointmentFormEventArgs(Appointment appointment) { Appointment = appointment; }
        public Appointment Appointment { get; }
        public bool Handled { get; set; }
    }

    public class AppointmentOperationEventArgs : EventArgs
    {
        public AppointmentOperationEventArgs(Appointment appointment) { Appointment = appointment; }
        public Appointment Appointment { get; }
        public bool Allow { get; set; } = true;
    }

    public class AppointmentImagesEventArgs : EventArgs
    {
        public AppointmentImagesEventArgs(AppointmentViewInfo viewInfo) { ViewInfo = viewInfo; }
        public AppointmentViewInfo ViewInfo { get; }
        public List<AppointmentImageInfo> ImageInfoList { get; } = new List<AppointmentImageInfo>();
    }

    public class AppointmentViewInfoCustomizingEventArgs : EventArgs
    {
        public AppointmentViewInfoCustomizingEventArgs(AppointmentViewInfo viewInfo) { ViewInfo = viewInfo; }
        public AppointmentViewInfo ViewInfo { get; }
    }

    public class CustomizeAppointmentFlyoutEventArgs : EventArgs { public bool ShowReminder { get; set; } = true; }

    public class QueryWorkTimeEventArgs : EventArgs
    {
        public QueryWorkTimeEventArgs(TimeInterval interval, Resource resource) { Interval = interval; Resource = resource; }
        public TimeInterval Interval { get; }
        public Resource Resource { get; }
        public TimeOfDayIntervalCollection WorkTimes { get; } = new TimeOfDayIntervalCollection();
    }

    // ---- views ----
    public class SchedulerViewBase
    {
        internal SchedulerControl Control;
        /// <summary>
        /// Enabled, TimeRulers, TimeSlots and UseOptimizedScrolling are only stored, and the stub
        /// draws one ruler whichever view is active. In DevExpress a disabled view cannot be made
        /// active, and each listed time ruler is drawn.
        /// </summary>
        public bool Enabled { get; set; } = true;
        public List<TimeRuler> TimeRulers { get; } = new List<TimeRuler>();
        public TimeSpan TimeScale { get; set; } = TimeSpan.FromMinutes(30);
        public List<TimeSlot> TimeSlots { get; } = new List<TimeSlot>();
        public TimeOfDayInterval VisibleTime { get; set; } = new TimeOfDayInterval(TimeSpan.Zero, TimeSpan.FromDays(1));
        public WorkTimeInterval WorkTime { get; set; } = new WorkTimeInterval(TimeSpan.FromHours(8), TimeSpan.FromHours(17));
        public bool ShowWeekend { get; set; } = true;
        public bool UseOptimizedScrolling { get; set; }
        /// <summary>The storage's appointments that fall on the visible days.</summary>
        public AppointmentBaseCollection GetAppointments()
        {
            var c = new AppointmentBaseCollection();
            var days = Control.VisibleDays();
            if (Control.DataStorage != null && days.Count > 0)
                c.AddRange(Control.DataStorage.Appointments.Items.Where(a => a.End > days[0] && a.Start < days[days.Count - 1].AddDays(1)));
            return c;
        }
    }

    public class SchedulerViewRepository
    {
        internal SchedulerViewRepository(SchedulerControl c)
        {
            foreach (var v in new[] { DayView, WorkWeekView, FullWeekView, MonthView, AgendaView, GanttView, TimelineView, YearView, WeekView }) v.Control = c;
            DayView.TimeScale = WorkWeekView.TimeScale = TimeSpan.FromMinutes(30);
        }
        public SchedulerViewBase DayView { get; } = new SchedulerViewBase();
        public SchedulerViewBase WorkWeekView { get; } = new SchedulerViewBase();
        public SchedulerViewBase WeekView { get; } = new SchedulerViewBase();
        public SchedulerViewBase FullWeekView { get; } = new SchedulerViewBase();
        public SchedulerViewBase MonthView { get; } = new SchedulerViewBase();
        public SchedulerViewBase AgendaView { get; } = new SchedulerViewBase();
        public SchedulerViewBase GanttView { get; } = new SchedulerViewBase();
        public SchedulerViewBase TimelineView { get; } = new SchedulerViewBase();
        public SchedulerViewBase YearView { get; } = new SchedulerViewBase();
    }

    public class SchedulerOptionsBehavior { public bool ShowRemindersForm { get; set; } }
    /// <summary>
    /// The stub never reads this option: a double click on an empty cell always raises
    /// AllowAppointmentCreate. DevExpress raises that event only when the option is Custom and
    /// otherwise allows or blocks creation by the option alone.
    /// </summary>
    public class SchedulerOptionsCustomization { public UsedAppointmentType AllowAppointmentCreate { get; set; } = UsedAppointmentType.All; }
    public class SchedulerOptionsPrint { public PrintPreviewFormKind PrintPreviewFormKind { get; set; } }

    /// <summary>The time grid of the visible days; see the file header.</summary>
    public class SchedulerControl : Control, ISupportInitialize
    {
        const int HeaderHeight = 36, RulerWidth = 56, RowHeight = 22;
        /// <summary>The texts' format: none on screen, PrintPages' (unclipped) while the view is printed.</summary>
        StringFormat textFormat;
        SchedulerStorage storage;
        DateTime start = DateTime.Today;
        SchedulerViewType viewType;
        SchedulerGroupType groupType;
        readonly List<Tuple<RectangleF, Appointment>> shown = new List<Tuple<RectangleF, Appointment>>();
        Appointment dragging;
        Point dragFrom;
        int scrollRows;

        public SchedulerControl()
        {
            DoubleBuffered = true;
            BackColor = Color.White;
            Views = new SchedulerViewRepository(this);
            SelectedInterval = new TimeInterval(DateTime.Today.AddHours(8), DateTime.Today.AddHours(8.5));
        }
        public void BeginInit() { }
        public void EndInit() { }

        public SchedulerStorage DataStorage
        {
            get { return storage; }
            set
            {
                if (storage != null) storage.DataChanged -= OnDataChanged;
                storage = value;
                if (storage != null) storage.DataChanged += OnDataChanged;
                Invalidate();
            }
        }
        void OnDataChanged(object s, EventArgs e) { SelectedAppointments.RemoveAll(a => !storage.Appointments.Items.Contains(a)); Invalidate(); }

        public DateTime Start { get { return start; } set { start = value.Date; VisibleDaysChanged(); } }
        public SchedulerViewType ActiveViewType { get { return viewType; } set { viewType = value; VisibleDaysChanged(); } }
        /// <summary>Raised when Start or the view changes the visible days (its date navigator follows).</summary>
        internal event EventHandler VisibleIntervalChanged;
        void VisibleDaysChanged() { Invalidate(); VisibleIntervalChanged?.Invoke(this, EventArgs.Empty); }
        public SchedulerGroupType GroupType { get { return groupType; } set { groupType = value; Invalidate(); } }
        public SchedulerViewRepository Views { get; }
        public SchedulerViewBase DayView => Views.DayView;
        public SchedulerViewBase ActiveView => viewType == SchedulerViewType.Day ? Views.DayView : viewType == SchedulerViewType.WorkWeek ? Views.WorkWeekView : viewType == SchedulerViewType.Month ? Views.MonthView : Views.WeekView;
        public AppointmentBaseCollection SelectedAppointments { get; } = new AppointmentBaseCollection();
        public TimeInterval SelectedInterval { get; private set; }
        public Resource SelectedResource { get; private set; } = Resource.Empty;
        public DevExpress.LookAndFeel.UserLookAndFeel LookAndFeel { get; } = new DevExpress.LookAndFeel.UserLookAndFeel();
        public SchedulerOptionsBehavior OptionsBehavior { get; } = new SchedulerOptionsBehavior();
        public SchedulerOptionsCustomization OptionsCustomization { get; } = new SchedulerOptionsCustomization();
        public SchedulerOptionsPrint OptionsPrint { get; } = new SchedulerOptionsPrint();
        public List<SchedulerPrintStyle> PrintStyles { get; } = new List<SchedulerPrintStyle>();

        public event EventHandler<AppointmentOperationEventArgs> AllowAppointmentCreate;
        public event EventHandler<AppointmentViewInfoCustomizingEventArgs> AppointmentViewInfoCustomizing;
        /// <summary>
        /// The stub shows no flyout and never raises this event; DevExpress raises it before
        /// showing the flyout of an appointment under the mouse.
        /// </summary>
        public event EventHandler<CustomizeAppointmentFlyoutEventArgs> CustomizeAppointmentFlyout;
        public event EventHandler<AppointmentFormEventArgs> EditAppointmentFormShowing;
        public event EventHandler<AppointmentImagesEventArgs> InitAppointmentImages;
        public event EventHandler<QueryWorkTimeEventArgs> QueryWorkTime;

        internal List<DateTime> VisibleDays()
        {
            var days = new List<DateTime>();
            // Weeks always start on Sunday here, for example Start on a Wednesday gives a week
            // from the Sunday three days before. DevExpress takes the first day of the week from
            // its options or the current culture.
            var weekStart = start.AddDays(-(int)start.DayOfWeek);
            switch (viewType)
            {
                case SchedulerViewType.Day: days.Add(start); break;
                case SchedulerViewType.WorkWeek: for (int i = 1; i <= 5; i++) days.Add(weekStart.AddDays(i)); break;
                default:
                    // Month: five weeks from the week of Start
                    for (int i = 0; i < (viewType == SchedulerViewType.Month ? 35 : 7); i++)
                        if (ActiveView.ShowWeekend || (i % 7 != 0 && i % 7 != 6)) days.Add(weekStart.AddDays(i));
                    break;
            }
            return days;
        }

        List<Tuple<DateTime, Resource>> Columns()
        {
            // Only Resource grouping adds resource columns, and they are then ordered day first,
            // with each day's resources side by side. DevExpress shows that order for Date
            // grouping, and for Resource grouping puts each resource's days under it.
            var resources = groupType == SchedulerGroupType.Resource && storage != null ? storage.Resources.Items : new List<Resource>();
            if (resources.Count == 0) resources.Add(Resource.Empty);
            return VisibleDays().SelectMany(d => resources.Select(r => Tuple.Create(d, r))).ToList();
        }

        TimeSpan Scale => ActiveView.TimeScale > TimeSpan.Zero ? ActiveView.TimeScale : TimeSpan.FromMinutes(30);
        TimeSpan FirstTime => ActiveView.VisibleTime.Start + TimeSpan.FromTicks(Scale.Ticks * scrollRows);
        float ColumnWidth(int count) => Math.Max(20f, (ClientSize.Width - RulerWidth) / (float)Math.Max(1, count));

        protected override void OnPaint(PaintEventArgs e)
        {
            base.OnPaint(e);
            var g = e.Graphics;
            var cols = Columns();
            float w = ColumnWidth(cols.Count);
            int rows = (ClientSize.Height - HeaderHeight) / RowHeight + 1;
            shown.Clear();
            if (viewType == SchedulerViewType.Month) { PaintMonth(g); return; }
            for (int c = 0; c < cols.Count; c++)
            {
                float x = RulerWidth + c * w;
                var q = new QueryWorkTimeEventArgs(new TimeInterval(cols[c].Item1, cols[c].Item1.AddDays(1)), cols[c].Item2);
                q.WorkTimes.Add(ActiveView.WorkTime);
                QueryWorkTime?.Invoke(this, q);
                for (int r = 0; r < rows; r++)
                {
                    var t = FirstTime + TimeSpan.FromTicks(Scale.Ticks * r);
                    bool work = q.WorkTimes.Any(i => t >= i.Start && t < i.End);
                    var cell = new RectangleF(x, HeaderHeight + r * RowHeight, w, RowHeight);
                    var time = cols[c].Item1 + t;
                    bool selected = time >= SelectedInterval.Start && time < SelectedInterval.End && Equals(cols[c].Item2.Id, SelectedResource.Id);
                    using (var b = new SolidBrush(selected ? Color.LightSteelBlue : work ? Color.White : Color.FromArgb(238, 238, 238))) g.FillRectangle(b, cell);
                    g.DrawRectangle(Pens.Gainsboro, cell.X, cell.Y, cell.Width, cell.Height);
                }
                var head = cols[c].Item1.ToString("ddd M/d") + (cols[c].Item2.Caption.Length > 0 ? "\n" + cols[c].Item2.Caption : "");
                g.FillRectangle(Brushes.Lavender, x, 0, w, HeaderHeight);
                g.DrawRectangle(Pens.Silver, x, 0, w, HeaderHeight);
                g.DrawString(head, Font, Brushes.Black, new RectangleF(x + 2, 2, w - 4, HeaderHeight - 4), textFormat);
            }
            for (int r = 0; r < rows; r++)
            {
                var t = FirstTime + TimeSpan.FromTicks(Scale.Ticks * r);
                if (t.Minutes == 0 || Scale.TotalMinutes >= 60) g.DrawString(DateTime.Today.Add(t).ToString("h:mm tt"), Font, Brushes.DimGray, 2, HeaderHeight + r * RowHeight + 3);
            }
            if (storage == null) return;
            foreach (var a in ActiveView.GetAppointments())
                for (int c = 0; c < cols.Count; c++)
                {
                    var day = cols[c].Item1;
                    if (a.Start.Date != day || (cols[c].Item2 != Resource.Empty && a.ResourceIds.Count > 0 && !a.ResourceIds.Any(id => Equals(id, cols[c].Item2.Id) || Convert.ToString(id) == Convert.ToString(cols[c].Item2.Id)))) continue;
                    float y1 = HeaderHeight + (float)((a.Start - day - FirstTime).Ticks / (double)Scale.Ticks) * RowHeight;
                    float y2 = HeaderHeight + (float)((a.End - day - FirstTime).Ticks / (double)Scale.Ticks) * RowHeight;
                    var rect = new RectangleF(RulerWidth + c * w + 6, y1, w - 10, Math.Max(RowHeight, y2 - y1));
                    DrawAppointment(g, a, rect);
                    shown.Add(Tuple.Create(rect, a));
                }
        }

        /// <summary>The cell of the k-th visible day in the month view: a row per week under the weekday names.</summary>
        RectangleF MonthCell(int k, int perWeek)
        {
            float w = ClientSize.Width / (float)perWeek, h = (ClientSize.Height - HeaderHeight) / 5f;
            return new RectangleF(k % perWeek * w, HeaderHeight + k / perWeek * h, w, h);
        }

        void PaintMonth(Graphics g)
        {
            var days = VisibleDays();
            int per = days.Count / 5;
            var apps = storage == null ? new AppointmentBaseCollection() : ActiveView.GetAppointments();
            for (int k = 0; k < days.Count; k++)
            {
                var cell = MonthCell(k, per);
                if (k < per)
                {
                    g.FillRectangle(Brushes.Lavender, cell.X, 0, cell.Width, HeaderHeight);
                    g.DrawRectangle(Pens.Silver, cell.X, 0, cell.Width, HeaderHeight);
                    g.DrawString(days[k].ToString("dddd"), Font, Brushes.Black, cell.X + 2, 2);
                }
                var back = days[k] == SelectedInterval.Start.Date ? Color.LightSteelBlue : days[k].Month == start.Month ? Color.White : Color.FromArgb(238, 238, 238);
                using (var b = new SolidBrush(back)) g.FillRectangle(b, cell);
                g.DrawRectangle(Pens.Gainsboro, cell.X, cell.Y, cell.Width, cell.Height);
                g.DrawString(days[k].ToString(k == 0 || days[k].Day == 1 ? "MMM d" : "%d"), Font, Brushes.Black, cell.X + 2, cell.Y + 2);
                float y = cell.Y + RowHeight;
                foreach (var a in apps.Where(a => a.Start.Date == days[k]).OrderBy(a => a.Start))
                {
                    var rect = new RectangleF(cell.X + 2, y, cell.Width - 4, RowHeight - 2);
                    DrawAppointment(g, a, rect);
                    shown.Add(Tuple.Create(rect, a));
                    y += RowHeight;
                }
            }
        }

        /// <summary>The label or status whose key (its index in the list) is given, or null.</summary>
        static UserInterfaceObject ByKey(AppointmentLabelCollection list, object key)
        {
            int i = key is int k ? k : int.TryParse(Convert.ToString(key), out var p) ? p : -1;
            return i >= 0 && i < list.Count ? list[i] : null;
        }

        void DrawAppointment(Graphics g, Appointment a, RectangleF rect)
        {
            var info = new AppointmentViewInfo(a);
            var label = storage == null ? null : ByKey(storage.Appointments.Labels, a.LabelKey);
            var status = storage == null ? null : ByKey(storage.Appointments.Statuses, a.StatusKey);
            info.Appearance.BackColor = label?.Color ?? Color.LightYellow;
            AppointmentViewInfoCustomizing?.Invoke(this, new AppointmentViewInfoCustomizingEventArgs(info));
            var images = new AppointmentImagesEventArgs(info);
            InitAppointmentImages?.Invoke(this, images);
            var back = info.Appearance.BackColor.A == 0 ? Color.LightYellow : info.Appearance.BackColor;
            using (var b = new SolidBrush(back)) g.FillRectangle(b, rect);
            // the status: a strip of its colour along the left edge
            if (status != null) using (var b = new SolidBrush(status.Color)) g.FillRectangle(b, rect.X, rect.Y, 6, rect.Height);
            g.DrawRectangle(SelectedAppointments.Contains(a) ? Pens.Blue : Pens.Gray, rect.X, rect.Y, rect.Width, rect.Height);
            float x = rect.X + (status != null ? 8 : 2);
            foreach (var i in images.ImageInfoList.Where(i => i.Image != null)) { g.DrawImage(i.Image, x, rect.Y + 2, 14, 14); x += 16; }
            var type = label != null ? " (" + label.DisplayName + ")" : "";
            g.DrawString(a.Start.ToString("h:mm") + " " + a.Subject + type, Font, Brushes.Black, new RectangleF(x, rect.Y + 2, rect.Right - x - 2, rect.Height - 4), textFormat);
        }

        Appointment HitAppointment(Point p) { return shown.LastOrDefault(s => s.Item1.Contains(p))?.Item2; }

        /// <summary>The day, resource and time slot under a point, or null outside the grid.</summary>
        Tuple<DateTime, Resource> HitCell(Point p, out TimeInterval interval)
        {
            interval = null;
            if (viewType == SchedulerViewType.Month)
            {
                // a day of the month view: its slot at the start of the work time
                var days = VisibleDays();
                int k = Enumerable.Range(0, days.Count).Where(i => MonthCell(i, days.Count / 5).Contains(p)).DefaultIfEmpty(-1).First();
                if (k < 0) return null;
                interval = new TimeInterval(days[k] + ActiveView.WorkTime.Start, days[k] + ActiveView.WorkTime.Start + Scale);
                return Tuple.Create(days[k], Resource.Empty);
            }
            var cols = Columns();
            int c = (int)((p.X - RulerWidth) / ColumnWidth(cols.Count));
            if (p.X < RulerWidth || p.Y < HeaderHeight || c >= cols.Count) return null;
            var t = cols[c].Item1 + FirstTime + TimeSpan.FromTicks(Scale.Ticks * ((p.Y - HeaderHeight) / RowHeight));
            interval = new TimeInterval(t, t + Scale);
            return cols[c];
        }

        protected override void OnMouseDown(MouseEventArgs e)
        {
            base.OnMouseDown(e);
            Focus();
            var cell = HitCell(e.Location, out var interval);
            if (cell != null) { SelectedInterval = interval; SelectedResource = cell.Item2; }
            SelectedAppointments.Clear();
            var a = HitAppointment(e.Location);
            if (a != null)
            {
                SelectedAppointments.Add(a);
                dragging = a; dragFrom = e.Location;
                if (a.ResourceIds.Count > 0 && storage != null) SelectedResource = storage.Resources.Items.FirstOrDefault(r => Equals(r.Id, a.ResourceId)) ?? SelectedResource;
            }
            Invalidate();
        }

        protected override void OnMouseUp(MouseEventArgs e)
        {
            base.OnMouseUp(e);
            var a = dragging;
            dragging = null;
            if (a == null || Math.Abs(e.Y - dragFrom.Y) + Math.Abs(e.X - dragFrom.X) < 6) return;
            var from = HitCell(dragFrom, out var fromSlot);
            var to = HitCell(e.Location, out var toSlot);
            if (from == null || to == null) return;
            a.Start += toSlot.Start - fromSlot.Start;
            if (to.Item2 != Resource.Empty && !Equals(from.Item2.Id, to.Item2.Id)) a.ResourceId = to.Item2.Id;
            storage.Appointments.Change(a);
        }

        protected override void OnMouseDoubleClick(MouseEventArgs e)
        {
            base.OnMouseDoubleClick(e);
            var a = HitAppointment(e.Location);
            if (a == null)
            {
                if (HitCell(e.Location, out var interval) == null || storage == null) return;
                a = storage.CreateAppointment(AppointmentType.Normal);
                a.Start = interval.Start; a.End = interval.End; a.ResourceId = SelectedResource.Id;
                var allow = new AppointmentOperationEventArgs(a);
                AllowAppointmentCreate?.Invoke(this, allow);
                if (!allow.Allow) return;
            }
            var form = new AppointmentFormEventArgs(a);
            EditAppointmentFormShowing?.Invoke(this, form);
            // If no handler sets Handled, the stub shows no form and stores a new appointment as
            // created. DevExpress opens its own appointment edit form in that case.
            if (!form.Handled && a.Row == null) storage.Appointments.Add(a);
        }

        protected override void OnMouseWheel(MouseEventArgs e)
        {
            base.OnMouseWheel(e);
            int max = (int)((ActiveView.VisibleTime.End - ActiveView.VisibleTime.Start).Ticks / Scale.Ticks) - 4;
            scrollRows = Math.Max(0, Math.Min(max, scrollRows - Math.Sign(e.Delta) * 2));
            Invalidate();
        }

        protected override void OnResize(EventArgs e) { base.OnResize(e); Invalidate(); }

        /// <summary>Previews the visible grid as printed: the view drawn again on the page, scaled to its margins, its texts as text.</summary>
        public void ShowPrintPreview()
        {
            // PrintStyles and OptionsPrint are not consulted: the preview redraws the screen grid
            // scaled to the page margins. DevExpress lays the pages out by the chosen print style.
            var doc = new System.Drawing.Printing.PrintDocument();
            doc.PrintPage += (s, e) =>
            {
                var g = e.Graphics;
                DevExpress.XtraPrinting.PrintPages.Begin(s, g);
                var m = e.MarginBounds;
                float k = Math.Min(m.Width / (float)Math.Max(1, ClientSize.Width), m.Height / (float)Math.Max(1, ClientSize.Height));
                var state = g.Save();
                g.TranslateTransform(m.X, m.Y);
                g.ScaleTransform(k, k);
                textFormat = DevExpress.XtraPrinting.PrintPages.TextFormat;
                try { OnPaint(new PaintEventArgs(g, ClientRectangle)); }
                finally { textFormat = null; g.Restore(state); }
            };
            DevExpress.XtraPrinting.PrintPages.ShowPreview(doc, FindForm());
        }
    }

    /// <summary>
    /// The month calendar beside a scheduler: it shows the month of the scheduler's first visible day with its days
    /// (the visible days marked, today framed) and follows the scheduler; the arrows page through the months, and a
    /// day clicked becomes the scheduler's first visible day.
    /// </summary>
    public class DateNavigator : Control, ISupportInitialize
    {
        const int HeadHeight = 22, RowHeight = 20;
        SchedulerControl scheduler;
        DateTime selected = DateTime.Today, month = new DateTime(DateTime.Today.Year, DateTime.Today.Month, 1);

        public DateNavigator() { DoubleBuffered = true; BackColor = Color.White; }
        public void BeginInit() { }
        public void EndInit() { }
        public CalendarTimeProperties CalendarTimeProperties { get; } = new CalendarTimeProperties();
        public DayOfWeek FirstDayOfWeek { get; set; } = DayOfWeek.Sunday;
        /// <summary>The selected day; its month is shown.</summary>
        public DateTime DateTime { get { return selected; } set { selected = value.Date; month = new DateTime(selected.Year, selected.Month, 1); Invalidate(); } }
        public object EditValue { get { return DateTime; } set { if (value is DateTime d) DateTime = d; } }
        public SchedulerControl SchedulerControl
        {
            get { return scheduler; }
            set
            {
                if (scheduler != null) scheduler.VisibleIntervalChanged -= Follow;
                scheduler = value;
                if (scheduler != null) { scheduler.VisibleIntervalChanged += Follow; Follow(scheduler, EventArgs.Empty); }
            }
        }
        void Follow(object sender, EventArgs e) { DateTime = scheduler.Start; }

        DateTime FirstShown => month.AddDays(-(((int)month.DayOfWeek - (int)FirstDayOfWeek + 7) % 7));
        float CellWidth => ClientSize.Width / 7f;

        protected override void OnPaint(PaintEventArgs e)
        {
            base.OnPaint(e);
            var g = e.Graphics;
            var visible = scheduler != null ? scheduler.VisibleDays() : new List<DateTime> { selected };
            g.FillRectangle(Brushes.SteelBlue, 0, 0, ClientSize.Width, HeadHeight);
            var center = new StringFormat { Alignment = StringAlignment.Center, LineAlignment = StringAlignment.Center };
            g.DrawString("<", Font, Brushes.White, new RectangleF(0, 0, HeadHeight, HeadHeight), center);
            g.DrawString(">", Font, Brushes.White, new RectangleF(ClientSize.Width - HeadHeight, 0, HeadHeight, HeadHeight), center);
            g.DrawString(month.ToString("MMMM yyyy"), Font, Brushes.White, new RectangleF(0, 0, ClientSize.Width, HeadHeight), center);
            for (int i = 0; i < 49; i++)
            {
                var cell = new RectangleF(i % 7 * CellWidth, HeadHeight + i / 7 * RowHeight, CellWidth, RowHeight);
                var day = FirstShown.AddDays(i - 7);
                if (i < 7) { g.DrawString(day.AddDays(7).ToString("ddd").Substring(0, 2), Font, Brushes.DimGray, cell, center); continue; }
                if (visible.Contains(day)) g.FillRectangle(Brushes.LightSteelBlue, cell);
                if (day == DateTime.Today) g.DrawRectangle(Pens.Red, cell.X, cell.Y, cell.Width - 1, cell.Height - 1);
                g.DrawString(day.Day.ToString(), Font, day.Month == month.Month ? Brushes.Black : Brushes.DarkGray, cell, center);
            }
        }

        protected override void OnMouseDown(MouseEventArgs e)
        {
            base.OnMouseDown(e);
            if (e.Y < HeadHeight)
            {
                if (e.X < HeadHeight || e.X > ClientSize.Width - HeadHeight) { month = month.AddMonths(e.X < HeadHeight ? -1 : 1); Invalidate(); }
                return;
            }
            int row = (e.Y - HeadHeight) / RowHeight - 1, col = (int)(e.X / CellWidth);
            if (row < 0 || row > 5 || col > 6) return;
            DateTime = FirstShown.AddDays(row * 7 + col);
            if (scheduler != null) scheduler.Start = selected;
        }
    }

    public class CalendarTimeProperties : ISupportInitialize
    {
        public void BeginInit() { }
        public void EndInit() { }
        public DevExpress.XtraEditors.Controls.EditorButtonCollection Buttons { get; } = new DevExpress.XtraEditors.Controls.EditorButtonCollection();
        public List<object> ContextButtons { get; } = new List<object>();
    }
}
