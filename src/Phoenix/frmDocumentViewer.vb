Imports System.Data.SqlClient
Imports System.IO

''' <summary>
''' Shows a stored patient document that is neither an image nor a PDF, read-only.
''' </summary>
Public Class frmDocumentViewer
    Inherits System.Windows.Forms.Form

    Friend WithEvents rtfDocument As New DevExpress.XtraRichEdit.RichEditControl With {.Dock = DockStyle.Fill, .ReadOnly = True}

    Public Sub New(ByVal iDocumentUID As Object, ByVal frmCalling As Form)
        Name = "frmDocumentViewer"
        Size = New Size(800, 600)
        Controls.Add(rtfDocument)
        Dim sFile As String = SavePatientDocument(iDocumentUID)
        If sFile <> "" Then
            Text = Path.GetFileName(sFile)
            ' LoadDocument reads from a path, so the document goes to a temporary file first.
            rtfDocument.LoadDocument(sFile)
        End If
    End Sub

    ''' <summary>
    ''' Writes the FILE_DATA of a PATIENT_DOCUMENTS row to a temporary file under its stored file
    ''' name and returns the path, or "" when the row or its data is missing.
    ''' </summary>
    Friend Shared Function SavePatientDocument(ByVal iDocumentUID As Object) As String
        Using cmd As New SqlCommand("SELECT FILENAME, FILE_DATA FROM PATIENT_DOCUMENTS WHERE UID=@UID", cnLocal)
            cmd.Parameters.AddWithValue("@UID", iDocumentUID)
            Try
                Using reader As SqlDataReader = cmd.ExecuteReader()
                    If reader.Read AndAlso Not IsDBNull(reader("FILE_DATA")) Then
                        Dim sFile As String = Path.Combine(Path.GetTempPath, iDocumentUID.ToString & "_" & Path.GetFileName(reader("FILENAME").ToString))
                        File.WriteAllBytes(sFile, DirectCast(reader("FILE_DATA"), Byte()))
                        Return sFile
                    End If
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Using
        Return ""
    End Function

End Class
