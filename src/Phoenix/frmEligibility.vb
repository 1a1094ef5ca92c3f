' Declares the controls and state fields of an eligibility-checking form. It is a WinForms Form
' declared Partial, so these members join any other declaration of the same class into one type.
' DevExpress LayoutControlItems wrap the editors, and LayoutControlGroups and a TabbedControlGroup
' arrange them. The controls fall into a new-insurance entry section, an existing-patient section
' and several result tabs. Class-level DataTables, a provider ID list, a date, a mode string and a
' form reference hold state for the life of the form instance.
Imports System.ComponentModel
Imports DevExpress.Data.Filtering
Imports DevExpress.Utils
Imports DevExpress.Utils.Frames
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraEditors.ViewInfo
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraLayout

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frmEligibility
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' Each LayoutControlItem hosts exactly one control and supplies its caption, size and position
    ''' inside the layout.
    ''' </summary>
    Friend WithEvents lciNewInsPatientDOB As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciNewInsPatientGender As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciNewInsPatientLastName As DevExpress.XtraLayout.LayoutControlItem
    ''' <summary>
    ''' WithEvents lets methods attach to these controls' events through Handles clauses, and Friend
    ''' exposes them to the rest of the assembly.
    ''' </summary>
    Friend WithEvents txtNewInsuranceSubscriberID As DevExpress.XtraEditors.TextEdit
    Friend WithEvents cmdNewInsuranceClearFields As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdNewInsCheckNow As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents lciNewInsPatientID As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciNewInsuranceClearFields As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciNewInsuranceCheckNow As DevExpress.XtraLayout.LayoutControlItem
    ''' <summary>
    ''' A SearchLookUpEdit shows its choices in a popup grid with a search box rather than a plain
    ''' dropdown list.
    ''' </summary>
    Friend WithEvents sluExistingPatientQCode As DevExpress.XtraEditors.SearchLookUpEdit
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents lciExistingPatient As DevExpress.XtraLayout.LayoutControlItem
    ''' <summary>
    ''' An EmptySpaceItem only takes up unused room so the surrounding items keep their intended
    ''' size and alignment.
    ''' </summary>
    Friend WithEvents EmptySpaceItem1 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents txtExistingPatientPayerName As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtExistingPatientPayerID As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtExistingPatientLastName As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtExistingPatientFirstName As DevExpress.XtraEditors.TextEdit
    ''' <summary>
    ''' The gender ComboBoxEdit and the birth-date DateEdit restrict input to a list choice and a
    ''' parsed date rather than free text.
    ''' </summary>
    Friend WithEvents cboExistingPatientGender As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents dtpExistingPatientDOB As DevExpress.XtraEditors.DateEdit
    Friend WithEvents txtExistingPatientSubscriberID As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lciExistingPatientPayerName As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciExistingPatientPayerID As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciExistingPatientLastName As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciExistingPatientFirstName As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciExistingPatientGender As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciExistingPatientDOB As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciExistingPatientSubscriberID As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents cmdExistingPatientClearFields As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdExistingPatientCheckNow As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents lciExistingPatientClearFields As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciExistingPatientCheckNow As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lci271 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciRefresh270 As DevExpress.XtraLayout.LayoutControlItem
    ''' <summary>
    ''' A TabbedControlGroup shows its child LayoutControlGroups as tabs, with only one tab's
    ''' contents visible at a time.
    ''' </summary>
    Friend WithEvents tabbedControlGroupResults As DevExpress.XtraLayout.TabbedControlGroup
    Friend WithEvents lcg270 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents lci270 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlGroup3 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents lcgHTMLReport As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents lciRTFResults As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents txtNewPatientMiddle As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lciPatientMiddle As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents txtNewInsuranceMiddle As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lciNewInsPatientMiddle As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents txtExistingPatientMiddle As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lciExistingPatientMiddle As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lcgCheck As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents OpenFileDialog1 As OpenFileDialog
    ''' <summary>
    ''' RichEditControl renders formatted document content, so returned results can be shown with
    ''' formatting rather than as raw text.
    ''' </summary>
    Friend WithEvents rtfReturnedHTML As DevExpress.XtraRichEdit.RichEditControl
    Friend WithEvents lcgReturnedHTML As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents lciReturnedHTML As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lcgByCoverage As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents rtbByCoverage As DevExpress.XtraRichEdit.RichEditControl
    Friend WithEvents lciRTBByCoverage As DevExpress.XtraLayout.LayoutControlItem
    ''' <summary>
    ''' phxLookupEdit is a type from this program, not from DevExpress.
    ''' </summary>
    Friend WithEvents lupInsurance As phxLookupEdit
    Friend WithEvents lciNPInsuranceCompany As DevExpress.XtraLayout.LayoutControlItem

    ''' <summary>
    ''' These DataTables are created empty by nothing here, so they stay Nothing until assigned and
    ''' must be checked or filled before use.
    ''' </summary>
    Private tblIns As DataTable
    Private tblPatients As DataTable

    Private tblEligibilityHeader As DataTable
    Private tblEligibilityDetail As DataTable

    ''' <summary>
    ''' At class level Dim declares a Private field, the same access as the Private fields above,
    ''' and this list is Nothing until assigned.
    ''' </summary>
    Dim lstProviderUIDs As List(Of Integer)

    ''' <summary>
    ''' DateTime is a value type, so this field starts at DateTime.MinValue instead of Nothing.
    ''' </summary>
    Dim dtpDOB As DateTime

    Dim sSelectedMode As String

    ''' <summary>
    ''' Holds a reference to another Form and is Nothing until assigned.
    ''' </summary>
    Dim frmPassedInForm As Form

End Class
