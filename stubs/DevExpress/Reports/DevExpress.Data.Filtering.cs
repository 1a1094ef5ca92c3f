// Stand-in for DevExpress.Data.Filtering: a criteria operator keeps the filter text it was parsed from.
namespace DevExpress.Data.Filtering
{
    public class CriteriaOperator
    {
        readonly string text;
        protected CriteriaOperator(string text) { this.text = text ?? ""; }
        public static CriteriaOperator Parse(string criteria, params object[] parameters) { return new CriteriaOperator(criteria); }
        public override string ToString() { return text; }
    }

    public enum FilterCondition { Contains = 0, StartsWith = 1, Equals = 2 }
}
