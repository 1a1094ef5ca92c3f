Public Class frmQuicklist
    ''' <summary>
    ''' Permissions are read once, when the form loads. Save is gated by Edit and New by Add.
    ''' </summary>
    Private blnCanSave As Boolean
    Private blnCanNew As Boolean
    Private blnCanDelete As Boolean
    Private Sub cmdClose_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub
    Private Sub cmdDelete_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDelete.Click
        'If the current list has a display text populated, delete it.
        If Me.lblID.Text <> "" Then
            'Confirm delete
            If MsgBox("Are you sure you wish to delete this entire list:" & Me.lblID.Text & "?", MsgBoxStyle.YesNoCancel, "Confirm Delete") = MsgBoxResult.Yes Then
                'Delete current list from the Quicklist table
                Using sSQLCmd As New SqlClient.SqlCommand("DELETE FROM QUICKLIST WHERE DISPLAY_TEXT=@DISPLAY_TEXT", cnLocal)
                    ' A list is all rows sharing the name, so this removes every item of the list.
                    sSQLCmd.Parameters.AddWithValue("@DISPLAY_TEXT", Me.lblID.Text)
                    Try
                        sSQLCmd.ExecuteNonQuery()
                    Catch ex As Exception
                        MsgBox(ex.Message)
                    End Try
                End Using

                ' lblID still holds the deleted name, so this shows the list that sorts just
                ' before it. If none does, nothing matches, lblID keeps the deleted name and an
                ' empty list is shown.
                Call cmdPrev_Click(eventSender, eventArgs)
            End If
        End If
    End Sub

    Private Sub cmdFirst_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdFirst.Click
        If cmdSave.Enabled = True Then
            Select Case MsgBox("You have made changes to this record. Would you like to save first?", MsgBoxStyle.YesNoCancel, "Save changes?")
                Case MsgBoxResult.Yes
                    Call SaveFields()
                    ' SaveFields leaves Save enabled only when validation or the write stopped
                    ' it. Then the user stays on the current list to fix it.
                    If cmdSave.Enabled = True Then Exit Sub
                Case MsgBoxResult.Cancel
                    Exit Sub
            End Select
        End If
        ' Clearing first means an empty table leaves lblID blank, and FillFields is skipped.
        Me.lblID.Text = ""
        'Using a SQL statement get the first datarow from the quicklist table and display the contents of the record in the display text box and items and set all the field
        Using sSQLCmd As New SqlClient.SqlCommand("SELECT TOP 1 DISPLAY_TEXT FROM QUICKLIST ORDER BY DISPLAY_TEXT", cnLocal)
            Try
                Using sSQLReader As SqlClient.SqlDataReader = sSQLCmd.ExecuteReader
                    If sSQLReader.HasRows Then
                        ' TOP 1 returns at most one row, so this loop runs once or not at all.
                        ' Names sort by the DISPLAY_TEXT column's collation.
                        While sSQLReader.Read()
                            Me.txtDisplayText.Text = sSQLReader.Item(0).ToString
                            Me.lblID.Text = sSQLReader.Item(0).ToString
                        End While
                    End If
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Using
        If Me.lblID.Text <> "" Then
            Call FillFields(Me.lblID.Text)
        End If
    End Sub

    Private Sub cmdLast_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdLast.Click
        If cmdSave.Enabled = True Then
            Select Case MsgBox("You have made changes to this record. Would you like to save first?", MsgBoxStyle.YesNoCancel, "Save changes?")
                Case MsgBoxResult.Yes
                    Call SaveFields()
                    If cmdSave.Enabled = True Then Exit Sub
                Case MsgBoxResult.Cancel
                    Exit Sub
            End Select
        End If
        'Using a SQL statement get the last datarow from the quicklist table and display the contents of the record in the display text box and items and set all the field
        Using sSQLCmd As New SqlClient.SqlCommand("SELECT TOP 1 DISPLAY_TEXT FROM QUICKLIST ORDER BY DISPLAY_TEXT DESC", cnLocal)
            Try
                Using sSQLReader As SqlClient.SqlDataReader = sSQLCmd.ExecuteReader
                    If sSQLReader.HasRows Then
                        While sSQLReader.Read()
                            Me.txtDisplayText.Text = sSQLReader.Item(0).ToString
                            Me.lblID.Text = sSQLReader.Item(0).ToString
                        End While
                    End If
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Using
        If Me.lblID.Text <> "" Then
            Call FillFields(Me.lblID.Text)
        End If
    End Sub

    ''' <summary>
    ''' Each item is its own row in QUICKLIST, so DISTINCT yields one entry per list.
    ''' </summary>
    Private Sub cmdLookup_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdLookup.Click
        If cmdSave.Enabled = True Then
            Select Case MsgBox("You have made changes to this record. Would you like to save first?", MsgBoxStyle.YesNoCancel, "Save changes?")
                Case MsgBoxResult.Yes
                    Call SaveFields()
                    If cmdSave.Enabled = True Then Exit Sub
                Case MsgBoxResult.Cancel
                    Exit Sub
            End Select
        End If
        'Set the lookup query
        gloLookupSQL = "SELECT DISTINCT DISPLAY_TEXT FROM QUICKLIST ORDER BY DISPLAY_TEXT"

        'Bring up generic lookup form
        frmLookupBySQL.ShowDialog()
        ' A blank result means no list was chosen, and the current list stays on screen.
        If gloLookupResult <> "" Then
            Me.txtDisplayText.Text = gloLookupResult
            Me.lblID.Text = gloLookupResult
            Call FillFields(Me.lblID.Text)
        End If
    End Sub

    Private Sub cmdNew_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdNew.Click
        'Clear the form ready for a new record. It will not be actually created until save is clicked
        'ask to save current record if changes have been made and cancel has not been selected and save has not been cancelled
        If cmdSave.Enabled = True Then
            Select Case MsgBox("You have made changes to this record. Would you like to save first?", MsgBoxStyle.YesNoCancel, "Save changes?")
                Case MsgBoxResult.Yes
                    Call SaveFields()
                    If cmdSave.Enabled = True Then Exit Sub
                Case MsgBoxResult.Cancel
                    Exit Sub
            End Select
        End If
        Call ClearFields()
        'Set text focus to display text box
        Me.txtDisplayText.Focus()
    End Sub

    Private Sub cmdNext_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdNext.Click
        If cmdSave.Enabled = True Then
            Select Case MsgBox("You have made changes to this record. Would you like to save first?", MsgBoxStyle.YesNoCancel, "Save changes?")
                Case MsgBoxResult.Yes
                    Call SaveFields()
                    If cmdSave.Enabled = True Then Exit Sub
                Case MsgBoxResult.Cancel
                    Exit Sub
            End Select
        End If
        'Using a SQL statement get the next datarow from the quicklist table and display the contents of the record in the display text box and items and set all the field
        Using sSQLCmd As New SqlClient.SqlCommand("SELECT TOP 1 DISPLAY_TEXT FROM QUICKLIST WHERE DISPLAY_TEXT > @DT ORDER BY DISPLAY_TEXT", cnLocal)
            ' The comparison is strictly greater, so the current list is never returned. With
            ' lblID blank every name qualifies and this behaves like First. At the last name
            ' nothing comes back, lblID keeps its value and the same list is reloaded.
            sSQLCmd.Parameters.AddWithValue("@DT", Me.lblID.Text)
            Try
                Using sSQLReader As SqlClient.SqlDataReader = sSQLCmd.ExecuteReader
                    If sSQLReader.HasRows Then
                        While sSQLReader.Read()
                            Me.txtDisplayText.Text = sSQLReader.Item(0).ToString
                            Me.lblID.Text = sSQLReader.Item(0).ToString
                        End While
                    End If
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Using
        If Me.lblID.Text <> "" Then
            Call FillFields(Me.lblID.Text)
        End If
    End Sub

    Private Sub cmdPrev_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPrev.Click
        If cmdSave.Enabled = True Then
            Select Case MsgBox("You have made changes to this record. Would you like to save first?", MsgBoxStyle.YesNoCancel, "Save changes?")
                Case MsgBoxResult.Yes
                    Call SaveFields()
                    If cmdSave.Enabled = True Then Exit Sub
                Case MsgBoxResult.Cancel
                    Exit Sub
            End Select
        End If
        'Using a SQL statement get the previous datarow from the quicklist table and display the contents of the record in the display text box and items and set all the field
        Using sSQLCmd As New SqlClient.SqlCommand("SELECT TOP 1 DISPLAY_TEXT FROM QUICKLIST WHERE DISPLAY_TEXT < @DT ORDER BY DISPLAY_TEXT DESC", cnLocal)
            ' The comparison is strictly less. At the first name, or with lblID blank, nothing
            ' comes back and the current list is reloaded or left as is.
            sSQLCmd.Parameters.AddWithValue("@DT", Me.lblID.Text)
            Try
                Using sSQLReader As SqlClient.SqlDataReader = sSQLCmd.ExecuteReader
                    If sSQLReader.HasRows Then
                        While sSQLReader.Read()
                            Me.txtDisplayText.Text = sSQLReader.Item(0).ToString
                            Me.lblID.Text = sSQLReader.Item(0).ToString
                        End While
                    End If
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Using
        If Me.lblID.Text <> "" Then
            Call FillFields(Me.lblID.Text)
        End If
    End Sub

    Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSave.Click
        Call SaveFields()
        If cmdSave.Enabled = False Then
            ' Under AddNew or Edit the form was opened to pick a list. After a successful save the
            ' saved name is handed back through gloLookupResult and the form closes.
            Select Case gloFormLoadModifier
                Case "AddNew", "Edit"
                    'The user is editing the current quicklist for a new admission, set the glo lookup text to the selected quicklist
                    gloLookupResult = Me.txtDisplayText.Text
                    Me.Close()
                Case Else
                    'Mouse click save, don't do anything
            End Select
        End If
    End Sub
    Private Sub frmQuicklist_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        'Check if cmdSave button is enabled, if so ask the user to confirm closing without saving and cancel the close unless the user selects Yes
        If cmdSave.Enabled = True Then
            ' The style adds up to YesNoCancel (2 + 1 = 3) with Cancel as the default button.
            ' MsgBoxResult.Yes and DialogResult.Yes are both 6, so the comparison below holds.
            Dim ans As DialogResult = MsgBox("You have made changes to this item without saving. Are you sure you want to close this form without saving your changes?", MsgBoxStyle.AbortRetryIgnore + MsgBoxStyle.OkCancel + MsgBoxStyle.DefaultButton3, "Unsaved Changes will be lost")
            If ans = DialogResult.Yes Then
            Else
                e.Cancel = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' KeyPreview is on, so these keys reach the form before the focused control.
    ''' </summary>
    Private Sub frmQuicklist_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Select Case e.KeyCode
            Case Keys.Escape
                ' Close raises FormClosing, which asks about unsaved changes.
                Call cmdClose_Click(sender, e)
            Case Keys.F2
                If cmdSave.Enabled = True Then Call cmdSave_Click(sender, e)
            Case Keys.PageDown
                Call cmdNext_Click(sender, e)
            Case Keys.PageUp
                Call cmdPrev_Click(sender, e)
            Case Keys.F3
                Call cmdLookup_Click(sender, e)
            Case Keys.Insert
                ' The enabled checks keep shortcut keys within the user's permissions.
                If cmdNew.Enabled = True Then Call cmdNew_Click(sender, e)
        End Select
    End Sub

    Private Sub frmQuicklist_Load(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Set User Permissions
        blnCanSave = modSecurityToken.HasPermission(dicUserSecurity, Me.Name, PERM_EDIT)
        blnCanNew = modSecurityToken.HasPermission(dicUserSecurity, Me.Name, PERM_ADD)
        blnCanDelete = modSecurityToken.HasPermission(dicUserSecurity, Me.Name, PERM_DELETE)
        cmdSave.Enabled = blnCanSave
        cmdNew.Enabled = blnCanNew
        cmdDelete.Enabled = blnCanDelete

        'clear all fields
        Call ClearFields()
        ' ClearFields can fire TextChanged, which re-enables Save. Resetting it here keeps
        ' cmdFirst_Click from asking to save a form the user never touched.
        cmdSave.Enabled = False

        'Go directly to the first record from the quicklist table. This will populate the form with the first record so that the display is not empty
        Call cmdFirst_Click(Sender, e)

    End Sub
    Private Sub ClearFields()
        Me.txtDisplayText.Text = ""
        Me.flxItems.Rows.Clear()
        Me.lblID.Text = ""
    End Sub
    Private Sub FillFields(sDisplayText As String)
        'Call ClearFields sub to ensure no other information is in the fields
        Call ClearFields()
        'Fill fields for the passed display text
        Me.txtDisplayText.Text = sDisplayText
        Me.lblID.Text = sDisplayText
        'Fill items for the selected display text
        Using sSQLCmd As New SqlClient.SqlCommand("SELECT PICKLIST_ITEM FROM QUICKLIST WHERE DISPLAY_TEXT=@QCODE ORDER BY ITEM_ORDER", cnLocal)
            ' Items come back in ITEM_ORDER, the 0-based position they were saved at.
            sSQLCmd.Parameters.AddWithValue("@QCODE", Me.lblID.Text)
            Try
                Using sSQLReader As SqlClient.SqlDataReader = sSQLCmd.ExecuteReader()
                    Dim R As DataGridViewRow
                    If sSQLReader.HasRows Then
                        While sSQLReader.Read()
                            R = New DataGridViewRow()
                            R.CreateCells(Me.flxItems)
                            R.Cells(0).Value = sSQLReader.Item(0).ToString
                            ' ChrW(30) marks a click-text item (blue) and ChrW(31) a quicklist
                            ' item (red). Marked cells are read-only so the markers cannot be
                            ' typed over.
                            If sSQLReader.Item(0).ToString.Contains(ChrW(30)) Then
                                R.Cells(0).Style.ForeColor = Color.Blue
                                R.Cells(0).Style.Font = New Font(Font, FontStyle.Underline)
                                R.Cells(0).ReadOnly = True
                            ElseIf sSQLReader.Item(0).ToString.Contains(ChrW(31)) Then
                                R.Cells(0).Style.ForeColor = Color.Red
                                R.Cells(0).Style.Font = New Font(Font, FontStyle.Underline)
                                R.Cells(0).ReadOnly = True
                            End If
                            Me.flxItems.Rows.Add(R)
                        End While
                    End If
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Using
        ' Setting the display text above fires TextChanged and enables Save. A freshly loaded list
        ' counts as unchanged, so Save is turned off again last.
        cmdSave.Enabled = False
    End Sub
    Private Sub SaveFields()
        'Save quicklist for the current displaytext and its items to the Quicklist database table
        Dim iRow As Integer
        'First check that the quicklist name does not contain a single quote (') character.  If it does display a msgbox telling the user to enter a name without a 'character
        Dim soNewRecordSQL As String = ""
        ' KeyPress filtering does not see pasted text, so the quote is checked again before
        ' anything is written.
        If InStr(1, txtDisplayText.Text, "'") > 0 Then MsgBox("Quick-code cannot contain the character '", , "Invalid Character in Quick-Code") : Exit Sub
        'Second check that the quicklist has at least one item, if not in the result list, display a msgbox telling the user to add an item to the list before saving
        If Me.flxItems.Rows.Count = 0 Then
            MsgBox("You need at least one list item to save this list")
            Exit Sub
        End If
        'Third check that if a quicklist or click text has been added to the item list that it contains the proper delimiters
        Dim sTest As String
        For iRow = 0 To Me.flxItems.RowCount - 1
            'validate syntax
            sTest = Convert.ToString(Me.flxItems.Rows(iRow).Cells(0).Value)
            'Check for click text or quicklist deliminators
            If sTest.Contains(ChrW(30)) Or sTest.Contains(ChrW(31)) Then
                ' And binds tighter than Or, so this reads as (starts with neither 30 nor 31) Or
                ' (does not end with 29). A marked item must look like ChrW(30) & name & ChrW(29)
                ' or ChrW(31) & name & ChrW(29).
                If sTest.StartsWith(ChrW(30)) = False And sTest.StartsWith(ChrW(31)) = False Or sTest.EndsWith(ChrW(29)) = False Then
                    MsgBox("There is a problem with the list item " & sTest & ". Your list items can be other quicklists, click text, or regular text, but not a combination. You must fix this list item to save.")
                    Exit Sub
                End If
            End If
        Next

        'If checks pass proceed with saving quicklist as allowed
        Using cmdSave As New SqlClient.SqlCommand
            'Delete the current list before inserting its items again
            soNewRecordSQL = "DELETE FROM QUICKLIST WHERE DISPLAY_TEXT = @DISPLAY_TEXT;" & vbCrLf
            ' The list is keyed by the text box, not lblID. Saving after editing the name writes
            ' the items under the new name and leaves the rows stored under the old name in place.
            cmdSave.Parameters.AddWithValue("@DISPLAY_TEXT", txtDisplayText.Text)

            If Me.flxItems.Rows.Count > 0 Then
                For iRow = 0 To Me.flxItems.Rows.Count - 1
                    ' Each row gets its own parameter names suffixed with its grid index, and
                    ' ITEM_ORDER is that 0-based index. For 3 rows the batch holds one DELETE and
                    ' 3 INSERTs, using 1 + 9 parameters.
                    soNewRecordSQL = soNewRecordSQL & "INSERT INTO [QUICKLIST] ([DISPLAY_TEXT],[ITEM_ORDER],[PICKLIST_ITEM]) VALUES (@DISPLAY_TEXT" & iRow & ",@ITEM_ORDER" & iRow & ",@PICKLIST_ITEM" & iRow & ");" & vbCrLf
                    cmdSave.Parameters.AddWithValue("@DISPLAY_TEXT" & iRow, txtDisplayText.Text)
                    cmdSave.Parameters.AddWithValue("@ITEM_ORDER" & iRow, iRow)
                    cmdSave.Parameters.AddWithValue("@PICKLIST_ITEM" & iRow, Convert.ToString(Me.flxItems.Rows(iRow).Cells(0).Value))
                Next
            End If
            Try
                cmdSave.CommandText = soNewRecordSQL
                cmdSave.Connection = cnLocal
                cmdSave.ExecuteNonQuery()
            Catch ex As Exception
                MsgBox(ex.Message)
                Exit Sub
            End Try
        End Using
        ' Outside the Using block above, cmdSave means the form's button again; inside it, the
        ' same name is the local SqlCommand. Only the validation exits and a failed write above
        ' leave Save enabled, and callers test that to tell a refused save from a finished one.
        cmdSave.Enabled = False
    End Sub

    Private Sub txtDisplayText_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDisplayText.KeyPress
        Dim strInvalidChars As String
        ' Besides the listed symbols, the space and the double quote are also blocked.
        strInvalidChars = "/\?%:|<>][{}' """
        'Restrict these characters: /\?%:|<>][{}' the space and the double quote, and limit the display text to 10 characters
        If strInvalidChars.IndexOf(e.KeyChar) <> -1 Then
            e.Handled = True
        Else
            ' More than 9 characters means 10 are already typed. Every further key except
            ' Backspace is swallowed, even though MaxLength allows 50.
            If Me.txtDisplayText.Text.Length > 9 Then
                If Not e.KeyChar = Chr(Keys.Back) Then
                    e.Handled = True
                End If
            End If
        End If
    End Sub
    Private Sub txtDisplayText_TextChanged(sender As Object, e As EventArgs) Handles txtDisplayText.TextChanged
        'Enable the save button when the display text has changed
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub cmdAddItem_Click(sender As Object, e As EventArgs) Handles cmdAddItem.Click
        'Add row to the FlexGrid
        Dim R As DataGridViewRow = New DataGridViewRow()
        R.CreateCells(Me.flxItems)
        Me.flxItems.Rows.Add(R)
        'Enable Save Button
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub cmdRemoveItem_Click(sender As Object, e As EventArgs) Handles cmdRemoveItem.Click
        ' CurrentRow is Nothing when the grid has no rows.
        If Me.flxItems.CurrentRow IsNot Nothing AndAlso Me.flxItems.CurrentRow.Index > -1 Then
            ' AbortRetryIgnore (2) plus OkCancel (1) adds up to YesNoCancel (3). DefaultButton3
            ' makes Cancel the default, so only an explicit Yes removes the row.
            Dim ans As Integer = MsgBox("Are you sure you would like to remove the list item: " & Convert.ToString(Me.flxItems.CurrentRow.Cells(0).Value) & " ?", MsgBoxStyle.AbortRetryIgnore + MsgBoxStyle.OkCancel + MsgBoxStyle.DefaultButton3, "Confirm Delete")
            If ans = DialogResult.Yes Then
                'Remove the current list item
                Me.flxItems.Rows.RemoveAt(Me.flxItems.CurrentRow.Index)
                'Enable Save Button
                cmdSave.Enabled = blnCanSave
            End If
        End If
    End Sub
    Private Sub MoveRow(i As Integer)
        'Move the current row up or down in the flex grid by the value specified in the integer, i. This function will be called by the cmdUp and cmdDown functions to move rows.
        If Me.flxItems.SelectedCells.Count > 0 Then
            Dim selectedRowIndex As Integer = Me.flxItems.CurrentCell.RowIndex
            Dim selectedColumnIndex As Integer = Me.flxItems.CurrentCell.ColumnIndex
            Dim selectedRow As DataGridViewRow = Me.flxItems.CurrentRow

            ' The target index must fall in 0 to Count - 1. For 3 rows, moving row 2 by +1 gives
            ' 3, so nothing moves.
            If ((Me.flxItems.Rows.Count - 1) >= (selectedRowIndex + i)) And ((selectedRowIndex + i) > -1) Then
                Me.flxItems.Rows.Remove(selectedRow)
                ' The row is removed before it is reinserted, so the target index already reflects
                ' the shortened collection.
                Me.flxItems.Rows.Insert(selectedRowIndex + i, selectedRow)
                ' Re-selecting the moved row lets repeated Up or Down presses keep moving the same
                ' row.
                Me.flxItems.CurrentCell = Me.flxItems(selectedColumnIndex, selectedRowIndex + i)
            End If
        End If
    End Sub
    Private Sub cmdUp_Click(sender As Object, e As EventArgs) Handles cmdUp.Click
        MoveRow(-1)
        cmdSave.Enabled = blnCanSave
    End Sub
    Private Sub cmdDown_Click(sender As Object, e As EventArgs) Handles cmdDown.Click
        MoveRow(1)
        cmdSave.Enabled = blnCanSave
    End Sub
    Private Sub cmdAddClickText_Click(sender As Object, e As EventArgs) Handles cmdAddClickText.Click
        'Use a lookup form to look up click text and insert it into the current row of the flxItems grid
        If Me.flxItems.CurrentRow Is Nothing OrElse Me.flxItems.CurrentRow.Index = -1 Then
            MsgBox("Please select a list item you would like the click text inserted into")
        Else
            gloLookupSQL = "SELECT DISPLAY_TEXT, EXPANDED_TEXT FROM CLICKTEXT ORDER BY DISPLAY_TEXT"
            'Bring up generic lookup form
            frmLookupBySQL.ShowDialog()
            'Get return value
            If gloLookupResult = "" Then
            Else
                If Convert.ToString(Me.flxItems.CurrentRow.Cells(0).Value) <> "" Then
                    Dim ans As String = "You already have a "
                    If Me.flxItems.CurrentRow.Cells(0).Value.ToString.Contains(ChrW(30)) Then
                        ans = ans & "clicktext"
                    ElseIf Me.flxItems.CurrentRow.Cells(0).Value.ToString.Contains(ChrW(31)) Then
                        ans = ans & "quicklist"
                    ElseIf Me.flxItems.CurrentRow.Cells(0).Value.ToString.Contains("[") Then
                        ans = ans & "field"
                    Else
                        ans = ans & "text"
                    End If
                    ans = ans & " item in your list in the current location. Would you like to replace """ & Me.flxItems.CurrentRow.Cells(0).Value.ToString & """"
                    ans = ans & " with the click text item """ & gloLookupResult & """?"
                    ' The style sums to YesNoCancel with Cancel as the default, so anything but
                    ' Yes keeps the existing item.
                    Dim MsgAns As DialogResult = MsgBox(ans, MsgBoxStyle.AbortRetryIgnore + MsgBoxStyle.OkCancel + MsgBoxStyle.DefaultButton3, "Confirm Replace Existing List Item")
                    If Not MsgAns = vbYes Then
                        Exit Sub
                    End If
                End If
                ' Click text is stored between ChrW(30) and ChrW(29), the form SaveFields accepts.
                ' Setting Value fires CellValueChanged, which applies the blue style.
                Me.flxItems.CurrentRow.Cells(0).Value = ChrW(30) & gloLookupResult & ChrW(29)
                Me.flxItems.CurrentRow.Cells(0).ReadOnly = True
                Me.ValidateChildren()

                cmdSave.Enabled = blnCanSave
            End If
        End If
    End Sub
    Private Sub cmdAddPicklist_Click(sender As Object, e As EventArgs) Handles cmdAddPicklist.Click
        If Me.flxItems.CurrentRow Is Nothing OrElse Me.flxItems.CurrentRow.Index = -1 Then
            MsgBox("Please select a list item you would like the click text inserted into")
        Else
            gloLookupSQL = "SELECT DISTINCT DISPLAY_TEXT FROM QUICKLIST ORDER BY DISPLAY_TEXT"
            'Bring up generic lookup form
            frmLookupBySQL.ShowDialog()
            'Get return value
            If gloLookupResult = "" Then
            Else
                If Convert.ToString(Me.flxItems.CurrentRow.Cells(0).Value) <> "" Then
                    Dim ans As String = "You already have a "
                    If Me.flxItems.CurrentRow.Cells(0).Value.ToString.Contains(ChrW(30)) Then
                        ans = ans & "clicktext"
                    ElseIf Me.flxItems.CurrentRow.Cells(0).Value.ToString.Contains(ChrW(31)) Then
                        ans = ans & "quicklist"
                    ElseIf Me.flxItems.CurrentRow.Cells(0).Value.ToString.Contains("[") Then
                        ans = ans & "field"
                    Else
                        ans = ans & "text"
                    End If
                    ans = ans & " item in your list in the current location. Would you like to replace """ & Me.flxItems.CurrentRow.Cells(0).Value.ToString & """"
                    ans = ans & " with the quicklist item """ & gloLookupResult & """?"
                    Dim MsgAns As DialogResult = MsgBox(ans, MsgBoxStyle.AbortRetryIgnore + MsgBoxStyle.OkCancel + MsgBoxStyle.DefaultButton3, "Confirm Replace Existing List Item")
                    If Not MsgAns = vbYes Then
                        Exit Sub
                    End If
                End If
                ' Quicklist items are stored between ChrW(31) and ChrW(29), the form SaveFields
                ' accepts.
                Me.flxItems.CurrentRow.Cells(0).Value = ChrW(31) & gloLookupResult & ChrW(29)
                Me.flxItems.CurrentRow.Cells(0).ReadOnly = True
                Me.ValidateChildren()
                cmdSave.Enabled = blnCanSave
            End If
        End If
    End Sub
    Private Sub flxItems_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles flxItems.CellValueChanged
        'Update the list item to display with blue or red font if it contains a click text or quicklist item
        If e.ColumnIndex > -1 And e.RowIndex > -1 Then
            ' Only marked values are restyled and locked. Any edit still enables Save.
            If Convert.ToString(flxItems.Rows(e.RowIndex).Cells(e.ColumnIndex).Value).Contains(ChrW(30)) Then
                'Display item with blue ForeColor and make it read only
                flxItems.Rows(e.RowIndex).Cells(e.ColumnIndex).Style.ForeColor = Color.Blue
                flxItems.Rows(e.RowIndex).Cells(e.ColumnIndex).Style.Font = New Font(Font, FontStyle.Underline)
                flxItems.Rows(e.RowIndex).Cells(e.ColumnIndex).ReadOnly = True
            ElseIf Convert.ToString(flxItems.Rows(e.RowIndex).Cells(e.ColumnIndex).Value).Contains(ChrW(31)) Then
                'Display item with red ForeColor and make it read only
                flxItems.Rows(e.RowIndex).Cells(e.ColumnIndex).Style.ForeColor = Color.Red
                flxItems.Rows(e.RowIndex).Cells(e.ColumnIndex).Style.Font = New Font(Font, FontStyle.Underline)
                flxItems.Rows(e.RowIndex).Cells(e.ColumnIndex).ReadOnly = True
            End If
            cmdSave.Enabled = blnCanSave
        End If
    End Sub
    Private Sub cmdAddField_Click(sender As Object, e As EventArgs) Handles cmdAddField.Click
        If Me.flxItems.CurrentRow Is Nothing OrElse Me.flxItems.CurrentRow.Index = -1 Then
            MsgBox("Please select a list item you would like the click text inserted into")
        Else
            gloLookupSQL = "SELECT QCODE, DESCRIPTION FROM NARRATIVE_FIELDS ORDER BY QCODE"
            'Bring up generic lookup form
            frmLookupBySQL.ShowDialog()
            'Get return value
            If gloLookupResult = "" Then
            Else
                If Convert.ToString(Me.flxItems.CurrentRow.Cells(0).Value) <> "" Then
                    Dim ans As String = "You already have a "
                    If Me.flxItems.CurrentRow.Cells(0).Value.ToString.Contains(ChrW(30)) Then
                        ans = ans & "clicktext"
                    ElseIf Me.flxItems.CurrentRow.Cells(0).Value.ToString.Contains(ChrW(31)) Then
                        ans = ans & "quicklist"
                    Else
                        ans = ans & "text"
                    End If
                    ans = ans & " item in your list in the current location. Would you like to replace """ & Me.flxItems.CurrentRow.Cells(0).Value.ToString & """"
                    ans = ans & " with the quicklist item """ & gloLookupResult & """?"
                    Dim MsgAns As DialogResult = MsgBox(ans, MsgBoxStyle.AbortRetryIgnore + MsgBoxStyle.OkCancel + MsgBoxStyle.DefaultButton3, "Confirm Replace Existing List Item")
                    If Not MsgAns = vbYes Then
                        Exit Sub
                    End If
                End If
                ' Field items use brackets and no control markers. The marker check in SaveFields
                ' does not apply to them, and they keep the plain style.
                Me.flxItems.CurrentRow.Cells(0).Value = "[" & gloLookupResult & "]"
                Me.flxItems.CurrentRow.Cells(0).ReadOnly = True
                Me.ValidateChildren()
                cmdSave.Enabled = blnCanSave
            End If
        End If
    End Sub
End Class
