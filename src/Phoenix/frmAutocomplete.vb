' Maintains the AUTOCOMPLETE table one record at a time. Every row is loaded into an in-memory
' DataTable sorted by SHORT_TEXT, and iCurrentRow picks the row shown. A SqlDataAdapter with
' builder-generated commands writes inserts, edits and deletes back. The Enabled state of cmdSave
' doubles as the unsaved-changes flag: TextChanged handlers raise it, FillFields and a successful
' SaveFields lower it, and each navigation handler offers a save first and stays put if the save
' fails. Links in the expanded text sit between a start marker, ChrW(30) or ChrW(31), and the end
' marker ChrW(29), and the key and selection handlers treat each link as one unit.
Imports System.IO
Imports System.Drawing.Printing
Imports System.Drawing.Imaging
Imports System.Data.SqlClient

Public Class frmAutocomplete
    Dim tblData As DataTable 'Authority Table
    ''' <summary>
    ''' Index into tblData.Rows of the record on screen while lblID holds a UID; navigation, delete
    ''' and save all read and move it.
    ''' </summary>
    Dim iCurrentRow As Int64 'Current Record Number
    ''' <summary>
    ''' Built in SetupForm from conSQL plus conSQLOrderBy; its Update pushes every pending row
    ''' change in tblData to the database.
    ''' </summary>
    Dim DA As SqlDataAdapter
    Dim cmdBuilder As SqlCommandBuilder
    ''' <summary>
    ''' One-shot guard for FillFields: after one table-structure update has been tried, a further
    ''' missing-column error is only reported, so SetupForm and FillFields cannot call each other
    ''' endlessly.
    ''' </summary>
    Dim blnDontUpdateAgain As Boolean

    Const conTableName As String = "AUTOCOMPLETE"
    Const conFreindlyName = "Autocomplete List"
    Const conSQL As String = "SELECT * FROM AUTOCOMPLETE"
    Const conSQLOrderBy As String = " ORDER BY SHORT_TEXT"
    Const conDescField As String = "EXPANDED_TEXT"

    'Permissions
    Dim blnCanSave As Boolean
    Dim blnCanNew As Boolean
    Dim blnCanDelete As Boolean
    ''' <summary>
    ''' Set while code moves the selection in txtMessage, so txtMessage_SelectionChanged, which
    ''' itself calls Select, returns at once instead of recursing.
    ''' </summary>
    Dim blnMessingWithSelection As Boolean = False

    Private Sub cmdClose_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    Private Sub cmdDelete_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDelete.Click
        ' An empty lblID means the fields hold an unsaved new record, which has no row to delete.
        If lblID.Text <> "" Then
            If MsgBox("Are you sure you wish to delete this Autocomplete List: " & txtQCode.Text & "?", MsgBoxStyle.YesNoCancel, "Confirm Delete") = MsgBoxResult.Yes Then
                ' Delete only marks the row; DA.Update sends the DELETE and accepts the change, so
                ' the row leaves tblData.Rows and later rows shift down one index.
                tblData.Rows(iCurrentRow).Delete()
                DA.Update(tblData)
                ' Lowering the flag first keeps cmdPrev_Click from offering to save the record
                ' that was just deleted.
                cmdSave.Enabled = False
                If iCurrentRow > 0 Then
                    cmdPrev_Click(eventSender, eventArgs)
                ElseIf tblData.Rows.Count > 0 Then
                    ' At index 0 the row that followed the deleted one has shifted into place, so
                    ' iCurrentRow already points at it.
                    FillFields()
                Else
                    ClearFields()
                    ' ClearFields raises the flag again through the TextChanged handlers, so it is
                    ' lowered once more.
                    cmdSave.Enabled = False
                End If
            End If
        End If
    End Sub

    Private Sub cmdFirst_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdFirst.Click
        ' The same prompt opens each navigation handler: Yes tries a save and aborts the move if
        ' cmdSave is still enabled, which is how SaveFields signals a rejected quick-code or SQL
        ' error; No drops the edits; Cancel stays.
        If cmdSave.Enabled Then
            Select Case MsgBox("You have made changes to this record. Would you like to save first?", MsgBoxStyle.YesNoCancel, "Save changes?")
                Case MsgBoxResult.Yes
                    SaveFields()
                    If cmdSave.Enabled Then Exit Sub
                Case MsgBoxResult.Cancel
                    Exit Sub
            End Select
        End If

        If iCurrentRow > 0 Then
            iCurrentRow = 0
            FillFields()
        End If
    End Sub

    Private Sub cmdLast_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdLast.Click
        If cmdSave.Enabled Then
            Select Case MsgBox("You have made changes to this record. Would you like to save first?", MsgBoxStyle.YesNoCancel, "Save changes?")
                Case MsgBoxResult.Yes
                    SaveFields()
                    If cmdSave.Enabled Then Exit Sub
                Case MsgBoxResult.Cancel
                    Exit Sub
            End Select
        End If

        ' With an empty table Count - 1 is -1, so index 0 already exceeds it and FillFields is
        ' never asked for a missing row.
        If iCurrentRow > tblData.Rows.Count - 1 Then Exit Sub
        iCurrentRow = tblData.Rows.Count - 1
        FillFields()
    End Sub

    Private Sub cmdLookup_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdLookup.Click
        If cmdSave.Enabled Then
            Select Case MsgBox("You have made changes to this record. Would you like to save first?", MsgBoxStyle.YesNoCancel, "Save changes?")
                Case MsgBoxResult.Yes
                    SaveFields()
                    If cmdSave.Enabled Then Exit Sub
                Case MsgBoxResult.Cancel
                    Exit Sub
            End Select
        End If

        ' frmLookupBySQL runs the SQL placed in gloLookupSQL and hands its pick back in
        ' gloLookupResult; an empty result is treated as no choice.
        gloLookupSQL = "SELECT [SHORT_TEXT],[EXPANDED_TEXT] FROM [AUTOCOMPLETE] ORDER BY SHORT_TEXT"
        frmLookupBySQL.ShowDialog()
        If gloLookupResult <> "" Then
            ' Find searches the primary key set in SetupForm on the second column of the loaded
            ' table; a miss leaves the current record shown.
            Dim row As DataRow = tblData.Rows.Find(gloLookupResult)
            If Not row Is Nothing Then
                iCurrentRow = tblData.Rows.IndexOf(row)
                FillFields()
            End If
        End If
    End Sub

    Private Sub cmdNew_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdNew.Click
        If cmdSave.Enabled Then
            Select Case MsgBox("You have made changes to this record. Would you like to save first?", MsgBoxStyle.YesNoCancel, "Save changes?")
                Case MsgBoxResult.Yes
                    SaveFields()
                    If cmdSave.Enabled Then Exit Sub
                Case MsgBoxResult.Cancel
                    Exit Sub
            End Select
        End If

        ' Clearing lblID is what makes the next save an insert, and the cleared boxes raise
        ' cmdSave through their TextChanged handlers.
        ClearFields()
        txtQCode.Focus()
    End Sub

    Private Sub cmdNext_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdNext.Click
        If cmdSave.Enabled Then
            Select Case MsgBox("You have made changes to this record. Would you like to save first?", MsgBoxStyle.YesNoCancel, "Save changes?")
                Case MsgBoxResult.Yes
                    SaveFields()
                    If cmdSave.Enabled Then Exit Sub
                Case MsgBoxResult.Cancel
                    Exit Sub
            End Select
        End If

        If iCurrentRow < tblData.Rows.Count - 1 Then
            iCurrentRow = iCurrentRow + 1
            FillFields()
        End If

    End Sub

    Private Sub cmdPrev_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPrev.Click
        If cmdSave.Enabled Then
            Select Case MsgBox("You have made changes to this record. Would you like to save first?", MsgBoxStyle.YesNoCancel, "Save changes?")
                Case MsgBoxResult.Yes
                    SaveFields()
                    If cmdSave.Enabled Then Exit Sub
                Case MsgBoxResult.Cancel
                    Exit Sub
            End Select
        End If

        If iCurrentRow > 0 Then
            iCurrentRow = iCurrentRow - 1
            FillFields()
        End If

    End Sub

    Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSave.Click
        SaveFields()
        ' A still-enabled button means SaveFields refused the record. When the form was opened
        ' with gloFormLoadModifier set to AddNew or Edit, the saved quick-code is passed back in
        ' gloLookupResult and the form closes without a prompt.
        If cmdSave.Enabled = False Then
            Select Case gloFormLoadModifier
                Case "AddNew", "Edit"
                    gloLookupResult = txtQCode.Text
                    Me.Close()
            End Select
        End If
    End Sub

    Private Sub frmAutocomplete_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If cmdSave.Enabled = True Then
            ' AbortRetryIgnore (2) Or OkCancel (1) gives 3, the YesNoCancel value, and
            ' DefaultButton3 makes Cancel the default; only Yes lets the form close.
            If MsgBox("You have made changes to this item without saving. Are you sure you want to close this form without saving your changes?", MsgBoxStyle.AbortRetryIgnore Or MsgBoxStyle.OkCancel Or MsgBoxStyle.DefaultButton3, "Unsaved Changes will be lost") <> MsgBoxResult.Yes Then
                e.Cancel = True
            End If
        End If
    End Sub

    Private Sub frmAutocomplete_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' Keys.Next and Keys.Prior are Page Down and Page Up. Save and New run only while their
        ' buttons are enabled, as a click would.
        Select Case e.KeyCode
            Case Keys.Escape
                cmdClose_Click(sender, e)
            Case Keys.F2
                If cmdSave.Enabled = True Then cmdSave_Click(sender, e)
            Case Keys.Next
                cmdNext_Click(sender, e)
            Case Keys.Prior
                cmdPrev_Click(sender, e)
            Case Keys.F3
                cmdLookup_Click(sender, e)
            Case Keys.Insert
                If cmdNew.Enabled = True Then cmdNew_Click(sender, e)
        End Select
    End Sub

    Private Sub frmAutocomplete_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' Each action is checked with its own value against this form's name: 4 for save, 2 for
        ' new, 8 for delete. Every later re-enable of cmdSave uses blnCanSave, so without save
        ' rights it is never lit.
        blnCanSave = HasPermission(dicUserSecurity, Me.Name, 4)
        blnCanNew = HasPermission(dicUserSecurity, Me.Name, 2)
        blnCanDelete = HasPermission(dicUserSecurity, Me.Name, 8)
        cmdSave.Enabled = blnCanSave
        cmdNew.Enabled = blnCanNew
        cmdDelete.Enabled = blnCanDelete
        blnDontUpdateAgain = False
        SetupForm()
    End Sub

    ''' <summary>
    ''' Reloads every row, so it also serves as the retry after FillFields has had the table
    ''' structure updated.
    ''' </summary>
    Private Sub SetupForm()
        ClearFields()
        tblData = New DataTable
        DA = New SqlDataAdapter(conSQL & conSQLOrderBy, cnLocal)
        ' AddWithKey brings the database key and column schema into tblData during Fill.
        DA.MissingSchemaAction = MissingSchemaAction.AddWithKey
        DA.Fill(tblData)
        ' The in-memory key is then replaced by the second column, which Rows.Find searches in the
        ' lookup and save paths.
        tblData.PrimaryKey = New DataColumn() {tblData.Columns(1)}

        'SqlCommandBuilder automatically generates Transact-SQL statements used to reconcile changes 
        'made to a DataSet with the associated instance of SQL Server, based on the INSERT, 
        'UPDATE, and DELETE commands in the DataAdapter.
        cmdBuilder = New SqlCommandBuilder(DA)

        'Remeber to set the update commands when using Command Builders
        DA.UpdateCommand = cmdBuilder.GetUpdateCommand()
        DA.DeleteCommand = cmdBuilder.GetDeleteCommand()
        DA.InsertCommand = cmdBuilder.GetInsertCommand()

        If tblData.Rows.Count > 0 Then FillFields()
    End Sub

    Private Sub ClearFields()
        txtQCode.Text = ""
        txtMessage.Text = ""
        lblID.Text = ""
    End Sub

    Private Sub FillFields()
        ' Cleared first so a failure partway through shows no mix of the old and new record.
        ClearFields()

        Try
            txtQCode.Text = tblData.Rows(iCurrentRow)("SHORT_TEXT").ToString
            txtMessage.Text = tblData.Rows(iCurrentRow)(conDescField).ToString
            ' Rebuilds the link colors from the markers in the loaded text before lblID is set.
            ColorMyTextBox()
            lblID.Text = tblData.Rows(iCurrentRow)("UID").ToString
        Catch ex As Exception
            Dim iResult As Integer
            ' A missing-column message is taken to mean the database table lacks a column the code
            ' reads. The structure is updated once through UpdateTable, and on result 0 the table
            ' is reloaded through SetupForm, which calls this method again with blnDontUpdateAgain
            ' already set.
            If InStr(ex.Message, "does not belong to table") > 0 And Not blnDontUpdateAgain Then
                blnDontUpdateAgain = True
                tblData.Dispose()
                DA.Dispose()
                iResult = UpdateTable(conTableName)
                Select Case iResult
                    Case 0
                        SetupForm()
                    Case 250
                        MsgBox("We attempted to update the table structure for the table called 'AUTOCOMPLETE' but the definition for the table could not be found in the data definitions file. This can be caused by not having the most current version of TRXDATADEF.dat. Please contact support for an update", MsgBoxStyle.OkOnly, "Error:" & CStr(iResult))
                    Case 550
                        MsgBox("We attempted to update the table structure for the table called 'AUTOCOMPLETE' but the update has been attempted before, with no success. We cannot continue lest we risk losing data. Please contact support to resolve your data problem.", MsgBoxStyle.OkOnly, "Error:" & CStr(iResult))
                    Case Else
                        MsgBox("We attempted to update the table structure for the table called 'AUTOCOMPLETE' but the update was not successful. Please contact your support representative for a fix.", MsgBoxStyle.OkOnly, "Error:" & CStr(iResult))
                End Select
                ' Both error paths exit before the final line, so cmdSave keeps whatever state the
                ' TextChanged handlers gave it.
                Exit Sub
            Else
                MsgBox(ex.Message)
            End If
            Exit Sub
        End Try

        ' Filling the text boxes fired their TextChanged handlers and raised cmdSave; lowering it
        ' here marks the freshly loaded record as unchanged.
        cmdSave.Enabled = False
    End Sub

    Private Sub SaveFields()
        ' txtQCode_KeyPress only blocks typed apostrophes, and pasted text skips KeyPress, so the
        ' check is repeated here. Each early exit leaves cmdSave enabled, which callers read as a
        ' failed save.
        If InStr(1, txtQCode.Text, "'") > 0 Then
            MsgBox("Quick-code cannot contain the character '", MsgBoxStyle.OkOnly, "Invalid Character in Quick-Code")
            Exit Sub
        End If

        Dim sSQL As String
        ' For a new record any row with this quick-code clashes; for an existing one its own UID
        ' is excluded, so saving it unchanged does not clash with itself.
        If lblID.Text = "" Then
            sSQL = conSQL & " WHERE SHORT_TEXT=@ShortText"
        Else
            sSQL = conSQL & " WHERE SHORT_TEXT=@ShortText AND UID <> @UID"
        End If

        Using cmd As New SqlCommand(sSQL, cnLocal)
            cmd.Parameters.AddWithValue("@ShortText", txtQCode.Text)
            If lblID.Text <> "" Then cmd.Parameters.AddWithValue("@UID", lblID.Text)
            Try
                Using reader As SqlDataReader = cmd.ExecuteReader
                    If reader.HasRows = True Then
                        reader.Read()
                        ' The clashing row's expanded text is shown so the user can see which
                        ' entry already holds the code.
                        MsgBox("The Quick-Code '" & txtQCode.Text & "' has already been used to describe Autocomplete List: " & reader(conDescField).ToString & "'. Please select a unique Quick-Code", MsgBoxStyle.OkOnly, "Quick-Code must be Unique")
                        reader.Close()
                        Exit Sub
                    End If
                    reader.Close()
                End Using

            Catch ex As SqlClient.SqlException
                MsgBox(ex.Message)
                Exit Sub
            End Try
        End Using

        If lblID.Text = "" Then
            'Create a New Record
            'Add new row to datatable
            Dim rowData As DataRow
            ' UID is left unset; DA.Update runs the INSERT that the command builder generated for
            ' this added row.
            rowData = tblData.NewRow()

            'Add Data To Row
            rowData("SHORT_TEXT") = txtQCode.Text
            rowData(conDescField) = txtMessage.Text

            tblData.Rows.Add(rowData)

            'Save the record
            DA.Update(tblData)

            'Select the newly added record
            Dim row As DataRow = tblData.Rows.Find(txtQCode.Text)
            If Not row Is Nothing Then
                iCurrentRow = tblData.Rows.IndexOf(row)
                FillFields()
            End If
        Else
            ' The row at iCurrentRow is edited in place, and Update sends rows whose state
            ' changed.
            tblData.Rows(iCurrentRow)("SHORT_TEXT") = txtQCode.Text
            tblData.Rows(iCurrentRow)(conDescField) = txtMessage.Text

            'Save Changes
            DA.Update(tblData)
        End If

        ' Reached only when nothing was rejected; the lowered button is the success signal that
        ' the navigation handlers and cmdSave_Click check.
        cmdSave.Enabled = False

    End Sub

    Private Sub txtQCode_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtQCode.KeyPress
        ' Characters in this list are swallowed before they reach the box, the apostrophe among
        ' them.
        Dim aBadChar As String = "/\?%:|<>][{}' """
        If aBadChar.IndexOf(e.KeyChar) <> -1 Then
            e.Handled = True
            Exit Sub
        End If

        'Check Max length
        If txtQCode.Text.Length > 9 AndAlso e.KeyChar <> ControlChars.Back Then
            e.Handled = True
        End If

    End Sub

    ''' <summary>
    ''' These check-box handlers only mark the record as changed, within the save permission.
    ''' </summary>
    Private Sub ckPatient_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub ckNote_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub txtMessage_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMessage.KeyDown
        With txtMessage
            Select Case e.KeyCode
                Case Keys.Left
                    ' The character at SelectionStart is the one right after the caret. When it is
                    ' a start marker, the caret is stepped back one place before the control
                    ' applies its own Left move, so that press moves two places.
                    If .SelectionStart > 0 And .SelectionStart < .TextLength - 1 Then
                        'We have some text here, if the character is a field delimiter then keep going until the beginning of that field
                        If .Text.Substring(.SelectionStart, 1) = ChrW(30) Or .Text.Substring(.SelectionStart, 1) = ChrW(31) Then
                            .SelectionStart = .SelectionStart - 1
                        End If
                    End If

                Case Keys.Back
                    'We are backspacing, if we can see the end of a field then we must remove this field
                    'Here we are looking for the end of a linked field, if we are on the ending marker of the field then look back up to the start to delete all the text
                    If .SelectionStart > 0 AndAlso .Text.Substring(.SelectionStart - 1, 1) = ChrW(29) Then
                        'We have entered here because we have reached the end of the linked field unit, find the start marker and then remove all till the cursor and then move back.
                        Dim i As Integer
                        For i = .SelectionStart - 1 To 0 Step -1
                            If .Text.Substring(i, 1) = ChrW(30) Or .Text.Substring(i, 1) = ChrW(31) Then
                                Exit For
                            End If
                        Next
                        ' The loop leaves i at -1 when no start marker exists, and Backspace then
                        ' deletes one character as usual.
                        If i > -1 Then
                            .Text = .Text.Remove(i, .SelectionStart - i)
                            ' SuppressKeyPress stops the control also deleting the character
                            ' before the new caret position.
                            e.SuppressKeyPress = True
                            .SelectionStart = i
                        End If
                    End If
            End Select

        End With
    End Sub

    Private Sub txtMessage_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMessage.SelectionChanged
        If blnMessingWithSelection = True Then Exit Sub
        blnMessingWithSelection = True

        Dim ub As Integer
        Dim lb As Integer
        Dim i As Integer
        Dim blnUnderline As Boolean = False

        With txtMessage
            ' Keeping SelectionStart inside the text keeps each Substring(.SelectionStart, 1)
            ' below in range. Every branch grows the selection to take in whole links, markers
            ' included.
            If .Text.Length > 0 And .SelectionStart < .Text.Length Then
                If .SelectionLength > 0 Then
                    'wihtout this line was making hilite right to the end of the esc char signifing the end of the link when all previous chars of the link was already hilited
                    ub = .SelectionStart + .SelectionLength

                    ' The loop leaves i at -1 if no start marker is found, and then the selection
                    ' is unchanged.
                    If .Text.Substring(.SelectionStart, 1) = ChrW(29) Then
                        'We have selected the beginning of a field, go back in our selection to the beginning of the whole field.
                        For i = .SelectionStart To 0 Step -1
                            If .Text.Substring(i, 1) = ChrW(30) Or .Text.Substring(i, 1) = ChrW(31) Then Exit For
                        Next
                        If i > -1 Then .Select(i, ub - i + 1)

                    ' The selection is redone from the start marker to the later of the old end
                    ' and one past the end marker. Example: marker at 4, selection 5 to 7, end
                    ' marker at 9 gives Select(4, 6), covering 4 to 9.
                    ElseIf .SelectionStart > 0 AndAlso (.Text.Substring(.SelectionStart - 1, 1) = ChrW(30) Or .Text.Substring(.SelectionStart - 1, 1) = ChrW(31)) Then
                        'We have selected the end of a field, go forward in our selection to the end of the whole field..
                        For i = .SelectionStart To .TextLength - 1
                            If .Text.Substring(i, 1) = ChrW(29) Then Exit For
                        Next
                        'making sure the loop i is greater than the start of the selection
                        If i > .SelectionStart Then
                            .Select(.SelectionStart - 1, Math.Max(ub, i + 1) - .SelectionStart + 1)
                        End If

                    ElseIf ub < .TextLength AndAlso (.Text.Substring(ub, 1) = ChrW(30) Or .Text.Substring(ub, 1) = ChrW(31)) Then
                        'Our selection reaches the beginning of a field, go forward in our selection to the end of the whole field.
                        ub = -1
                        For i = .SelectionStart To .TextLength - 1
                            If .Text.Substring(i, 1) = ChrW(29) Then ub = i : Exit For
                        Next
                        If ub > -1 Then .Select(.SelectionStart, ub - .SelectionStart + 1)

                    Else
                        'Just selected any characters here, look forward and backwards to see if the selection includes/is part of a link
                        lb = .SelectionStart
                        ub = .SelectionStart + .SelectionLength
                        blnUnderline = False
                        With rtbCopy
                            .Select(lb, 1)
                            ' Only link text is underlined in red or blue, so this marks the first
                            ' selected character as inside a link; the start moves back to its
                            ' marker and the end grows by one.
                            If .SelectionFont.Underline And (.SelectionColor = Color.Red Or .SelectionColor = Color.Blue) Then
                                For i = .SelectionStart To 0 Step -1
                                    If .Text.Substring(i, 1) = ChrW(30) Or .Text.Substring(i, 1) = ChrW(31) Then
                                        lb = i
                                        ub = ub + 1
                                        Exit For
                                    End If
                                Next
                                blnUnderline = True
                            Else
                                'loop through looking for right of the select - base as underline
                                .Select(ub, 1)
                                ' Otherwise the character just past the selection is tested the
                                ' same way, and the end moves one past the next end marker.
                                If .SelectionFont.Underline And (.SelectionColor = Color.Red Or .SelectionColor = Color.Blue) Then
                                    For i = ub To .TextLength - 1
                                        If .Text.Substring(i, 1) = ChrW(29) Then
                                            ub = i + 1
                                            Exit For
                                        End If
                                    Next
                                    blnUnderline = True
                                End If
                            End If
                        End With
                        ' lb and ub come from rtbCopy but index identical text, so they apply
                        ' directly to txtMessage.
                        If blnUnderline Then .Select(lb, ub - lb)

                    End If

                Else
                    ' With no selection the same rules apply to the caret: just before an end
                    ' marker it selects back through the start marker.
                    If .Text.Substring(.SelectionStart, 1) = ChrW(29) Then
                        'We have selected the beginning of a field, go back in our selection to the beginning of the whole field.
                        For i = .SelectionStart To 0 Step -1
                            If .Text.Substring(i, 1) = ChrW(30) Or .Text.Substring(i, 1) = ChrW(31) Then Exit For
                        Next
                        If i > -1 Then .Select(i, .SelectionStart - i + 1)

                    ' Example: marker at 4, caret at 5, end marker at 9 gives Select(4, 6),
                    ' covering the whole link.
                    ElseIf .SelectionStart > 0 AndAlso (.Text.Substring(.SelectionStart - 1, 1) = ChrW(30) Or .Text.Substring(.SelectionStart - 1, 1) = ChrW(31)) Then
                        'We have selected the end of a field, go forward in our selection to the end of the whole field
                        For i = .SelectionStart To .TextLength - 1
                            If .Text.Substring(i, 1) = ChrW(29) Then Exit For
                        Next
                        'making sure the loop i is greater than the start of the selection
                        If i > .SelectionStart Then
                            .Select(.SelectionStart - 1, i - .SelectionStart + 2)
                        End If

                    ' The selection changes only when the end marker found lies past the start
                    ' marker found.
                    ElseIf .SelectionFont.Underline And (.SelectionColor = Color.Red Or .SelectionColor = Color.Blue) Then
                        'Just selected any characters here, look forward and backwards to see if the selection includes/is part of a link
                        'Underline should only appear in your linked fields so cheking this first to save looping unessecarily
                        For i = .SelectionStart To 0 Step -1
                            If .Text.Substring(i, 1) = ChrW(30) Or .Text.Substring(i, 1) = ChrW(31) Then lb = i : Exit For
                        Next
                        'looping through looking for right of the select - base as underline
                        For i = .SelectionStart To .TextLength - 1
                            If .Text.Substring(i, 1) = ChrW(29) Then ub = i : Exit For
                        Next
                        If ub > lb And lb > -1 Then .Select(lb, ub - lb + 1)

                    End If
                End If

            End If
        End With

        blnMessingWithSelection = False
    End Sub

    Private Sub txtMessage_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMessage.TextChanged
        ' The Rtf is copied before any recoloring, so ColorMyTextBox paints rtbCopy as well to
        ' keep its formatting in step.
        rtbCopy.Rtf = txtMessage.Rtf
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub txtQCode_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtQCode.TextChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub ckBilling_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub cmdAddClickText_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdAddClickText.Click
        gloLookupSQL = "SELECT DISPLAY_TEXT, EXPANDED_TEXT FROM CLICKTEXT ORDER BY DISPLAY_TEXT"
        frmLookupBySQL.ShowDialog()
        If gloLookupResult <> "" Then
            ' CLICKTEXT picks replace the current selection, wrapped in ChrW(30) and the end
            ' marker; ColorMyTextBox paints ChrW(30) links blue.
            txtMessage.SelectedText = ChrW(30) & gloLookupResult & ChrW(29)
            ColorMyTextBox()
            cmdSave.Enabled = blnCanSave
        End If
    End Sub

    Private Sub cmdAddPicklist_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdAddPicklist.Click
        gloLookupSQL = "SELECT DISTINCT DISPLAY_TEXT FROM QUICKLIST ORDER BY DISPLAY_TEXT"
        frmLookupBySQL.ShowDialog()
        If gloLookupResult <> "" Then
            ' QUICKLIST picks use ChrW(31) as the start marker, which ColorMyTextBox paints red.
            txtMessage.SelectedText = ChrW(31) & gloLookupResult & ChrW(29)
            ColorMyTextBox()
            cmdSave.Enabled = blnCanSave
        End If
    End Sub

    Private Sub ColorMyTextBox()
        'Beginning of a link indicated by ChrW(30) or ChrW(31). End of the link indicated by ChrW(29).
        Dim ub As Integer
        Dim i As Integer
        Dim lbClickText As Integer = -1
        Dim lbPickList As Integer = -1
        ' Raised for the whole method, since each Select below would otherwise fire
        ' txtMessage_SelectionChanged and grow the selection.
        blnMessingWithSelection = True
        With txtMessage
            ' Saved so the caret can be put back after the coloring Select calls move it.
            ub = .SelectionStart
            'Set the format back to black for all text
            .SelectAll()
            .SelectionColor = Color.Black
            .SelectAll()
            .SelectionFont = New Font("Microsoft Sans Serif", 8)

            ' Each end marker closes the link begun by the latest start marker, and only the text
            ' between them is colored. Example: "a" & ChrW(31) & "bc" & ChrW(29) gives Select(2,
            ' 2), painting "bc" red and underlined. If both kinds of start were seen, red wins.
            For i = 0 To .Text.Length - 1
                Select Case .Text.Substring(i, 1)
                    Case ChrW(30)
                        lbPickList = i
                    Case ChrW(31)
                        lbClickText = i
                    Case ChrW(29)
                        If lbClickText > -1 Then
                            .Select(lbClickText + 1, i - lbClickText - 1)
                            .SelectionColor = Color.Red
                        ElseIf lbPickList > -1 Then
                            .Select(lbPickList + 1, i - lbPickList - 1)
                            .SelectionColor = Color.Blue
                        End If
                        .SelectionFont = New Font("Microsoft Sans Serif", 8, FontStyle.Underline)
                        ' Both starts are reset so the next link is judged only by its own marker.
                        lbPickList = -1
                        lbClickText = -1
                End Select
            Next

            ' The saved caret is restored if it still fits, otherwise it goes to TextLength - 1.
            If ub <= .TextLength Then
                .SelectionStart = ub
            Else
                .SelectionStart = .TextLength - 1
            End If
            .SelectionLength = 0
        End With

        'checking copy rtxt box for colour change
        With rtbCopy
            .SelectAll()
            .SelectionColor = Color.Black
            .SelectAll()
            .SelectionFont = New Font("Microsoft Sans Serif", 8)

            For i = 0 To .Text.Length - 1
                Select Case .Text.Substring(i, 1)
                    Case ChrW(30)
                        lbPickList = i
                    Case ChrW(31)
                        lbClickText = i
                    Case ChrW(29)
                        If lbClickText > -1 Then
                            .Select(lbClickText + 1, i - lbClickText - 1)
                            .SelectionColor = Color.Red
                        ElseIf lbPickList > -1 Then
                            .Select(lbPickList + 1, i - lbPickList - 1)
                            .SelectionColor = Color.Blue
                        End If
                        .SelectionFont = New Font("Microsoft Sans Serif", 8, FontStyle.Underline)
                        lbPickList = -1
                        lbClickText = -1
                End Select
            Next
        End With
        blnMessingWithSelection = False
    End Sub

    Private Sub cmdAddField_Click(sender As Object, e As EventArgs) Handles cmdAddField.Click
        gloLookupSQL = "SELECT QCODE, DESCRIPTION FROM NARRATIVE_FIELDS ORDER BY QCODE"
        frmLookupBySQL.ShowDialog()
        If gloLookupResult <> "" Then
            ' Field codes go in as plain bracketed text without markers, so they are neither
            ' colored nor treated as links.
            txtMessage.SelectedText = "[" & gloLookupResult & "]"
            cmdSave.Enabled = blnCanSave
        End If
    End Sub
End Class
