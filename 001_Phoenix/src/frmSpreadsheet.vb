Imports System.IO

''' <summary>
''' A workbook exported from a grid (xlsx): the link opens it in the system's spreadsheet program.
''' </summary>
Public Class frmSpreadsheet
    Inherits System.Windows.Forms.Form

    Friend WithEvents lnkFile As New LinkLabel With {.Dock = DockStyle.Fill, .TextAlign = ContentAlignment.MiddleCenter, .Text = "No workbook"}
    Private sFile As String = ""

    Public Sub New(ByVal stmData As Stream, ByVal frmCalling As Form)
        Name = "frmSpreadsheet"
        Text = "Spreadsheet"
        Size = New Size(500, 200)
        Controls.Add(lnkFile)
        ' Callers dispose the stream right after Show, so it is copied out here.
        If stmData IsNot Nothing Then
            sFile = Path.Combine(Path.GetTempPath, Guid.NewGuid.ToString("N") & ".xlsx")
            Using fs As New FileStream(sFile, FileMode.Create)
                stmData.CopyTo(fs)
            End Using
            lnkFile.Text = Path.GetFileName(sFile)
        End If
    End Sub

    Private Sub lnkFile_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkFile.LinkClicked
        If sFile <> "" Then Process.Start(New ProcessStartInfo(sFile) With {.UseShellExecute = True})
    End Sub

End Class
