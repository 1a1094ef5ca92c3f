' Declares one part of a Windows Forms form class, listing its DevExpress grid, editor and layout
' controls and the private state fields that the form's other code can share. Controls are
' declared WithEvents, and the state is kept in DataTables, integer and string lists, flags and
' integers. No behaviour or call order is defined in this part.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraTab
Imports System.Threading

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmTaskCenter
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods in any part of this partial class attach to these controls' events
    ''' through Handles clauses, and Friend makes them reachable from elsewhere in the assembly.
    ''' </summary>
    Friend WithEvents ViewResults As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents lciGridResults As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents cboAgeBy As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents lciAgeDaysBy As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents txtPatientBalanceTo As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lciPatientBalanceTo As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents EmptySpaceItem1 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents lcgStatementInclude As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents txtPaidInXDays As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtStatementInXDays As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtStatementsSent As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtVisitsInXDays As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lciPaidInXDays As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciStatementInXDays As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciStatementsSent As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciVisitsInXDays As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents gridTasks As DevExpress.XtraGrid.GridControl
    Friend WithEvents viewTasks As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents LayoutControlItem1 As DevExpress.XtraLayout.LayoutControlItem

    ''' <summary>
    ''' Integer fields start at zero until assigned.
    ''' </summary>
    Private iTaskUID As Integer
    ''' <summary>
    ''' Each DataTable field stays Nothing until assigned, so code that reads one must not assume it
    ''' exists.
    ''' </summary>
    Private tblTasks As DataTable
    Private tblIns As DataTable
    Private tblInsCategory As DataTable
    Private tblPatient As DataTable
    Private tblPatientCat1 As DataTable
    Private tblPatientCat2 As DataTable
    Private tblBillCat1 As DataTable
    Private tblBillCat2 As DataTable
    ''' <summary>
    ''' At class level Dim declares a private field; Booleans start False.
    ''' </summary>
    Dim blnLoading As Boolean
    ''' <summary>
    ''' Both lists are Nothing until constructed.
    ''' </summary>
    Private lstUserUIDs As List(Of Integer)
    Private lstDataTypes As List(Of String)
    Dim iCurrentUserUID As Integer
    Dim blnMessingWithSQLText As Boolean
    Dim iFieldRow As Integer
    Private tblResults As DataTable
    Private sSQLAuto As String

End Class
