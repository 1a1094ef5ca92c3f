' Builds and tears down the preferences form, and sets its edit, add and delete permission flags
' once per instance from the user security dictionary, keyed by the form's runtime type name.
Imports DevExpress.XtraEditors
Imports DevExpress.Utils
Imports DevExpress.Utils.Menu
Imports DevExpress.XtraEditors.Filtering
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraReports.UI
Imports PHX.APPLICATION.Code_Behind.Administration
Imports PHX.APPLICATION.ReportUserControls
Imports PHX.APPLICATION_UI
Imports PHX.APPLICATION.Forms_Utility_Functions
Partial Public Class frmPreferences
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Private iRowToRemove As Integer = -1
    ''' <summary>
    ''' Field initializers run before the constructor body, so these flags are already set when
    ''' InitializeComponent executes.
    ''' </summary>
    Private blnCanSave As Boolean = HasPermission(dicUserSecurity, Me.GetType().Name, PERM_EDIT)
    Private blnCanNew As Boolean = HasPermission(dicUserSecurity, Me.GetType().Name, PERM_ADD)
    Private blnCanDelete As Boolean = HasPermission(dicUserSecurity, Me.GetType().Name, PERM_DELETE)

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Kept in Finally so the base form's cleanup still happens if disposing the component
            ' container throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
