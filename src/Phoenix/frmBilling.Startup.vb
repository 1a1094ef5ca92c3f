' Prepares the billing form for use, in three stages. The constructor resets the form-level state
' fields and creates binding sources and grid repository editors, runs InitializeComponent, and
' then stores the bill number it was given. The Load handler wires events to the detail grid and
' gives each lookup editor a refresh action that reloads its data, then sets up the grid and the
' form. Shown starts a timer whose first tick turns itself off and loads the transaction codes, so
' that load happens only after the form has been displayed.
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.Utils
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraEditors.Controls
Imports System.Windows.Forms
Imports DevExpress.XtraGrid
Imports DevExpress.Utils.DragDrop
Imports DevExpress.XtraRichEdit
Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraEditors

Partial Public Class frmBilling
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' WithEvents lets methods of this partial class attach to these controls' events through
    ''' Handles clauses.
    ''' </summary>
    Private WithEvents txtDetailTextbox As System.Windows.Forms.TextBox
    Private WithEvents txtDos As System.Windows.Forms.MaskedTextBox
    Private WithEvents ckDetailCheckbox As System.Windows.Forms.CheckBox
    Private WithEvents repMoveUp As DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
    Private WithEvents repMoveDown As DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit

    ''' <summary>
    ''' The default of -1 matches the value the bill field is reset to further down, so a form
    ''' created without an argument keeps -1 as its bill.
    ''' </summary>
    Public Sub New(Optional iBillPassedIn As Integer = -1)
        bsAddressAttorney = New System.Windows.Forms.BindingSource()
        bsAddressReferring = New System.Windows.Forms.BindingSource()
        bsAddressFacility = New System.Windows.Forms.BindingSource()
        bsAddressEmployer = New System.Windows.Forms.BindingSource()
        blnCanSave = True
        blnLoading = False
        ' CDate parses this string with the current culture, but day and month are both 01, so the
        ' result is 1 January 1900 under either day-month order.
        dtpDefaultEntryDate = CDate("01/01/1900")
        iCtrlEnter = 0
        sCtrlEnter = ""
        blnDoneLoadingForm = False
        sLastDropDownButtonClicked = ""
        iForm1 = -1
        sForm1 = ""
        iForm2 = -1
        sForm2 = ""
        iForm3 = -1
        sForm3 = ""
        iXmit1 = -1
        iXmit2 = -1
        iXmit3 = -1
        iXmitStatement = -1
        sXmitStatement = ""
        iFormStatement = -1
        iPayDetailGridLayoutUID = -1
        iChgDetailGridLayoutUID = -1
        sCurrentGridType = "C"
        blnLoadingGrid = False
        blnRecalcNeeded = False
        iFocusRow = -1
        iCurrentDetailRow = -1
        iLoadBill = -1
        colorChargeLines = Color.White
        colorInsPaymentLines = Color.LightGreen
        colorPatientPaymentLines = Color.Honeydew
        colorAdjustmentLines = Color.LightPink
        sLastChangeColumnsSetting = ""
        iFeeSchedule = -1
        sSQLDetail = ""
        ' These repository editors are created before InitializeComponent and before Load calls
        ' SetupDetailGrid, so they already exist when the grid is configured.
        ritxtDxPointers = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        riProviderLookupEdit = New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit()
        riTransactionCodeLookupEdit = New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit()
        ritxtModifiers = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        rilupPOS = New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit()
        rickIncludeUB04 = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit()
        rickIncludeCMS = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit()
        rickPrintNoteClaim = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit()
        rickPrintNoteStatement = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit()
        ricboPayType = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox()
        riLinkCheckNumber = New DevExpress.XtraEditors.Repository.RepositoryItemHyperLinkEdit()
        ritxtAmount = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        _currentSearchText = ""
        iQuickAddTransactionCodeRow = -1
        iQuickAddProviderRow = -1
        blnAddingNewProvider = False
        blnReorderMode = False
        InitializeComponent()
        ' This assignment runs after InitializeComponent, so the passed bill overwrites the -1
        ' reset above and is in place when Load runs.
        iLoadBill = iBillPassedIn
    End Sub

    Private Sub frmBilling_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        ' These handlers are attached in code rather than through Handles clauses. Load runs once
        ' per form instance, so each handler is attached only once.
        AddHandler DragDropEvents1.DragDrop, AddressOf viewDetails_OnRowDragDrop
        AddHandler viewDetails.ShownEditor, AddressOf viewDetails_ShownEditor
        AddHandler viewDetails.HiddenEditor, AddressOf viewDetails_HiddenEditor
        ' The patient and provider loaders take two arguments, so they are wrapped in lambdas
        ' passing -1, -1. The guarantor, insurance and address loaders can be assigned directly
        ' with AddressOf.
        lupPatient.RefreshDataSourceAction = Sub() LoadPatientLookups(-1, -1)
        lupPrimarySubscriberPatient.RefreshDataSourceAction = Sub() LoadPatientLookups(-1, -1)
        lupSecondarySubscriberPatient.RefreshDataSourceAction = Sub() LoadPatientLookups(-1, -1)
        lupTertiarySubscriberPatient.RefreshDataSourceAction = Sub() LoadPatientLookups(-1, -1)
        lupPrimarySubscriberGuarantor.RefreshDataSourceAction = AddressOf LoadGuarantorLookups
        lupSecondarySubscriberGuarantor.RefreshDataSourceAction = AddressOf LoadGuarantorLookups
        lupTertiarySubscriberGuarantor.RefreshDataSourceAction = AddressOf LoadGuarantorLookups
        lupPrimaryInsurance.RefreshDataSourceAction = AddressOf LoadInsuranceLookups
        lupSecondaryInsurance.RefreshDataSourceAction = AddressOf LoadInsuranceLookups
        lupTertiaryInsurance.RefreshDataSourceAction = AddressOf LoadInsuranceLookups
        lupProvider.RefreshDataSourceAction = Sub() LoadProviderLookups(-1, -1)
        lupDetailProvider.RefreshDataSourceAction = Sub() LoadProviderLookups(-1, -1)
        ' All ten of these lookups share the address loader, so a single loop assigns it instead
        ' of ten separate statements.
        For Each lup As phxLookupEdit In New phxLookupEdit() {lupLocation, lupFacility, lupAttorney, lupEmployer, lupReferringProvider, lupSupervisingProvider, lupPCP, lupOperatingProvider, lupPurchasedServicesProvider, lupOrderingProvider}
            lup.RefreshDataSourceAction = AddressOf LoadAddressLookups
        Next
        ' The grid is set up before its tab page is selected and before SetupForm runs, so it is
        ' configured by the time that page is shown.
        SetupDetailGrid()
        tabsDetails.SelectedTabPage = lcgChargesAndPayments
        SetupForm()
    End Sub

    Private Sub frmBilling_Shown(sender As Object, e As System.EventArgs) Handles Me.Shown
        ' Enabling the timer here, rather than in Load, means its first tick cannot come before
        ' the form is first displayed.
        tmrLoadExpensiveTables.Enabled = True
    End Sub

    ' Loading:tmrLoadExpensiveTables_Tick
    Private Sub tmrLoadExpensiveTables_Tick(sender As Object, e As System.EventArgs) Handles tmrLoadExpensiveTables.Tick
        ' we do not need to fire this timer off again....
        tmrLoadExpensiveTables.Enabled = False
        ' now load the lookupedits with data
        LoadTransactionCodes(-1, -1)
    End Sub

End Class
