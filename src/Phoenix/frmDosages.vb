' Edits the PKDOSAGE picklist one record at a time through a form bound by hand to an in-memory
' DataTable. SetupForm loads the whole table through a SqlDataAdapter whose insert, update and
' delete commands come from a SqlCommandBuilder. iCurrentRow selects the shown row: FillFields
' copies that row into the controls, and SaveFields writes them back and pushes the change to the
' database. cmdSave.Enabled doubles as the unsaved-changes flag: a description edit sets it, while
' a load or a successful save clears it, and every navigation handler checks it before moving.
' gloFormLoadModifier picks the mode at load, and in "AddNew" or "Edit" mode a successful save
' returns the QCode in gloLookupResult and closes the form.
Imports System.Data.SqlClient

Public Class frmDosages
   Dim tblData As DataTable
   ''' <summary>
   ''' Index into tblData.Rows of the shown record, converted with CInt at every access.
   ''' </summary>
   Dim iCurrentRow As Long
   Dim DA As SqlDataAdapter
   Dim cmdBuilder As SqlCommandBuilder
   ''' <summary>
   ''' Limits FillFields to one table-structure update per form load; only the Load handler resets
   ''' it, not SetupForm.
   ''' </summary>
   Dim blnDontUpdateAgain As Boolean
   Const conTableName As String = "PKDOSAGE"
   Const conFreindlyName As String = "Doage Picklist"
   ''' <summary>
   ''' Also the prefix for the duplicate check in SaveFields, which appends its own WHERE clause, so
   ''' it must stay free of WHERE and ORDER BY.
   ''' </summary>
   Const conSQL As String = "SELECT * FROM PKDOSAGE"
   Const conSQLOrderBy As String = " ORDER BY QCODE"
   Const conDescField As String = "DESCRIPTION"
   ''' <summary>
   ''' Permissions are read once when the form loads, not on each click.
   ''' </summary>
   Dim blnCanSave As Boolean
   ''' <summary>
   ''' blnCanNew and blnCanDelete only affect the buttons in the default mode; AddNew and Edit
   ''' disable New and Delete outright.
   ''' </summary>
   Dim blnCanNew As Boolean
   Dim blnCanDelete As Boolean

   Private Sub cmdClose_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdClose.Click
      Me.Close()
   End Sub
   Private Sub cmdDelete_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDelete.Click
      ' An empty lblID means the fields show no stored row (cleared or new), so there is nothing
      ' to delete.
      If lblID.Text <> "" Then
         If MsgBox("Are you sure you wish to delete this " & conFreindlyName & ": " & txtQCode.Text & "?", MsgBoxStyle.YesNoCancel, "Confirm Delete") = MsgBoxResult.Yes Then
            ' Delete only marks the row; DA.Update sends the DELETE and accepts the change,
            ' removing the row, so later rows shift down one index.
            tblData.Rows(CInt(iCurrentRow)).Delete()
            DA.Update(tblData)
            ' Cleared before calling cmdPrev_Click so it does not ask to save the record just
            ' deleted.
            cmdSave.Enabled = False
            ' Deleting row 3 of 5 moves to row 2; deleting row 0 while rows remain leaves the old
            ' row 1 at index 0, so FillFields reshows the same index.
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
      ' Shared save prompt: Yes saves and stays put if the save failed, No moves on and discards
      ' the edits, Cancel stays put.
      If cmdSave.Enabled = True Then
         Select Case MsgBox("You have made changes to this record. Would you like to save first?", MsgBoxStyle.YesNoCancel, "Save changes?")
            Case MsgBoxResult.Yes
               SaveFields()
               ' SaveFields leaves cmdSave enabled when validation, the duplicate check or the SQL
               ' query stops it, so Enabled still True means the save did not happen.
               If cmdSave.Enabled = True Then
                  Exit Sub
               End If
            Case MsgBoxResult.No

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
               If cmdSave.Enabled = True Then
                  Exit Sub
               End If
            Case MsgBoxResult.No

            Case MsgBoxResult.Cancel
               Exit Sub
         End Select
      End If
      ' On an empty table Count - 1 is -1, so the test fails and nothing is filled.
      If iCurrentRow <= tblData.Rows.Count - 1 Then
         iCurrentRow = tblData.Rows.Count - 1
         FillFields()
      End If
   End Sub
   Private Sub cmdLookup_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdLookup.Click
      Dim dr As DataRow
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
      ' Tells frmLookup which list to show; the chosen QCode comes back in gloLookupResult.
      gloLookupFile = "PKDOSAGE_EDIT"
      frmLookup.ShowDialog()
      If gloLookupResult <> "" Then
         ' Find searches the primary key set in SetupForm; if no row matches, the current position
         ' is kept.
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
      ' Only clears the controls; the empty lblID makes the next SaveFields insert instead of
      ' update.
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
      ' Stops at the last index, so PageDown on the last record does nothing.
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
               If cmdSave.Enabled = True Then
                  Exit Sub
               End If
            Case MsgBoxResult.No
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
      ' cmdSave disabled after SaveFields means the save went through.
      If cmdSave.Enabled = False Then
         Select Case gloFormLoadModifier
            Case "AddNew"
               gloLookupResult = txtQCode.Text
               Me.Close()
            Case "Edit"
               gloLookupResult = txtQCode.Text
               Me.Close()
            Case Else
         End Select
      End If
   End Sub
   Private Sub frmDosages_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
      ' Each shortcut except Escape checks that its button is enabled, so mode and permission
      ' limits also apply to the keys.
      Select Case e.KeyCode
         Case Keys.Escape
            cmdClose_Click(sender, e)
         Case Keys.F2
            If cmdSave.Enabled = True Then
               cmdSave_Click(sender, e)
            End If
         Case Keys.PageDown
            If cmdNext.Enabled = True Then
               cmdNext_Click(sender, e)
            End If
         Case Keys.PageUp
            If cmdPrev.Enabled = True Then
               cmdPrev_Click(sender, e)
            End If
         Case Keys.F3
            If cmdLookup.Enabled = True Then
               cmdLookup_Click(sender, e)
            End If
         Case Keys.Insert
            If cmdNew.Enabled = True Then
               cmdNew_Click(sender, e)
            End If
      End Select
   End Sub
   Private Sub frmDosages_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
      blnDontUpdateAgain = False
      ' Each right is requested with its own code (4, 2, 8) and cached in a flag.
      blnCanSave = HasPermission(dicUserSecurity, Me.Name, 4)
      blnCanNew = HasPermission(dicUserSecurity, Me.Name, 2)
      blnCanDelete = HasPermission(dicUserSecurity, Me.Name, 8)
      SetupForm()
   End Sub
   Private Sub SetupForm()
      Dim dr As DataRow
      ClearFields()
      tblData = New DataTable
      DA = New SqlDataAdapter(conSQL & conSQLOrderBy, cnLocal)
      ' AddWithKey loads key and column schema, including the MaxLength used below.
      DA.MissingSchemaAction = MissingSchemaAction.AddWithKey
      DA.Fill(tblData)
      ' The key is set by column position (the second column), not by name; every Rows.Find in the
      ' form depends on it.
      tblData.PrimaryKey = New DataColumn() {tblData.Columns(1)} 'Qcode is primary key
      cmdBuilder = New SqlCommandBuilder(DA)
      ' Fetching the commands explicitly stores them on the adapter rather than leaving them to be
      ' generated during Update.
      DA.UpdateCommand = cmdBuilder.GetUpdateCommand
      DA.DeleteCommand = cmdBuilder.GetDeleteCommand
      DA.InsertCommand = cmdBuilder.GetInsertCommand
      ' Limits description input to the length of the database column.
      txtDescription.MaxLength = tblData.Columns("Description").MaxLength

      Select Case gloFormLoadModifier
         Case "AddNew"
            ' Save is disabled first so cmdNew_Click does not prompt; then every other button is
            ' disabled so only the new record can be entered.
            cmdSave.Enabled = False
            cmdNew_Click(cmdNew, New System.EventArgs)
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
            ' gloLookupResult carries the QCode to open; if it is not found the fields stay blank.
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
            ' On an empty table the fields stay cleared and iCurrentRow is left as it was.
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
      Dim result As Integer
      ' Cleared first so a failed read shows blank fields rather than a mix of two records.
      ClearFields()
      Try
         ' Setting txtDescription fires TextChanged and enables Save; the line at the end of this
         ' method disables it again once all fields are loaded.
         txtQCode.Text = tblData.Rows(CInt(iCurrentRow))("QCode").ToString
         txtDescription.Text = tblData.Rows(CInt(iCurrentRow))("Description").ToString
         lblID.Text = tblData.Rows(CInt(iCurrentRow))("UID").ToString
      Catch ex As Exception
         ' A missing column is taken to mean an outdated table structure. UpdateTable runs once;
         ' on result 0 SetupForm reloads and refills, and blnDontUpdateAgain prevents another
         ' update if the column is still missing.
         If InStr(ex.Message, "does not belong to table") > 0 And blnDontUpdateAgain = False Then
            blnDontUpdateAgain = True
            tblData.Dispose()
            DA.Dispose()
            result = UpdateTable(conTableName)
            Select Case result
               Case 0
                  SetupForm()
               Case 250
                  MsgBox("We attempted to update the table structure for the table called '" & conTableName & "' but the definition for the table could not be found in the data definitions file. This can be caused by not having the most current version of TRXDATADEF.dat. Please contact support for an update", vbOKOnly, "Error:" & result)
               Case 550
                  MsgBox("We attempted to update the table structure for the table called '" & conTableName & "' but the update has been attempted before, with no success. We cannot continue lest we risk losing data. Please contact support to resolve your data problem.", vbOKOnly, "Error:" & result)
               Case Else
                  MsgBox("We attempted to update the table structure for the table called '" & conTableName & "' but the update was not successful. Please contact your support representative for a fix.", vbOKOnly, "Error:" & result)
            End Select
            Exit Sub
         Else
            MsgBox(ex.Message)
            Exit Sub
         End If
      End Try
      cmdSave.Enabled = False
   End Sub
   Private Sub SaveFields()
      Dim strSQL As String
      Dim drNew As DataRow
      Dim dr As DataRow
      ' The KeyPress filter only blocks typed characters, so pasted text is checked again here.
      If InStr(1, txtQCode.Text, "'") > 0 Then
         MsgBox("Quick-code cannot contain the character '", MsgBoxStyle.OkOnly, "Invalid Character in Quick-Code")
         Exit Sub
      End If
      ' A new record conflicts with any row using the same QCode; an existing one excludes itself
      ' by UID so keeping its own code is not a duplicate.
      If lblID.Text = "" Then
         strSQL = conSQL & " WHERE QCODE=@QCODE"
      Else
         strSQL = conSQL & " WHERE QCODE=@QCODE AND UID <> @UID"
      End If
      Using cmdCheck As New SqlCommand(strSQL, cnLocal)
         cmdCheck.Parameters.AddWithValue("@QCODE", txtQCode.Text)
         If lblID.Text <> "" Then
            cmdCheck.Parameters.AddWithValue("@UID", lblID.Text)
         End If
         Try
            ' Only SqlException is caught here; other exceptions propagate to the caller.
            Using drCheck As SqlDataReader = cmdCheck.ExecuteReader()
               If drCheck.HasRows = True Then
                  drCheck.Read()
                  ' Shows the description of the first conflicting row and leaves Save enabled.
                  MsgBox("The Quick-Code '" & txtQCode.Text & "' has already been used to describe " & conFreindlyName & ": " & drCheck(conDescField).ToString & "'. Please select a unique Quick-Code", MsgBoxStyle.OkOnly, "Quick-Code must be Unique")
                  drCheck.Close()
                  Exit Sub
               End If
               drCheck.Close()
            End Using
         Catch Exception As SqlException
            MsgBox(Exception.Message)
            Exit Sub
         End Try
      End Using
      ' After the INSERT the row is found again by QCode so iCurrentRow points at it and
      ' FillFields reloads the controls, including lblID, from that row.
      If lblID.Text = "" Then
         drNew = tblData.NewRow
         drNew("QCODE") = txtQCode.Text
         drNew(conDescField) = txtDescription.Text
         tblData.Rows.Add(drNew)
         DA.Update(tblData)
         dr = tblData.Rows.Find(txtQCode.Text)
         If Not dr Is Nothing Then
            iCurrentRow = tblData.Rows.IndexOf(dr)
            FillFields()
         End If
      Else
         ' Writes into the row at iCurrentRow, so it assumes the shown record is still the one at
         ' that index.
         tblData.Rows(CInt(iCurrentRow))("QCode") = txtQCode.Text
         tblData.Rows(CInt(iCurrentRow))("Description") = txtDescription.Text
         DA.Update(tblData)
      End If
      ' Reached only on success, marking the record as saved.
      cmdSave.Enabled = False
   End Sub
   Private Sub txtQCode_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtQCode.KeyPress
      Dim strInvalid As String
      ' Characters refused in a quick-code, including both single and double quotes.
      strInvalid = "/\?%:|<>][{}'" & """"
      If strInvalid.IndexOf(e.KeyChar) <> -1 Then
         e.Handled = True
      Else
         ' With 10 characters already present every key except Backspace is swallowed, which keeps
         ' the code to at most 10 typed characters.
         If txtQCode.Text.Length > 9 Then
            If Not e.KeyChar = ControlChars.Back Then
               e.Handled = True
            End If
         End If
      End If
   End Sub
   Private Sub txtDescription_TextChanged(sender As Object, e As EventArgs) Handles txtDescription.TextChanged
      ' Only description edits enable Save, and only with save permission; no handler here reacts
      ' to QCode edits.
      cmdSave.Enabled = blnCanSave
   End Sub
End Class
