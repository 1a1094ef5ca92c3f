''' <summary>
''' On load, labels the form with the configured practice-management system and runs that system's
''' patient refresh.
''' </summary>
Public Class frmRefreshAllPatients
    Private Sub frmRefreshAllPatients_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        If sgloPMType = "MEDISOFT" And sgloPMPath <> "" Then
            lblPM.Text = "Medisoft"
            RefreshMedisoftPatients()
        ElseIf sgloPMDBName <> "" Then
            lblPM.Text = "Lytec"
            RefreshLytecPatients()
        End If

    End Sub

    Public Sub RefreshMedisoftPatients()

    End Sub

    Public Sub RefreshLytecPatients()

    End Sub

End Class
