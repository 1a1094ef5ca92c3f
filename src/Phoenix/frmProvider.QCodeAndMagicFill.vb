' Drives the provider form's data entry: edits to its fields set the Save button from blnCanSave,
' and on a new record (iProviderUID = -1) the name and address fields decide whether Magic Fill is
' offered. Magic Fill sends the typed values to SearchNPI. A single match is copied straight into
' the fields, while several matches fill a grid from which cmdUseSelectedNPI copies the chosen
' row. Both paths then build a provider code with GenerateQCode, checked against the in-memory
' tblProvider. The QCode lookup editor also navigates: its buttons and keys move iCurrentRow
' through tblProvider, each move first offers to save pending changes, and FillFields then loads
' the row.
Imports DevExpress.XtraEditors.Controls
Imports System.ComponentModel
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views.Base
Imports System.Data.SqlClient

Partial Public Class frmProvider
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds initials from the first name, the middle name when it is filled, and the last name,
    ''' then reads every QCODE in PROVIDER over cnLocal. It returns the initials alone if they are
    ''' free, otherwise the initials followed by the lowest free number from 0 upward. For example,
    ''' Ann B Lee gives ABL, and if ABL and ABL0 already exist it returns ABL1. Substring(0, 1)
    ''' throws when the first or last name is empty, so both must be filled. On a database error it
    ''' shows the message and returns an empty string.
    ''' </summary>
    Private Function AutoCreateQCode() As String
        Dim sMiddle As String = ""
        Dim qcodes As New List(Of String)
        ' Only an empty middle name falls back to two letters; a middle name of spaces still
        ' contributes a space as its initial.
        If txtMiddleName.Text <> "" Then
            sMiddle = txtFirstName.Text.Substring(0, 1) + txtMiddleName.Text.Substring(0, 1) + txtLastName.Text.Substring(0, 1)
        Else
            sMiddle = txtFirstName.Text.Substring(0, 1) + txtLastName.Text.Substring(0, 1)
        End If
        Using SqlCommand As New SqlClient.SqlCommand("SELECT QCODE FROM PROVIDER ORDER BY QCODE", cnLocal)
            SqlCommand.Parameters.AddWithValue("@ZIP", txtZip.Text)
            Try
                Using SqlReader As SqlDataReader = SqlCommand.ExecuteReader()

                    Do While SqlReader.Read()
                        qcodes.Add(SqlReader.Item(0).ToString)
                    Loop
                End Using

            Catch ex As Exception
                MsgBox(ex.Message)
                Return ""
            End Try
        End Using
        ' List.Contains is an exact, case-sensitive match, so "abl" does not collide with "ABL".
        If Not qcodes.Contains(sMiddle) Then
            Return sMiddle
        Else
            ' Numbers are appended without padding, so the candidates run ABL0, ABL1, ABL9, ABL10
            ' and so on.
            For i = 0 To 9999
                If Not qcodes.Contains(sMiddle & i) Then
                    sMiddle &= i
                    Exit For
                End If
            Next
            Return sMiddle
        End If
    End Function
    Private Sub txtNPI_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNPI.LostFocus
        If iProviderUID = -1 Then 'only magic fill on initial add of a new record
            ' Fills only when the NPI is exactly 10 characters and no full name has been typed, so
            ' leaving the NPI box on a partly entered record does not overwrite a name the user
            ' chose.
            If txtNPI.Text.Length = 10 And txtFullName.Text = "" Then Perform_MagicFill()
        End If
    End Sub

    Private Sub txtTaxID_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTaxID.LostFocus
        ' Picks the tax ID (index 1) when only the tax ID is filled; the SSN handler below picks
        ' index 0 in the mirror case. When both are filled, neither handler changes the choice.
        If txtTaxID.Text.Length > 0 And txtSSN.Text.Length = 0 Then cboUseTaxID.SelectedIndex = 1
    End Sub

    Private Sub txtSSN_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSSN.LostFocus
        If txtSSN.Text.Length > 0 And txtTaxID.Text.Length = 0 Then cboUseTaxID.SelectedIndex = 0
    End Sub

    Private Sub sluCaseSupervisingProvider_AddNewValue(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.AddNewValueEventArgs) Handles sluSupervisingProvider.AddNewValue
        ' Opens frmAddresses as an MDI child of frmMain2, passing -16 where the Edit button below
        ' passes the selected provider's key.
        Dim NewfrmAddresses As New frmAddresses("R", -16, Me, Nothing)
        NewfrmAddresses.MdiParent = frmMain2
        NewfrmAddresses.Show()

    End Sub

    Private Sub sluCaseSupervisingProvider_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles sluSupervisingProvider.ButtonClick
        If e.Button.Caption = "Edit" Then
            ' Edit opens only for a numeric value above -1; an empty or non-numeric selection does
            ' nothing.
            If IsNumeric(sluSupervisingProvider.EditValue) Then
                If sluSupervisingProvider.EditValue > -1 Then
                    Dim NewfrmAddresses As New frmAddresses("R", sluSupervisingProvider.EditValue, Me, Nothing)
                    NewfrmAddresses.MdiParent = frmMain2
                    NewfrmAddresses.Show()
                End If
            End If
        End If
    End Sub

    Private Sub sluCaseSupervisingProvider_EditValueChanged(sender As Object, e As EventArgs) Handles sluSupervisingProvider.EditValueChanged
        ' Every change handler in this file sets Save from blnCanSave rather than a constant True,
        ' so that flag decides whether an edit can be saved.
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub cboAcceptAssignment_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub cboSignatureOnFile_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        cmdSave.Enabled = blnCanSave
    End Sub


    Private Sub txtFullName_EditValueChanged(sender As Object, e As EventArgs) Handles txtFullName.EditValueChanged
        ' The name and address handlers also recount the Magic Fill search fields; middle name,
        ' phone, email and ID fields do not take part in that count.
        SeeIfWeShouldEnableMagicFill()
        cmdSave.Enabled = blnCanSave
    End Sub


    Private Sub txtLastName_EditValueChanged(sender As Object, e As EventArgs) Handles txtLastName.EditValueChanged
        SeeIfWeShouldEnableMagicFill()
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub txtFirstName_EditValueChanged(sender As Object, e As EventArgs) Handles txtFirstName.EditValueChanged
        SeeIfWeShouldEnableMagicFill()
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub txtMiddleName_EditValueChanged(sender As Object, e As EventArgs) Handles txtMiddleName.EditValueChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub txtAddress1_EditValueChanged(sender As Object, e As EventArgs) Handles txtAddress1.EditValueChanged
        SeeIfWeShouldEnableMagicFill()
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub txtAddress2_EditValueChanged(sender As Object, e As EventArgs) Handles txtAddress2.EditValueChanged
        SeeIfWeShouldEnableMagicFill()
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub txtZip_EditValueChanged(sender As Object, e As EventArgs) Handles txtZip.EditValueChanged
        SeeIfWeShouldEnableMagicFill()
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub txtCity_EditValueChanged(sender As Object, e As EventArgs) Handles txtCity.EditValueChanged
        SeeIfWeShouldEnableMagicFill()
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub txtState_EditValueChanged(sender As Object, e As EventArgs) Handles txtState.EditValueChanged
        SeeIfWeShouldEnableMagicFill()
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub txtPhone_EditValueChanged(sender As Object, e As EventArgs) Handles txtPhone.EditValueChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub txtExtension_EditValueChanged(sender As Object, e As EventArgs) Handles txtExtension.EditValueChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub txtHomeEmail_EditValueChanged(sender As Object, e As EventArgs) Handles txtHomeEmail.EditValueChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub txtFax_EditValueChanged(sender As Object, e As EventArgs) Handles txtFax.EditValueChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub txtMobile_EditValueChanged(sender As Object, e As EventArgs) Handles txtMobile.EditValueChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub txtWorkEmail_EditValueChanged(sender As Object, e As EventArgs) Handles txtWorkEmail.EditValueChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub ckSignatureOnFile_CheckedChanged(sender As Object, e As EventArgs) Handles ckSignatureOnFile.CheckedChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub txtNPI_EditValueChanged(sender As Object, e As EventArgs) Handles txtNPI.EditValueChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub txtTaxonomy_EditValueChanged(sender As Object, e As EventArgs) Handles txtTaxonomy.EditValueChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub lupQualifier1_EditValueChanged(sender As Object, e As EventArgs) Handles lupQualifier1.EditValueChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub txtID1_EditValueChanged(sender As Object, e As EventArgs) Handles txtID1.EditValueChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub lupQualifier2_EditValueChanged(sender As Object, e As EventArgs) Handles lupQualifier2.EditValueChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub txtID2_EditValueChanged(sender As Object, e As EventArgs) Handles txtID2.EditValueChanged
        cmdSave.Enabled = blnCanSave
    End Sub


    Private Sub txtQCode_TextChanged(sender As Object, e As EventArgs)
        cmdSave.Enabled = blnCanSave
    End Sub
    Private Sub txtQCode_Click(sender As Object, e As EventArgs)
        cmdSave.Enabled = blnCanSave
    End Sub
    Private Sub Perform_MagicFill()
        ' Searches with every typed field and acts on the number of rows returned: one row fills
        ' the form, several rows open the results grid, and zero rows leave the form unchanged.
        Dim SearchResultsTable As New DataTable("RESULTS")
        SearchResultsTable = SearchNPI(txtNPI.Text, txtFirstName.Text, txtLastName.Text, txtFullName.Text, txtCity.Text, txtState.Text, txtZip.Text)
        If SearchResultsTable.Rows.Count = 1 Then
            txtFirstName.EditValue = Convert.ToString(SearchResultsTable.Rows(0).Item("FirstName"))
            txtLastName.EditValue = Convert.ToString(SearchResultsTable.Rows(0).Item("LastName"))
            ' An individual has no organization name, so the display name becomes "First Last,
            ' Credential", for example "Ann Lee, MD"; an organization uses its organization name.
            If Convert.ToString(SearchResultsTable.Rows(0).Item("OrganizationName")) = "" Then
                txtFullName.EditValue = Convert.ToString(SearchResultsTable.Rows(0).Item("FirstName")) & " " & Convert.ToString(SearchResultsTable.Rows(0).Item("LastName")) & ", " & Convert.ToString(SearchResultsTable.Rows(0).Item("Credential"))
            Else
                txtFullName.EditValue = Convert.ToString(SearchResultsTable.Rows(0).Item("OrganizationName"))
            End If
            txtAddress1.EditValue = Convert.ToString(SearchResultsTable.Rows(0).Item("Address1"))
            txtAddress2.EditValue = Convert.ToString(SearchResultsTable.Rows(0).Item("Address2"))
            txtCity.EditValue = Convert.ToString(SearchResultsTable.Rows(0).Item("City"))
            txtState.EditValue = Convert.ToString(SearchResultsTable.Rows(0).Item("State"))
            txtZip.EditValue = Convert.ToString(SearchResultsTable.Rows(0).Item("PostalCode"))
            txtNPI.EditValue = Convert.ToString(SearchResultsTable.Rows(0).Item("NPI"))
            txtTaxonomy.EditValue = Convert.ToString(SearchResultsTable.Rows(0).Item("PrimaryTaxonomy"))
            ' Phone and fax are reduced to digits with RemoveNonNumeric before they are shown.
            txtPhone.Text = RemoveNonNumeric(Convert.ToString(SearchResultsTable.Rows(0).Item("Phone")))
            txtFax.Text = RemoveNonNumeric(Convert.ToString(SearchResultsTable.Rows(0).Item("Fax")))
            ' The code is generated after the name boxes are set, so it is built from the returned
            ' names rather than the typed ones.
            lupQCODE.Text = GenerateQCode(txtLastName.EditValue, txtFirstName.EditValue)
            splitNPISearch.Collapsed = True
        ElseIf SearchResultsTable.Rows.Count > 1 Then
            ' Several matches are bound to the grid and the columns are sized to fit. Opening the
            ' panel lets the user pick one and apply it with cmdUseSelectedNPI.
            GridNPISearch.DataSource = SearchResultsTable
            viewNPISearch.BestFitColumns()
            splitNPISearch.Collapsed = False
        End If

    End Sub

    ''' <summary>
    ''' Looks for a code not yet in tblProvider by growing prefixes of both names. The first pass
    ''' joins the first i letters of the first name and of the last name for i = 1 to 10. The second
    ''' pass does the same for i = 1 to 8 and adds suffixes 1 to 999. A name shorter than i is used
    ''' whole. For Ann Lee, the first pass tries AL, AnLe, then AnnLee repeatedly; if all are taken,
    ''' the second pass tries AL1, AL2 and so on. It returns an empty string only when every
    ''' candidate is taken.
    ''' </summary>
    Private Function GenerateQCode(sLastName As String, sFirstName As String) As String
        Dim sQCode As String
        Dim sFirstLetters As String
        Dim sLastLetters As String
        Dim Suffix As String = ""
        Dim i As Integer
        'First try, with first and last names:
        i = 1
        For i = 1 To 10
            If sFirstName.Length >= i Then
                sFirstLetters = sFirstName.Substring(0, i)
            Else
                sFirstLetters = sFirstName
            End If
            If sLastName.Length >= i Then
                sLastLetters = sLastName.Substring(0, i)
            Else
                sLastLetters = sLastName

            End If

            sQCode = sFirstLetters & sLastLetters
            ' Single quotes are doubled so that a name such as O'Neil does not end the string
            ' literal inside the DataTable.Select filter expression.
            Dim drs As DataRow() = tblProvider.Select("QCODE='" & sQCode.Replace("'", "''") & "'")
            If drs.Length = 0 Then
                Return sQCode
            End If
        Next i

        'Second, with first and last names and a number:
        i = 1
        For i = 1 To 8
            If sFirstName.Length >= i Then
                sFirstLetters = sFirstName.Substring(0, i)
            Else
                sFirstLetters = sFirstName
            End If
            If sLastName.Length >= i Then
                sLastLetters = sLastName.Substring(0, i)
            Else
                sLastLetters = sLastName

            End If
            ' All 999 suffixes are tried for one prefix length before the prefix grows, so AL999
            ' is tried before AnLe1.
            For j = 1 To 999
                ' The integer j is converted to its decimal text with no padding.
                Suffix = j
                sQCode = sFirstLetters & sLastLetters & Suffix
                Dim drs As DataRow() = tblProvider.Select("QCODE='" & sQCode.Replace("'", "''") & "'")
                If drs.Length = 0 Then
                    Return sQCode
                End If

            Next j
        Next i
        Return ""

    End Function


    ''' <summary>
    ''' Copies each selected grid row into the form; when several rows are selected, the last one
    ''' wins because each row overwrites the same fields. Negative row handles, which DevExpress
    ''' uses for group rows, are skipped.
    ''' </summary>
    Private Sub cmdUseSelectedNPI_Click(sender As Object, e As EventArgs) Handles cmdUseSelectedNPI.Click
        If viewNPISearch.SelectedRowsCount > 0 Then
            Dim iRowHandles As Integer() = viewNPISearch.GetSelectedRows()
            For Each index As Integer In iRowHandles
                If index >= 0 Then
                    viewNPISearch.GetRowCellValue(index, "")
                    txtFirstName.EditValue = Convert.ToString(viewNPISearch.GetRowCellValue(index, "FirstName"))
                    txtLastName.EditValue = Convert.ToString(viewNPISearch.GetRowCellValue(index, "LastName"))
                    If Convert.ToString(viewNPISearch.GetRowCellValue(index, "OrganizationName")) = "" Then
                        txtFullName.EditValue = Convert.ToString(viewNPISearch.GetRowCellValue(index, "FirstName")) & " " & Convert.ToString(viewNPISearch.GetRowCellValue(index, "LastName")) & ", " & Convert.ToString(viewNPISearch.GetRowCellValue(index, "Credential"))
                    Else
                        txtFullName.EditValue = Convert.ToString(viewNPISearch.GetRowCellValue(index, "OrganizationName"))
                    End If
                    txtAddress1.EditValue = Convert.ToString(viewNPISearch.GetRowCellValue(index, "Address1"))
                    txtAddress2.EditValue = Convert.ToString(viewNPISearch.GetRowCellValue(index, "Address2"))
                    txtCity.EditValue = Convert.ToString(viewNPISearch.GetRowCellValue(index, "City"))
                    txtState.EditValue = Convert.ToString(viewNPISearch.GetRowCellValue(index, "State"))
                    txtZip.EditValue = Convert.ToString(viewNPISearch.GetRowCellValue(index, "PostalCode"))
                    txtNPI.EditValue = Convert.ToString(viewNPISearch.GetRowCellValue(index, "NPI"))
                    txtTaxonomy.EditValue = Convert.ToString(viewNPISearch.GetRowCellValue(index, "PrimaryTaxonomy"))
                    txtPhone.Text = RemoveNonNumeric(Convert.ToString(viewNPISearch.GetRowCellValue(index, "Phone")))
                    txtFax.Text = RemoveNonNumeric(Convert.ToString(viewNPISearch.GetRowCellValue(index, "Fax")))
                    lupQCODE.Text = GenerateQCode(txtLastName.EditValue, txtFirstName.EditValue)
                End If
            Next index
            ' Hides the results panel once the choice has been applied; the panel is collapsed
            ' even if only group rows were selected.
            splitNPISearch.Collapsed = True
        End If
    End Sub
    ''' <summary>
    ''' For a new record only, enables Magic Fill when at least two of the nine search fields hold
    ''' non-whitespace text, for example a last name plus a ZIP. On a saved record the button is
    ''' left as it is.
    ''' </summary>
    Private Sub SeeIfWeShouldEnableMagicFill()
        If iProviderUID <> -1 Then
        Else
            Dim iCount As Integer = 0
            'Check if we have enough information to perform a search:
            If String.IsNullOrWhiteSpace(txtAddress1.Text) = False Then iCount += 1
            If String.IsNullOrWhiteSpace(txtAddress2.Text) = False Then iCount += 1
            If String.IsNullOrWhiteSpace(txtCity.Text) = False Then iCount += 1
            If String.IsNullOrWhiteSpace(txtFirstName.Text) = False Then iCount += 1
            If String.IsNullOrWhiteSpace(txtFullName.Text) = False Then iCount += 1
            If String.IsNullOrWhiteSpace(txtLastName.Text) = False Then iCount += 1
            If String.IsNullOrWhiteSpace(txtNPI.Text) = False Then iCount += 1
            If String.IsNullOrWhiteSpace(txtState.Text) = False Then iCount += 1
            If String.IsNullOrWhiteSpace(txtZip.Text) = False Then iCount += 1
            If iCount > 1 Then cmdMagicFill.Enabled = True Else cmdMagicFill.Enabled = False
        End If
    End Sub

    Private Sub splitNPISearch_SplitterMoving(sender As Object, e As SplitMovingEventArgs) Handles splitNPISearch.SplitterMoving
        ' Stops the user from dragging a collapsed results panel open, so the panel opens only
        ' when Perform_MagicFill finds several matches.
        If splitNPISearch.Collapsed Then
            e.Cancel = True
        End If
    End Sub

    Private Sub txtNPI_Leave(sender As Object, e As EventArgs) Handles txtNPI.Leave

    End Sub

    Private Sub sluFacility_EditValueChanged(sender As Object, e As EventArgs) Handles sluFacility.EditValueChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub sluLocation_EditValueChanged(sender As Object, e As EventArgs) Handles sluLocation.EditValueChanged
        cmdSave.Enabled = blnCanSave
    End Sub
    ''' <summary>
    ''' The four navigation methods share one rule: when Save is enabled, the user may save, discard
    ''' or cancel before moving. After a save, Save still being enabled means the save did not take
    ''' effect, so the move is dropped. Answering No moves on without saving.
    ''' </summary>
    Private Sub NavigateNextRecord()
        If cmdSave.Enabled = True Then
            Select Case MsgBox("You have made changes to this record. Would you like to save first?", MsgBoxStyle.YesNoCancel, "Save changes?")
                Case MsgBoxResult.Yes
                    SaveFields()
                    If cmdSave.Enabled = True Then Exit Sub
                Case MsgBoxResult.Cancel
                    Exit Sub
            End Select
        End If
        ' Stays put on the last row; iCurrentRow is an index into tblProvider.Rows, and FillFields
        ' loads that row into the form.
        If iCurrentRow < tblProvider.Rows.Count - 1 Then
            iCurrentRow = iCurrentRow + 1
            FillFields()
        End If

    End Sub

    Private Sub NavigatePreviousRecord()
        If cmdSave.Enabled = True Then
            Select Case MsgBox("You have made changes to this record. Would you like to save first?", MsgBoxStyle.YesNoCancel, "Save changes?")
                Case MsgBoxResult.Yes
                    SaveFields()
                    If cmdSave.Enabled = True Then Exit Sub
                Case MsgBoxResult.Cancel
                    Exit Sub
            End Select
        End If
        ' Stays put on the first row, so an empty table or row 0 causes no reload.
        If iCurrentRow > 0 Then
            iCurrentRow = iCurrentRow - 1
            FillFields()
        End If
    End Sub

    Private Sub NavigateLastRecord()
        If cmdSave.Enabled = True Then
            Select Case MsgBox("You have made changes to this record. Would you like to save first?", MsgBoxStyle.YesNoCancel, "Save changes?")
                Case MsgBoxResult.Yes
                    SaveFields()
                    If cmdSave.Enabled = True Then Exit Sub
                Case MsgBoxResult.Cancel
                    Exit Sub
            End Select
        End If
        ' Jumps to the final index only when not already there, which avoids a needless reload.
        If iCurrentRow < tblProvider.Rows.Count - 1 Then
            iCurrentRow = tblProvider.Rows.Count - 1
            FillFields()
        End If
    End Sub

    Private Sub NavigateFirstRecord()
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
            iCurrentRow = 0
            FillFields()
        End If

    End Sub

    ''' <summary>
    ''' Stores the current text so that CloseUp can restore it after Esc. It switches to AutoSuggest
    ''' so PopupFilter drives the list, and sets blnPopupOpen so ProcessNewValue ignores entries
    ''' made while the list is open.
    ''' </summary>
    Private Sub lupQCODE_QueryPopUp(sender As Object, e As CancelEventArgs) Handles lupQCODE.QueryPopUp
        sSavedQCodeText = lupQCODE.Text
        lupQCODE.Properties.SearchMode = SearchMode.AutoSuggest
        blnPopupOpen = True
    End Sub

    ''' <summary>
    ''' Limits the popup to rows whose QCODE or Description contains the typed text; when no text
    ''' has been typed, the default filter is kept.
    ''' </summary>
    Private Sub lupQCODE_PopupFilter(sender As Object, e As PopupFilterEventArgs) Handles lupQCODE.PopupFilter
        Dim lookupEdit As LookUpEdit = TryCast(sender, LookUpEdit)
        Dim sText As String = ""

        If lookupEdit IsNot Nothing Then
            ' Get the current editor text
            sText = lookupEdit.Text

            If String.IsNullOrEmpty(sText) Then
                Return
            End If

            ' Doubling quotes keeps typed text inside the criteria literal; for example, O'N
            ' becomes O''N.
            sText = sText.Replace("'", "''")

            ' Build a dynamic SQL-like criteria string
            e.Criteria = DevExpress.Data.Filtering.CriteriaOperator.Parse(
                    String.Format("Contains([QCODE], '{0}') OR Contains([Description], '{0}')", sText))
        End If
    End Sub
    Private Sub lupQCODE_CloseUp(sender As Object, e As CloseUpEventArgs) Handles lupQCODE.CloseUp
        ' Undoes the settings made by QueryPopUp, returning the editor to AutoComplete for typing
        ' with the list closed.
        blnPopupOpen = False
        lupQCODE.Properties.SearchMode = SearchMode.AutoComplete
        ' e.CloseMode = PopupCloseMode.Cancel caught by esc 
        If e.CloseMode = PopupCloseMode.Cancel Then
            lupQCODE.Text = sSavedQCodeText
        End If
    End Sub

    ''' <summary>
    ''' Typed text that matches no existing code starts a new record under that code, but only when
    ''' it was typed with the popup closed and is not blank.
    ''' </summary>
    Private Sub lupQCODE_ProcessNewValue(sender As Object, e As ProcessNewValueEventArgs) Handles lupQCODE.ProcessNewValue
        ' do not allow to add new values from the drop-down 
        If blnPopupOpen Then
            e.Handled = True
            Exit Sub
        End If

        Dim qcode As String = TryCast(sender, LookUpEdit)?.Text

        ' Check that something was truly typed
        If String.IsNullOrWhiteSpace(qcode) Then
            e.Handled = True
            Exit Sub
        End If

        ' Marking the event handled keeps the editor from treating the unknown value itself.
        e.Handled = True ' avoid built-in exceptions

        ' BeginInvoke defers the work until the editor has finished its own processing.
        ' ClearFields(False) runs first so that it cannot wipe the typed code, which is then
        ' written to both the lookup text and txtDefaultCPT.
        BeginInvoke(New Action(Sub()
                                   ClearFields(False)
                                   lupQCODE.Text = qcode
                                   txtDefaultCPT.EditValue = qcode
                               End Sub))
    End Sub

    ''' <summary>
    ''' A numeric edit value is taken as a tblProvider primary key; the matching row becomes the
    ''' current row and is loaded. Nothing happens while blnLoading is True, and a key with no
    ''' matching row is ignored. Rows.Find needs the table to have a primary key.
    ''' </summary>
    Private Sub lupQCODE_EditValueChanged(sender As Object, e As EventArgs) Handles lupQCODE.EditValueChanged
        If IsNumeric(lupQCODE.EditValue) Then
            If lupQCODE.EditValue > -1 And blnLoading = False Then
                Dim dr As DataRow
                dr = tblProvider.Rows.Find(lupQCODE.EditValue)
                If IsNothing(dr) Then Exit Sub
                iCurrentRow = tblProvider.Rows.IndexOf(dr)
                FillFields()
            End If
        End If
    End Sub

    Private Sub lupQCODE_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles lupQCODE.ButtonClick
        ' Buttons are told apart by their Tag text; a Tag not listed here does nothing.
        Select Case e.Button.Tag.ToString
            Case "First"
                NavigateFirstRecord()
            Case "Last"
                NavigateLastRecord()
            Case "Next"
                NavigateNextRecord()
            Case "Previous"
                NavigatePreviousRecord()
            Case "Lookup"
                lupQCODE.ShowPopup()
        End Select
    End Sub

    Private Sub lupQCODE_KeyDown(sender As Object, e As KeyEventArgs) Handles lupQCODE.KeyDown
        ' The empty cases let arrow keys, Delete, Backspace, End and Enter keep the editor's
        ' normal behaviour. PageUp and PageDown step through records, Insert adds a record when
        ' Add is enabled, and F3 opens a fresh search.
        Select Case e.KeyCode
            Case Keys.Up '38
            Case Keys.Right '39
            Case Keys.Down '40
            Case Keys.Left '37
            Case Keys.Delete '46
            Case Keys.Back '8

            Case Keys.None
                NavigateLastRecord()
                e.Handled = True
            Case Keys.PageUp '33
                NavigatePreviousRecord()
                e.Handled = True
            Case Keys.PageDown '34
                NavigateNextRecord()
                e.Handled = True
            Case Keys.End '35
            Case Keys.Insert '45
                If cmdAdd.Enabled = True Then cmdAdd_Click(sender, e)
                e.Handled = True
            Case Keys.F3 '114
                ' Sets the flag before ShowPopup so that ProcessNewValue ignores entries until
                ' CloseUp clears it.
                blnPopupOpen = True
                lupQCODE.Text = ""
                lupQCODE.ShowPopup()
                e.Handled = True
            Case Keys.Enter

        End Select
    End Sub

    Private Sub cmdMagicFill_Click(sender As Object, e As EventArgs) Handles cmdMagicFill.Click
        ' Runs the same search as leaving the NPI box, but without that handler's checks for a
        ' 10-character NPI and an empty full name.
        Perform_MagicFill()

    End Sub

    Private Sub cmdLayout_Click(sender As Object, e As EventArgs) Handles cmdLayout.Click
    End Sub

    Private Sub frmProvider_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' Escape closes the form; F2 saves, but only while Save is enabled.
        Select Case e.KeyCode
            Case Keys.Escape
                Me.Close()
            Case Keys.F2
                If cmdSave.Enabled = True Then
                    cmdSave_Click(sender, e)
                End If
        End Select
    End Sub

End Class
