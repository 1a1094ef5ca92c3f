Imports Advantage.Data.Provider
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports Newtonsoft.Json

Partial Public Class frmPreferences
    Inherits System.Windows.Forms.Form

#Region "Form Controls"

#End Region

End Class
