Option Strict Off
Option Explicit On

Imports System.Data.SqlClient
Imports System.Windows.Forms

Friend Class frmPatientCategories
    Inherits System.Windows.Forms.Form

    Dim blnDontUpdateAgain As Boolean
    ''' <summary>
    ''' This must name the same table as the SQL below, because the repair and its messages use it.
    ''' </summary>
    Dim conTableName As String = "ACCTTYPE"
    Dim tblData As DataTable
    ''' <summary>
    ''' A zero-based index into tblData.Rows.
    ''' </summary>
    Dim iCurrentRow As Long

    Dim daAcctTypes As SqlClient.SqlDataAdapter
    Dim cmbAcctTypes As SqlClient.SqlCommandBuilder

    ''' <summary>
    ''' Permissions are read once, when the form is created, so a change to the user's rights only
    ''' takes effect the next time the form is opened.
    ''' </summary>
    Private blnCanSave As Boolean = HasPermission(dicUserSecurity, Me.GetType().Name, PERM_EDIT)
    Private blnCanNew As Boolean = HasPermission(dicUserSecurity, Me.GetType().Name, PERM_ADD)
    Private blnCanDelete As Boolean = HasPermission(dicUserSecurity, Me.GetType().Name, PERM_DELETE)

    Private Sub cmdClose_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub
    Private Sub cmdDelete_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDelete.Click
        If lblID.Text <> "" Then
            ' Only Yes deletes; No and Cancel both leave the record.
            If (MsgBox("Are you sure you wish to delete this item: " & txtQCode.Text & "?", MsgBoxStyle.YesNoCancel, "Confirm Delete") = MsgBoxResult.Yes) Then
                'Delete this record.
                tblData.Rows(iCurrentRow).Delete()
                ' After Update, the deleted row is removed from tblData and later rows shift down
                ' one index.
                daAcctTypes.Update(tblData)
                'Move previous.
                cmdSave.Enabled = False
                If iCurrentRow > 0 Then
                    cmdPrev_Click(eventSender, eventArgs)
                ElseIf tblData.Rows.Count > 0 Then
                    FillFields()
                Else
                    txtQCode.Text = ""
                    txtDescription.Text = ""
                    lblID.Text = ""
                    cmdSave.Enabled = False
                End If
            End If
        End If
    End Sub
    Private Sub cmdFirst_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdFirst.Click
        ' cmdSave.Enabled serves as the unsaved-changes flag. It is only ever set when the user
        ' may save, so users without edit rights are never prompted.
        If cmdSave.Enabled Then
            Select Case MsgBox("You have made changes to this record. Would you like to save first?", MsgBoxStyle.YesNoCancel, "Save changes?")
                Case MsgBoxResult.Yes
                    ' SaveFields leaves Save enabled when it rejects the input, so the check below
                    ' stops the move and keeps the user's edits on screen.
                    SaveFields()
                    'This will trap the fact that the changes did not validate.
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
        If cmdSave.Enabled Then
            Select Case MsgBox("You have made changes to this record. Would you like to save first?", MsgBoxStyle.YesNoCancel, "Save changes?")
                Case MsgBoxResult.Yes
                    SaveFields()
                    'This will trap the fact that the changes did not validate.
                    If cmdSave.Enabled = True Then Exit Sub
                Case MsgBoxResult.Cancel
                    Exit Sub
            End Select
        End If

        ' On an empty table Count - 1 is -1, so nothing is loaded.
        If iCurrentRow <= tblData.Rows.Count - 1 Then
            iCurrentRow = tblData.Rows.Count - 1
            FillFields()
        End If
    End Sub
    Private Sub cmdLookup_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdLookup.Click
        If cmdSave.Enabled Then
            Select Case MsgBox("You have made changes to this record. Would you like to save first?", MsgBoxStyle.YesNoCancel, "Save changes?")
                Case MsgBoxResult.Yes
                    SaveFields()
                    'This will trap the fact that the changes did not validate.
                    If cmdSave.Enabled = True Then Exit Sub
                Case MsgBoxResult.Cancel
                    Exit Sub
            End Select
        End If
        Dim idxFinder As DataRow

        gloLookupFile = "ACCTTYPE"
        frmLookup.ShowDialog()
        ' An empty result means nothing was picked.
        If gloLookupResult = "" Then Exit Sub

        ' The chosen value is matched against the key set in SetupForm. A code that is not in the
        ' loaded table leaves the current record shown.
        idxFinder = tblData.Rows.Find(gloLookupResult)

        If Not idxFinder Is Nothing Then
            'Get the current row.
            iCurrentRow = tblData.Rows.IndexOf(idxFinder)
            FillFields()
        End If
    End Sub
    Private Sub cmdNew_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdNew.Click
        If cmdSave.Enabled Then
            Select Case MsgBox("You have made changes to this record. Would you like to save first?", MsgBoxStyle.YesNoCancel, "Save changes?")
                Case MsgBoxResult.Yes
                    SaveFields()
                    'This will trap the fact that the changes did not validate.
                    If cmdSave.Enabled = True Then Exit Sub
                Case MsgBoxResult.Cancel
                    Exit Sub
            End Select
        End If

        'Clear the controls.
        txtQCode.Text = ""
        txtDescription.Text = ""
        lblID.Text = ""
    End Sub
    Private Sub cmdNext_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdNext.Click
        If cmdSave.Enabled Then
            Select Case MsgBox("You have made changes to this record. Would you like to save first?", MsgBoxStyle.YesNoCancel, "Save changes?")
                Case MsgBoxResult.Yes
                    SaveFields()
                    'This will trap the fact that the changes did not validate.
                    If cmdSave.Enabled = True Then Exit Sub
                Case MsgBoxResult.Cancel
                    Exit Sub
            End Select
        End If


        If iCurrentRow < tblData.Rows.Count - 1 Then
            'Add to the current row position.
            iCurrentRow = iCurrentRow + 1

            FillFields()
        End If
    End Sub
    Private Sub cmdPrev_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPrev.Click
        If cmdSave.Enabled Then
            Select Case MsgBox("You have made changes to this record. Would you like to save first?", MsgBoxStyle.YesNoCancel, "Save changes?")
                Case MsgBoxResult.Yes
                    SaveFields()
                    'This will trap the fact that the changes did not validate.
                    If cmdSave.Enabled = True Then Exit Sub
                Case MsgBoxResult.Cancel
                    Exit Sub
            End Select
        End If

        If iCurrentRow > 0 Then
            'Remove to the current row position.
            iCurrentRow = iCurrentRow - 1
            FillFields()
        End If
    End Sub
    Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSave.Click
        SaveFields()
    End Sub
    ''' <summary>
    ''' KeyPreview lets the form see these keys before the focused control. Page keys go through the
    ''' navigation handlers, so the save prompt still applies.
    ''' </summary>
    Private Sub frmAccountTypes_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.Escape
                cmdClose_Click(sender, e)
            Case Keys.F2
                If cmdSave.Enabled Then cmdSave_Click(sender, e)
            Case Keys.PageDown
                cmdNext_Click(sender, e)
            Case Keys.PageUp
                cmdPrev_Click(sender, e)
            Case Keys.F3
                cmdLookup_Click(sender, e)
            Case Keys.Insert
                If cmdNew.Enabled Then cmdNew_Click(sender, e)
        End Select
    End Sub

    Private Sub frmAccountTypes_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        cmdNew.Enabled = blnCanNew
        cmdSave.Enabled = blnCanSave
        cmdDelete.Enabled = blnCanDelete


        ' Each load of the form gets a fresh repair attempt.
        blnDontUpdateAgain = False

        SetupForm()
    End Sub
    Private Sub SetupForm()
        Dim strSQL As String
        strSQL = "SELECT * FROM ACCTTYPE ORDER BY QCODE"
        tblData = New DataTable
        daAcctTypes = New SqlClient.SqlDataAdapter(strSQL, cnLocal)
        daAcctTypes.MissingSchemaAction = MissingSchemaAction.AddWithKey
        daAcctTypes.Fill(tblData)
        ' Rows.Find is passed quick codes, so this relies on column 1 holding QCODE.
        tblData.PrimaryKey = {tblData.Columns(1)}
        ' The builder derives its commands from the SELECT above. Getting them here fixes them
        ' before any Update is run.
        cmbAcctTypes = New SqlClient.SqlCommandBuilder(daAcctTypes)
        daAcctTypes.UpdateCommand = cmbAcctTypes.GetUpdateCommand
        daAcctTypes.DeleteCommand = cmbAcctTypes.GetDeleteCommand
        daAcctTypes.InsertCommand = InsertReadingBack(cmbAcctTypes, "ACCTTYPE")

        FillFields()

    End Sub
    Private Sub frmAccountTypes_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' The adapter holds the generated commands and is released here.
        daAcctTypes.Dispose()

    End Sub
    Private Sub FillFields()
        Dim intReturn As Integer

        'Set field values
        Try
            ' Setting these boxes raises TextChanged, which turns Save back on. The reset at the
            ' end of this method must stay after them, or every record would look edited as soon
            ' as it is shown.
            txtQCode.Text = tblData.Rows(iCurrentRow).Item("QCode").ToString
            txtDescription.Text = tblData.Rows(iCurrentRow).Item("Description").ToString
            lblID.Text = tblData.Rows(iCurrentRow).Item("UID").ToString
        Catch ex As Exception
            'Is there a table structure definition error?
            If InStr(ex.Message, "does not belong to table") > 0 And Not blnDontUpdateAgain Then
                'Dispose of the datasets and then build them again.
                blnDontUpdateAgain = True
                tblData.Dispose()
                daAcctTypes.Dispose()

                'It is possible that we are missing a column in the table.
                'Alter the table to see if we can fix it.
                intReturn = UpdateTable(conTableName)

                'We could be in one of a few situations here. The most common 
                'is a successful repair, but not so common errors can occur.
                'The easiest way to find out if the table was repaired, try to setup the form again.
                Select Case intReturn
                    Case 0 'Table was successfully repaired.
                        ' SetupForm runs FillFields again. If the column is still missing, the
                        ' flag now sends the error to the plain message instead of another repair.
                        SetupForm()

                    Case 250 'Table structure failure - missing table definition.
                        MsgBox("We attempted to update the table structure for the table called '" & conTableName & "' but the definition for the table could not be found in the data definitions file. This can be caused by not having the most current version of TRXDATADEF.dat. Please contact support for an update", MsgBoxStyle.OkOnly, "Error:" & intReturn)

                    Case 550 'We've already tried to update the table, but in vain.
                        MsgBox("We attempted to update the table structure for the table called '" & conTableName & "' but the update has been attempted before, with no success. We cannot continue lest we risk losing data. Please contact support to resolve your data problem.", MsgBoxStyle.OkOnly, "Error:" & intReturn)

                    Case Else 'Some other unknown error. Really this should not happen.
                        MsgBox("We attempted to update the table structure for the table called '" & conTableName & "' but the update was not successful. Please contact your support representative for a fix.", MsgBoxStyle.OkOnly, "Error:" & intReturn)
                End Select

                Exit Sub
            Else
                ' On an empty table the row index is out of range, and its message is shown here.
                ' This exit skips the final reset, so Save keeps whatever state it had.
                MsgBox(ex.Message)
                Exit Sub
            End If
        End Try
        'When any form or report is loaded or refreshed
        'we can't leave the SAVE button to inform us of changes.
        'We'll reset the form to say that no changes have yet
        'been made.
        cmdSave.Enabled = False
    End Sub
    Private Sub SaveFields()

        'Check that the quick code isn't already in use
        Dim drNew As DataRow
        Dim strSQL As String
        Dim idxFinder As DataRow

        ' KeyPress blocks typing this character, but pasted text does not pass through KeyPress,
        ' so the rule is checked again here.
        If InStr(1, txtQCode.Text, "'") > 0 Then
            MsgBox("Quick-code cannot contain the character '", MsgBoxStyle.OkOnly, "Invalid Character in Quick-Code")
            Exit Sub
        End If

        ' An empty lblID marks a record not yet saved. When editing, the record's own UID is
        ' excluded, so keeping its current code is not a clash.
        If lblID.Text = "" Then
            strSQL = "SELECT QCODE, DESCRIPTION FROM ACCTTYPE WHERE QCODE=@QCODE"
        Else
            strSQL = "SELECT QCODE, DESCRIPTION FROM ACCTTYPE WHERE QCODE=@QCODE AND UID <> @UID"
        End If

        Using cmdCheck As New SqlCommand(strSQL, cnLocal)
            cmdCheck.Parameters.AddWithValue("@QCODE", txtQCode.Text)
            If lblID.Text <> "" Then cmdCheck.Parameters.AddWithValue("@UID", lblID.Text)

            Try
                Using drCheck As SqlDataReader = cmdCheck.ExecuteReader
                    If drCheck.HasRows Then
                        drCheck.Read()
                        MsgBox("The Quick-Code '" & txtQCode.Text & "' has already been used to describe the account type of '" & drCheck.Item("Description").ToString & "'. Please select a unique Quick-Code", MsgBoxStyle.OkOnly, "Quick-Code must be Unique")
                        drCheck.Close()
                        Exit Sub
                    End If

                    drCheck.Close()
                End Using
            Catch sqlError As SqlException
                MsgBox(sqlError.Message)
                Exit Sub
            End Try
        End Using


        If lblID.Text = "" Then
            'Insert Record
            drNew = tblData.NewRow

            drNew.Item("QCODE") = txtQCode.Text
            drNew.Item("DESCRIPTION") = txtDescription.Text

            ' New rows are added at the end of tblData, not in QCODE order. The order only matches
            ' again once the table is reloaded.
            tblData.Rows.Add(drNew)

            daAcctTypes.Update(tblData)

            ' Finding the row by its quick code gives its index so navigation continues from the
            ' new record.
            idxFinder = tblData.Rows.Find(txtQCode.Text)

            If Not idxFinder Is Nothing Then
                'Get the current row.
                iCurrentRow = tblData.Rows.IndexOf(idxFinder)

                'Set field values
                FillFields()
            End If
        Else
            'It is currently saved, let's update the current row.
            'Set the amended field.
            tblData.Rows(iCurrentRow).Item("QCode") = txtQCode.Text
            tblData.Rows(iCurrentRow).Item("Description") = txtDescription.Text

            daAcctTypes.Update(tblData)


        End If

        cmdSave.Enabled = False
    End Sub


    Private Sub txtQCode_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtQCode.KeyPress
        Dim strNonValidChars As String

        'Don't allow certain keys to be entered
        strNonValidChars = "/\?%*:|<>][{}'"""  'Non valid characters for filenames

        ' This allows at most 10 characters. With 10 in the box, only Backspace (Chr(8)) gets
        ' through.
        If strNonValidChars.IndexOf(e.KeyChar) <> -1 Then
            e.Handled = True
        ElseIf txtQCode.Text.Length > 9 Then
            If e.KeyChar <> Chr(8) Then e.Handled = True
        End If
    End Sub

    Private Sub txtQCode_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtQCode.TextChanged
        ' Any edit marks the record as changed, but only for users allowed to save.
        cmdSave.Enabled = blnCanSave

    End Sub
    Private Sub txtDescription_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDescription.TextChanged
        cmdSave.Enabled = blnCanSave

    End Sub

End Class
