Partial Public Class frmBackup
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer
    Private sInvalidFileNameCharacters As String = "\/:*?<>| "
    Private iCurrentTab As Integer = -1
    Private blnCancel As Boolean = False
    Private blnScheduledTaskChanged As Boolean = False

    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Skipped when called from the finalizer.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' In Finally so the base form is released even if disposing the components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
