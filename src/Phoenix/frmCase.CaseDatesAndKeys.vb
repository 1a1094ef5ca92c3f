' Runs the case form's layout toggles, claim-date grid, keyboard shortcuts and change tracking.
' The subscriber and responsible-party combo handlers hide or restore layout items so only the
' picker that fits the current selection is visible. Claim dates are edited in the
' flxCaseClaimDates grid: the calendar lookup columns fill in dates, the Delete column or the
' first header button removes rows, and the second header button calls SaveCaseDateChanges to
' insert or update them. The Enabled state of cmdSave serves as the unsaved-changes flag: each
' edit handler sets it from blnCanSave, and Escape, F2 and cmdAdd_Click read it to decide whether
' to close, save or prompt.
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors.DXErrorProvider
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraBars.Docking2010
Partial Public Class frmCase
    Inherits System.Windows.Forms.Form

    '////here we are assuming that we have two dates, the BEGIN/EFFECTIVE DATE and the END DATE
    '    these will correspond with case bg/end,ana/rhab bg/end, etc...

    Private Sub cboCaseSecSubscriberIs_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboCaseSecondarySubscriberIs.SelectedIndexChanged

        ' Index 0 (or -1 when nothing is selected) counts as no secondary subscriber, so the Is,
        ' Patient and Guarantor items are all hidden. Only a real relationship choice brings them
        ' back.
        If cboCaseSecondarySubscriberRelationship.SelectedIndex < 1 Then
            lciCaseSecSubscriberIs.HideToCustomization()
            lciCaseSecSubscriberPatient.HideToCustomization()
            lciCaseSecSubscriberGuarantor.HideToCustomization()
        Else
            ' Restores the Is item directly beneath the relationship item. For example, choosing
            ' "Is" index 0 shows the patient picker under it and hides the guarantor picker, and
            ' any other index does the reverse.
            lciCaseSecSubscriberIs.RestoreFromCustomization(lciCaseSecSubscriberRelationship, DevExpress.XtraLayout.Utils.InsertType.Bottom)
            If cboCaseSecondarySubscriberIs.SelectedIndex = 0 Then
                lciCaseSecSubscriberPatient.RestoreFromCustomization(lciCaseSecSubscriberIs, DevExpress.XtraLayout.Utils.InsertType.Bottom)
                lciCaseSecSubscriberGuarantor.HideToCustomization()
            Else  'Guarantor
                lciCaseSecSubscriberPatient.HideToCustomization()
                lciCaseSecSubscriberGuarantor.RestoreFromCustomization(lciCaseSecSubscriberIs, DevExpress.XtraLayout.Utils.InsertType.Bottom)
            End If
        End If
        ' Marks the form dirty, subject to blnCanSave, so changing the subscriber choice counts as
        ' an unsaved edit.
        cmdSave.Enabled = blnCanSave
    End Sub

    ''' <summary>
    ''' The tertiary relationship and Is combos both run this same logic. Whichever combo changes,
    ''' the Is, Patient and Guarantor items end up matching both current selections.
    ''' </summary>
    Private Sub cboCaseTerSubscriberRelationship_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboCaseTertiarySubscriberRelationship.SelectedIndexChanged

        ' Index below 1 means no tertiary relationship, so all three dependent items are hidden
        ' regardless of the Is combo.
        If cboCaseTertiarySubscriberRelationship.SelectedIndex < 1 Then
            lciCaseTerSubscriberIs.HideToCustomization()
            lciCaseTerSubscriberPatient.HideToCustomization()
            lciCaseTerSubscriberGuarantor.HideToCustomization()
        Else
            lciCaseTerSubscriberIs.RestoreFromCustomization(lciCaseTerSubscriberRelationship, DevExpress.XtraLayout.Utils.InsertType.Bottom)
            If cboCaseTertiarySubscriberIs.SelectedIndex = 0 Then
                lciCaseTerSubscriberPatient.RestoreFromCustomization(lciCaseTerSubscriberIs, DevExpress.XtraLayout.Utils.InsertType.Bottom)
                lciCaseTerSubscriberGuarantor.HideToCustomization()
            Else  'Guarantor
                lciCaseTerSubscriberPatient.HideToCustomization()
                lciCaseTerSubscriberGuarantor.RestoreFromCustomization(lciCaseTerSubscriberIs, DevExpress.XtraLayout.Utils.InsertType.Bottom)
            End If
        End If
        cmdSave.Enabled = blnCanSave

    End Sub

    ''' <summary>
    ''' Same body as the tertiary relationship handler. It re-evaluates the whole group when the Is
    ''' combo changes, so the patient or guarantor picker follows the new choice.
    ''' </summary>
    Private Sub cboCaseTerSubscriberIs_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboCaseTertiarySubscriberIs.SelectedIndexChanged

        If cboCaseTertiarySubscriberRelationship.SelectedIndex < 1 Then
            lciCaseTerSubscriberIs.HideToCustomization()
            lciCaseTerSubscriberPatient.HideToCustomization()
            lciCaseTerSubscriberGuarantor.HideToCustomization()
        Else
            lciCaseTerSubscriberIs.RestoreFromCustomization(lciCaseTerSubscriberRelationship, DevExpress.XtraLayout.Utils.InsertType.Bottom)
            If cboCaseTertiarySubscriberIs.SelectedIndex = 0 Then
                lciCaseTerSubscriberPatient.RestoreFromCustomization(lciCaseTerSubscriberIs, DevExpress.XtraLayout.Utils.InsertType.Bottom)
                lciCaseTerSubscriberGuarantor.HideToCustomization()
            Else  'Guarantor
                lciCaseTerSubscriberPatient.HideToCustomization()
                lciCaseTerSubscriberGuarantor.RestoreFromCustomization(lciCaseTerSubscriberIs, DevExpress.XtraLayout.Utils.InsertType.Bottom)
            End If
        End If
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub txtCaseBillingCategoryCode_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtCaseBillingCategoryCode.ButtonClick
        ' Opens the shared lookup dialog over the BILLINGCAT picklist. The dialog returns the
        ' chosen QCODE through the global gloLookupResult.
        frmLookup2.InitializeValues("SELECT [QCODE],[DESCRIPTION] FROM [PICKLISTS] WHERE PICKLIST = 'BILLINGCAT' ORDER BY QCODE", Me, "QCODE", "Please Select a Default Billing Category Code", "")
        ' The text box changes only when the dialog returns OK. A cancelled lookup leaves the
        ' existing code untouched.
        If frmLookup2.ShowDialog() = Windows.Forms.DialogResult.OK Then
            txtCaseBillingCategoryCode.Text = gloLookupResult
        End If
    End Sub

    ''' <summary>
    ''' Header button 0 deletes the selected claim date and header button 1 saves all grid rows.
    ''' Button 1 is disabled after either action succeeds, until another edit enables it again.
    ''' </summary>
    Private Sub lcgCaseDates_CustomButtonClick(sender As Object, e As BaseButtonEventArgs)

        If e.Button Is lcgCaseDates.CustomHeaderButtons.Item(0) Then
            If flxCaseClaimDates.SelectedRows.Count > 0 Then
                ' OkCancel (1) combined with AbortRetryIgnore (2) gives the Yes/No/Cancel button
                ' set, and DefaultButton3 makes Cancel the default. The deletion goes ahead only
                ' when Yes is clicked.
                If MsgBox("Are you sure you would like to permanently remove " &
                          "the date for " & flxCaseClaimDates.SelectedRows.Item(0).Cells(colDateType.Index).Value & "?",
                          MsgBoxStyle.DefaultButton3 Or MsgBoxStyle.OkCancel Or MsgBoxStyle.AbortRetryIgnore,
                          "Confirm Delete Date") = MsgBoxResult.Yes Then

                    ' A blank UID means the row was never saved. Only the grid row is removed in
                    ' that case, and no SQL runs.
                    If Convert.ToString(flxCaseClaimDates.SelectedRows.Item(0).Cells(colDateUID.Index).Value) <> "" Then
                        Using cmd As New SqlCommand("DELETE FROM CLAIM_DATES WHERE UID=@UID;DELETE FROM CLAIM_DATES_XREF WHERE DATE_UID=@UID ", cnLocal)
                            cmd.Parameters.AddWithValue("@UID", flxCaseClaimDates.SelectedRows.Item(0).Cells(colDateUID.Index).Value)
                            Try
                                cmd.ExecuteNonQuery()
                            Catch ex As Exception
                                MsgBox(ex.Message)
                                ' On a database error the method returns before the grid row is
                                ' removed, so the grid still matches the table.
                                Exit Sub
                            End Try
                        End Using
                    End If
                    ' Like the Delete column below, this path removes the CLAIM_DATES row and its
                    ' CLAIM_DATES_XREF rows.
                    flxCaseClaimDates.Rows.RemoveAt(flxCaseClaimDates.SelectedRows.Item(0).Index)
                    ' Guards the Item(1) access in case the group has only one header button.
                    If lcgCaseDates.CustomHeaderButtons.Count > 1 Then
                        lcgCaseDates.CustomHeaderButtons.Item(1).Properties.Enabled = False
                    End If
                End If
            End If
        ElseIf e.Button Is lcgCaseDates.CustomHeaderButtons.Item(1) Then
            ' Button 1 is disabled only when every row saved. After a failure it stays enabled so
            ' the user can retry.
            If SaveCaseDateChanges() Then
                If lcgCaseDates.CustomHeaderButtons.Count > 1 Then
                    lcgCaseDates.CustomHeaderButtons.Item(1).Properties.Enabled = False
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Writes every grid row that has a date type to CLAIM_DATES. A row with a UID is updated, and
    ''' a row without one is inserted. Returns False on the first failure or when the case itself
    ''' has no UID yet. Rows processed before a failure are already written and are not rolled back.
    ''' </summary>
    Private Function SaveCaseDateChanges() As Boolean
        ' A negative iUID means the case has not been saved, so there is no CASEUID to attach
        ' dates to.
        If iUID < 0 Then
            MsgBox("Please save this patient case before attempting to add dates to it!")
            Return False
        End If

        For Each row As DataGridViewRow In flxCaseClaimDates.Rows
            Dim sSQL As String
            'we only want to save rows where the date type is filled in...
            If Convert.ToString(row.Cells(colDateType.Index).Value) = "" Then Continue For

            ' The UID cell decides between UPDATE and INSERT. For example, a row with UID 57
            ' updates CLAIM_DATES row 57, while a row with an empty UID is inserted.
            If Convert.ToString(row.Cells(colDateUID.Index).Value) <> "" Then
                'if we have a date UID, we are editing an existing date...
                sSQL = "UPDATE [CLAIM_DATES] SET [PTID] = @PTID," &
                    "[CASEUID] = @CASEUID," &
                    "[DATE_TYPE] = @DATE_TYPE," &
                    "[DATE_FROM] = @DATE_FROM," &
                    "[DATE_TO] = @DATE_TO" &
                    " WHERE UID=@UID"
                Using cmd As New SqlCommand(sSQL, cnLocal)      'do our best to avoid injection attacks.....
                    cmd.Parameters.AddWithValue("@PTID", iPTID)
                    cmd.Parameters.AddWithValue("@CASEUID", iUID)
                    ' The saved DATE_TYPE comes from the qualifiers column, even though the skip
                    ' test above reads the date-type column.
                    cmd.Parameters.AddWithValue("@DATE_TYPE", row.Cells(colDateQualifiers.Index).Value)
                    ' Any cell value that IsDate rejects, including blanks, is stored as NULL
                    ' instead of failing the save.
                    If IsDate(row.Cells(colDateFrom.Index).Value) Then
                        cmd.Parameters.AddWithValue("@DATE_FROM", row.Cells(colDateFrom.Index).Value)
                    Else
                        cmd.Parameters.AddWithValue("@DATE_FROM", DBNull.Value)
                    End If
                    If IsDate(row.Cells(colDateTo.Index).Value) Then
                        cmd.Parameters.AddWithValue("@DATE_TO", row.Cells(colDateTo.Index).Value)
                    Else
                        cmd.Parameters.AddWithValue("@DATE_TO", DBNull.Value)
                    End If
                    cmd.Parameters.AddWithValue("@UID", row.Cells(colDateUID.Index).Value)
                    Try
                        cmd.ExecuteNonQuery()
                    Catch ex As Exception
                        MsgBox(ex.Message)
                        Return False
                    End Try
                End Using
            Else
                'no date UID, this is a new claim date
                sSQL = "INSERT INTO [CLAIM_DATES] ([PTID],[CASEUID],[DATE_TYPE],[DATE_FROM],[DATE_TO])" &
                " VALUES (@PTID,@CASEUID,@DATE_TYPE,@DATE_FROM,@DATE_TO); SELECT @@IDENTITY"
                Using cmd As New SqlCommand(sSQL, cnLocal)
                    cmd.Parameters.AddWithValue("@PTID", iPTID)
                    cmd.Parameters.AddWithValue("@CASEUID", iUID)
                    cmd.Parameters.AddWithValue("@DATE_TYPE", row.Cells(colDateQualifiers.Index).Value)
                    If IsDate(row.Cells(colDateFrom.Index).Value) Then
                        cmd.Parameters.AddWithValue("@DATE_FROM", row.Cells(colDateFrom.Index).Value)
                    Else
                        cmd.Parameters.AddWithValue("@DATE_FROM", DBNull.Value)
                    End If
                    If IsDate(row.Cells(colDateTo.Index).Value) Then
                        cmd.Parameters.AddWithValue("@DATE_TO", row.Cells(colDateTo.Index).Value)
                    Else
                        cmd.Parameters.AddWithValue("@DATE_TO", DBNull.Value)
                    End If

                    Try
                        Dim iDateUID As Integer = -1
                        ' Any exception from the insert or from the CInt conversion reaches the
                        ' Catch below, which shows the message and returns False.
                        iDateUID = CInt(cmd.ExecuteScalar)
                        If iDateUID > -1 Then
                            ' Writing the new UID back into the grid means the next save updates
                            ' this row instead of inserting a duplicate.
                            row.Cells(colDateUID.Index).Value = iDateUID
                        Else
                            MsgBox("Save failed for claim date " & row.Cells(colDateType.Index).Value)
                            Return False
                        End If
                    Catch ex As Exception
                        MsgBox(ex.Message)
                        Return False
                    End Try
                End Using
            End If
        Next

        Return True
    End Function

    ''' <summary>
    ''' Handles the grid's button-like columns: the two calendar lookups and Delete. Clicks on any
    ''' other column get the grid's default behaviour.
    ''' </summary>
    Private Sub flxCaseClaimDates_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles flxCaseClaimDates.CellClick
        Dim res As DialogResult
        ' A RowIndex of -1 is a header click, which has no row to act on.
        If e.RowIndex < 0 Then Exit Sub
        If e.ColumnIndex = colDateFromLookup.Index Then
            'lok up the date here...
            If IsDate(flxCaseClaimDates.Rows(e.RowIndex).Cells(colDateFrom.Index).Value) Then
                ' Seeds the calendar with the current From date, or Nothing when the cell does not
                ' hold a valid date. The calendar reads and writes the global gloDate.
                gloDate = CDate(flxCaseClaimDates.Rows(e.RowIndex).Cells(colDateFrom.Index).Value)
            Else
                gloDate = Nothing
            End If
            res = frmCalendar.ShowDialog()
            If res = DialogResult.OK Then
                ' The chosen date is written back as an MM/dd/yyyy string, not a Date value.
                ' SaveCaseDateChanges later checks it with IsDate.
                flxCaseClaimDates.Rows(e.RowIndex).Cells(colDateFrom.Index).Value = Format(gloDate, "MM/dd/yyyy")
            End If
        ElseIf e.ColumnIndex = colDateToLookup.Index Then
            'lok up the date here...if it's editable then allow it to be looked up...
            If Not flxCaseClaimDates.Rows(e.RowIndex).Cells(colDateTo.Index).ReadOnly Then
                If IsDate(flxCaseClaimDates.Rows(e.RowIndex).Cells(colDateTo.Index).Value) Then
                    gloDate = CDate(flxCaseClaimDates.Rows(e.RowIndex).Cells(colDateTo.Index).Value)
                Else
                    gloDate = Nothing
                End If
                res = frmCalendar.ShowDialog()
                If res = DialogResult.OK Then
                    flxCaseClaimDates.Rows(e.RowIndex).Cells(colDateTo.Index).Value = Format(gloDate, "MM/dd/yyyy")
                End If
            End If

        ElseIf e.ColumnIndex = colDateDelete.Index Then
            ' Rows without a date type are treated as blank and cannot be deleted from this
            ' column.
            If Convert.ToString(flxCaseClaimDates.Rows(e.RowIndex).Cells(colDateType.Index).Value) <> "" Then
                ' The prompt uses the same Yes/No/Cancel button set with Cancel as default, so
                ' only Yes deletes. It names the From date value instead of the date type.
                If MsgBox("Are you sure you wish to permanently delete the " &
                              Convert.ToString(flxCaseClaimDates.Rows(e.RowIndex).Cells(colDateFrom.Index).Value) & " date? This will remove this date from ALL BILLINGS where it was used!",
                              MsgBoxStyle.DefaultButton3 Or MsgBoxStyle.OkCancel Or MsgBoxStyle.AbortRetryIgnore,
                              "Confirm delete") = MsgBoxResult.Yes Then
                    ' Here the UID must be numeric before the database delete runs. Unsaved rows
                    ' are only removed from the grid.
                    If IsNumeric(flxCaseClaimDates.Rows(e.RowIndex).Cells(colDateUID.Index).Value) Then
                        Using cmd As New SqlCommand("DELETE FROM CLAIM_DATES WHERE UID=@UID;DELETE FROM CLAIM_DATES_XREF WHERE DATE_UID=@UID ", cnLocal)
                            cmd.Parameters.AddWithValue("@UID", flxCaseClaimDates.Rows(e.RowIndex).Cells(colDateUID.Index).Value)
                            Try
                                cmd.ExecuteNonQuery()
                            Catch ex As Exception
                                MsgBox(ex.Message)
                                Exit Sub
                            End Try
                        End Using
                    End If
                    flxCaseClaimDates.Rows.RemoveAt(e.RowIndex)
                End If
            End If

        Else
            'just let the default behavior take place here....
        End If

    End Sub

    ''' <summary>
    ''' Escape closes the form only when there are no unsaved changes and no lookup dropdown is
    ''' open. An open dropdown therefore handles Escape by closing itself, not the whole form.
    ''' </summary>
    Private Sub frmCase_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case e.Control And Keys.Down
                clsLayoutGroupNavigator.Navigate(LayoutControlCase, 1)
            Case e.Control And Keys.Up
                clsLayoutGroupNavigator.Navigate(LayoutControlCase, -1)
            Case Keys.Escape
                If Not cmdSave.Enabled Then
                    If Not IsAnyLookupPopupOpen() Then
                        Me.Close()
                    End If
                End If
            Case Keys.F2
                ' F2 saves through the same handler as the Save button, and only when there is
                ' something to save.
                If cmdSave.Enabled Then
                    cmdSave_Click(sender, e)
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Walks the control tree depth-first from the form, or from a given container, and returns
    ''' True at the first open dropdown it finds. It checks phxLookupEdit controls and any
    ''' LookUpEdit that is the active in-place editor of a grid view.
    ''' </summary>
    Private Function IsAnyLookupPopupOpen(Optional ByVal container As Control = Nothing) As Boolean
        If container Is Nothing Then container = Me

        For Each ctrl As Control In container.Controls
            Dim lookupEdit = TryCast(ctrl, phxLookupEdit)
            If lookupEdit IsNot Nothing AndAlso lookupEdit.IsPopupOpen Then
                Return True
            End If

            Dim gridControl = TryCast(ctrl, DevExpress.XtraGrid.GridControl)
            If gridControl IsNot Nothing Then
                ' Check each view (typically just one GridView)
                For Each view As DevExpress.XtraGrid.Views.Base.BaseView In gridControl.Views
                    Dim gridView = TryCast(view, DevExpress.XtraGrid.Views.Grid.GridView)
                    ' A grid's lookup dropdown exists only while a cell editor is active, so views
                    ' with no ActiveEditor are skipped.
                    If gridView IsNot Nothing AndAlso gridView.ActiveEditor IsNot Nothing Then
                        Dim luEdit = TryCast(gridView.ActiveEditor, DevExpress.XtraEditors.LookUpEdit)
                        If luEdit IsNot Nothing AndAlso luEdit.IsPopupOpen Then
                            Return True
                        End If
                    End If
                Next
            End If

            ' Recursively check child controls (e.g. nested panels/groups)
            If ctrl.Controls.Count > 0 Then
                If IsAnyLookupPopupOpen(ctrl) Then
                    Return True
                End If
            End If
        Next

        Return False
    End Function

    ''' <summary>
    ''' Before clearing for a new case, offers to save pending changes. Yes saves first, No discards
    ''' them, and Cancel keeps the current record.
    ''' </summary>
    Private Sub cmdAdd_Click(sender As Object, e As EventArgs)
        If cmdSave.Enabled Then
            'we have changes that need to be saved
            Select Case MsgBox("You have made changes to this record. " & "Would you like to save first?", MsgBoxStyle.YesNoCancel, "Save changes?")
                Case MsgBoxResult.Yes
                    SaveFields()
                    ' If the save button is still enabled after SaveFields, the save did not clear
                    ' the dirty state. The record is kept instead of being cleared.
                    If cmdSave.Enabled Then
                        Exit Sub
                    End If
                Case MsgBoxResult.Cancel
                    Exit Sub
            End Select
        End If

        ' Reached after a successful save, after No, or when nothing was pending. Focus moves to
        ' the description so a new case can be typed straight away.
        ClearFields()
        txtCaseDescription.Focus()
    End Sub

    Private Sub mnuCustomizeLayout_Click(sender As Object, e As EventArgs)
        LayoutControlCase.ShowCustomizationForm()
    End Sub

    Private Sub cboCaseResponsibleParty_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboCaseResponsibleParty.SelectedIndexChanged
        ' Index 1 shows the patient picker, 2 the guarantor, 3 the attorney and 4 the employer,
        ' each restored into lcgAssociations while the other three are hidden. Index 0 or -1 hides
        ' all four.
        Select Case cboCaseResponsibleParty.SelectedIndex
            Case 4
                lciRPEmployer.RestoreFromCustomization(lcgAssociations)
                lciRPAttorney.HideToCustomization()
                lciRPGuarantor.HideToCustomization()
                lciRPPatient.HideToCustomization()
            Case 3
                lciRPEmployer.HideToCustomization()
                lciRPAttorney.RestoreFromCustomization(lcgAssociations)
                lciRPGuarantor.HideToCustomization()
                lciRPPatient.HideToCustomization()
            Case 2
                lciRPEmployer.HideToCustomization()
                lciRPAttorney.HideToCustomization()
                lciRPGuarantor.RestoreFromCustomization(lcgAssociations)
                lciRPPatient.HideToCustomization()
            Case 1
                lciRPEmployer.HideToCustomization()
                lciRPAttorney.HideToCustomization()
                lciRPGuarantor.HideToCustomization()
                lciRPPatient.RestoreFromCustomization(lcgAssociations)
            Case Else
                lciRPEmployer.HideToCustomization()
                lciRPAttorney.HideToCustomization()
                lciRPGuarantor.HideToCustomization()
                lciRPPatient.HideToCustomization()
        End Select
    End Sub

    Private Sub lupCasePCP_EditValueChanged(sender As Object, e As EventArgs) Handles lupCasePCP.EditValueChanged
        ' Each field handler below sets the dirty flag the same way. Save is enabled on any edit
        ' only when blnCanSave allows it.
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub txtCaseDescription_EditValueChanged(sender As Object, e As EventArgs) Handles txtCaseDescription.EditValueChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub txtCaseCoPay_EditValueChanged(sender As Object, e As EventArgs) Handles txtCaseCoPay.EditValueChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub txtCaseChiefComplaint_EditValueChanged(sender As Object, e As EventArgs) Handles txtCaseChiefComplaint.EditValueChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub dtpCaseInitialDate_EditValueChanged(sender As Object, e As EventArgs) Handles dtpCaseInitialDate.EditValueChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub txtCaseCause_EditValueChanged(sender As Object, e As EventArgs) Handles txtCaseCause.EditValueChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub txtCaseExternalID_EditValueChanged(sender As Object, e As EventArgs) Handles txtCaseExternalID.EditValueChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub txtGuardian_EditValueChanged(sender As Object, e As EventArgs) Handles txtGuardian.EditValueChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub lupRPPatient_EditValueChanged(sender As Object, e As EventArgs) Handles lupRPPatient.EditValueChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub lupRPGuarantor_EditValueChanged(sender As Object, e As EventArgs) Handles lupRPGuarantor.EditValueChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub lupRPAttorney_EditValueChanged(sender As Object, e As EventArgs) Handles lupRPAttorney.EditValueChanged
        cmdSave.Enabled = blnCanSave
    End Sub


End Class
