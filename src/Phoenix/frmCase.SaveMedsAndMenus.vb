' Backs the patient case form with persistence and UI handlers. It rewrites a patient's
' medications and past medical history from their grids, records single-field edits on the
' in-memory case row along with an audit text, recounts insurance usage, and clones insurance
' layout groups. It also handles the diagnosis grid's header buttons and cells, and saves or loads
' the form layout as XML. All database work runs on the shared connection cnLocal, and the
' patient-level saves are keyed by iPTID. sAuditDetails accumulates change descriptions across
' calls to UpdatePatientCaseField.
Imports DevExpress.XtraLayout

Partial Public Class frmCase
    Inherits System.Windows.Forms.Form

#Region "General"
    ''' <summary>
    ''' Replaces every PATIENT_MEDS row for the patient with the grid contents in one batch run
    ''' inside a transaction, so on error none of the old rows are lost.
    ''' </summary>
    Private Sub SaveMeds()
        ' The batch always starts by deleting, so an empty grid leaves the patient with no
        ' medications.
        Dim sSQL As String = "DELETE FROM PATIENT_MEDS WHERE PTID=@PTID;" & vbCrLf
        Dim iCounter As Integer

        Using cmdToExecute As New SqlClient.SqlCommand
            With cmdToExecute
                ' One shared @PTID serves the DELETE and every INSERT in the batch.
                .Parameters.AddWithValue("@PTID", iPTID)

                If flxMedications.RowCount > 0 Then
                    For iCounter = 0 To flxMedications.RowCount - 1
                        With flxMedications
                            ' Rows with a blank medication are skipped; parameter suffixes use the
                            ' row index, so with rows 0 and 2 filled the batch uses @MEDICATION0
                            ' and @MEDICATION2 and names never collide.
                            If Convert.ToString(.Rows(iCounter).Cells(colMedsMedication.Index).Value) <> "" Then
                                sSQL += "INSERT INTO PATIENT_MEDS ([PTID],[MEDICATION],[DOSAGE],[NOTE]) VALUES (@PTID,@MEDICATION" & iCounter & ",@DOSAGE" & iCounter & " ,@NOTE" & iCounter & ");" & vbCrLf
                                cmdToExecute.Parameters.AddWithValue("@MEDICATION" & iCounter, .Rows(iCounter).Cells(colMedsMedication.Index).Value)
                                cmdToExecute.Parameters.AddWithValue("@DOSAGE" & iCounter, Convert.ToString(.Rows(iCounter).Cells(colMedsDosage.Index).Value))
                                cmdToExecute.Parameters.AddWithValue("@NOTE" & iCounter, Convert.ToString(.Rows(iCounter).Cells(colMedsNote.Index).Value))
                            End If
                        End With
                    Next
                End If
                .CommandText = sSQL
                .Connection = cnLocal
                Try
                    ' The transaction is disposed without commit if ExecuteNonQuery throws, which
                    ' rolls back the DELETE too; the error is only shown to the user.
                    Using trnMeds As SqlClient.SqlTransaction = cnLocal.BeginTransaction
                        .Transaction = trnMeds
                        .ExecuteNonQuery()
                        trnMeds.Commit()
                    End Using
                Catch expError As Exception
                    MsgBox(expError.Message)
                End Try
            End With
        End Using
    End Sub

    ''' <summary>
    ''' Same delete-then-insert pattern as SaveMeds, applied to PATIENT_PMHX and the medical history
    ''' grid.
    ''' </summary>
    Private Sub SavePMHX()
        Dim sSQL As String = "DELETE FROM PATIENT_PMHX WHERE PTID=@PTID;" & vbCrLf
        Dim iCounter As Integer

        Using cmdToExecute As New SqlClient.SqlCommand
            With cmdToExecute
                .Parameters.AddWithValue("@PTID", iPTID)

                If flxMedicalHistory.RowCount > 0 Then
                    For iCounter = 0 To flxMedicalHistory.RowCount - 1
                        With flxMedicalHistory
                            If Convert.ToString(.Rows(iCounter).Cells(colHxCondition.Index).Value) <> "" Then
                                ' ROW is written as a literal grid index, so skipped blank rows
                                ' leave gaps (e.g. 0, 2) while still keeping the on-screen order.
                                sSQL += "INSERT INTO PATIENT_PMHX ([PTID],[CONDITION],[ONSET],[NOTE], [ROW]) VALUES (@PTID,@CONDITION" & iCounter & ",@ONSET" & iCounter & " ,@NOTE" & iCounter & ", " & iCounter & ");" & vbCrLf
                                cmdToExecute.Parameters.AddWithValue("@CONDITION" & iCounter, .Rows(iCounter).Cells(colHxCondition.Index).Value)
                                cmdToExecute.Parameters.AddWithValue("@ONSET" & iCounter, Convert.ToString(.Rows(iCounter).Cells(colHxOnset.Index).Value))
                                cmdToExecute.Parameters.AddWithValue("@NOTE" & iCounter, Convert.ToString(.Rows(iCounter).Cells(colHxNote.Index).Value))
                            End If
                        End With
                    Next
                End If
                .CommandText = sSQL
                .Connection = cnLocal
                Try
                    Using trnPMHX As SqlClient.SqlTransaction = cnLocal.BeginTransaction
                        .Transaction = trnPMHX
                        .ExecuteNonQuery()
                        trnPMHX.Commit()
                    End Using
                Catch expError As Exception
                    MsgBox(expError.Message)
                End Try
            End With
        End Using
    End Sub

    ''' <summary>
    ''' Writes one field of the single case row (tblCase row 0) from a text value, converting it by
    ''' column type, and appends a "Changed X from A to B" line to sAuditDetails only when the value
    ''' differs.
    ''' </summary>
    Private Sub UpdatePatientCaseField(ByVal sFieldName As String, ByVal sValue As String)

        If tblCase.Columns.Contains(sFieldName) Then
            Dim sCurrent As String
            Dim sType As String

            ' A null field compares as "", so setting "" on a null field counts as no change.
            If IsDBNull(tblCase.Rows(0)(sFieldName)) Then
                sCurrent = ""
            Else
                sCurrent = tblCase.Rows(0)(sFieldName)
            End If

            sType = tblCase.Columns(sFieldName).DataType.ToString

            ' Booleans are normalised to 1/0 before comparing, so "True" against a stored 1 gives
            ' "1" = "1" and neither a write nor an audit line happens.
            Select Case sType
                Case "System.Byte", "System.Int32", "System.Int16", "System.Decimal"
                    If sValue = "True" Then
                        sValue = "1"
                    ElseIf sValue = "False" Then
                        sValue = "0"
                    End If
            End Select

            If sCurrent <> sValue Then
                sType = tblCase.Columns(sFieldName).DataType.ToString
                Select Case sType
                    ' Any text that is not a date clears the field to DBNull.
                    Case "System.DateTime"
                        If IsDate(sValue) Then
                            tblCase.Rows(0)(sFieldName) = sValue
                        Else
                            tblCase.Rows(0)(sFieldName) = DBNull.Value
                        End If
                    ' Non-numeric text for a numeric column is refused with a message and exits
                    ' before the audit line is added.
                    Case "System.Byte", "System.Int32", "System.Int16", "System.Decimal"
                        If sValue = "True" Then
                            tblCase.Rows(0)(sFieldName) = 1
                        ElseIf sValue = "False" Then
                            tblCase.Rows(0)(sFieldName) = 0
                        ElseIf IsNumeric(sValue) Then
                            tblCase.Rows(0)(sFieldName) = sValue
                        Else
                            MsgBox("Unexpected Value of " & sValue & " for " & sFieldName)
                            Exit Sub
                        End If
                    Case "System.String"
                        ' Text longer than the column limit is cut, e.g. MaxLength 5 turns "Hello
                        ' world" into "Hello".
                        If tblCase.Columns(sFieldName).MaxLength < sValue.Length Then
                            tblCase.Rows(0)(sFieldName) = sValue.Substring(0, tblCase.Columns(sFieldName).MaxLength)
                        Else
                            tblCase.Rows(0)(sFieldName) = sValue
                        End If
                    Case Else
                        MsgBox(tblCase.Columns(sFieldName).DataType.ToString & " was an unexpected data type")
                        tblCase.Rows(0)(sFieldName) = sValue
                End Select

                ' Audit lines are joined with CRLF; the first change starts the text without a
                ' leading break.
                If sAuditDetails = "" Then
                    sAuditDetails = "Changed " & sFieldName & " from " & sCurrent & " to " & sValue
                Else
                    sAuditDetails = sAuditDetails & vbCrLf & "Changed " & sFieldName & " from " & sCurrent & " to " & sValue
                End If
            End If
        Else
            MsgBox(sFieldName & " does not belong to the case table")
        End If
    End Sub

    ''' <summary>
    ''' Recomputes the primary, secondary and tertiary case counts for every INSURANCE row with
    ''' correlated COUNT subqueries over PATIENT_CASE, so an insurance with no cases gets 0.
    ''' </summary>
    Private Sub UpdateInsuranceCounts()
        Using cmdToExecute As New SqlClient.SqlCommand("UPDATE INSURANCE SET PRIMARY_CASES=(SELECT COUNT(1) FROM PATIENT_CASE WHERE PATIENT_CASE.[PRI_INS]=INSURANCE.UID), SECONDARY_CASES=(SELECT COUNT(1) FROM PATIENT_CASE WHERE PATIENT_CASE.[SEC_INS]=INSURANCE.UID), TERTIARY_CASES=(SELECT COUNT(1) FROM PATIENT_CASE WHERE PATIENT_CASE.[TER_INS]=INSURANCE.UID)", cnLocal)
            Try
                cmdToExecute.ExecuteNonQuery()
            Catch expError As Exception
                MsgBox(expError.Message)
            End Try
        End Using
    End Sub

    ''' <summary>
    ''' Adds a copy of an insurance layout group directly below it in the same parent, with fresh
    ''' controls in the same positions, optionally carrying over the original's text values.
    ''' </summary>
    Private Sub AddInsuranceLayoutGroupUI(ByRef lcgInsurance As LayoutControlGroup, Optional ByVal blnCopy As Boolean = False)
        Dim iInsNumber As Integer = 0

        ' The new number is the original caption's leading number plus one, e.g. "1. Primary
        ' Insurance" gives 2; a non-numeric prefix leaves it at 0.
        If IsNumeric(lcgInsurance.Text.Substring(0, lcgInsurance.Text.IndexOf("."))) Then iInsNumber = CInt(lcgInsurance.Text.Substring(0, lcgInsurance.Text.IndexOf("."))) + 1
        Dim lcgDuplicateInsurance As LayoutControlGroup = lcgInsurance.Parent.AddGroup(lcgInsurance, DevExpress.XtraLayout.Utils.InsertType.Bottom)

        lcgDuplicateInsurance.BeginInit()

        ' Attaching the shared header handler lets the new group's buttons add further groups the
        ' same way as the original.
        AddHandler lcgDuplicateInsurance.CustomButtonClick, AddressOf lcgInsuranceHeader_CustomButtonClick

        ' The name drops the first three characters of the parent's name, so every clone under one
        ' parent gets the same group name.
        lcgDuplicateInsurance.Name = "lcg" & lcgInsurance.Parent.Name.Substring(3) & "Insurance"
        Select Case iInsNumber
            Case 1
                lcgDuplicateInsurance.Text = CStr(iInsNumber) & ". Primary Insurance"
            Case 2
                lcgDuplicateInsurance.Text = CStr(iInsNumber) & ". Secondary Insurance"
            Case 3
                lcgDuplicateInsurance.Text = CStr(iInsNumber) & ". Tertiary Insurance"
            Case Else
                lcgDuplicateInsurance.Text = CStr(iInsNumber) & ". "
        End Select

        ' The header buttons are copied in the same order, which
        ' lcgInsuranceHeader_CustomButtonClick relies on when it identifies buttons by index.
        lcgDuplicateInsurance.CustomHeaderButtons.AddRange(lcgInsurance.CustomHeaderButtons.ToArray)
        lcgDuplicateInsurance.ExpandButtonVisible = True

        'To add these items, create a layout item and control for the layout control group, then add the layout item to that group.
        Dim items(lcgInsurance.Items.Count - 1) As DevExpress.XtraLayout.BaseLayoutItem

        ' Each item is rebuilt as a new LayoutControlItem with the original's location, size and
        ' caption; the array is added to the group in one AddRange afterwards.
        For iItem As Integer = 0 To lcgInsurance.Items.Count - 1
            Dim lciDuplicateInsuranceItem As New DevExpress.XtraLayout.LayoutControlItem

            lciDuplicateInsuranceItem.BeginInit()

            items(iItem) = lciDuplicateInsuranceItem
            lciDuplicateInsuranceItem.Location = lcgInsurance.Items.Item(iItem).Location
            lciDuplicateInsuranceItem.Size = lcgInsurance.Items.Item(iItem).Size
            lciDuplicateInsuranceItem.Text = lcgInsurance.Items.Item(iItem).Text
            ' Appending the insurance number keeps item names distinct from the original's, e.g. a
            ' second group's items end in "2".
            lciDuplicateInsuranceItem.Name = lcgInsurance.Items.Item(iItem).Name & System.Convert.ToString(iInsNumber)

            Dim lciOriginalItem As LayoutControlItem

            lciOriginalItem = TryCast(lcgInsurance.Items.Item(iItem), LayoutControlItem)
            If lciOriginalItem IsNot Nothing Then 'Shouldn't be anything but fields, but if we change it later that's cool.
                Dim NewControl As Control

                'Create a new control based on the original type
                'so we get a new unique name and reference. This means that we are not visually tied
                'to any one insurance, even though our info is stored in a DB.
                NewControl = CType(Activator.CreateInstance(lciOriginalItem.Control.GetType), Control)
                ' A GUID gives each created control a unique name regardless of how many groups
                ' are cloned.
                NewControl.Name = Guid.NewGuid.ToString 'So we can debug this some more. 
                lciDuplicateInsuranceItem.Control = NewControl

                ' Text is carried over only for the listed editor types, only when blnCopy is set,
                ' and only when the original is not empty.
                Select Case lciOriginalItem.Control.GetType.ToString
                    Case "DevExpress.XtraEditors.ButtonEdit", "DevExpress.XtraEditors.TextEdit", "DevExpress.XtraEditors.DateEdit", "DevExpress.XtraEditors.ComboBoxEdit"
                        If lciOriginalItem.Control.Text <> "" And blnCopy Then lciDuplicateInsuranceItem.Control.Text = lciOriginalItem.Control.Text
                    Case "DevExpress.XtraEditors.CheckEdit"
                        Dim cbItemValue As DevExpress.XtraEditors.CheckEdit

                        cbItemValue = TryCast(lciOriginalItem.Control, DevExpress.XtraEditors.CheckEdit)
                        If cbItemValue.Checked Then
                        End If
                End Select
            End If
            lciDuplicateInsuranceItem.EndInit()
        Next

        lcgDuplicateInsurance.Items.AddRange(items)
        lcgDuplicateInsurance.EndInit()

        ' Forces the layout control to recalculate after the group and items finish initialising.
        LayoutControlCase.LayoutChanged()
    End Sub
#End Region

#Region "Menus"
    Private Sub mnuExpandAll_Click(sender As System.Object, e As System.EventArgs)
        ExpandAll(True, Nothing)
    End Sub

    Private Sub mnuCollapseAll_Click(sender As System.Object, e As System.EventArgs)
        ExpandAll(False, Nothing)
    End Sub

#End Region

#Region "Group Header Custom Buttons"
    ''' <summary>
    ''' Header buttons are told apart by their position in CustomHeaderButtons: 0 removes the
    ''' selected code, 1 removes all, 2 adds and 3 saves the list.
    ''' </summary>
    Private Sub lcgDxCodes_CustomButtonClick(sender As Object, e As DevExpress.XtraBars.Docking2010.BaseButtonEventArgs)
        If e.Button Is lcgDxCodes.CustomHeaderButtons(0) Then 'Remove Selected Only

            With flxDxCodes
                If .CurrentRow IsNot Nothing Then
                    If MsgBox("Are you sure you would like to permanently remove the diagnosis code '" & Convert.ToString(.CurrentRow.Cells(colDxCode.Index).Value) & "' from this patient's case?", MsgBoxStyle.AbortRetryIgnore Or MsgBoxStyle.OkCancel Or MsgBoxStyle.DefaultButton3, "Confirm Diagnosis Delete") = MsgBoxResult.Yes Then
                        ' Only rows that already carry a UID exist in CASE_DX; a row without one
                        ' is never sent to the database.
                        If Convert.ToString(.CurrentRow.Cells(colDxUID.Index).Value) <> "" Then
                            Using cmdToExecute As New SqlClient.SqlCommand("DELETE FROM CASE_DX WHERE UID=@UID", cnLocal)
                                cmdToExecute.Parameters.AddWithValue("@UID", .CurrentRow.Cells(colDxUID.Index).Value)

                                Try
                                    cmdToExecute.ExecuteNonQuery()
                                Catch expError As Exception
                                    MsgBox(expError.Message)
                                End Try
                            End Using
                        End If

                        ' FillDxCodes runs after a confirmed removal, whether or not a database
                        ' delete took place.
                        FillDxCodes()
                    End If
                End If
            End With
        ElseIf e.Button Is lcgDxCodes.CustomHeaderButtons(1) Then 'Remove All
        ElseIf e.Button Is lcgDxCodes.CustomHeaderButtons(2) Then 'Add
        ElseIf e.Button Is lcgDxCodes.CustomHeaderButtons(3) Then 'Save List
            ' Button 3 hands off to SaveDxList.
            SaveDxList()
        End If
    End Sub

    ''' <summary>
    ''' Serves the original insurance group and every clone, since sender is whichever group's
    ''' header was clicked.
    ''' </summary>
    Private Sub lcgInsuranceHeader_CustomButtonClick(sender As Object, e As DevExpress.XtraBars.Docking2010.BaseButtonEventArgs)
        Dim lcgTarget As LayoutControlGroup

        ' Index 0 adds an empty group and index 2 adds a copy carrying the current values.
        If e.Button Is CType(sender, LayoutControlGroup).CustomHeaderButtons(0) Then 'Add
            lcgTarget = CType(sender, LayoutControlGroup)
            AddInsuranceLayoutGroupUI(lcgTarget, False)
        ElseIf e.Button Is CType(sender, LayoutControlGroup).CustomHeaderButtons(1) Then 'Remove All Only
        ElseIf e.Button Is CType(sender, LayoutControlGroup).CustomHeaderButtons(2) Then
            'Add Copy
            lcgTarget = CType(sender, LayoutControlGroup)
            AddInsuranceLayoutGroupUI(lcgTarget, True)
        End If
    End Sub
#End Region

#Region "Diagnosis Changes"
    Private Sub flxDxCodes_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles flxDxCodes.CellValueChanged
        ' blnLoadingValues suppresses this while the grid is being filled in code, so only user
        ' edits trigger the lookup and re-enable Save.
        If flxDxCodes.CurrentCell IsNot Nothing And Not blnLoadingValues Then
            If flxDxCodes.CurrentCell.ColumnIndex = colDxCode.Index Then
                ' acsDXCodes and lstDxDescriptions are parallel: the typed code's position in the
                ' first selects its description in the second, and an unknown code leaves the
                ' description unchanged.
                If acsDXCodes.Contains(flxDxCodes.CurrentCell.Value.ToString) Then
                    With flxDxCodes
                        .Rows(.CurrentCell.RowIndex).Cells(colDxDescription.Index).Value = lstDxDescriptions(acsDXCodes.IndexOf(flxDxCodes.CurrentCell.Value.ToString).ToString).ToString
                    End With
                End If
            End If

            ' Any user change sets the Save List button's enabled state from blnCanSave.
            lcgDxCodes.CustomHeaderButtons(3).Properties.Enabled = blnCanSave
        End If
    End Sub

    ''' <summary>
    ''' The grid reuses one TextBox editor across columns, so settings applied for the code column
    ''' must be reset for every other column.
    ''' </summary>
    Private Sub flxDxCodes_EditingControlShowing(sender As Object, e As DataGridViewEditingControlShowingEventArgs) Handles flxDxCodes.EditingControlShowing
        If flxDxCodes.CurrentCell.ColumnIndex = colDxCode.Index Then
            Dim tbAutoComplete As TextBox

            tbAutoComplete = TryCast(e.Control, TextBox)
            If tbAutoComplete IsNot Nothing Then
                ' The code column suggests from the known codes, forces upper case and caps input
                ' at 10 characters.
                tbAutoComplete.AutoCompleteMode = AutoCompleteMode.Suggest
                tbAutoComplete.AutoCompleteSource = AutoCompleteSource.CustomSource
                tbAutoComplete.AutoCompleteCustomSource = acsDXCodes
                tbAutoComplete.CharacterCasing = CharacterCasing.Upper
                tbAutoComplete.MaxLength = 10
            End If
        Else
            ' Clears the code-column settings; 32767 is the TextBox's default length limit.
            Dim tbOther As TextBox = TryCast(e.Control, TextBox)
            If tbOther IsNot Nothing Then
                tbOther.AutoCompleteMode = AutoCompleteMode.None
                tbOther.CharacterCasing = CharacterCasing.Normal
                tbOther.MaxLength = 32767
            End If
        End If
    End Sub

    ''' <summary>
    ''' Clicking the lookup, onset or expiration cell opens a dialog and writes the chosen value
    ''' back into that row.
    ''' </summary>
    Private Sub flxDxCodes_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles flxDxCodes.CellClick
        Dim dlgResult As DialogResult

        ' Header clicks arrive with RowIndex -1 and are ignored.
        If e.RowIndex < 0 Then Exit Sub

        If e.ColumnIndex = colDxLookup.Index Then
            frmDxLookup.ShowDialog()
            If gloLookupResult <> "" Then
                ' The new-row placeholder cannot hold values, so a real row is inserted at its
                ' index first.
                If flxDxCodes.Rows(e.RowIndex).IsNewRow Then flxDxCodes.Rows.Insert(e.RowIndex)
                ' A lookup result may be a code and a description separated by a double quote;
                ' split, part 0 becomes the code and part 1 the description, otherwise the whole
                ' result is the code.
                If gloLookupResult.Contains(Chr(34)) Then
                    Dim sDxInfo As String() = gloLookupResult.Split(Chr(34))
                    flxDxCodes(colDxCode.Index, e.RowIndex).Value = sDxInfo(0).ToString
                    flxDxCodes(colDxDescription.Index, e.RowIndex).Value = sDxInfo(1).ToString
                Else
                    flxDxCodes(colDxCode.Index, e.RowIndex).Value = gloLookupResult
                End If

            End If
        ElseIf e.ColumnIndex = colDxOnsetDate.Index Then
            ' gloDate is seeded from the cell, or Nothing when the cell is not a date, before the
            ' calendar opens.
            If IsDate(flxDxCodes.Rows(e.RowIndex).Cells(colDxOnsetDate.Index).Value) Then
                gloDate = CDate(flxDxCodes.Rows(e.RowIndex).Cells(colDxOnsetDate.Index).Value)
            Else
                gloDate = Nothing
            End If
            dlgResult = frmCalendar.ShowDialog
            ' Only an OK result writes back, as MM/dd/yyyy text.
            If dlgResult = DialogResult.OK Then flxDxCodes.Rows(e.RowIndex).Cells(colDxOnsetDate.Index).Value = Format(gloDate, "MM/dd/yyyy")
        ElseIf e.ColumnIndex = colDxExpiration.Index Then
            If IsDate(flxDxCodes.Rows(e.RowIndex).Cells(colDxExpiration.Index).Value) Then
                gloDate = CDate(flxDxCodes.Rows(e.RowIndex).Cells(colDxExpiration.Index).Value)
            Else
                gloDate = Nothing
            End If
            dlgResult = frmCalendar.ShowDialog
            If dlgResult = DialogResult.OK Then flxDxCodes.Rows(e.RowIndex).Cells(colDxExpiration.Index).Value = Format(gloDate, "MM/dd/yyyy")
        End If
    End Sub
#End Region

#Region "Layout"
    ''' <summary>
    ''' Writes the current layout to a fixed XML file under the common application data folder, then
    ''' hands its text and the current layout UID to frmLayouts for saving.
    ''' </summary>
    Private Sub mnuSaveLayout_Click(sender As Object, e As EventArgs)
        Dim sPath As String = EndingSlash(Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData)) & "SELRABEX\Phoenix"
        Dim sFile As String = sPath & "\Layout.xml"
        Dim sXML As String = ""

        If Not System.IO.Directory.Exists(sPath) Then System.IO.Directory.CreateDirectory(sPath)
        ' Deleting the old file first ensures the text read back comes only from this save.
        If System.IO.File.Exists(sFile) Then System.IO.File.Delete(sFile)

        LayoutControlCase.SaveLayoutToXml(sFile)
        sXML = System.IO.File.ReadAllText(sFile)
        frmLayouts.InitializeValues("Save", Me, iCurrentLayoutUID, sXML)
        frmLayouts.ShowDialog()
    End Sub
    ''' <summary>
    ''' Lets the user pick a stored layout in frmLayouts, then loads its XML from FORM_LAYOUTS and
    ''' applies it.
    ''' </summary>
    Private Sub mnuLoadLayout_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim iNewLayoutUID As Integer = -1
        Dim sNewLayoutXML As String = ""

        frmLayouts.InitializeValues("Load", Me, -1, "")
        If frmLayouts.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            ' The chosen layout UID comes back through this form's Tag, since frmLayouts was given
            ' Me; anything non-numeric keeps -1.
            If IsNumeric(Me.Tag) Then iNewLayoutUID = CInt(Me.Tag)
        End If
        ' -1 means nothing was chosen, so the current layout and iCurrentLayoutUID stay as they
        ' are.
        If iNewLayoutUID > -1 Then
            iCurrentLayoutUID = iNewLayoutUID
            Using cmd As New SqlClient.SqlCommand("SELECT XML FROM FORM_LAYOUTS WHERE UID = @UID;", cnLocal)
                cmd.Parameters.AddWithValue("@UID", iNewLayoutUID)
                Try
                    Using recData As SqlClient.SqlDataReader = cmd.ExecuteReader
                        ' If more than one row matched, the last one read wins.
                        While recData.Read
                            sNewLayoutXML = recData.Item(0)
                        End While
                    End Using
                Catch expError As System.Exception
                    MsgBox(expError.Message)
                End Try
            End Using
            ' The XML is applied after the reader and command are disposed.
            LoadThisXMLLayout(sNewLayoutXML)
        End If
    End Sub

#End Region
End Class
