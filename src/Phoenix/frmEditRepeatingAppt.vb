''' <summary>
''' Asks whether an edit to a repeating appointment applies to all, future or one occurrence, stores
''' "All", "Future" or "One" in gloLookupResult, and closes with OK or Cancel.
''' </summary>
Public Class frmEditRepeatingAppt

    Private Sub frmEditRepeatingAppt_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        optAll.Checked = False
        optFuture.Checked = False
        optOne.Checked = False
        ' Disabling OK after clearing the options matters, since clearing a checked option raises
        ' a CheckedChanged handler that enables OK.
        cmdOK.Enabled = False
    End Sub

    Private Sub optAll_CheckedChanged(sender As Object, e As EventArgs) Handles optAll.CheckedChanged
        cmdOK.Enabled = True
    End Sub

    Private Sub optFuture_CheckedChanged(sender As Object, e As EventArgs) Handles optFuture.CheckedChanged
        cmdOK.Enabled = True
    End Sub

    Private Sub optOne_CheckedChanged(sender As Object, e As EventArgs) Handles optOne.CheckedChanged
        cmdOK.Enabled = True
    End Sub

    Private Sub cmdOK_Click(sender As Object, e As EventArgs) Handles cmdOK.Click
        If optAll.Checked Then
            gloLookupResult = "All"
        ElseIf optFuture.Checked Then
            gloLookupResult = "Future"
        ElseIf optOne.Checked Then
            gloLookupResult = "One"
        Else
            gloLookupResult = ""
        End If

        DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub

    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click
        ' Cancel leaves an empty result, the same value the fallback branch gives.
        gloLookupResult = ""
        DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub
End Class
