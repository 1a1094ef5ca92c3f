''' <summary>
''' Shows a grid of active users who have a USER_SECURITY entry, each with an unticked checkbox that
''' the user can tick one by one or all at once through the menu. OK joins the ticked QCODEs with
''' "|", stores them in gloLookupResult and closes with DialogResult.OK. Cancel, or OK with nothing
''' ticked, closes with DialogResult.Cancel and leaves gloLookupResult unchanged.
''' </summary>
Public Class frmSelectUsers

    Private Sub frmSelectUsers_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load

        Me.flxUsers.Rows.Clear()

        Dim newRow As DataGridViewRow

        ' cnLocal must already be open. On any error, only the message is shown, and rows read
        ' before the failure stay in the grid.
        Using cmd As New SqlClient.SqlCommand("SELECT QCODE, FULL_NAME, LAST_NAME, FIRST_NAME FROM PHX_SHARED.DBO.USERS WHERE (INACTIVE IS NULL OR Inactive <> 1) AND UID IN (SELECT USER_UID FROM USER_SECURITY) ORDER BY QCODE", cnLocal)
            Try
                Using rdr As SqlClient.SqlDataReader = cmd.ExecuteReader
                    Do While rdr.Read

                        newRow = New DataGridViewRow
                        newRow.CreateCells(Me.flxUsers)

                        newRow.Cells(Me.colSelect.Index).Value = False

                        newRow.Cells(Me.colFirstName.Index).Value = rdr.Item("FIRST_NAME").ToString
                        newRow.Cells(Me.colLastName.Index).Value = rdr.Item("LAST_NAME").ToString
                        newRow.Cells(Me.colFullName.Index).Value = rdr.Item("FULL_NAME").ToString
                        newRow.Cells(Me.colQCode.Index).Value = rdr.Item("QCODE").ToString
                        Me.flxUsers.Rows.AddRange(New DataGridViewRow() {newRow})

                    Loop
                End Using

            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Using


    End Sub

    Private Sub cmdCancel_Click(sender As System.Object, e As System.EventArgs) Handles cmdCancel.Click

        DialogResult = DialogResult.Cancel
        Me.Close()

    End Sub

    Private Sub cmdOK_Click(sender As System.Object, e As System.EventArgs) Handles cmdOK.Click

        Dim strLookupResult As String = ""

        For Each row As DataGridViewRow In Me.flxUsers.Rows
            ' EditedFormattedValue also counts a checkbox tick that is still being edited and not
            ' yet committed to Value.
            If row.Cells(Me.colSelect.Index).EditedFormattedValue = True Then
                ' Every code gets a leading "|", so ticking A and B builds "|A|B".
                strLookupResult = strLookupResult & "|" & row.Cells(Me.colQCode.Index).Value
            End If
        Next

        If strLookupResult = "" Then
            DialogResult = DialogResult.Cancel
            Me.Close()
        Else


            ' Removes the first "|", turning "|A|B" into "A|B".
            strLookupResult = strLookupResult.Substring(1)
            gloLookupResult = strLookupResult

            DialogResult = DialogResult.OK
            Me.Close()
        End If

    End Sub

    Private Sub mnuSelectAll_Click(sender As System.Object, e As System.EventArgs) Handles mnuSelectAll.Click
        For Each row As DataGridViewRow In Me.flxUsers.Rows
            row.Cells(Me.colSelect.Index).Value = True
        Next
    End Sub

    Private Sub mnuSelectNone_Click(sender As System.Object, e As System.EventArgs) Handles mnuSelectNone.Click
        For Each row As DataGridViewRow In Me.flxUsers.Rows
            row.Cells(Me.colSelect.Index).Value = False
        Next
    End Sub

End Class
