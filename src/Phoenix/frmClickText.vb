''' <summary>
''' Maintains the CLICKTEXT table one record at a time: a short unique quick code (DISPLAY_TEXT) and
''' a rich-text expansion (EXPANDED_TEXT) in which embedded links are marked with control
''' characters. SetupForm loads the whole table into tblData through a SqlDataAdapter whose commands
''' come from a SqlCommandBuilder, and iCurrentRow picks the row that FillFields shows and
''' SaveFields writes back. The Save button's Enabled state is the shared "unsaved changes" flag:
''' text edits switch it on, and a successful FillFields or SaveFields switches it off, so every
''' navigation handler asks to save first and stops if Save is still enabled afterwards. In the
''' message box, link spans run from an opening Chr(30) or Chr(31) to a closing Chr(29).
''' ColorMyTextBox colours and underlines those spans in both txtMessage and the hidden mirror
''' rtbCopy, while the KeyDown and SelectionChanged handlers make the caret and selection treat each
''' span as one unit.
''' </summary>
Public Class frmClickText
    Private tblData As DataTable
    ''' <summary>
    ''' Index into tblData.Rows of the record on screen. The navigation buttons, the lookup and a
    ''' new insert move it, and FillFields and the edit branch of SaveFields read it.
    ''' </summary>
    Private iCurrentRow As Int64
    Private DA As SqlClient.SqlDataAdapter
    Private cmdBuilder As SqlClient.SqlCommandBuilder
    ''' <summary>
    ''' Cleared on Load and set before the first schema update attempt in FillFields, so a second
    ''' missing-column error shows a message instead of retrying UpdateTable and reloading again and
    ''' again.
    ''' </summary>
    Private blnDontUpdateAgain As Boolean
    ''' <summary>
    ''' These field initialisers run once, when the form is constructed, using the form's own type
    ''' name. Every later handler that re-enables Save, New or Delete reuses these cached results.
    ''' </summary>
    Private blnCanSave As Boolean = HasPermission(dicUserSecurity, Me.GetType().Name, PERM_EDIT)
    Private blnCanNew As Boolean = HasPermission(dicUserSecurity, Me.GetType().Name, PERM_ADD)
    Private blnCanDelete As Boolean = HasPermission(dicUserSecurity, Me.GetType().Name, PERM_DELETE)
    ''' <summary>
    ''' Re-entrancy guard: the Select calls made by ColorMyTextBox and by
    ''' txtMessage_SelectionChanged raise SelectionChanged again, and the handler ignores those
    ''' calls while this is True.
    ''' </summary>
    Private blnMessingWithSelection As Boolean = False

    Private Const conTableName As String = "CLICKTEXT"
    Private Const conFreindlyName As String = "Click Text List"
    Private Const conSQL As String = "SELECT * FROM CLICKTEXT"
    Private Const conSQLOrderBy As String = " ORDER BY DISPLAY_TEXT"
    Private Const conDescField As String = "EXPANDED_TEXT"

#Region "Form Management"
    Private Sub cmdClose_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub
    Private Sub cmdDelete_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDelete.Click
        ' An empty lblID means no stored record is loaded (a cleared or new form), so there is
        ' nothing to delete.
        If Me.lblID.Text <> "" Then
            If MsgBox("Are you sure you wish to delete this Click Text List: " & Me.txtQCode.Text & "?", MsgBoxStyle.YesNoCancel, "Confirm Delete") = MsgBoxResult.Yes Then
                tblData.Rows(iCurrentRow).Delete()
                ' Once the adapter has written the delete, the row leaves the Rows collection, so
                ' the rows after it shift down one index. Example: delete index 0 of 3 rows and
                ' index 0 now holds the former second row.
                DA.Update(tblData)
                ' Save is switched off before moving so that cmdPrev_Click does not offer to save
                ' the record that was just deleted.
                cmdSave.Enabled = False
                If iCurrentRow > 0 Then
                    Call cmdPrev_Click(eventSender, eventArgs)
                ElseIf tblData.Rows.Count > 0 Then
                    Call Me.FillFields()
                Else
                    Call Me.ClearFields()
                    Me.cmdSave.Enabled = False
                End If
            End If
        End If
    End Sub
    Private Sub cmdFirst_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdFirst.Click
        ' Save enabled means unsaved edits. Yes saves, and if SaveFields failed validation Save
        ' stays enabled and navigation stops. Cancel stops. No falls through, and FillFields then
        ' overwrites the edits.
        If Me.cmdSave.Enabled Then
            Select Case MsgBox("You have made changes to this record. Would you like to save first?", MsgBoxStyle.YesNoCancel, "Save changes?")
                Case MsgBoxResult.Yes
                    Call Me.SaveFields()

                    If Me.cmdSave.Enabled Then
                        Exit Sub
                    End If
                Case MsgBoxResult.Cancel
                    Exit Sub
            End Select
        End If
        ' Only moves when not already on the first row. This also leaves an empty table alone,
        ' since iCurrentRow is then 0.
        If iCurrentRow > 0 Then
            iCurrentRow = 0
            Call Me.FillFields()
        End If
    End Sub
    Private Sub cmdLast_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdLast.Click
        If Me.cmdSave.Enabled Then
            Select Case MsgBox("You have made changes to this record. Would you like to save first?", MsgBoxStyle.YesNoCancel, "Save changes?")
                Case MsgBoxResult.Yes
                    Call Me.SaveFields()

                    If Me.cmdSave.Enabled Then
                        Exit Sub
                    End If
                Case MsgBoxResult.Cancel
                    Exit Sub
            End Select
        End If
        ' With an empty table Count - 1 is -1, so the check fails and nothing is filled. Otherwise
        ' the form always jumps to, and reloads, the last row.
        If iCurrentRow <= tblData.Rows.Count - 1 Then
            iCurrentRow = tblData.Rows.Count - 1
            Call Me.FillFields()
        End If
    End Sub
    Private Sub cmdLookup_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdLookup.Click
        Dim rowResult As DataRow

        If Me.cmdSave.Enabled Then
            Select Case MsgBox("You have made changes to this record. Would you like to save first?", MsgBoxStyle.YesNoCancel, "Save changes?")
                Case MsgBoxResult.Yes
                    Call Me.SaveFields()

                    If Me.cmdSave.Enabled Then
                        Exit Sub
                    End If
                Case MsgBoxResult.Cancel
                    Exit Sub
            End Select
        End If

        ' These globals hand the query to frmLookupBySQL, and the chosen value comes back in
        ' gloLookupResult. An empty string means nothing was picked.
        gloLookupFile = "CLICKTEXT_EDIT"
        gloLookupSQL = "SELECT [DISPLAY_TEXT],[EXPANDED_TEXT] FROM [CLICKTEXT] ORDER BY DISPLAY_TEXT"
        frmLookupBySQL.ShowDialog()

        If gloLookupResult <> "" Then
            ' Find searches the primary key that SetupForm sets to column index 1, so the returned
            ' value only matches when it is that column's value. A miss leaves the current record
            ' unchanged.
            rowResult = tblData.Rows.Find(gloLookupResult)
            If Not rowResult Is Nothing Then
                iCurrentRow = tblData.Rows.IndexOf(rowResult)
                Me.FillFields()
            End If
        End If
    End Sub

    Private Sub cmdNew_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdNew.Click
        If Me.cmdSave.Enabled Then
            Select Case MsgBox("You have made changes to this record. Would you like to save first?", MsgBoxStyle.YesNoCancel, "Save changes?")
                Case MsgBoxResult.Yes
                    Call Me.SaveFields()

                    If Me.cmdSave.Enabled Then
                        Exit Sub
                    End If
                Case MsgBoxResult.Cancel
                    Exit Sub
            End Select
        End If

        ' Clearing lblID marks the form as a new record, so the next SaveFields takes the insert
        ' branch.
        Me.ClearFields()
        Me.txtQCode.Focus()
    End Sub
    Private Sub cmdNext_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdNext.Click
        If Me.cmdSave.Enabled Then
            Select Case MsgBox("You have made changes to this record. Would you like to save first?", MsgBoxStyle.YesNoCancel, "Save changes?")
                Case MsgBoxResult.Yes
                    Call Me.SaveFields()

                    If Me.cmdSave.Enabled Then
                        Exit Sub
                    End If
                Case MsgBoxResult.Cancel
                    Exit Sub
            End Select
        End If
        ' Stops at the last row. An empty table never passes, because Count - 1 is -1.
        If iCurrentRow < tblData.Rows.Count - 1 Then
            iCurrentRow = iCurrentRow + 1
            Call Me.FillFields()
        End If
    End Sub
    Private Sub cmdPrev_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPrev.Click
        If Me.cmdSave.Enabled Then
            Select Case MsgBox("You have made changes to this record. Would you like to save first?", MsgBoxStyle.YesNoCancel, "Save changes?")
                Case MsgBoxResult.Yes
                    Call Me.SaveFields()

                    If Me.cmdSave.Enabled Then
                        Exit Sub
                    End If
                Case MsgBoxResult.Cancel
                    Exit Sub
            End Select
        End If
        If iCurrentRow > 0 Then
            iCurrentRow = iCurrentRow - 1
            Call Me.FillFields()
        End If
    End Sub
    Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSave.Click
        SaveFields()
        ' SaveFields leaves Save enabled whenever it exits early. A disabled button therefore
        ' means the save went through, and only then is the quick code handed back and the form
        ' closed for the AddNew and Edit load modes.
        If Me.cmdSave.Enabled = False Then
            Select Case gloFormLoadModifier
                Case "AddNew", "Edit"
                    gloLookupResult = Me.txtQCode.Text
                    Me.Close()
            End Select
        End If
    End Sub


    Private Sub frmClickText_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown

        ' F2 and Insert only run when their button is enabled, which keeps the permission checks.
        ' Page Up, Page Down, F3 and Escape call their handlers directly, and Delete has no key
        ' here.
        Select Case e.KeyCode
            Case Keys.Escape
                Call Me.cmdClose_Click(sender, e)
            Case Keys.F2
                If cmdSave.Enabled Then Call Me.cmdSave_Click(sender, e)
            Case Keys.PageDown
                Call Me.cmdNext_Click(sender, e)
            Case Keys.PageUp
                Call Me.cmdPrev_Click(sender, e)
            Case Keys.F3
                Call Me.cmdLookup_Click(sender, e)
            Case Keys.Insert
                If cmdNew.Enabled Then Call Me.cmdNew_Click(sender, e)
        End Select
    End Sub
    Private Sub frmClickText_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' The buttons start from the cached permissions. SetupForm then fills the first record,
        ' and FillFields switches Save off again.
        Me.cmdSave.Enabled = blnCanSave
        Me.cmdNew.Enabled = blnCanNew
        Me.cmdDelete.Enabled = blnCanDelete


        blnDontUpdateAgain = False
        Call Me.SetupForm()
    End Sub
    Private Sub SetupForm()
        ' Clearing first keeps fields from a previous load from showing when the table turns out
        ' empty. This matters when FillFields reloads the form after a schema update.
        Me.ClearFields()

        tblData = New DataTable
        DA = New SqlClient.SqlDataAdapter(conSQL & conSQLOrderBy, cnLocal)
        ' AddWithKey brings in the table's key information. SqlCommandBuilder needs a key or
        ' unique column to generate the UPDATE and DELETE commands below.
        DA.MissingSchemaAction = MissingSchemaAction.AddWithKey
        DA.Fill(tblData)
        ' Replaces the schema key with the second column, so that Rows.Find in the lookup and
        ' after an insert searches by that column.
        tblData.PrimaryKey = New DataColumn() {tblData.Columns(1)}
        cmdBuilder = New SqlClient.SqlCommandBuilder(DA)

        ' The generated commands are fetched once and set on the adapter, so every later DA.Update
        ' uses them against this SELECT's column list.
        DA.UpdateCommand = cmdBuilder.GetUpdateCommand
        DA.DeleteCommand = cmdBuilder.GetDeleteCommand
        DA.InsertCommand = cmdBuilder.GetInsertCommand

        If tblData.Rows.Count > 0 Then
            Call Me.FillFields()
        End If
    End Sub
#End Region

#Region "Form Data Routines"
    Private Sub ClearFields()

        Me.txtQCode.Text = ""

        Me.txtMessage.Text = ""

        Me.lblID.Text = ""
    End Sub
    Private Sub FillFields()
        ' ClearFields and the assignments below raise TextChanged, which turns Save on. That is
        ' why Save is switched off only at the very end, after the fields are set.
        Call Me.ClearFields()
        Dim iResponse As Int32

        Try
            Me.txtQCode.Text = tblData.Rows(iCurrentRow)("DISPLAY_TEXT").ToString
            Me.txtMessage.Text = tblData.Rows(iCurrentRow)(conDescField).ToString

            ' Runs after the message text is loaded so that the link markers in the new text get
            ' coloured, and rtbCopy has already been refreshed by txtMessage_TextChanged.
            Call ColorMyTextBox()

            Me.lblID.Text = tblData.Rows(iCurrentRow)("UID").ToString

        Catch ex As Exception
            ' A column missing from tblData raises a message containing this phrase. The code then
            ' tries UpdateTable once. On 0 it rebuilds the adapter and table through SetupForm,
            ' which calls FillFields again, and blnDontUpdateAgain stops that second call from
            ' looping.
            If InStr(ex.Message, "does not belong to table") > 0 And blnDontUpdateAgain = False Then
                blnDontUpdateAgain = True
                tblData.Dispose()
                DA.Dispose()
                iResponse = UpdateTable(conTableName)
                Select Case iResponse
                    Case 0
                        Call Me.SetupForm()
                    Case 250
                        MsgBox("We attempted to update the table structure for the table called '" & conTableName & "' but the definition for the table could not be found in the data definitions file. This can be caused by not having the most current version of TRXDATADEF.dat. Please contact support for an update", , "Error:" & iResponse)
                    Case 550
                        MsgBox("We attempted to update the table structure for the table called '" & conTableName & "' but the update has been attempted before, with no success. We cannot continue lest we risk losing data. Please contact support to resolve your data problem.", , "Error:" & iResponse)
                    Case Else
                        MsgBox("We attempted to update the table structure for the table called '" & conTableName & "' but the update was not successful. Please contact your support representative for a fix.", , "Error:" & iResponse)
                End Select
                ' Every error path exits before the last line, so Save keeps whatever state the
                ' TextChanged handlers gave it.
                Exit Sub
            Else
                MsgBox(ex.Message)
                Exit Sub
            End If
        End Try
        Me.cmdSave.Enabled = False
    End Sub
    Private Sub SaveFields()

        ' Apostrophes are refused here as well as at the keyboard, because text can also reach the
        ' box by other routes such as pasting.
        If InStr(1, Me.txtQCode.Text, "'") > 0 Then
            MsgBox("Quick-code cannot contain the character '", , "Invalid Character in Quick-Code")
            Exit Sub
        Else
            Dim strSQL As String

            ' A new record (empty lblID) conflicts with any row that has the same quick code. An
            ' existing record excludes its own UID, so saving it unchanged does not count as a
            ' duplicate.
            If Me.lblID.Text = "" Then
                strSQL = "SELECT * FROM CLICKTEXT WHERE DISPLAY_TEXT=@DisplayText"
            Else
                strSQL = "SELECT * FROM CLICKTEXT WHERE DISPLAY_TEXT=@DisplayText AND UID <> @UID"
            End If

            Using myCmd As New SqlClient.SqlCommand(strSQL, cnLocal)
                myCmd.Parameters.AddWithValue("@DisplayText", Me.txtQCode.Text)
                If Me.lblID.Text <> "" Then
                    myCmd.Parameters.AddWithValue("@UID", Me.lblID.Text)
                End If

                Try
                    Using myReader As SqlClient.SqlDataReader = myCmd.ExecuteReader
                        ' Any match is a duplicate. The first match's description is shown, and
                        ' the early exit leaves Save enabled so callers treat the save as failed.
                        If myReader.HasRows Then
                            myReader.Read()
                            MsgBox("The Quick-Code '" & Me.txtQCode.Text & "' has already been used to describe Click Text List: " & myReader(conDescField).ToString & "'. Please select a unique Quick-Code", , "Quick-Code must be Unique")
                            myReader.Close()
                            Exit Sub
                        End If
                        myReader.Close()
                    End Using
                Catch ex As SqlClient.SqlException
                    ' A database error during the duplicate check aborts the save in the same way,
                    ' with Save still enabled.
                    MsgBox(ex.Message)
                    Exit Sub
                End Try
            End Using

            Dim rowResult As DataRow
            Dim rowNew As DataRow

            If Me.lblID.Text = "" Then
                rowNew = tblData.NewRow
                rowNew("DISPLAY_TEXT") = Me.txtQCode.Text
                rowNew(conDescField) = Me.txtMessage.Text

                ' The new row is added to the local table and then pushed to the database through
                ' the generated INSERT command.
                tblData.Rows.Add(rowNew)
                DA.Update(tblData)
                ' Finds the inserted row by the primary key set in SetupForm and makes it current
                ' so FillFields redisplays it. If it is not found, iCurrentRow stays where it was.
                rowResult = tblData.Rows.Find(Me.txtQCode.Text)
                If Not rowResult Is Nothing Then
                    iCurrentRow = tblData.Rows.IndexOf(rowResult)
                    Call Me.FillFields()
                End If

            Else
                ' Edits go straight into the current DataRow, and DA.Update sends them through the
                ' generated UPDATE command.
                tblData.Rows(iCurrentRow)("DISPLAY_TEXT") = Me.txtQCode.Text
                tblData.Rows(iCurrentRow)(conDescField) = Me.txtMessage.Text
                DA.Update(tblData)
            End If
        End If
        ' Reached only after a successful insert or update, because every failure exits above.
        Me.cmdSave.Enabled = False
    End Sub
#End Region

    Private Sub txtQCode_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtQCode.KeyPress
        Dim sInvalid As String

        ' The blocked set includes the space and the apostrophe, which keeps the SaveFields
        ' apostrophe check from being reached by typing.
        sInvalid = "/" & Chr(92) & "?%:|<>][{}' " & Chr(34)

        If sInvalid.IndexOf(e.KeyChar) <> -1 Then
            e.Handled = True
        ElseIf Me.txtQCode.Text.Length > 9 Then
            If e.KeyChar <> ControlChars.Back Then
                e.Handled = True
            End If
        End If
    End Sub

#Region "Control Event Handlers"

    Private Sub ckPatient_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.cmdSave.Enabled = blnCanSave
    End Sub
    Private Sub ckNote_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub txtMessage_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMessage.KeyDown
        With Me.txtMessage

            Select Case e.KeyCode
                Case Keys.Left  'Left Arrow
                    ' When the caret sits just before an opening marker, it is moved one place
                    ' further left. The normal Left-arrow step then lands before the character
                    ' preceding the marker, so the marker is skipped.
                    If .SelectionStart > 0 And .SelectionStart < (.TextLength - 1) Then
                        If .Text.Substring(.SelectionStart, 1) = Chr(30) Or .Text.Substring(.SelectionStart, 1) = Chr(31) Then
                            .SelectionStart = .SelectionStart - 1
                        End If
                    End If

                Case Keys.Back  'Backspace
                    Dim iStart As Integer
                    Dim i As Integer

                    ' Backspace right after a closing marker deletes the whole link. It scans back
                    ' to the nearest opening marker and removes everything from it up to the
                    ' caret. Example: in "ab " + Chr(30) + "xy" + Chr(29) with the caret at 7, the
                    ' scan finds index 3, removes 4 characters and leaves the caret at 3.
                    If .SelectionStart > 0 AndAlso .Text.Substring(.SelectionStart - 1, 1) = Chr(29) Then
                        iStart = .SelectionStart - 1
                        For i = iStart To 0 Step -1
                            If .Text.Substring(i, 1) = Chr(30) Or .Text.Substring(i, 1) = Chr(31) Then
                                Exit For
                            End If
                        Next 'i
                        ' If no opening marker is found, the loop ends with i at -1 and the
                        ' ordinary Backspace runs.
                        If i > -1 Then
                            .Text = .Text.Remove(i, .SelectionStart - i)
                            e.SuppressKeyPress = True
                            .SelectionStart = i
                        End If
                    End If
            End Select
        End With
    End Sub
    Private Sub txtMessage_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMessage.SelectionChanged
        Dim iStart As Int32
        Dim iStop As Int32
        Dim i As Int32
        Dim blnClicktext As Boolean = False

        If blnMessingWithSelection = False Then
            blnMessingWithSelection = True
            With Me.txtMessage
                ' Requiring SelectionStart to be inside the text makes the
                ' Substring(SelectionStart, 1) reads below valid. A caret at the very end is left
                ' alone.
                If .Text.Length > 0 And .SelectionStart < (.Text.Length) Then
                    If .SelectionLength > 0 Then
                        iStop = .SelectionStart + .SelectionLength

                        ' Selection starting on a closing marker: extend it back to the opening
                        ' marker so the whole link, markers included, is selected.
                        If .Text.Substring(.SelectionStart, 1) = Chr(29) Then
                            For iStart = .SelectionStart To 0 Step -1
                                If .Text.Substring(iStart, 1) = Chr(30) Or .Text.Substring(iStart, 1) = Chr(31) Then
                                    Exit For
                                End If
                            Next
                            If iStart > -1 Then .Select(iStart, iStop - iStart + 1)

                        ' Selection starting just after an opening marker: start one earlier to
                        ' take in the marker, and stretch to whichever is further, the old end or
                        ' one past the next closing marker.
                        ElseIf .SelectionStart > 0 AndAlso (.Text.Substring(.SelectionStart - 1, 1) = Chr(30) Or .Text.Substring(.SelectionStart - 1, 1) = Chr(31)) Then
                            For i = .SelectionStart To .TextLength - 1
                                If .Text.Substring(i, 1) = Chr(29) Then
                                    Exit For
                                End If
                            Next
                            If i > .SelectionStart Then
                                .Select(.SelectionStart - 1, Math.Max(iStop, i + 1) - .SelectionStart + 1)
                            End If

                        ElseIf iStop < .TextLength AndAlso (.Text.Substring(iStop, 1) = Chr(30) Or .Text.Substring(iStop, 1) = Chr(31)) Then
                            iStop = -1
                            For i = .SelectionStart To .TextLength - 1
                                If .Text.Substring(i, 1) = Chr(29) Then
                                    iStop = i
                                    Exit For
                                End If
                            Next
                            If iStop > -1 Then .Select(.SelectionStart, iStop - .SelectionStart + 1)

                        Else
                            iStart = .SelectionStart
                            iStop = .SelectionStart + .SelectionLength
                            blnClicktext = False

                            ' Otherwise rtbCopy is probed for link formatting (underline plus red
                            ' or blue). Selecting inside the mirror does not move txtMessage's own
                            ' selection, and the character positions in the two boxes match.
                            With Me.rtbCopy
                                .Select(iStart, 1)
                                If .SelectionFont.Underline And (.SelectionColor = Color.Red Or .SelectionColor = Color.Blue) Then
                                    'we're Good
                                    For i = .SelectionStart To 0 Step -1
                                        If .Text.Substring(i, 1) = Chr(30) Or .Text.Substring(i, 1) = Chr(31) Then
                                            iStart = i
                                            ' The extra 1 makes up for the start moving back onto
                                            ' the opening marker. The end then covers the original
                                            ' selection, one character longer.
                                            iStop += 1
                                            Exit For
                                        End If
                                    Next
                                    blnClicktext = True

                                Else
                                    .Select(iStop, 1)
                                    If .SelectionFont.Underline And (.SelectionColor = Color.Red Or .SelectionColor = Color.Blue) Then
                                        'we're Good
                                        For i = iStop To .TextLength - 1
                                            If .Text.Substring(i, 1) = Chr(29) Then
                                                ' The end moves past the closing marker so the
                                                ' marker is part of the selection.
                                                iStop = i + 1
                                                Exit For
                                            End If
                                        Next

                                        blnClicktext = True
                                    End If
                                End If
                            End With

                            If blnClicktext Then .Select(iStart, iStop - iStart)
                        End If
                    Else
                        ' Caret with no selection, sitting on a closing marker: select from the
                        ' opening marker through the closer. Example: in "a " + Chr(30) + "xy" +
                        ' Chr(29) with the caret at 5, the scan finds index 2 and Select(2, 4)
                        ' covers indices 2 to 5.
                        If .Text.Substring(.SelectionStart, 1) = Chr(29) Then
                            For i = .SelectionStart To 0 Step -1
                                If .Text.Substring(i, 1) = Chr(30) Or .Text.Substring(i, 1) = Chr(31) Then
                                    Exit For
                                End If
                            Next
                            If i > -1 Then .Select(i, .SelectionStart - i + 1)

                        ElseIf .SelectionStart > 0 AndAlso (.Text.Substring(.SelectionStart - 1, 1) = Chr(30) Or .Text.Substring(.SelectionStart - 1, 1) = Chr(31)) Then
                            For i = .SelectionStart To .TextLength - 1
                                If .Text.Substring(i, 1) = Chr(29) Then
                                    Exit For
                                End If
                            Next
                            If i > .SelectionStart Then
                                ' The length of i - SelectionStart + 2 covers the opening marker
                                ' before the caret through the closing marker at i.
                                .Select(.SelectionStart - 1, i - .SelectionStart + 2)
                            End If

                        ' Caret inside coloured, underlined link text: scan both ways to the
                        ' enclosing markers. The link is selected only when the closer lies after
                        ' the opener.
                        ElseIf .SelectionFont.Underline And (.SelectionColor = Color.Red Or .SelectionColor = Color.Blue) Then
                            'we're Good
                            For i = .SelectionStart To 0 Step -1
                                If .Text.Substring(i, 1) = Chr(30) Or .Text.Substring(i, 1) = Chr(31) Then
                                    iStart = i
                                    Exit For
                                End If
                            Next

                            For i = .SelectionStart To .TextLength - 1
                                If .Text.Substring(i, 1) = Chr(29) Then
                                    iStop = i
                                    Exit For
                                End If
                            Next
                            If iStop > iStart And iStart > -1 Then
                                .Select(iStart, iStop - iStart + 1)
                            End If

                        End If
                    End If
                End If
            End With
            blnMessingWithSelection = False
        End If
    End Sub
    Private Sub txtMessage_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMessage.TextChanged
        ' Keeps rtbCopy's characters and formatting identical to txtMessage, since the selection
        ' code uses indices from one box in the other and reads link formatting from rtbCopy.
        Me.rtbCopy.Rtf = Me.txtMessage.Rtf
        Me.cmdSave.Enabled = blnCanSave
    End Sub
    Private Sub txtQCode_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtQCode.TextChanged
        Me.cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub ckBilling_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.cmdSave.Enabled = blnCanSave
    End Sub
    Private Sub ColorMyTextBox()

        Dim clrClickText As System.Drawing.Color = System.Drawing.Color.Blue
        Dim clrQuickList As System.Drawing.Color = System.Drawing.Color.Red
        Dim clrPlainText As System.Drawing.Color = System.Drawing.Color.Black

        Dim strChar As String
        Dim iStartQuick As Int32 = -1
        Dim iStartClick As Int32 = -1
        Dim iSelectionStart As Int32
        Dim i As Int32

        ' Set before any Select call, so that SelectionChanged ignores the many selection moves
        ' made while colouring.
        blnMessingWithSelection = True
        With Me.txtMessage
            iSelectionStart = .SelectionStart
            ' Everything is first reset to black, regular 8-point text, so spans whose markers
            ' were removed lose their old link look.
            .SelectAll()
            .SelectionColor = clrPlainText
            .SelectAll()
            .SelectionFont = New Font("Microsoft Sans Serif", 8)

            For i = 0 To (.Text.Length - 1)
                strChar = .Text.Substring(i, 1)
                Select Case strChar
                    ' Remembers the latest opening marker of each kind. A closing marker then
                    ' colours the characters strictly between the opener and itself, with the
                    ' markers left plain. Example: an opener at 2 and a closer at 5 give Select(3,
                    ' 2).
                    Case Chr(30)    'ClickText Opening
                        iStartClick = i
                    Case Chr(31)    'Quicklist Open tag
                        iStartQuick = i
                    Case Chr(29)

                        ' A pending quick-list opener is checked before a click-text opener, so if
                        ' both are open the span is coloured red.
                        If iStartQuick > -1 Then
                            .Select(iStartQuick + 1, i - iStartQuick - 1)
                            .SelectionColor = clrQuickList
                        ElseIf iStartClick > -1 Then
                            .Select(iStartClick + 1, i - iStartClick - 1)
                            .SelectionColor = clrClickText
                        End If
                        .SelectionFont = New Font("Microsoft Sans Serif", 8, FontStyle.Underline)
                        ' Both openers are cleared at each closing marker, so every opener pairs
                        ' only with the next closer.
                        iStartQuick = -1
                        iStartClick = -1
                End Select
            Next

            ' Puts the caret back where it was, or at the end if the text has become shorter, with
            ' nothing selected.
            If iSelectionStart <= .TextLength Then
                .SelectionStart = iSelectionStart
            Else
                .SelectionStart = .TextLength - 1
            End If
            .SelectionLength = 0
        End With

        ' The same colouring is applied to rtbCopy, because txtMessage_SelectionChanged reads the
        ' underline and colour of link text from the mirror.
        With Me.rtbCopy
            .SelectAll()
            .SelectionColor = clrPlainText
            .SelectAll()
            .SelectionFont = New Font("Microsoft Sans Serif", 8)

            For i = 0 To (.Text.Length - 1)
                strChar = .Text.Substring(i, 1)
                Select Case strChar
                    Case Chr(30)    'ClickText Opening
                        iStartClick = i
                    Case Chr(31)    'Quicklist Open tag
                        iStartQuick = i
                    Case Chr(29)

                        If iStartQuick > -1 Then
                            .Select(iStartQuick + 1, i - iStartQuick - 1)
                            .SelectionColor = clrQuickList
                        ElseIf iStartClick > -1 Then
                            .Select(iStartClick + 1, i - iStartClick - 1)
                            .SelectionColor = clrClickText
                        End If
                        .SelectionFont = New Font("Microsoft Sans Serif", 8, FontStyle.Underline)
                        iStartQuick = -1
                        iStartClick = -1
                End Select
            Next
        End With
        blnMessingWithSelection = False
    End Sub

    Private Sub cmdAddClickText_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAddClickText.Click
        gloLookupSQL = "SELECT DISPLAY_TEXT, EXPANDED_TEXT FROM CLICKTEXT ORDER BY DISPLAY_TEXT"
        frmLookupBySQL.ShowDialog()

        If gloLookupResult <> "" Then
            ' Replaces the current selection with a space, an opening marker, the chosen value and
            ' a closing marker. The text is then recoloured, and Save is enabled as an edit.
            Me.txtMessage.SelectedText = " " & Chr(30) & gloLookupResult & Chr(29)
            Call ColorMyTextBox()
            Me.cmdSave.Enabled = blnCanSave
        End If
    End Sub
    Private Sub cmdAddPicklist_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAddPicklist.Click
        gloLookupSQL = "SELECT DISTINCT DISPLAY_TEXT FROM QUICKLIST ORDER BY DISPLAY_TEXT"
        frmLookupBySQL.ShowDialog()


        If gloLookupResult <> "" Then
            ' Same as a click-text link but with the quick-list opening marker, so ColorMyTextBox
            ' shows it in red.
            Me.txtMessage.SelectedText = " " & Chr(31) & gloLookupResult & Chr(29)
            Call ColorMyTextBox()
            Me.cmdSave.Enabled = blnCanSave
        End If
    End Sub
    Private Sub cmdAddField_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAddField.Click
        gloLookupSQL = "SELECT QCODE, DESCRIPTION FROM NARRATIVE_FIELDS ORDER BY QCODE"
        frmLookupBySQL.ShowDialog()

        If gloLookupResult <> "" Then
            ' Field codes go in as plain bracketed text without markers, so they are neither
            ' coloured nor treated as one unit by the selection and Backspace handling.
            Me.txtMessage.SelectedText = "[" & gloLookupResult & "]"
            Me.cmdSave.Enabled = blnCanSave
        End If
    End Sub
#End Region
End Class
