' Edits the PKWARNINGS warning picklist one record at a time. SetupForm loads every row, in
' quick-code order, into tblData through a SqlDataAdapter whose insert, update and delete commands
' come from a SqlCommandBuilder, and iCurrentRow picks the row that FillFields copies into the
' controls. Any control edit re-enables cmdSave when the user may edit, and FillFields or a
' completed SaveFields disables it, so cmdSave.Enabled serves as the unsaved-changes flag.
' Navigation, lookup and New first offer to save, then read cmdSave to learn whether the save went
' through. When a row lacks an expected column, FillFields asks UpdateTable to repair the table
' once per load and rebuilds the form.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports System.Data.SqlClient

Public Class frmWarnings
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' UID of the record shown. The value -1 means no stored record is loaded, which SaveFields
    ''' treats as an insert and cmdDelete_Click as nothing to delete.
    ''' </summary>
    Dim iUID As Integer
    Dim tblData As DataTable
    ''' <summary>
    ''' Zero-based index into tblData.Rows of the record shown. SetupForm does not reset it, so a
    ''' rebuild after a table repair shows the same position.
    ''' </summary>
    Dim iCurrentRow As Long
    ''' <summary>
    ''' Built in SetupForm and used for loading, inserting, updating and deleting; it is replaced
    ''' whenever SetupForm runs again.
    ''' </summary>
    Dim DA As SqlDataAdapter
    Dim cmdBuilder As SqlCommandBuilder
    ''' <summary>
    ''' Allows a single table-structure update per load. It is reset in frmWarnings_Load.
    ''' </summary>
    Dim blnDontUpdateAgain As Boolean

    Const conTableName As String = "PKWARNINGS"     'The Systems internal table name
    Const conFreindlyName As String = "Warnings Picklist"
    Const conSQL As String = "SELECT * FROM PKWARNINGS" 'The SQL Statment to get the table
    ''' <summary>
    ''' Appended to conSQL so the rows, and therefore the iCurrentRow positions, follow quick-code
    ''' order.
    ''' </summary>
    Const conSQLOrderBy As String = " ORDER BY QCODE"
    Const conDescField As String = "DESCRIPTION"    'The field description

    ''' <summary>
    ''' Permissions are read once, when the form instance is built. The change handlers copy
    ''' blnCanSave into cmdSave.Enabled, so a user without edit rights never gets an enabled Save
    ''' button.
    ''' </summary>
    Dim blnCanSave As Boolean = HasPermission(dicUserSecurity, Me.GetType().Name, PERM_EDIT)
    Dim blnCanNew As Boolean = HasPermission(dicUserSecurity, Me.GetType().Name, PERM_ADD)
    Dim blnCanDelete As Boolean = HasPermission(dicUserSecurity, Me.GetType().Name, PERM_DELETE)


    ''' <summary>
    ''' Only a Yes answer deletes; No and Cancel leave the record alone. The delete goes to the
    ''' database at once, and then a neighbouring row is shown.
    ''' </summary>
    Private Sub cmdDelete_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDelete.Click

        If iUID > -1 Then
            If MsgBox("Are you sure you wish to delete this Warnings Picklist: " & txtQCode.Text & "?", MsgBoxStyle.YesNoCancel, "Confirm Delete") = MsgBoxResult.Yes Then
                tblData.Rows(CInt(iCurrentRow)).Delete()
                DA.Update(tblData)
                ' The flag is cleared first so that cmdPrev_Click does not offer to save the
                ' deleted record. For example, deleting index 3 of 5 rows leaves 4 rows and shows
                ' index 2. Deleting index 0 shows the row that moved up into index 0.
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

    ''' <summary>
    ''' This save prompt is shared by every navigation handler. Yes saves, and stops if cmdSave is
    ''' still enabled, meaning SaveFields rejected the record. No falls through, and the edits are
    ''' lost once FillFields loads another row. Cancel stays put.
    ''' </summary>
    Private Sub cmdFirst_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdFirst.Click

        If cmdSave.Enabled = True Then
            Select Case MsgBox("You have made changes to this record. Would you like to save first?", MsgBoxStyle.YesNoCancel, "Save changes?")
                Case MsgBoxResult.Yes
                    SaveFields()
                    If cmdSave.Enabled = True Then Exit Sub
                Case MsgBoxResult.Cancel
                    Exit Sub
            End Select
        End If

        ' The form is only redrawn when it is not already on the first row.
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

        ' With rows present this holds for every valid index, so the last row is always reloaded.
        ' On an empty table Count - 1 is -1, and nothing happens.
        If iCurrentRow <= tblData.Rows.Count - 1 Then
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

        ' frmLookup is told which list to show through gloLookupFile and hands the chosen key back
        ' in gloLookupResult; an empty result means nothing was picked.
        gloLookupFile = "PKWARNINGS_EDIT"
        My.Forms.frmLookup.ShowDialog()

        If gloLookupResult <> "" Then
            ' Find searches the primary key set in SetupForm. A key that is no longer in tblData
            ' leaves the current record on screen.
            Dim drFound As DataRow = tblData.Rows.Find(gloLookupResult)
            If drFound IsNot Nothing Then
                iCurrentRow = tblData.Rows.IndexOf(drFound)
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

        ' Clearing sets iUID to -1, so the next save inserts rather than updates.
        ClearFields()
        txtQCode.Focus()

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

        ' Navigation stops at the last row; for example, with 5 rows, index 4 stays at 4.
        If iCurrentRow < tblData.Rows.Count - 1 Then
            iCurrentRow = iCurrentRow + 1
            FillFields()
        End If

    End Sub

    Private Sub cmdPrev_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPrevious.Click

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

    ''' <summary>
    ''' A save that passes leaves cmdSave disabled. Only then, when the form was opened to add or
    ''' edit a single record, is the quick code handed back in gloLookupResult and the form closed.
    ''' </summary>
    Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSave.Click

        SaveFields()

        If cmdSave.Enabled = False Then
            Select Case gloFormLoadModifier
                Case "AddNew", "Edit"
                    gloLookupResult = txtQCode.Text
                    Me.Close()
            End Select
        End If

    End Sub

    ''' <summary>
    ''' Keys are mapped onto the button handlers, so they carry the same save prompts. F2 and Insert
    ''' check the button's enabled state first, while PageDown, PageUp and F3 call their handlers
    ''' directly.
    ''' </summary>
    Private Sub frmWarnings_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        Select Case e.KeyCode
            Case Keys.Escape
                Me.Close()
            Case Keys.F2
                If cmdSave.Enabled = True Then
                    cmdSave_Click(sender, e)
                End If
            Case Keys.PageDown
                cmdNext_Click(sender, e)
            Case Keys.PageUp
                cmdPrev_Click(sender, e)
            Case Keys.F3
                cmdLookup_Click(sender, e)
            Case Keys.Insert
                If cmdNew.Enabled = True Then cmdNew_Click(sender, e)
        End Select

    End Sub

    ''' <summary>
    ''' The buttons take the user's permissions before SetupForm runs; FillFields then clears
    ''' cmdSave if a row loads.
    ''' </summary>
    Private Sub frmWarnings_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        cmdSave.Enabled = blnCanSave
        cmdNew.Enabled = blnCanNew
        cmdDelete.Enabled = blnCanDelete

        blnDontUpdateAgain = False

        SetupForm()


    End Sub

    ''' <summary>
    ''' Builds the data source, or rebuilds it after a table repair, and shows the row at
    ''' iCurrentRow.
    ''' </summary>
    Private Sub SetupForm()

        ClearFields()

        ' The automatic colour matches the SystemColors.Control default that ClearFields puts in
        ' cpeBack.
        cpeBack.Properties.AutomaticColor = SystemColors.Control

        tblData = New DataTable()
        DA = New SqlDataAdapter(conSQL & conSQLOrderBy, cnLocal)
        ' AddWithKey brings key information from the database. SqlCommandBuilder needs a key
        ' column in the SELECT to generate UPDATE and DELETE commands.
        DA.MissingSchemaAction = MissingSchemaAction.AddWithKey
        DA.Fill(tblData)
        ' The key is then replaced by the second column. Rows.Find in cmdLookup_Click and
        ' SaveFields is given quick-code values against this column, so its values must stay
        ' unique in tblData.
        tblData.PrimaryKey = New DataColumn() {tblData.Columns(1)}

        cmdBuilder = New SqlCommandBuilder(DA)
        ' The commands are taken from the builder once and set on the adapter, so every later
        ' DA.Update uses them.
        DA.UpdateCommand = cmdBuilder.GetUpdateCommand
        DA.DeleteCommand = cmdBuilder.GetDeleteCommand
        DA.InsertCommand = cmdBuilder.GetInsertCommand

        ' On an empty table the controls stay cleared, ready for a new record.
        If tblData.Rows.Count > 0 Then

            FillFields()

        End If

        'Jump to the first tap

        txtQCode.Select()

    End Sub

    ''' <summary>
    ''' Resets every control to its default. These assignments can raise the change handlers, which
    ''' may re-enable cmdSave, so a caller that then shows a stored row must clear cmdSave
    ''' afterwards.
    ''' </summary>
    Private Sub ClearFields()

        txtQCode.Text = ""
        txtMessage.Text = ""
        cboWarningType.SelectedIndex = 0
        ckNote.Checked = False
        ckPatient.Checked = False
        ckBilling.Checked = False
        ckAppt.Checked = False
        cboAck.SelectedIndex = 0
        cboExpireDuration.SelectedIndex = 0
        cpeText.EditValue = Color.Black
        cpeBack.EditValue = SystemColors.Control
        spinExpire.Value = 0

        iUID = -1

    End Sub

    ''' <summary>
    ''' Copies the row at iCurrentRow into the controls and ends by disabling cmdSave. That must
    ''' remain the last step, because each control assignment above can re-enable cmdSave through
    ''' the change handlers.
    ''' </summary>
    Private Sub FillFields()

        ' Clearing first means any DBNull or non-numeric column leaves its control at the
        ' ClearFields default.
        ClearFields()

        Try

            txtQCode.Text = tblData.Rows(CInt(iCurrentRow))("QCode").ToString
            txtMessage.Text = tblData.Rows(CInt(iCurrentRow))("MESSAGE").ToString

            If IsNumeric(tblData.Rows(CInt(iCurrentRow))("WARNING_TYPE")) Then

                ' Only the values 1 and 2 are taken; a stored 5, 0 or -1 shows index 0.
                If CInt(tblData.Rows(CInt(iCurrentRow))("WARNING_TYPE")) < 3 And tblData.Rows(CInt(iCurrentRow))("WARNING_TYPE") > 0 Then
                    cboWarningType.SelectedIndex = CInt(tblData.Rows(CInt(iCurrentRow))("WARNING_TYPE"))
                Else
                    cboWarningType.SelectedIndex = 0
                End If

            Else
                cboWarningType.SelectedIndex = 0
            End If

            If Not IsDBNull(tblData.Rows(CInt(iCurrentRow))("DISPLAY_ON_PATIENT")) Then
                ' A flag counts as set only when it equals 1; any other value leaves the box
                ' unchecked.
                If tblData.Rows(CInt(iCurrentRow))("DISPLAY_ON_PATIENT") = 1 Then ckPatient.Checked = True
            End If
            If Not IsDBNull(tblData.Rows(CInt(iCurrentRow))("DISPLAY_ON_NOTE")) Then
                If tblData.Rows(CInt(iCurrentRow))("DISPLAY_ON_NOTE") = 1 Then ckNote.Checked = True
            End If
            If Not IsDBNull(tblData.Rows(CInt(iCurrentRow))("DISPLAY_ON_BILL")) Then
                If tblData.Rows(CInt(iCurrentRow))("DISPLAY_ON_BILL") = 1 Then ckBilling.Checked = True
            End If
            If Not IsDBNull(tblData.Rows(CInt(iCurrentRow))("DISPLAY_ON_APPT")) Then
                If tblData.Rows(CInt(iCurrentRow))("DISPLAY_ON_APPT") = 1 Then ckAppt.Checked = True
            End If
            ' These values are used as list indexes without a range check. An index outside the
            ' list throws, lands in the Catch below, and returns before cmdSave is cleared.
            If IsNumeric(tblData.Rows(CInt(iCurrentRow))("ACK")) Then cboAck.SelectedIndex = CInt(tblData.Rows(CInt(iCurrentRow))("ACK"))
            If IsNumeric(tblData.Rows(CInt(iCurrentRow))("EXPIRE")) Then spinExpire.Value = CDec(tblData.Rows(CInt(iCurrentRow))("EXPIRE"))
            If IsNumeric(tblData.Rows(CInt(iCurrentRow))("EXPIRE_DURATION")) Then cboExpireDuration.SelectedIndex = CInt(tblData.Rows(CInt(iCurrentRow))("EXPIRE_DURATION"))
            ' Colours are stored as ARGB integers. The -1 that SaveFields writes for "no colour"
            ' comes back here as Color.FromArgb(-1), which is opaque white.
            If IsNumeric(tblData.Rows(CInt(iCurrentRow))("BACK_COLOR")) Then cpeBack.EditValue = Color.FromArgb(CInt(tblData.Rows(CInt(iCurrentRow))("BACK_COLOR")))
            If IsNumeric(tblData.Rows(CInt(iCurrentRow))("TEXT_COLOR")) Then cpeText.EditValue = Color.FromArgb(CInt(tblData.Rows(CInt(iCurrentRow))("TEXT_COLOR")))

            ' iUID is set last, so any failure above leaves it at the -1 from ClearFields.
            iUID = CInt(tblData.Rows(CInt(iCurrentRow))("UID").ToString)

        Catch ex As Exception
            Dim iResult As Integer
            ' A missing column raises a message containing "does not belong to table". The repair
            ' is tried only once per load; any other error, or a second such error, only shows the
            ' message.
            If InStr(ex.Message, "does not belong to table") > 0 And blnDontUpdateAgain = False Then
                'Update the table structure
                'We can try! so lets try just the once
                blnDontUpdateAgain = True
                'Get rid of tables
                tblData.Dispose()
                ' The old table and adapter are disposed because SetupForm builds new ones after
                ' the repair.
                DA.Dispose()
                'Get function to try and update table
                iResult = UpdateTable(conTableName)
                ' A result of 0 rebuilds the form and shows the same iCurrentRow again. Every
                ' other code leaves the form cleared and shows a message.
                Select Case iResult
                    Case Is = 0
                        'Success
                        SetupForm()
                        Exit Sub
                    Case Is = 250
                        MsgBox("We attempted to update the table structure for the table called '" & conTableName & "' but the definition for the table could not be found in the data definitions file. This can be caused by not having the most current version of TRXDATADEF.dat. Please contact support for an update", vbOKOnly, "Error:" & CStr(iResult))
                    Case Is = 550
                        MsgBox("We attempted to update the table structure for the table called '" & conTableName & "' but the update has been attempted before, with no success. We cannot continue lest we risk losing data. Please contact support to resolve your data problem.", vbOKOnly, "Error:" & CStr(iResult))
                    Case Else
                        MsgBox("We attempted to update the table structure for the table called '" & conTableName & "' but the update was not successful. Please contact your support representative for a fix.", vbOKOnly, "Error:" & CStr(iResult))
                End Select

            Else
                MsgBox(ex.Message)

            End If

            ' Leaving here skips the final cmdSave reset, so after an error cmdSave keeps whatever
            ' the change handlers set.
            Exit Sub

        End Try

        cmdSave.Enabled = False

    End Sub

    ''' <summary>
    ''' Saves the record on screen. Every early exit leaves cmdSave as it was (enabled after an
    ''' edit), which callers read as a failed save; a completed save disables it.
    ''' </summary>
    Private Sub SaveFields()

        If txtQCode.Text.Length = 0 Then
            MsgBox("Please enter a quick code to access this warning code easier!", vbOKOnly, "Missing Quick-Code")
            Exit Sub
        End If

        ' KeyPress blocks the apostrophe while typing, but pasted text does not pass through
        ' KeyPress, so it is checked again here.
        If InStr(1, txtQCode.Text, "'") > 0 Then
            MsgBox("Quick-code cannot contain the character '", vbOKOnly, "Invalid Character in Quick-Code")
            Exit Sub
        End If

        '***************************************************************
        '* Check that the Quick Code has not already been used before. *
        '***************************************************************

        Dim sSQL As String

        ' A new record must not match any existing quick code. An edited record may keep its own,
        ' so its UID is excluded from the check.
        If iUID = -1 Then
            sSQL = "SELECT * FROM PKWARNINGS WHERE QCODE=@QCODE"
        Else
            sSQL = "SELECT * FROM PKWARNINGS WHERE QCODE=@QCODE AND UID <> @UID"
        End If

        Using cmdCheck As New SqlCommand(sSQL, cnLocal)
            ' Values are passed as parameters rather than joined into the SQL text.
            cmdCheck.Parameters.AddWithValue("@QCODE", txtQCode.Text)
            If iUID <> -1 Then cmdCheck.Parameters.AddWithValue("@UID", iUID)
            Try
                Using drCheck As SqlDataReader = cmdCheck.ExecuteReader
                    If drCheck.HasRows Then
                        drCheck.Read()
                        ' The message shows the DESCRIPTION of the first clashing row.
                        MsgBox("The Quick-Code '" & txtQCode.Text & "' has already been used to describe Warnings Picklist: " & drCheck(conDescField).ToString & "'. Please select a unique Quick-Code", vbOKOnly, "Quick-Code must be Unique")
                        drCheck.Close()
                        Exit Sub
                    End If
                    drCheck.Close()
                End Using
            Catch sql_e As SqlException
                ' A query failure abandons the save with cmdSave still enabled.
                MsgBox(sql_e.Message)
                Exit Sub
            End Try
        End Using

        'Is new row?
        If iUID = -1 Then
            'New
            Dim newRow As DataRow = tblData.NewRow
            newRow("QCODE") = txtQCode.Text
            newRow("MESSAGE") = txtMessage.Text
            ' SelectedIndex is -1 when nothing is chosen, and that is stored as 0, the same index
            ' FillFields shows for out-of-range types.
            If cboWarningType.SelectedIndex < 0 Then
                newRow("WARNING_TYPE") = 0
            Else
                newRow("WARNING_TYPE") = cboWarningType.SelectedIndex
            End If

            If ckNote.Checked Then newRow("DISPLAY_ON_NOTE") = 1 Else newRow("DISPLAY_ON_NOTE") = 0
            If ckPatient.Checked Then newRow("DISPLAY_ON_PATIENT") = 1 Else newRow("DISPLAY_ON_PATIENT") = 0
            If ckBilling.Checked Then newRow("DISPLAY_ON_BILL") = 1 Else newRow("DISPLAY_ON_BILL") = 0
            If ckAppt.Checked Then newRow("DISPLAY_ON_APPT") = 1 Else newRow("DISPLAY_ON_APPT") = 0

            newRow("ACK") = cboAck.SelectedIndex
            newRow("EXPIRE") = spinExpire.Value
            newRow("EXPIRE_DURATION") = cboExpireDuration.SelectedIndex

            ' DBNull in the picker means no colour was chosen and is stored as -1. Otherwise the
            ' ARGB value is stored; for example, Color.Black is stored as -16777216.
            If IsDBNull(cpeBack.EditValue) Then
                newRow("BACK_COLOR") = -1
            Else
                newRow("BACK_COLOR") = cpeBack.Color.ToArgb
            End If
            If IsDBNull(cpeText.EditValue) Then
                newRow("TEXT_COLOR") = -1
            Else
                newRow("TEXT_COLOR") = cpeText.Color.ToArgb
            End If

            tblData.Rows.Add(newRow)
            ' The insert is sent to the database at once.
            DA.Update(tblData)
            ' The adapter does not read the new identity back, so the rows are read again for it.
            tblData.Clear()
            DA.Fill(tblData)

            'find the new row to get UID
            Dim drNew As DataRow = tblData.Rows.Find(txtQCode.Text)
            ' The new row is found through the primary key by its quick code, and FillFields then
            ' loads its UID and makes it the current row. If it is not found, the current row
            ' index is left unchanged.
            If drNew IsNot Nothing Then
                iCurrentRow = tblData.Rows.IndexOf(drNew)
                FillFields()
            End If

        Else
            ' An edit changes the cached row in place. DA.Update below then sends the changed row
            ' through the builder's UPDATE command.
            tblData.Rows(CInt(iCurrentRow))("QCode") = txtQCode.Text
            tblData.Rows(CInt(iCurrentRow))("MESSAGE") = txtMessage.Text
            If cboWarningType.SelectedIndex < 0 Then
                tblData.Rows(CInt(iCurrentRow))("WARNING_TYPE") = 0
            Else
                tblData.Rows(CInt(iCurrentRow))("WARNING_TYPE") = cboWarningType.SelectedIndex
            End If
            If ckNote.Checked Then
                tblData.Rows(CInt(iCurrentRow))("DISPLAY_ON_NOTE") = 1
            Else
                tblData.Rows(CInt(iCurrentRow))("DISPLAY_ON_NOTE") = 0
            End If
            If ckPatient.Checked Then
                tblData.Rows(CInt(iCurrentRow))("DISPLAY_ON_PATIENT") = 1
            Else
                tblData.Rows(CInt(iCurrentRow))("DISPLAY_ON_PATIENT") = 0
            End If
            If ckBilling.Checked Then
                tblData.Rows(CInt(iCurrentRow))("DISPLAY_ON_BILL") = 1
            Else
                tblData.Rows(CInt(iCurrentRow))("DISPLAY_ON_BILL") = 0
            End If
            If ckAppt.Checked Then
                tblData.Rows(CInt(iCurrentRow))("DISPLAY_ON_APPT") = 1
            Else
                tblData.Rows(CInt(iCurrentRow))("DISPLAY_ON_APPT") = 0
            End If
            If IsDBNull(cpeBack.EditValue) Then
                tblData.Rows(CInt(iCurrentRow))("BACK_COLOR") = -1
            Else
                tblData.Rows(CInt(iCurrentRow))("BACK_COLOR") = cpeBack.Color.ToArgb
            End If

            If IsDBNull(cpeText.EditValue) Then
                tblData.Rows(CInt(iCurrentRow))("TEXT_COLOR") = -1
            Else
                tblData.Rows(CInt(iCurrentRow))("TEXT_COLOR") = cpeText.Color.ToArgb
            End If

            tblData.Rows(CInt(iCurrentRow))("ACK") = cboAck.SelectedIndex
            tblData.Rows(CInt(iCurrentRow))("EXPIRE") = spinExpire.Value
            tblData.Rows(CInt(iCurrentRow))("EXPIRE_DURATION") = cboExpireDuration.SelectedIndex
            DA.Update(tblData)

        End If

        ' Reached only after the row has been written, marking the form as saved.
        cmdSave.Enabled = False

    End Sub

    ''' <summary>
    ''' Filters typing in the quick code. The listed characters, including the double quote from
    ''' Chr(34), are rejected, and once the box holds 10 characters only backspace (Chr(8)) is let
    ''' through.
    ''' </summary>
    Private Sub txtQCode_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtQCode.KeyPress
        Dim s As String
        s = "/\?%:|<>][{}'" & Chr(34)

        If s.IndexOf(e.KeyChar) <> -1 Then
            e.Handled = True
        Else
            ' Length > 9 means 10 or more characters. For example, with 10 characters typed, an
            ' 'A' is dropped but backspace still works.
            If txtQCode.Text.Length > 9 Then  'the character limit reached
                'The maximum amount of allowed chars is reached
                'if it's so, I check out if the pushed key is a
                'backspace (I let it pass), otherwise I stop the event
                If e.KeyChar <> Chr(8) Then e.Handled = True
            End If
        End If

    End Sub

    ''' <summary>
    ''' Each change handler marks the record as changed, but only for users who may edit, because it
    ''' copies blnCanSave.
    ''' </summary>
    Private Sub ckPatient_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckPatient.CheckedChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub ckNote_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckNote.CheckedChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub txtMessage_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMessage.TextChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub txtQCode_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtQCode.TextChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub ckBilling_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckBilling.CheckedChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    ''' <summary>
    ''' Return or Tab here moves to the message box.
    ''' </summary>
    Private Sub tbrWarnings_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbrWarnings.KeyDown

        Select Case e.KeyCode
            Case Keys.Return, Keys.Tab
                txtMessage.Select()
        End Select

    End Sub

    ''' <summary>
    ''' Redraws the preview before marking the record as changed.
    ''' </summary>
    Private Sub txtMessage_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMessage.EditValueChanged

        RefreshExample()

        cmdSave.Enabled = blnCanSave

    End Sub

    Private Sub ckAppt_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckAppt.CheckedChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub cboAck_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboAck.SelectedIndexChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub spinExpire_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles spinExpire.EditValueChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub cboExpireDuration_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboExpireDuration.SelectedIndexChanged
        cmdSave.Enabled = blnCanSave
    End Sub
    ''' <summary>
    ''' Return or Tab in the quick code jumps to the message box.
    ''' </summary>
    Private Sub txtQCode_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtQCode.KeyDown

        Select Case e.KeyCode
            Case Keys.Return, Keys.Tab
                txtMessage.Select()
        End Select

    End Sub
    ''' <summary>
    ''' Draws the message, centred, in rtbExample using the chosen colours.
    ''' </summary>
    Private Sub RefreshExample()

        With rtbExample
            .Clear()
            ' The selection colours and alignment are set after Clear and before AppendText so the
            ' appended text takes them. With no background chosen, the box's own colour is used;
            ' with no text colour chosen, black is used.
            If IsDBNull(cpeBack.EditValue) Then
                .SelectionBackColor = rtbExample.BackColor
            Else
                .SelectionBackColor = cpeBack.Color
            End If
            If IsDBNull(cpeText.EditValue) Then
                .SelectionColor = Color.Black
            Else
                .SelectionColor = cpeText.Color
            End If
            .SelectionAlignment = HorizontalAlignment.Center
            .AppendText(txtMessage.Text)
        End With

    End Sub
    ''' <summary>
    ''' Names a colour when its ARGB value matches a known colour. System colours are skipped
    ''' because several share values with ordinary colours. When more than one name matches, the
    ''' later one in KnownColor wins; Aqua and Cyan share a value, so Cyan is shown. With no match,
    ''' the Color.ToString text is kept.
    ''' </summary>
    Private Sub cpeText_CustomDisplayText(ByVal sender As Object, ByVal e As CustomDisplayTextEventArgs) Handles cpeText.CustomDisplayText
        ' A DBNull edit value means no colour is chosen (as RefreshExample and SaveFields read it),
        ' so the picker keeps its own text.
        If IsDBNull(e.Value) Then Exit Sub
        Dim selColor As Color = CType(e.Value, Color)
        Dim displayName As String = selColor.ToString()
        For Each kcValue As KnownColor In [Enum].GetValues(GetType(KnownColor))
            Dim matchColor As Color = Color.FromKnownColor(kcValue)
            If selColor.ToArgb() = matchColor.ToArgb() Then
                If Not matchColor.IsSystemColor Then
                    displayName = matchColor.Name
                End If
            End If
        Next
        e.DisplayText = displayName
    End Sub

    ''' <summary>
    ''' Uses the same naming as cpeText_CustomDisplayText. A system colour such as the default
    ''' SystemColors.Control keeps its ToString text unless a non-system colour has the same ARGB
    ''' value.
    ''' </summary>
    Private Sub cpeBack_CustomDisplayText(ByVal sender As Object, ByVal e As CustomDisplayTextEventArgs) Handles cpeBack.CustomDisplayText
        ' As for cpeText, DBNull (no colour chosen) keeps the picker's own text.
        If IsDBNull(e.Value) Then Exit Sub
        Dim selColor As Color = CType(e.Value, Color)
        Dim displayName As String = selColor.ToString()
        For Each kcValue As KnownColor In [Enum].GetValues(GetType(KnownColor))
            Dim matchColor As Color = Color.FromKnownColor(kcValue)
            If selColor.ToArgb() = matchColor.ToArgb() Then
                If Not matchColor.IsSystemColor Then
                    displayName = matchColor.Name
                End If
            End If
        Next
        e.DisplayText = displayName
    End Sub

    ''' <summary>
    ''' A picker change redraws the preview and marks the record as changed.
    ''' </summary>
    Private Sub cpeText_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cpeText.EditValueChanged
        RefreshExample()
        cmdSave.Enabled = blnCanSave

    End Sub

    Private Sub cpeBack_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cpeBack.EditValueChanged
        RefreshExample()
        cmdSave.Enabled = blnCanSave

    End Sub

    ''' <summary>
    ''' Changing the type marks the record as changed; SaveFields stores the selected index, with -1
    ''' stored as 0.
    ''' </summary>
    Private Sub cboWarningType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboWarningType.SelectedIndexChanged
        cmdSave.Enabled = blnCanSave
    End Sub
End Class
