''' <summary>
''' A modal date picker that shares its value through gloDate. On load it preselects gloDate when
''' that holds a date and centers on its parent. OK (or F2) copies the calendar's selection start
''' into gloDate and closes with DialogResult.OK. Cancel (or Escape) closes with DialogResult.Cancel
''' and leaves gloDate unchanged.
''' </summary>
Public Class frmCalendar

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click

        Me.DialogResult = DialogResult.Cancel
        Me.Close()

    End Sub

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click

        Me.DialogResult = DialogResult.OK
        gloDate = cal.SelectionStart
        Me.Close()

    End Sub

    Private Sub frmCalendar_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown

        If e.KeyCode = Keys.F2 Then
            cmdOK_Click(sender, e)
        ElseIf e.KeyCode = Keys.Escape Then
            cmdCancel_Click(sender, e)
        End If

    End Sub

    Private Sub frmCalendar_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        If gloDate <> Nothing Then
            cal.SelectionStart = gloDate
        End If
        Me.CenterToParent()

    End Sub

End Class
