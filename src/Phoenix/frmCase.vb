Imports System.Data.SqlClient

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCase
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer

    Friend WithEvents lciCaseSecSubscriberGuarantor As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciCaseSecAutoBill As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciCaseSecPlan As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciCaseSecID As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciCaseSecGroupName As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciAcceptAssignment1 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciCaseSecSubscriberIs As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciCaseSecSubscriberPatient As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciMSPReason As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents txtQCode As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lciQCode As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents tabsDxAndDates As DevExpress.XtraLayout.TabbedControlGroup
    Friend WithEvents lcgDxCodes As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents lciDxCodes As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lcgTabAuthorizations As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents lcgAuthorizations As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents lciSplitAuths As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lcgTabCaseDates As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents lcgCaseDates As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents lciCaseClaimDates As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents tabsAssociations As DevExpress.XtraLayout.TabbedControlGroup
    Friend WithEvents lcgAssociations As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents lciAttorney As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciReferringProvider As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciSupervisingProvider As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciPCP As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciOperatingProvider As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciPurchasedSvcProvider As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciOrderingProvider As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciCaseEmployer As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciDefaultProvider As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciFacility As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lcgTabDxCodes As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents lcgCommonItems As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents EmptySpaceItem1 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents cmdCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LayoutControlItem2 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents EmptySpaceItem2 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents txtCaseTertiaryInsName As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lciCaseTertiaryInsName As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents txtCaseSecondaryInsuranceName As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lciCaseSecondaryInsuranceName As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents txtCasePrimaryInsuranceName As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lciCasePrimaryInsuranceName As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents dtpCaseExpirationDate As DevExpress.XtraEditors.DateEdit
    Friend WithEvents lciCaseExpirationDate As DevExpress.XtraLayout.LayoutControlItem

#Region " Member Vars "
    ''' <summary>
    ''' This collection is Nothing until it is created. An editor only uses it as suggestions when
    ''' that editor's AutoCompleteSource is CustomSource.
    ''' </summary>
    Private acsDXCodes As AutoCompleteStringCollection
    Private lstDxDescriptions As List(Of String)
    ' True case informaiton (top-level) vars.
    Private iUID As Integer
    ''' <summary>
    ''' An Integer field starts at 0 until it is assigned.
    ''' </summary>
    Private iPTID As Integer
    Private lstDateTypes As List(Of String)
    Private lstDateQualifers As List(Of String)
    ' Authorization information vars.
    ' Database adapters
    Private tblCase As DataTable
    ''' <summary>
    ''' The builder generates this adapter's insert, update and delete commands from its
    ''' SelectCommand. The select must read from one table and return its primary key or a unique
    ''' column. Otherwise Update throws InvalidOperationException for the commands it cannot build.
    ''' </summary>
    Private daCase As SqlDataAdapter
    Private tblInsTypes As DataTable
    Private tblMSPReasons As DataTable
    Private tblInsurance As DataTable
    Private tblAddress As DataTable
    Private tblPatLookup As DataTable
    Private tblGuarantorLookup As DataTable
    Private tblARStatusLookup As DataTable
    Private tblProvider As DataTable
    ''' <summary>
    ''' A DataView shows the rows of its DataTable without holding rows of its own. Edits made
    ''' through the view change the table itself.
    ''' </summary>
    Private dvAddressAttorney As DataView
    Private dvAddressReferring As DataView
    Private dvAddressFacility As DataView
    Private dvAddressEmployer As DataView
    Private tblCustomFields As DataTable

    ' Authorization definitions - each case can only have one authorization at a time, but may have many over the duration of the case.  As such, only one auth
    ' is kept active at a time.  This is a convenience thing more than anything.  Most case information is hard-coded in here - like when a particular event
    ' occured on (or will occur), code, note, etc.  Some others are reference pointers to appropriate places in the layout form.
    ' straight coded information

    ' Used to access the calling form, for easier UI updation based on an insurance type change.
    Private frmPassedIn As Form

    ' Used to track potential Insurance Q codes for browsing to auto-select the appropriate one, when an Insurance is selected in the form.

#End Region
#Region " Properties "

    ''' <summary>
    ''' The commands are generated from daCase's SelectCommand. If that command's text is changed
    ''' after the builder exists, call RefreshSchema, or the builder keeps the old generated
    ''' commands.
    ''' </summary>
    Private cmbCase As SqlCommandBuilder

    ''' <summary>
    ''' This is Nothing until a caller supplies it. Calling Invoke on Nothing throws
    ''' NullReferenceException, so use ?.Invoke or check it first.
    ''' </summary>
    Private procOnSaved As Action(Of Integer)
#End Region

End Class
