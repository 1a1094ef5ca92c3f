''' <summary>
''' Edits the ordered list of quick-pick values stored in the PK_OTHER table. Load fills lstQP in
''' SORT order and disables cmdOK. The add, edit, delete and move handlers change only the on-screen
''' list, and each one sets cmdOK.Enabled from the edit permission. cmdOK then replaces the whole
''' table with the list inside one transaction. Keyboard shortcuts route to the same handlers, so
''' they follow the same rules.
''' </summary>
Public Class frmQuickPickOther
    ''' <summary>
    ''' Permission flags are evaluated once per form instance, keyed by the form's type name; only
    ''' blnCanSave is read in this class.
    ''' </summary>
    Dim blnCanSave As Boolean = HasPermission(dicUserSecurity, Me.GetType().Name, PERM_EDIT)
    Dim blnCanNew As Boolean = HasPermission(dicUserSecurity, Me.GetType().Name, PERM_ADD)
    Dim blnCanDelete As Boolean = HasPermission(dicUserSecurity, Me.GetType().Name, PERM_DELETE)

    Private Sub cmdAddItem_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAdd.Click
        Dim x As Short
        Dim strUserInput As String = ""
        ' Inserting at the selected index pushes the selected item down, so the blank placeholder
        ' lands above it; with no selection it goes at the end.
        If lstQP.SelectedIndex = -1 Then
            lstQP.Items.Add("")
        Else
            lstQP.Items.Insert(lstQP.SelectedIndex, "")
        End If
        ' x stops at the first blank item, which is the placeholder unless an earlier blank entry
        ' already existed.
        For x = 0 To lstQP.Items.Count - 1
            If lstQP.Items(x).ToString = "" Then
                Exit For
            End If
        Next
        strUserInput = InputBox("Add Quickpick Value", "Add Quickpick Value", "New Value")
        ' If the user cancels or submits nothing, the blank placeholder stays in the list; saving
        ' skips blank items, so it never reaches the table.
        If strUserInput <> "" Then
            lstQP.Items(x) = strUserInput
            cmdOK.Enabled = blnCanSave
            lstQP.SelectedIndex = x
        End If
    End Sub

    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

    Private Sub cmdDeleteItem_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDelete.Click
        If lstQP.SelectedItems.Count > 0 Then
            Dim sngLoc As Short = lstQP.SelectedIndex
            lstQP.Items.RemoveAt(lstQP.SelectedIndex)
            cmdOK.Enabled = blnCanSave
            ' After removing the last item the old index is past the end, so the selection moves
            ' to the new last item, or to -1 when the list is now empty.
            If sngLoc > lstQP.Items.Count - 1 Then
                lstQP.SelectedIndex = lstQP.Items.Count - 1
            End If
        End If
    End Sub

    Private Sub cmdDown_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDown.Click
        If lstQP.SelectedItems.Count > 0 Then
            Dim sngLoc As Short = lstQP.SelectedIndex
            Dim strVal As String = lstQP.Items(sngLoc).ToString
            ' The last item cannot move down, but cmdOK is still enabled below even when nothing
            ' moved.
            If sngLoc < lstQP.Items.Count - 1 And sngLoc > -1 Then
                lstQP.Items.RemoveAt(lstQP.SelectedIndex)
                lstQP.Items.Insert(sngLoc + 1, strVal)
                lstQP.SelectedIndex = sngLoc + 1
            End If
            cmdOK.Enabled = blnCanSave

        End If

    End Sub

    ''' <summary>
    ''' The delete and the inserts share one transaction; if any of them fails, it is rolled back
    ''' and the form stays open.
    ''' </summary>
    Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click

        Dim x As Short

        ' BeginTransaction requires cnLocal to be open already; the delete and all inserts run on
        ' this one transaction.
        Dim tran As SqlClient.SqlTransaction = cnLocal.BeginTransaction()
        'first.... delete the old items
        Using cmd As New SqlClient.SqlCommand("DELETE FROM PK_OTHER", cnLocal, tran)
            Try
                cmd.ExecuteNonQuery()
            Catch ex As SqlClient.SqlException
                MsgBox(ex.Message)
                tran.Rollback()
                Exit Sub
            End Try

        End Using
        Using cmd As New SqlClient.SqlCommand
            Try
                cmd.CommandText = "INSERT INTO PK_OTHER (SORT, ITEM) VALUES (@Sort, @Item)"
                cmd.Connection = cnLocal
                cmd.Transaction = tran
                For x = 0 To lstQP.Items.Count - 1
                    If lstQP.Items(x).ToString <> "" Then
                        cmd.Parameters.Clear()
                        ' SORT takes the list index, so blanks leave gaps: "A", "", "B" save as
                        ' SORT 0 and 2, and loading ORDER BY SORT still restores A then B.
                        cmd.Parameters.AddWithValue("@Sort", x)
                        cmd.Parameters.AddWithValue("@Item", lstQP.Items(x).ToString)
                        cmd.ExecuteNonQuery()
                    End If
                Next
            Catch ex As Exception
                MsgBox(ex.Message)
                ' The rollback also undoes the earlier delete, so the table keeps its old contents
                ' and the form stays open for another try.
                tran.Rollback()
                Exit Sub
            End Try
        End Using
        tran.Commit()
        Me.Close()
    End Sub

    Private Sub cmdUP_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdUp.Click
        If lstQP.SelectedItems.Count > 0 Then
            Dim sngLoc As Short = lstQP.SelectedIndex
            Dim strVal As String = lstQP.SelectedItem.ToString
            ' The top item cannot move up; unlike cmdDown, cmdOK is enabled only when a move
            ' actually happened.
            If sngLoc > 0 Then
                lstQP.Items.RemoveAt(lstQP.SelectedIndex)
                lstQP.Items.Insert(sngLoc - 1, strVal)
                lstQP.SelectedIndex = sngLoc - 1
                cmdOK.Enabled = blnCanSave
            End If
        End If
    End Sub
    Private Sub frmQuickPickOther_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Select Case e.KeyCode
            Case Keys.Escape
                cmdCancel_Click(sender, e)
            Case Keys.F2
                ' F2 saves only when the button itself could be clicked, so the permission and
                ' change checks still apply.
                If cmdOK.Enabled = True Then
                    cmdOK_Click(sender, e)
                End If
            Case Keys.Insert
                cmdAddItem_Click(sender, e)

        End Select
    End Sub

    Private Sub frmQPEditor_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        lstQP.Items.Clear()
        ' Only the Item column is read; if an error occurs, the message is shown and the list
        ' keeps whatever rows were read before it.
        Using cmd As New SqlClient.SqlCommand("SELECT * FROM PK_OTHER ORDER BY SORT", cnLocal)
            Try
                Using sdr1 As SqlClient.SqlDataReader = cmd.ExecuteReader
                    While sdr1.Read
                        lstQP.Items.Add(sdr1("Item").ToString)
                    End While
                    sdr1.Close()
                End Using

            Catch ex As SqlClient.SqlException
                MsgBox(ex.Message)
            End Try
        End Using

        ' Right after load the list matches the table, so there is nothing to save yet.
        cmdOK.Enabled = False
    End Sub

    Private Sub lstQP_DoubleClick(sender As Object, e As EventArgs) Handles lstQP.DoubleClick
        Dim strUserInput As String = ""
        With lstQP
            If .SelectedItems.Count > 0 Then
                strUserInput = InputBox("Edit Quickpick Value", "Edit Quickpick Value", .Items(.SelectedIndex).ToString)
                ' An empty result, including a cancel, keeps the old value, yet cmdOK is still
                ' enabled.
                If strUserInput <> "" Then
                    lstQP.Items(.SelectedIndex) = strUserInput
                End If
                cmdOK.Enabled = blnCanSave
            End If
        End With
    End Sub

    ''' <summary>
    ''' Same steps as the double-click handler, for users who prefer the button.
    ''' </summary>
    Private Sub cmdEdit_Click(sender As Object, e As EventArgs) Handles cmdEdit.Click
        Dim strUserInput As String = ""
        With lstQP
            If .SelectedItems.Count > 0 Then
                strUserInput = InputBox("Edit Quickpick Value", "Edit Quickpick Value", .Items(.SelectedIndex).ToString)
                If strUserInput <> "" Then
                    lstQP.Items(.SelectedIndex) = strUserInput
                End If
                cmdOK.Enabled = blnCanSave
            End If
        End With
    End Sub


End Class
