' Holds the shared state of the ERA auto-post form: repository editors for grid cells, hover and
' search tracking, current payer and claim values, and a per-key post summary dictionary. The
' constructor builds the designer controls, and Dispose releases the designer's component
' container before the base form cleans up.
Imports System.Data.Odbc
Imports DevExpress.Utils
Imports DevExpress.Utils.Extensions
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Popup
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Views.Base
Imports Microsoft.Win32.TaskScheduler
Imports Rebex.Mail
Imports Rebex.Mail.Mapi
Imports Rebex.Mail.Smtp

Partial Public Class frmERAAutoPost
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Private repoReadOnlyText As New RepositoryItemTextEdit
    Private rilupTransactionCode As New RepositoryItemLookUpEdit

#Region "Declarations"

    Dim blnLoading As Boolean = False
    Private _lastHoveredRow As Integer = -2
    Private _lastHoveredCol As String = ""
    ' Declare variables and constants
    Dim iERAUID As Integer = -1
    Dim sCheckNumber As String = ""
    Dim sPayType As String = ""
    Dim sPayerID As String = ""
    Dim sPayerName As String = ""
    Dim sPayerAddress As String = ""
    Dim sPayerZip As String = ""
    Dim sCLP01 As String = ""
    Dim sCLP02 As String = ""
    Dim sClaimStatus As String = ""
    Dim dClmCharges As Decimal = 0
    Dim dClmPayments As Decimal = 0
    Dim sPtFirstName As String = ""
    Dim sPtLastName As String = ""
    Dim sPtMiddleName As String = ""
    Dim sSubscriberLastName As String = ""
    Dim sSubscriberFirstName As String = ""
    Dim sSubscriberMiddleName As String = ""
    Dim sSubscriberID As String = ""
    Dim sXOver As String = ""
    Dim lupBillCat1, lupBillCat2 As New RepositoryItemLookUpEdit
    Dim cboNewStatus As New RepositoryItemComboBox
    ' Current search text
    Private _currentSearchText As String = ""
    ''' <summary>
    ''' Keyed by integer and created empty with each form instance.
    ''' </summary>
    Dim dictPostSummary As New Dictionary(Of Integer, ERAPostSummary)
    Private _firstActivation As Boolean = True
    Private sProgressText As String = ""
#End Region

    ''' <summary>
    ''' VB field initializers run before this body, so the repository items already exist when
    ''' InitializeComponent runs.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally guarantees the base form disposes even if releasing components throws.
        Try
            ' Components are released only on explicit disposal, and only when the designer
            ' created a container.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
