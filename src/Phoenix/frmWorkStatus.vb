Public Class frmWorkStatus
    Dim tblData As DataTable
    Dim iCurrentRow As Long
    Dim DA As SqlClient.SqlDataAdapter
    Dim cmdBuilder As SqlClient.SqlCommandBuilder
    Dim blnDontUpdateAgain As Boolean

    Private Const conTableName = "WORK_STATUS"
    Private Const conFreindlyName = "Work Status Picklist"
    Private Const conSQL = "SELECT * FROM WORK_STATUS"
    Private Const conSQLOrderBy = " ORDER BY QCODE"
    Private Const conDescField = "DESCRIPTION"

    ''' <summary>
    ''' These are evaluated once when the form is created. A change to the user's rights takes
    ''' effect only on a new instance.
    ''' </summary>
    Dim blnCanSave As Boolean = HasPermission(dicUserSecurity, Me.GetType().Name, PERM_EDIT)
    Dim blnCanNew As Boolean = HasPermission(dicUserSecurity, Me.GetType().Name, PERM_ADD)
    Dim blnCanDelete As Boolean = HasPermission(dicUserSecurity, Me.GetType().Name, PERM_DELETE)
    Private Sub cmdDelete_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDelete.Click
        'If lblID.Text is empty then this is a new record, delete is not relevant
        If lblID.Text = "" Then Exit Sub
        'Seek confirmation from user before deleting
        If MsgBox("Are you sure you wish to delete this item: " & txtQCode.Text & "?",
                  vbYesNoCancel,
                  "Confirm Delete") = vbYes Then
            'Delete ok: Delete then update database
            tblData.Rows(iCurrentRow).Delete()
            ' Update sends the DELETE and then removes the row from the table. As a result,
            ' iCurrentRow now points at the following record, and stepping back shows the one
            ' before it.
            DA.Update(tblData)
            'Now move to previous record, or refill index 0, without offering to save the deleted one
            cmdSave.Enabled = False
            If iCurrentRow > 0 Then
                cmdPrev_Click(eventSender, eventArgs)
            ElseIf tblData.Rows.Count > 0 Then
                FillFields()
            Else
                ClearFields()
                cmdSave.Enabled = False
            End If
        End If
    End Sub

    Private Sub cmdFirst_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdFirst.Click
        If cmdSave.Enabled Then
            Select Case MsgBox("You have made changes to this record. Would you like to save first?",
                               vbYesNoCancel,
                               "Save changes?")
                Case vbYes
                    SaveFields
                    ' SaveFields leaves Save enabled when it refuses to write, for example on a
                    ' bad character or a duplicate code. In that case navigation stops so the
                    ' edits are not lost. Answering No skips the save, and the new record then
                    ' overwrites the edits.
                    If cmdSave.Enabled Then
                        Exit Sub
                    End If
                Case vbCancel
                    Exit Sub
            End Select
        End If
        If iCurrentRow > 0 Then
            iCurrentRow = 0
            FillFields
        End If
    End Sub

    Private Sub cmdLast_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdLast.Click
        If cmdSave.Enabled Then
            Select Case MsgBox("You have made changes to this record. Would you like to save first?",
                               vbYesNoCancel,
                               "Save changes?")
                Case vbYes
                    SaveFields
                    If cmdSave.Enabled Then
                        Exit Sub
                    End If
                Case vbCancel
                    Exit Sub
            End Select
        End If
        If iCurrentRow <= tblData.Rows.Count - 1 Then
            iCurrentRow = tblData.Rows.Count - 1
            FillFields
        End If
    End Sub

    Private Sub cmdLookup_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdLookup.Click
        If cmdSave.Enabled Then
            Select Case MsgBox("You have made changes to this record. Would you like to save first?",
                               vbYesNoCancel,
                               "Save changes?")
                Case vbYes
                    SaveFields
                    If cmdSave.Enabled Then
                        Exit Sub
                    End If
                Case vbCancel
                    Exit Sub
            End Select
        End If
        gloLookupFile = "WORK_STATUS_EDIT"

        frmLookup.ShowDialog()
        ' An empty result means the lookup returned no code, and the current record stays in view.
        If gloLookupResult <> "" Then
            'Found a value
            Dim dataresult As DataRow
            dataresult = tblData.Rows.Find(gloLookupResult)
            If Not dataresult Is Nothing Then
                iCurrentRow = tblData.Rows.IndexOf(dataresult)
                FillFields
            End If
        End If
    End Sub


    Private Sub cmdNew_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdNew.Click

        If cmdSave.Enabled Then
            Select Case MsgBox("You have made changes to this record. Would you like to save first?",
                               vbYesNoCancel,
                               "Save changes?")
                Case vbYes
                    SaveFields
                    If cmdSave.Enabled Then
                        Exit Sub
                    End If
                Case vbCancel
                    Exit Sub
            End Select
        End If
        ClearFields

    End Sub

    Private Sub cmdNext_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdNext.Click

        If cmdSave.Enabled Then
            Select Case MsgBox("You have made changes to this record. Would you like to save first?",
                               vbYesNoCancel,
                               "Save changes?")
                Case vbYes
                    SaveFields
                    If cmdSave.Enabled Then
                        Exit Sub
                    End If
                Case vbCancel
                    Exit Sub
            End Select
        End If
        If iCurrentRow < tblData.Rows.Count - 1 Then
            iCurrentRow = iCurrentRow + 1
            FillFields
        End If
    End Sub

    Private Sub cmdPrev_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPrev.Click
        If cmdSave.Enabled Then
            Select Case MsgBox("You have made changes to this record. Would you like to save first?",
                               vbYesNoCancel,
                               "Save changes?")
                Case vbYes
                    SaveFields
                    If cmdSave.Enabled Then
                        Exit Sub
                    End If
                Case vbCancel
                    Exit Sub
            End Select
        End If
        If iCurrentRow > 0 Then
            iCurrentRow = iCurrentRow - 1
            FillFields
        End If
    End Sub

    Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSave.Click
        SaveFields

        ' In AddNew and Edit modes the form was opened to produce one value. The caller reads the
        ' saved quick code from gloLookupResult after the form closes, once the save went through
        ' (Save off again).
        If cmdSave.Enabled = True Then Exit Sub
        Select Case gloFormLoadModifier
            Case "AddNew", "Edit"
                'User invoked form in order to add/edit one value
                gloLookupResult = txtQCode.Text
                Me.close
            Case Else
                'Lookup instruction not to close
                'Do nothing
        End Select
    End Sub

	Private Sub frmWorkStatus_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown

		Select Case e.KeyCode

			Case Keys.Escape 'escape key
				' Escape closes straight away. Unlike the navigation keys, it does not offer to
				' save pending edits.
				cmdClose_Click(sender, e)


			Case Keys.F2 'F2 key
				' The keys honour the same enabled state as the buttons, so permissions and the
				' AddNew/Edit lockdown also apply from the keyboard.
				If cmdSave.Enabled Then
					cmdSave_Click(sender, e)
				End If

            Case Keys.PageDown ' Page down
                If cmdNext.Enabled Then
                    cmdNext_Click(sender, e)
                End If

            Case Keys.PageUp ' page Up 
                If cmdPrev.Enabled Then
                    cmdPrev_Click(sender, e)
                End If

            Case Keys.F3 'F3 key
                If cmdLookup.Enabled Then
                    cmdLookup_Click(sender, e)
                End If

            Case Keys.Insert ' Insert
                If cmdNew.Enabled Then
                    cmdNew_Click(sender, e)
                End If


            Case Else
        End Select

	End Sub


	Private Sub frmWorkStatus_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		cmdNew.Enabled = blnCanNew
		cmdDelete.Enabled = blnCanDelete
		blnDontUpdateAgain = False
		Call SetupForm

	End Sub

    Private Sub SetupForm()
        ClearFields()

        'Create dataset and populate
        tblData = New DataTable
        DA = New SqlClient.SqlDataAdapter("SELECT * FROM WORK_STATUS ORDER BY QCODE", cnLocal)
        ' AddWithKey brings in the key and column sizes with the data. The MaxLength applied to
        ' the description box below depends on this.
        DA.MissingSchemaAction = MissingSchemaAction.AddWithKey
        DA.Fill(tblData)
        ' Rows.Find in this form is always given a quick code, so this relies on the second column
        ' of SELECT * being QCODE. Reordering the table's columns would break every lookup.
        tblData.PrimaryKey = New DataColumn() {tblData.Columns(1)}

        'These following commands are to minimise the number of calls to SQL server. 
        'Rather than have DA.update trigger a call to get data to be inserted or updated,
        'and then rather than the tabledataadapter do it's own thing to figure out which event should be triggered and then request the data required for that event, we instead ask SQLbuilder to go off and get the required get, update, insert and delete commands, thus saving a whole lot of call time to SQL server
        cmdBuilder = New SqlClient.SqlCommandBuilder(DA)
        ' The commands are generated once here, which needs the SELECT to return a key. This way
        ' each Update does not have to rebuild them.
        DA.UpdateCommand = cmdBuilder.GetUpdateCommand()
        DA.DeleteCommand = cmdBuilder.GetDeleteCommand()
        DA.InsertCommand = cmdBuilder.GetInsertCommand()
        txtDescription.MaxLength = tblData.Columns.Item("Description").MaxLength

        Select Case gloFormLoadModifier
            Case "AddNew"
                cmdSave.Enabled = False
                ' Save has just been disabled, so no "save first?" prompt appears before the
                ' fields clear.
                cmdNew_Click(cmdNew,New System.EventArgs)
                cmdLookup.Enabled = False
                cmdFirst.Enabled = False
                cmdPrev.Enabled = False
                cmdNext.Enabled = False
                cmdLast.Enabled = False
                cmdNew.Enabled = False
                cmdDelete.Enabled = False
            Case "Edit"
                'Open up form with a specific record in view (not new) and disable any movement/new commands
                cmdSave.Enabled = False
                cmdLookup.Enabled = False
                cmdFirst.Enabled = False
                cmdPrev.Enabled = False
                cmdNext.Enabled = False
                cmdLast.Enabled = False
                cmdNew.Enabled = False
                cmdDelete.Enabled = False


                'Lets go get that record.
                Dim dataresult As DataRow
                ' On entry in Edit mode, gloLookupResult holds the quick code of the record to
                ' show. If it is not found, the fields stay empty.
                dataresult = tblData.Rows.Find(gloLookupResult)
                If Not dataresult Is Nothing Then
                    iCurrentRow = tblData.Rows.IndexOf(dataresult)
                    FillFields()
                End If

            Case Else
                'Standard Mode
                cmdSave.Enabled = blnCanSave
                cmdLookup.Enabled = True
                cmdFirst.Enabled = True
                cmdPrev.Enabled = True
                cmdNext.Enabled = True
                cmdLast.Enabled = True
                cmdNew.Enabled = blnCanNew
                cmdDelete.Enabled = blnCanDelete

                ' With no rows there is nothing to show, so the blank fields are left ready for a
                ' new entry.
                If tblData.Rows.Count > 0 Then FillFields()
        End Select
    End Sub

    Private Sub ClearFields()
        txtQCode.Text = ""
        txtDescription.Text = ""
        lblID.Text = ""
    End Sub

    Private Sub FillFields()
        ClearFields

        'Had to use try catch here in case the table structure is missing a field.
        Try


            ' NULL columns are left blank rather than shown as text.
            If Not IsDbNull(tblData.Rows(iCurrentRow).Item("UID")) Then
                lblID.Text = tblData.Rows(iCurrentRow).Item("UID").ToString
            End If
            If Not IsDbNull(tblData.Rows(iCurrentRow).Item("QCode")) Then
                txtQCode.Text = tblData.Rows(iCurrentRow).Item("QCode").ToString
            End If
            If Not IsDbNull(tblData.Rows(iCurrentRow).Item("Description")) Then
                txtDescription.Text = tblData.Rows(iCurrentRow).Item("Description").ToString
            End If

        Catch ex As Exception
            ' The flag allows only one attempt to repair the table per form load. If the reload
            ' through SetupForm hits a missing field again, it falls to the plain message instead
            ' of looping through UpdateTable.
            If InStr(ex.Message,"does not belong to table") > 0 And blnDontUpdateAgain = False Then
                blnDontUpdateAgain = True 'Don't want to go in an infinite loop now do we
                ' The old table and adapter are released here because SetupForm builds new ones.
                tblData.Dispose()
                DA.Dispose()
                Dim intUpdateTable As Integer
                intUpdateTable = UpdateTable(conTableName)
                ' As the messages below state, 0 means the structure was updated, 250 means no
                ' definition was found for the table, and 550 means the update was tried before.
                Select Case intUpdateTable
                    Case 0
                        Call SetupForm
                    Case 250
                        MsgBox("We attempted to update the table structure for the table " &
                               "called '" & conTableName & "' but the definition for the " &
                               "table could not be found in the data definitions file. " &
                               "This can be caused by not having the most current version " &
                               "of TRXDATADEF.dat. Please contact support for an update",
                               vbOKOnly,
                               "Error:" & intUpdateTable)
                    Case 550
                        MsgBox("We attempted to update the table structure for the table " &
                               "called '" & conTableName & "' but the update has been " &
                               "attempted before, with no success. We cannot continue lest we risk losing data. " &
                               "Please contact support to resolve your data problem.",
                               vbOKOnly,
                               "Error:" & intUpdateTable)

                    Case Else
                        MsgBox("We attempted to update the table structure for the table " &
                               "called '" & conTableName & "' but the update was not " &
                               "successful. Please contact your support representative for " &
                               "a fix.",
                               vbOKOnly,
                               "Error:" & intUpdateTable)
                End Select
            Else
                MsgBox(ex.Message)
            End If
            Exit Sub
        End Try

        ' Setting the text boxes above fires their TextChanged handlers, which turn Save on. Save
        ' is turned off last so that loading a record does not count as an unsaved change.
        cmdSave.Enabled = False
    End Sub

    Private Sub SaveFields()
        'Quick-Code cannot contain '
        If InStr(1,txtQCode.Text,"'") > 0 Then
            MsgBox("Quick-code cannot contain the character '",,"Invalid Character in Quick-Code")
            Exit Sub
        End If

        'QCode must be unique. We will use a direct query here rather than stored procedure as it is a faster means to find out a value
        Dim strSQL As String
        'Always have to allow for situation where person is looking at an existing record and changes the QCode to one used
        'elsewhere. If we look for just the QCode in table regardless of record, we will find ourselves as not being
        'unique
        'Therefore we search using QCode and also UID not being itself
        If lblID.Text = "" Then
            strSQL = "SELECT * FROM WORK_STATUS WHERE QCODE=@QCODE"
        Else
            ' An existing record is excluded from the check by its own UID. Without that,
            ' re-saving a record unchanged would find itself and be reported as a duplicate.
            strSQL = "SELECT * FROM WORK_STATUS WHERE QCODE=@QCODE AND UID <> @UID"
        End If

        Using cmdCheckUnique As New SqlClient.SqlCommand(strSQL, cnLocal)
            ' The code is sent as a parameter, so its text is never joined into the SQL.
            cmdCheckUnique.Parameters.AddWithValue("@QCODE", txtQCode.Text)
            If lblID.Text <> "" Then
                cmdCheckUnique.Parameters.AddWithValue("@UID", lblID.Text)
            End If
            Try
                Using dr As SqlClient.SqlDataReader = cmdCheckUnique.ExecuteReader()
                    ' Only the first matching record is reported. Its description is shown so the
                    ' user can see which entry already uses the code.
                    If dr.HasRows Then
                        dr.Read()
                        MsgBox("The Quick-Code '" & txtQCode.Text & "' has already been used to " &
                               "describe " & conFreindlyName & ": " &
                               dr(conDescField).ToString & "'. Please select a unique Quick-Code",, "Quick-Code must be Unique")
                        dr.Close()
                        Exit Sub
                    Else
                        dr.Close()
                    End If
                End Using

            Catch myerror As SqlClient.SqlException
                MsgBox(myerror.Message)
                Exit Sub
	
            End Try
        End Using

        If lblID.Text = "" Then
            'Adding a new record
            Dim datarowNew As DataRow = tblData.NewRow
            datarowNew("QCODE") = txtQCode.Text
            datarowNew(conDescField) = txtDescription.Text

            tblData.Rows.Add(datarowNew)
            DA.Update(tblData)
            ' The adapter does not read the new identity back, so the rows are read again for it.
            tblData.Clear()
            DA.Fill(tblData)
            'Must do a search to find out the new uID
            Dim dataresult As DataRow
            ' The record is located again by its quick code, because the key is QCODE and row
            ' positions move after the insert. FillFields then fills lblID from the reloaded row,
            ' and once it is filled, later saves take the edit path.
            dataresult = tblData.Rows.Find(txtQCode.Text)
            If Not dataresult Is Nothing Then
                iCurrentRow = tblData.Rows.IndexOf(dataresult)
                FillFields()
            End If

        Else
            'Editing a record
            tblData.Rows(iCurrentRow)("QCODE") = txtQCode.Text
            tblData.Rows(iCurrentRow)(conDescField) = txtDescription.Text

            DA.Update(tblData)

        End If

        ' Callers read Save being disabled as the sign that the write went through.
        cmdSave.Enabled = False

    End Sub


    Private Sub txtQCode_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtQCode.KeyPress
        ' The following characters are not permitted
        ' / \ ? % * : | " < > ] [ { } ' 
        Dim strExcludeChars As String
        ' Chr(34) adds the double quote, which cannot sit inside this literal.
        strExcludeChars = "/\?%*:|<>][{}'" & Chr(34)
        If strExcludeChars.IndexOf(e.KeyChar) <> -1 Then
            ' The Key is one of the ExcludeChars
            e.Handled = True
        Else
            'The key pressed is acceptable unless string has got too long
            If txtQCode.Text.Length > 9 Then
                ' Check for backspace (needs to be let through)
                If e.KeyChar <> Chr(Keys.Back) Then
                    e.Handled = True
                End If
            End If
        End If
    End Sub

    Private Sub txtQCode_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtQCode.TextChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub txtDescription_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDescription.TextChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub cmdClose_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub
End Class
