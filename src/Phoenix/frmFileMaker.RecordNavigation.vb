Imports System.Data.SqlClient

Partial Public Class frmFileMaker
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Width the fields panel is held at: 250 px until the user drags splitFields.
    ''' </summary>
    Private iFieldsWidth As Integer = 250
    ''' <summary>
    ''' The form's width when the fields panel was last sized, so only a change of it moves the
    ''' splitter.
    ''' </summary>
    Private iFormWidth As Integer = 0

    ''' <summary>
    ''' The functions the file builder (modBilling) evaluates in a section's text: the name typed
    ''' after "{", a description, and the text a pick inserts.
    ''' </summary>
    Private ReadOnly sFunctions(,) As String = {
        {"{AlphaNumericOnly}", "Letters and digits of a field", "{AlphaNumericOnly([FIELD])}"},
        {"{AlphaOnly}", "Letters of a field", "{AlphaOnly([FIELD])}"},
        {"{NumericOnly}", "Digits of a field", "{NumericOnly([FIELD])}"},
        {"{DATEFORMAT}", "A date field in a format", "{DATEFORMAT([FIELD],""yyyyMMdd"")}"},
        {"{DATEFORMAT(TODAY)}", "Today's date in a format", "{DATEFORMAT(TODAY,""yyyyMMdd"")}"},
        {"{LJSF}", "Left justified, space filled to a width", "{LJSF([FIELD],10)}"},
        {"{LJZF}", "Left justified, zero filled to a width", "{LJZF([FIELD],10)}"},
        {"{RJSF}", "Right justified, space filled to a width", "{RJSF([FIELD],10)}"},
        {"{RJZF}", "Right justified, zero filled to a width", "{RJZF([FIELD],10)}"},
        {"{DxAlphaToNumeric}", "A diagnosis code's letters as digits", "{DxAlphaToNumeric([FIELD])}"},
        {"{BATCHID}", "The batch number of the file", "{BATCHID}"},
        {"{CLAIM_DATES}", "The claim's date segments", "{CLAIM_DATES}"}}

    Private Sub tmrGo_Tick(sender As Object, e As EventArgs) Handles tmrGo.Tick

        ' Disabled first so the load runs only once per opening.
        tmrGo.Enabled = False

        tblData = New DataTable
        da = New SqlDataAdapter(conSQL & conSQLOrderBy, cnLocal)
        ' AddWithKey loads the key that SqlCommandBuilder needs for its UPDATE and DELETE commands.
        da.MissingSchemaAction = MissingSchemaAction.AddWithKey
        Try
            da.Fill(tblData)
        Catch ex As Exception
            MsgBox(ex.Message)
            Exit Sub
        End Try
        cmdBuilder = New SqlCommandBuilder(da)
        da.UpdateCommand = cmdBuilder.GetUpdateCommand()
        da.DeleteCommand = cmdBuilder.GetDeleteCommand()
        da.InsertCommand = InsertReadingBack(cmdBuilder, "REPORT_HEADER", "*")

        tblFileTypes = New DataTable("FILE_TYPES")
        tblEDIConnections = New DataTable("EDI_CONNECTIONS")
        Using cmdLookups As New SqlCommand("SELECT [QCODE],[DESCRIPTION] FROM [PHX_SHARED].[dbo].[FILE_TYPES]; SELECT [UID],[CX_NAME] FROM [EDI_HEADER] ORDER BY CX_NAME", cnLocal)
            Try
                Using reader As SqlDataReader = cmdLookups.ExecuteReader
                    ' Load moves the reader on to the second result.
                    tblFileTypes.Load(reader)
                    tblEDIConnections.Load(reader)
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Using
        lupFileType.Properties.DataSource = tblFileTypes
        lupFileType.Properties.DisplayMember = "DESCRIPTION"
        lupFileType.Properties.ValueMember = "QCODE"
        lupEDIConnections.Properties.DataSource = tblEDIConnections
        lupEDIConnections.Properties.DisplayMember = "CX_NAME"
        lupEDIConnections.Properties.ValueMember = "UID"

        acsFields = New AutoCompleteStringCollection
        acsFunctions = New AutoCompleteStringCollection
        For i As Integer = 0 To sFunctions.GetUpperBound(0)
            flxFunctions.Rows.Add(i + 1, sFunctions(i, 0), sFunctions(i, 1), sFunctions(i, 2))
            acsFunctions.Add(sFunctions(i, 0))
        Next

        ' Each setting is stored as the presence of a USER_SETTINGS row. blnLoading keeps the
        ' handlers from writing them back; they are called so the panels follow the buttons.
        blnLoading = True
        Dim lstSettings As New List(Of String)
        Using cmdSettings As New SqlCommand("SELECT [SELECTION] FROM [USER_SETTINGS] WHERE [USER_CODE] = @USER_CODE AND AREA = @AREA", cnLocal)
            cmdSettings.Parameters.AddWithValue("@USER_CODE", frmMain2.lblCurrentUser.Text)
            cmdSettings.Parameters.AddWithValue("@AREA", "File Maker")
            Try
                Using reader As SqlDataReader = cmdSettings.ExecuteReader
                    Do While reader.Read
                        lstSettings.Add(reader("SELECTION").ToString)
                    Loop
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Using
        cmdFields.Checked = lstSettings.Contains("Fields")
        cmdSections.Checked = lstSettings.Contains("Sections")
        ckExpandSelected.Checked = lstSettings.Contains("Expand_Sections")
        cmdFields_CheckStateChanged(cmdFields, EventArgs.Empty)
        cmdSections_CheckStateChanged(cmdSections, EventArgs.Empty)
        blnLoading = False

        If tblData.Rows.Count > 0 Then ShowRecord(0)

    End Sub

    ''' <summary>
    ''' Makes iRow of tblData the current record and loads its report.
    ''' </summary>
    Private Sub ShowRecord(iRow As Long)
        iCurrentRow = iRow
        LoadReport(CInt(tblData.Rows(iCurrentRow)("UID")))
    End Sub

    ''' <summary>
    ''' Offers to save pending changes. False when the user cancels or the save did not go through.
    ''' </summary>
    Private Function SaveFirst() As Boolean
        If cmdSave.Enabled Then
            Select Case MsgBox("You have made changes to this report. Would you like to save first?", MsgBoxStyle.YesNoCancel, "Save changes?")
                Case MsgBoxResult.Yes
                    SaveFields()
                    ' SaveFields leaves Save enabled when it did not save.
                    If cmdSave.Enabled Then Return False
                Case MsgBoxResult.Cancel
                    Return False
            End Select
        End If
        Return True
    End Function

    Private Sub cmdFirst_Click(sender As Object, e As EventArgs) Handles cmdFirst.Click
        If SaveFirst() AndAlso tblData.Rows.Count > 0 Then ShowRecord(0)
    End Sub

    Private Sub cmdPrevious_Click(sender As Object, e As EventArgs) Handles cmdPrevious.Click
        If SaveFirst() AndAlso iCurrentRow > 0 Then ShowRecord(iCurrentRow - 1)
    End Sub

    Private Sub cmdNext_Click(sender As Object, e As EventArgs) Handles cmdNext.Click
        If SaveFirst() AndAlso iCurrentRow < tblData.Rows.Count - 1 Then ShowRecord(iCurrentRow + 1)
    End Sub

    Private Sub cmdLast_Click(sender As Object, e As EventArgs) Handles cmdLast.Click
        If SaveFirst() AndAlso tblData.Rows.Count > 0 Then ShowRecord(tblData.Rows.Count - 1)
    End Sub

    Private Sub cmdAdd_Click(sender As Object, e As EventArgs) Handles cmdAdd.Click
        If SaveFirst() Then
            ClearFields()
            ' Clearing fires the editors' TextChanged handlers: the new record starts unchanged.
            cmdSave.Enabled = False
            ' SaveFields inserts a new report while iUID is -1.
            iUID = -1
            txtReportName.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Deletes the shown report: its sections and formulas, then its header row through the
    ''' adapter. The record that takes its place in tblData is shown, or an empty form.
    ''' </summary>
    Private Sub cmdDelete_Click(sender As Object, e As EventArgs) Handles cmdDelete.Click
        If iUID > -1 Then
            If MsgBox("Are you sure you wish to permanently delete the " & txtReportName.Text & " report? This cannot be undone.", MsgBoxStyle.YesNoCancel + MsgBoxStyle.DefaultButton3, "Confirm Delete Report") = MsgBoxResult.Yes Then
                Using cmdDeleteReport As New SqlCommand("DELETE FROM REPORT_DETAILS WHERE REPORT_UID=@UID; DELETE FROM REPORT_FORMULAS WHERE REPORT_UID=@UID", cnLocal)
                    cmdDeleteReport.Parameters.AddWithValue("@UID", iUID)
                    Try
                        cmdDeleteReport.ExecuteNonQuery()
                        tblData.Rows(iCurrentRow).Delete()
                        da.Update(tblData)
                    Catch ex As Exception
                        MsgBox(ex.Message)
                        Exit Sub
                    End Try
                End Using
                If iCurrentRow > tblData.Rows.Count - 1 Then iCurrentRow = tblData.Rows.Count - 1
                If iCurrentRow > -1 Then
                    ShowRecord(iCurrentRow)
                Else
                    ClearFields()
                    iUID = -1
                    cmdSave.Enabled = False
                End If
            End If
        End If
    End Sub

    Private Sub cmdUnlockAutoSQL_Click(sender As Object, e As EventArgs) Handles cmdUnlockAutoSQL.Click
        ' The caption names what the next click does: "Lock" while the SQL is editable.
        txtSQL.Enabled = Not txtSQL.Enabled
        If txtSQL.Enabled = True Then
            cmdUnlockAutoSQL.Text = "Lock"
        Else
            cmdUnlockAutoSQL.Text = "Unlock"
        End If
    End Sub

    Private Sub txtSQL_TextChanged(sender As Object, e As EventArgs) Handles txtSQL.TextChanged
        If Not blnLoading Then
            GetTableNamesForAutoSQL()
            GetFieldNamesForSQL()
            cmdSave.Enabled = blnCanSave
        End If
    End Sub

    ''' <summary>
    ''' Lists each column the query in txtSQL returns, as an upper-case [FIELD] token, in lstFields
    ''' and the field autocomplete. The query is only described (schema only), not run; while it
    ''' does not parse, both stay empty.
    ''' </summary>
    Private Sub GetFieldNamesForSQL()
        lstFields.Items.Clear()
        acsFields = New AutoCompleteStringCollection
        If txtSQL.Text.Trim = "" Then Exit Sub
        Using cmdSchema As New SqlCommand(txtSQL.Text, cnLocal)
            Try
                Using reader As SqlDataReader = cmdSchema.ExecuteReader(CommandBehavior.SchemaOnly)
                    For i As Integer = 0 To reader.FieldCount - 1
                        Dim sField As String = "[" & reader.GetName(i).ToUpper & "]"
                        If Not lstFields.Items.Contains(sField) Then
                            lstFields.Items.Add(sField)
                            acsFields.Add(sField)
                        End If
                    Next
                End Using
            Catch ex As Exception
            End Try
        End Using
    End Sub

    Private Sub txtReportName_TextChanged(sender As Object, e As EventArgs) Handles txtReportName.TextChanged
        If Not blnLoading Then cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub lstFields_MouseDown(sender As Object, e As MouseEventArgs) Handles lstFields.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Dim iIndex As Integer = lstFields.IndexFromPoint(e.Location)
            ' The field drags as its [FIELD] token, which a section memo inserts at its caret.
            If iIndex >= 0 Then lstFields.DoDragDrop(lstFields.Items(iIndex).ToString, DragDropEffects.Copy)
        End If
    End Sub

    ''' <summary>
    ''' A drag of the splitter sets the width the fields panel is held at from then on.
    ''' </summary>
    Private Sub splitFields_SplitterMoved(sender As Object, e As EventArgs) Handles splitFields.SplitterMoved
        If Not splitFields.Collapsed AndAlso Me.Width > 1000 Then iFieldsWidth = Me.Width - splitFields.SplitterPosition
    End Sub

End Class
