''' <summary>
''' Form whose OK and Cancel click handlers both just close it, taking no other action.
''' </summary>
Public Class frmVisitLayoutEditorDetails

    Private Sub cmdOK_Click(sender As Object, e As EventArgs) Handles cmdOK.Click
        Me.Close()
    End Sub

    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub
End Class
