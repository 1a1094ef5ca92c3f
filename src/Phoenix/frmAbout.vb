''' <summary>
''' Shows the program's name, version and copyright from its assembly information.
''' </summary>
Public Class frmAbout
    Inherits System.Windows.Forms.Form

    Friend WithEvents lblInfo As New Label With {.Dock = DockStyle.Fill, .TextAlign = ContentAlignment.MiddleCenter}
    Friend WithEvents cmdOK As New Button With {.Text = "OK", .Dock = DockStyle.Bottom}

    Public Sub New()
        Name = "frmAbout"
        Text = "About"
        FormBorderStyle = FormBorderStyle.FixedDialog
        StartPosition = FormStartPosition.CenterScreen
        Size = New Size(360, 200)
        Controls.Add(lblInfo)
        Controls.Add(cmdOK)
        ' Pressing Enter clicks cmdOK, which closes the dialog.
        AcceptButton = cmdOK
    End Sub

    Private Sub frmAbout_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        With My.Application.Info
            lblInfo.Text = .ProductName & vbCrLf & "Version " & .Version.ToString & vbCrLf & .Copyright
        End With
    End Sub

    Private Sub cmdOK_Click(sender As Object, e As EventArgs) Handles cmdOK.Click
        Me.Close()
    End Sub

End Class
