' Declares the controls and private state of a Windows Forms form built from DevExpress editors,
' layout items, buttons and a popup menu. Because the controls are Friend WithEvents fields,
' methods of the class can attach to their events with Handles clauses. The private DataTable,
' Integer, String and List fields start at their default values: Nothing for DataTables, the
' String and the List, and 0 for the Integers. They keep the form's working data between calls.
' The DesignerGenerated attribute marks the class as one the Windows Forms designer reads and
' writes.
Imports DevExpress.Data
Imports DevExpress.Data.Helpers
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Views.Grid
Imports Newtonsoft.Json

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmERAAutoPost
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' LookUpEdit shows a drop-down list bound to a data source and returns the value-member field
    ''' of the chosen row, not its displayed text.
    ''' </summary>
    Friend WithEvents lupPatient As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents LayoutControlItem12 As DevExpress.XtraLayout.LayoutControlItem
    ''' <summary>
    ''' LayoutControlGroups hold LayoutControlItems, and each item wraps one control, so moving or
    ''' hiding a group moves or hides every control inside it.
    ''' </summary>
    Friend WithEvents lcgInfoInPhx As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents lcilMatchPatient As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lcgInfoInERA As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents lciERAInfoGrid As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem11 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lcgMatch As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents txtPatientName As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtInsID As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtCLP01 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtCharges As DevExpress.XtraEditors.TextEdit
    Friend WithEvents ckIncludeZero As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents txtPatientSelected As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lciCkIncludeZero As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciPatientSelected As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciPatientName As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciInsuranceID As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciChart As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciCharges As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lupBilling As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents lciBilling As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents cmdExcelPostHx As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LayoutControlItem13 As DevExpress.XtraLayout.LayoutControlItem
    ''' <summary>
    ''' A ToolTipController only supplies tooltips to controls or views that reference it or that
    ''' ask it for tips through its events.
    ''' </summary>
    Friend WithEvents toolTipWhoUnposted As DevExpress.Utils.ToolTipController
    Friend WithEvents lcgTransactionCodes As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents lciUserCode As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciChargeBack As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciNote1 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciWriteOff1 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciTertiaryPaymentCode As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciSecondaryPaymentCode As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciPrimaryPaymentCode As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciPartialPrimary As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciPartialSecondary As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciPartialTertiary As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciWriteOff2 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciNote2 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciAdjBack As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lcgAutoPostOptions As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents EmptySpaceItem1 As DevExpress.XtraLayout.EmptySpaceItem
    ''' <summary>
    ''' A RepositoryItemLookUpEdit is an in-place editor template for grid cells rather than a
    ''' standalone control, so its data source is shared by every cell that uses it.
    ''' </summary>
    Friend WithEvents lupBillingDetailLines As DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit
    Friend WithEvents EmptySpaceItem2 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents ckIgnoreChargeBacks As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents lciIgnoreChargeBacks As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents txtPayType As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lciPayType As DevExpress.XtraLayout.LayoutControlItem

    ''' <summary>
    ''' A DropDownButton opens its assigned popup menu. That PopupMenu needs the BarManager below to
    ''' manage its items, and the BarManager creates the four dock controls along the form's edges.
    ''' </summary>
    Friend WithEvents cmdPrintReports As DevExpress.XtraEditors.DropDownButton
    Friend WithEvents LayoutControlItem14 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents PopupMenuForPostReports As DevExpress.XtraBars.PopupMenu
    Friend WithEvents BarManagerForPostReports As DevExpress.XtraBars.BarManager
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl

#Region "Properties and their Public Property Keywords"
    ''' <summary>
    ''' These tables stay Nothing until they are assigned, so reading rows or columns before that
    ''' raises a NullReferenceException.
    ''' </summary>
    Private tblERAs As DataTable
    Private tblPostHx As DataTable
    Private tblPaymentDetails As DataTable
    Private tblClaimBuffer As DataTable
    Private tblTransactionCodes As DataTable
    Private tblReasonCodes As DataTable
    Private tblReasonCodeExceptions As DataTable
    ''' <summary>
    ''' An Integer field starts at 0 until it is assigned.
    ''' </summary>
    Private iERADefaultUID As Integer

#Region "Variables from ERABatch"

    ''' <summary>
    ''' Starts as Nothing rather than an empty string until it is assigned.
    ''' </summary>
    Private sClaimControlNumber As String

    Private tblBillCat1 As DataTable
    Private tblBillCat2 As DataTable

#End Region

#End Region

#Region "Post Summary Tracking & Caching"
#End Region

#Region "Tracking Records"

    ''' <summary>
    ''' Defaults to 0, which is also a valid row index, so a value of 0 by itself cannot show
    ''' whether a row was ever chosen.
    ''' </summary>
    Private iActiveBillingRow As Integer
    Private tblMatchData As DataTable
    Private tblPatLookup As DataTable
    Private tblBillingLookup As DataTable
    Private tblAllDetailLinesFromBilling As DataTable
    Private tblAvailableDetailLinesFromBilling As DataTable
#End Region

#Region "Timer Stuff"

#End Region

#Region "Post History Stuff"

    ''' <summary>
    ''' The list must be created with New before Add or Clear is called, because the field starts as
    ''' Nothing.
    ''' </summary>
    Private lstPostReportUIDs As List(Of Integer)

#End Region
End Class
