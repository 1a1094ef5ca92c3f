' Declares the controls and state of a Windows Forms window built from DevExpress editors and
' layout items: check boxes, text boxes, command buttons, and the layout groups, items, labels and
' spacers that arrange them. The Friend WithEvents fields let methods with Handles clauses receive
' those controls' events, and assigning a new instance to such a field moves the bindings to that
' instance. The private fields below them hold ADO.NET objects (DataTables, a SqlDataAdapter and a
' SqlCommandBuilder), integer positions, a reference to another form, a lookup control and a few
' flags, all shared by every member of the class.
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors
Imports DevExpress.Utils
Imports DevExpress.XtraGrid.Views.Base

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmProvider
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Both check editors are plain fields, so any code reading their state must go through these
    ''' names; replacing either instance at run time rewires its WithEvents handlers.
    ''' </summary>
    Friend WithEvents ckIncludeOnCMS As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents ckIncludeOnUB04 As DevExpress.XtraEditors.CheckEdit
    ''' <summary>
    ''' Four separate text editors rather than an array, so code touching all four must name each
    ''' one in turn.
    ''' </summary>
    Friend WithEvents txtM1 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtM2 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtM3 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtM4 As DevExpress.XtraEditors.TextEdit
    ''' <summary>
    ''' Each button raises Click through WithEvents, so a handler declared with Handles on one of
    ''' these fields runs only while the field points at the control placed on the form.
    ''' </summary>
    Friend WithEvents cmdDelete1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdAdd1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdSave1 As DevExpress.XtraEditors.SimpleButton
    ''' <summary>
    ''' LayoutControlGroup fields are containers in the DevExpress layout tree. Each
    ''' LayoutControlItem field wraps a single control, so hiding or resizing an item changes where
    ''' its control appears without touching the control itself.
    ''' </summary>
    Friend WithEvents lcgInsurance As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents lcgCategories As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents lciFeeScheduleType1 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciFeeScheduleType2 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciFeeScheduleType3 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lcgAppointments As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents lcgApptDefaults As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents lciApptBack As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciApptHours As DevExpress.XtraLayout.LayoutControlItem
    ''' <summary>
    ''' SimpleLabelItem shows fixed text inside the layout without hosting an editor. These two
    ''' labels frame the hours and minutes items in the appointment group.
    ''' </summary>
    Friend WithEvents lblDurationHoursAnd As DevExpress.XtraLayout.SimpleLabelItem
    Friend WithEvents lciApptMinutes As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lblDurationMinutes As DevExpress.XtraLayout.SimpleLabelItem
    Friend WithEvents lcgAutoRecall As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents lciAutoRecall As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciAutoRecallCount As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciAutoRecallUnits As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lcgInventory As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents lciRetailPrice As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciQOH As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciWholeSalePrice As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciReorder As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciWarnReorder As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lcgFeeSchedules As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents lciSplitFeeSchedules As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lcgCodeOptions As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents lciSendDescription As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciSendClia As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciTaxable As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciRVU As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciChargePatientOnly As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem31 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem41 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lcgKeyFields As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents lciInsuranceName As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciInactive1 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciDefaultCharge As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciCodeType As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciPaymentType As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciPOS As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciDefaultCPT As DevExpress.XtraLayout.LayoutControlItem
    ''' <summary>
    ''' EmptySpaceItem takes up layout space without holding a control, padding rows such as the one
    ''' holding the add, delete and save items.
    ''' </summary>
    Friend WithEvents EmptySpaceItem2 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents lciAdd1 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciDelete1 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciSave1 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lcgDefaults As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents lciNDCUnits As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciNDCUnitType As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciAverageReimbursement As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciM1 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciM2 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciM3 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciM4 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciNDC As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciRevenueCode As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciExpected As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciWarningCode As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents cmdMagicFill As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents EmptySpaceItem1 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents lciMagicFill As DevExpress.XtraLayout.LayoutControlItem

    ''' <summary>
    ''' A DataTable keeps each row's RowState. When an adapter's Update runs against the table, only
    ''' rows marked added, modified or deleted are sent to the database.
    ''' </summary>
    Private tblProvider As DataTable
    Private daProvider As SqlDataAdapter
    ''' <summary>
    ''' A SqlCommandBuilder bound to an adapter derives its insert, update and delete commands from
    ''' the select command. It needs that select to return a key column, and it needs RefreshSchema
    ''' after the select text changes.
    ''' </summary>
    Private cmbProvider As SqlCommandBuilder
    Private tblProviderTypes As DataTable
    Private tblProviderCat As DataTable
    ''' <summary>
    ''' Defaults to 0 until assigned, so any use before it is set refers to the first row position.
    ''' </summary>
    Private iCurrentRow As Integer
    Private iExceptionUID As Integer
    Private tblQualifiers As DataTable
    Private tblIns As DataTable
    Private tblInsCat As DataTable
    Private tblCustomFields As DataTable
    Private frmPassedIn As Form
    Private ctrlCallingControlPassedIn As phxLookupEdit
    Private tblSupervisingProvider As DataTable
    Private tblLocation As DataTable
    Private tblFacility As DataTable
    ''' <summary>
    ''' Starts as Nothing and blnPopupOpen starts as False until a member of the class assigns them.
    ''' </summary>
    Private sSavedQCodeText As String
    Private blnPopupOpen As Boolean
End Class
