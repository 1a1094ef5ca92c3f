' Declares the designer-managed part of the user form and the state its data access works from.
' SQL adapters and command builders sit beside DataTables for master users, user security and
' security templates. Constants hold the user query, the table name and the description field.
' Editors cover invited-by, status, login dates and expiry, and the constructor runs
' InitializeComponent so these WithEvents controls exist once construction finishes.
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls

Imports Newtonsoft.Json
Imports System.Net.Http


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmUsers
    Inherits phxBaseForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes the base Dispose run even if disposing the components throws;
        ' components is only disposed when disposing is True, not during finalization.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents txtInvitedBy As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lciInvitedBy As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents optStatus As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents lciStatus As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents dtpDisableOn As DevExpress.XtraEditors.DateEdit
    Friend WithEvents lciUserExpires As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents dtpFirstLogin As DevExpress.XtraEditors.DateEdit
    Friend WithEvents lciInitialLogin As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents EmptySpaceImage As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents dtpUserAccountExpires As DevExpress.XtraEditors.DateEdit
    Friend WithEvents lciMasterUserAccountExpires As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents dtpLastLogin As DevExpress.XtraEditors.DateEdit
    Friend WithEvents lciLastLogin As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents optAccountStatus As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents lciAccountStatus As DevExpress.XtraLayout.LayoutControlItem

#Region "Declarations"

    Private iCurrentRow As Long
    Private daUsers As SqlClient.SqlDataAdapter
    Private daSecurity As SqlClient.SqlDataAdapter
    Private cmdBuilder As SqlClient.SqlCommandBuilder
    Private cmdBuilderSecurity As SqlClient.SqlCommandBuilder
    Private tblMasterUsers As DataTable
    Private tblUserSecurity As DataTable
    Private tblSecurityTemplates As DataTable
    Private strSecurityToken As String
    Private asTherapistNames As ArrayList
    ''' <summary>
    ''' Reads the database name from cnLocal as each form instance is created, so it reflects that
    ''' connection at that moment.
    ''' </summary>
    Dim sDBName As String = cnLocal.Database
    Private Const conTableName As String = "USERS"
    Private Const conFreindlyName As String = "User"
    ''' <summary>
    ''' Only users with at least one USER_SECURITY row are selected, and the shared database is
    ''' named explicitly; conSQLOrderBy is a separate constant that sorts by QCODE when appended
    ''' after the WHERE clause.
    ''' </summary>
    Private Const conSQL As String = "SELECT * FROM PHX_SHARED.DBO.[USERS] WHERE UID IN (SELECT USER_UID FROM USER_SECURITY)"
    Private Const conSQLOrderBy As String = " ORDER BY QCODE"
    Private Const conDescField As String = "FULL_NAME"

    Private blnLoading As Boolean = False
    Private iUID As Integer = -1

    Private _currentSearchText As String = ""
    Private sPW As String = ""

#End Region

#Region "Initialisation"

    Public Sub New()
        ' The base form is built first, then InitializeComponent creates the controls declared
        ' above.
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub
#End Region


End Class
