' Lets the user pick an appointment status and hands it back through the shared gloLookupResult
' variable. A caller can preselect an entry by putting its text in gloFormLoadModifier before
' showing the form. Both buttons set the result and then close the form.
Option Explicit On

Public Class frmLookupApptStatus

    Private Sub frmLookupApptStatus_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lstNewStatus.Items.Clear()
        ' A MEDISOFT type takes precedence. Otherwise a non-empty sgloPMDBName selects the second
        ' list, and the last list is used when neither applies.
        If sgloPMType = "MEDISOFT" Then
            lstNewStatus.Items.Add("Unconfirmed")
            lstNewStatus.Items.Add("Confirmed")
            lstNewStatus.Items.Add("Checked In")
            lstNewStatus.Items.Add("Missed")
            lstNewStatus.Items.Add("Cancelled")
            lstNewStatus.Items.Add("Being Seen")
            lstNewStatus.Items.Add("Checked Out")
            lstNewStatus.Items.Add("Rescheduled")
        ElseIf sgloPMDBName <> "" Then
            lstNewStatus.Items.Add("Pending")
            lstNewStatus.Items.Add("Confirmed")
            lstNewStatus.Items.Add("Waiting")
            lstNewStatus.Items.Add("Being Seen")
            lstNewStatus.Items.Add("Completed")
            lstNewStatus.Items.Add("Late")
            lstNewStatus.Items.Add("Missed")
            lstNewStatus.Items.Add("Cancelled")
            lstNewStatus.Items.Add("Rescheduled")
            lstNewStatus.Items.Add("Recall")
        Else
            lstNewStatus.Items.Add("Checked In")
            lstNewStatus.Items.Add("In Room")
            lstNewStatus.Items.Add("Complete")
            lstNewStatus.Items.Add("Cancelled")
            lstNewStatus.Items.Add("Missed")
        End If

        If gloFormLoadModifier <> "" Then
            ' The preselect works only when the text exactly matches one entry of the chosen list;
            ' otherwise nothing is selected.
            If lstNewStatus.Items.Contains(gloFormLoadModifier) Then lstNewStatus.SelectedIndex = lstNewStatus.Items.IndexOf(gloFormLoadModifier)
        End If

        Me.CenterToParent()

    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        gloLookupResult = ""
        Me.Close()
    End Sub

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        ' An empty result means no choice was made, whether OK was pressed with nothing selected
        ' or Cancel was pressed.
        If lstNewStatus.SelectedItem Is Nothing Then
            gloLookupResult = ""
        Else
            gloLookupResult = lstNewStatus.SelectedItem.ToString
        End If
        Me.Close()
    End Sub
End Class
