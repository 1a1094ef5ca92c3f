// Stand-in for the DevExpress WinForms suite (not to be had here); laid from the compile-only skeleton.
namespace DevExpress.Data.Filtering
{
    public class CriteriaOperator
    {
        public CriteriaOperator() { }
        public static object Parse(params object[] args) { return null; }
    }

    public enum FilterCondition { Contains = 0 }
}
