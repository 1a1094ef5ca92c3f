// Stand-in for the DevExpress WinForms suite (not to be had here); laid from the compile-only skeleton.
namespace DevExpress.Data.Mask
{
    public class DateOnlyMaskManager
    {
        public DateOnlyMaskManager() { }
    }

    public class DateTimeMaskManager
    {
        public DateTimeMaskManager() { }
    }

    public class NumericMaskManager
    {
        public NumericMaskManager() { }
        public static object ValueAfterDelete { get; set; }
    }

    public class RegExpMaskManager
    {
        public RegExpMaskManager() { }
    }

    public class RegularMaskManager
    {
        public RegularMaskManager() { }
    }

    public class SimpleMaskManager
    {
        public SimpleMaskManager() { }
    }
}
