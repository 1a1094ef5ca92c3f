' Builds the security center form, keeping the passed user name, and on load fills the site
' security policy, users and practices, then collapses the users splitter and picks the opening
' tabs while the loading flag is set.
Imports System.Net.Http.Headers
Imports System.Net.Mail
Imports System.Drawing.Imaging

Partial Public Class frmSecurityCenter
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Starts True, so the flag is already set before Load runs.
    ''' </summary>
    Private blnLoading As Boolean = True
    Private iUserUID As Integer = -1

    Private sPW As String = ""
    Private sCurrentUser As String = ""

    Public Sub New(Optional ByVal sSAUserName As String = "", Optional ByVal frmCalling As Form = Nothing)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' An empty string is stored when no name is passed.
        sCurrentUser = sSAUserName
        ' Add any initialization after the InitializeComponent() call.

    End Sub


    Private Sub frmSecurityCenter_Load(sender As Object, e As EventArgs) Handles Me.Load

        blnLoading = True
        LoadSiteSecurityPolicy()
        LoadUsers()
        LoadPractices()

        splitUsers.Collapsed = True


        tabsTop.SelectedTabPage = lcgPasswordPolicy
        tabsUserDetails.SelectedTabPage = lcgTabUserDtls
        ' Cleared only after the tab selections, so those selections also run while loading is
        ' flagged.
        blnLoading = False

    End Sub

End Class
