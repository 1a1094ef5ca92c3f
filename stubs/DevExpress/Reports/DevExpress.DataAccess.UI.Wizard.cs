// Stand-in for the DevExpress WinForms suite (not to be had here).
namespace DevExpress.DataAccess.UI.Wizard
{
    public enum SqlDataProviders { AdoNetProviders = 0, OdbcProviders = 1 }

    public enum WizardDataSourceType { Sql = 0 }
}
