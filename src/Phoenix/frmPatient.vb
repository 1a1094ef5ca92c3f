' Declares the state of a WinForms patient form: DevExpress layout, editor and grid controls, plus
' private fields for ADO.NET data. Patient and case rows each have a DataTable, a SqlDataAdapter
' and a SqlCommandBuilder, alongside lookup tables, autocomplete collections and references to a
' form and a lookup control.
Imports DevExpress.Utils.Svg
Imports DevExpress.XtraBars.Customization
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.DXErrorProvider
Imports DevExpress.XtraEditors.ViewInfo
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraRichEdit.Import.OpenXml
Imports Newtonsoft.Json
Imports System.Data.SqlClient
Imports System.Windows

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmPatient
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods in this class bind to these controls' events through Handles
    ''' clauses.
    ''' </summary>
    Friend WithEvents lcgPatientNotes As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents lciPatientNotes As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents cboIdentityGender As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents lciIdentityGender As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents gridDx As DevExpress.XtraGrid.GridControl
    Friend WithEvents viewDx As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents lciDxGrid As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents splitAuths As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents lciSplitAuthsNew As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents gridAuths As DevExpress.XtraGrid.GridControl
    Friend WithEvents viewAuths As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents Panel1 As System.Windows.Forms.Panel

    ''' <summary>
    ''' As a String field this starts as Nothing, not as an empty string, until it is assigned.
    ''' </summary>
    Private _currentSearchText As String

#Region "Global Variables"

    ''' <summary>
    ''' None of these collections is created here, so each stays Nothing until an instance is
    ''' assigned.
    ''' </summary>
    Private lstFields As List(Of String)
    Private lstTags As List(Of String)
    Private acsPatientCharts As AutoCompleteStringCollection
    Private acsWarningCodes As AutoCompleteStringCollection
    Private lstDxDescriptions As List(Of String)

    Private lstPtCaseUIDs As List(Of Integer)
    Private sFields, sValues As String

    Private cmdSQLSave As SqlCommand
    Private dvSchema As DataView
    Private lstFieldsInTable As List(Of String)
    ''' <summary>
    ''' In VB a shared As clause gives every name on the line that type, so both fields are List(Of
    ''' String); the same holds for the paired DataTable and DataView lines.
    ''' </summary>
    Private lstDateTypes, lstDateQualifers As List(Of String)


    Private tblPatient As DataTable
    Private daPatient As SqlDataAdapter
    ''' <summary>
    ''' Once attached to an adapter, a SqlCommandBuilder derives that adapter's insert, update and
    ''' delete commands from its select, which must return a primary or unique key column.
    ''' </summary>
    Private cmbPatient As SqlCommandBuilder

    Private tblCase As DataTable
    Private tblCaseForLookup As DataTable
    Private tblCaseForDocuments As DataTable
    Private daCase As SqlDataAdapter
    Private cmbCase As SqlCommandBuilder

    ''' <summary>
    ''' Integer and Boolean fields start at 0 and False.
    ''' </summary>
    Private iCurrentRow As Integer

    Private blnUpdateZip As Boolean

    Private tblInsTypes, tblMSPReasons As DataTable

    Private tblInsurance As DataTable

    Private tblPatCat1, tblPatCat2 As DataTable

    Private tblAddress As DataTable
    Private tblPatLookup, tblGuarantorLookup As DataTable

    Private tblARStatusLookup As DataTable

    Private tblProvider As DataTable

    Private tblCaseDxCodes As DataTable

    Private tblAuths As DataTable

    Private tblDxCodes As DataTable

    '25.10.06 New fields for address/admin tab

    Private dvAddressAttorney, dvAddressReferring As DataView
    Private dvAddressFacility, dvAddressEmployer As DataView

    ''' <summary>
    ''' These fields are not WithEvents, so handlers for them must be attached with AddHandler.
    ''' </summary>
    Private accPrimaryName As DevExpress.XtraBars.Navigation.AccordionControlElement
    Private accSecondaryName As DevExpress.XtraBars.Navigation.AccordionControlElement
    Private accTertiaryName As DevExpress.XtraBars.Navigation.AccordionControlElement

    Private tblCustomFields As DataTable

    Private frmPassedIn As Form
    Private ctrlCallingControlPassedIn As phxLookupEdit


#End Region


End Class
