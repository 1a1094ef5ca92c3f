Imports System.Data.SqlClient
Imports DevExpress.Utils
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraLayout

Partial Public Class frmFeeSchedules
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Ticks come from iCodeUID, so call this after the current schedule is set. The grid is
    ''' cleared first. A failed query shows its message and leaves whatever rows were already added.
    ''' </summary>
    Private Sub FillInsurances() 'Fill the grid with things ready to go
        flxInsurances.Rows.Clear()

        Dim NewRow As DataGridViewRow
        Using myCommand As New SqlCommand("SELECT INSURANCE.UID, INSURANCE.QCODE, INSURANCE.NAME, INSURANCE.ADDRESS, INSURANCE.CITY, INSURANCE.STATE, INSURANCE.ZIP, INSURANCE.CLAIM_PAYER_ID, INSURANCE.Fee_Schedule, FEE_HEADER.QCODE AS FEE_CODE FROM INSURANCE LEFT OUTER JOIN FEE_HEADER ON INSURANCE.Fee_Schedule = FEE_HEADER.UID ORDER BY INSURANCE.QCODE", cnLocal) 'gets everything we need for the insurances
            Try
                Using myRreader = myCommand.ExecuteReader()
                    While myRreader.Read
                        NewRow = New DataGridViewRow
                        ' CreateCells builds cells from the grid's own columns, so each
                        ' Cells(col.Index) below lines up with its column.
                        NewRow.CreateCells(flxInsurances) 'Note that this creates a row with no default formatting

                        'Fill the row up
                        NewRow.Cells(colInsAddress.Index).Value = Convert.ToString(myRreader("ADDRESS"))
                        NewRow.Cells(colInsCity.Index).Value = Convert.ToString(myRreader("CITY"))
                        NewRow.Cells(colInsFeeSchedule.Index).Value = Convert.ToString(myRreader("FEE_CODE"))
                        NewRow.Cells(colInsName.Index).Value = Convert.ToString(myRreader("NAME"))
                        NewRow.Cells(colInsPayerID.Index).Value = Convert.ToString(myRreader("CLAIM_PAYER_ID"))
                        NewRow.Cells(colInsQCode.Index).Value = Convert.ToString(myRreader("QCODE"))
                        ' Raw value, possibly DBNull, kept beside the code so the insurance's
                        ' starting assignment is still known after the tick box changes.
                        NewRow.Cells(colInsOriginalFeeScheduleID.Index).Value = myRreader("Fee_Schedule") 'Store the original value in the hidden column
                        NewRow.Cells(colInsOriginalFeeSchedule.Index).Value = Convert.ToString(myRreader("FEE_CODE")) 'Store the original value in the hidden column
                        If IsNumeric(myRreader("Fee_Schedule")) Then
                            ' The IsNumeric guard keeps DBNull, from insurances with no schedule,
                            ' out of this comparison. Only exact UID matches are ticked.
                            If myRreader("Fee_Schedule") = iCodeUID Then
                                NewRow.Cells(colInsSelect.Index).Value = True
                            Else
                                NewRow.Cells(colInsSelect.Index).Value = False
                            End If
                        Else
                            NewRow.Cells(colInsSelect.Index).Value = False
                        End If

                        NewRow.Cells(colInsUID.Index).Value = myRreader("UID")
                        NewRow.Cells(colInsZip.Index).Value = Convert.ToString(myRreader("ZIP"))


                        flxInsurances.Rows.AddRange(NewRow)
                    End While
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Using
    End Sub 'FillInsurances
    ''' <summary>
    ''' Validates, checks the quick code is unique, saves the header with an audit entry, then
    ''' closes the form or disables Save depending on how it was opened.
    ''' </summary>
    Private Sub SaveFields()

        'Try to avoid a common save failure
        If InStr(1, txtQCode.Text, "'") > 0 Then
            MsgBox("Quick-code cannot contain the character '", MsgBoxStyle.OkOnly, "Invalid Character in Quick-Code")
            Exit Sub
        End If
        ' An empty quick code is refused only for a new schedule. An existing schedule may be
        ' saved with an empty code.
        If txtQCode.Text = "" And iCodeUID < 0 Then
            MsgBox("Please enter a Quick Code for this Fee Schedule'", MsgBoxStyle.OkOnly, "Missing Quick Code")
            Exit Sub
        End If
        If txtFeeScheduleName.Text = "" Then
            MsgBox("We Cannot Save this Fee Schedule without at least a name.", , "Save Failed")
            Exit Sub
        End If
        If cnLocal.State <> ConnectionState.Open Then
            MsgBox("The connection to the database has been lost. Please move to a better location or plug into a wired network to continue saving")
            Exit Sub
        End If

        'Now check for a duplicate Quick-Code
        Dim sSQL As String
        If iCodeUID < 0 Then 'Adding a Fee Schedule
            sSQL = "SELECT QCODE, NAME FROM FEE_HEADER WHERE QCODE=@QCODE"
            Using myCommand As New SqlCommand(sSQL, cnLocal)
                myCommand.Parameters.AddWithValue("@QCODE", txtQCode.Text)
                Try
                    Using myReader = myCommand.ExecuteReader()
                        If myReader.HasRows Then
                            myReader.Read()
                            MsgBox("The Quick-Code '" & txtQCode.Text & "' has already been used to describe Fee Schedule '" & myReader("NAME").ToString & " . Please select a unique Quick-Code", , "Quick-Code must be Unique")
                            myReader.Close()
                            Exit Sub
                        End If
                        myReader.Close()
                    End Using
                Catch ex As SqlException
                    MsgBox(ex.Message)
                    Exit Sub
                End Try
            End Using
        Else 'Editing a Fee Schedule
            ' Excluding this schedule's own UID lets it keep its current code without tripping the
            ' duplicate check.
            sSQL = "SELECT * FROM FEE_HEADER WHERE QCODE=@QCODE AND UID <> @UID"
            Using myCommand As New SqlCommand(sSQL, cnLocal)
                myCommand.Parameters.AddWithValue("@QCODE", txtQCode.Text)
                myCommand.Parameters.AddWithValue("@UID", iCodeUID)
                Try
                    Using myReader = myCommand.ExecuteReader()
                        If myReader.HasRows Then
                            myReader.Read()
                            MsgBox("The Quick-Code '" & txtQCode.Text & "' has already been used to describe Fee Schedule '" & myReader("NAME").ToString & " . Please select a unique Quick-Code", , "Quick-Code must be Unique")
                            myReader.Close()
                            Exit Sub
                        End If
                        myReader.Close()
                    End Using
                Catch ex As SqlException
                    MsgBox(ex.Message)
                    Exit Sub
                End Try
            End Using
        End If


        If iCodeUID < 0 Then 'Adding a Fee Schedule
            Dim NewRow As DataRow
            ' A new row has no UID yet, so QCODE is the key used to find it again after the
            ' insert.
            NewRow = tblFeeSchedules.NewRow 'Create a new row so as to set the primary key 
            NewRow("QCODE") = txtQCode.Text
            NewRow("NAME") = txtFeeScheduleName.EditValue
            tblFeeSchedules.Rows.Add(NewRow)
            daFeeSchedules.Update(tblFeeSchedules) 'Add the row to the table
            ' Find with a single value works only because the table's primary key is QCODE. The
            ' lookup and quick-code handlers use the same key.
            Dim FoundRow As DataRow = tblFeeSchedules.Rows.Find(txtQCode.Text)
            If Not FoundRow Is Nothing Then
                iCurrentRow = tblFeeSchedules.Rows.IndexOf(FoundRow) 'Set our position to the row we've added
                ' UID is read back after Update, so this relies on the adapter having refreshed
                ' the new row with its database-generated UID.
                iCodeUID = tblFeeSchedules.Rows(iCurrentRow).Item("UID").ToString
                ' The audit entry is written only when the inserted row is found again by its
                ' code.
                AuditTrail("Fee Schedules", "A", "Fee Schedule", iCodeUID, "ADDED Fee Schedule " & txtFeeScheduleName.Text, "", "", "")
            End If
        Else 'editing a Fee Schedule

            ' Each call compares against the current row, writes only changed values and appends
            ' to sAuditDetails. Both calls must run before Update and before the audit line that
            ' reads sAuditDetails.
            UpdateFeeScheduleField("QCODE", txtQCode.Text)
            UpdateFeeScheduleField("NAME", txtFeeScheduleName.Text)

            daFeeSchedules.Update(tblFeeSchedules) 'Commit all changes 
            AuditTrail("Fee Schedules", "E", "Fee Schedules", iCodeUID, "EDITED Fee Schedule " & txtFeeScheduleName.Text, sAuditDetails, "", "") 'Update the Audit Trail
        End If

        SaveCustomFields()



        'With all of the basic changes saved, do we close this form? 
        If iPassedInUID > -1 Then 'if we passed in a positive UID we were called by a Form asking to Add an Insurance or kicked off by another the type of form where we may be/are adding or editing
            Me.Close()
        ElseIf iPassedInUID < -1 Then 'we were kicked off by a calendar entry asking for a fee schedule edit. Make sure the calendar entry is up to date 
            If Not frmPassedIn Is Nothing Then
            End If
            Me.Close()
        Else 'we've been using it normally 
            ' Disabling the button is the success signal that the navigation and add handlers
            ' check right after calling SaveFields.
            cmdSave.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Writes one field of the current row only when its value changed, and records the change for
    ''' the audit.
    ''' </summary>
    Private Sub UpdateFeeScheduleField(ByVal sFieldName As String, ByVal sValue As String)

        If tblFeeSchedules.Columns.Contains(sFieldName) Then 'Make sure the table actually has this field!
            'First gather the current value and the new value of the Fee Schedule in a standardized manner
            Dim sOldValue As String
            ' DBNull reads as "", so a blank editor against a null column is not counted as a
            ' change.
            If IsDBNull(tblFeeSchedules.Rows(iCurrentRow).Item(sFieldName)) Then
                sOldValue = ""
            Else
                sOldValue = CType(tblFeeSchedules.Rows(iCurrentRow).Item(sFieldName), String)
            End If

            Select Case tblFeeSchedules.Columns(sFieldName).DataType.ToString
                ' Stored numbers are compared as text, so "True"/"False" from a checkbox become
                ' "1"/"0" first. For example, stored 1 and incoming "True" both read "1", and no
                ' change is recorded.
                Case "System.Byte", "System.Int32", "System.Int16", "System.Decimal"
                    If sValue = "True" Then
                        sValue = "1"
                    ElseIf sValue = "False" Then
                        sValue = "0"
                    End If
                Case Else 'Keep text fields as the values passed in
            End Select

            'Compare
            If Not sOldValue = sValue Then 'the sent value is a change
                'Only write the new value to the dataset if it is different 
                Select Case tblFeeSchedules.Columns(sFieldName).DataType.ToString
                    Case "System.DateTime"
                        ' Any text that is not a date clears the column to DBNull instead of
                        ' failing.
                        If IsDate(sValue) Then
                            tblFeeSchedules.Rows(iCurrentRow).Item(sFieldName) = sValue

                        Else
                            tblFeeSchedules.Rows(iCurrentRow).Item(sFieldName) = DBNull.Value
                        End If
                    Case "System.Byte", "System.Int32", "System.Int16", "System.Decimal"

                        If sValue = "True" Then
                            tblFeeSchedules.Rows(iCurrentRow).Item(sFieldName) = 1
                        ElseIf sValue = "False" Then
                            tblFeeSchedules.Rows(iCurrentRow).Item(sFieldName) = 0
                        ElseIf IsNumeric(sValue) Then
                            tblFeeSchedules.Rows(iCurrentRow).Item(sFieldName) = sValue
                        Else
                            MsgBox("Unexpected Value of " & sValue & " for " & sFieldName)
                            Exit Sub
                        End If
                    Case "System.String"
                        'Try to avoid truncation errors
                        If tblFeeSchedules.Columns(sFieldName).MaxLength < sValue.Length Then
                            tblFeeSchedules.Rows(iCurrentRow).Item(sFieldName) = sValue.Substring(0, tblFeeSchedules.Columns(sFieldName).MaxLength)
                        Else
                            tblFeeSchedules.Rows(iCurrentRow).Item(sFieldName) = sValue
                        End If

                    Case Else
                        MsgBox(tblFeeSchedules.Columns(sFieldName).DataType.ToString & " was an unexpected data type")
                        tblFeeSchedules.Rows(iCurrentRow).Item(sFieldName) = sValue
                End Select
                'Keep track of the audit 
                If sAuditDetails = "" Then
                    ' Example entry: "Changed NAME from Old Name to New Name". Later changes are
                    ' appended on new lines.
                    sAuditDetails = "Changed " & sFieldName & " from " & sOldValue & " to " & sValue
                Else
                    sAuditDetails = sAuditDetails & vbCrLf & "Changed " & sFieldName & " from " & sOldValue & " to " & sValue
                End If
            End If
        Else
            MsgBox(sFieldName & " does not belong to the Fee Schedule table")
        End If
    End Sub

#Region "Navigation"
    Private Sub cmdNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNext.Click
        ' Yes saves and moves on only if the save worked. No moves on without writing the edits.
        ' Cancel stays on the record.
        If cmdSave.Enabled Then 'there are unsaved changes. Save them 
            Select Case MsgBox("You have made changes to this record. Would you like to save first?", MsgBoxStyle.YesNoCancel, "Save changes?")
                Case MsgBoxResult.Yes
                    SaveFields()
                    ' SaveFields leaves cmdSave enabled on every early exit and disables it only
                    ' after a normal save. A still-enabled button therefore means the save did not
                    ' go through, and the move is abandoned.
                    If cmdSave.Enabled Then Exit Sub
                Case MsgBoxResult.Cancel
                    Exit Sub
            End Select
        End If

        ' Past the last row nothing happens, so the index never leaves the table's range.
        If iCurrentRow < (tblFeeSchedules.Rows.Count - 1) Then
            iCurrentRow += 1
            FillFields()
        Else 'we are at the end of the line 
        End If
    End Sub

    Private Sub cmdPrevious_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrevious.Click
        If cmdSave.Enabled Then 'there are unsaved changes. Save them 
            Select Case MsgBox("You have made changes to this record. Would you like to save first?", MsgBoxStyle.YesNoCancel, "Save changes?")
                Case MsgBoxResult.Yes
                    SaveFields()
                    If cmdSave.Enabled Then Exit Sub
                Case MsgBoxResult.Cancel
                    Exit Sub
            End Select
        End If

        If iCurrentRow > 0 Then
            iCurrentRow -= 1
            FillFields()
        Else 'we are at the beginning of the line 
        End If
    End Sub

    Private Sub cmdLast_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLast.Click
        'jump to the end of the table
        If cmdSave.Enabled Then 'there are unsaved changes. Save them 
            Select Case MsgBox("You have made changes to this record. Would you like to save first?", MsgBoxStyle.YesNoCancel, "Save changes?")
                Case MsgBoxResult.Yes
                    SaveFields()
                    If cmdSave.Enabled Then Exit Sub
                Case MsgBoxResult.Cancel
                    Exit Sub
            End Select
        End If

        If iCurrentRow < (tblFeeSchedules.Rows.Count - 1) Then
            iCurrentRow = tblFeeSchedules.Rows.Count - 1
            FillFields()
        Else 'we are at the end of the line 
        End If
    End Sub

    Private Sub cmdFirst_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdFirst.Click
        If cmdSave.Enabled Then 'there are unsaved changes. Save them 
            Select Case MsgBox("You have made changes to this record. Would you like to save first?", MsgBoxStyle.YesNoCancel, "Save changes?")
                Case MsgBoxResult.Yes
                    SaveFields()
                    If cmdSave.Enabled Then Exit Sub
                Case MsgBoxResult.Cancel
                    Exit Sub
            End Select
        End If

        If iCurrentRow > 0 Then
            iCurrentRow = 0
            FillFields()
        Else 'we are at the very start 
        End If
    End Sub

#End Region 'Navigation
    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        Dim iInsurancesCount As Integer = 0

        ' A schedule that has not been saved has no UID and nothing in the database to delete.
        If iCodeUID < 0 Then Exit Sub

        'Determine if any insurances use this fee schedule
        Using myCommand As New SqlCommand("SELECT COUNT(1) FROM INSURANCE WHERE Fee_Schedule=@UID", cnLocal)
            myCommand.Parameters.AddWithValue("@UID", iCodeUID)
            Try
                Using myReader = myCommand.ExecuteReader()
                    If myReader.HasRows Then
                        Do While myReader.Read
                            iInsurancesCount = CType(myReader.Item(0), Integer)
                        Loop
                    End If
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
                Exit Sub
            End Try
        End Using


        ' Deletion is refused while any insurance points at this schedule.
        If iInsurancesCount > 0 Then
            MsgBox("This Fee Schedule has been referenced in " & iInsurancesCount & " insurance companies, and thus cannot be deleted. You can make this Fee Schedule inactive, but to maintain referential integrity we cannot delete it!")
            Exit Sub
        End If
        If MsgBox("Are you sure you wish to delete this insurance: " & txtQCode.Text & "?", MsgBoxStyle.YesNoCancel, "Confirm Delete") = MsgBoxResult.Yes Then
            ' The audit entry is written first, while the text boxes still hold the deleted
            ' schedule's values.
            AuditTrail("Fee Schedule", "E", "Fee Schedule", iCodeUID, "DELETED Fee Schedule " & txtFeeScheduleName.Text & " with QCODE " & txtQCode.Text, "", "", "")
            tblFeeSchedules.Rows(iCurrentRow).Delete()
            ' Once Update applies the delete, the row leaves Rows. iCurrentRow then indexes the
            ' next schedule, and the previous handler steps back from there.
            daFeeSchedules.Update(tblFeeSchedules)

            'Move to the previous record 
            If iCurrentRow > 0 Then
                cmdPrevious_Click(sender, e)
            ElseIf tblFeeSchedules.Rows.Count > 0 Then
                FillFields()
            Else
                ClearFields()
            End If
        End If
    End Sub

    Private Sub cmdAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAdd.Click
        If cmdSave.Enabled Then 'there are unsaved changes. Save them 
            Select Case MsgBox("You have made changes to this record. Would you like to save first?", MsgBoxStyle.YesNoCancel, "Save changes?")
                Case MsgBoxResult.Yes
                    SaveFields()
                    If cmdSave.Enabled Then Exit Sub
                Case MsgBoxResult.Cancel
                    Exit Sub
            End Select
        End If
        ClearFields()
    End Sub

    Private Sub cmdLookup_Click(sender As Object, e As EventArgs) Handles cmdLookup.Click
        If cmdSave.Enabled Then
            Select Case MsgBox("You have made changes to this record. Would you like to save first?", MsgBoxStyle.YesNoCancel, "Save changes?")
                Case MsgBoxResult.Yes
                    SaveFields()
                    If cmdSave.Enabled Then Exit Sub
                Case MsgBoxResult.Cancel
                    Exit Sub
            End Select
        End If

        frmLookup2.InitializeValues("SELECT * FROM FEE_HEADER ORDER BY QCODE", Me, "QCODE", "Please Select a Fee Schedule", "")
        If frmLookup2.ShowDialog = DialogResult.OK Then
            ' The lookup returns a QCODE, which is trimmed and matched against the table's key.
            Dim FoundRow As DataRow = tblFeeSchedules.Rows.Find(gloLookupResult.ToString.Trim)
            If Not IsNothing(FoundRow) Then
                iCurrentRow = tblFeeSchedules.Rows.IndexOf(FoundRow)
                FillFields()
            End If
        End If

    End Sub

#Region "Custom Fields & Layout"

    Private Sub mnuSaveLayout_Click(sender As Object, e As EventArgs) Handles mnuSaveLayout.Click
        Dim sPath As String
        Dim sFileLocation As String
        Dim sFile As String = "" 'The entire file

        sPath = EndingSlash(Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData)) & "SELRABEX\Phoenix"
        sFileLocation = sPath & "\Layout.xml"

        If Not IO.Directory.Exists(sPath) Then
            IO.Directory.CreateDirectory(sPath)
        End If
        ' The layout passes through this file: any old copy is removed, the control writes the
        ' layout, and the text is read back for the layouts dialog.
        If IO.File.Exists(sFileLocation) Then
            IO.File.Delete(sFileLocation)
        End If

        LayoutControlFeeSchedules.SaveLayoutToXml(sFileLocation)
        sFile = IO.File.ReadAllText(sFileLocation)

        'Give the user the oppurtunity to name this layout 
        frmLayouts.InitializeValues("Save", Me, iCurrentLayoutUID, sFile)
        frmLayouts.ShowDialog()
    End Sub

    Private Sub mnuLoadLayout_Click(sender As Object, e As EventArgs) Handles mnuLoadLayout.Click


        'Step 1 is to get the system to give us back a layout UID that we want to load
        Dim iLayoutUID As Integer = -1
        Dim sXMLData As String = ""
        frmLayouts.InitializeValues("Load", Me, -1, "")


        ' A cancelled dialog or a non-numeric Tag leaves iLayoutUID at -1, and nothing is loaded.
        If frmLayouts.ShowDialog() = DialogResult.OK Then 'if they didn't hit cancel, Me.Tag will tell us which layout to load
            If IsNumeric(Me.Tag) Then iLayoutUID = Me.Tag

        End If

        If iLayoutUID > -1 Then 'we have a layout to load 
            ' This is set before the query, so a later layout save is tied to the layout picked
            ' here.
            iCurrentLayoutUID = iLayoutUID
            Using myCommand As New SqlCommand("SELECT XML FROM FORM_LAYOUTS WHERE UID = @UID;", cnLocal)
                myCommand.Parameters.AddWithValue("@UID", iLayoutUID)
                Try
                    Using myReader = myCommand.ExecuteReader()
                        While myReader.Read
                            ' UID is expected to match one row. If several did, the last one read
                            ' wins.
                            sXMLData = myReader(0) 'column 0 should be the only column
                        End While
                    End Using
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            End Using

            LoadThisXMLLayout(sXMLData)
        End If

    End Sub



#End Region 'Custom Fields & Layout
    Private Sub txtFeeScheduleName_EditValueChanged(sender As Object, e As EventArgs) Handles txtFeeScheduleName.EditValueChanged

        ' Callers passing -2 or lower keep their own caption.
        If Not iPassedInUID <= -2 Then 'Edit the caption of the form
            If cmdLookup.Enabled Then
                Me.Text = "Fee Schedules - " & txtFeeScheduleName.Text
            Else
                Me.Text = "Quick Edit Fee Schedule - " & txtFeeScheduleName.Text
            End If
        End If

        ' Every edit handler enables Save through blnCanSave, so a session without save rights
        ' never turns it on.
        cmdSave.Enabled = blnCanSave
    End Sub 'txtFeeScheduleName_EditValueChanged

    Private Sub txtQCode_TextChanged(sender As Object, e As EventArgs) Handles txtQCode.TextChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub mnuCustomizeLayout_Click(sender As Object, e As EventArgs) Handles mnuCustomizeLayout.Click
        LayoutControlFeeSchedules.ShowCustomizationForm()
    End Sub
    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        SaveFields()
    End Sub
    Private Sub txtQCode_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtQCode.LostFocus
        ' This guard also protects the current-row read in the ElseIf below, which would fail on
        ' an empty table.
        If tblFeeSchedules.Rows.Count = 0 Then Exit Sub 'Nothing to do if there is nothing to show 
        'first check for a code being added that already exists as another code
        If Not txtQCode.Text = "" And iCodeUID = -1 Then
            'verify that a fee schedule with this code has not been added
            If txtQCode.AutoCompleteCustomSource.Contains(txtQCode.Text) Then
                'The code exists and a new one is being added with this code 
                Select Case MsgBox("An Fee Schedule already Exists with this quick code. Would you like to go to this fee schedule now?", MsgBoxStyle.YesNoCancel Or MsgBoxStyle.DefaultButton3, "Go to Existing Insurance?")
                    Case MsgBoxResult.Yes
                        ' AutoCompleteCustomSource serves as the list of existing quick codes.
                        ' Choosing Yes abandons the new entry and shows the existing schedule.
                        Dim FoundRow As DataRow = tblFeeSchedules.Rows.Find(txtQCode.Text.Trim)
                        If Not IsNothing(FoundRow) Then
                            iCurrentRow = tblFeeSchedules.Rows.IndexOf(FoundRow)
                            FillFields()
                        End If
                    Case Else
                        'Just let them carry on
                End Select
            Else
                'Fine, still adding a code not already in the list 
            End If
        ElseIf Not txtQCode.Text = tblFeeSchedules.Rows(iCurrentRow).Item("QCODE").ToString And txtQCode.AutoCompleteCustomSource.Contains(txtQCode.Text) Then
            'If someone is editing a record to a code
            If cmdLookup.Enabled Then
                ' When browsing is allowed, typing another schedule's code jumps to that schedule
                ' rather than giving this one the same code.
                Dim FoundRow As DataRow = tblFeeSchedules.Rows.Find(txtQCode.Text.Trim)
                If Not IsNothing(FoundRow) Then
                    iCurrentRow = tblFeeSchedules.Rows.IndexOf(FoundRow)
                    FillFields()
                End If
            Else
                'As of now we aren't checking
            End If
        End If


    End Sub

    Private Sub frmFeeSchedules_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        Select Case e.KeyCode
            Case Keys.Escape
                Me.Close()
            Case Keys.F2 'Save 
                ' Shortcuts go through the same Enabled checks as the toolbar, so a disabled
                ' button cannot be reached from the keyboard.
                If cmdSave.Enabled Then cmdSave_Click(sender, e)
            Case Keys.PageDown '- Next Fee Schedule
                If cmdNext.Enabled Then cmdNext_Click(sender, e)
            Case Keys.PageUp '- Previous Fee Schedule
                If cmdPrevious.Enabled Then cmdPrevious_Click(sender, e)
            Case Keys.F3
                If cmdLookup.Enabled Then cmdLookup_Click(sender, e)
            Case Keys.Insert
                If cmdAdd.Enabled Then cmdAdd_Click(sender, e)


        End Select

    End Sub

    Private Sub flxDates_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles flxDates.CellValueChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub flxDates_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles flxDates.CurrentCellChanged
        'This controls when the buttonedit button is shown. Only show it when a valid date can be edited 
        If Not flxDates.CurrentCell Is Nothing Then
            ' Date columns carry their UID in Tag. A column without a numeric Tag gives -1 and
            ' disables the edit button.
            If IsNumeric(flxDates.Columns(flxDates.CurrentCell.ColumnIndex).Tag) Then
                iDateUID = CType(flxDates.Columns(flxDates.CurrentCell.ColumnIndex).Tag, Integer)
            Else
                iDateUID = -1
            End If
            If iDateUID = -1 Then
                ' Header button 1 is the one that edits a date.
                lcgEffectiveDates.CustomHeaderButtons.Item(1).Properties.Enabled = False
            Else
                lcgEffectiveDates.CustomHeaderButtons.Item(1).Properties.Enabled = True
            End If

            ' This reruns on every current-cell change, including moves that stay within the same
            ' date column.
            FillFeeSchedules()

        End If
    End Sub


End Class
