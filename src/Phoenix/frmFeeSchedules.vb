' Declares the fields of one part of the frmFeeSchedules Windows Forms class: DevExpress text
' editors, buttons, check boxes, combo boxes and layout items, standard DataGridView columns, and
' the class-level data fields the form works with. The controls are Friend WithEvents, so handlers
' can attach to them with Handles clauses and other code in the same assembly can reach them. The
' data fields pair DataTables with a SqlDataAdapter and a SqlCommandBuilder, the usual ADO.NET
' arrangement for filling a table from SQL Server and sending its edits back.
Imports System.Data.SqlClient

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFeeSchedules
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each text editor has a LayoutControlItem declared below; the layout item, not the editor,
    ''' carries the caption and placement inside the DevExpress layout.
    ''' </summary>
    Friend WithEvents txtM3 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtM4 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtCharge As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtCoPay As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtExpected As DevExpress.XtraEditors.TextEdit
    Friend WithEvents cmdFSDCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdFSDOK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents lciCPT As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciRevenueCode As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciM2 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciTransactionCode As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciM1 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciM3 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciM4 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciCharge As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciCoPay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciExpected As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciPOS As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem12 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem13 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents EmptySpaceItem1 As DevExpress.XtraLayout.EmptySpaceItem
    ''' <summary>
    ''' A SpinEdit holds a numeric value with up/down stepping, and a LookUpEdit picks a row from a
    ''' bound data source and exposes that row's key through EditValue.
    ''' </summary>
    Friend WithEvents cboIncrease As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents lcgFeeScheduleUpdateTools As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents lciIncrease As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents ckCharge As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents ckExpected As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents ckCoPay As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents LayoutControlItem1 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem2 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem3 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents spinAmount As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents lciAmount As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lupTCTo As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents lupTCFrom As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents txtCPTFrom As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtCPTTo As DevExpress.XtraEditors.TextEdit
    Friend WithEvents cmdRunUpdate As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cboAmountPercent As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents lcgLimit As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents lciCPTFrom As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciCPTTo As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciTCTo As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciTCFrom As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem8 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciAmountPercent As DevExpress.XtraLayout.LayoutControlItem
    ''' <summary>
    ''' These are standard WinForms DataGridView columns, not DevExpress ones; the check box column
    ''' gives each grid row its own toggle.
    ''' </summary>
    Friend WithEvents colInsUID As DataGridViewTextBoxColumn
    Friend WithEvents colInsSelect As DataGridViewCheckBoxColumn
    Friend WithEvents colInsQCode As DataGridViewTextBoxColumn
    Friend WithEvents colInsName As DataGridViewTextBoxColumn
    Friend WithEvents colInsAddress As DataGridViewTextBoxColumn
    Friend WithEvents colInsCity As DataGridViewTextBoxColumn
    Friend WithEvents colInsState As DataGridViewTextBoxColumn
    Friend WithEvents colInsZip As DataGridViewTextBoxColumn
    Friend WithEvents colInsFeeSchedule As DataGridViewTextBoxColumn
    Friend WithEvents colInsOriginalFeeSchedule As DataGridViewTextBoxColumn
    Friend WithEvents colInsOriginalFeeScheduleID As DataGridViewTextBoxColumn
    Friend WithEvents colInsPayerID As DataGridViewTextBoxColumn

    ''' <summary>
    ''' Dim at class level declares a Private field, so these are reachable only from within
    ''' frmFeeSchedules. A SqlCommandBuilder generates insert, update and delete commands for the
    ''' SqlDataAdapter it is attached to, which needs a select command that returns a primary key.
    ''' </summary>
    Dim tblFeeSchedules As DataTable
    Dim daFeeSchedules As SqlDataAdapter
    Dim cmbFeeSchedules As SqlCommandBuilder

    Dim tblCustomFields As DataTable

    ''' <summary>
    ''' Typed as the base Form, so any form instance can be stored here.
    ''' </summary>
    Dim frmPassedIn As Form

    ''' <summary>
    ''' An Integer field starts at 0 until code assigns it, so 0 is also the value before any row is
    ''' chosen.
    ''' </summary>
    Dim iCurrentRow As Integer

    ''' <summary>
    ''' Declared without New, so the list is Nothing until assigned; calling Add or Contains before
    ''' then throws NullReferenceException.
    ''' </summary>
    Dim lstProviderUIDs As List(Of Integer)

    ''' <summary>
    ''' Like the other DataTable fields, these start as Nothing and need a fill before their rows
    ''' can be read.
    ''' </summary>
    Dim tblPOS As DataTable
    Dim tblTransactionCodes As DataTable
    Dim tblFeeDetails As DataTable

End Class
