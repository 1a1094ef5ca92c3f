' Maintains the shared quote table through a single-record form: the load handler fills an
' in-memory DataTable from the database and wires an adapter whose generated commands write edits
' back. iCurrentRow indexes the displayed row, FillFields copies that row into the controls, and
' SaveFields either appends a new row or edits the current one before pushing changes through the
' adapter. The Save button's Enabled state doubles as the unsaved-changes flag: the text-change
' handlers set it and FillFields and SaveFields clear it. Every navigation handler and the closing
' handler check that flag first and offer to save.
Imports System.Data.SqlClient
Imports System.ComponentModel


Partial Public Class frmQuotes
    '************************************************************************************************
    '* Frm.Quotes - Addition / Distribution of Quote of the Day                                     *
    '************************************************************************************************
    '  DATE CREATED: Decemeber 14, 2014
    '************************************************************************************************

    Private Const conTableName As String = "Quotes"
    Private Const conFreindlyName As String = "Quotes"
    ''' <summary>
    ''' Rows arrive in UID order, so the first/last buttons move to the lowest and highest UID
    ''' loaded; rows added in this session are appended at the end until the form is reopened.
    ''' </summary>
    Private Const conSQL As String = "SELECT * FROM PHX_SHARED.dbo.Quotes"
    Private Const conSQLOrderBy As String = " ORDER BY UID"
    Private Const conDescField As String = "QUOTE"

    ''' <summary>
    ''' Zero-based index into tblData.Rows for the displayed record, shared by all navigation, save
    ''' and delete code.
    ''' </summary>
    Private iCurrentRow As Long

    Private tblData As DataTable
    Private DA As SqlDataAdapter
    Private CMB As SqlCommandBuilder

    Private Sub cmdDelete_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDelete.Click
        ' An empty Tag means the fields hold an unsaved new record, so there is no table row to
        ' delete.
        If txtQCode.Tag <> "" Then
            tblData.Rows(iCurrentRow).Delete()
            DA.Update(tblData)
            ' After a successful Update the deleted row leaves the Rows collection, so stepping
            ' back keeps the index in range; with 3 rows and row 2 deleted, the index becomes 1,
            ' the new last row, while deleting row 0 leaves the index at 0 on the former row 1.
            If iCurrentRow > 0 Then iCurrentRow -= 1
            If tblData.Rows.Count > 0 Then
                FillFields()
            Else
                ClearFields()
            End If
        End If
    End Sub

    Private Sub cmdFirst_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdFirst.Click
        If cmdSave.Enabled = True Then
            ' Yes saves and stays put if the flag is still set afterwards, Cancel abandons the
            ' move, and No moves on, discarding the edits because FillFields overwrites them.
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
        If iCurrentRow < tblData.Rows.Count - 1 Then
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
        Dim iLookupResult As Integer
        Dim iRowNum As Integer

        ' The lookup dialog reads gloLookupFile to pick its list and reports the chosen key
        ' through gloLookupResult, so this must be set before ShowDialog.
        gloLookupFile = "QUOTES"

        frmLookup.ShowDialog()         'allow the user to make a selection

        If gloLookupResult <> "" Then
            ' A non-numeric result or a UID not among the loaded rows leaves the current record
            ' unchanged.
            If IsNumeric(gloLookupResult) Then
                iLookupResult = CInt(gloLookupResult)

                iRowNum = FindRow(iLookupResult)    'if the selection is in the current recordset, then go to it

                If iRowNum > -1 Then
                    iCurrentRow = iRowNum
                    FillFields()
                End If
            End If
        End If
    End Sub

    Private Sub cmdNew_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAdd.Click
        If cmdSave.Enabled = True Then
            Select Case MsgBox("You have made changes to this record. Would you like to save first?", MsgBoxStyle.YesNoCancel, "Save changes?")
                Case MsgBoxResult.Yes
                    SaveFields()
                    If cmdSave.Enabled = True Then Exit Sub
                Case MsgBoxResult.Cancel
                    Exit Sub
            End Select
        End If

        ' Clearing the Tag puts the form in new-record mode, so the next save inserts instead of
        ' updating.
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

    Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSave.Click
        SaveFields()
    End Sub

    ''' <summary>
    ''' Insert, F2, Escape, PageUp and PageDown reuse the button handlers, so the keys get the same
    ''' save prompts as the buttons.
    ''' </summary>
    Private Sub frmQuotes_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.Insert
                cmdNew_Click(sender, e)
            Case Keys.F2
                cmdSave_Click(sender, e)
            Case Keys.Escape
                Me.Close()
            Case Keys.PageUp
                cmdPrev_Click(sender, e)
            Case Keys.PageDown
                cmdNext_Click(sender, e)
        End Select
    End Sub

    Private Sub frmQuotes_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ClearFields()

        tblData = New Data.DataTable

        ' cnLocal is the connection used for the fill and, through the generated commands, for
        ' every later Update.
        DA = New SqlDataAdapter(conSQL & conSQLOrderBy, cnLocal)

        Try
            tblData.BeginLoadData()
            DA.Fill(tblData)
            tblData.EndLoadData()

            ' Build the CommandBuilder off the DataAdapter to automate the SQL
            ' needed to reconcile changes back to the database
            CMB = New SqlCommandBuilder(DA)

            ' Set the Update, Delete and InsertCommand of the DataAdapter
            DA.InsertCommand = InsertReadingBack(CMB, "PHX_SHARED.dbo.Quotes")
            ' The command builder derives the update and delete statements from the SELECT's
            ' schema, which needs the table's key column to be returned by the query.
            DA.UpdateCommand = CMB.GetUpdateCommand
            DA.DeleteCommand = CMB.GetDeleteCommand
        Catch eX As Exception
            MsgBox(eX.Message)
        End Try

        ' The buttons are enabled even when the fill failed; FillFields below runs only when at
        ' least one row loaded, since it indexes Rows directly.
        cmdLookup.Enabled = True
        cmdFirst.Enabled = True
        cmdPrevious.Enabled = True
        cmdNext.Enabled = True
        cmdLast.Enabled = True
        cmdAdd.Enabled = True
        cmdDelete.Enabled = True

        If tblData.Rows.Count > 0 Then
            FillFields()
        End If
    End Sub

    ''' <summary>
    ''' Resets every control to blank and empties the Tag, which is what marks the form as holding a
    ''' record that is not yet on file.
    ''' </summary>
    Private Sub ClearFields()
        txtQCode.Text = ""
        txtQuote.Text = ""
        txtAuthor.Text = ""
        txtAddedBy.Text = ""
        dtpLastShown.EditValue = ""
        txtModifiedBy.Text = ""
        spinVotes.EditValue = ""
        spinScore.EditValue = ""
        spinAverage.EditValue = ""

        txtQCode.Tag = ""
    End Sub

    ''' <summary>
    ''' Copies the row at iCurrentRow into the controls; the caller must ensure the index is within
    ''' Rows.Count.
    ''' </summary>
    Private Sub FillFields()
        ClearFields()
        txtQCode.Text = tblData.Rows(iCurrentRow).Item("UID").ToString
        txtQuote.Text = tblData.Rows(iCurrentRow).Item(conDescField).ToString
        txtAuthor.Text = tblData.Rows(iCurrentRow).Item("Author").ToString
        txtAddedBy.Text = tblData.Rows(iCurrentRow).Item("Added_By").ToString
        ' Date and numeric controls are set only when the stored value parses, so a null
        ' Last_Shown or Votes leaves the blank that ClearFields put there.
        If IsDate(tblData.Rows(iCurrentRow).Item("Last_Shown")) Then
            dtpLastShown.EditValue = tblData.Rows(iCurrentRow).Item("Last_Shown")
        End If

        txtModifiedBy.Text = tblData.Rows(iCurrentRow).Item("Modified_BY").ToString

        If IsNumeric(tblData.Rows(iCurrentRow).Item("Votes")) Then
            spinVotes.EditValue = tblData.Rows(iCurrentRow).Item("Votes")
        End If

        If IsNumeric(tblData.Rows(iCurrentRow).Item("Score")) Then
            spinScore.EditValue = tblData.Rows(iCurrentRow).Item("Score")
        End If

        If IsNumeric(tblData.Rows(iCurrentRow).Item("Average_Score")) Then
            spinAverage.EditValue = tblData.Rows(iCurrentRow).Item("Average_Score")
        End If

        ' The Tag holds the UID of the displayed row; SaveFields and cmdDelete test it to tell an
        ' existing record from a new one.
        txtQCode.Tag = tblData.Rows(iCurrentRow).Item("UID").ToString

        ' Cleared last because assigning the text boxes above fires their TextChanged handlers,
        ' which set the flag.
        cmdSave.Enabled = False
    End Sub

    ''' <summary>
    ''' Inserts or updates depending on the Tag, then clears the dirty flag so callers checking
    ''' cmdSave.Enabled know the save went through.
    ''' </summary>
    Private Sub SaveFields()

        If txtQCode.Tag = "" Then
            'the record is not on file yet
            Dim dr As DataRow = tblData.NewRow
            dr(conDescField) = txtQuote.Text
            dr("Author") = txtAuthor.Text
            ' The current user's name is taken from the main form's label as it is at save time.
            dr("Added_By") = frmMain2.lblCurrentUser.Text
            dr("Last_Shown") = System.DBNull.Value
            dr("Modified_BY") = System.DBNull.Value
            dr("Votes") = 0
            dr("Score") = 0
            dr("Average_Score") = 0

            tblData.Rows.Add(dr)

            DA.Update(tblData)

            ' Rows.Add appends, so the new row is the last one; re-reading it shows whatever UID
            ' the insert command wrote back and stores it in the Tag.
            iCurrentRow = tblData.Rows.Count - 1
            FillFields()
        Else
            'the record already exists
            tblData.Rows(iCurrentRow).Item(conDescField) = txtQuote.Text
            tblData.Rows(iCurrentRow).Item("Author") = txtAuthor.Text
            tblData.Rows(iCurrentRow).Item("Modified_BY") = frmMain2.lblCurrentUser.Text

            DA.Update(tblData)
        End If

        cmdSave.Enabled = False

    End Sub

    Private Sub txtQuote_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtQuote.TextChanged
        cmdSave.Enabled = True
    End Sub

    Private Sub txtAuthor_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAuthor.TextChanged
        cmdSave.Enabled = True
    End Sub

    ''' <summary>
    ''' Editing the last-shown date also marks the record dirty.
    ''' </summary>
    Private Sub txtLastShown_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpLastShown.EditValueChanged
        cmdSave.Enabled = True
    End Sub

    Private Sub frmQuotes_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        If cmdSave.Enabled = True Then
            Select Case MsgBox("You have made changes to this record. Would you like to save first?", MsgBoxStyle.YesNoCancel, "Save changes?")
                Case MsgBoxResult.Yes
                    SaveFields()
                    ' Cancelling the close when the flag is still set keeps the form open so the
                    ' unsaved edits are not lost.
                    If cmdSave.Enabled = True Then e.Cancel = True
                Case MsgBoxResult.Cancel
                    e.Cancel = True
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Linear scan comparing the first column of each row to the UID; the first match's index is
    ''' returned.
    ''' </summary>
    Private Function FindRow(ByVal iUIDtofind As Integer) As Integer
        'returns -1 if the row is not in the current dataset
        Dim iRow As Integer
        Dim iFoundRow As Integer = -1

        For iRow = 0 To tblData.Rows.Count - 1
            If tblData.Rows(iRow).Item(0) = iUIDtofind Then
                iFoundRow = iRow
                Exit For
            End If
        Next iRow

        Return iFoundRow
    End Function

End Class
