' Builds the ribbon form through the designer's InitializeComponent, holds form-level flags plus
' one SFTP and one FTP client, and frees designer components on disposal.
Partial Public Class frmMain2
    Inherits DevExpress.XtraBars.Ribbon.RibbonForm

    'Required by the Windows Form Designer

    Private blnMoveReminderUP As Boolean = False
    Private blnInAPractice As Boolean = False
    Private blnLoadingValues As Boolean = False

    ''' <summary>
    ''' Both clients are created with the form instance, before InitializeComponent runs.
    ''' </summary>
    Private sftpClient As New Rebex.Net.Sftp
    Private ftpClient As New Rebex.Net.Ftp

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finalizer calls (disposing False) skip the components and go straight to the base class.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

End Class
