''' <summary>
''' Keeps the PK_UNITS quick-pick list in the lstQP list box, where the user edits it, and saves the
''' list back to the table. Loading reads the rows in SORT order. The add, edit, delete and move
''' handlers change only the list box, and each edit turns cmdOK on when blnCanSave allows. Saving
''' deletes every row and reinserts the list inside one transaction, so the table ends up as an
''' exact copy of the list. The cmdOK.Enabled flag shows that there are unsaved edits, and the F2
''' key checks it too.
''' </summary>
Friend Class frmQuickPickUnits

    ''' <summary>
    ''' Permissions are read once, when the form is created; the fields are set before
    ''' InitializeComponent assigns Me.Name, so the type name is used.
    ''' </summary>
    Private blnCanSave As Boolean = modSecurityToken.HasPermission(dicUserSecurity, Me.GetType().Name, PERM_EDIT)
    Private blnCanNew As Boolean = modSecurityToken.HasPermission(dicUserSecurity, Me.GetType().Name, PERM_ADD)
    Private blnCanDelete As Boolean = modSecurityToken.HasPermission(dicUserSecurity, Me.GetType().Name, PERM_DELETE)


    Private Sub cmdAddItem_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAdd.Click
        Dim lngCounter As Short

        Dim strResponse As String = ""

        ' A blank placeholder goes at the end when nothing is selected, or just above the selected
        ' item otherwise. The loop below then finds the placeholder's position.
        If lstQP.SelectedIndex = -1 Then
            lstQP.Items.Add("")
        Else
            lstQP.Items.Insert(lstQP.SelectedIndex, "")
        End If

        ' This stops at the first empty item. If the list holds no other blank, that is the
        ' placeholder just added, so lngCounter ends up as its index.
        For lngCounter = 0 To lstQP.Items.Count - 1

            If lstQP.Items(lngCounter).ToString = "" Then Exit For

        Next lngCounter

        strResponse = InputBox("Add Quickpick Value", "Add Quickpick Value", "New Value")

        ' If the user cancels or enters nothing, the blank placeholder stays in the list.
        ' cmdOK_Click skips blank items, so it is never saved.
        If strResponse <> "" Then
            'restet the value in the item that was blank to the new value
            lstQP.Items(lngCounter) = strResponse
            cmdOK.Enabled = blnCanSave
            lstQP.SelectedIndex = lngCounter
        End If

    End Sub

    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

    Private Sub cmdDeleteItem_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDelete.Click
        Dim lngSelectedIndex As Short

        If lstQP.SelectedItems.Count > 0 Then
            lngSelectedIndex = lstQP.SelectedIndex
            lstQP.Items.RemoveAt(lstQP.SelectedIndex)
            cmdOK.Enabled = blnCanSave
            ' Removing the last item leaves the selection past the end, so the new last item is
            ' selected instead. For example, with three items, deleting index 2 leaves two, and
            ' index 1 is selected; if the list is now empty, the index becomes -1.
            If lngSelectedIndex > lstQP.Items.Count - 1 Then
                lstQP.SelectedIndex = lstQP.Items.Count - 1
            End If
        End If
    End Sub

    Private Sub cmdDown_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDown.Click

        Dim lngSelectedIndex As Short
        Dim strSelectedItem As String
        If lstQP.SelectedItems.Count > 0 Then
            lngSelectedIndex = lstQP.SelectedIndex
            strSelectedItem = lstQP.Items(lngSelectedIndex).ToString

            ' The last item cannot move down. For example, in a list of four, index 2 swaps with
            ' index 3, but index 3 stays where it is.
            If lngSelectedIndex < lstQP.Items.Count - 1 And lngSelectedIndex > -1 Then
                lstQP.Items.RemoveAt(lstQP.SelectedIndex)
                lstQP.Items.Insert(lngSelectedIndex + 1, strSelectedItem)
                lstQP.SelectedIndex = lngSelectedIndex + 1
            End If

            cmdOK.Enabled = blnCanSave
        End If
    End Sub

    Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
        Dim lngCounter As Short

        ' The delete and the inserts share one transaction; if any of them fails, it is rolled
        ' back and the form stays open.
        Dim tran As SqlClient.SqlTransaction = cnLocal.BeginTransaction()
        ' The delete and the inserts run under the same transaction object, so rolling back after
        ' a failed insert also restores the deleted rows.
        Using cmdPurge As New SqlClient.SqlCommand("DELETE FROM PK_UNITS", cnLocal, tran)
            Try
                cmdPurge.ExecuteNonQuery()
            Catch ex As SqlClient.SqlException
                MsgBox(ex.Message)
                tran.Rollback()
                Exit Sub

            End Try


        End Using

        'Insert new values

        Using cmdInsert As New SqlClient.SqlCommand
            Try
                cmdInsert.CommandText = "INSERT INTO PK_UNITS (SORT, ITEM) VALUES (@Sort, @Item)"
                cmdInsert.Connection = cnLocal
                cmdInsert.Transaction = tran


                ' SORT takes the item's position in the list, counting skipped blanks. For
                ' example, the items A, blank, B are saved as (0, A) and (2, B), and loading still
                ' returns them in order.
                For lngCounter = 0 To lstQP.Items.Count - 1
                    If lstQP.Items(lngCounter).ToString <> "" Then
                        cmdInsert.Parameters.Clear()
                        cmdInsert.Parameters.AddWithValue("@Sort", lngCounter)
                        cmdInsert.Parameters.AddWithValue("@Item", lstQP.Items(lngCounter).ToString)
                        cmdInsert.ExecuteNonQuery()

                    End If
                Next lngCounter
            Catch ex As Exception
                MsgBox(ex.Message)
                tran.Rollback()
                Exit Sub
            End Try


        End Using
        ' The commit runs only when neither Try block exited early, so the form closes only after
        ' a full save.
        tran.Commit()
        Me.Close()
    End Sub

    Private Sub cmdUP_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdUp.Click
        Dim lngSelectedIndex As Short
        Dim strSelectedItem As String

        lngSelectedIndex = lstQP.SelectedIndex
        ' The early exit covers the case where nothing is selected, and index 0 cannot move up.
        If lngSelectedIndex < 0 Then Exit Sub
        strSelectedItem = lstQP.SelectedItem.ToString
        'remove the item
        If lngSelectedIndex > 0 Then
            lstQP.Items.RemoveAt(lstQP.SelectedIndex)
            lstQP.Items.Insert(lngSelectedIndex - 1, strSelectedItem)
            lstQP.SelectedIndex = lngSelectedIndex - 1
            cmdOK.Enabled = blnCanSave
        End If
    End Sub

    Private Sub frmQuickPickUnits_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            ' F2 uses the same enabled check as the button, so it cannot save without edit
            ' permission or before any change.
            Case Keys.Escape
                cmdCancel_Click(sender, e)

            Case Keys.F2
                If cmdOK.Enabled = True Then
                    cmdOK_Click(sender, e)
                End If

            Case Keys.Insert

                cmdAddItem_Click(sender, e)

        End Select
    End Sub

    Private Sub frmQPEditor_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        ' The list shows the Item column in SORT order, which is the order cmdOK_Click writes.
        Dim strSQL As String = "SELECT * FROM PK_UNITS ORDER BY SORT"


        lstQP.Items.Clear()
        Using cmdQP As New SqlClient.SqlCommand(strSQL, cnLocal)
            Try
                Using cmdReader As SqlClient.SqlDataReader = cmdQP.ExecuteReader
                    Do While cmdReader.Read
                        lstQP.Items.Add(cmdReader.Item("Item").ToString)

                    Loop
                    cmdReader.Close()
                End Using

            Catch ex As SqlClient.SqlException
                MsgBox(ex.Message)
            End Try

        End Using


        ' The form opens with no unsaved changes, so OK stays off until one of the edit handlers
        ' turns it on.
        cmdOK.Enabled = False

    End Sub

    Private Sub lstQP_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstQP.DoubleClick

        Dim strItem As String = ""

        With lstQP
            If .SelectedItems.Count > 0 Then
                strItem = InputBox("Edit Quickpick Value", "Edit Quickpick Value", .Items(.SelectedIndex).ToString)
                ' An empty answer, which includes Cancel, keeps the old value but still enables
                ' OK.
                If strItem <> "" Then
                    lstQP.Items(.SelectedIndex) = strItem
                End If
                cmdOK.Enabled = blnCanSave
            End If
        End With


    End Sub

    Private Sub cmdEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEdit.Click
        Dim strItem As String = ""

        With lstQP
            If .SelectedItems.Count > 0 Then
                strItem = InputBox("Edit Quickpick Value", "Edit Quickpick Value", .Items(.SelectedIndex).ToString)

                If strItem <> "" Then
                    lstQP.Items(.SelectedIndex) = strItem
                End If
                cmdOK.Enabled = blnCanSave

            End If
        End With

    End Sub

End Class
