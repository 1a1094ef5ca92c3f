Imports DevExpress.Data.ExpressionEditor
Imports DevExpress.XtraEditors.ViewInfo
Imports DevExpress.XtraSpreadsheet.Model
Imports Microsoft.Win32

Partial Public Class frmCase
    Inherits System.Windows.Forms.Form

#Region "Main Declarations"
    ''' <summary>
    ''' Separate flags for loading the form and loading values. Change handlers check these so that
    ''' values filled in by code are not taken as user edits.
    ''' </summary>
    Dim blnLoading As Boolean = False
    Dim blnLoadingValues As Boolean = False
    ''' <summary>
    ''' Starts True. The zip change handler copies it into cmdSave.Enabled, so Save can't be turned
    ''' on while it is False.
    ''' </summary>
    Dim blnCanSave As Boolean = True
    Dim iCurrentLayoutUID As Integer = -1
    Dim blnDontUpdateAgain As Boolean = False
    Dim bsAddressAttorney As New BindingSource
    Dim bsAddressReferring As New BindingSource
    Dim bsAddressFacility As New BindingSource
    Dim bsAddressEmployer As New BindingSource
    Dim sAuditDetails As String = ""
    Dim iAuthUID As Integer = -1
    Dim sAutoQCode As String = ""

    Dim obj_PatientAllergy As PhxPatientAllergy
#End Region

#Region "Form Load"
    'form load and unload events
    Public Sub New(ptid As Integer, uid As Integer, Optional ByVal onSaved As Action(Of Integer) = Nothing, Optional ByVal callingForm As Form = Nothing)
        InitializeComponent()
        iPTID = ptid
        iUID = uid
        ' onSaved and callingForm are optional and are Nothing when the caller leaves them out, so
        ' any later use must allow for that.
        procOnSaved = onSaved
        frmPassedIn = callingForm
    End Sub

    Private Sub frmCase_Load(sender As Object, e As EventArgs) Handles Me.Load
        'need to set the refreshdatasource action to call these after the lookups get refreshed

        lupCasePrimaryInsurance.RefreshDataSourceAction = AddressOf LoadInsuranceLookups
        lupCaseSecondaryIns.RefreshDataSourceAction = AddressOf LoadInsuranceLookups
        lupCaseTertiaryIns.RefreshDataSourceAction = AddressOf LoadInsuranceLookups
        ' All eight attorney, employer, facility and provider lookups share the address loader.
        For Each pl As phxLookupEdit In {lupCaseAttorney, lupRPAttorney, lupCaseEmployer, lupRPEmployer, lupCaseFacility, lupCaseReferringProvider, lupCaseSupervisingProvider, lupCasePCP}
            pl.RefreshDataSourceAction = AddressOf LoadAddressLookups
        Next
        lupCaseDefaultProvider.RefreshDataSourceAction = AddressOf LoadProviderLookups
        ' The referring, responsible-party and subscriber patient lookups share one loader, as the
        ' guarantor lookups below do.
        lupCaseReferringPatient.RefreshDataSourceAction = AddressOf LoadPatientLookups
        lupRPPatient.RefreshDataSourceAction = AddressOf LoadPatientLookups
        lupCasePrimarySubscriberPatient.RefreshDataSourceAction = AddressOf LoadPatientLookups
        lupCaseSecondarySubscriberPatient.RefreshDataSourceAction = AddressOf LoadPatientLookups
        lupCaseTertiarySubscriberPatient.RefreshDataSourceAction = AddressOf LoadPatientLookups
        lupRPGuarantor.RefreshDataSourceAction = AddressOf LoadGuarantorLookups
        lupCasePrimarySubscriberGuarantor.RefreshDataSourceAction = AddressOf LoadGuarantorLookups
        lupCaseSecondarySubscriberGuarantor.RefreshDataSourceAction = AddressOf LoadGuarantorLookups
        lupCaseTertiarySubscriberGuarantor.RefreshDataSourceAction = AddressOf LoadGuarantorLookups

        LoadCustomFields()
        LoadCustomLayout()

        ' Set after the custom layout loads, so the form always opens on these tabs whatever tab
        ' that layout had selected.
        tabsInsurance.SelectedTabPage = lcgPrimaryInsurance
        tabsDxAndDates.SelectedTabPage = lcgTabDxCodes
        tabsAssociations.SelectedTabPage = lcgAssociations

        ' Wired after the custom layout and the starting tabs are set, so changes made during
        ' setup don't reach these handlers.
        WireChangedEventsForContainer(Me)

        ' The timer's tick runs only after Load returns, so whatever it starts cannot run while
        ' the handlers above are still being set up.
        tmrGo.Enabled = True
    End Sub

#End Region

#Region "Loading Case"

#End Region

#Region "Saving Case"


#End Region

#Region "Creating Audit Records"

#End Region

#Region "Validation"


#End Region

#Region "Tabbed Controls"

#End Region

#Region "Connected Controls"

#End Region

#Region "Insurance"


#End Region

#Region "Case Dates"

#End Region

#Region "Custom Fields"

#End Region

#Region "All Other Events - Logic for Enabling/Disabling Fields"

    Private Sub txtZip_TextChanged(sender As Object, e As EventArgs)
        'text changed events for the zip field to capture errant "postal code" values
        'clinic's main screen has no zip field (it has a postal code), so editing a clinic there will take their postal code and dump it into the zip field
        'obviously fails validation. Which is ok. However, it makes the save button enabled when they didn't change anything
        'so capture the change here too... (any time the main clinic changes, it re-fires this)
        If blnLoading Then Return
        ' A change enables Save only while blnCanSave is True. When it is False, editing the zip
        ' never turns Save on.
        cmdSave.Enabled = blnCanSave
    End Sub
#End Region

#Region "Printing"

#End Region

#Region "Facilities"

#End Region

#Region "Misc. Section"

#End Region


#Region "Help"

#End Region

#Region "Allergy and ROI Callbacks"

#End Region

#Region "Casefiles"


#End Region

End Class
