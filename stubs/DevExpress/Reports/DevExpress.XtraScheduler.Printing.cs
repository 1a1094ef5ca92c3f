// Stand-in for the DevExpress WinForms suite (not to be had here); laid from the compile-only skeleton.
namespace DevExpress.XtraScheduler.Printing
{
    public class CalendarDetailsPrintStyle
    {
        public CalendarDetailsPrintStyle() { }
    }

    public class DailyPrintStyle
    {
        public DailyPrintStyle() { }
        public object CalendarHeaderVisible { get; set; }
    }

    public class MemoPrintStyle
    {
        public MemoPrintStyle() { }
    }

    public class MonthlyPrintStyle
    {
        public MonthlyPrintStyle() { }
    }

    public enum PrintPreviewFormKind { Standard = 0 }

    public class TriFoldPrintStyle
    {
        public TriFoldPrintStyle() { }
    }

    public class WeeklyPrintStyle
    {
        public WeeklyPrintStyle() { }
    }
}
