Imports System.IO

''' <summary>
''' Shows a stored image document, scaled to the window.
''' </summary>
Public Class frmImageViewer
    Inherits System.Windows.Forms.Form

    Friend WithEvents picImage As New PictureBox With {.Dock = DockStyle.Fill, .SizeMode = PictureBoxSizeMode.Zoom}

    Public Sub New()
        Name = "frmImageViewer"
        Size = New Size(800, 600)
        Controls.Add(picImage)
    End Sub

    ''' <summary>
    ''' Loads the image of a document row and shows the form; sSource names whose documents hold
    ''' it (callers pass "Patient").
    ''' </summary>
    Public Sub LoadImage(ByVal iDocumentUID As Object, ByVal sSource As String)
        Dim sFile As String = frmDocumentViewer.SavePatientDocument(iDocumentUID)
        If sFile = "" Then Exit Sub
        Try
            picImage.Image = Image.FromStream(New MemoryStream(File.ReadAllBytes(sFile)))
        Catch ex As Exception
            MsgBox(ex.Message)
            Exit Sub
        End Try
        Text = sSource & " Image: " & Path.GetFileName(sFile)
        If Not Visible Then MdiParent = frmMain2
        Show()
        BringToFront()
    End Sub

End Class
