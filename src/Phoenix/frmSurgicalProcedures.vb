' Maintains a picklist table of surgical procedures, each row holding a UID, a quick code and a
' description, through one Windows form. SetupForm loads every row in quick-code order into an
' in-memory DataTable via a SqlDataAdapter, whose insert, update and delete commands come from a
' SqlCommandBuilder. iCurrentRow indexes the displayed row, and FillFields copies that row into
' the text boxes. Navigation, lookup and new share one guard: while Save is enabled the record has
' unsaved edits, so the user must save, discard or cancel before the row changes. When
' gloFormLoadModifier is "AddNew" or "Edit", another screen opens the form for one record; a
' successful save then closes it and hands back the quick code.
Imports System.Data.SqlClient
Public Class frmSurgicalProcedures
	''' <summary>
	''' Holds every row of the table in QCODE order, as filled by SetupForm and refilled after an
	''' insert.
	''' </summary>
	Dim tblData As DataTable
    ''' <summary>
    ''' Index into tblData.Rows; a reload or a delete shifts which record a given index points to.
    ''' </summary>
    Dim iCurrentRow As Long
    Dim DA As SqlDataAdapter
    Dim cmdBuilder As SqlCommandBuilder
    ''' <summary>
    ''' Limits the table-structure upgrade in FillFields to one attempt; Load resets it, but the
    ''' SetupForm rerun after the upgrade does not.
    ''' </summary>
    Dim blnDontUpdateAgain As Boolean
    Const conTableName As String = "SURGICAL_PROCEDURES"
    Const conFreindlyName As String = "Surgical Procedure Picklist"
    Const conSQL As String = "SELECT * FROM SURGICAL_PROCEDURES"
	Const conSQLOrderBy As String = " ORDER BY QCODE"
	Const conDescField As String = "DESCRIPTION"
    ''' <summary>
    ''' These three are evaluated once, when the form instance is created, and then gate Save, New
    ''' and Delete in every mode.
    ''' </summary>
    Dim blnCanSave As Boolean = HasPermission(dicUserSecurity, Me.GetType().Name, PERM_EDIT)
    Dim blnCanNew As Boolean = HasPermission(dicUserSecurity, Me.GetType().Name, PERM_ADD)
    Dim blnCanDelete As Boolean = HasPermission(dicUserSecurity, Me.GetType().Name, PERM_DELETE)

    Private Sub cmdDelete_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDelete.Click
        ' lblID is empty for an unsaved new record, so only rows that exist in the database can be
        ' deleted.
        If Not lblID.Text = "" Then
            If MsgBox("Are you sure you wish to delete this item: " & txtQCode.Text & "?", _
                MsgBoxStyle.YesNoCancel, "Confirm Delete") = MsgBoxResult.Yes Then
                ' Update sends the DELETE; on success the adapter accepts the change, which drops
                ' the row from Rows so later rows move down one index.
                tblData.Rows(CInt(iCurrentRow)).Delete()
                DA.Update(tblData)
                ' Save is turned off before cmdPrev_Click so it moves without prompting. Deleting
                ' row 3 of 5 shows row 2; deleting row 0 shows the former row 1, now at index 0.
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
        End If
    End Sub

    Private Sub cmdFirst_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdFirst.Click
        If cmdSave.Enabled = True Then
            ' Same guard in every handler that changes the record: Yes saves, No carries on and
            ' lets FillFields or ClearFields overwrite the edits, Cancel stays put.
            Select Case MsgBox("You have made changes to this record. Would you like to save first?", MsgBoxStyle.YesNoCancel, "Save changes?")
                Case MsgBoxResult.Yes
                    SaveFields()
                    ' SaveFields leaves Save enabled when it refuses or fails (bad character,
                    ' duplicate code, SQL error), so the user stays on the edited record.
                    If cmdSave.Enabled = True Then
                        Exit Sub
                    End If
                Case MsgBoxResult.No
                Case MsgBoxResult.Cancel
                    Exit Sub
            End Select
        End If
        If iCurrentRow <= 0 Then
            Exit Sub
        End If
        iCurrentRow = 0
        FillFields()
    End Sub

    Private Sub cmdLast_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdLast.Click
        If cmdSave.Enabled = True Then
            Select Case MsgBox("You have made changes to this record. Would you like to save first?", MsgBoxStyle.YesNoCancel, "Save changes?")
                Case MsgBoxResult.Yes
                    SaveFields()
                    If cmdSave.Enabled = True Then
                        Exit Sub
                    End If
                Case MsgBoxResult.No
                Case MsgBoxResult.Cancel
                    Exit Sub
            End Select
        End If
        ' At the last row this test does not stop, so the same row is read from the table again.
        If iCurrentRow > tblData.Rows.Count - 1 Then
            Exit Sub
        End If
        iCurrentRow = tblData.Rows.Count - 1
        FillFields()
    End Sub

    Private Sub cmdLookup_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdLookup.Click
        If cmdSave.Enabled = True Then
            Select Case MsgBox("You have made changes to this record. Would you like to save first?", MsgBoxStyle.YesNoCancel, "Save changes?")
                Case MsgBoxResult.Yes
                    SaveFields()
                    If cmdSave.Enabled = True Then
                        Exit Sub
                    End If
                Case MsgBoxResult.No
                Case MsgBoxResult.Cancel
                    Exit Sub
            End Select
        End If
        Dim dr As DataRow
        ' Tells the shared lookup dialog which list to offer; its choice comes back in
        ' gloLookupResult, and an empty result is treated as no choice.
        gloLookupFile = "SURGICAL_PROCEDURES_EDIT"
        frmLookup.ShowDialog()
        If Not gloLookupResult = "" Then
            ' Find matches on the primary key set in SetupForm, which is then turned into a row
            ' index for FillFields.
            dr = tblData.Rows.Find(gloLookupResult)
            If Not dr Is Nothing Then
                iCurrentRow = tblData.Rows.IndexOf(dr)
                FillFields()
            End If
        End If
    End Sub

    Private Sub cmdNew_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdNew.Click
        If cmdSave.Enabled = True Then
            Select Case MsgBox("You have made changes to this record. Would you like to save first?", MsgBoxStyle.YesNoCancel, "Save changes?")
                Case MsgBoxResult.Yes
                    SaveFields()
                    If cmdSave.Enabled = True Then
                        Exit Sub
                    End If
                Case MsgBoxResult.No
                Case MsgBoxResult.Cancel
                    Exit Sub
            End Select
        End If
        ' An empty lblID marks the record as new for SaveFields; Save turns on through TextChanged
        ' once the user types.
        ClearFields()
    End Sub

    Private Sub cmdNext_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdNext.Click
        If cmdSave.Enabled = True Then
            Select Case MsgBox("You have made changes to this record. Would you like to save first?", MsgBoxStyle.YesNoCancel, "Save changes?")
                Case MsgBoxResult.Yes
                    SaveFields()
                    If cmdSave.Enabled = True Then
                        Exit Sub
                    End If
                Case MsgBoxResult.No
                Case MsgBoxResult.Cancel
                    Exit Sub
            End Select
        End If
        ' Stops on the last row; with an empty table Count - 1 is -1, so this also stops.
        If iCurrentRow >= tblData.Rows.Count - 1 Then
            Exit Sub
        End If
        iCurrentRow = iCurrentRow + 1
        FillFields()
    End Sub

    Private Sub cmdPrev_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPrev.Click
        If cmdSave.Enabled = True Then
            Select Case MsgBox("You have made changes to this record. Would you like to save first?", MsgBoxStyle.YesNoCancel, "Save changes?")
                Case MsgBoxResult.Yes
                    SaveFields()
                    If cmdSave.Enabled = True Then
                        Exit Sub
                    End If
                Case MsgBoxResult.No
                Case MsgBoxResult.Cancel
                    Exit Sub
            End Select
        End If
        If iCurrentRow <= 0 Then
            Exit Sub
        End If
        iCurrentRow = iCurrentRow - 1
        FillFields()
    End Sub

    Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSave.Click
        SaveFields()
        ' In AddNew or Edit mode the form was opened by another screen. It closes after a save that
        ' went through (Save off again) and returns the quick code through gloLookupResult.
        If cmdSave.Enabled = True Then Exit Sub
        Select Case gloFormLoadModifier
            Case "AddNew", "Edit"
                gloLookupResult = txtQCode.Text
                Me.Close()
        End Select
    End Sub

	Private Sub frmSurgicalProcedures_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
		Select Case e.KeyCode
			Case System.Windows.Forms.Keys.Escape
                ' Shortcuts call a handler only when its button is enabled, so permission and mode
                ' rules apply to the keyboard as well.
                cmdClose_Click(sender, e)
			Case System.Windows.Forms.Keys.F2
                If cmdSave.Enabled = True Then
                    cmdSave_Click(sender, e)
                End If
			Case System.Windows.Forms.Keys.PageDown
                If cmdNext.Enabled = True Then cmdNext_Click(sender, e)
			Case System.Windows.Forms.Keys.PageUp
                If cmdPrev.Enabled = True Then cmdPrev_Click(sender, e)
			Case System.Windows.Forms.Keys.F3
                If cmdLookup.Enabled = True Then cmdLookup_Click(sender, e)
			Case System.Windows.Forms.Keys.Insert
                If cmdNew.Enabled = True Then
                    cmdNew_Click(sender, e)
                End If
        End Select
	End Sub

    Private Sub frmSurgicalProcedures_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        'Obtain user permission for this form
        cmdNew.Enabled = blnCanNew
        cmdSave.Enabled = blnCanSave
        cmdDelete.Enabled = blnCanDelete
        blnDontUpdateAgain = False
        SetupForm()
    End Sub

    Private Sub SetupForm()
        ClearFields()
        ' New table and adapter on every call, because FillFields disposes both before calling
        ' SetupForm again.
        tblData = New DataTable
        DA = New SqlDataAdapter(conSQL & conSQLOrderBy, cnLocal)
        ' AddWithKey brings in key and column-length schema, which the command builder and the
        ' Description MaxLength below need.
        DA.MissingSchemaAction = MissingSchemaAction.AddWithKey
        DA.Fill(tblData)
        ' The second column becomes the key; every Rows.Find here is called with a quick code, so
        ' this is the column those lookups match.
        tblData.PrimaryKey = New System.Data.DataColumn() {tblData.Columns(1)}
        ' The builder derives its commands from the SELECT and the key information loaded above.
        cmdBuilder = New SqlCommandBuilder(DA)
        DA.UpdateCommand = cmdBuilder.GetUpdateCommand
        DA.DeleteCommand = cmdBuilder.GetDeleteCommand
        DA.InsertCommand = cmdBuilder.GetInsertCommand

        txtDescription.MaxLength = tblData.Columns("Description").MaxLength

        Select Case gloFormLoadModifier
            Case "AddNew"
                ' Save is turned off first so cmdNew_Click clears the fields without prompting;
                ' everything else is then locked to this one new record.
                cmdSave.Enabled = False
                cmdNew_Click(cmdNew, New System.EventArgs())
                cmdLookup.Enabled = False
                cmdFirst.Enabled = False
                cmdPrev.Enabled = False
                cmdNext.Enabled = False
                cmdLast.Enabled = False
                cmdNew.Enabled = False
                cmdDelete.Enabled = False
            Case "Edit"
                cmdSave.Enabled = False
                cmdLookup.Enabled = False
                cmdFirst.Enabled = False
                cmdPrev.Enabled = False
                cmdNext.Enabled = False
                cmdLast.Enabled = False
                cmdNew.Enabled = False
                cmdDelete.Enabled = False
                Dim dr As DataRow
                ' With no match the fields stay empty and lblID blank, so a save inserts a new row
                ' instead of editing.
                dr = tblData.Rows.Find(gloLookupResult)
                If Not dr Is Nothing Then
                    iCurrentRow = tblData.Rows.IndexOf(dr)
                    FillFields()
                End If
            Case Else
                cmdSave.Enabled = blnCanSave
                cmdLookup.Enabled = True
                cmdFirst.Enabled = True
                cmdPrev.Enabled = True
                cmdNext.Enabled = True
                cmdLast.Enabled = True
                cmdNew.Enabled = blnCanNew
                cmdDelete.Enabled = blnCanDelete
                If tblData.Rows.Count > 0 Then
                    FillFields()
                End If
        End Select
    End Sub

    Private Sub ClearFields()
        txtQCode.Text = ""
        txtDescription.Text = ""
        lblID.Text = ""
    End Sub

    Private Sub FillFields()
        ' Clearing first means a DBNull column leaves its box empty instead of keeping the
        ' previous record's value.
        ClearFields()
        Try
            If Not IsDBNull(tblData.Rows(CInt(iCurrentRow))("UID")) Then
                lblID.Text = tblData.Rows(CInt(iCurrentRow))("UID").ToString
            End If
            If Not IsDBNull(tblData.Rows(CInt(iCurrentRow))("QCode")) Then
                txtQCode.Text = tblData.Rows(CInt(iCurrentRow))("QCode").ToString
            End If
            If Not IsDBNull(tblData.Rows(CInt(iCurrentRow))("Description")) Then
                txtDescription.Text = tblData.Rows(CInt(iCurrentRow))("Description").ToString
            End If
        Catch ex As System.Exception
            ' A column name missing from the loaded table raises this message; the table and
            ' adapter are thrown away and the stored structure is upgraded once.
            If InStr(ex.Message, "does not belong to table", CompareMethod.Binary) > 0 And blnDontUpdateAgain = False Then
                blnDontUpdateAgain = True
                tblData.Dispose()
                DA.Dispose()
                Dim intResult As Integer
                intResult = UpdateTable(conTableName)
                Select Case intResult
                    Case 0
                        ' SetupForm rebuilds from the upgraded table and calls FillFields again;
                        ' because the flag stays True, a second failure only shows its message.
                        SetupForm()
                    Case 250
                        MsgBox("We attempted to update the table structure for the table called 'SURGICAL_PROCEDURES' but the definition for the table could not be found in the data definitions file. This can be caused by not having the most current version of TRXDATADEF.dat. Please contact support for an update", MsgBoxStyle.OkOnly, "Error:" & intResult)
                    Case 550
                        MsgBox("We attempted to update the table structure for the table called 'SURGICAL_PROCEDURES' but the update has been attempted before, with no success. We cannot continue lest we risk losing data. Please contact support to resolve your data problem.", MsgBoxStyle.OkOnly, "Error:" & intResult)
                    Case Else
                        MsgBox("We attempted to update the table structure for the table called 'SURGICAL_PROCEDURES' but the update was not successful. Please contact your support representative for a fix.", MsgBoxStyle.OkOnly, "Error:" & intResult)
                End Select
            Else
                ' Any other failure, such as an index outside Rows, is shown as is, and Exit Sub
                ' then skips the line that turns Save off.
                MsgBox(ex.Message)
            End If
            Exit Sub
        End Try
        ' Filling the boxes fires TextChanged, which enabled Save; turning it off marks the shown
        ' record as unchanged.
        cmdSave.Enabled = False
    End Sub

    Private Sub SaveFields()
        Dim dr As DataRow
        Dim strSQL As String

        ' KeyPress already blocks the apostrophe when typed, but pasted text does not raise
        ' KeyPress, so it is checked again here.
        If InStr(1, txtQCode.Text, "'") > 0 Then
            MsgBox("Quick-code cannot contain the character '", , "Invalid Character in Quick-Code")
        Else
            ' When editing, the record's own UID is excluded, so saving UID 12 with its unchanged
            ' code "ABC" is not counted as a duplicate of itself.
            If lblID.Text = "" Then
                strSQL = "SELECT * FROM SURGICAL_PROCEDURES WHERE QCODE=@QCODE"
            Else
                strSQL = "SELECT * FROM SURGICAL_PROCEDURES WHERE QCODE=@QCODE AND UID <> @UID"
            End If
            Using cmdTest As New SqlClient.SqlCommand(strSQL, cnLocal)
                cmdTest.Parameters.AddWithValue("@QCODE", txtQCode.Text)
                If Not lblID.Text = "" Then
                    cmdTest.Parameters.AddWithValue("@UID", lblID.Text)
                End If
                Try
                    Using dr1 As SqlClient.SqlDataReader = cmdTest.ExecuteReader
                        ' Only the first clashing row is read, to name its description in the
                        ' message.
                        If dr1.HasRows Then
                            dr1.Read()
                            MsgBox("The Quick-Code '" & txtQCode.Text & _
                                       "' has already been used to describe " & _
                                       conFreindlyName & ": " & dr1(conDescField).ToString & "'. Please select a unique Quick-Code", _
                                       , "Quick-Code must be Unique")
                            dr1.Close()
                            Exit Sub
                        Else
                            dr1.Close()
                        End If
                    End Using
                Catch ex As SqlClient.SqlException
                    MsgBox(ex.Message)
                    ' Leaving here keeps Save enabled, so the record still counts as unsaved.
                    Exit Sub
                End Try
            End Using

            If lblID.Text = "" Then
                dr = tblData.NewRow
                dr("QCODE") = txtQCode.Text
                dr(conDescField) = txtDescription.Text
                tblData.Rows.Add(dr)
                ' The insert goes to the database through the builder's command.
                DA.Update(tblData)
                ' The adapter does not read the new identity back, so the rows are read again for it.
                tblData.Clear()
                DA.Fill(tblData)
                ' The new row's index in QCODE order has to be looked up before reloading.
                dr = tblData.Rows.Find(txtQCode.Text)
                ' If the row is not found, iCurrentRow keeps its old value and Save is turned off
                ' at the end anyway.
                If Not dr Is Nothing Then
                    iCurrentRow = tblData.Rows.IndexOf(dr)
                    FillFields()
                End If
            Else
                ' tblData is not refilled here, so the row keeps its index even when a changed
                ' quick code would sort elsewhere.
                tblData.Rows(CInt(iCurrentRow))("QCODE") = txtQCode.Text
                tblData.Rows(CInt(iCurrentRow))(conDescField) = txtDescription.Text
                DA.Update(tblData)
            End If
            ' Save off is the signal of success that cmdSave_Click and the navigation guard both
            ' read.
            cmdSave.Enabled = False
        End If
    End Sub

    Private Sub txtQCode_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtQCode.KeyPress
        Dim strCheck As String
        ' Chr(39) is the apostrophe and Chr(34) the double quote, so both quote characters are
        ' blocked along with the symbols listed.
        strCheck = "/\?%*:|<>][{}" & Chr(39) & Chr(34)
        If Not strCheck.IndexOf(e.KeyChar) = -1 Then
            e.Handled = True
        ElseIf txtQCode.Text.Length > 9 Then
            If Not e.KeyChar = Chr(8) Then
                e.Handled = True
            End If
        End If
    End Sub

    Private Sub txtQCode_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtQCode.TextChanged
        ' Any edit enables Save only when the user may edit; without that right the guard never
        ' prompts and edits are replaced on navigation.
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub txtDescription_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDescription.TextChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub cmdClose_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdClose.Click
        ' Closing does not check for unsaved edits, and Escape comes here too.
        Me.Close()
    End Sub

End Class
