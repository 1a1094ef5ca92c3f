''' <summary>
''' Asks the user how to resolve a value that already exists during an import, using two shared
''' globals as its input and output. On load it splits gloLookupFile on "|"; with three or more
''' parts it names the table, field and value, otherwise it shows the whole string. Each button
''' stores CANCEL, OVERWRITE or SKIP in gloLookupResult, with ALWAYS appended to the last two when
''' the remember box is checked, and then closes, so the caller reads the answer once ShowDialog
''' returns.
''' </summary>
Public Class frmImportMessagebox

    Private Sub frmImportMessagebox_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load

        Dim strLookupArr() As String
        strLookupArr = gloLookupFile.Split("|"c)
        If UBound(strLookupArr) > 1 Then
            lblAsk.Text = "The " & strLookupArr(0) & " table already has a field " & strLookupArr(1) & " containing the value " & strLookupArr(2) & ". How would you like Therapy Reports Pro to handle this?"
        Else
            lblAsk.Text = "There was a conflict found with " & gloLookupFile & ". How would you like Therapy Reports Pro to handle this?"
        End If

    End Sub

    Private Sub cmdCancel_Click(sender As System.Object, e As System.EventArgs) Handles cmdCancel.Click
        gloLookupResult = "CANCEL"
        Me.Close()
    End Sub

    Private Sub cmdOverwrite_Click(sender As System.Object, e As System.EventArgs) Handles cmdOverwrite.Click
        gloLookupResult = "OVERWRITE"
        If ckRemember.Checked = True Then gloLookupResult &= "ALWAYS"
        Me.Close()
    End Sub

    Private Sub cmdSkip_Click(sender As System.Object, e As System.EventArgs) Handles cmdSkip.Click
        gloLookupResult = "SKIP"
        If ckRemember.Checked = True Then gloLookupResult &= "ALWAYS"
        Me.Close()
    End Sub
End Class
