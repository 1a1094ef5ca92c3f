// Stand-in for the DevExpress WinForms suite (not to be had here); laid from the compile-only skeleton.
namespace DevExpress.DataAccess.Sql
{
    public class CustomSqlQuery : DevExpress.DataAccess.Sql.SqlQuery
    {
        public CustomSqlQuery() { }
        public object Name { get; set; }
        public object Parameters { get; set; }
        public object Sql { get; set; }
    }

    public class QueryParameter
    {
        public QueryParameter() { }
        public object Name { get; set; }
        public object Type { get; set; }
        public object ValueInfo { get; set; }
    }

    public class SqlDataSource
    {
        public SqlDataSource() { }
        public SqlDataSource(object arg0, params object[] args) : this() { }
        public object ConnectionName { get; set; }
        public object Name { get; set; }
        public object Queries { get; set; }
        public object ResultSchemaSerializable { get; set; }
    }

    public class SqlQuery
    {
        public SqlQuery() { }
    }
}
