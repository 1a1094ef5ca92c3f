// Stand-in for DevExpress.XtraReports: swapping a report's data source.
namespace DevExpress.XtraReports
{
    public static class DataSourceManager
    {
        public static void ReplaceDataSource(DevExpress.XtraReports.UI.XtraReport report, object oldDataSource, object newDataSource, bool replaceBindings)
        {
            if (report.DataSource == oldDataSource) report.DataSource = newDataSource;
        }
    }
}
