' Declares part of the frmBilling Windows Forms form: Designer-managed controls held WithEvents,
' and private fields that keep DataTables, views, binding sources, grid editor repository items,
' colours and flags for as long as the form lives. Because the class is Partial, these members
' merge with every other part of frmBilling and can be used from any of them. Importing
' Phoenix.clsBilling and Phoenix.frmCaseSecondary lets members nested in those types be named
' without qualification.
Imports DevExpress.Data.Helpers
Imports DevExpress.XtraEditors.Filtering.Templates
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraReports.Expressions
Imports DevExpress.XtraScheduler
Imports DevExpress.XtraSpreadsheet.Model
Imports Newtonsoft.Json
Imports Phoenix.clsBilling
Imports Phoenix.frmCaseSecondary

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmBilling
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods in any part of the class subscribe through a Handles clause;
    ''' assigning a new object to one of these fields moves those handlers from the old object to
    ''' the new one.
    ''' </summary>
    Friend WithEvents lupEmployer As phxLookupEdit
    Friend WithEvents lupOrderingProvider As phxLookupEdit
    Friend WithEvents lupPurchasedServicesProvider As phxLookupEdit
    Friend WithEvents lupOperatingProvider As phxLookupEdit
    Friend WithEvents lupPCP As phxLookupEdit
    Friend WithEvents lupSupervisingProvider As phxLookupEdit
    Friend WithEvents lupReferringProvider As phxLookupEdit
    Friend WithEvents lciReferringProvider As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciSupervisingProvider As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciPCP As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciOperatingProvider As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciPurchasedServiceProvider As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciOrderingProvider As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciCaseEmployer As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciAttorney As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents GridHx As DevExpress.XtraGrid.GridControl
    Friend WithEvents viewHx As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents lciBillingHx As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents cboDetailsPayType As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents lciDetailPayType As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents barChkReorderRows As DevExpress.XtraBars.BarCheckItem

    '  Variables
    Dim tblPatLookup As DataTable
    ''' <summary>
    ''' A Dim at class level declares a Private field, and each DataTable field starts as Nothing,
    ''' so it must be assigned before it is read.
    ''' </summary>
    Dim tblGuarantorLookup As DataTable
    Dim tblProvider As DataTable
    Dim tblDiagnosis As DataTable
    Dim tblAddress As DataTable
    Dim tblLocation As DataTable
    Dim tblPOS As DataTable
    Dim tblStatus As DataTable
    Dim tblPatientCase As DataTable
    Dim tblBillCat1 As DataTable
    Dim tblBillCat2 As DataTable
    Dim tblInsurance As DataTable
    Dim tblInsTypes As DataTable
    Dim tblMSPReasons As DataTable
    Dim tblTransactionCodes As DataTable

    Dim tblTransactionCodeLookup As DataTable
    Dim tblDetails As DataTable
    Dim tblBillingHx As DataTable
    ''' <summary>
    ''' There are four BindingSource and four DataView fields, paired by suffix. A DataView filters
    ''' and sorts one DataTable without copying it, so several views can show different rows of the
    ''' same table.
    ''' </summary>
    Dim bsAddressAttorney As BindingSource
    Dim bsAddressReferring As BindingSource
    Dim bsAddressFacility As BindingSource
    Dim bsAddressEmployer As BindingSource
    Dim dvAddressAttorney As DataView
    Dim dvAddressReferring As DataView
    Dim dvAddressFacility As DataView
    Dim dvAddressEmployer As DataView
    Dim acsNDCUnitType As AutoCompleteStringCollection
    ''' <summary>
    ''' Boolean fields start False and Integer fields start 0, so on a new form flags such as
    ''' blnCanSave and blnLoading read as not set until code assigns them.
    ''' </summary>
    Dim blnCanSave As Boolean
    Dim blnLoading As Boolean

    Dim iLastSelectedRow As Integer
    Dim iLastSelectedColumn As Integer

    ''' <summary>
    ''' A Date field that has not been assigned holds Date.MinValue.
    ''' </summary>
    Dim dtpDefaultEntryDate As Date

    Dim iCtrlEnter As Integer
    Dim sCtrlEnter As String

    Dim blnDoneLoadingForm As Boolean

    Dim sLastDropDownButtonClicked As String
    ''' <summary>
    ''' These fields come as Integer and String pairs with matching suffixes. A String field is
    ''' Nothing until it is assigned, so calling a method on it before then throws
    ''' NullReferenceException.
    ''' </summary>
    Dim iForm1 As Integer
    Dim sForm1 As String
    Dim iForm2 As Integer
    Dim sForm2 As String
    Dim iForm3 As Integer
    Dim sForm3 As String
    Dim iXmit1 As Integer
    Dim sXmit1 As String
    Dim iXmit2 As Integer
    Dim sXmit2 As String
    Dim iXmit3 As Integer
    Dim sXmit3 As String

    Dim iXmitStatement As Integer
    Dim sXmitStatement As String
    Dim iFormStatement As Integer
    Dim sFormStatement As String

    Dim iPayDetailGridLayoutUID As Integer
    Dim iChgDetailGridLayoutUID As Integer
    Dim sCurrentGridType As String
    Dim blnLoadingGrid As Boolean
    Dim blnRecalcNeeded As Boolean

    Dim iFocusRow As Integer
    Dim iCurrentDetailRow As Integer

    'ClaimDates
    Dim lstDateTypes As List(Of String)
    ''' <summary>
    ''' Declaring these lists does not create them: each stays Nothing until a New List is assigned.
    ''' </summary>
    Dim lstDateQualifers As List(Of String)

    Dim iLoadBill As Integer

    Dim tblPaymentApplication As DataTable

    ''' <summary>
    ''' Color is a structure, so each of these fields starts as Color.Empty rather than Nothing.
    ''' </summary>
    Dim colorChargeLines As Color
    Dim colorInsPaymentLines As Color
    Dim colorPatientPaymentLines As Color
    Dim colorAdjustmentLines As Color
    Dim sLastChangeColumnsSetting As String

    Dim iFeeSchedule As Integer
    Dim startEdit As DevExpress.XtraEditors.TokenEdit
    ''' <summary>
    ''' Explicit Private gives dragInfo the same access as the Dim fields around it.
    ''' </summary>
    Private dragInfo As DevExpress.XtraEditors.ViewInfo.TokenEditHitInfo
    Dim sSQLDetail As String
    ''' <summary>
    ''' A repository item holds editor settings that a grid column can share across all its cells.
    ''' These fields stay Nothing until an item is created and assigned.
    ''' </summary>
    Dim ritxtDxPointers As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Dim riProviderLookupEdit As DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit
    Dim riTransactionCodeLookupEdit As DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit
    Dim ritxtModifiers As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Dim rilupPOS As DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit
    Dim rickIncludeUB04 As DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
    Dim rickIncludeCMS As DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
    Dim rickPrintNoteClaim As DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
    Dim rickPrintNoteStatement As DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit

    Dim ricboPayType As DevExpress.XtraEditors.Repository.RepositoryItemComboBox

    Dim riLinkCheckNumber As DevExpress.XtraEditors.Repository.RepositoryItemHyperLinkEdit
    Dim ritxtAmount As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit

    Private _currentSearchText As String

    Dim iQuickAddTransactionCodeRow As Integer
    Dim iQuickAddProviderRow As Integer
    Dim blnAddingNewProvider As Boolean

    Dim blnReorderMode As Boolean

End Class
