' Declares the designer-managed controls of a WinForms form, built mostly from DevExpress text
' editors, layout items and grids, along with private fields for load, save and lookup state.
' Layout items pair with editors by name, such as lciExtra1 with txtExtra1, and the NPISearch
' controls form their own set with a grid, a view and two buttons. The controls are declared
' Friend WithEvents, so handlers elsewhere in the class can attach to them with Handles clauses.
' Assigning a new control to one of these fields moves those handlers onto it.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmPractice
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents lciPayToCity As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciPayToState As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents txtExtra1 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtExtra2 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtExtra3 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lciExtra1 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciExtra2 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciExtra3 As DevExpress.XtraLayout.LayoutControlItem
    ''' <summary>
    ''' These columns are standard DataGridViewTextBoxColumn columns, so their cells are shown and
    ''' edited as text in a System.Windows.Forms DataGridView, separate from the DevExpress grid
    ''' used for NPI search.
    ''' </summary>
    Friend WithEvents colUID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colInsuranceCompany As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colInsCategory As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colNPI As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colUseSSN As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colSSN As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colTaxID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colTaxonomy As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colQualifier1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colID1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colQualifier2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colID2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents txtPayToName As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lciPayToName As DevExpress.XtraLayout.LayoutControlItem
    ''' <summary>
    ''' cmdMagicFill is a ToolStripLabel rather than a button, so any action tied to it has to come
    ''' through the label's Click event.
    ''' </summary>
    Friend WithEvents cmdMagicFill As System.Windows.Forms.ToolStripLabel
    Friend WithEvents splitNPISearch As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents LayoutControlNPISearch As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents LayoutControlGroup1 As DevExpress.XtraLayout.LayoutControlGroup
    ''' <summary>
    ''' A DevExpress GridControl shows its data through a view such as viewNPISearch, so the focused
    ''' or selected row is read from the view and not from the grid control.
    ''' </summary>
    Friend WithEvents GridNPISearch As DevExpress.XtraGrid.GridControl
    Friend WithEvents viewNPISearch As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents cmdUseSelectedNPI As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdCancelNPI As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LayoutControlItem1 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem2 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem3 As DevExpress.XtraLayout.LayoutControlItem

    ''' <summary>
    ''' Until they are assigned, the Boolean fields but blnCanSave are False, the Integer fields are 0 and the
    ''' DataTable fields are Nothing. Any code that reads them earlier has to handle those values.
    ''' </summary>
    Private blnLoading As Boolean
    Private sAuditDetails As String
    Private iCurrentLayoutUID As Integer
    ''' <summary>
    ''' The initializer runs while the form is constructed, before any Load handler, so code in Load
    ''' already reads True here.
    ''' </summary>
    Private blnCanSave As Boolean = True
    Private blnUpdateZip As Boolean
    Private iExceptionUID As Integer
    Private tblPractice As System.Data.DataTable
    Private tblQualifiers As System.Data.DataTable
    Private tblIns As System.Data.DataTable
    Private tblInsCat As System.Data.DataTable

End Class
