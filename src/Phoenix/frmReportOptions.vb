' Partial DevExpress form declaring per-instance state: a report name, an integer report ID and
' three DataTables, none of them initialized here.
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors
Imports DevExpress.XtraScheduler
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraLayout
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraBars
Imports Newtonsoft.Json

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmReportOptions
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' The name starts as Nothing and the ID as 0 until they are assigned.
    ''' </summary>
    Private sReportName As String
    Private iReportUID As Integer

    Private tblRanges As DataTable
    Private tblViews As DataTable
    Private tblOptions As DataTable

    Private components As System.ComponentModel.IContainer

End Class
