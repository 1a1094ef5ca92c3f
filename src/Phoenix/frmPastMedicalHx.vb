' Edits a picklist table of quick-codes and descriptions, one record at a time. SetupForm loads
' the whole table, ordered by QCODE, into tblData through an adapter whose insert, update and
' delete commands are generated, and iCurrentRow selects the row that FillFields copies into the
' text boxes. Any text change enables Save, and that enabled state is the unsaved-changes flag
' that every navigation handler checks before moving. SaveFields checks the quick-code for
' uniqueness against the database, then inserts or updates through the adapter. When
' gloFormLoadModifier is "AddNew" or "Edit", the form is locked to one record and, after a
' successful save, returns the quick-code in gloLookupResult and closes.
Imports System.Data.SqlClient


Public Class frmPastMedicalHx

	''' <summary>
	''' Holds every row of the table. SetupForm makes column index 1 its primary key, and the
	''' Rows.Find callers pass quick-code values, so they rely on that column holding the
	''' quick-code.
	''' </summary>
	Dim tblData As DataTable
	''' <summary>
	''' Index into tblData.Rows of the record on screen; the navigation handlers keep it between 0
	''' and Rows.Count - 1.
	''' </summary>
	Dim iCurrentRow As Long
	Dim DA As SqlDataAdapter
	Dim cmdBuilder As SqlCommandBuilder

	''' <summary>
	''' Reset only in the Load handler, so FillFields tries the table-structure update at most once
	''' per opening, even though that update calls SetupForm and therefore FillFields again.
	''' </summary>
	Dim blnDontUpdateAgain As Boolean
	Const conTableName As String = "PKPMHX"
	Const conFreindlyName As String = "Past Medical History Picklist"
	Const conSQL As String = "SELECT * FROM PKPMHX"
	Const conSQLOrderBy As String = " ORDER BY QCODE"
	Const conDescField As String = "DESCRIPTION"

	''' <summary>
	''' Permission flags read at load. The TextChanged handlers copy blnCanSave into Save, so
	''' without edit permission Save never turns on.
	''' </summary>
	Dim blnCanSave As Boolean
	Dim blnCanNew As Boolean
	Dim blnCanDelete As Boolean

	Private Sub cmdClose_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdClose.Click
		Me.Close()
	End Sub

	Private Sub cmdDelete_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDelete.Click
		' An empty lblID means no saved row is shown (a new or cleared record), so there is
		' nothing to delete. Only Yes deletes; No and Cancel both do nothing.
		If Me.lblID.Text <> "" Then
			If MsgBox("Are you sure you wish to delete this " & conFreindlyName & ": " & Me.txtQCode.Text & "?", MsgBoxStyle.YesNoCancel, "Confirm Delete") = MsgBoxResult.Yes Then
				'delete row...
				tblData.Rows(iCurrentRow).Delete()
				DA.Update(tblData)

				' Update accepts the deletion and removes the row, so the index now points at the
				' following row. Stepping back shows the row before the deleted one; when the first
				' row was deleted, the row now at its place is shown.
				Me.cmdSave.Enabled = False
				If iCurrentRow > 0 Then
					' Save was disabled just above, so cmdPrev_Click skips its save prompt and
					' only steps back.
					Me.cmdPrev_Click(eventSender, eventArgs)
				ElseIf tblData.Rows.Count > 0 Then
					FillFields()
				Else
					ClearFields()
					Me.cmdSave.Enabled = False
				End If
			End If
		End If
	End Sub

	Private Sub cmdFirst_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdFirst.Click

		' Choosing No moves on, and FillFields overwrites the edits. Choosing Yes saves, but
		' SaveFields leaves Save enabled when it rejects the input, so the move is abandoned.
		If Me.cmdSave.Enabled = True Then
			Select Case MsgBox("You have made changes to this record. Would you like to save first?", MsgBoxStyle.YesNoCancel, "Save changes?")
				Case MsgBoxResult.Yes
					Call Me.SaveFields()
					'if they forgot to enter something, then we can't move on and make another new
					If Me.cmdSave.Enabled = True Then Exit Sub
				Case MsgBoxResult.Cancel
					Exit Sub
			End Select
		End If

		' On the first row nothing is refilled, so edits kept after answering No stay in the
		' boxes.
		If iCurrentRow > 0 Then
			iCurrentRow = 0
			FillFields()
		End If

	End Sub

	Private Sub cmdLast_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdLast.Click

		If Me.cmdSave.Enabled = True Then
			Select Case MsgBox("You have made changes to this record. Would you like to save first?", MsgBoxStyle.YesNoCancel, "Save changes?")
				Case MsgBoxResult.Yes
					Call Me.SaveFields()
					'if they forgot to enter something, then we can't move on and make another new
					If Me.cmdSave.Enabled = True Then Exit Sub
				Case MsgBoxResult.Cancel
					Exit Sub
			End Select
		End If

		' True whenever the index is at or below the last row. With 5 rows and index 2 it moves to
		' 4; at index 4 it reloads row 4. With an empty table, Count - 1 is -1 and index 0 > -1,
		' so nothing happens.
		If Not iCurrentRow > tblData.Rows.Count - 1 Then
			iCurrentRow = tblData.Rows.Count - 1
			FillFields()
		End If
	End Sub

	Private Sub cmdLookup_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdLookup.Click
		' Tells frmLookup which list to show; the chosen key comes back in gloLookupResult, and an
		' empty result is treated as no selection.
		gloLookupFile = "PKPMHX_EDIT"

		'show the lookup dialog
		frmLookup.ShowDialog()

		'if a selection was made show it
		If gloLookupResult <> "" Then
			' Searches the primary key set in SetupForm. A key that is not found leaves the
			' current row unchanged.
			Dim R As DataRow = tblData.Rows.Find(gloLookupResult)
			If Not R Is Nothing Then
				Me.iCurrentRow = Me.tblData.Rows.IndexOf(R)
				FillFields()
			End If
		End If
	End Sub

	Private Sub cmdNew_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdNew.Click

		If Me.cmdSave.Enabled = True Then
			Select Case MsgBox("You have made changes to this record. Would you like to save first?", MsgBoxStyle.YesNoCancel, "Save changes?")
				Case MsgBoxResult.Yes
					Call Me.SaveFields()
					'if they forgot to enter something, then we can't move on and make another new
					If Me.cmdSave.Enabled = True Then Exit Sub
				Case MsgBoxResult.Cancel
					Exit Sub
			End Select
		End If

		' Emptying lblID is what makes the next SaveFields insert rather than update.
		Call ClearFields()

	End Sub

	Private Sub cmdNext_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdNext.Click

		If Me.cmdSave.Enabled = True Then
			Select Case MsgBox("You have made changes to this record. Would you like to save first?", MsgBoxStyle.YesNoCancel, "Save changes?")
				Case MsgBoxResult.Yes
					Call Me.SaveFields()
					'if they forgot to enter something, then we can't move on and make another new
					If Me.cmdSave.Enabled = True Then Exit Sub
				Case MsgBoxResult.Cancel
					Exit Sub
			End Select
		End If

		' With 3 rows, index 1 becomes 2; at index 2 the handler does nothing.
		If Not iCurrentRow >= tblData.Rows.Count - 1 Then
			iCurrentRow = iCurrentRow + 1
			FillFields()
		End If

	End Sub

	Private Sub cmdPrev_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPrev.Click

		If Me.cmdSave.Enabled = True Then
			Select Case MsgBox("You have made changes to this record. Would you like to save first?", MsgBoxStyle.YesNoCancel, "Save changes?")
				Case MsgBoxResult.Yes
					Call Me.SaveFields()
					'if they forgot to enter something, then we can't move on and make another new
					If Me.cmdSave.Enabled = True Then Exit Sub
				Case MsgBoxResult.Cancel
					Exit Sub
			End Select
		End If

		If Not Me.iCurrentRow <= 0 Then
			Me.iCurrentRow = iCurrentRow - 1
			FillFields()
		End If

	End Sub

	Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSave.Click

		Call SaveFields()

		' Save turning off is the only sign that SaveFields succeeded. In the locked modes the
		' caller gets the saved quick-code; in normal mode the form stays open.
		If Me.cmdSave.Enabled = False Then

			Select Case gloFormLoadModifier
				Case "AddNew", "Edit"
					gloLookupResult = txtQCode.Text
					Me.Close()
				Case Else

			End Select

		End If

	End Sub

	''' <summary>
	''' This works because KeyPreview is set. Escape closes without asking to save. The other keys
	''' respect the current state of their buttons.
	''' </summary>
	Private Sub frmPastMedicalHx_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

		'esc
		If e.KeyCode = Keys.Escape Then

			Call cmdClose_Click(sender, e)

			'F2
		ElseIf e.KeyCode = Keys.F2 Then

			' Keyboard shortcuts call the handlers directly, so each one checks its button's
			' Enabled state to keep the same permissions and mode locks.
			If Me.cmdSave.Enabled = True Then
				Call cmdSave_Click(sender, e)
			End If

			'pagedown
		ElseIf e.KeyCode = Keys.Next Then

			If Me.cmdNext.Enabled = True Then
				Call cmdNext_Click(sender, e)
			End If

			'pageup
		ElseIf e.KeyCode = Keys.Prior Then

			If Me.cmdPrev.Enabled = True Then
				Call cmdPrev_Click(sender, e)
			End If

			'f3
		ElseIf e.KeyCode = Keys.F3 Then

			If Me.cmdLookup.Enabled = True Then
				Call cmdLookup_Click(sender, e)
			End If

			'insert
		ElseIf e.KeyCode = Keys.Insert Then

			If Me.cmdNew.Enabled = True Then
				Call cmdNew_Click(sender, e)
			End If

		End If

	End Sub

	Private Sub frmPastMedicalHx_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

		' Must run before SetupForm, whose default branch copies these flags onto the buttons.
		Me.blnCanSave = HasPermission(dicUserSecurity, Me.Name, PERM_EDIT)
		Me.blnCanNew = HasPermission(dicUserSecurity, Me.Name, PERM_ADD)
		Me.blnCanDelete = HasPermission(dicUserSecurity, Me.Name, PERM_DELETE)

		Me.cmdNew.Enabled = Me.blnCanNew
		Me.cmdSave.Enabled = Me.blnCanSave
		Me.cmdDelete.Enabled = Me.blnCanDelete
		blnDontUpdateAgain = False

		Call SetupForm()
	End Sub

	''' <summary>
	''' Runs at load and again from FillFields after a structure update, so it rebuilds tblData and
	''' the adapter from scratch.
	''' </summary>
	Private Sub SetupForm()

		Call ClearFields()

		tblData = New DataTable

		Me.DA = New SqlDataAdapter(conSQL & conSQLOrderBy, cnLocal)
		Me.DA.MissingSchemaAction = MissingSchemaAction.AddWithKey
		Me.DA.Fill(tblData)
		' Replaces any key taken from the schema with the second column, which Rows.Find relies
		' on.
		tblData.PrimaryKey = New DataColumn() {tblData.Columns.Item(1)}
		' The builder derives the INSERT, UPDATE and DELETE statements from the SELECT. These
		' commands are what DA.Update runs for added, changed and deleted rows.
		cmdBuilder = New SqlCommandBuilder(DA)
		Me.DA.UpdateCommand = cmdBuilder.GetUpdateCommand
		Me.DA.DeleteCommand = cmdBuilder.GetDeleteCommand
		Me.DA.InsertCommand = cmdBuilder.GetInsertCommand

		Select Case gloFormLoadModifier
			Case Is = "AddNew"
				' Disabled first so cmdNew_Click does not prompt to save.
				Me.cmdSave.Enabled = False
				Call cmdNew_Click(Me.cmdNew, New System.EventArgs())
				'disable all of the other buttons, since they are adding new, and we don't want to go to another record
				Me.cmdLookup.Enabled = False
				Me.cmdFirst.Enabled = False
				Me.cmdPrev.Enabled = False
				Me.cmdNext.Enabled = False
				Me.cmdLast.Enabled = False
				Me.cmdNew.Enabled = False
				Me.cmdDelete.Enabled = False

			Case Is = "Edit"
				Me.cmdSave.Enabled = False

				'disable all of the other buttons, since they are editing, and we don't want to go to another record
				Me.cmdLookup.Enabled = False
				Me.cmdFirst.Enabled = False
				Me.cmdPrev.Enabled = False
				Me.cmdNext.Enabled = False
				Me.cmdLast.Enabled = False
				Me.cmdNew.Enabled = False
				Me.cmdDelete.Enabled = False

				'lookup the primary key
				Dim R As DataRow = tblData.Rows.Find(gloLookupResult)
				If Not R Is Nothing Then
					Me.iCurrentRow = Me.tblData.Rows.IndexOf(R)
					FillFields()
				End If
			Case Else
				Me.cmdSave.Enabled = Me.blnCanSave
				Me.cmdLookup.Enabled = True
				Me.cmdFirst.Enabled = True
				Me.cmdPrev.Enabled = True
				Me.cmdNext.Enabled = True
				Me.cmdLast.Enabled = True
				Me.cmdNew.Enabled = Me.blnCanNew
				Me.cmdDelete.Enabled = Me.blnCanDelete

				' An empty table leaves the cleared boxes and index 0.
				If tblData.Rows.Count > 0 Then
					Call FillFields()
				End If
		End Select

	End Sub

	Private Sub ClearFields()
		txtQCode.Text = ""
		txtDescription.Text = ""
		lblID.Text = ""
	End Sub

	Private Sub FillFields()

		' Cleared first, so a failed read leaves blank fields rather than a mix of two records.
		Call ClearFields()

		Try
			txtQCode.Text = tblData.Rows(iCurrentRow).Item("QCode").ToString
			txtDescription.Text = tblData.Rows(iCurrentRow).Item("Description").ToString
			lblID.Text = tblData.Rows(iCurrentRow).Item("UID").ToString
		Catch ex As Exception
			' A missing-column error is taken to mean the table structure is out of date.
			' UpdateTable returning 0 counts as success, and the form is rebuilt; other codes only
			' show a message.
			If InStr(ex.Message, "does not belong to table") > 0 And Not blnDontUpdateAgain Then

				blnDontUpdateAgain = True
				' Disposed here because SetupForm creates new instances.
				tblData.Dispose()
				DA.Dispose()
				Dim intResult As Integer = UpdateTable(conTableName)
				Select Case intResult
					Case Is = 0
						Call Me.SetupForm()
					Case Is = 250
						MsgBox("We attempted to update the table structure for the table called '" & conTableName & "' but the definition for the table could not be found in the data definitions file. This can be caused by not having the most current version of TRXDATADEF.dat. Please contact support for an update", MsgBoxStyle.OkOnly, "Error:" & intResult)
					Case Is = 550
						MsgBox("We attempted to update the table structure for the table called '" & conTableName & "' but the update has been attempted before, with no success. We cannot continue lest we risk losing data. Please contact support to resolve your data problem.", MsgBoxStyle.OkOnly, "Error:" & intResult)
					Case Else
						MsgBox("We attempted to update the table structure for the table called '" & conTableName & "' but the update was not successful. Please contact your support representative for a fix.", MsgBoxStyle.OkOnly, "Error:" & intResult)
				End Select

			Else
				MsgBox(ex.Message)
			End If
			' Leaves Save in whatever state the cleared boxes set.
			Exit Sub
		End Try

		' Filling the boxes fired TextChanged and enabled Save, so it is turned off here to mark
		' the record as unchanged.
		Me.cmdSave.Enabled = False

	End Sub

	''' <summary>
	''' Returns nothing; success shows only as Save being disabled at the end, and every rejection
	''' path exits with Save still enabled.
	''' </summary>
	Private Sub SaveFields()
		If InStr(1, txtQCode.Text, "'") > 0 Then
			MsgBox("Quick-code cannot contain the character '", MsgBoxStyle.OkOnly, "Invalid Character in Quick-Code")
		Else

			Dim strSQL As String
			' A new record clashes with any row using the code. An existing record excludes its
			' own UID, so re-saving "ABC" on the row that already holds "ABC" passes.
			If lblID.Text = "" Then
				strSQL = "SELECT * FROM PKPMHX WHERE QCODE=@QCODE"
			Else
				strSQL = "SELECT * FROM PKPMHX WHERE QCODE=@QCODE AND UID <> @UID"
			End If

			Using cmdTemp As New SqlCommand(strSQL, cnLocal)
				cmdTemp.Parameters.AddWithValue("@QCODE", txtQCode.Text)
				If lblID.Text <> "" Then
					cmdTemp.Parameters.AddWithValue("@UID", lblID.Text)
				End If
				Try
					Using rdrTemp As SqlDataReader = cmdTemp.ExecuteReader()
						If rdrTemp.HasRows Then
							rdrTemp.Read()
							' Only the first clashing row's description is shown.
							MsgBox("The Quick-Code '" & txtQCode.Text & "' has already been used to describe " & conFreindlyName & ": " & rdrTemp.Item(conDescField).ToString & "'. Please select a unique Quick-Code", MsgBoxStyle.OkOnly, "Quick-Code must be Unique")
							rdrTemp.Close()
							Exit Sub
						End If
						rdrTemp.Close()
					End Using

				Catch ex As SqlException
					MsgBox(ex.Message)
					Exit Sub
				End Try
			End Using

			If lblID.Text = "" Then
				Dim R As DataRow

				R = tblData.NewRow
				R.Item("QCODE") = Me.txtQCode.Text
				R.Item(conDescField) = Me.txtDescription.Text
				tblData.Rows.Add(R)
				DA.Update(tblData)

				' Found again by quick-code so iCurrentRow points at the new row and FillFields
				' reloads it.
				Dim RR As DataRow = Me.tblData.Rows.Find(Me.txtQCode.Text)
				If Not RR Is Nothing Then
					Me.iCurrentRow = Me.tblData.Rows.IndexOf(RR)
					FillFields()
				End If

			Else
				' Changes the in-memory row and then pushes it with the generated update command.
				tblData.Rows(iCurrentRow).Item("QCode") = txtQCode.Text
				tblData.Rows(iCurrentRow).Item("Description") = txtDescription.Text
				DA.Update(tblData)

			End If

			Me.cmdSave.Enabled = False

		End If

	End Sub

	Private Sub txtQCode_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtQCode.KeyPress
		' Any listed character is swallowed. Otherwise, once the box holds 10 characters, only
		' Backspace gets through; for example, with "ABCDEFGHIJ" any further letter is rejected.
		Dim strInvalidChars As String = "/\?%:|<>][{}'"""
		If strInvalidChars.IndexOf(e.KeyChar) <> -1 Then
			e.Handled = True
		Else
			If txtQCode.Text.Length > 9 Then
				If e.KeyChar <> ChrW(Keys.Back) Then e.Handled = True
			End If
		End If
	End Sub

	Private Sub txtDescription_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDescription.TextChanged
		' Fires for programmatic changes too, which is why FillFields disables Save after filling
		' the boxes.
		Me.cmdSave.Enabled = Me.blnCanSave
	End Sub

	Private Sub txtQCode_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtQCode.TextChanged
		Me.cmdSave.Enabled = Me.blnCanSave
	End Sub

End Class
