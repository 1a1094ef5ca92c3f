Imports System.IO

''' <summary>
''' A stored PDF document: the link opens it in the system's PDF program.
''' </summary>
Public Class frmPDFViewer
    Inherits System.Windows.Forms.Form

    ' Sized to its text at the top left: Mono's LinkLabel draws no text when it fills the form centred.
    Friend WithEvents lnkFile As New LinkLabel With {.AutoSize = True, .Location = New Point(20, 20)}
    Private sFile As String = ""

    Public Sub New()
        Name = "frmPDFViewer"
        Size = New Size(500, 200)
        Controls.Add(lnkFile)
    End Sub

    Public Sub InitializeValues(ByVal iDocumentUID As Object)
        sFile = frmDocumentViewer.SavePatientDocument(iDocumentUID)
        lnkFile.Text = If(sFile = "", "No document stored", Path.GetFileName(sFile))
    End Sub

    Private Sub lnkFile_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkFile.LinkClicked
        If sFile <> "" Then Process.Start(New ProcessStartInfo(sFile) With {.UseShellExecute = True})
    End Sub

End Class
