' Designer-generated partial Windows form that declares DevExpress search lookup editors, grid
' views and layout items, plus private state: several data tables, a SQL data adapter with a
' command builder, references to a passed-in form and lookup control, a current row index and a
' list of integer IDs.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmInsurance
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods attach to these controls' events with Handles clauses.
    ''' </summary>
    Friend WithEvents sluXmit2 As DevExpress.XtraEditors.SearchLookUpEdit
    Friend WithEvents GridView5 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents sluXmit1 As DevExpress.XtraEditors.SearchLookUpEdit
    Friend WithEvents GridView4 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents lciXmit2 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciXmit3 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciXmit1 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents SimpleLabelItem1 As DevExpress.XtraLayout.SimpleLabelItem
    Friend WithEvents SimpleLabelItem2 As DevExpress.XtraLayout.SimpleLabelItem
    Friend WithEvents EmptySpaceItem1 As DevExpress.XtraLayout.EmptySpaceItem

#Region "Variables"

    Private tblIns As DataTable
    Private daIns As SqlClient.SqlDataAdapter
    ''' <summary>
    ''' Once built on an adapter, a SqlCommandBuilder derives insert, update and delete commands
    ''' from that adapter's select command.
    ''' </summary>
    Private cmbIns As SqlClient.SqlCommandBuilder
    Private tblInsTypes As DataTable
    Private tblFeeSchedule As DataTable
    Private tblInsCat As DataTable
    Private tblForms As DataTable
    Private tblXMitForms As DataTable
    Private tblEDIConnections As DataTable
    ''' <summary>
    ''' Dim at class level declares a private field.
    ''' </summary>
    Dim frmPassedIn As Form
    Dim ctrlCallingControlPassedIn As phxLookupEdit
    Private iCurrentRow As Integer
    Private tblCustomFields As DataTable
    Private tblPayerIDs As DataTable
    Private tblEligiblityPayerIDs As DataTable
    Private tblRealtimePayerIDs As DataTable
    Private lstProviderUIDs As List(Of Integer)
#End Region

End Class
