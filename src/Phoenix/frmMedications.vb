''' <summary>
''' Maintains the PKMEDS medication picklist by loading the whole table into tblData through a
''' SqlDataAdapter, showing the row at index iCurrentRow in the text boxes, and pushing every
''' insert, edit and delete straight back with DA.Update. The Enabled state of cmdSave doubles as
''' the "unsaved changes" flag: the TextChanged handlers set it, while FillFields and a successful
''' SaveFields clear it. Every navigation handler checks that flag and offers to save before moving.
''' The shared gloFormLoadModifier picks the mode in SetupForm. The shared gloLookupResult carries a
''' quick-code in from frmLookup or a caller, and back out when a save closes the form in AddNew or
''' Edit mode.
''' </summary>
Public Class frmMedications

    ''' <summary>
    ''' The three permission flags are read once on load and reapplied by SetupForm; blnCanSave also
    ''' decides whether typing can ever mark the record as changed.
    ''' </summary>
    Dim blnCanSave As Boolean   'True if the user is allowed to write
    Dim blnCanNew As Boolean
    Dim blnCanDelete As Boolean
    ' Procedure for all non-group tables
    ' Unique Data transmitted

    ' Data table structure
    Dim tblData As DataTable
    ''' <summary>
    ''' Index into tblData.Rows of the record on screen; it is only meaningful while the table has
    ''' rows, and every navigation or save step must keep it pointing at the displayed record.
    ''' </summary>
    Dim iCurrentRow As Long
    Dim DA As SqlClient.SqlDataAdapter
    Dim cmdBuilder As SqlClient.SqlCommandBuilder
    ''' <summary>
    ''' Set the first time FillFields meets a missing column, so a structure update followed by
    ''' SetupForm is attempted at most once and cannot loop.
    ''' </summary>
    Dim blnDontUpdateAgain As Boolean

    ' Constants for this recordset
    Const conTableName As String = "PKMEDS"
    ''' <summary>
    ''' Used in the duplicate-quick-code check, in FillFields and in SaveFields to read and write
    ''' the description column by name.
    ''' </summary>
    Const conFreindlyName As String = "Medication Picklist"
    Const conSQL As String = "SELECT * FROM PKMEDS"
    Const conSQLOrderBy As String = " ORDER BY QCODE"
    Const conDescField As String = "DESCRIPTION" ' This variable needs to be set to whatever the description field is called in the underlying table
   
    Private Sub cmdClose_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdClose.Click

        Me.Close()

    End Sub

    ''' <summary>
    ''' An empty lblID means the screen holds an unsaved new record, so there is nothing in the
    ''' table to delete.
    ''' </summary>
    Private Sub cmdDelete_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDelete.Click
        ' Deletes the current record
        If lblID.Text <> "" Then
            ' Only Yes deletes; No and Cancel both leave the record alone.
            If MsgBox("Are you sure you wish to delete this Medication Picklist: " & txtQCode.Text & "?", MsgBoxStyle.YesNoCancel, "Confirm Delete") = vbYes Then
                ' Remove the current record and update
                tblData.Rows(iCurrentRow).Delete()

                ' Update sends the DELETE and accepts the change, which removes the row from Rows,
                ' so later rows shift down one index.
                DA.Update(tblData)
                ' Stepping back shows the previous record, e.g. deleting index 3 of 5 shows index
                ' 2; deleting index 0 stays at 0, which now holds the former second row.
                If iCurrentRow > 0 Then iCurrentRow = iCurrentRow - 1
                If tblData.Rows.Count > 0 Then
                    FillFields()
                Else
                    ClearFields()
                    ' The emptied fields may have re-enabled save through TextChanged, so it is
                    ' switched off again when no records remain.
                    cmdSave.Enabled = False
                End If

            End If

        End If
    End Sub

    Private Sub cmdFirst_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdFirst.Click

        ' The same save prompt opens each navigation handler: Yes saves and stops if save is still
        ' enabled, meaning SaveFields rejected the record; No discards the edits by moving on;
        ' Cancel stays put.
        If cmdSave.Enabled = True Then
            Select Case MsgBox("You have made changes to this record. Would you like to save first?", MsgBoxStyle.YesNoCancel, "Save changes?")
                Case MsgBoxResult.Yes
                    SaveFields()
                    If cmdSave.Enabled = True Then Exit Sub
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

        If cmdSave.Enabled = True Then
            Select Case MsgBox("You have made changes to this record. Would you like to save first?", MsgBoxStyle.YesNoCancel, "Save changes?")
                Case MsgBoxResult.Yes
                    SaveFields()
                    If cmdSave.Enabled = True Then Exit Sub
                Case MsgBoxResult.Cancel
                    Exit Sub
            End Select
        End If

        ' True whenever the index is in range, so this also redisplays the last row when already
        ' on it; with an empty table Count - 1 is -1 and nothing happens.
        If Not iCurrentRow > tblData.Rows.Count - 1 Then
            iCurrentRow = tblData.Rows.Count - 1
            FillFields()
        End If

    End Sub

    Private Sub cmdLookup_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdLookup.Click

        If cmdSave.Enabled = True Then
            Select Case MsgBox("You have made changes to this record. Would you like to save first?", MsgBoxStyle.YesNoCancel, "Save changes?")
                Case MsgBoxResult.Yes
                    SaveFields()
                    If cmdSave.Enabled = True Then Exit Sub
                Case MsgBoxResult.Cancel
                    Exit Sub
            End Select
        End If

        ' frmLookup reads gloLookupFile to choose what to list and returns the chosen quick-code
        ' in gloLookupResult; an empty result means nothing was picked.
        gloLookupFile = "PKMEDS_EDIT"
        frmLookup.ShowDialog()

        ' Populate screen from new data
        If gloLookupResult <> "" Then
            ' Find searches the key set in SetupForm (the column at index 1) with the returned
            ' quick-code.
            Dim r As DataRow = tblData.Rows.Find(gloLookupResult)
            If Not r Is Nothing Then
                iCurrentRow = tblData.Rows.IndexOf(r)
                FillFields()
            End If
        End If


    End Sub

    Private Sub cmdNew_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdNew.Click

        If cmdSave.Enabled = True Then
            Select Case MsgBox("You have made changes to this record. Would you like to save first?", MsgBoxStyle.YesNoCancel, "Save changes?")
                Case MsgBoxResult.Yes
                    SaveFields()
                    If cmdSave.Enabled = True Then Exit Sub
                Case MsgBoxResult.Cancel
                    Exit Sub
            End Select
        End If

        ' Clearing lblID marks the next save as an insert; clearing non-empty boxes fires
        ' TextChanged, which enables save if the user may save.
        ClearFields()
    End Sub

    Private Sub cmdNext_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdNext.Click

        If cmdSave.Enabled = True Then
            Select Case MsgBox("You have made changes to this record. Would you like to save first?", MsgBoxStyle.YesNoCancel, "Save changes?")
                Case MsgBoxResult.Yes
                    SaveFields()
                    If cmdSave.Enabled = True Then Exit Sub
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

        If cmdSave.Enabled = True Then
            Select Case MsgBox("You have made changes to this record. Would you like to save first?", MsgBoxStyle.YesNoCancel, "Save changes?")
                Case MsgBoxResult.Yes
                    SaveFields()
                    If cmdSave.Enabled = True Then Exit Sub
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

        ' Save and close window if appropriate
        SaveFields()

        ' Save still enabled means SaveFields refused the record, so the form stays open.
        If cmdSave.Enabled = False Then
            Select Case gloFormLoadModifier
                Case "AddNew", "Edit"
                    'User has selected 'OK' for edit or new so return this quick-code to the sender
                    gloLookupResult = txtQCode.Text
                    Me.Close()
            End Select
        End If

    End Sub

    Private Sub frmMedications_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles MyBase.KeyDown
        ' Shortcuts call the button handlers only when the matching button is enabled, so keys
        ' cannot bypass mode or permission restrictions; Escape always closes.
        Select Case e.KeyCode
            Case Keys.Escape
                cmdClose_Click(sender, e)
            Case Keys.F2
                If cmdSave.Enabled = True Then cmdSave_Click(sender, e)
            Case Keys.PageDown
                If cmdNext.Enabled = True Then cmdNext_Click(sender, e)
            Case Keys.PageUp
                If cmdPrev.Enabled = True Then cmdPrev_Click(sender, e)
            Case Keys.F3
                If cmdLookup.Enabled = True Then cmdLookup_Click(sender, e)
            Case Keys.Insert
                If cmdNew.Enabled = True Then cmdNew_Click(sender, e)

        End Select
    End Sub

    Private Sub frmMedications_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        ' Permissions are looked up under this form's Name in the user security dictionary.
        blnCanSave = HasPermission(dicUserSecurity, Me.Name, PERM_EDIT)
        blnCanNew = HasPermission(dicUserSecurity, Me.Name, PERM_ADD)
        blnCanDelete = HasPermission(dicUserSecurity, Me.Name, PERM_DELETE)
        cmdNew.Enabled = blnCanNew
        cmdSave.Enabled = blnCanSave
        cmdDelete.Enabled = blnCanDelete
        blnDontUpdateAgain = False
        Call SetupForm()

    End Sub

    ''' <summary>
    ''' Builds the in-memory table and adapter, then sets buttons and the first record for the
    ''' current mode; FillFields calls it again after a table structure update.
    ''' </summary>
    Private Sub SetupForm()


        ' Clear the fields
        ClearFields()

        tblData = New DataTable
        DA = New SqlClient.SqlDataAdapter(conSQL & conSQLOrderBy, cnLocal)
        ' AddWithKey brings key and column-length information into the schema, which the command
        ' builder and the MaxLength read further down depend on.
        DA.MissingSchemaAction = MissingSchemaAction.AddWithKey
        DA.Fill(tblData)
        ' The key is replaced with the column at index 1, so Rows.Find throughout the form matches
        ' against that column.
        tblData.PrimaryKey = {tblData.Columns(1)}
        ' Create command builder to handle updates
        cmdBuilder = New SqlClient.SqlCommandBuilder(DA)
        ' The builder derives UPDATE, DELETE and INSERT statements from the SELECT; without them
        ' DA.Update could not write changes back.
        DA.UpdateCommand = cmdBuilder.GetUpdateCommand
        DA.DeleteCommand = cmdBuilder.GetDeleteCommand
        DA.InsertCommand = cmdBuilder.GetInsertCommand

        'Set maximum length of description column
        txtDescription.MaxLength = tblData.Columns("Description").MaxLength

        Select Case gloFormLoadModifier

            ' The fields were cleared above, so cmdNew_Click finds save disabled, asks nothing,
            ' and its ClearFields changes no text; save stays off until the user types.
            Case "AddNew"
                ' User can not save until something is filled in, so set save button to disabled until something is entered
                cmdSave.Enabled = False

                ' Enable new record                
                cmdNew_Click(cmdNew, New System.EventArgs())

                ' Medications, Group Tables
                ' Disable lookup, first, prev, next and last
                cmdLookup.Enabled = False
                cmdFirst.Enabled = False
                cmdPrev.Enabled = False
                cmdNext.Enabled = False
                cmdLast.Enabled = False
                cmdNew.Enabled = False
                cmdDelete.Enabled = False

            ' Edit mode shows only the record whose quick-code the caller put in gloLookupResult;
            ' if it is not found the fields stay blank.
            Case "Edit"
                cmdSave.Enabled = False

                ' Medications, Group Tables
                ' Disable lookup, first, prev, next and last
                cmdLookup.Enabled = False
                cmdFirst.Enabled = False
                cmdPrev.Enabled = False
                cmdNext.Enabled = False
                cmdLast.Enabled = False
                cmdNew.Enabled = False
                cmdDelete.Enabled = False

                Dim r As DataRow = tblData.Rows.Find(gloLookupResult)
                If Not r Is Nothing Then
                    iCurrentRow = tblData.Rows.IndexOf(r)
                    FillFields()
                End If


            ' Browsing mode restores every button from the stored permissions, undoing the AddNew
            ' and Edit restrictions.
            Case Else

                ' Enable boxes as appropriate - first set defaults
                cmdSave.Enabled = blnCanSave
                cmdLookup.Enabled = True
                cmdFirst.Enabled = True
                cmdPrev.Enabled = True
                cmdNext.Enabled = True
                cmdLast.Enabled = True
                cmdNew.Enabled = blnCanNew
                cmdDelete.Enabled = blnCanDelete

                ' Fill fields
                If tblData.Rows.Count > 0 Then FillFields()

        End Select

    End Sub
    ''' <summary>
    ''' Also empties lblID, which SaveFields and cmdDelete_Click treat as "no stored record".
    ''' </summary>
    Private Sub ClearFields()
        ' clears the fields to allow a new one to be entered
        txtQCode.Text = ""
        txtDescription.Text = ""
        lblID.Text = ""

    End Sub
    ''' <summary>
    ''' Loads the row at iCurrentRow into the boxes and then marks the screen as unchanged; an index
    ''' outside the table falls into the Catch and its message is shown.
    ''' </summary>
    Private Sub FillFields()
        ' Populate the fields

        ' First Clear the fields
        ClearFields()

        ' Fill with current data
        Dim intUpdateResult As Integer
        Try

            txtQCode.Text = tblData.Rows(iCurrentRow).Item("QCode").ToString
            txtDescription.Text = tblData.Rows(iCurrentRow).Item(conDescField).ToString
            lblID.Text = tblData.Rows(iCurrentRow).Item("UID").ToString

        Catch exError As Exception
            ' report error
            If InStr(exError.Message, "does not belong to table") > 0 And blnDontUpdateAgain = False Then
                blnDontUpdateAgain = True 'Error has happened once, lets not try again
                tblData.Dispose()
                DA.Dispose()
                ' Try to update table structure
                intUpdateResult = UpdateTable(conTableName)
                Select Case intUpdateResult
                    Case 0
                        ' A return of 0 means the update worked, so the table and adapter are
                        ' rebuilt from scratch; 250 and 550 get their own messages and any other
                        ' code a general one.
                        SetupForm()
                    Case 250
                        MsgBox("We attempted to update the table structure for the table called '" & conTableName & "' but the definition for the table could not be found in the data definitions file. This can be caused by not having the most current version of TRXDATADEF.dat. Please contact support for an update", MsgBoxStyle.OkOnly, "Error:" & intUpdateResult)
                    Case 550
                        MsgBox("We attempted to update the table structure for the table called '" & conTableName & "' but the update has been attempted before, with no success. We cannot continue lest we risk losing data. Please contact support to resolve your data problem.", MsgBoxStyle.OkOnly, "Error:" & intUpdateResult)
                    Case Else
                        MsgBox("We attempted to update the table structure for the table called '" & conTableName & "' but the update was not successful. Please contact your support representative for a fix.", MsgBoxStyle.OkOnly, "Error:" & intUpdateResult)
                End Select
            Else
                MsgBox(exError.Message)
            End If
            ' Leaving here skips the line below, so the save flag keeps whatever state the filling
            ' left it in.
            Exit Sub
        End Try

        ' Filling the text boxes fired TextChanged and enabled save, so it is reset to show an
        ' unchanged record.
        cmdSave.Enabled = False

    End Sub
    Private Sub SaveFields()
        ' Save the record to the database
        If InStr(1, txtQCode.Text, "'", CompareMethod.Binary) > 0 Then
            MsgBox("Quick-code cannot contain the character '", MsgBoxStyle.OkOnly, "Invalid Character in Quick-Code")
            Exit Sub
        End If

        ' Check they are not trying to make two quick-codes the same (they have to be unique)
        Dim sSQL As String
        ' A new record must not match any stored quick-code; an existing one is checked against
        ' every row but its own UID.
        If lblID.Text = "" Then
            sSQL = "SELECT * FROM " & conTableName & " WHERE QCODE=@QCODE"
        Else
            ' Dont check quick-code for its own record
            sSQL = "SELECT * FROM " & conTableName & " WHERE QCODE=@QCODE AND UID <> @UID"

        End If
        Using cmd As New SqlClient.SqlCommand(sSQL, cnLocal)
            cmd.Parameters.AddWithValue("@QCODE", txtQCode.Text)
            If lblID.Text <> "" Then cmd.Parameters.AddWithValue("@UID", lblID.Text)
            Try
                Using dtr As SqlClient.SqlDataReader = cmd.ExecuteReader()
                    ' The first clashing row's description is shown, and exiting leaves save
                    ' enabled so callers know the save failed.
                    If dtr.HasRows Then
                        dtr.Read()
                        MsgBox("The Quick-Code '" & txtQCode.Text & "' has already been used to describe Medication Picklist: " & dtr.Item(conDescField).ToString & "'. Please select a unique Quick-Code", MsgBoxStyle.OkOnly, "Quick-Code must be Unique")
                        dtr.Close()
                        Exit Sub
                    End If
                    dtr.Close()
                End Using

            Catch ex As SqlClient.SqlException
                ' A database error during the check aborts the save with save still enabled.
                MsgBox(ex.Message)
                Exit Sub

            End Try
        End Using


        ' Update Local table
        Dim r As DataRow
        If lblID.Text = "" Then

            ' Add new record
            r = tblData.NewRow
            r("QCODE") = txtQCode.Text
            r(conDescField) = txtDescription.Text
            ' The new row is appended rather than placed in QCODE order, so its index is looked up
            ' again after the insert.
            tblData.Rows.Add(r)
            DA.Update(tblData)
            ' Find the row number for the new one
            r = tblData.Rows.Find(txtQCode.Text)
            If Not r Is Nothing Then
                iCurrentRow = tblData.Rows.IndexOf(r)
                ' FillFields reloads the new row into the boxes and clears the unsaved flag; if
                ' Find fails the screen keeps the typed values.
                FillFields()
            End If
        Else
            ' This writes to the row at iCurrentRow, which must still be the displayed record for
            ' the edit to land on the right row.
            tblData.Rows(iCurrentRow).Item("QCode") = txtQCode.Text
            tblData.Rows(iCurrentRow).Item(conDescField) = txtDescription.Text
            DA.Update(tblData)

        End If

        cmdSave.Enabled = False

    End Sub

    Private Sub txtQCode_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtQCode.KeyPress
        ' Some characters not allowed in fields because they mess up the filter system
        Dim strInvalidChars As String = "/\?%:|<>][{}'""" 'Invalid character for a name
        ' Blocked characters are never inserted; backspace is not in the list, so it always works.
        If strInvalidChars.IndexOf(e.KeyChar) <> -1 Then 'Invalid
            e.Handled = True
        Else
            ' Not allowed more than ten characters in name
            If txtQCode.Text.Length > 9 Then
                If e.KeyChar <> Chr(Keys.Back) Then
                    e.Handled = True
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Any edit marks the record as changed, but only for users allowed to save; without that right
    ''' the navigation handlers never prompt.
    ''' </summary>
    Private Sub txtQCode_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtQCode.TextChanged

        ' Data has changed, enable save button
            cmdSave.Enabled = blnCanSave
            

    End Sub
    Private Sub txtDescription_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDescription.TextChanged

        ' Data has changed, enable save button
            cmdSave.Enabled = blnCanSave
            
    End Sub
End Class
