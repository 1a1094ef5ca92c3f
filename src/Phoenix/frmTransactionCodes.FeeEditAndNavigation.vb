' Runs the fee-schedule detail editor and record navigation on the transaction code form. The
' header buttons of lcgFeeSchedules add, edit or delete fee-schedule rows, and add and edit load
' or clear the editors in the second split panel. cmdFSDOK then checks the amounts and looks for
' duplicates before writing a FEE_DETAIL row chosen by iFSUID, where -1 means a new row.
' Navigation moves iCurrentRow through tblTransCodes and calls FillFields, but first offers to
' save when cmdSave is enabled, because that button's Enabled state serves as the unsaved-changes
' flag. The QCODE and POS lookups share blnPopupOpen, which their popup handlers set and clear so
' ProcessNewValue can tell typing in an open popup from entering a new code.
Imports System.ComponentModel
Imports Newtonsoft.Json
Imports DevExpress.XtraEditors.Controls
Imports System.Data.SqlClient
Imports DevExpress.Data
Imports DevExpress.Data.Filtering
Imports DevExpress.XtraEditors
Imports DevExpress.XtraBars.Docking2010
Imports Phoenix.BillingEnums
Imports DevExpress.XtraLayout
Imports DevExpress.XtraLayout.Base


Partial Public Class frmTransactionCodes
    Inherits System.Windows.Forms.Form

#Region "Events"
    ''' <summary>
    ''' Saves the fee-schedule editor to FEE_DETAIL. It first validates the amounts, then rejects
    ''' duplicates, then runs an UPDATE when iFSUID holds an existing row's UID or an INSERT when it
    ''' is -1. Any message or database error exits early with the editor panel still open, so the
    ''' user can correct the entry and retry. Only a successful write collapses the panel and
    ''' reloads the grid.
    ''' </summary>
    Private Sub cmdFSDOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdFSDOK.Click

        ' Validate here: charge should not be less than expected
        If IsNumeric(Me.txtFeeScheduleExpected.EditValue) And IsNumeric(Me.txtFeeScheduleCharge.EditValue) Then
            ' Runs only when both values are numeric, so a blank on either side skips it. Example:
            ' expected 120 and charge 100 shows the message and returns; expected 80 and charge
            ' 100 passes.
            If Me.txtFeeScheduleExpected.EditValue > Me.txtFeeScheduleCharge.EditValue Then
                MsgBox("Your expected amount should be less than or equal to the charge amount. It's a truly rare insurance which pay more than what you are charging")
                Exit Sub
            End If
        End If

        ' Check if the fee schedule and date coupling is already in use - not allowed
        Using cmDupeCheck As New SqlCommand("SELECT UID FROM [FEE_DETAIL] WHERE [TC_UID]=@TC_UID AND UID <> @UID AND [FEE_UID]=@FeeUID AND [DATE_UID]=@DATEUID", cnLocal)
            ' Looks for a row with the same transaction code, fee schedule and effective date. The
            ' row being edited is excluded by its UID, so re-saving it does not count as its own
            ' duplicate.
            cmDupeCheck.Parameters.AddWithValue("@TC_UID", iCodeUID)
            cmDupeCheck.Parameters.AddWithValue("@UID", iFSUID)
            cmDupeCheck.Parameters.AddWithValue("@FeeUID", Me.lupFeeScheduleName.EditValue)
            cmDupeCheck.Parameters.AddWithValue("@DateUID", Me.lupFeeScheduleEffectiveDate.EditValue)

            Try
                Using reader As SqlDataReader = cmDupeCheck.ExecuteReader()
                    ' Any matching row blocks the save; Using disposes the reader on the way out.
                    If reader.HasRows Then
                        MsgBox("This transaction code already contains the fee schedule '" & Me.lupFeeScheduleName.Text & "'. You cannot have two instances of this fee schedule in one transaction code.")
                        Exit Sub
                    End If
                End Using
            Catch ex As Exception
                ' A failed duplicate check also aborts the save, so nothing is written without the
                ' check having run.
                MsgBox(ex.Message)
                Exit Sub
            End Try
        End Using

        If iFSUID > -1 Then
            Using cmFS As New SqlCommand("UPDATE [FEE_DETAIL] SET [FEE_UID] = @FEE_UID,[DATE_UID] = @DATE_UID,[CPT] = @CPT,[M1] = @M1,[M2] = @M2,[M3] = @M3,[M4] = @M4,[REVENUE_CODE] = @REVENUE_CODE,[CHARGE] = @CHARGE,[EXPECTED] = @EXPECTED,[COPAY] = @COPAY,[POS] = @POS WHERE UID=@UID", cnLocal)
                cmFS.Parameters.AddWithValue("@FEE_UID", Me.lupFeeScheduleName.EditValue)
                cmFS.Parameters.AddWithValue("@DATE_UID", Me.lupFeeScheduleEffectiveDate.EditValue)
                cmFS.Parameters.AddWithValue("@CPT", Me.txtFeeScheduleCPT.EditValue)
                cmFS.Parameters.AddWithValue("@M1", Me.txtFeeScheduleM1.EditValue)
                cmFS.Parameters.AddWithValue("@M2", Me.txtFeeScheduleM2.EditValue)
                cmFS.Parameters.AddWithValue("@M3", Me.txtFeeScheduleM3.EditValue)
                cmFS.Parameters.AddWithValue("@M4", Me.txtFeeScheduleM4.EditValue)
                cmFS.Parameters.AddWithValue("@REVENUE_CODE", Me.txtFeeScheduleRevenueCode.EditValue)
                ' Amounts that are blank or non-numeric go to the database as NULL instead of as
                ' the raw editor value; the same rule applies to expected and copay below.
                If IsNumeric(Me.txtFeeScheduleCharge.EditValue) Then
                    cmFS.Parameters.AddWithValue("@CHARGE", Me.txtFeeScheduleCharge.EditValue)
                Else
                    cmFS.Parameters.AddWithValue("@CHARGE", DBNull.Value)
                End If
                If IsNumeric(Me.txtFeeScheduleExpected.EditValue) Then
                    cmFS.Parameters.AddWithValue("@EXPECTED", Me.txtFeeScheduleExpected.EditValue)
                Else
                    cmFS.Parameters.AddWithValue("@EXPECTED", DBNull.Value)
                End If
                If IsNumeric(Me.txtFeeScheduleCoPay.EditValue) Then
                    cmFS.Parameters.AddWithValue("@COPAY", Me.txtFeeScheduleCoPay.EditValue)
                Else
                    cmFS.Parameters.AddWithValue("@COPAY", DBNull.Value)
                End If
                ' POS, CPT, modifiers and revenue code are sent exactly as the editors hold them,
                ' with no type check here.
                cmFS.Parameters.AddWithValue("@POS", Me.lupFeeSchedulePOS.EditValue)
                cmFS.Parameters.AddWithValue("@UID", iFSUID)

                Try
                    cmFS.ExecuteNonQuery()
                Catch ex As Exception
                    MsgBox(ex.Message)
                    Exit Sub
                End Try
            End Using
        Else
            ' The new row is tied to the current transaction code through TC_UID. Amounts follow
            ' the same NULL rule as the update branch.
            Dim strFScommand As String = "INSERT INTO [FEE_DETAIL] ([FEE_UID],[DATE_UID],[TC_UID],[CPT],[M1],[M2],[M3],[M4],[REVENUE_CODE],[CHARGE],[EXPECTED],[COPAY],[POS])"
            strFScommand = strFScommand & " VALUES (@FEE_UID,@DATE_UID,@TC_UID,@CPT,@M1,@M2,@M3,@M4,@REVENUE_CODE,@CHARGE,@EXPECTED,@COPAY,@POS)"
            Dim iFSNewUID As Integer = -1
            Using cmFS As New SqlCommand(strFScommand, cnLocal)
                cmFS.Parameters.AddWithValue("@FEE_UID", Me.lupFeeScheduleName.EditValue)
                cmFS.Parameters.AddWithValue("@DATE_UID", Me.lupFeeScheduleEffectiveDate.EditValue)
                cmFS.Parameters.AddWithValue("@TC_UID", iCodeUID)
                cmFS.Parameters.AddWithValue("@CPT", Me.txtFeeScheduleCPT.EditValue)
                cmFS.Parameters.AddWithValue("@M1", Me.txtFeeScheduleM1.EditValue)
                cmFS.Parameters.AddWithValue("@M2", Me.txtFeeScheduleM2.EditValue)
                cmFS.Parameters.AddWithValue("@M3", Me.txtFeeScheduleM3.EditValue)
                cmFS.Parameters.AddWithValue("@M4", Me.txtFeeScheduleM4.EditValue)
                cmFS.Parameters.AddWithValue("@REVENUE_CODE", Me.txtFeeScheduleRevenueCode.EditValue)
                If IsNumeric(Me.txtFeeScheduleCharge.EditValue) Then
                    cmFS.Parameters.AddWithValue("@CHARGE", Me.txtFeeScheduleCharge.EditValue)
                Else
                    cmFS.Parameters.AddWithValue("@CHARGE", DBNull.Value)
                End If
                If IsNumeric(Me.txtFeeScheduleExpected.EditValue) Then
                    cmFS.Parameters.AddWithValue("@EXPECTED", Me.txtFeeScheduleExpected.EditValue)
                Else
                    cmFS.Parameters.AddWithValue("@EXPECTED", DBNull.Value)
                End If
                If IsNumeric(Me.txtFeeScheduleCoPay.EditValue) Then
                    cmFS.Parameters.AddWithValue("@COPAY", Me.txtFeeScheduleCoPay.EditValue)
                Else
                    cmFS.Parameters.AddWithValue("@COPAY", DBNull.Value)
                End If
                cmFS.Parameters.AddWithValue("@POS", Me.lupFeeSchedulePOS.EditValue)
                cmFS.Parameters.AddWithValue("@UID", iFSUID)

                Try
                    cmFS.ExecuteNonQuery()
                Catch ex As Exception
                    MsgBox(ex.Message)
                    Exit Sub
                End Try

            End Using
        End If

        ' Reached only after a successful write; hiding the editor and refilling the grid shows
        ' the saved row.
        Me.splitFeeSchedule.Panel2Collapsed = True
        FillFeeSchedules()
    End Sub

    ''' <summary>
    ''' Any copay edit enables OK, but only when blnCanSave allows saving.
    ''' </summary>
    Private Sub txtFeeScheduleCoPay_EditValueChanged(sender As Object, e As EventArgs) Handles txtFeeScheduleCoPay.EditValueChanged
        Me.cmdFSDOK.Enabled = blnCanSave
    End Sub

    ''' <summary>
    ''' Header buttons are told apart by position: index 0 adds, index 1 edits the first selected
    ''' grid row, and index 2 deletes it. Reordering CustomHeaderButtons changes which action each
    ''' button performs.
    ''' </summary>
    Private Sub lcgFeeSchedules_CustomButtonClick(sender As Object, e As BaseButtonEventArgs) Handles lcgFeeSchedules.CustomButtonClick
        If e.Button Is CType(lcgFeeSchedules, LayoutGroup).CustomHeaderButtons.Item(0) Then
            ' Add mode.
            iFSUID = -1
            ClearFeeScheduleEditFields()
            Me.cmdFSDOK.Enabled = False
            Me.splitFeeSchedule.Panel2Collapsed = False
        ElseIf e.Button Is CType(lcgFeeSchedules, LayoutGroup).CustomHeaderButtons.Item(1) Then
            ' Edit Mode.
            If Me.flxFeeSchedules.SelectedRows.Count > 0 Then
                ClearFeeScheduleEditFields()
                ' iFSUID keeps this row's FEE_DETAIL UID, so cmdFSDOK_Click updates this row and
                ' the duplicate check skips it.
                iFSUID = CInt(Me.flxFeeSchedules.SelectedRows(0).Cells(colUID.Index).Value)
                Me.lupFeeScheduleName.EditValue = Me.flxFeeSchedules.SelectedRows(0).Cells(colFSUID.Index).Value
                Me.lupFeeScheduleEffectiveDate.EditValue = Me.flxFeeSchedules.SelectedRows(0).Cells(colDateUID.Index).Value
                Me.txtFeeScheduleCPT.EditValue = Me.flxFeeSchedules.SelectedRows(0).Cells(colCPT.Index).Value
                Me.txtFeeScheduleRevenueCode.EditValue = Me.flxFeeSchedules.SelectedRows(0).Cells(colRevenueCode.Index).Value
                Me.txtFeeScheduleM1.EditValue = Me.flxFeeSchedules.SelectedRows(0).Cells(colM1.Index).Value
                Me.txtFeeScheduleM2.EditValue = Me.flxFeeSchedules.SelectedRows(0).Cells(colM2.Index).Value
                Me.txtFeeScheduleM3.EditValue = Me.flxFeeSchedules.SelectedRows(0).Cells(colM3.Index).Value
                Me.txtFeeScheduleM4.EditValue = Me.flxFeeSchedules.SelectedRows(0).Cells(colM4.Index).Value
                ' Amounts are copied only when the cell is numeric, so a NULL cell leaves whatever
                ' ClearFeeScheduleEditFields put there instead of assigning DBNull to the editor.
                If IsNumeric(Me.flxFeeSchedules.SelectedRows(0).Cells(colCharge.Index).Value) Then Me.txtFeeScheduleCharge.EditValue = Me.flxFeeSchedules.SelectedRows(0).Cells(colCharge.Index).Value
                If IsNumeric(Me.flxFeeSchedules.SelectedRows(0).Cells(colExpected.Index).Value) Then Me.txtFeeScheduleExpected.EditValue = Me.flxFeeSchedules.SelectedRows(0).Cells(colExpected.Index).Value
                If IsNumeric(Me.flxFeeSchedules.SelectedRows(0).Cells(colCopay.Index).Value) Then Me.txtFeeScheduleCoPay.EditValue = Me.flxFeeSchedules.SelectedRows(0).Cells(colCopay.Index).Value
                Me.lupFeeSchedulePOS.EditValue = Me.flxFeeSchedules.SelectedRows(0).Cells(colPOS.Index).Value
                ' Loading a row does not by itself enable saving; OK stays off until an editor
                ' change turns it on.
                Me.cmdFSDOK.Enabled = False
                Me.splitFeeSchedule.Panel2Collapsed = False
            End If
        ElseIf e.Button Is CType(lcgFeeSchedules, LayoutGroup).CustomHeaderButtons.Item(2) Then
            ' Delete Mode.
            If Me.flxFeeSchedules.SelectedRows.Count > 0 Then
                ' YesNoCancel with the third button as the default means pressing Enter cancels;
                ' only an explicit Yes deletes.
                If MsgBox("Are you sure you wish to permanently delete the row for fee schedule " & Convert.ToString(Me.flxFeeSchedules.SelectedRows(0).Cells(colFeeSchedule.Index).Value) & "?", MsgBoxStyle.YesNoCancel Or MsgBoxStyle.DefaultButton3, "Confirm Delete") = MsgBoxResult.Yes Then
                    Using cmDeleteRow As New SqlCommand("DELETE FROM FEE_DETAIL WHERE UID=@UID", cnLocal)
                        cmDeleteRow.Parameters.AddWithValue("@UID", Me.flxFeeSchedules.SelectedRows(0).Cells(colUID.Index).Value)

                        Try
                            cmDeleteRow.ExecuteNonQuery()
                        Catch ex As Exception
                            MsgBox(ex.Message)
                            Exit Sub
                        End Try
                    End Using

                    ' The grid row is removed only after the database delete succeeded, which
                    ' keeps the grid in step with FEE_DETAIL without a reload.
                    Me.flxFeeSchedules.Rows.RemoveAt(Me.flxFeeSchedules.SelectedRows(0).Index)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' cmdSave.Enabled is the unsaved-changes flag the Navigate methods check, and blnCanSave gates
    ''' it.
    ''' </summary>
    Private Sub ckIncludeOnCMS_CheckedChanged(sender As Object, e As EventArgs) Handles ckIncludeOnCMS.CheckedChanged
        Me.cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub ckIncludeOnUB04_CheckedChanged(sender As Object, e As EventArgs) Handles ckIncludeOnUB04.CheckedChanged
        Me.cmdSave.Enabled = blnCanSave
    End Sub

    ''' <summary>
    ''' One handler serves all four modifier editors, so a change to any of them marks the record as
    ''' changed.
    ''' </summary>
    Private Sub txtM1_EditValueChanged(sender As Object, e As EventArgs) Handles txtM1.EditValueChanged,
                                                                                 txtM2.EditValueChanged,
                                                                                 txtM3.EditValueChanged,
                                                                                 txtM4.EditValueChanged
        Me.cmdSave.Enabled = blnCanSave
    End Sub

#Region "Navigation across Transaction Codes"

    ''' <summary>
    ''' Steps forward one transaction code. With unsaved changes the user chooses what happens. Yes
    ''' saves, but stays put if cmdSave is still enabled afterwards, since that is read as a failed
    ''' save. Cancel stays. No falls through and moves without saving.
    ''' </summary>
    Private Sub NavigateNextRecord()
        If Me.cmdSave.Enabled Then
            ' We have changes on this screen. We may wish to ask if we wish to save before we go on.
            Select Case MsgBox("You have made changes to this record. Would you like to save first?", MsgBoxStyle.YesNoCancel, "Save changes?")
                Case MsgBoxResult.Yes
                    SaveFields()
                    If Me.cmdSave.Enabled Then
                        Exit Sub
                    End If
                Case MsgBoxResult.Cancel
                    Exit Sub
            End Select
        End If

        ' The upper bound keeps iCurrentRow a valid row index. Example: with 5 rows at index 4,
        ' the test 4 < 4 is false and nothing reloads. With an empty table the bound is -1, so
        ' nothing moves.
        If iCurrentRow < tblTransCodes.Rows.Count - 1 Then
            iCurrentRow = iCurrentRow + 1
            FillFields()
        End If
    End Sub

    ''' <summary>
    ''' Uses the same save prompt as NavigateNextRecord, then steps back one row.
    ''' </summary>
    Private Sub NavigatePreviousRecord()
        If Me.cmdSave.Enabled Then
            ' We have changes on this screen. We may wish to ask if we wish to save before we go on.
            Select Case MsgBox("You have made changes to this record. Would you like to save first?", MsgBoxStyle.YesNoCancel, "Save changes?")
                Case MsgBoxResult.Yes
                    SaveFields()
                    If Me.cmdSave.Enabled Then
                        Exit Sub
                    End If
                Case MsgBoxResult.Cancel
                    Exit Sub
            End Select
        End If

        ' At index 0 there is no earlier row, so the call ends without reloading.
        If iCurrentRow > 0 Then
            iCurrentRow = iCurrentRow - 1
            FillFields()
        End If
    End Sub

    ''' <summary>
    ''' Uses the same save prompt, then jumps to the final row index, Count - 1.
    ''' </summary>
    Private Sub NavigateLastRecord()
        If Me.cmdSave.Enabled Then
            ' We have changes on this screen. We may wish to ask if we wish to save before we go on.
            Select Case MsgBox("You have made changes to this record. Would you like to save first?", MsgBoxStyle.YesNoCancel, "Save changes?")
                Case MsgBoxResult.Yes
                    SaveFields()
                    If Me.cmdSave.Enabled Then
                        Exit Sub
                    End If
                Case MsgBoxResult.Cancel
                    Exit Sub
            End Select
        End If

        ' Skips FillFields when already on the last row. Example: 5 rows at index 2 jumps straight
        ' to 4.
        If iCurrentRow < tblTransCodes.Rows.Count - 1 Then
            iCurrentRow = tblTransCodes.Rows.Count - 1
            FillFields()
        End If
    End Sub

    ''' <summary>
    ''' Uses the same save prompt, then jumps to index 0; a call while already at 0 reloads nothing.
    ''' </summary>
    Private Sub NavigateFirstRecord()
        If Me.cmdSave.Enabled Then
            ' We have changes on this screen. We may wish to ask if we wish to save before we go on.
            Select Case MsgBox("You have made changes to this record. Would you like to save first?", MsgBoxStyle.YesNoCancel, "Save changes?")
                Case MsgBoxResult.Yes
                    SaveFields()
                    If Me.cmdSave.Enabled Then
                        Exit Sub
                    End If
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
    ''' Remembers the text before the popup opens so CloseUp can restore it on cancel. It also
    ''' switches to AutoSuggest so PopupFilter narrows the list while the popup is open.
    ''' </summary>
    Private Sub lupQCODE_QueryPopUp(sender As Object, e As CancelEventArgs) Handles lupQCODE.QueryPopUp
        sSavedQCodeText = Me.lupQCODE.Text
        Me.lupQCODE.Properties.SearchMode = SearchMode.AutoSuggest
        blnPopupOpen = True
    End Sub

    ''' <summary>
    ''' Narrows the popup rows to those whose QCODE or Description contains the typed text.
    ''' </summary>
    Private Sub lupQCODE_PopupFilter(sender As Object, e As PopupFilterEventArgs) Handles lupQCODE.PopupFilter
        Dim lookup As LookUpEdit = TryCast(sender, LookUpEdit)
        Dim filterText As String = ""

        If lookup IsNot Nothing Then
            filterText = lookup.Text
            If String.IsNullOrEmpty(filterText) Then
                ' Allow popup to show all if the user clears the text or hits backspace
                Return
            End If

            ' Escape single quotes
            filterText = filterText.Replace("'", "''")

            ' The text is embedded as a single-quoted literal in the criteria string, which is why
            ' quotes are doubled. Example: O'Neil becomes 'O''Neil' and matches any QCODE or
            ' Description containing O'Neil.
            e.Criteria = CriteriaOperator.Parse(
                $"Contains([QCODE], '{filterText}') OR Contains([Description], '{filterText}')")
        End If
    End Sub

    ''' <summary>
    ''' Clears the shared popup flag and goes back to AutoComplete. On Cancel, the text saved in
    ''' QueryPopUp is put back, so a dismissed search leaves the previous entry showing.
    ''' </summary>
    Private Sub lupQCODE_CloseUp(sender As Object, e As CloseUpEventArgs) Handles lupQCODE.CloseUp
        blnPopupOpen = False
        Me.lupQCODE.Properties.SearchMode = SearchMode.AutoComplete
        If e.CloseMode = PopupCloseMode.Cancel Then
            Me.lupQCODE.Text = sSavedQCodeText
        End If
    End Sub

#Region "Unlist Processing"
    ''' <summary>
    ''' Handles text that matches no list item. While the popup is open such text is swallowed, so
    ''' typing used to filter the list is not taken as a new code.
    ''' </summary>
    Private Sub lupQCODE_ProcessNewValue(sender As Object, e As ProcessNewValueEventArgs) Handles lupQCODE.ProcessNewValue
        If blnPopupOpen Then
            e.Handled = True
            Return
        End If

        ' Get the user-entered text
        Dim newQCode As String = TryCast(sender, LookUpEdit)?.Text

        ' If text is blank, do nothing
        If String.IsNullOrWhiteSpace(newQCode) Then
            ' Blank or whitespace-only text is ignored, so the current record is left as it is.
            e.Handled = True ' No need to process empty input
            Return
        End If

        e.Handled = True

        ' The text is copied into a local for the closure. BeginInvoke runs the block after this
        ' event returns, so ClearFields and the text assignments happen outside the editor's own
        ' value handling. The typed code also seeds txtDefaultCPT.
        Dim qCode = newQCode
        BeginInvoke(New Action(Sub()
                                   ClearFields(False)
                                   Me.lupQCODE.Text = qCode
                                   Me.txtDefaultCPT.EditValue = qCode
                               End Sub))
    End Sub
#End Region

    ''' <summary>
    ''' Picking a list item jumps to that transaction code. EditValue is used as the primary key of
    ''' tblTransCodes in Rows.Find, and the found row's position becomes iCurrentRow.
    ''' </summary>
    Private Sub lupQCODE_EditValueChanged(sender As Object, e As EventArgs) Handles lupQCODE.EditValueChanged
        If IsNumeric(Me.lupQCODE.EditValue) Then
            ' Skipped while blnLoading is set and for values of -1 or below. When no row matches,
            ' the current record stays on screen.
            If Me.lupQCODE.EditValue > -1 And Not blnLoading Then
                Dim foundRow As DataRow = tblTransCodes.Rows.Find(Me.lupQCODE.EditValue)
                If Not IsNothing(foundRow) Then
                    iCurrentRow = tblTransCodes.Rows.IndexOf(foundRow)
                    FillFields()
                End If
            End If
        End If
    End Sub

    Private Sub lupQCODE_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles lupQCODE.ButtonClick
        ' Each editor button is routed by its Tag string; a Tag matching none of these cases does
        ' nothing.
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
                Me.lupQCODE.ShowPopup()
        End Select
    End Sub

    ''' <summary>
    ''' Page Up and Page Down (Keys.Prior and Keys.Next) step through records, and F3 opens the
    ''' search popup. Insert starts Add only when cmdAdd is enabled. Each handled key sets e.Handled
    ''' so the editor does not also act on it.
    ''' </summary>
    Private Sub lupQCODE_KeyDown(sender As Object, e As KeyEventArgs) Handles lupQCODE.KeyDown
        Select Case e.KeyCode
            Case Keys.Prior
                NavigatePreviousRecord()
                e.Handled = True
            Case Keys.Next
                NavigateNextRecord()
                e.Handled = True
            Case Keys.F3 ' Search pop-up.
                ' The flag is set before ShowPopup so text typed into the popup is not taken as a
                ' new code.
                blnPopupOpen = True
                Me.lupQCODE.ShowPopup()
                e.Handled = True
            Case Keys.None ' Last record.
                NavigateLastRecord()
                e.Handled = True
            Case Keys.Insert ' Add.
                If Me.cmdAdd.Enabled Then cmdAdd_Click(sender, e)
                e.Handled = True
            Case Keys.Enter
                ' UNLIST PROCESSING
        End Select
    End Sub
#End Region

#Region "POS"
    ''' <summary>
    ''' F3 opens the POS popup. Insert opens a POS picklist window as an MDI child of frmMain2,
    ''' passing this form and -2, and the Keys.None branch does the same.
    ''' </summary>
    Private Sub lupPOS_KeyDown(sender As Object, e As KeyEventArgs) Handles lupPOS.KeyDown
        Select Case e.KeyCode
            Case Keys.F3 ' Search pop-up.
                blnPopupOpen = True
                Me.lupPOS.ShowPopup()
                e.Handled = True
            Case Keys.Insert
                Dim frmPicklist As frmPicklists = New frmPicklists("POS", Me, -2)
                frmPicklist.MdiParent = frmMain2
                frmPicklist.Show()
            Case Keys.None
                ' UNLIST PROCESSING
                Dim frmPicklist As frmPicklists = New frmPicklists("POS", Me, -2)
                frmPicklist.MdiParent = frmMain2
                frmPicklist.Show()
        End Select
    End Sub

    ''' <summary>
    ''' Clears the shared popup flag and returns to AutoComplete when the POS list closes.
    ''' </summary>
    Private Sub lupPOS_CloseUp(sender As Object, e As CloseUpEventArgs) Handles lupPOS.CloseUp
        blnPopupOpen = False
        Me.lupPOS.Properties.SearchMode = SearchMode.AutoComplete
    End Sub

    ''' <summary>
    ''' Switches to AutoSuggest so lupPOS_PopupFilter narrows the list while it is open, and marks
    ''' the popup as open.
    ''' </summary>
    Private Sub lupPOS_QueryPopUp(sender As Object, e As CancelEventArgs) Handles lupPOS.QueryPopUp
        Me.lupPOS.Properties.SearchMode = SearchMode.AutoSuggest
        blnPopupOpen = True
    End Sub

    ''' <summary>
    ''' Follows the same quote-doubling and empty-text rules as the QCODE filter, matching on the
    ''' QCODE and Description columns of the POS list's data.
    ''' </summary>
    Private Sub lupPOS_PopupFilter(sender As Object, e As PopupFilterEventArgs) Handles lupPOS.PopupFilter
        Dim lookup As LookUpEdit = TryCast(sender, LookUpEdit)
        Dim filterText As String = ""

        If lookup IsNot Nothing Then
            filterText = lookup.Text
            If String.IsNullOrEmpty(filterText) Then
                ' Allow popup to show all if the user clears the text or hits backspace
                Return
            End If

            ' Escape single quotes
            filterText = filterText.Replace("'", "''")

            e.Criteria = CriteriaOperator.Parse(
                $"Contains([QCODE], '{filterText}') OR Contains([Description], '{filterText}')")
        End If
    End Sub

#End Region
#End Region


End Class
