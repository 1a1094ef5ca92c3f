' Edits the DIAGNOSIS picklist one row at a time. SetupForm loads the whole table into tblData
' through a SqlDataAdapter, and iCurrentRow chooses which row FillFields copies into the controls.
' The navigation, lookup and new-record buttons first offer to save pending edits, and they treat
' an enabled Save button as the sign that something changed. SaveFields rejects a quick code that
' another row already uses, then either adds a row or edits the current one and writes it back
' with DA.Update. A blank lblID means the controls hold a new record rather than an existing row.
Option Strict Off
Option Explicit On
Imports System.Data.SqlClient

Friend Class frmDxCodes
    Inherits System.Windows.Forms.Form
    Dim tblData As DataTable
    ''' <summary>
    ''' Index into tblData.Rows of the row shown. It is a Long, so every use converts it with CInt.
    ''' </summary>
    Dim iCurrentRow As Long
    Dim DA As SqlDataAdapter
    Dim cmdBuilder As SqlCommandBuilder
    ''' <summary>
    ''' Set only at Load and in FillFields' error handler. A form instance therefore tries the
    ''' table-structure update at most once, even though SetupForm calls FillFields again
    ''' afterwards.
    ''' </summary>
    Dim blnDontUpdateAgain As Boolean '(only update the database When called from this form)
    Const conTableName As String = "DIAGNOSIS"
    Const conFreindlyName As String = "Diagnosis Codes Picklist"

    ''' <summary>
    ''' Also used as the base of SaveFields' duplicate check, where a WHERE clause is appended in
    ''' place of the ORDER BY.
    ''' </summary>
    Const conSQL As String = "SELECT * FROM DIAGNOSIS"
    Const conSQLOrderBy As String = " ORDER BY QCODE"

    Const conDescField As String = "DESCRIPTION"


    ''' <summary>
    ''' Rights are read once, when the form loads: 2 is new, 4 is save, 8 is delete.
    ''' </summary>
    Dim blnCanSave As Boolean
    Dim blnCanNew As Boolean
    Dim blnCanDelete As Boolean


    Private Sub cmdDelete_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDelete.Click
        ' A blank lblID means a new or cleared record with no row behind it, so there is nothing
        ' to delete.
        If lblID.Text <> "" Then
            ' Only Yes deletes. No and Cancel both leave the row alone.
            If MsgBox("Are you sure you wish to delete this item: " & txtQCode.Text & "?", MsgBoxStyle.YesNoCancel, "Confirm Delete") = MsgBoxResult.Yes Then
                ' After Update the deleted row leaves Rows, so later rows shift down by one. The
                ' form then moves to the row before it, or shows row 0 when the first row was deleted.
                tblData.Rows(CInt(iCurrentRow)).Delete()
                DA.Update(tblData)

                ' Example: with 3 rows and row 2 deleted, Rows shrinks to 2 and the form shows
                ' index 1. If the last remaining row is deleted, Count becomes 0 and the fields
                ' are cleared instead.
                If iCurrentRow > 0 Then iCurrentRow = iCurrentRow - 1
                If tblData.Rows.Count > 0 Then
                    FillFields()
                Else
                    ClearFields()
                End If
            End If
        End If
    End Sub

    Private Sub cmdFirst_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdFirst.Click
        Dim intwhattodo As MsgBoxResult
        ' An enabled Save button means the user has edited the shown record. Yes saves, No
        ' discards the edits by moving on, and Cancel stays put.
        If cmdSave.Enabled = True Then
            intwhattodo = MsgBox("You have made changes to this record. Would you like to save first?", MsgBoxStyle.YesNoCancel, "Save changes?")
            Select Case intwhattodo
                Case MsgBoxResult.Yes
                    SaveFields()
                    ' SaveFields leaves Save enabled when it refuses to save, for example on a
                    ' duplicate or invalid quick code. The move is then abandoned so the edits are
                    ' not lost.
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
        Dim intwhattodo As MsgBoxResult
        If cmdSave.Enabled = True Then
            intwhattodo = MsgBox("You have made changes to this record. Would you like to save first?", MsgBoxStyle.YesNoCancel, "Save changes?")
            Select Case intwhattodo
                Case MsgBoxResult.Yes
                    SaveFields()
                    If cmdSave.Enabled = True Then Exit Sub
                Case MsgBoxResult.Cancel
                    Exit Sub
            End Select
        End If


        ' When the table is empty, Count - 1 is -1, so index 0 is greater and nothing is filled.
        ' Otherwise the form jumps to the last index, for example 4 in a 5-row table.
        If iCurrentRow > (tblData.Rows.Count - 1) Then
        Else
            iCurrentRow = tblData.Rows.Count - 1
            FillFields()
        End If
    End Sub


    Private Sub cmdLookup_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdLookup.Click
        Dim intwhattodo As MsgBoxResult
        If cmdSave.Enabled = True Then
            intwhattodo = MsgBox("You have made changes to this record. Would you like to save first?", MsgBoxStyle.YesNoCancel, "Save changes?")
            Select Case intwhattodo
                Case MsgBoxResult.Yes
                    SaveFields()
                    If cmdSave.Enabled = True Then Exit Sub
                Case MsgBoxResult.Cancel
                    Exit Sub
            End Select
        End If
        ' The lookup form is driven through shared globals. gloLookupFile is set before the dialog
        ' opens, and gloLookupResult is read after it closes, with an empty result meaning nothing
        ' was chosen.
        gloLookupFile = "DIAGNOSIS_EDIT"
        frmLookup.ShowDialog()
        If gloLookupResult <> "" Then
            ' Find searches the primary key set in SetupForm, so the lookup result is matched as a
            ' quick code. A code that is not in the loaded table changes nothing.
            Dim row As DataRow = tblData.Rows.Find(gloLookupResult)
            If row IsNot Nothing Then
                iCurrentRow = tblData.Rows.IndexOf(row)
                FillFields()
            End If
        End If
    End Sub

    Private Sub cmdNew_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdNew.Click
        Dim intwhattodo As MsgBoxResult
        If cmdSave.Enabled = True Then
            intwhattodo = MsgBox("You have made changes to this record. Would you like to save first?", MsgBoxStyle.YesNoCancel, "Save changes?")
            Select Case intwhattodo
                Case MsgBoxResult.Yes
                    SaveFields()
                    If cmdSave.Enabled = True Then Exit Sub
                Case MsgBoxResult.Cancel
                    Exit Sub
            End Select
        End If

        ' Clearing lblID makes the next SaveFields insert a new row. Clearing the text boxes also
        ' fires their TextChanged handlers, which enable Save for users with save rights.
        ClearFields()

    End Sub

    Private Sub cmdNext_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdNext.Click
        Dim intwhattodo As MsgBoxResult
        If cmdSave.Enabled = True Then
            intwhattodo = MsgBox("You have made changes to this record. Would you like to save first?", MsgBoxStyle.YesNoCancel, "Save changes?")
            Select Case intwhattodo
                Case MsgBoxResult.Yes
                    SaveFields()
                    If cmdSave.Enabled = True Then Exit Sub
                Case MsgBoxResult.Cancel
                    Exit Sub
            End Select
        End If


        ' Stops at the last index. In a 5-row table, pressing Next at index 4 does nothing.
        If iCurrentRow < (tblData.Rows.Count - 1) Then
            iCurrentRow = iCurrentRow + 1
            FillFields()
        End If
    End Sub

    Private Sub cmdPrev_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPrev.Click
        Dim intwhattodo As MsgBoxResult
        If cmdSave.Enabled = True Then
            intwhattodo = MsgBox("You have made changes to this record. Would you like to save first?", MsgBoxStyle.YesNoCancel, "Save changes?")
            Select Case intwhattodo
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
        SaveFields()


    End Sub

    Private Sub frmDxCodes_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Select Case e.KeyCode
            Case Keys.Escape '---------------------------------------------------------------------ESC
                ' The handlers are called directly, so Page Up, Page Down and F3 go through the
                ' same save prompt as the buttons.
                cmdClose_Click(sender, e)
            Case Keys.F2 '------------------------------------------------------------------------F2
                ' F2 and Insert check that their button is enabled, so these keys honour the same
                ' rights and change state as the buttons do.
                If cmdSave.Enabled Then cmdSave_Click(sender, e)
            Case Keys.PageDown '-----------------------------------------------------------------Page Down
                cmdNext_Click(sender, e)
            Case Keys.PageUp '-------------------------------------------------------------------Page Up
                cmdPrev_Click(sender, e)

            Case Keys.F3 '-----------------------------------------------------------------------------F3
                cmdLookup_Click(sender, e)

            Case Keys.Insert 'Insert
                If cmdNew.Enabled Then
                    cmdNew_Click(sender, e)

                End If
        End Select
    End Sub

    Private Sub frmDxCodes_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        blnDontUpdateAgain = False
        ' Each right is read once per form instance. Changes to dicUserSecurity after Load do not
        ' reach this form.
        blnCanSave = HasPermission(dicUserSecurity, Me.Name, 4)
        blnCanNew = HasPermission(dicUserSecurity, Me.Name, 2)
        blnCanDelete = HasPermission(dicUserSecurity, Me.Name, 8)
        SetupForm()
    End Sub

    Private Sub SetupForm()

        ' SetupForm is also called again from FillFields' error handler after the table structure
        ' changes, so it must rebuild everything from scratch.
        ClearFields()


        '*********START SETUP DATABASE STUFF****************

        tblData = New DataTable

        DA = New SqlDataAdapter(conSQL & conSQLOrderBy, cnLocal)

        ' AddWithKey loads key and column-size information from the database. That is what makes
        ' Columns("Description").MaxLength meaningful below.
        DA.MissingSchemaAction = MissingSchemaAction.AddWithKey
        DA.Fill(tblData)
        ' The key is the second column of SELECT *. Rows.Find is called with quick-code text in
        ' cmdLookup_Click and SaveFields, so that column is relied on to be the quick code.
        tblData.PrimaryKey = New DataColumn() {tblData.Columns(1)}

        ' The command builder generates the INSERT, UPDATE and DELETE statements from the SELECT.
        ' Those statements are what DA.Update runs for added, changed and deleted rows.
        cmdBuilder = New SqlCommandBuilder(DA)
        DA.UpdateCommand = cmdBuilder.GetUpdateCommand
        DA.DeleteCommand = cmdBuilder.GetDeleteCommand
        DA.InsertCommand = cmdBuilder.GetInsertCommand

        txtDescription.MaxLength = CInt(tblData.Columns("Description").MaxLength)

        If tblData.Rows.Count > 0 Then
            FillFields()
        End If

        '*********End SETUP DATABASE STUFF****************


        'SETUP Security
        cmdNew.Enabled = blnCanNew
        ' Filling the text boxes fired TextChanged, which enabled Save. Save is turned off again
        ' so that a freshly loaded record does not look edited.
        cmdSave.Enabled = False
        cmdDelete.Enabled = blnCanDelete




    End Sub


    Private Sub ClearFields()


        ' An empty lblID is the new-record marker that SaveFields and cmdDelete_Click test.
        lblID.Text = ""
        txtQCode.Text = ""
        txtDescription.Text = ""
        txtDxCode.Text = ""
        ck5thDigit.Checked = False
        ckExpired.Checked = False
        ckModifier.Checked = False
        ' The picker is reset and disabled. It is enabled again only when the Expired box is
        ' checked.
        dtpExpired.Value = "1/1/1900"
        dtpExpired.Enabled = False
        txtExpired.Text = ""
    End Sub

    Private Sub FillFields()
        ' The fields are cleared first so that a NULL column in this row shows blank instead of
        ' the previous record's value.
        ClearFields()
        'here we attempt to update the table structure. We read the data from the definitions file and
        'Attempt to add any missing columns. If this is not possible we ask the user to contact us for an update file
        'we then dispose of the DA and tbldata dataadapter and table so we can recreate them after the code has been added
        'we ensure that, when called from here (FillFields) that we will only try to update once
        'THE ERROR CAUSING THIS WE CANNOT RESOLVE, SO WE DON'T GO INTO A LOOP.

        Try
            ' Every read indexes tblData with iCurrentRow, so the caller must have set it to a
            ' valid row. An invalid index, or a missing column, ends up in the Catch below.
            If Not IsDBNull(tblData.Rows(CInt(iCurrentRow))("UID")) Then
                lblID.Text = tblData.Rows(CInt(iCurrentRow))("UID").ToString
            End If


            If Not IsDBNull(tblData.Rows(CInt(iCurrentRow))("QCode")) Then
                txtQCode.Text = tblData.Rows(CInt(iCurrentRow))("QCode").ToString
            End If

            If Not IsDBNull(tblData.Rows(CInt(iCurrentRow))("Description")) Then
                txtDescription.Text = tblData.Rows(CInt(iCurrentRow))("Description").ToString
            End If

            If Not IsDBNull(tblData.Rows(CInt(iCurrentRow))("ICD_CODE")) Then
                txtDxCode.Text = tblData.Rows(CInt(iCurrentRow))("ICD_CODE").ToString
            End If

            If Not IsDBNull(tblData.Rows(CInt(iCurrentRow))("MOD_REQUIRED")) Then
                Dim i = tblData.Rows(CInt(iCurrentRow))("MOD_REQUIRED")
                ' Option Strict is Off, so this comparison is late-bound. Only a stored 1 ticks
                ' the box; 0, any other value or NULL leaves it clear. The same holds for the two
                ' flags below.
                If i = 1 Then
                    ckModifier.Checked = True
                Else
                    ckModifier.Checked = False
                End If
            Else
                ckModifier.Checked = False
            End If

            If Not IsDBNull(tblData.Rows(CInt(iCurrentRow))("FIFTH_DIGIT_REQUIRED")) Then
                Dim i = tblData.Rows(CInt(iCurrentRow))("FIFTH_DIGIT_REQUIRED")
                If i = 1 Then
                    ck5thDigit.Checked = True
                Else
                    ck5thDigit.Checked = False
                End If
            Else
                ck5thDigit.Checked = False
            End If

            If Not IsDBNull(tblData.Rows(CInt(iCurrentRow))("EXPIRED")) Then
                Dim i = tblData.Rows(CInt(iCurrentRow))("EXPIRED")
                If i = 1 Then
                    ckExpired.Checked = True
                Else
                    ckExpired.Checked = False
                End If
            Else
                ckExpired.Checked = False
            End If
            ' With a NULL date, the text box stays empty and the picker keeps the 1/1/1900 value
            ' set by ClearFields.
            If Not IsDBNull(tblData.Rows(CInt(iCurrentRow))("EXPIRATION_DATE")) Then
                dtpExpired.Value = tblData.Rows(CInt(iCurrentRow))("EXPIRATION_DATE")
                txtExpired.Text = Format(dtpExpired.Value, "MM/dd/yyyy")
            End If

        Catch ex As Exception

            Dim er As Integer
            ' A missing column produces this message. The table and adapter are thrown away,
            ' UpdateTable is asked to alter the table, and on success SetupForm reloads everything
            ' with the new columns.
            If InStr(ex.Message, "does not belong to table") > 0 And blnDontUpdateAgain = False Then
                blnDontUpdateAgain = True 'SO WE CAN ONLY TRY UPDATING TABLE ONCE
                'Ok I know this looks bad, it's worse than GO TO... but I am in a HURRY
                tblData.Dispose()
                DA.Dispose()
                'call table update code
                er = UpdateTable(conTableName)
                Select Case er
                    Case 0 'no problem
                        SetupForm()
                    Case 250 'couldn't find definition for table
                        MsgBox("We attempted to update the table structure for the table called '" & conTableName & "' but the definition for the table could not be found in the data definitions file. This can be caused by not having the most current version of TRXDATADEF.dat. Please contact support for an update", , "Error:" & er)
                    Case 550 'already performed this update, but failed
                        MsgBox("We attempted to update the table structure for the table called '" & conTableName & "' but the update has been attempted before, with no success. We cannot continue lest we risk losing data. Please contact support to resolve your data problem.", , "Error:" & er)
                    Case Else 'failed, but unknown reason
                        MsgBox("We attempted to update the table structure for the table called '" & conTableName & "' but the update was not successful. Please contact your support representative for a fix.", , "Error:" & er)
                End Select
            Else
                'just some random error, so inform user and resume
                MsgBox(ex.Message)
            End If
            ' Leaving here skips the Save reset below. Whatever the TextChanged handlers set while
            ' filling therefore remains.
            Exit Sub
        End Try



        ' Setting the control text above fired TextChanged and enabled Save. This turns it off
        ' again, so Save only lights up after a real edit.
        cmdSave.Enabled = False


    End Sub

    Private Sub SaveFields()
        Dim sql As String
        Dim row As DataRow

        ' The key filter blocks typed quotes, but text set without key presses, such as pasted
        ' text, is only caught here.
        If InStr(1, txtQCode.Text, "'") > 0 Then
            MsgBox("Quick-code cannot contain the character '", , "Invalid Character in Quick-Code")
            Exit Sub
        End If


        'first check to see if the code is unique
        If lblID.Text = "" Then
            ' A new record conflicts with any row that has the same quick code. An existing record
            ' excludes its own UID. For example, when saving UID 7 with code ABC, only another row
            ' using ABC counts.
            sql = conSQL & " WHERE QCODE=@QCODE"
        Else
            sql = conSQL & " WHERE QCODE=@QCODE AND UID <> @UID"
        End If

        Using cm As New SqlCommand(sql, cnLocal)
            cm.Parameters.AddWithValue("@QCODE", txtQCode.Text)
            If lblID.Text <> "" Then
                cm.Parameters.AddWithValue("@UID", lblID.Text)
            End If
            Try
                Using dr As SqlDataReader = cm.ExecuteReader()

                    ' Only the first matching row is read, and its description is named in the
                    ' message. Returning early leaves Save enabled, which callers read as a failed
                    ' save.
                    If dr.HasRows = True Then
                        dr.Read()
                        MsgBox("The Quick-Code '" & txtQCode.Text & "' has already been used to describe " & conFreindlyName & ": " & dr.Item(conDescField).ToString & "'. Please select a unique Quick-Code", , "Quick-Code must be Unique")
                        dr.Close()
                        Exit Sub
                    End If
                    dr.Close()
                End Using


            Catch ex As System.Data.SqlClient.SqlException
                ' A database error also returns before anything is written, with Save still
                ' enabled.
                MsgBox(ex.Message)
                Exit Sub
            End Try
        End Using


        If lblID.Text = "" Then
            row = tblData.NewRow

            row("QCODE") = CObj(txtQCode.Text)
            row(conDescField) = CObj(txtDescription.Text)
            row("ICD_CODE") = CObj(txtDxCode.Text)

            If ckModifier.Checked = True Then
                row("MOD_REQUIRED") = CObj(1)
            Else
                row("MOD_REQUIRED") = CObj(0)
            End If


            If ck5thDigit.Checked = True Then
                row("FIFTH_DIGIT_REQUIRED") = CObj(1)
            Else
                row("FIFTH_DIGIT_REQUIRED") = CObj(0)
            End If


            If ckExpired.Checked = True Then
                row("EXPIRED") = CObj(1)
            Else
                row("EXPIRED") = CObj(0)
            End If

            '********FIX FOR DATES************
            'just add the row with a null expiration date, the user can add it with the Expired tickbox
            If IsDate(txtExpired.Text) Then
                row("EXPIRATION_DATE") = CObj(txtExpired.Text)
            End If
            '********FIX FOR DATES************

            tblData.Rows.Add(row)

            DA.Update(tblData)
            ' The table is re-read so the new row carries what the database stored, UID included.
            ' Because rows are ordered by QCODE, the new row's position is unknown and it is found
            ' again by quick code.
            tblData.Clear()
            DA.Fill(tblData)

            Dim serachrow As DataRow = tblData.Rows.Find(txtQCode.Text)
            If serachrow IsNot Nothing Then
                iCurrentRow = tblData.Rows.IndexOf(serachrow)
                FillFields()
            End If
        Else

            ' Changes are made on the cached row at iCurrentRow, and DA.Update sends them as an
            ' UPDATE through the generated command.
            tblData.Rows(CInt(iCurrentRow))("QCODE") = CObj(txtQCode.Text)
            tblData.Rows(CInt(iCurrentRow))(conDescField) = CObj(txtDescription.Text)
            tblData.Rows(CInt(iCurrentRow))("ICD_CODE") = CObj(txtDxCode.Text)


            If ckModifier.Checked = True Then
                tblData.Rows(CInt(iCurrentRow))("MOD_REQUIRED") = CObj(1)
            Else
                tblData.Rows(CInt(iCurrentRow))("MOD_REQUIRED") = CObj(0)
            End If


            If ck5thDigit.Checked = True Then
                tblData.Rows(CInt(iCurrentRow))("FIFTH_DIGIT_REQUIRED") = CObj(1)
            Else
                tblData.Rows(CInt(iCurrentRow))("FIFTH_DIGIT_REQUIRED") = CObj(0)
            End If


            If ckExpired.Checked = True Then
                tblData.Rows(CInt(iCurrentRow))("EXPIRED") = CObj(1)
            Else
                tblData.Rows(CInt(iCurrentRow))("EXPIRED") = CObj(0)
            End If

            '********FIX FOR DATES************
            'just add the row with a null expiration date, the user can add it with the Expired tickbox
            If IsDate(txtExpired.Text) Then
                tblData.Rows(CInt(iCurrentRow))("EXPIRATION_DATE") = CObj(txtExpired.Text)
            Else
                ' On an existing row, clearing the date text stores NULL rather than keeping the
                ' old date.
                tblData.Rows(CInt(iCurrentRow))("EXPIRATION_DATE") = DBNull.Value
            End If
            '********FIX FOR DATES************

            DA.Update(tblData)

        End If


        ' Reached only after a write. Every early exit above leaves Save enabled.
        cmdSave.Enabled = False

    End Sub

    Private Sub txtQCode_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtQCode.KeyPress
        ' The doubled quote at the end puts a double-quote character in the blocked set, alongside
        ' the single quote and the other listed symbols.
        Dim RestrictionString As String = "/\?%:|<>][{}'"""

        If RestrictionString.IndexOf(e.KeyChar) <> -1 Then
            ' the key entered is an invalid character
            e.Handled = True

        ElseIf txtQCode.Text.Length > (10 - 1) Then
            If e.KeyChar <> ControlChars.Back Then
                e.Handled = True
            End If

        End If

    End Sub

    Private Sub txtQCode_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtQCode.TextChanged
        ' Only edits to the quick code and the description enable Save, and only for users with
        ' save rights.
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub txtDescription_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDescription.TextChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub ckExpired_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ckExpired.CheckStateChanged
        ' The picker is usable only while Expired is checked. The typed date in txtExpired is not
        ' affected by this.
        If ckExpired.CheckState = CheckState.Checked Then
            'expired = true, so,enable box
            dtpExpired.Enabled = True

        Else
            'expired = false, so disable
            dtpExpired.Enabled = False

        End If
    End Sub

    Private Sub cmdClose_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdClose.Click
        Me.Close()

    End Sub

    Private Sub txtExpired_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtExpired.KeyDown
        If e.KeyCode = Keys.F3 Then
            dtpExpired.Select()
            ' Selecting the picker and sending F4 opens its drop-down calendar from the keyboard.
            SendKeys.Send("{F4}")
        End If
    End Sub

    Private Sub dtpExpired_CloseUp(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpExpired.CloseUp
        ' The chosen date is copied back into the text box, because SaveFields reads the date from
        ' txtExpired, not from the picker.
        txtExpired.Text = Format(dtpExpired.Value, "MM/dd/yyyy")
        txtExpired.Focus()
        txtExpired.SelectAll()

    End Sub

    Private Sub dtpExpired_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dtpExpired.MouseDown
        ' Before the calendar opens, the picker is synced to a valid typed date. With Option
        ' Strict Off, the string is converted to a date on assignment.
        If IsDate(txtExpired.Text) Then
            dtpExpired.Value = txtExpired.Text
        End If

    End Sub


End Class
