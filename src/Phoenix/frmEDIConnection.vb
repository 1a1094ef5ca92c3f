' Designer-side part of an EDI connection form, declaring its layout groups and items, an
' insurance company grid with its columns, a bulk insurance update combo box and button, a key
' file picker and a file type lookup, plus form-level state. The controls are declared Friend
' WithEvents so that event handlers written with Handles clauses attach to them automatically. The
' plain Dim fields are private to the class and pair data tables with SQL data adapters and
' command builders for EDI connections and payer IDs.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEDIConnection
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents lcgReceiver As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents lciReceiverName As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciReceiverID As DevExpress.XtraLayout.LayoutControlItem
    ''' <summary>
    ''' A standard DataGridView rather than a DevExpress grid; every column declared for it below is
    ''' a text box column, so its cells hold text.
    ''' </summary>
    Friend WithEvents flxInsuranceCompanies As DataGridView
    Friend WithEvents cboBulkInsuranceUpdate As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmdBulkUpdateInsurance As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents lcgInsuranceCompanies As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents lciInsuranceCompanies As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciInsuranceBulkActions As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciActionButton As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents colInsUID As DataGridViewTextBoxColumn
    Friend WithEvents colINSQCode As DataGridViewTextBoxColumn
    Friend WithEvents colInsName As DataGridViewTextBoxColumn
    Friend WithEvents colInsClaimChanged As DataGridViewTextBoxColumn
    Friend WithEvents colInsClmQCode As DataGridViewTextBoxColumn
    Friend WithEvents colInsClaimPayerID As DataGridViewTextBoxColumn
    Friend WithEvents colInsEligChanged As DataGridViewTextBoxColumn
    Friend WithEvents colInsEligQCode As DataGridViewTextBoxColumn
    Friend WithEvents colInsEligPayerID As DataGridViewTextBoxColumn
    Friend WithEvents colInsRTChanged As DataGridViewTextBoxColumn
    Friend WithEvents colInsRTQCode As DataGridViewTextBoxColumn
    Friend WithEvents colInsRTPayerID As DataGridViewTextBoxColumn
    Friend WithEvents txtKeyFile As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents lciKeyFile As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents dlgOpenKeyFile As DevExpress.XtraEditors.XtraOpenFileDialog
    Friend WithEvents tabUpDateInsurance As TabPage
    Friend WithEvents LayoutInsuranceUpdate As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents Root As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents lcgFileType As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents lcgConnectionName As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents lupFileType As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents lciFileType As DevExpress.XtraLayout.LayoutControlItem

    Dim tblEDICx As DataTable
    Dim tblEDICxDetails As DataTable
    Dim daEDICx As SqlClient.SqlDataAdapter
    ''' <summary>
    ''' Once attached to daEDICx, the command builder derives insert, update and delete commands
    ''' from that adapter's select command.
    ''' </summary>
    Dim cmbEDICx As SqlClient.SqlCommandBuilder
    Dim sPassedInQCode As String
    Dim iCurrentRow As Integer
    Dim blnLoading As Boolean
    Dim iEDICxUID As Integer
    Dim sAuditDetails As String
    Dim iCurrentLayoutUID As Integer
    ''' <summary>
    ''' Unlike the other fields, which default to False, zero or Nothing, this flag starts as True.
    ''' </summary>
    Dim blnCanSave As Boolean = True
    Dim blnUpdateZip As Boolean

    Dim tblPayerIDs As DataTable
    Dim daPayerIDs As SqlClient.SqlDataAdapter
    Dim dsPayerIDs As DataSet
    ''' <summary>
    ''' Plays the same command-building role for daPayerIDs that cmbEDICx plays for daEDICx.
    ''' </summary>
    Dim cmbPayerIDs As SqlClient.SqlCommandBuilder
    Dim slastFileTypeSelected As String
    Dim tblFileTypes As DataTable
End Class
