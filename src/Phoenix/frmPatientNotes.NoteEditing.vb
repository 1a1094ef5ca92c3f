' Lets the user browse, edit, add and delete a patient's notes. Picking a patient in the lookup
' sets the window title and fills the grid. A grid row or header button loads one note's stored
' document into the rich-text editor, and Save inserts or updates that row and writes an audit
' entry. iUID holds the UID of the note in the editor, with -1 meaning a new unsaved note, and it
' decides whether SaveNote inserts or updates. cmdSaveNote.Enabled also serves as the
' unsaved-changes flag, checked before another note is loaded or a new one is started.
Imports DevExpress.XtraRichEdit
Imports DevExpress.XtraRichEdit.API.Native
Imports System.IO
Partial Public Class frmPatientNotes
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Patient rows bound to the lookup: UID is the stored value and QCODE is the text shown.
    ''' </summary>
    Private tblPatient As DataTable
    ''' <summary>
    ''' SaveNote compares this form's Name with "frmPatient" and casts it before calling its
    ''' LoadPatientNotes.
    ''' </summary>
    Private frmCallingForm As Form 'this has to be done so we know which form to refresh after a save is completed

    Friend WithEvents splitPatientNotes As System.Windows.Forms.SplitContainer
    Friend WithEvents flxPatientNotes As System.Windows.Forms.DataGridView
    Friend WithEvents sluPatient As DevExpress.XtraEditors.SearchLookUpEdit
    Friend WithEvents lcgPatientNotes As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents rtfNote As DevExpress.XtraRichEdit.RichEditControl
    Friend WithEvents txtTitle As DevExpress.XtraEditors.TextEdit
    Friend WithEvents cmdSaveNote As DevExpress.XtraEditors.SimpleButton
    ''' <summary>
    ''' Holds each note's UID. Load, EditNote, double-click and delete all find or read the note
    ''' through this column.
    ''' </summary>
    Friend WithEvents colUID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colTitle As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colCreatedOn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colCreatedBy As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colModifiedOn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colModifiedBy As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' Filled from BILLING, and colApptIID from APPT_ID. A note inserted by SaveNote stores -1 in
    ''' both.
    ''' </summary>
    Friend WithEvents colBilling As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colApptIID As System.Windows.Forms.DataGridViewTextBoxColumn

    ''' <summary>
    ''' Fills the lookup, then applies the values passed in: patient, note to open, and mode ("N"
    ''' new, "E" edit).
    ''' </summary>
    Private Sub frmPatientNotes_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim sSQL As String

        'LOAD THE PATIENT NAMES INTO THE DROPDOWN
        tblPatient = New DataTable
        ' Ordering by QCODE keeps the dropdown sorted by the column it displays.
        sSQL = "SELECT QCODE, LNAME, FNAME, MIDDLE, UID FROM PATIENT ORDER BY QCODE"
        Using cmd As New SqlClient.SqlCommand(sSQL, cnLocal)
            Try
                Using reader As SqlClient.SqlDataReader = cmd.ExecuteReader()
                    tblPatient.Load(reader)
                End Using
            Catch ex As Exception
                ' On a query failure the lookup is still bound, but to an empty or partial table.
                MsgBox(ex.Message)
            End Try
        End Using

        sluPatient.Properties.DataSource = tblPatient
        sluPatient.Properties.ValueMember = "UID"
        sluPatient.Properties.DisplayMember = "QCODE"

        ' Setting EditValue fires sluPatient_EditValueChanged, which loads the grid. That is why
        ' the note search below can find rows. A value of -1 means no patient was passed in.
        If iPassedInPtUID > -1 Then
            sluPatient.EditValue = iPassedInPtUID
        End If
        If iPassedInNoteUID > -1 Then
            'We need to PASS IN THE PATIENT NOTE UID YOU WANT TO EDIT AND SEARCH A FIND THE PROPER INDEX BEFORE EDITING
            For Each thisRow As DataGridViewRow In flxPatientNotes.Rows
                ' Each row's UID is compared with the passed note UID, and a match is loaded
                ' through EditNote. With no match the editor stays as it was.
                If thisRow.Cells(Me.colUID.Index).Value = iPassedInNoteUID Then
                    EditNote(thisRow.Index)
                End If
            Next
        End If

        ' Runs after any note was loaded above. It resets iUID to -1 so the next SaveNote inserts
        ' rather than updates.
        If sPassedInEditMode = "N" Then 'we are creating a NEW document
            iUID = -1
            txtTitle.Text = ""
            rtfNote.RtfText = ""
        End If

        If sPassedInEditMode = "N" Or sPassedInEditMode = "E" Then 'N=new note; E=Edit existing note
            ' In both modes only the editor panel is visible. Save stays off until the title or
            ' text changes and blnCanSave allows it.
            splitPatientNotes.Panel1Collapsed = True
            splitPatientNotes.Panel2Collapsed = False
            rtfNote.Enabled = True
            txtTitle.Enabled = True
            cmdSaveNote.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' A non-numeric value, such as a cleared lookup, changes nothing. A numeric -1 disables the
    ''' note controls, and any other number enables them and reloads the title and grid.
    ''' </summary>
    Private Sub sluPatient_EditValueChanged(sender As Object, e As EventArgs) Handles sluPatient.EditValueChanged
        If IsNumeric(sluPatient.EditValue) Then
            If sluPatient.EditValue > -1 Then
                lcgPatientNotes.Enabled = True
                flxPatientNotes.Enabled = True
                txtTitle.Enabled = True
                rtfNote.Enabled = True

                ShowPatientName()
                LoadPatientNotes()
            Else
                lcgPatientNotes.Enabled = False
                flxPatientNotes.Enabled = False
                txtTitle.Enabled = False
                rtfNote.Enabled = False
            End If

        End If

    End Sub

    ''' <summary>
    ''' Builds the caption from the selected patient. Example: LNAME Smith, FNAME Ann, MIDDLE B,
    ''' QCODE SM1 gives "Patient Notes for Smith, Ann B(SM1)", and with MIDDLE empty it gives
    ''' "Patient Notes for Smith, Ann (SM1)".
    ''' </summary>
    Private Sub ShowPatientName()
        Dim sSQL As String

        sSQL = "SELECT QCODE, LNAME, FNAME, MIDDLE FROM PATIENT WHERE UID=@UID"
        Using cmd As New SqlClient.SqlCommand(sSQL, cnLocal)
            cmd.Parameters.AddWithValue("@UID", sluPatient.EditValue)
            Try
                Using reader As SqlClient.SqlDataReader = cmd.ExecuteReader()
                    While reader.Read
                        ' Convert.ToString turns a NULL MIDDLE into "", so a NULL middle name
                        ' takes the shorter format.
                        If Convert.ToString(reader("MIDDLE")).Length > 0 Then
                            sPatientName = "Patient Notes for " & reader("LNAME") & ", " & reader("FNAME").ToString & " " & reader("MIDDLE").ToString & "(" & reader("QCODE").ToString & ")"
                        Else
                            sPatientName = "Patient Notes for " & reader("LNAME") & ", " & reader("FNAME").ToString & " (" & reader("QCODE").ToString & ")"
                        End If
                    End While
                End Using

                If sPatientName <> "" Then
                    Text = sPatientName
                Else
                    Text = "Patient Notes"
                End If
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Using
    End Sub

    ''' <summary>
    ''' Rebuilds the grid from scratch for the selected patient, with the most recently modified
    ''' note first.
    ''' </summary>
    Private Sub LoadPatientNotes()
        Dim sSQL As String
        Dim row As DataGridViewRow

        flxPatientNotes.Rows.Clear()
        ' The users table is joined twice, once for each role. LEFT OUTER joins keep notes whose
        ' creator or modifier has no user row; those cells show "" because ToString is applied to
        ' the missing QCODE.
        sSQL = "SELECT CREATED.QCODE AS CREATED_QCODE, MODIFIED.QCODE AS MODIFIED_QCODE, PATIENT_NOTES.* FROM PATIENT_NOTES LEFT OUTER JOIN PHX_SHARED.DBO.USERS AS MODIFIED ON PATIENT_NOTES.MODIFIED_BY = MODIFIED.UID LEFT OUTER JOIN PHX_SHARED.DBO.USERS AS CREATED ON PATIENT_NOTES.CREATED_BY = CREATED.UID WHERE PTID=@PTID ORDER BY MODIFIED_ON DESC"
        Using cmd As New SqlClient.SqlCommand(sSQL, cnLocal)
            cmd.Parameters.AddWithValue("@PTID", sluPatient.EditValue)

            Try
                Using reader As SqlClient.SqlDataReader = cmd.ExecuteReader()
                    While reader.Read
                        row = New DataGridViewRow
                        row.CreateCells(flxPatientNotes)
                        row.Cells(colApptIID.Index).Value = reader("APPT_ID")
                        row.Cells(colBilling.Index).Value = reader("BILLING")
                        row.Cells(colCreatedBy.Index).Value = reader("CREATED_QCODE").ToString
                        row.Cells(colCreatedOn.Index).Value = reader("CREATED_ON")
                        row.Cells(colModifiedBy.Index).Value = reader("MODIFIED_QCODE").ToString
                        row.Cells(colModifiedOn.Index).Value = reader("MODIFIED_ON")
                        row.Cells(colTitle.Index).Value = reader("TITLE").ToString
                        row.Cells(colUID.Index).Value = reader("UID")
                        ' Adds the single row built above.
                        flxPatientNotes.Rows.AddRange(row)
                    End While
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Using
    End Sub

    ''' <summary>
    ''' Loads the selected row, not necessarily the clicked cell's row. Rows whose UID cell is not
    ''' numeric are ignored.
    ''' </summary>
    Private Sub flxPatientNotes_CellDoubleClick(sender As Object, e As EventArgs) Handles flxPatientNotes.CellDoubleClick
        With flxPatientNotes
            If .Rows.Count > 0 Then
                If .SelectedRows.Count > 0 Then
                    If IsNumeric(.SelectedRows(0).Cells(colUID.Index).Value) Then
                        EditNote(.SelectedRows(0).Index)
                    End If
                End If
            End If
        End With
    End Sub

    Private Sub cmdSaveNote_Click(sender As Object, e As EventArgs) Handles cmdSaveNote.Click
        SaveNote()

    End Sub

    ''' <summary>
    ''' Returns False when the title is blank or the database call fails, so callers that asked to
    ''' save first stop instead of discarding the editor.
    ''' </summary>
    Private Function SaveNote() As Boolean
        Dim oStream As System.IO.MemoryStream
        Dim sSQL As String
        'sub will save whatever note is currently being edited

        If txtTitle.Text.Trim.Length = 0 Then
            MsgBox("Please give this note a title in order to save it!", , "Cannot Save Without a Title")
            txtTitle.Focus()
            Return False
        End If

        oStream = New System.IO.MemoryStream()
        ' The editor's content is written as HTML bytes and stored in the NOTE column.
        rtfNote.SaveDocument(oStream, DocumentFormat.Html)

        If iUID = -1 Then
            'insert
            sSQL = "INSERT INTO [PATIENT_NOTES] ([PTID],[TITLE],[CREATED_ON],[CREATED_BY],[MODIFIED_ON],[MODIFIED_BY],[BILLING],[APPT_ID],[NOTE])"
            ' The appended SELECT returns the new row's identity, which ExecuteScalar reads back
            ' below.
            sSQL += " VALUES (@PTID,@TITLE,@CREATED_ON,@CREATED_BY,@MODIFIED_ON,@MODIFIED_BY,@BILLING,@APPT_ID,@NOTE); SELECT @@IDENTITY"
        Else
            'update
            sSQL = "UPDATE [PATIENT_NOTES] SET [TITLE] = @TITLE, [MODIFIED_ON] = @MODIFIED_ON,[MODIFIED_BY] = @MODIFIED_BY,[NOTE] = @NOTE WHERE UID=@UID"
        End If

        Using cmd As New SqlClient.SqlCommand(sSQL, cnLocal)
            ' Only an insert sets patient, creator, billing and appointment. An update changes
            ' just the title, modified time and user, and the note body.
            If iUID = -1 Then
                cmd.Parameters.AddWithValue("@PTID", sluPatient.EditValue)
                cmd.Parameters.AddWithValue("@CREATED_ON", Now())
                ' The current user's id is read from the Tag of the main form's user label.
                cmd.Parameters.AddWithValue("@CREATED_BY", frmMain2.lblCurrentUser.Tag)
                cmd.Parameters.AddWithValue("@BILLING", -1)
                cmd.Parameters.AddWithValue("@APPT_ID", -1)
            Else
                cmd.Parameters.AddWithValue("@UID", iUID)
            End If
            cmd.Parameters.AddWithValue("@TITLE", txtTitle.Text)
            cmd.Parameters.AddWithValue("@MODIFIED_ON", Now())
            cmd.Parameters.AddWithValue("@MODIFIED_BY", frmMain2.lblCurrentUser.Tag)
            cmd.Parameters.AddWithValue("@NOTE", oStream.ToArray())

            Try
                If iUID = -1 Then
                    ' The returned identity becomes iUID, so later saves of this same note update
                    ' the new row instead of inserting again.
                    iUID = cmd.ExecuteScalar()
                    'audittrail creating new note for patient ID [uid] under the title of [title]
                    AuditTrail("PATIENT_NOTES", "A", "PATIENT_NOTES", iUID, "Created new note for " & sluPatient.Text & " with Title: " & txtTitle.Text, "", "", "")
                Else
                    'audittrail revising note for patient ID [uid] under the title of [title]
                    cmd.ExecuteNonQuery()
                    ' Both create and edit are logged with action "A", distinguished only by their
                    ' message text.
                    AuditTrail("PATIENT_NOTES", "A", "PATIENT_NOTES", iUID, "Edited note for " & sluPatient.Text & " with Title: " & txtTitle.Text, "", "", "")
                End If
            Catch ex As Exception
                MsgBox(ex.Message)
                Return False
            End Try
        End Using

        ' The editor panel is hidden and the grid reloaded so the saved title and modified time
        ' show. The grid panel is shown first, as .NET's SplitContainer does when one panel is
        ' collapsed while the other is (Mono's lets both collapse, leaving the window blank).
        splitPatientNotes.Panel1Collapsed = False
        splitPatientNotes.Panel2Collapsed = True
        LoadPatientNotes()

        ' Marks the editor as having no unsaved changes.
        cmdSaveNote.Enabled = False

        If frmCallingForm Is Nothing Then 'we are just loading this form to edit the notes independent from another form - since there is no form to refresh we just return "true"
            Return True
        Else
            ' Only a calling form named "frmPatient" gets its note list refreshed. Any other
            ' caller is simply closed.
            Select Case frmCallingForm.Name
                Case "frmPatient"
                    Dim frmCallingPatient As frmPatient = frmCallingForm
                    frmCallingPatient.LoadPatientNotes()
            End Select
            ' After closing, the function ends without a Return, so it yields False, and a caller
            ' waiting on a save does not carry on.
            Me.Close()
        End If

    End Function

    ''' <summary>
    ''' Header button 0 starts a new note, 1 edits the selected note, and 2 deletes it.
    ''' </summary>
    Private Sub lcgPatientNotes_CustomButtonClick(sender As Object, e As DevExpress.XtraBars.Docking2010.BaseButtonEventArgs) Handles lcgPatientNotes.CustomButtonClick
        Dim nResult As DialogResult

        If e.Button Is lcgPatientNotes.CustomHeaderButtons(0) Then 'add new note
            If IsNumeric(sluPatient.EditValue) AndAlso sluPatient.EditValue > -1 Then
                If cmdSaveNote.Enabled = True Then
                    ' Yes continues only if the save succeeds, No discards the pending changes,
                    ' and Cancel leaves everything as it is.
                    Select Case MsgBox("You have unsaved changes in the current existing note. Would you like to save these changes before continuing?", CType(MsgBoxStyle.YesNoCancel + MsgBoxStyle.DefaultButton1, MsgBoxStyle), "Save existing note?")
                        Case MsgBoxResult.Yes
                            If SaveNote() = False Then
                                Exit Sub
                            End If
                        Case MsgBoxResult.Cancel
                            Exit Sub
                    End Select
                End If
                ' Resetting iUID to -1 makes the next SaveNote insert a new row for the selected
                ' patient.
                iUID = -1
                txtTitle.Text = ""
                rtfNote.RtfText = ""
                cmdSaveNote.Enabled = False
                ' Shows the editor panel but leaves the grid panel's state unchanged.
                splitPatientNotes.Panel2Collapsed = False
                txtTitle.Focus()
            Else
                MsgBox("You need to select a patient before creating a new note.", , "Please select a patient first")
                Exit Sub
            End If

        ElseIf e.Button Is lcgPatientNotes.CustomHeaderButtons(1) Then 'edit existing note

            With flxPatientNotes
                If .Rows.Count > 0 Then
                    If .SelectedRows.Count > 0 Then
                        If IsNumeric(.SelectedRows(0).Cells(colUID.Index).Value) Then
                            EditNote(.SelectedRows(0).Index)
                        End If
                    End If
                End If
            End With
        ElseIf e.Button Is lcgPatientNotes.CustomHeaderButtons(2) Then 'delete existing note

            With flxPatientNotes
                If .Rows.Count > 0 Then
                    If .SelectedRows.Count > 0 Then
                        If IsNumeric(.SelectedRows(0).Cells(colUID.Index).Value) Then
                            ' The default button is Cancel, and only Yes goes on to delete.
                            nResult = MsgBox("Are you sure you wish to PERMANENTLY delete this patient note? This cannot be undone!", CType((MsgBoxStyle.YesNoCancel + MsgBoxStyle.DefaultButton3), MsgBoxStyle), "Confirm Delete")

                            If nResult = MsgBoxResult.Yes Then
                                'delete here
                                Using cmd As New SqlClient.SqlCommand("DELETE FROM PATIENT_NOTES WHERE UID=@UID", cnLocal)
                                    cmd.Parameters.AddWithValue("@UID", .SelectedRows(0).Cells(colUID.Index).Value)

                                    Try
                                        cmd.ExecuteNonQuery()
                                        AuditTrail("PATIENT_NOTES", "D", "PATIENT_NOTES", .SelectedRows(0).Cells(colUID.Index).Value, "Deleted note for " & sluPatient.Text & " with Title: " & Convert.ToString(.SelectedRows(0).Cells(colTitle.Index).Value), "", "", "")
                                        ' If the deleted note is the one open in the editor, the
                                        ' editor is cleared and hidden, so a later save cannot
                                        ' target the removed UID.
                                        If iUID = .SelectedRows(0).Cells(colUID.Index).Value Then
                                            iUID = -1
                                            txtTitle.Text = ""
                                            rtfNote.RtfText = ""
                                            cmdSaveNote.Enabled = False
                                            splitPatientNotes.Panel2Collapsed = True
                                        End If
                                    Catch ex As Exception
                                        MsgBox(ex.Message)
                                        ' On failure the method exits before the grid is reloaded.
                                        Exit Sub
                                    End Try
                                End Using

                                LoadPatientNotes()
                            End If
                        End If
                    End If
                End If
            End With

        End If


    End Sub

    ''' <summary>
    ''' blnCanSave decides whether an edit turns Save on. Because Save doubles as the unsaved flag,
    ''' it also decides whether switching notes prompts.
    ''' </summary>
    Private Sub rtfNote_RtfTextChanged(sender As Object, e As EventArgs) Handles rtfNote.RtfTextChanged
        cmdSaveNote.Enabled = blnCanSave
    End Sub

    Private Sub txtTitle_TextChanged(sender As Object, e As EventArgs) Handles txtTitle.TextChanged
        ' The caption becomes the patient caption plus the title, for example "Patient Notes for
        ' Smith, Ann (SM1) - Follow-up".
        Text = sPatientName & " - " & txtTitle.Text
        cmdSaveNote.Enabled = blnCanSave
    End Sub

    ''' <summary>
    ''' iRow is an index into flxPatientNotes.Rows. The UID in that row picks the note read from the
    ''' database.
    ''' </summary>
    Private Sub EditNote(ByVal iRow As Integer)
        Dim responce As MsgBoxResult
        Dim sSQL As String
        Dim oStream As System.IO.MemoryStream
        Dim bytePhoto() As Byte = Nothing
        'called when the user double click a grid note to edit it
        'all it does is load the selected note into the editor just like it was loaded ready to be edited

        If cmdSaveNote.Enabled = True Then 'is true if a note is currently being edited
            ' The same Yes, No and Cancel handling as starting a new note: a failed save or Cancel
            ' keeps the current note in the editor.
            responce = MsgBox("You have unsaved changes in the current existing note. Would you like to save these changes before continuing?", CType(MsgBoxStyle.YesNoCancel + MsgBoxStyle.DefaultButton1, MsgBoxStyle), "Save existing note?")
            Select Case responce
                Case MsgBoxResult.Yes
                    If SaveNote() = False Then 'currently has a note loaded into editor - we need to save before loading next.  if the save fals, then don't load the next note to be edited
                        Exit Sub
                    End If
                Case MsgBoxResult.Cancel
                    Exit Sub
            End Select
        End If

        ' The grid's UID cell decides which row is loaded. iUID is set once the query succeeds, so a
        ' later save updates this UID.

        sSQL = "SELECT NOTE, TITLE FROM PATIENT_NOTES WHERE UID=@UID"
        Using cmd As New SqlClient.SqlCommand(sSQL, cnLocal)
            cmd.Parameters.AddWithValue("@UID", flxPatientNotes.Rows(iRow).Cells(colUID.Index).Value)

            Try
                Using reader As SqlClient.SqlDataReader = cmd.ExecuteReader()
                    Do While reader.Read
                        ' Column 0 is the NOTE bytes and column 1 is the TITLE. If several rows
                        ' came back, the last one would win.
                        bytePhoto = reader(0)
                        txtTitle.Text = reader(1).ToString
                    Loop
                End Using
                iUID = flxPatientNotes.Rows(iRow).Cells(colUID.Index).Value
            Catch ex As Exception
                MsgBox(ex.Message)
                Exit Sub
            End Try
        End Using

        ' When NOTE is empty, or no row comes back, the editor is cleared.
        If bytePhoto IsNot Nothing AndAlso bytePhoto.Length > 0 Then 'this was added to get around an error when loading a blank well where the well doesn't contains a note
            If bytePhoto.Length > 0 Then
                oStream = New System.IO.MemoryStream(bytePhoto)
                ' Loads the bytes saved by SaveNote back into the editor.
                rtfNote.LoadDocument(oStream)
            End If
        Else
            rtfNote.RtfText = ""
        End If

        rtfNote.Focus()
        ' Setting txtTitle.Text above fires txtTitle_TextChanged, which may turn Save on. Turning
        ' it off here marks the freshly loaded note as unchanged.
        cmdSaveNote.Enabled = False
        ' Makes sure the editor panel is visible. Whether the grid panel shows is left unchanged.
        splitPatientNotes.Panel2Collapsed = False

    End Sub

    Private Sub cmdPrint_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdPrint.ItemClick
        ' Previews the editor's current content, whether it is saved or not.
        rtfNote.ShowPrintPreview()
    End Sub

End Class
