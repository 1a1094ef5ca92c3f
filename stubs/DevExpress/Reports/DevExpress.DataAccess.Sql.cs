// Stand-in for DevExpress.DataAccess.Sql: a report's SQL data source keeps its connection name and queries.
using System.Collections.ObjectModel;
using System.ComponentModel;

namespace DevExpress.DataAccess.Sql
{
    /// <summary>
    /// Imitates a report's SQL data source as plain holders: nothing here connects, runs a query or
    /// reads the schema string.
    /// </summary>
    public class SqlQuery { public string Name { get; set; } = ""; }

    public class CustomSqlQuery : SqlQuery
    {
        public string Sql { get; set; } = "";
        public QueryParameterCollection Parameters { get; } = new QueryParameterCollection();
    }

    public class QueryParameter
    {
        public string Name { get; set; } = "";
        public System.Type Type { get; set; }
        public object ValueInfo { get; set; }
    }

    public class QueryParameterCollection : Collection<QueryParameter>
    {
        public void AddRange(QueryParameter[] items) { foreach (var i in items) Add(i); }
    }

    public class SqlQueryCollection : Collection<SqlQuery>
    {
        public void AddRange(SqlQuery[] items) { foreach (var i in items) Add(i); }
    }

    public class SqlDataSource : Component
    {
        public SqlDataSource() { }
        public SqlDataSource(IContainer container) { container?.Add(this); }
        public string ConnectionName { get; set; } = "";
        public string Name { get; set; } = "";
        public SqlQueryCollection Queries { get; } = new SqlQueryCollection();
        public string ResultSchemaSerializable { get; set; } = "";
    }
}
