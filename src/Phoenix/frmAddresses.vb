' Declares part of a Windows Forms form. It holds layout items, an NPI search split panel with its
' grid and buttons, a toolbar button, and form-level state: address tables, a SQL data adapter
' with a command builder, and references to a caller's form and lookup control.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmAddresses
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets event handlers in the class's other parts attach to these controls through
    ''' Handles clauses.
    ''' </summary>
    Friend WithEvents lciZip As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciCity As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciState As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents splitNPISearch As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents LayoutControlNPISearch As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents LayoutControlGroup2 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents GridNPISearch As DevExpress.XtraGrid.GridControl
    Friend WithEvents viewNPISearch As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents cmdUseSelectedNPI As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LayoutControlItem5 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem6 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents cmdCancelNPI As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LayoutControlItem7 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents cmdMagicFill As System.Windows.Forms.ToolStripButton

    ''' <summary>
    ''' Dim at class level makes these fields Private, and they stay Nothing until assigned. A
    ''' SqlCommandBuilder generates insert, update and delete commands from its adapter's select
    ''' command.
    ''' </summary>
    Dim tblAddress As DataTable
    Dim daAddress As SqlClient.SqlDataAdapter
    Dim cmbAddress As SqlClient.SqlCommandBuilder
    Dim tblAddressTypes As DataTable
    Dim tblAddressCat As DataTable

    Dim frmPassedIn As Form
    Dim ctrlCallingControlPassedIn As phxLookupEdit

    ''' <summary>
    ''' Integer fields start at 0. sAddressType is Public, so other code can set it directly.
    ''' </summary>
    Dim iCurrentRow As Integer
    Public sAddressType As String

    Dim iExceptionUID As Integer
    Dim tblQualifiers As DataTable
    Dim tblIns As DataTable
    Dim tblInsCat As DataTable

    Dim tblCustomFields As DataTable

End Class
