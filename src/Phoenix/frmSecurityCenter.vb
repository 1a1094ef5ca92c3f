' Declares the fields for one part of the designer-generated form class. These cover editors,
' buttons and a tree view, the DevExpress layout items that place them, and the private data state
' behind them. The editors include date pickers, text and check editors, lookups and a radio
' group. Each editor is sized and captioned by a matching layout item, and the items are collected
' into layout groups and a tabbed group. Several DataTables and a string hold loaded data, and a
' SqlDataAdapter is paired with a SqlCommandBuilder that can derive its write commands. Every
' field starts as Nothing until it is assigned.
Imports System.Data.SqlClient
Imports DevExpress.CodeParser
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraEditors.ViewInfo
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo
Imports DevExpress.XtraLayout

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmSecurityCenter
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Container for non-visual components. It is an interface-typed field that holds Nothing until
    ''' an instance is assigned.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Because these fields are WithEvents, any method with a Handles clause naming them receives
    ''' their events. Assigning a new control to one of these fields detaches the handlers from the
    ''' old control and attaches them to the new one.
    ''' </summary>
    Friend WithEvents dtpInvitedOn As DevExpress.XtraEditors.DateEdit
    Friend WithEvents dtpInviteExpires As DevExpress.XtraEditors.DateEdit
    Friend WithEvents dtpFirstLogin As DevExpress.XtraEditors.DateEdit
    Friend WithEvents dtpLastLogin As DevExpress.XtraEditors.DateEdit
    Friend WithEvents dtpDisableOn As DevExpress.XtraEditors.DateEdit
    Friend WithEvents txtInvitedBy As DevExpress.XtraEditors.TextEdit
    ''' <summary>
    ''' Standard WinForms TreeView rather than a DevExpress editor, so its nodes and events follow
    ''' the System.Windows.Forms model.
    ''' </summary>
    Friend WithEvents tvwSecurityProfile As System.Windows.Forms.TreeView
    ''' <summary>
    ''' Typed as phxLookupEdit, not the DevExpress LookUpEdit used for lupPracticeForUser further
    ''' down, so its members come from that type.
    ''' </summary>
    Friend WithEvents lupSecurityTemplate As phxLookupEdit
    Friend WithEvents ckDBA As DevExpress.XtraEditors.CheckEdit
    ''' <summary>
    ''' A TabbedControlGroup shows its child LayoutControlGroups as tab pages, one page visible at a
    ''' time.
    ''' </summary>
    Friend WithEvents tabsUserDetails As DevExpress.XtraLayout.TabbedControlGroup
    Friend WithEvents lcgTabPracticeSettings As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents lciInviteQCode As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciStatus As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciInviteDate As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciInviteExpires As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciInitialLogin As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciLastLogin As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciUserExpires As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciInvitedBy As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lcgTabUserDtls As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents lciQCode As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciUserPicture As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciMobile As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciCmdLoadImage As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciFullName As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciFirstName As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciPassword As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciLastName As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciMiddleName As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciSecurityPin As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciConfirmPassword As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciEmail As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciCmdClearImage As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciCkDB As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciIsSA As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciAccountExpires As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciWindowsUserName As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciCkUseWindows As DevExpress.XtraLayout.LayoutControlItem
    ''' <summary>
    ''' Empty space items take up unused room in the layout so that neighbouring items keep their
    ''' position and size.
    ''' </summary>
    Friend WithEvents EmptySpaceItem3 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents lcgUserImage As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents cmdOKUser As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdCancelUser As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LayoutControlItem2 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem1 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents EmptySpaceItem5 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents lcgSecurity As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents lciSecurityProfile As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciLupSecurityTemplate As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciDBA As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents ckUserMustChangePassword As DevExpress.XtraEditors.CheckEdit
    ''' <summary>
    ''' Declared as a LayoutControlGroup despite its lci prefix, so it holds other layout items
    ''' rather than wrapping a single control.
    ''' </summary>
    Friend WithEvents lciPracticeStatus As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents lciUserMustChangePassword As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents cmdSavePracticeSettings As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LayoutControlItem3 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents EmptySpaceItem7 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents lcgUserDetails2 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents lupPracticeForUser As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents lciSelectPracticeForUser As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents EmptySpaceItem9 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents EmptySpaceItem8 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents cmdDeleteUserInPracticeSettings As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LayoutControlItem4 As DevExpress.XtraLayout.LayoutControlItem
    ''' <summary>
    ''' A RadioGroup allows only one selected item at a time, and its EditValue reflects that item's
    ''' value.
    ''' </summary>
    Friend WithEvents optAccountStatus As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents lciAccountStatus As DevExpress.XtraLayout.LayoutControlItem

    ''' <summary>
    ''' These tables are Nothing until they are assigned, so reading rows or columns before loading
    ''' raises a NullReferenceException.
    ''' </summary>
    Private tblUsers As DataTable
    Private tblUserPractices As DataTable
    ''' <summary>
    ''' Plain string state shared across the form's methods. It holds Nothing until it is set.
    ''' </summary>
    Private sCurrentPracticeDB As String
    Private tblUserSecurity As DataTable
    Private tblPracticesForUser As DataTable
    Private tblUsersForPractice As DataTable
    Private tblGrantedPractices As DataTable
    Private tblPractices As DataTable
    ''' <summary>
    ''' Fill loads rows through the adapter's SelectCommand. Update sends each added, changed or
    ''' deleted row through the matching insert, update or delete command.
    ''' </summary>
    Private daUsers As SqlClient.SqlDataAdapter
    ''' <summary>
    ''' When a SqlCommandBuilder is built over an adapter, it generates the missing insert, update
    ''' and delete commands from the adapter's single-table select. It needs a primary key or unique
    ''' column in that select to generate update and delete.
    ''' </summary>
    Private cmdBuilderUsers As SqlClient.SqlCommandBuilder

End Class
