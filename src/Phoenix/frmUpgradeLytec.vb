' Partial form class that declares the upgrade screen's text boxes, link labels and check box, and
' adds a practice table, a Boolean flag and a character-list constant; the constructor builds the
' controls and Dispose releases them.
Imports DevExpress.CodeParser
Imports DevExpress.Data.Filtering.Helpers
Imports DevExpress.Utils
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmUpgradeLytec
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label2 As Label
    Friend WithEvents txtLytecDBName As TextBox
    Friend WithEvents txtPhxDBName As TextBox
    Friend WithEvents llIDExceptions As LinkLabel
    Friend WithEvents ckIDExceptions As CheckBox
    Friend WithEvents llRecalcBalances As LinkLabel

    Private tblLytecPractices As DataTable
    Private blnUpdatingText As Boolean = False
    ''' <summary>
    ''' Lists the 26 ASCII letters in upper and lower case, the ten digits and the underscore.
    ''' </summary>
    Private Const strAllowed As String = "ABCDEFGHIJKLMNOPQRSTUVWXYZabcdefghijklmnopqrstuvwxyz0123456789_"

    ''' <summary>
    ''' InitializeComponent runs first, so the controls exist before anything else touches them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally ensures the base form is disposed even if releasing the components throws.
        Try
            ' Components are released only on an explicit Dispose, never from the finalizer path.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
