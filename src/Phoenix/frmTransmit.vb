' Designer-side part of a Windows Forms window: Dispose frees the designer component container
' before the base form, and the fields hold layout items, a passed-in form and task UID, several
' UID lists, task, result and FTP connection tables, a busy flag and image index constants.
Imports DevExpress.XtraLayout
Imports DevExpress.XtraLayout.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Repository
Imports System.Runtime.InteropServices
Imports Rebex.Net
Imports Rebex.IO
Imports System.ComponentModel

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmTransmit
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Components are released only on explicit disposal, and only when the container
            ' exists.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Placed in Finally so the base form is disposed even if disposing the container
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents lciShowTasksOfType As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lcgStatus As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents lciStatus As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lcgEDIConnection As DevExpress.XtraLayout.LayoutControlGroup

    Private frmPassedIn As Form

    Private iPassedInTaskUID As Integer

    Private lstEDIUIDs As List(Of Integer)
    Private tblFTPConnectionInfo As DataTable
    Private blnFTPBusy As Boolean

    Private lstUserUIDs As List(Of Integer)


    ''' <summary>
    ''' These image index constants are declared apart from the icon index constants below.
    ''' </summary>
    Const UpFolderImageIndex As Integer = 0
    Const FolderLinkImageIndex As Integer = 1
    Const SymlinkImageIndex As Integer = 2

    Const conFileIcon As Integer = 0
    Const conFolderIcon As Integer = 1
    Const conSymlinkIcon As Integer = 1

    Private tblTasks As DataTable
    Private tblResults As DataTable
    Private lstTaskUIDs As List(Of Integer)
End Class
