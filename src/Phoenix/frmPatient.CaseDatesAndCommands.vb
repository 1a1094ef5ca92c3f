' Handles the case claim-date grid and the patient form's commands: saving and deleting claim
' dates, keyboard shortcuts, patient delete/add/lookup, and case-panel layout. Grid rows are
' written to CLAIM_DATES through cnLocal, and each new row's identity is stored back into its UID
' cell so a later save updates it rather than inserting again. Date picking passes the shared
' gloDate value to frmCalendar and reads it back after the dialog closes. Edits to case fields go
' through EnableCaseSaveButton, which turns the save controls on.
Imports System.Data.SqlClient
Partial Public Class frmPatient
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True only if every non-blank grid row was written. It stops at the first failure and
    ''' does not undo rows it already wrote. A row counts as blank when its colDateType cell is
    ''' empty, but the stored DATE_TYPE value comes from the colDateQualifiers cell.
    ''' </summary>
    Private Function SaveCaseDateChanges() As Boolean
        ' A negative case key is treated as a case that has not been saved yet, so dates have no
        ' CASEUID to attach to.
        If lupCaseQCode.EditValue < 0 Then
            MsgBox("Please save this patient case before attempting to add dates to it!")
            Return False
        End If
        For Each _dr As DataGridViewRow In flxCaseClaimDates.Rows
            If Not Convert.ToString(_dr.Cells(colDateType.Index).Value) = "" Then
                ' A row with a UID already exists in CLAIM_DATES and is updated. A row without one
                ' is inserted in the Else branch.
                If Not Convert.ToString(_dr.Cells(colDateUID.Index).Value) = "" Then
                    Dim sSQL = "UPDATE [CLAIM_DATES] SET [PTID] = @PTID,[CASEUID] = @CASEUID,[DATE_TYPE] = @DATE_TYPE,[DATE_FROM] = @DATE_FROM,[DATE_TO] = @DATE_TO WHERE UID=@UID"
                    Using objCommand As New SqlCommand(sSQL, cnLocal)
                        With objCommand
                            .Parameters.AddWithValue("@PTID", iPtUID)
                            .Parameters.AddWithValue("@CASEUID", lupCaseQCode.EditValue)
                            .Parameters.AddWithValue("@DATE_TYPE", _dr.Cells(colDateQualifiers.Index).Value)
                            ' A From or To cell that IsDate rejects, including an empty one, is
                            ' stored as NULL instead of failing the save.
                            If IsDate(_dr.Cells(colDateFrom.Index).Value) Then
                                .Parameters.AddWithValue("@DATE_FROM", _dr.Cells(colDateFrom.Index).Value)
                            Else
                                .Parameters.AddWithValue("@DATE_FROM", DBNull.Value)
                            End If
                            If IsDate(_dr.Cells(colDateTo.Index).Value) Then
                                .Parameters.AddWithValue("@DATE_TO", _dr.Cells(colDateTo.Index).Value)
                            Else
                                .Parameters.AddWithValue("@DATE_TO", DBNull.Value)
                            End If
                            .Parameters.AddWithValue("@UID", _dr.Cells(colDateUID.Index).Value)
                            Try
                                .ExecuteNonQuery()
                            Catch ex As Exception
                                MsgBox(ex.Message)
                                Return False
                            End Try
                        End With
                    End Using
                Else
                    ' SELECT @@IDENTITY returns the key generated by the INSERT in the same batch,
                    ' and ExecuteScalar reads it.
                    Dim sSQL = "INSERT INTO [CLAIM_DATES] ([PTID],[CASEUID],[DATE_TYPE],[DATE_FROM],[DATE_TO]) VALUES (@PTID,@CASEUID,@DATE_TYPE,@DATE_FROM,@DATE_TO); SELECT @@IDENTITY"
                    Using objCommand As New SqlCommand(sSQL, cnLocal)
                        With objCommand
                            .Parameters.AddWithValue("@PTID", iPtUID)
                            .Parameters.AddWithValue("@CASEUID", lupCaseQCode.EditValue)
                            .Parameters.AddWithValue("@DATE_TYPE", _dr.Cells(colDateQualifiers.Index).Value)
                            If IsDate(_dr.Cells(colDateFrom.Index).Value) Then
                                .Parameters.AddWithValue("@DATE_FROM", _dr.Cells(colDateFrom.Index).Value)
                            Else
                                .Parameters.AddWithValue("@DATE_FROM", DBNull.Value)
                            End If
                            If IsDate(_dr.Cells(colDateTo.Index).Value) Then
                                .Parameters.AddWithValue("@DATE_TO", _dr.Cells(colDateTo.Index).Value)
                            Else
                                .Parameters.AddWithValue("@DATE_TO", DBNull.Value)
                            End If
                            Try
                                Dim _iUID As Integer = -1
                                ' If the batch returns NULL, CInt throws and the Catch below
                                ' reports the error.
                                _iUID = CInt(.ExecuteScalar())
                                If _iUID > -1 Then
                                    ' Storing the new key in the row makes the next save of this
                                    ' grid take the UPDATE path for this row, which prevents
                                    ' duplicate inserts.
                                    _dr.Cells(colDateUID.Index).Value = _iUID
                                Else
                                    MsgBox("Save failed for claim date " & _dr.Cells(colDateType.Index).Value)
                                    Return False
                                End If
                            Catch ex As Exception
                                MsgBox(ex.Message)
                                Return False
                            End Try
                        End With
                    End Using
                End If
            End If
        Next
        Return True
    End Function

    Private Sub flxCaseClaimDates_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles flxCaseClaimDates.CellClick
        ' Clicks on the header row have RowIndex -1 and are ignored.
        If e.RowIndex < 0 Then Exit Sub
        If e.ColumnIndex = colDateFromLookup.Index Then
            If IsDate(Me.flxCaseClaimDates.Rows(e.RowIndex).Cells(colDateFrom.Index).Value) Then
                ' frmCalendar reads gloDate as its starting date and writes the chosen date back
                ' into it. The value must therefore be set before ShowDialog and read after an OK
                ' result.
                gloDate = CDate(Me.flxCaseClaimDates.Rows(e.RowIndex).Cells(colDateFrom.Index).Value)
            Else
                ' When the cell holds no valid date, the calendar starts from the midnight
                ' literal.
                gloDate = #12:00:00 AM#
            End If
            If frmCalendar.ShowDialog() = Windows.Forms.DialogResult.OK Then
                ' The chosen date goes back into the cell as text, for example "03/07/2024".
                ' SaveCaseDateChanges later accepts that text through IsDate.
                Me.flxCaseClaimDates.Rows(e.RowIndex).Cells(colDateFrom.Index).Value = Format(gloDate, "MM/dd/yyyy")
            End If
            Exit Sub
        ElseIf e.ColumnIndex = colDateToLookup.Index Then
            ' The To picker opens only when the To cell is editable. A read-only To cell makes
            ' this click do nothing.
            If Me.flxCaseClaimDates.Rows(e.RowIndex).Cells(colDateTo.Index).ReadOnly = False Then
                If IsDate(Me.flxCaseClaimDates.Rows(e.RowIndex).Cells(colDateTo.Index).Value) Then
                    gloDate = CDate(Me.flxCaseClaimDates.Rows(e.RowIndex).Cells(colDateTo.Index).Value)
                Else
                    gloDate = #12:00:00 AM#
                End If
                If frmCalendar.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    Me.flxCaseClaimDates.Rows(e.RowIndex).Cells(colDateTo.Index).Value = Format(gloDate, "MM/dd/yyyy")
                End If
                Exit Sub
            End If
        ElseIf e.ColumnIndex = colDateDelete.Index Then
            ' Rows with no date type are left alone, which includes the empty new-row line.
            If Not Convert.ToString(Me.flxCaseClaimDates.Rows(e.RowIndex).Cells(colDateType.Index).Value) = "" Then
                ' vbDefaultButton3 makes Cancel the default button, so pressing Enter does not
                ' delete. The prompt names the row by its From date.
                If MsgBox("Are you sure you wish to permanently delete the " & Convert.ToString(Me.flxCaseClaimDates.Rows(e.RowIndex).Cells(colDateFrom.Index).Value) & " date? This will remove this date from ALL BILLINGS where it was used!", vbYesNoCancel + vbDefaultButton3, "Confirm delete") = MsgBoxResult.Yes Then
                    ' Only rows that already have a numeric UID exist in the database. Rows that
                    ' were never saved are only removed from the grid. The batch deletes the date
                    ' and its CLAIM_DATES_XREF links together.
                    If IsNumeric(Me.flxCaseClaimDates.Rows(e.RowIndex).Cells(colDateUID.Index).Value) Then
                        Using objCommand As New SqlCommand("DELETE FROM CLAIM_DATES WHERE UID=@UID;" &
                                                           "DELETE FROM CLAIM_DATES_XREF WHERE DATE_UID=@UID ", modMain.cnLocal)
                            With objCommand
                                .Parameters.AddWithValue("@UID", Me.flxCaseClaimDates.Rows(e.RowIndex).Cells(colDateUID.Index).Value)
                                Try
                                    .ExecuteNonQuery()
                                Catch ex As Exception
                                    MsgBox(ex.Message)
                                End Try
                            End With
                        End Using
                    End If
                    ' This runs after the database step whatever its outcome, so the row leaves
                    ' the grid even if the delete raised an error.
                    Me.flxCaseClaimDates.Rows.RemoveAt(e.RowIndex)
                End If
            End If
        End If
    End Sub

    Private Sub frmPatient_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            ' e.Control is True (-1) when Ctrl is held, so Keys.Down And -1 is still Keys.Down and
            ' the case matches. Without Ctrl the expression is 0, which a Down key never equals.
            ' The same applies to Up.
            Case Keys.Down And e.Control
                clsLayoutGroupNavigator.Navigate(LayoutControlPatients, 1)
            Case Keys.Up And e.Control
                clsLayoutGroupNavigator.Navigate(LayoutControlPatients, -1)
            Case Keys.Escape
                ' Escape closes the form only while cmdSave is disabled. If a lookup dropdown is
                ' open, the form stays open so Escape can close the dropdown instead.
                If Me.cmdSave.Enabled = False Then
                    If Not IsAnyLookupPopupOpen() Then
                        Me.Close()
                    End If
                End If
            Case Keys.F2
                ' F2 runs the same handler as the Save button, but only while saving is enabled.
                If Me.cmdSave.Enabled Then cmdSave_Click(sender, e)
        End Select
    End Sub

    ''' <summary>
    ''' Searches the control tree depth-first starting at the form, and returns True at the first
    ''' open dropdown it finds. It checks phxLookupEdit controls directly, and for grids it checks
    ''' the active in-place LookUpEdit of each GridView.
    ''' </summary>
    Private Function IsAnyLookupPopupOpen(Optional container As Control = Nothing) As Boolean
        If container Is Nothing Then container = Me

        For Each ctrl As Control In container.Controls
            Dim rilue = TryCast(ctrl, phxLookupEdit)
            If rilue IsNot Nothing AndAlso rilue.IsPopupOpen Then
                Return True
            End If

            Dim grid = TryCast(ctrl, DevExpress.XtraGrid.GridControl)
            If grid IsNot Nothing Then
                For Each view As DevExpress.XtraGrid.Views.Base.BaseView In grid.Views
                    Dim gv = TryCast(view, DevExpress.XtraGrid.Views.Grid.GridView)
                    If gv IsNot Nothing AndAlso gv.ActiveEditor IsNot Nothing Then
                        Dim riluee = TryCast(gv.ActiveEditor, DevExpress.XtraEditors.LookUpEdit)
                        If riluee IsNot Nothing AndAlso riluee.IsPopupOpen Then
                            Return True
                        End If
                    End If
                Next
            End If

            ' The recursion reaches controls nested inside containers such as layout groups and
            ' panels.
            If ctrl.Controls.Count > 0 Then
                If IsAnyLookupPopupOpen(ctrl) Then Return True
            End If
        Next
        Return False
    End Function

    Private Sub cmdDelete_Click(sender As Object, e As EventArgs) Handles cmdDelete.Click
        ' i holds the reference count. It is reused for the billing check, and if a count query
        ' fails it keeps its previous value (0 for the first query).
        Dim i As Integer = 0
        If iPtUID < 0 Then Exit Sub
        ' A patient referenced by any appointment or billing cannot be deleted. The two counts are
        ' checked before the user is asked to confirm.
        Using cmd2 As New SqlCommand("SELECT COUNT(1) FROM APPOINTMENTS WHERE PTID=@UID", cnLocal)
            cmd2.Parameters.AddWithValue("@UID", iPtUID)
            Try
                Using dr2 As SqlDataReader = cmd2.ExecuteReader()
                    If dr2.HasRows Then
                        While dr2.Read
                            i = dr2.Item(0)
                        End While
                    End If
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Using
        If i > 0 Then
            MsgBox("This patient has been referenced in " & i & " appointments, and thus cannot be deleted. You can make this patient inactive, but to maintain referential integrity we cannot delete them!")
            Exit Sub
        End If
        Using cmd2 As New SqlCommand("SELECT COUNT(1) FROM BILLING_HEADER WHERE PTID=@UID", cnLocal)
            cmd2.Parameters.AddWithValue("@UID", iPtUID)
            Try
                Using dr2 As SqlDataReader = cmd2.ExecuteReader()
                    If dr2.HasRows Then
                        While dr2.Read
                            i = dr2.Item(0)
                        End While
                    End If
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Using
        If i > 0 Then
            MsgBox("This patient has been referenced in " & i & " billings, and thus cannot be deleted. You can make this patient inactive, but to maintain referential integrity we cannot delete them!")
            Exit Sub
        End If
        Dim iResult As Integer
        iResult = MsgBox("Are you sure you wish to delete this patient: " & Me.txtQCode.Text & "?", vbYesNoCancel, "Confirm Delete")
        If iResult = vbYes Then
            ' The audit entry is written before any delete runs, so it is recorded even if a later
            ' delete fails.
            AuditTrail("PATIENT", "E", "PATIENT", iPtUID, "DELETED PATIENT" & Me.txtLastName.Text & ", " & Me.txtFirstName.Text, "", "", "")
            ' Cases and the patient row are deleted in one batch. Each later step catches only
            ' SqlException, reports it, and continues with the next step.
            Using objCommand As New SqlCommand("DELETE FROM PATIENT_CASE WHERE PTID=@PTID;
DELETE FROM PATIENT WHERE UID=@UID", cnLocal)
                With objCommand
                    .Parameters.AddWithValue("@PTID", iPtUID)
                    .Parameters.AddWithValue("@UID", iPtUID)
                    Try
                        .ExecuteNonQuery()
                    Catch ex As SqlException
                        MsgBox(ex.Message)
                    End Try
                End With
            End Using
            ' Eligibility details go first because they are selected through their ELIGIBILITY
            ' headers. Those headers must still exist when this subquery runs.
            Using objCommand As New SqlCommand("DELETE FROM ELIGIBILITY_DETAILS WHERE HEADER_UID IN (SELECT UID FROM ELIGIBILITY WHERE PTID=@PTID);", cnLocal)
                With objCommand
                    .Parameters.AddWithValue("@PTID", iPtUID)
                    Try
                        .ExecuteNonQuery()
                    Catch ex As SqlException
                        MsgBox(ex.Message)
                    End Try
                End With
            End Using
            Using objCommand As New SqlCommand("DELETE FROM ELIGIBILITY WHERE PTID=@PTID;", cnLocal)
                With objCommand
                    .Parameters.AddWithValue("@PTID", iPtUID)
                    Try
                        .ExecuteNonQuery()
                    Catch ex As SqlException
                        MsgBox(ex.Message)
                    End Try
                End With
            End Using
            Using objCommand As New SqlCommand("DELETE FROM PATIENT_NOTES WHERE PTID=@PTID;", cnLocal)
                With objCommand
                    .Parameters.AddWithValue("@PTID", iPtUID)
                    Try
                        .ExecuteNonQuery()
                    Catch ex As SqlException
                        MsgBox(ex.Message)
                    End Try
                End With
            End Using
            ' Delete followed by AcceptChanges removes the row from tblPatient immediately instead
            ' of leaving it marked as deleted. Afterwards the form moves to the previous row, or
            ' to the next row when the deleted row was the first.
            tblPatient.Rows(iCurrentRow).Delete()
            tblPatient.AcceptChanges()
            If iCurrentRow > 0 Then
                cmdPrevious_Click(sender, e)
            Else
                cmdNext_Click(sender, e)
            End If
        End If
    End Sub

    Private Sub cmdAdd_Click(sender As Object, e As EventArgs) Handles cmdAdd.Click
        ' If there are unsaved edits, Yes saves them first and No discards them. Cancel aborts the
        ' add, and so does a save that leaves cmdSave enabled, because that means the save did not
        ' complete.
        If Me.cmdSave.Enabled Then
            Dim iResult = MsgBox("You have made changes to this record. Would you like to save first?", vbYesNoCancel, "Save changes?")
            If iResult = vbYes Then
                SaveFields()
                If Me.cmdSave.Enabled Then Exit Sub
            ElseIf iResult = vbCancel Then
                Exit Sub
            End If
        End If
        ' Clearing every field puts the form into new-patient mode, and focus moves to the first
        ' name field the user types.
        ClearFields("ALL")
        txtLastName.Focus()
    End Sub

    Private Sub cmdLookup_Click(sender As Object, e As EventArgs) Handles cmdLookup.Click
        Dim drFound As DataRow
        ' Style 101 formats DOB as mm/dd/yyyy in the lookup list. QCODE is the column whose value
        ' the lookup returns in gloLookupResult.
        frmLookup2.InitializeValues("SELECT [QCODE],[LNAME],[FNAME],[MIDDLE],[NICKNAME],[SALUTATION],[ADDRESS],[ADDRESS2],[CITY],[STATE],[ZIP],Convert(nvarchar, [DOB], 101) as DOB FROM [PATIENT] ORDER BY QCODE", Me, "QCODE", "Please Select a Patient", "")
        If frmLookup2.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' Rows.Find searches tblPatient's primary key, so the trimmed QCODE must match that
            ' key. If no row matches, the current record stays as it is.
            drFound = tblPatient.Rows.Find(gloLookupResult.Trim)
            If Not IsNothing(drFound) Then
                iCurrentRow = tblPatient.Rows.IndexOf(drFound)
                FillFields()
            End If
        End If
    End Sub

    Private Sub mnuCustomizeLayout_Click(sender As Object, e As EventArgs) Handles mnuCustomizeLayout.Click
        ' Opens the layout editor, where users can hide and rearrange items of the patient layout.
        Me.LayoutControlPatients.ShowCustomizationForm()
    End Sub

#Region "Combo Box Formatters"
    ''' <summary>
    ''' Puts the insurer's QCODE in front of the displayed text. For example, "Blue Plan" with QCODE
    ''' "BP" is shown as "BP: Blue Plan". If the edit value has no matching data-source row, the
    ''' text is left unchanged.
    ''' </summary>
    Private Sub lupCasePrimaryInsurance_FormatEditValue(sender As Object, e As DevExpress.XtraEditors.Controls.ConvertEditValueEventArgs)
        Dim rilue As DevExpress.XtraEditors.LookUpEdit = DirectCast(sender, DevExpress.XtraEditors.LookUpEdit)
        Dim dr As DataRowView = CType(rilue.Properties.GetDataSourceRowByKeyValue(rilue.EditValue), DataRowView)
        If dr IsNot Nothing AndAlso Not IsDBNull(dr) Then
            e.Value = dr.Item("QCODE").ToString & ": " & e.Value
        End If
    End Sub
#End Region

    Private Sub cboAccordionShow_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboAccordionShow.SelectedIndexChanged
        ' Changing the accordion filter rebuilds the navigation bar.
        FillNavBar()
    End Sub

    Private Sub cboCaseResponsibleParty_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboCaseResponsibleParty.SelectedIndexChanged
        ' Indexes 1 to 4 each restore exactly one responsible-party item into
        ' lcgCaseResponsibleParty and hide the other three. Any other index, including -1 for no
        ' selection, hides all four.
        Select Case Me.cboCaseResponsibleParty.SelectedIndex
            Case 4 'Employer
                Me.lciRPEmployer.RestoreFromCustomization(lcgCaseResponsibleParty)
                Me.lciRPAttorney.HideToCustomization()
                Me.lciRPGuarantor.HideToCustomization()
                Me.lciRPPatient.HideToCustomization()
            Case 3 'Attorney
                Me.lciRPEmployer.HideToCustomization()
                Me.lciRPAttorney.RestoreFromCustomization(lcgCaseResponsibleParty)
                Me.lciRPGuarantor.HideToCustomization()
                Me.lciRPPatient.HideToCustomization()
            Case 2 'Guarantor
                Me.lciRPEmployer.HideToCustomization()
                Me.lciRPAttorney.HideToCustomization()
                Me.lciRPGuarantor.RestoreFromCustomization(lcgCaseResponsibleParty)
                Me.lciRPPatient.HideToCustomization()
            Case 1 'Patient
                Me.lciRPEmployer.HideToCustomization()
                Me.lciRPAttorney.HideToCustomization()
                Me.lciRPGuarantor.HideToCustomization()
                Me.lciRPPatient.RestoreFromCustomization(lcgCaseResponsibleParty)
            Case Else
                Me.lciRPEmployer.HideToCustomization()
                Me.lciRPAttorney.HideToCustomization()
                Me.lciRPGuarantor.HideToCustomization()
                Me.lciRPPatient.HideToCustomization()
        End Select
    End Sub

    ''' <summary>
    ''' The save controls are only touched once the case group has at least four header buttons. The
    ''' fourth button (index 3) is enabled, and cmdSave follows blnCanSave, so a user who is not
    ''' allowed to save still sees it disabled.
    ''' </summary>
    Private Sub EnableCaseSaveButton()
        If Me.lcgCase.CustomHeaderButtons.Count > 3 Then
            Me.lcgCase.CustomHeaderButtons(3).Properties.Enabled = True
            Me.cmdSave.Enabled = blnCanSave
        End If
    End Sub

    Private Sub lupCasePCP_EditValueChanged(sender As Object, e As EventArgs) Handles lupCasePCP.EditValueChanged
        ' Each case-field change handler below routes here, so any edit to the case makes the case
        ' saveable.
        EnableCaseSaveButton()
    End Sub

    Private Sub txtCaseDescription_EditValueChanged(sender As Object, e As EventArgs) Handles txtCaseDescription.EditValueChanged
        EnableCaseSaveButton()
    End Sub

    Private Sub txtCaseCoPay_EditValueChanged(sender As Object, e As EventArgs) Handles txtCaseCoPay.EditValueChanged
        EnableCaseSaveButton()
    End Sub

    Private Sub txtCaseChiefComplaint_EditValueChanged(sender As Object, e As EventArgs) Handles txtCaseChiefComplaint.EditValueChanged
        EnableCaseSaveButton()
    End Sub

    Private Sub dtpCaseInitialDate_EditValueChanged(sender As Object, e As EventArgs) Handles dtpCaseInitialDate.EditValueChanged
        EnableCaseSaveButton()
    End Sub

    Private Sub txtCaseCause_EditValueChanged(sender As Object, e As EventArgs) Handles txtCaseCause.EditValueChanged
        EnableCaseSaveButton()
    End Sub

    Private Sub txtCaseExternalID_EditValueChanged(sender As Object, e As EventArgs) Handles txtCaseExternalID.EditValueChanged
        EnableCaseSaveButton()
    End Sub

    Private Sub txtGuardian_EditValueChanged(sender As Object, e As EventArgs) Handles txtGuardian.EditValueChanged
        EnableCaseSaveButton()
    End Sub

    Private Sub lupRPPatient_EditValueChanged(sender As Object, e As EventArgs) Handles lupRPPatient.EditValueChanged
        EnableCaseSaveButton()
    End Sub

    Private Sub lupRPGuarantor_EditValueChanged(sender As Object, e As EventArgs) Handles lupRPGuarantor.EditValueChanged
        EnableCaseSaveButton()
    End Sub

    Private Sub lupRPAttorney_EditValueChanged(sender As Object, e As EventArgs) Handles lupRPAttorney.EditValueChanged
        ' Changing the attorney responsible party also makes the case saveable.
        EnableCaseSaveButton()
    End Sub
End Class
