''' <summary>
''' Lists the SQL Server instances found on the network and lets the user pick one. Load shows the
''' searching panel and starts a timer, whose single tick runs the scan, fills the list and swaps in
''' the choice panel. OK returns the chosen name in gloLookupResult, and Cancel returns an empty
''' string.
''' </summary>
Public Class frmFindSQLInstances
    Private Sub frmFindSQLInstances_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Panels are swapped by parking one off screen at -1333 and the other at 6; the tick
        ' reverses this.
        pnlChoose.Left = -1333
        pnlSearching.Left = 6
        cmdOK.Enabled = False

        tmrLookForInstances.Enabled = True
    End Sub

    Private Sub cmdOK_Click(sender As Object, e As EventArgs) Handles cmdOK.Click
        gloLookupResult = ""
        If lstInstancesFound.SelectedItems.Count > 0 Then
            ' The placeholder text is never returned as an instance.
            If lstInstancesFound.SelectedItems(0).ToString <> "Searching for SQL Instances" Then gloLookupResult = lstInstancesFound.SelectedItems(0).ToString
        End If

        DialogResult = Windows.Forms.DialogResult.OK
        Close()
    End Sub

    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click
        gloLookupResult = ""

        DialogResult = Windows.Forms.DialogResult.Cancel
        Close()
    End Sub

    Private Sub tmrLookForInstances_Tick(sender As Object, e As EventArgs) Handles tmrLookForInstances.Tick
        Dim tblInstances As DataTable
        Dim I As Integer

        ' Disabled first so the scan runs once.
        tmrLookForInstances.Enabled = False
        tblInstances = Nothing

        tblInstances = System.Data.Sql.SqlDataSourceEnumerator.Instance.GetDataSources()

        lstInstancesFound.Items.Clear()

        For I = 0 To tblInstances.Rows.Count - 1
            ' Item(1) is the instance name: blank means a default instance, listed as the server
            ' alone. For example, server SRV1 with instance SQLEXPRESS becomes "SRV1\SQLEXPRESS".
            If IsDBNull(tblInstances.Rows(I).Item(1)) OrElse tblInstances.Rows(I).Item(1).ToString = "" Then
                lstInstancesFound.Items.Add(tblInstances.Rows(I).Item(0).ToString)
            Else
                lstInstancesFound.Items.Add(tblInstances.Rows(I).Item(0) & "\" & tblInstances.Rows(I).Item(1))
            End If
        Next I

        pnlChoose.Left = 6
        pnlSearching.Left = -1333

        cmdOK.Enabled = True
    End Sub
End Class
