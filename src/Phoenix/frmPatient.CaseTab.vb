' Manages the patient form's case-related grids and layout. It loads medical history and claim
' dates from the cnLocal connection into grids by building a new row for each record. It opens
' lookup and calendar dialogs whose results come back through the shared globals gloLookupResult
' and gloDate, so those globals are set before and read after each ShowDialog call. It shows or
' hides the subscriber layout items as relationship selections change. Many handlers end by
' updating the enabled state of a save header button.
Option Explicit On

Imports System.Data.SqlClient
Imports DevExpress.XtraLayout.Utils

Partial Public Class frmPatient
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reacts only to clicks in the two lookup columns. The condition lookup writes the chosen text
    ''' into the condition cell, and the onset lookup opens a calendar seeded from the onset cell.
    ''' Clicks in any other column do nothing.
    ''' </summary>
    Private Sub flxMedicalHistory_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles flxMedicalHistory.CellContentClick

        If e.ColumnIndex = colLookupCondition.Index Then
            ' The lookup dialog takes the list to show from gloLookupFile, so this is set before
            ' ShowDialog.
            gloLookupFile = "PKPMHX"
            frmLookup.ShowDialog()

            ' An empty gloLookupResult counts as no selection, and the existing condition is left
            ' untouched.
            If gloLookupResult <> "" Then

                flxMedicalHistory.Rows(e.RowIndex).Cells(colHxCondition.Index).Value = gloLookupResult

            End If

        ElseIf e.ColumnIndex = colLookupOnset.Index Then

            ' The calendar takes its starting date from gloDate. A blank or unparsable onset cell
            ' seeds it with DateTime.MinValue instead of reaching CDate, which would throw.
            If IsDate(flxMedicalHistory.Rows(e.RowIndex).Cells(colHxOnset.Index).Value) Then
                gloDate = CDate(flxMedicalHistory.Rows(e.RowIndex).Cells(colHxOnset.Index).Value)
            Else
                gloDate = DateTime.MinValue
            End If


            ' Only an OK result copies gloDate back, written as zero-padded month/day/four-digit
            ' year. Cancelling leaves the cell as it was.
            If frmCalendar.ShowDialog() = Windows.Forms.DialogResult.OK Then

                flxMedicalHistory.Rows(e.RowIndex).Cells(colHxOnset.Index).Value = Format(gloDate, "MM/dd/yyyy")

            End If
        End If

    End Sub
    ''' <summary>
    ''' Loads the current patient's past medical history rows into the history grid, in stored ROW
    ''' order. Rows are appended to whatever the grid already holds. On a database error a message
    ''' box shows the error text, and any rows added before the failure stay in the grid.
    ''' </summary>
    Private Sub FillMedicalHx()

        Dim drMedicalHx As SqlDataReader
        Dim SqlCommand As New SqlCommand("SELECT * FROM PATIENT_PMHX WHERE PTID=@PTID ORDER BY ROW", cnLocal)

        SqlCommand.Parameters.AddWithValue("@PTID", iPtUID)

        Try
            drMedicalHx = SqlCommand.ExecuteReader

            ' With no rows the loop is skipped and the grid is left unchanged.
            If drMedicalHx.HasRows Then

                Dim rRow As DataGridViewRow

                While drMedicalHx.Read

                    rRow = New DataGridViewRow
                    ' CreateCells builds one cell per grid column, which is why the column Index
                    ' values below address the right cells.
                    rRow.CreateCells(flxMedicalHistory)

                    rRow.Cells(colHxCondition.Index).Value = drMedicalHx("CONDITION").ToString

                    ' An onset value that parses as a date is shown in short date format. Anything
                    ' else, such as free text, is copied as stored, and a database null becomes an
                    ' empty string through ToString.
                    If IsDate(drMedicalHx("ONSET")) Then
                        rRow.Cells(colHxOnset.Index).Value = FormatDateTime(CDate(drMedicalHx("ONSET")), DateFormat.ShortDate)
                    Else
                        rRow.Cells(colHxOnset.Index).Value = drMedicalHx("ONSET").ToString
                    End If
                    rRow.Cells(colHxNote.Index).Value = drMedicalHx("NOTE").ToString

                    flxMedicalHistory.Rows.AddRange(rRow)

                End While

            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            ' Runs on both success and failure, releasing the reader and the command; the shared
            ' connection cnLocal is not closed here.
            If Not drMedicalHx Is Nothing Then
                drMedicalHx.Dispose()
            End If
            SqlCommand.Dispose()
        End Try

    End Sub
    ''' <summary>
    ''' Rebuilds the claim dates grid for the current patient and selected case. The grid is cleared
    ''' first, then one row is added per CLAIM_DATES record. When no patient or case is selected,
    ''' the grid is left empty.
    ''' </summary>
    Private Sub FillClaimDates()

        flxCaseClaimDates.Rows.Clear()

        ' Both ids must be above -1. For example, iPtUID of -1 skips the query entirely.
        If iPtUID > -1 And lupCaseQCode.EditValue > -1 Then
            Dim SqlCommand As New SqlCommand("SELECT * FROM CLAIM_DATES WHERE PTID=@PTID AND CASEUID=@CASEUID", cnLocal)
            SqlCommand.Parameters.AddWithValue("@PTID", iPtUID)
            SqlCommand.Parameters.AddWithValue("@CASEUID", lupCaseQCode.EditValue)

            Try
                Using drDates As SqlDataReader = SqlCommand.ExecuteReader

                    While drDates.Read

                        Dim rRow As New DataGridViewRow
                        rRow.CreateCells(flxCaseClaimDates)

                        ' Null from and to dates leave the cell blank rather than failing in
                        ' CDate.
                        If Not IsDBNull(drDates("DATE_FROM")) Then
                            rRow.Cells(colDateFrom.Index).Value = FormatDateTime(CDate(drDates("DATE_FROM")), DateFormat.ShortDate)
                        End If

                        If Not IsDBNull(drDates("DATE_TO")) Then
                            rRow.Cells(colDateTo.Index).Value = FormatDateTime(CDate(drDates("DATE_TO")), DateFormat.ShortDate)
                        End If
                        ' The raw qualifier code is kept in its own column; the readable type name
                        ' is filled in next.
                        rRow.Cells(colDateQualifiers.Index).Value = drDates("DATE_TYPE").ToString

                        ' lstDateQualifers and lstDateTypes are parallel lists: the code's
                        ' position in the first picks the display name from the second, so a code
                        ' at index 2 shows lstDateTypes(2). An unknown code leaves the type cell
                        ' empty and the to-date cell at its default settings.
                        If lstDateQualifers.Contains(drDates("DATE_TYPE").ToString) Then
                            rRow.Cells(colDateType.Index).Value = lstDateTypes(lstDateQualifers.IndexOf(drDates("DATE_TYPE").ToString))
                            ' Only types whose name contains "(Range)" get an editable white
                            ' to-date cell. Every other listed type gets a read-only gray one.
                            If rRow.Cells(colDateType.Index).Value.ToString.Contains("(Range)") Then
                                rRow.Cells(colDateTo.Index).ReadOnly = False
                                rRow.Cells(colDateTo.Index).Style.BackColor = Color.White
                            Else
                                rRow.Cells(colDateTo.Index).ReadOnly = True
                                rRow.Cells(colDateTo.Index).Style.BackColor = Color.Gray
                            End If

                        End If

                        ' The UID ties the row to its database record. The delete handler relies
                        ' on it, and treats a row without one as never saved.
                        rRow.Cells(colDateUID.Index).Value = drDates("UID")
                        rRow.Cells(colDateUID.Index).Value = drDates("UID")

                        ' A failure adding one row is reported for that row, and the loop goes on
                        ' with the next record.
                        Try
                            flxCaseClaimDates.Rows.AddRange(rRow)
                        Catch ex As Exception
                            MsgBox(ex.Message, MsgBoxStyle.OkOnly, "Error Loading Claim Dates")
                        End Try

                    End While
                End Using
            Catch ex As Exception
                ' An error opening or reading the query stops loading, and rows already added
                ' remain.
                MsgBox(ex.Message)
            Finally
                SqlCommand.Dispose()
            End Try
        End If

    End Sub

#Region "Case Tab"
    ''' <summary>
    ''' Shows the primary subscriber "is" item only when the relationship index is 1 or more. It
    ''' then shows either the patient item or the guarantor item beneath it, depending on the "is"
    ''' selection. Index 0, or no selection (-1), hides all three.
    ''' </summary>
    Private Sub cboCasePrimarySubscriberRelationship_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboCasePrimarySubscriberRelationship.SelectedIndexChanged
        If cboCasePrimarySubscriberRelationship.SelectedIndex < 1 Then
            lciCasePriSubscriberIs.HideToCustomization()
            lciCasePriSubscriberPatient.HideToCustomization()
            lciCasePriSubscriberGuarantor.HideToCustomization()
        Else
            ' RestoreFromCustomization puts a hidden layout item back directly below the item
            ' named, so the order of the restores fixes the vertical order.
            lciCasePriSubscriberIs.RestoreFromCustomization(lciCaseSubscriberRelationship, InsertType.Bottom)

            ' An "is" index of 0 shows the patient item and hides the guarantor item; any other
            ' index, including -1, does the opposite.
            If cboCasePrimarySubscriberIs.SelectedIndex = 0 Then
                lciCasePriSubscriberPatient.RestoreFromCustomization(lciCasePriSubscriberIs, InsertType.Bottom)
                lciCasePriSubscriberGuarantor.HideToCustomization()
            Else
                lciCasePriSubscriberPatient.HideToCustomization()
                lciCasePriSubscriberGuarantor.RestoreFromCustomization(lciCasePriSubscriberIs, InsertType.Bottom)
            End If
        End If

        EnableCaseSaveButton()
    End Sub

    ''' <summary>
    ''' Repeats the relationship handler's layout logic, so changing either combo leaves the primary
    ''' subscriber items in the same state.
    ''' </summary>
    Private Sub cboCasePriSubscriberIs_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboCasePrimarySubscriberIs.SelectedIndexChanged
        If cboCasePrimarySubscriberRelationship.SelectedIndex < 1 Then
            lciCasePriSubscriberIs.HideToCustomization()
            lciCasePriSubscriberPatient.HideToCustomization()
            lciCasePriSubscriberGuarantor.HideToCustomization()
        Else
            lciCasePriSubscriberIs.RestoreFromCustomization(lciCaseSubscriberRelationship, InsertType.Bottom)

            If cboCasePrimarySubscriberIs.SelectedIndex = 0 Then
                lciCasePriSubscriberPatient.RestoreFromCustomization(lciCasePriSubscriberIs, InsertType.Bottom)
                lciCasePriSubscriberGuarantor.HideToCustomization()
            Else
                lciCasePriSubscriberPatient.HideToCustomization()
                lciCasePriSubscriberGuarantor.RestoreFromCustomization(lciCasePriSubscriberIs, InsertType.Bottom)
            End If
        End If

        EnableCaseSaveButton()
    End Sub
    ''' <summary>
    ''' Secondary-subscriber counterpart of the primary relationship handler. It uses the secondary
    ''' combos and layout items with the same index rules.
    ''' </summary>
    Private Sub cboCaseSecSubscriberRelationship_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboCaseSecondarySubscriberRelationship.SelectedIndexChanged
        If cboCaseSecondarySubscriberRelationship.SelectedIndex < 1 Then
            lciCaseSecSubscriberIs.HideToCustomization()
            lciCaseSecSubscriberPatient.HideToCustomization()
            lciCaseSecSubscriberGuarantor.HideToCustomization()
        Else
            lciCaseSecSubscriberIs.RestoreFromCustomization(lciCaseSecSubscriberRelationship, InsertType.Bottom)

            If cboCaseSecondarySubscriberIs.SelectedIndex = 0 Then
                lciCaseSecSubscriberPatient.RestoreFromCustomization(lciCaseSecSubscriberIs, InsertType.Bottom)
                lciCaseSecSubscriberGuarantor.HideToCustomization()
            Else
                lciCaseSecSubscriberPatient.HideToCustomization()
                lciCaseSecSubscriberGuarantor.RestoreFromCustomization(lciCaseSecSubscriberIs, InsertType.Bottom)
            End If
        End If

        EnableCaseSaveButton()

    End Sub

    ''' <summary>
    ''' Mirrors the secondary relationship handler, so either combo gives the same layout.
    ''' </summary>
    Private Sub cboCaseSecSubscriberIs_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboCaseSecondarySubscriberIs.SelectedIndexChanged
        If cboCaseSecondarySubscriberRelationship.SelectedIndex < 1 Then
            lciCaseSecSubscriberIs.HideToCustomization()
            lciCaseSecSubscriberPatient.HideToCustomization()
            lciCaseSecSubscriberGuarantor.HideToCustomization()
        Else
            lciCaseSecSubscriberIs.RestoreFromCustomization(lciCaseSecSubscriberRelationship, InsertType.Bottom)

            If cboCaseSecondarySubscriberIs.SelectedIndex = 0 Then
                lciCaseSecSubscriberPatient.RestoreFromCustomization(lciCaseSecSubscriberIs, InsertType.Bottom)
                lciCaseSecSubscriberGuarantor.HideToCustomization()
            Else
                lciCaseSecSubscriberPatient.HideToCustomization()
                lciCaseSecSubscriberGuarantor.RestoreFromCustomization(lciCaseSecSubscriberIs, InsertType.Bottom)
            End If
        End If

        EnableCaseSaveButton()

    End Sub
    ''' <summary>
    ''' Tertiary-subscriber counterpart with the same rules: a relationship index below 1 hides
    ''' everything, and an "is" index of 0 chooses the patient item.
    ''' </summary>
    Private Sub cboCaseTerSubscriberRelationship_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboCaseTertiarySubscriberRelationship.SelectedIndexChanged

        If cboCaseTertiarySubscriberRelationship.SelectedIndex < 1 Then
            lciCaseTerSubscriberIs.HideToCustomization()
            lciCaseTerSubscriberPatient.HideToCustomization()
            lciCaseTerSubscriberGuarantor.HideToCustomization()
        Else
            lciCaseTerSubscriberIs.RestoreFromCustomization(lciCaseTerSubscriberRelationship, InsertType.Bottom)

            If cboCaseTertiarySubscriberIs.SelectedIndex = 0 Then
                lciCaseTerSubscriberPatient.RestoreFromCustomization(lciCaseTerSubscriberIs, InsertType.Bottom)
                lciCaseTerSubscriberGuarantor.HideToCustomization()
            Else
                lciCaseTerSubscriberPatient.HideToCustomization()
                lciCaseTerSubscriberGuarantor.RestoreFromCustomization(lciCaseTerSubscriberIs, InsertType.Bottom)
            End If
        End If

        EnableCaseSaveButton()

    End Sub

    ''' <summary>
    ''' Mirrors the tertiary relationship handler.
    ''' </summary>
    Private Sub cboCaseTerSubscriberIs_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboCaseTertiarySubscriberIs.SelectedIndexChanged
        If cboCaseTertiarySubscriberRelationship.SelectedIndex < 1 Then
            lciCaseTerSubscriberIs.HideToCustomization()
            lciCaseTerSubscriberPatient.HideToCustomization()
            lciCaseTerSubscriberGuarantor.HideToCustomization()
        Else
            lciCaseTerSubscriberIs.RestoreFromCustomization(lciCaseTerSubscriberRelationship, InsertType.Bottom)

            If cboCaseTertiarySubscriberIs.SelectedIndex = 0 Then
                lciCaseTerSubscriberPatient.RestoreFromCustomization(lciCaseTerSubscriberIs, InsertType.Bottom)
                lciCaseTerSubscriberGuarantor.HideToCustomization()
            Else
                lciCaseTerSubscriberPatient.HideToCustomization()
                lciCaseTerSubscriberGuarantor.RestoreFromCustomization(lciCaseTerSubscriberIs, InsertType.Bottom)
            End If
        End If

        EnableCaseSaveButton()

    End Sub

    ''' <summary>
    ''' Sets the fourth case header button (index 3) from blnCanSave. The Count check avoids an
    ''' index error when fewer than four buttons exist.
    ''' </summary>
    Private Sub txtCasePCP_EditValueChanged(sender As Object, e As EventArgs)
        If lcgCase.CustomHeaderButtons.Count > 3 Then lcgCase.CustomHeaderButtons(3).Properties.Enabled = blnCanSave
    End Sub

    ''' <summary>
    ''' Same rule as the PCP handler above.
    ''' </summary>
    Private Sub txtCaseReferringProvider_EditValueChanged(sender As Object, e As EventArgs)
        If lcgCase.CustomHeaderButtons.Count > 3 Then lcgCase.CustomHeaderButtons(3).Properties.Enabled = blnCanSave
    End Sub

    Private Sub txtCaseReferringPatient_EditValueChanged(sender As Object, e As EventArgs)
        If lcgCase.CustomHeaderButtons.Count > 3 Then lcgCase.CustomHeaderButtons(3).Properties.Enabled = blnCanSave
    End Sub

    Private Sub txtCaseSupervisingProvider_EditValueChanged(sender As Object, e As EventArgs)
        If lcgCase.CustomHeaderButtons.Count > 3 Then lcgCase.CustomHeaderButtons(3).Properties.Enabled = blnCanSave
    End Sub
    Private Sub txtCaseProvider_EditValueChanged(sender As Object, e As EventArgs)
        If lcgCase.CustomHeaderButtons.Count > 3 Then lcgCase.CustomHeaderButtons(3).Properties.Enabled = blnCanSave
    End Sub

    ''' <summary>
    ''' Opens the second lookup dialog over the billing category picklist, keyed on QCODE. On OK the
    ''' chosen code comes back through gloLookupResult into the text box, and any other result
    ''' leaves the text unchanged.
    ''' </summary>
    Private Sub txtCaseBillingCategoryCode_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) _
        Handles txtCaseBillingCategoryCode.ButtonClick

        frmLookup2.InitializeValues("SELECT [QCODE],[DESCRIPTION] FROM [PICKLISTS] WHERE PICKLIST = 'BILLINGCAT' ORDER BY QCODE",
                                    Me, "QCODE", "Please Select a Default Billing Category Code", "")
        If frmLookup2.ShowDialog = DialogResult.OK Then
            txtCaseBillingCategoryCode.Text = gloLookupResult
        End If


    End Sub
#End Region

#Region "Case Dates Tab"

    ''' <summary>
    ''' Header button 0 deletes the selected claim date and button 1 saves pending edits. Any other
    ''' button is ignored.
    ''' </summary>
    Private Sub lcgCaseDates_CustomButtonClick(sender As Object, e As DevExpress.XtraBars.Docking2010.BaseButtonEventArgs)

        If e.Button Is lcgCaseDates.CustomHeaderButtons(0) Then 'Remove Claim Date



            ' Only the first selected row is acted on, and nothing happens when no row is
            ' selected.
            If flxCaseClaimDates.SelectedRows.Count > 0 Then

                If MsgBox("Are you sure you would like to permanently remove the date for " & flxCaseClaimDates.SelectedRows(0).Cells(colDateType.Index).Value & "?",
                          MsgBoxStyle.DefaultButton3 + MsgBoxStyle.AbortRetryIgnore + MsgBoxStyle.OkCancel,
                          "Confirm Delete Date") = MsgBoxResult.Yes Then

                    ' A row with an empty UID exists only in the grid, so it is removed without
                    ' touching the database.
                    If Not Convert.ToString(flxCaseClaimDates.SelectedRows(0).Cells(colDateUID.Index).Value) = "" Then

                        ' Both statements share @UID, removing the date and its cross-reference
                        ' rows in a single command.
                        Using SQLCOMMAND As New SqlCommand("DELETE FROM CLAIM_DATES WHERE UID=@UID;DELETE FROM CLAIM_DATES_XREF WHERE DATE_UID=@UID ", cnLocal)
                            SQLCOMMAND.Parameters.AddWithValue("@UID", flxCaseClaimDates.SelectedRows(0).Cells(colDateUID.Index).Value)

                            Try
                                SQLCOMMAND.ExecuteNonQuery()
                            Catch ex As Exception
                                MsgBox(ex.Message)
                                ' On a database error the handler returns before the removal
                                ' below, so the grid row stays in place.
                                Exit Sub
                            End Try

                        End Using


                    End If

                    ' This runs only after the delete succeeded or was not needed. The save button
                    ' is then disabled.
                    flxCaseClaimDates.Rows.RemoveAt(flxCaseClaimDates.SelectedRows(0).Index)

                    If lcgCaseDates.CustomHeaderButtons.Count > 1 Then lcgCaseDates.CustomHeaderButtons(1).Properties.Enabled = False

                End If


            End If

        ElseIf e.Button Is lcgCaseDates.CustomHeaderButtons(1) Then 'Save the Changes
            ' The save button is disabled only when SaveCaseDateChanges returns True, so after a
            ' failed save it stays enabled.
            If SaveCaseDateChanges() Then
                If lcgCaseDates.CustomHeaderButtons.Count > 1 Then lcgCaseDates.CustomHeaderButtons(1).Properties.Enabled = False
            End If
        End If

    End Sub

#End Region
End Class
