// Stand-in for DevExpress.XtraScheduler.Printing: the print styles a scheduler holds (its preview prints the view).
namespace DevExpress.XtraScheduler.Printing
{
    public class SchedulerPrintStyle { }
    public class CalendarDetailsPrintStyle : SchedulerPrintStyle { }
    public class DailyPrintStyle : SchedulerPrintStyle { public bool CalendarHeaderVisible { get; set; } = true; }
    public class MemoPrintStyle : SchedulerPrintStyle { }
    public class MonthlyPrintStyle : SchedulerPrintStyle { }
    public class TriFoldPrintStyle : SchedulerPrintStyle { }
    public class WeeklyPrintStyle : SchedulerPrintStyle { }
    public enum PrintPreviewFormKind { Standard = 0 }
}
