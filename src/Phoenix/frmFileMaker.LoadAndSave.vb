' Loads, edits and saves a file-type report made of a header row in REPORT_HEADER and an ordered
' list of sections in REPORT_DETAILS. The flxSections grid is the working copy of the sections:
' the combo handlers and section memos write into a grid row, and SaveFields turns each row into
' an UPDATE or INSERT. Each grid row carries a key column that ties it to its layout group, named
' lcgSection_ plus the key, and to the memo whose Tag holds the same number. LoadReport clears
' everything, fills the header, lists the tables named in the SQL, then rebuilds the sections in
' SECTION_ORDER. The edit handlers ignore changes while blnLoading is True, and each accepted
' change re-enables Save only as far as blnCanSave allows.
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors
Imports System.Windows.Forms

Partial Public Class frmFileMaker
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Column that holds the report's name, read by LoadReport and written by SaveFields in both
    ''' REPORT_HEADER and tblData.
    ''' </summary>
    Const conDescField As String = "NAME"

    ''' <summary>
    ''' Copies the chosen field into the GroupBy cell of the first selected section row; like the
    ''' other combo handlers below, it skips changes made while blnLoading is True and needs at
    ''' least one selected cell.
    ''' </summary>
    Private Sub cboGroupBy_EditValueChanged(sender As Object, e As EventArgs) Handles cboGroupByField.EditValueChanged

        If blnLoading = False And flxSections.SelectedCells.Count > 0 Then
            flxSections.SelectedRows(0).Cells(colSectionGroupBy.Index).Value = cboGroupByField.EditValue
            cmdSave.Enabled = blnCanSave
        End If

    End Sub
    ''' <summary>
    ''' Stores the option's position (SelectedIndex), not its text, so the cell holds a number;
    ''' SaveFields falls back to 0 when the cell is not numeric.
    ''' </summary>
    Private Sub cboGroupOption_EditValueChanged(sender As Object, e As EventArgs) Handles cboGroupOption.EditValueChanged

        If blnLoading = False And flxSections.SelectedCells.Count > 0 Then
            flxSections.SelectedRows(0).Cells(colSectionGroupOption.Index).Value = cboGroupOption.SelectedIndex
            cmdSave.Enabled = blnCanSave
        End If

    End Sub

    Private Sub cboConditionalField_EditValueChanged(sender As Object, e As EventArgs) Handles cboConditionalField.EditValueChanged

        If blnLoading = False And flxSections.SelectedCells.Count > 0 Then
            flxSections.SelectedRows(0).Cells(colSectionConditionalField.Index).Value = cboConditionalField.EditValue
            cmdSave.Enabled = blnCanSave
        End If
    End Sub
    Private Sub cboConditionalField2_EditValueChanged(sender As Object, e As EventArgs) Handles cboConditionalField2.EditValueChanged

        If blnLoading = False And flxSections.SelectedCells.Count > 0 Then
            flxSections.SelectedRows(0).Cells(colSectionConditionalField2.Index).Value = cboConditionalField2.EditValue
            cmdSave.Enabled = blnCanSave
        End If
    End Sub
    ''' <summary>
    ''' Also stores SelectedIndex; SaveFields writes -1 for a non-numeric value, the same default
    ''' LoadReport uses.
    ''' </summary>
    Private Sub cboConditionalOption_EditValueChanged(sender As Object, e As EventArgs) Handles cboConditionalOption.EditValueChanged
        If blnLoading = False And flxSections.SelectedCells.Count > 0 Then
            flxSections.SelectedRows(0).Cells(colSectionConditionalOption.Index).Value = cboConditionalOption.SelectedIndex
            cmdSave.Enabled = blnCanSave
        End If
    End Sub

    Private Sub cboConditionalOption2_EditValueChanged(sender As Object, e As EventArgs) Handles cboConditionalOption2.EditValueChanged
        If blnLoading = False And flxSections.SelectedCells.Count > 0 Then
            flxSections.SelectedRows(0).Cells(colSectionConditionalOption2.Index).Value = cboConditionalOption2.SelectedIndex
            cmdSave.Enabled = blnCanSave
        End If
    End Sub

    Private Sub cboConditionalValue1_EditValueChanged(sender As Object, e As EventArgs) Handles cboConditionalValue1.EditValueChanged

        If blnLoading = False And flxSections.SelectedCells.Count > 0 Then
            flxSections.SelectedRows(0).Cells(colSectionConditionalValue.Index).Value = cboConditionalValue1.EditValue
            cmdSave.Enabled = blnCanSave
        End If

    End Sub
    Private Sub cboConditionalValue2_EditValueChanged(sender As Object, e As EventArgs) Handles cboConditionalValue2.EditValueChanged

        If blnLoading = False And flxSections.SelectedCells.Count > 0 Then
            flxSections.SelectedRows(0).Cells(colSectionConditionalValue2.Index).Value = cboConditionalValue2.EditValue
            cmdSave.Enabled = blnCanSave
        End If

    End Sub
    ''' <summary>
    ''' The joining word between the two conditions is kept as text; LoadReport and SaveFields pass
    ''' it through Convert.ToString, so a null becomes an empty string.
    ''' </summary>
    Private Sub cboConditionalAndOr_EditValueChanged(sender As Object, e As EventArgs) Handles cboConditionalAndOr.EditValueChanged
        If blnLoading = False And flxSections.SelectedCells.Count > 0 Then
            flxSections.SelectedRows(0).Cells(colSectionConditionAndOr.Index).Value = cboConditionalAndOr.EditValue
            cmdSave.Enabled = blnCanSave
        End If
    End Sub
    ''' <summary>
    ''' Keeps a section's layout group caption in step with its name cell. Only edits to the name
    ''' column made outside loading count, and the group is found by the name lcgSection_ plus the
    ''' row's key, so a row without a numeric key, or with no matching group, is left alone.
    ''' </summary>
    Private Sub flxSections_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles flxSections.CellValueChanged
        If e.RowIndex > -1 And e.ColumnIndex = colSectionName.Index And blnLoading = False Then
            If IsNumeric(flxSections.Rows(e.RowIndex).Cells(colSectionKey.Index).Value) Then
                Dim iKey As Integer = CInt(flxSections.Rows(e.RowIndex).Cells(colSectionKey.Index).Value)
                Dim lcgSection As DevExpress.XtraLayout.LayoutControlGroup = CType(LayoutControlSections.Items.FindByName("lcgSection_" & iKey), DevExpress.XtraLayout.LayoutControlGroup)
                If lcgSection IsNot Nothing Then
                    lcgSection.Text = Convert.ToString(flxSections.Rows(e.RowIndex).Cells(colSectionName.Index).Value)
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Rebuilds the whole form from the database for one report. iKey numbers the sections 0, 1, 2
    ''' and so on in SECTION_ORDER, and it is both passed to AddSection and stored in the key
    ''' column; later handlers use it to find a row's layout group and memo. Example: three detail
    ''' rows get keys 0, 1 and 2, whatever their UIDs are.
    ''' </summary>
    Private Sub LoadReport(iReportUID As Integer)
        Dim iKey As Integer = 0
        ' Clearing first removes the previous report's section groups, so keys that restart at 0
        ' do not meet old groups with the same names.
        ClearFields()
        Using cmd As New SqlCommand("SELECT * FROM REPORT_HEADER WHERE UID=@UID", cnLocal)
            cmd.Parameters.AddWithValue("@UID", iReportUID)

            Try
                Using reader As SqlDataReader = cmd.ExecuteReader()
                    While reader.Read()
                        ' A row whose first column is null leaves the header fields as ClearFields
                        ' emptied them; if several rows matched, the last one read would win.
                        If IsDBNull(reader(0)) = False Then
                            txtSQL.Text = reader("SQL").ToString
                            cboReportAppliesTo.EditValue = reader("Availability").ToString
                            txtReportName.Text = reader(conDescField).ToString
                            lupFileType.EditValue = reader("FILE_TYPE")
                            lupEDIConnections.EditValue = reader("EDI_CONNECTION")
                        End If
                    End While

                End Using
            Catch ex As Exception
                ' A failed header read is only shown in a message box, and loading goes on to the
                ' details with whatever was filled.
                MsgBox(ex.Message)
            End Try
        End Using
        ' The query's tables and fields are read once the header's reader is closed.
        GetTableNamesForAutoSQL()
        GetFieldNamesForSQL()
        ' Sorting by SECTION_ORDER restores the grid order that SaveFields stored as each row's
        ' index.
        Dim cmdDetails As New SqlCommand("SELECT * FROM REPORT_DETAILS WHERE REPORT_UID=@UID ORDER BY SECTION_ORDER", cnLocal)
        Using (cmdDetails)
            cmdDetails.Parameters.AddWithValue("@UID", iReportUID)
            Dim objRow As DataGridViewRow
            Try
                Using reader As SqlDataReader = cmdDetails.ExecuteReader()


                    While reader.Read()
                        ' The section's layout group is created before its grid row and gets the
                        ' same key that the row stores below.
                        AddSection(iKey, reader("SECTION_NAME").ToString, reader("SECTION_TEXT").ToString)
                        objRow = New DataGridViewRow
                        objRow.CreateCells(flxSections)
                        objRow.Cells(colSectionName.Index).Value = reader("SECTION_NAME").ToString
                        objRow.Cells(colSectionKey.Index).Value = iKey
                        ' The database UID marks the row as existing, so SaveFields updates it
                        ' instead of inserting a copy.
                        objRow.Cells(colSectionUID.Index).Value = reader("UID")
                        objRow.Cells(colSectionGroupBy.Index).Value = reader("GROUP_BY").ToString
                        ' Non-numeric stored options fall back to the same defaults SaveFields
                        ' uses: 0 for the group option and -1 for both conditional options.
                        If IsNumeric(reader("GROUP_OPTION")) Then
                            objRow.Cells(colSectionGroupOption.Index).Value = reader("GROUP_OPTION")
                        Else
                            objRow.Cells(colSectionGroupOption.Index).Value = 0
                        End If

                        objRow.Cells(colSectionOrder.Index).Value = reader("SECTION_ORDER")
                        objRow.Cells(colSectionText.Index).Value = reader("SECTION_TEXT").ToString
                        objRow.Cells(colSectionConditionalField.Index).Value = reader("CONDITIONAL_FIELD").ToString

                        If IsNumeric(reader("CONDITIONAL_OPTION")) Then
                            objRow.Cells(colSectionConditionalOption.Index).Value = reader("CONDITIONAL_OPTION")
                        Else
                            objRow.Cells(colSectionConditionalOption.Index).Value = -1
                        End If

                        objRow.Cells(colSectionConditionalValue.Index).Value = reader("CONDITIONAL_VALUE").ToString
                        objRow.Cells(colSectionConditionAndOr.Index).Value = Convert.ToString(reader("CONDITIONAL_ANDOR"))
                        objRow.Cells(colSectionConditionalField2.Index).Value = reader("CONDITIONAL_FIELD2").ToString

                        If IsNumeric(reader("CONDITIONAL_OPTION2")) Then
                            objRow.Cells(colSectionConditionalOption2.Index).Value = reader("CONDITIONAL_OPTION2")
                        Else
                            objRow.Cells(colSectionConditionalOption2.Index).Value = -1
                        End If

                        objRow.Cells(colSectionConditionalValue2.Index).Value = reader("CONDITIONAL_VALUE2").ToString

                        flxSections.Rows.AddRange(objRow)
                        iKey += 1
                    End While

                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try

        End Using
        ' LoadFormulas runs last. iUID then records which report is open, so SaveFields updates
        ' that report rather than inserting a new one, and Save starts disabled because nothing
        ' has been edited yet.
        LoadFormulas()
        iUID = iReportUID
        cmdSave.Enabled = False
    End Sub
    ''' <summary>
    ''' Empties the header fields, the sections (grid rows and their layout groups) and the lists.
    ''' </summary>
    Private Sub ClearFields()
        ' Sections are removed by key while the rows still exist, because clearing the grid first
        ' would lose the keys that name their layout groups.
        For Each objRow As DataGridViewRow In flxSections.Rows
            If IsNumeric(objRow.Cells(colSectionKey.Index).Value) Then RemoveSection(CInt(objRow.Cells(colSectionKey.Index).Value))
        Next
        flxSections.Rows.Clear()
        flxFormulas.Rows.Clear()
        txtReportName.Text = ""
        txtSQL.Text = ""
        cboReportAppliesTo.EditValue = Nothing
        lupFileType.EditValue = Nothing
        lupEDIConnections.EditValue = Nothing
        lstTables.Items.Clear()
        lstFields.Items.Clear()
    End Sub
    ''' <summary>
    ''' Lists in lstTables the table named after each FROM or JOIN of txtSQL, as frmTaskCenter does
    ''' for its auto SQL.
    ''' </summary>
    Private Sub GetTableNamesForAutoSQL()
        Dim bFromFound As Boolean = False
        Dim sTableName As String = ""
        ' Line breaks and tabs all become spaces, so a plain split on spaces yields the words.
        Dim sSQL As String = txtSQL.Text.Replace(vbCrLf, " ").Replace(vbTab, " ").Replace(vbCr, " ").Replace(vbLf, " ")
        ' Padding the parentheses keeps them from sticking to table names, and the practice
        ' placeholders and practice database prefix are dropped so only the bare table name
        ' remains. Uppercasing makes FROM and JOIN match in any case and makes the duplicate check
        ' ignore case.
        sSQL = sSQL.Replace(")", " ) ").Replace("(", " ( ").Replace("'@PracticeName'", " ").Replace("@PracticeName", " ")
        sSQL = sSQL.Replace("[@PracticeDBName].dbo.", " ").Replace("@PracticeDBName.dbo.", " ").ToUpper
        lstTables.Items.Clear()
        For Each sWord As String In sSQL.Split(New Char() {" "c}, StringSplitOptions.RemoveEmptyEntries)
            ' Each FROM or JOIN sets bFromFound, and the next word, or bracketed run of words, is
            ' taken as a table name. Example: "select * from [Order Lines] l join Items i" gives
            ' ORDER LINES and ITEMS; "[ORDER" and "LINES]" are joined, then stripped of their
            ' brackets.
            If sWord = "FROM" Or sWord = "JOIN" Then
                bFromFound = True
            ElseIf bFromFound Then
                sTableName = If(sTableName = "", sWord, sTableName & " " & sWord)
                ' A bracketed name with spaces comes as several words, joined up to the closing "]".
                If sTableName.StartsWith("[") And Not sTableName.EndsWith("]") Then Continue For
                bFromFound = False
                sTableName = sTableName.TrimStart("["c).Replace("]", "")
                ' A table named more than once is listed only once.
                If Not lstTables.Items.Contains(sTableName) Then lstTables.Items.Add(sTableName)
                sTableName = ""
            End If
        Next
        ' The caption follows the count: 1 gives "1 Table Referenced", 3 gives "3 Tables
        ' Referenced" and 0 gives "No Tables Referenced".
        If lstTables.Items.Count = 1 Then lciListSQL1Tables.Text = "1 Table Referenced" Else If lstTables.Items.Count > 0 Then lciListSQL1Tables.Text = lstTables.Items.Count & " Tables Referenced" Else lciListSQL1Tables.Text = "No Tables Referenced"
    End Sub
    ''' <summary>
    ''' Copies a section memo's text into the grid row whose key equals the memo's Tag, so
    ''' SaveFields sees the edit. A memo whose Tag is not numeric updates no row, but Save is still
    ''' re-enabled as far as blnCanSave allows.
    ''' </summary>
    Private Sub MemoEdit_EditValueChanged(sender As Object, e As EventArgs)
        Dim TargetMemoEdit As MemoEdit = TryCast(sender, MemoEdit)
        If TargetMemoEdit IsNot Nothing Then
            If IsNumeric(TargetMemoEdit.Tag) Then
                Dim iKey As Integer = CInt(TargetMemoEdit.Tag)
                For Each objRow As DataGridViewRow In flxSections.Rows
                    If objRow.Cells(colSectionKey.Index).Value = iKey Then
                        objRow.Cells(colSectionText.Index).Value = TargetMemoEdit.EditValue
                        Exit For
                    End If
                Next
            End If

        End If
        cmdSave.Enabled = blnCanSave
    End Sub
    ''' <summary>
    ''' Accepts only text drags, and only as a copy, so MemoEdit_DragDrop always has text to insert.
    ''' </summary>
    Private Sub MemoEdit_DragEnter(sender As Object, e As DragEventArgs)
        If e.Data.GetDataPresent(DataFormats.Text) Then
            e.Effect = DragDropEffects.Copy
        Else
            e.Effect = DragDropEffects.None
        End If

    End Sub
    Private Sub MemoEdit_DragDrop(sender As Object, e As DragEventArgs)
        Dim TargetMemoEdit As MemoEdit = TryCast(sender, MemoEdit)
        If TargetMemoEdit IsNot Nothing Then
            ' The text goes in at the memo's caret, not at the mouse position, and the caret then
            ' moves past it. Example: "ab" with the caret at 1 and a drop of "XY" gives "aXYb"
            ' with the caret at 3.
            Dim iDropStart As Integer = TargetMemoEdit.SelectionStart
            TargetMemoEdit.Text = TargetMemoEdit.Text.Insert(iDropStart, CStr(e.Data.GetData(DataFormats.Text)))
            TargetMemoEdit.SelectionStart = iDropStart + e.Data.GetData(DataFormats.Text).ToString.Length
        End If

    End Sub

    ''' <summary>
    ''' Opens the pick-list flyout when the open-bracket key or the pipe key is pressed in a section
    ''' memo, and remembers that memo in memoEditCurrent. The key chooses the list: the pipe key
    ''' offers acsFormulas, Shift with the bracket key offers acsFunctions, and the plain bracket
    ''' key offers acsFields. The flyout's text box starts with the matching "{" or "[" prefix.
    ''' </summary>
    Private Sub MemoEdit_KeyDown(sender As Object, e As KeyEventArgs)
        If e.KeyValue = Keys.OemOpenBrackets Or e.KeyValue = Keys.OemPipe Then
            Dim startingPoint As Integer = 0
            Dim TargetMemoEdit As MemoEdit = TryCast(sender, MemoEdit)
            memoEditCurrent = TargetMemoEdit
            ' The flyout is anchored at the character before the caret; at the start of the text
            ' it uses index 0, so the index never goes negative.
            If TargetMemoEdit.SelectionStart > 0 Then
                startingPoint = TargetMemoEdit.SelectionStart - 1
            End If

            flyPanelForMemoEdits.OwnerControl = TargetMemoEdit
            flyPanelForMemoEdits.ShowBeakForm(TargetMemoEdit.PointToScreen(TargetMemoEdit.GetPositionFromCharIndex(startingPoint)))
            blnFlyoutVisible = True
            If e.KeyValue = Keys.OemPipe Then ' "\|" 
                txtFlyoutSelection.Properties.AdvancedModeOptions.AutoCompleteCustomSource = acsFormulas
                txtFlyoutSelection.Text = "{"
            ElseIf e.Shift = True Then
                txtFlyoutSelection.Properties.AdvancedModeOptions.AutoCompleteCustomSource = acsFunctions
                txtFlyoutSelection.Text = "{"
            Else
                txtFlyoutSelection.Text = "["
                txtFlyoutSelection.Properties.AdvancedModeOptions.AutoCompleteCustomSource = acsFields
            End If
            ' Focus moves to the flyout box with the caret after the prefix, so the next
            ' keystrokes extend the prefix and autocomplete against the chosen list.
            txtFlyoutSelection.Focus()
            txtFlyoutSelection.SelectionStart = txtFlyoutSelection.Text.Length
            txtFlyoutSelection.SelectionLength = 0
        End If

    End Sub

    Private Sub cmdOpenReport_Click(sender As Object, e As EventArgs) Handles cmdOpenReport.Click
        ' Lists only reports whose REPORT_TYPE is FILE, sorted by name; the chosen UID comes back
        ' in gloLookupResult.
        frmLookup2.InitializeValues("SELECT [Name],[Availability],[Created_On],[Created_By],[Modified_On],[Modified_By],UID FROM [REPORT_HEADER] WHERE REPORT_TYPE = 'FILE' ORDER BY NAME", Me, "UID", "Please Select a Report", "")

        If frmLookup2.ShowDialog = DialogResult.OK Then
            ' SaveFields and cmdDelete work on the tblData row at iCurrentRow.
            Dim row As DataRow = tblData.Rows.Find(CInt(gloLookupResult))
            ' Rows.Find searches tblData by its primary key; if the report is not there,
            ' iCurrentRow keeps its previous value.
            If row IsNot Nothing Then iCurrentRow = tblData.Rows.IndexOf(row)
            LoadReport(gloLookupResult)
        End If
    End Sub


    Private Sub cmdSaveFields_Click(sender As Object, e As EventArgs) Handles cmdSave.Click
        SaveFields()
    End Sub
    ''' <summary>
    ''' Validates the form, writes the header through tblData and da, then writes each grid row as a
    ''' REPORT_DETAILS record. Applies-to and the name must be filled and CheckFieldNames must pass,
    ''' or nothing is written. Save is disabled again only when every section has been written.
    ''' </summary>
    Private Sub SaveFields()
        Dim QueryUpdate As String
        If Convert.ToString(cboReportAppliesTo.EditValue) = "" Then
            MsgBox("Please select where this report will be used (Applies to) before attempting to save", MsgBoxStyle.OkOnly, "Missing But Required Information")
        ElseIf txtReportName.Text = "" Then
            MsgBox("Please select a report name before attempting to save", MsgBoxStyle.OkOnly, "Missing But Required Information")
        Else
            If CheckFieldNames() = False Then Exit Sub
            ' An iUID of -1 means the form holds a new, unsaved report, so a row is added to
            ' tblData; otherwise the row at iCurrentRow is changed in place.
            If iUID = -1 Then
                ' The new row first gets MAX(UID) + 1, or 1 when the table is empty. Example: a
                ' highest UID of 41 gives 42. UID is an identity, so the insert reads back the one the
                ' server gives (tmrGo_Tick) and iUID takes it after da.Update.
                Using cmdRepUID As New SqlCommand("SELECT MAX(UID) as LASTUID FROM REPORT_HEADER", cnLocal)
                    Try
                        Using reader As SqlDataReader = cmdRepUID.ExecuteReader()
                            If reader.HasRows = True Then
                                reader.Read()
                                If reader("LastUID").ToString = "" Then
                                    iUID = 1
                                Else
                                    iUID = CInt(reader("LASTUID").ToString) + 1
                                End If
                            Else
                                iUID = 1
                            End If

                            reader.Close()
                        End Using
                    Catch ex As SqlException
                        MsgBox(ex.Message)
                    End Try
                End Using

                Dim drNew As DataRow = tblData.NewRow
                drNew("UID") = iUID
                drNew(conDescField) = txtReportName.Text
                drNew("REPORT_TYPE") = "FILE"
                drNew("Availability") = cboReportAppliesTo.EditValue
                drNew("FILE_TYPE") = lupFileType.EditValue
                ' A missing EDI connection is stored as -1, the same as in the update branch.
                If IsNumeric(lupEDIConnections.EditValue) Then
                    drNew("EDI_CONNECTION") = lupEDIConnections.EditValue
                Else
                    drNew("EDI_CONNECTION") = -1
                End If
                drNew("SQL") = txtSQL.Text
                drNew("Created_On") = Now
                drNew("Created_By") = frmMain2.lblCurrentUser.Text
                drNew("Modified_On") = Now
                drNew("Modified_By") = frmMain2.lblCurrentUser.Text
                tblData.Rows.Add(drNew)
                ' The new row is the last one in tblData, so later saves of this report update it.
                iCurrentRow = tblData.Rows.Count - 1
            Else
                tblData.Rows(iCurrentRow)(conDescField) = txtReportName.Text
                tblData.Rows(iCurrentRow)("Availability") = cboReportAppliesTo.EditValue
                tblData.Rows(iCurrentRow)("FILE_TYPE") = lupFileType.EditValue
                If IsNumeric(lupEDIConnections.EditValue) Then
                    tblData.Rows(iCurrentRow)("EDI_CONNECTION") = lupEDIConnections.EditValue
                Else
                    tblData.Rows(iCurrentRow)("EDI_CONNECTION") = -1
                End If
                tblData.Rows(iCurrentRow)("SQL") = txtSQL.Text
                tblData.Rows(iCurrentRow)("Modified_On") = Now
                tblData.Rows(iCurrentRow)("Modified_By") = frmMain2.lblCurrentUser.Text
            End If
            da.Update(tblData)
            iUID = CInt(tblData.Rows(iCurrentRow)("UID"))
            For Each objRow As DataGridViewRow In flxSections.Rows
                ' A numeric UID cell means the section already exists and is updated by its UID;
                ' an empty cell means the section is new and is inserted.
                If IsNumeric(objRow.Cells(colSectionUID.Index).Value) Then
                    QueryUpdate = "UPDATE [REPORT_DETAILS] SET [REPORT_UID] = @REPORT_UID,[SECTION_NAME] = @SECTION_NAME,[SECTION_ORDER] = @SECTION_ORDER,[GROUP_BY] = @GROUP_BY,[GROUP_OPTION] = @GROUP_OPTION,[SECTION_TEXT] = @SECTION_TEXT,  "
                    QueryUpdate &= "[CONDITIONAL_FIELD]=@CONDITIONAL_FIELD,[CONDITIONAL_OPTION] = @CONDITIONAL_OPTION,[CONDITIONAL_VALUE]=@CONDITIONAL_VALUE, [CONDITIONAL_ANDOR] = @CONDITIONAL_ANDOR, "
                    QueryUpdate &= "[CONDITIONAL_FIELD2]=@CONDITIONAL_FIELD2,[CONDITIONAL_OPTION2] = @CONDITIONAL_OPTION2,[CONDITIONAL_VALUE2]=@CONDITIONAL_VALUE2 WHERE UID = @UID"
                Else
                    QueryUpdate = "INSERT INTO [REPORT_DETAILS] ([REPORT_UID],[SECTION_NAME],[SECTION_ORDER],[GROUP_BY],[GROUP_OPTION],[SECTION_TEXT],[CONDITIONAL_FIELD],[CONDITIONAL_OPTION],[CONDITIONAL_VALUE],[CONDITIONAL_ANDOR], [CONDITIONAL_FIELD2],[CONDITIONAL_OPTION2],[CONDITIONAL_VALUE2])"
                    ' SELECT @@IDENTITY returns the UID the server gave the new row, which
                    ' ExecuteScalar reads below.
                    QueryUpdate &= " VALUES (@REPORT_UID,@SECTION_NAME,@SECTION_ORDER,@GROUP_BY,@GROUP_OPTION,@SECTION_TEXT,@CONDITIONAL_FIELD,@CONDITIONAL_OPTION,@CONDITIONAL_VALUE, @CONDITIONAL_ANDOR, @CONDITIONAL_FIELD2,@CONDITIONAL_OPTION2,@CONDITIONAL_VALUE2); SELECT @@IDENTITY"

                End If
                Using cmdDetails As New SqlCommand(QueryUpdate, cnLocal)
                    cmdDetails.Parameters.AddWithValue("@REPORT_UID", iUID)
                    cmdDetails.Parameters.AddWithValue("@SECTION_NAME", Convert.ToString(objRow.Cells(colSectionName.Index).Value))
                    ' The row's current grid index is saved as SECTION_ORDER, so the order on
                    ' screen is the order LoadReport reads back.
                    cmdDetails.Parameters.AddWithValue("@SECTION_ORDER", objRow.Index)

                    cmdDetails.Parameters.AddWithValue("@GROUP_BY", Convert.ToString(objRow.Cells(colSectionGroupBy.Index).Value))
                    If IsNumeric(objRow.Cells(colSectionGroupOption.Index).Value) Then
                        cmdDetails.Parameters.AddWithValue("@GROUP_OPTION", objRow.Cells(colSectionGroupOption.Index).Value)
                    Else
                        cmdDetails.Parameters.AddWithValue("@GROUP_OPTION", 0)
                    End If
                    cmdDetails.Parameters.AddWithValue("@SECTION_TEXT", Convert.ToString(objRow.Cells(colSectionText.Index).Value))

                    cmdDetails.Parameters.AddWithValue("@CONDITIONAL_FIELD", Convert.ToString(objRow.Cells(colSectionConditionalField.Index).Value))
                    If IsNumeric(objRow.Cells(colSectionConditionalOption.Index).Value) Then
                        cmdDetails.Parameters.AddWithValue("@CONDITIONAL_OPTION", objRow.Cells(colSectionConditionalOption.Index).Value)
                    Else
                        cmdDetails.Parameters.AddWithValue("@CONDITIONAL_OPTION", -1)
                    End If

                    cmdDetails.Parameters.AddWithValue("@CONDITIONAL_VALUE", Convert.ToString(objRow.Cells(colSectionConditionalValue.Index).Value))

                    cmdDetails.Parameters.AddWithValue("@CONDITIONAL_ANDOR", Convert.ToString(objRow.Cells(colSectionConditionAndOr.Index).Value))

                    cmdDetails.Parameters.AddWithValue("@CONDITIONAL_FIELD2", Convert.ToString(objRow.Cells(colSectionConditionalField2.Index).Value))
                    If IsNumeric(objRow.Cells(colSectionConditionalOption2.Index).Value) Then
                        cmdDetails.Parameters.AddWithValue("@CONDITIONAL_OPTION2", objRow.Cells(colSectionConditionalOption2.Index).Value)
                    Else
                        cmdDetails.Parameters.AddWithValue("@CONDITIONAL_OPTION2", -1)
                    End If

                    cmdDetails.Parameters.AddWithValue("@CONDITIONAL_VALUE2", Convert.ToString(objRow.Cells(colSectionConditionalValue2.Index).Value))
                    Try

                        If QueryUpdate.StartsWith("INSERT") Then
                            ' Storing the new UID in the row makes the next save update this
                            ' section instead of inserting it again.
                            objRow.Cells(colSectionUID.Index).Value = cmdDetails.ExecuteScalar()
                        Else
                            ' Only the UPDATE has a @UID placeholder, so the parameter is added
                            ' just for it; SqlClient binds parameters by name, so its place in the
                            ' list does not matter.
                            cmdDetails.Parameters.AddWithValue("@UID", objRow.Cells(colSectionUID.Index).Value)
                            cmdDetails.ExecuteNonQuery()
                        End If

                    Catch ex As Exception
                        MsgBox(ex.Message)
                        ' A failed section stops the save: later rows are not written and Save
                        ' stays enabled, while the header and the earlier sections are already
                        ' stored.
                        Exit Sub
                    End Try
                End Using

            Next
            cmdSave.Enabled = False
        End If

    End Sub
End Class
