' Manages where rows sit in the billing detail grid and the row-level commands on it. The rows
' live in tblDetails and are shown through viewDetails, sorted by ITEM_ORDER. Insert or
' Ctrl+Insert adds a row at a position by shifting the ITEM_ORDER of later rows and copying key
' fields from a neighbouring row. A reorder mode switches the grid to a reduced layout with up and
' down button columns, which swap ITEM_ORDER between adjacent rows; leaving the mode restores a
' payment or charge layout. Deleting, updating or moving rows leads to CalculateLineItemBalances,
' and deleting a saved row also removes it from BILLING_DETAIL.
Partial Public Class frmBilling
    Inherits System.Windows.Forms.Form

    Private Sub InsertDetailRowAt(ByVal insertAtPosition As Integer)
        ' Shift all rows with ITEM_ORDER >= insertAtPosition down by one
        For Each existingRow As DataRow In tblDetails.Rows
            ' Deleted rows are skipped because reading a field of a deleted DataRow throws; they
            ' keep their old order and take no part in the renumbering.
            If existingRow.RowState = DataRowState.Deleted Then Continue For
            Dim itemOrder As Integer = Convert.ToInt32(existingRow("ITEM_ORDER"))
            ' Example: orders 1, 2, 3 with insertAtPosition 2 become 1, 3, 4, which leaves 2 free
            ' for the new row, so it appears just above the row that held position 2.
            If itemOrder >= insertAtPosition Then
                existingRow("ITEM_ORDER") = itemOrder + 1
            End If
        Next

        ' Create new row and set its order to the target position
        Dim newRow As DataRow = tblDetails.NewRow
        newRow("ITEM_ORDER") = insertAtPosition
        ' UID -1 marks a row not yet saved; the delete command removes such rows from the grid
        ' without touching the database.
        newRow("UID") = -1
        newRow("Include_On_CMS") = 1
        newRow("Include_On_UB04") = 1
        newRow("Units") = 1
        newRow("Taxable") = 0
        ' A default entry date later than the 1900 floor fills both service dates; otherwise today
        ' is used for both.
        If dtpDefaultEntryDate > "01/01/1900" Then
            newRow("DOS_From") = dtpDefaultEntryDate
            newRow("DOS_To") = dtpDefaultEntryDate
        Else
            newRow("DOS_From") = Today
            newRow("DOS_To") = Today
        End If

        ' A provider value that is not numeric, such as an empty lookup, is stored as -1.
        If IsNumeric(lupProvider.EditValue) Then
            newRow("Provider") = lupProvider.EditValue
        Else
            newRow("Provider") = -1
        End If
        newRow("DXPointers") = ""
        newRow("CPT") = ""
        newRow("M1") = ""
        newRow("M2") = ""
        newRow("M3") = ""
        newRow("M4") = ""
        newRow("POS") = ""
        newRow("Amount") = 0
        newRow("Extended") = 0
        newRow("Expected") = 0
        newRow("Anesthesia_Minutes") = 0
        newRow("Patient_Portion") = 0
        newRow("Payment_Method") = -1
        newRow("Print_Note_Statement") = 0
        newRow("Print_Note_Claim") = 0
        newRow("Charge_Patient_Only") = 0
        newRow("RVU") = 0
        newRow("NDC_Code") = ""
        newRow("NDC_Units") = 0
        newRow("NDC_Unit_Type") = -1
        newRow("NDC_Unit_Price") = 0
        newRow("PAY_TYPE") = ""
        newRow("ERA_UID") = -1
        ' The row records who entered it, taken from the main form's current-user label, and the
        ' time of entry.
        newRow("Entered_By") = frmMain2.lblCurrentUser.Text
        newRow("Entered_On") = Now

        ' Copy defaults from the row before the insert position
        ' The source row is the one with the highest ITEM_ORDER below the insert position.
        ' When there is none, it is the row with the highest ITEM_ORDER.
        Dim sourceRowIndex As Integer = FindSourceRowIndex(insertAtPosition)
        If sourceRowIndex > -1 Then
            ' These copied values replace the defaults set above, so the defaults only survive
            ' when the table has no row to copy from.
            newRow("Include_On_CMS") = tblDetails.Rows(sourceRowIndex)("Include_On_CMS")
            newRow("Include_On_UB04") = tblDetails.Rows(sourceRowIndex)("Include_On_UB04")
            newRow("DOS_From") = tblDetails.Rows(sourceRowIndex)("DOS_From")
            newRow("DOS_To") = tblDetails.Rows(sourceRowIndex)("DOS_To")
            newRow("DXPointers") = tblDetails.Rows(sourceRowIndex)("DXPointers")
            newRow("Provider") = tblDetails.Rows(sourceRowIndex)("Provider")
            newRow("PAY_TYPE") = tblDetails.Rows(sourceRowIndex)("PAY_TYPE")
            newRow("POS") = tblDetails.Rows(sourceRowIndex)("POS")
        End If

        ' The row is added only after the search, so it can never count as its own source.
        tblDetails.Rows.Add(newRow)

        ' Resetting the sort to ITEM_ORDER ascending makes the grid show the new row in its
        ' numbered place rather than at the end or under an older sort.
        viewDetails.ClearSorting()
        viewDetails.SortInfo.Add(New DevExpress.XtraGrid.Columns.GridColumnSortInfo(viewDetails.Columns("ITEM_ORDER"), DevExpress.Data.ColumnSortOrder.Ascending))
    End Sub

    ''' <summary>
    ''' Returns the table index, not the grid handle, of the non-deleted row with the largest
    ''' ITEM_ORDER below insertAtPosition. Failing that, it returns the row with the largest
    ''' ITEM_ORDER overall, or -1 for an empty table. On ties the first row found wins, because only
    ''' a strictly greater order replaces the current best.
    ''' </summary>
    Private Function FindSourceRowIndex(ByVal insertAtPosition As Integer) As Integer
        Dim bestBefore As DataRow = Nothing
        Dim bestLast As DataRow = Nothing
        For Each candidateRow As DataRow In tblDetails.Rows
            If candidateRow.RowState = DataRowState.Deleted Then Continue For
            Dim candidateOrder As Integer = Convert.ToInt32(candidateRow("ITEM_ORDER"))
            If bestLast Is Nothing OrElse candidateOrder > Convert.ToInt32(bestLast("ITEM_ORDER")) Then bestLast = candidateRow
            If candidateOrder < insertAtPosition AndAlso (bestBefore Is Nothing OrElse candidateOrder > Convert.ToInt32(bestBefore("ITEM_ORDER"))) Then bestBefore = candidateRow
        Next
        If bestBefore IsNot Nothing Then Return tblDetails.Rows.IndexOf(bestBefore)
        If bestLast IsNot Nothing Then Return tblDetails.Rows.IndexOf(bestLast)
        Return -1
    End Function

    Private Sub gridDetails_Click(ByVal sender As Object, ByVal e As EventArgs) Handles gridDetails.Click

    End Sub

    ''' <summary>
    ''' Pressing Insert on the grid adds a row at the focused row's ITEM_ORDER, which places it
    ''' above the focused row; nothing happens when no row is focused.
    ''' </summary>
    Private Sub gridDetails_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles gridDetails.KeyDown
        If e.KeyCode = Keys.Insert Then
            If viewDetails.GetFocusedRow Is Nothing = False Then
                InsertDetailRowAt(CInt(viewDetails.GetFocusedRowCellValue("ITEM_ORDER")))
            End If
        End If
    End Sub

    Private Sub viewDetails_ShownEditor(ByVal sender As Object, ByVal e As EventArgs)
        ' Each editor that is shown gets the key handler attached, and the hidden-editor handler
        ' detaches it, so repeated editing does not stack handlers on one editor.
        AddHandler viewDetails.ActiveEditor.KeyDown, AddressOf ActiveEditor_KeyDown
    End Sub
    Private Sub viewDetails_HiddenEditor(ByVal sender As Object, ByVal e As EventArgs)
        If Not viewDetails.ActiveEditor Is Nothing Then
            RemoveHandler viewDetails.ActiveEditor.KeyDown, AddressOf ActiveEditor_KeyDown
        End If
    End Sub
    Private Sub ActiveEditor_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs)
        ' Inside an open editor, Ctrl+Insert performs the same insert; setting Handled keeps the
        ' editor from also processing the key.
        If e.KeyCode = Keys.Insert And e.Control = True Then
            If viewDetails.GetFocusedRow Is Nothing = False Then
                e.Handled = True

                InsertDetailRowAt(CInt(viewDetails.GetFocusedRowCellValue("ITEM_ORDER")))
            End If
        ElseIf e.KeyCode = Keys.Enter And e.Control = True Then
            'Ctrl + Enter 
            e.Handled = True
            Dim nextCol As DevExpress.XtraGrid.Columns.GridColumn = viewDetails.FocusedColumn
            ' The pending edit is posted before AddNewRow, so the value typed in the current cell
            ' is saved to its own row before focus moves to the new row.
            viewDetails.PostEditor()
            viewDetails.AddNewRow()
            ' iCtrlEnter picks the column to focus in the new row. 2 means the column named by
            ' sCtrlEnter, used only if the table has it and it is visible. 1 means the first
            ' visible column. Any other value keeps the column that was focused when Ctrl+Enter
            ' was pressed.
            Select Case iCtrlEnter
                Case 2
                    If tblDetails.Columns.Contains(sCtrlEnter) Then
                        If viewDetails.Columns(sCtrlEnter).Visible Then
                            nextCol = viewDetails.Columns(sCtrlEnter)
                        End If
                    End If
                Case 1
                    If viewDetails.VisibleColumns.Count > 0 Then
                        nextCol = viewDetails.VisibleColumns(0)
                    End If
            End Select

            If nextCol Is Nothing = False Then
                viewDetails.FocusedColumn = nextCol
                ' Opening the editor at once lets typing continue in the new row without a click.
                viewDetails.ShowEditor()
            End If

        End If
    End Sub

    Private Sub viewDetails_RowDeleted(sender As Object, e As DevExpress.Data.RowDeletedEventArgs) Handles viewDetails.RowDeleted
        If blnLoading = False Then
            ' Balances are recalculated after a row is removed, except while the form is loading
            ' data.
            CalculateLineItemBalances("Row Deleted")
        End If
    End Sub

    Private Sub dtpBillCreatedDate_KeyDown(sender As Object, e As KeyEventArgs) Handles dtpBillCreatedDate.KeyDown
        ' Keys.Add and Keys.Subtract are the numeric keypad plus and minus, and each steps the
        ' date by one day; a value that is not a date is replaced by today in either case.
        If e.KeyCode = Keys.Add Then
            'Går fremover en dag
            If IsDate(dtpBillCreatedDate.EditValue) Then
                Dim tmpDate As Date = dtpBillCreatedDate.EditValue
                dtpBillCreatedDate.EditValue = tmpDate.AddDays(1)
            Else
                dtpBillCreatedDate.EditValue = Today
            End If
        ElseIf e.KeyCode = Keys.Subtract Then
            If IsDate(dtpBillCreatedDate.EditValue) Then
                Dim tmpDate As Date = dtpBillCreatedDate.EditValue
                dtpBillCreatedDate.EditValue = tmpDate.AddDays(-1)
            Else
                dtpBillCreatedDate.EditValue = Today
            End If
        End If
    End Sub

    Private Sub barcmdDeleteRow_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles barcmdDeleteRow.ItemClick
        ' The popup menu's Tag holds the grid row handle the menu was opened on; a Tag that is not
        ' numeric, or is negative, does nothing.
        If IsNumeric(PopupMenuDetailGrid.Tag) Then
            Dim tmpRow As Integer = -1
            tmpRow = PopupMenuDetailGrid.Tag
            If tmpRow > -1 Then
                Dim sTransactionCode As String = riTransactionCodeLookupEdit.GetDisplayText(viewDetails.GetRowCellValue(tmpRow, "TRANSACTION_CODE"))
                If MsgBox("Are you sure wish to delete the row with Transaction Code: " & sTransactionCode & "?", MsgBoxStyle.DefaultButton3 + MsgBoxStyle.AbortRetryIgnore + MsgBoxStyle.OkCancel, "Delete Row?") = MsgBoxResult.Yes Then
                    If IsNumeric(viewDetails.GetRowCellValue(tmpRow, "UID")) Then
                        ' Rows with UID -1 exist only in the grid and are removed without a
                        ' database call; saved rows are first deleted from BILLING_DETAIL by their
                        ' UID, passed as a parameter.
                        If viewDetails.GetRowCellValue(tmpRow, "UID") > -1 Then
                            Using cmdDeleteDetail As New SqlClient.SqlCommand("DELETE FROM BILLING_DETAIL WHERE UID=@UID", cnLocal)
                                cmdDeleteDetail.Parameters.AddWithValue("@UID", viewDetails.GetRowCellValue(tmpRow, "UID"))
                                Try
                                    cmdDeleteDetail.ExecuteNonQuery()
                                Catch ex As Exception
                                    ' A failed delete shows the error and leaves the grid row
                                    ' in place.
                                    MsgBox(ex.Message)
                                    Exit Sub
                                End Try
                            End Using
                        End If
                    End If
                    ' The grid row is removed after the database delete succeeds, or straight away
                    ' for unsaved rows.
                    viewDetails.DeleteRow(tmpRow)
                End If
            End If
        End If
    End Sub

    Private Sub viewDetails_RowUpdated(sender As Object, e As DevExpress.XtraGrid.Views.Base.RowObjectEventArgs) Handles viewDetails.RowUpdated
        ' The flag is cleared before recalculating, so one flagged change leads to one
        ' recalculation; updates made while the flag is not set cause none.
        If blnRecalcNeeded = True Then
            blnRecalcNeeded = False
            CalculateLineItemBalances("Row Updated")
        End If
    End Sub

    Private Sub cboDetailsPayType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboDetailsPayType.SelectedIndexChanged
        cmdDetailsOK.Enabled = True
    End Sub

    Private Sub barChkReorderRows_CheckedChanged(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles barChkReorderRows.CheckedChanged
        ' sender is cast to BarCheckItem to read its new checked state.
        Dim barCheckItem As DevExpress.XtraBars.BarCheckItem = sender
        If barCheckItem.Checked Then
            EnableReorderMode()
        Else
            DisableReorderMode()
        End If
    End Sub
    Private Sub EnableReorderMode()
        ' The flag is set first because the ShowingEditor handler reads it to block editing. The
        ' columns must exist before the layout refers to them by name.
        blnReorderMode = True

        EnsureReorderColumnsExist()

        SetGridToReorderLayout()
    End Sub

    Private Sub DisableReorderMode()
        blnReorderMode = False

        ' The layout to restore is chosen from the focused row's CODE_TYPE: payment types take
        ' the payment layout, as in ChangeDetailColumns; any other row the charge layout.
        Dim sCodeType As String = Convert.ToString(viewDetails.GetFocusedRowCellValue("CODE_TYPE"))
        ' Contains is a substring test, so any single character from that list selects the payment
        ' layout; an empty code, including a null cell, goes to the charge layout.
        If sCodeType <> "" AndAlso "123456AIPXN".Contains(sCodeType) Then
            ' A layout UID above -1 means a saved custom layout exists for that type; otherwise
            ' the built-in default layout is applied.
            If iPayDetailGridLayoutUID > -1 Then
                SetGridToCustomPaymentLayout()
            Else
                SetGridToDefaultPaymentLayout()
            End If
        Else
            If iChgDetailGridLayoutUID > -1 Then
                SetGridToCustomChargeLayout()
            Else
                SetGridToDefaultChargeLayout()
            End If
        End If
    End Sub

    Private Sub EnsureReorderColumnsExist()
        ' The early return means that switching reorder mode on and off many times builds the
        ' columns only once.
        If viewDetails.Columns.ColumnByFieldName("colMoveUp") IsNot Nothing Then Exit Sub

        ' Create repository item for the Move Up button
        repMoveUp = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit()
        ' Hiding the text box leaves only the arrow button visible in the cell.
        repMoveUp.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        repMoveUp.Buttons.Clear()
        repMoveUp.Buttons.Add(New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph))
        repMoveUp.Buttons(0).Caption = "▲"
        gridDetails.RepositoryItems.Add(repMoveUp)

        Dim colMoveUp As New DevExpress.XtraGrid.Columns.GridColumn()
        colMoveUp.Name = "colMoveUp"
        colMoveUp.FieldName = "colMoveUp"
        ' The column is unbound, with no tblDetails field behind it, so it holds no data and only
        ' hosts the button.
        colMoveUp.UnboundType = DevExpress.Data.UnboundColumnType.Object
        colMoveUp.Caption = ""
        colMoveUp.Width = 25
        colMoveUp.ColumnEdit = repMoveUp
        colMoveUp.OptionsColumn.AllowEdit = True
        colMoveUp.OptionsColumn.AllowFocus = True
        ' Sorting is disabled so that clicking these headers cannot replace the ITEM_ORDER sort
        ' that moving rows relies on.
        colMoveUp.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.False
        colMoveUp.OptionsColumn.ShowCaption = False
        colMoveUp.OptionsColumn.FixedWidth = True
        ' Both columns are created hidden; in this code only SetGridToReorderLayout makes them
        ' visible.
        colMoveUp.Visible = False
        viewDetails.Columns.Add(colMoveUp)

        ' Create repository item for the Move Down button
        repMoveDown = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit()
        repMoveDown.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        repMoveDown.Buttons.Clear()
        repMoveDown.Buttons.Add(New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph))
        repMoveDown.Buttons(0).Caption = "▼"
        gridDetails.RepositoryItems.Add(repMoveDown)

        Dim colMoveDown As New DevExpress.XtraGrid.Columns.GridColumn()
        colMoveDown.Name = "colMoveDown"
        colMoveDown.FieldName = "colMoveDown"
        colMoveDown.UnboundType = DevExpress.Data.UnboundColumnType.Object
        colMoveDown.Caption = ""
        colMoveDown.Width = 25
        colMoveDown.ColumnEdit = repMoveDown
        colMoveDown.OptionsColumn.AllowEdit = True
        colMoveDown.OptionsColumn.AllowFocus = True
        colMoveDown.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.False
        colMoveDown.OptionsColumn.ShowCaption = False
        colMoveDown.OptionsColumn.FixedWidth = True
        colMoveDown.Visible = False
        viewDetails.Columns.Add(colMoveDown)

    End Sub

    Private Sub SetGridToReorderLayout()
        ' blnLoadingGrid stays raised while the columns change so that handlers which check it can
        ' skip work, and BeginUpdate holds back repainting until EndUpdate.
        blnLoadingGrid = True
        gridDetails.BeginUpdate()

        With viewDetails
            ' Hide all columns except Move Up, Move Down, key columns, and Balance
            For ii As Integer = 0 To .Columns.Count - 1
                .Columns(ii).Visible = False
            Next

            .Columns("colMoveUp").Visible = True
            .Columns("colMoveDown").Visible = True
            .Columns("DOS_From").Visible = True
            .Columns("Provider").Visible = True
            .Columns("TRANSACTION_CODE").Visible = True
            .Columns("Amount").Visible = True
            .Columns("Extended").Visible = True
            .Columns("Balance").Visible = True

            ' Set column order with Move buttons first
            .Columns("colMoveUp").VisibleIndex = 0
            .Columns("colMoveDown").VisibleIndex = 1
            .Columns("DOS_From").VisibleIndex = 2
            .Columns("Provider").VisibleIndex = 3
            .Columns("TRANSACTION_CODE").VisibleIndex = 4
            .Columns("Amount").VisibleIndex = 5
            .Columns("Extended").VisibleIndex = 6
            .Columns("Balance").VisibleIndex = 7

            .Columns("TRANSACTION_CODE").Caption = "Transaction Code"
            .Columns("DOS_From").Caption = "DOS From"

            .OptionsSelection.MultiSelect = False
            ' With MultiSelect off and no new-item row, reorder mode works on one row at a time
            ' and cannot add rows.
            .OptionsView.NewItemRowPosition = DevExpress.XtraGrid.Views.Grid.NewItemRowPosition.None

        End With

        ' R marks the reorder layout as the current grid type.
        sCurrentGridType = "R"
        gridDetails.EndUpdate()
        blnLoadingGrid = False
    End Sub
    Private Sub viewDetails_ShowingEditor(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles viewDetails.ShowingEditor
        If blnReorderMode Then
            ' In reorder mode only the two button columns can open an editor, so cell values
            ' cannot change while rows are being moved.
            If viewDetails.FocusedColumn.FieldName <> "colMoveUp" AndAlso viewDetails.FocusedColumn.FieldName <> "colMoveDown" Then
                e.Cancel = True
            End If
        End If
    End Sub


    Private Sub repMoveUp_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles repMoveUp.ButtonClick
        MoveFocusedRow(-1)
    End Sub

    Private Sub repMoveDown_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles repMoveDown.ButtonClick
        MoveFocusedRow(1)
    End Sub

    ''' <summary>
    ''' Swaps ITEM_ORDER between the focused row and its neighbour by view position, where -1 moves
    ''' up and 1 moves down. Example: moving up from handle 2 (order 5) when handle 1 has order 4
    ''' gives them orders 4 and 5, and focus goes to handle 1, where the sorted view now shows the
    ''' moved row.
    ''' </summary>
    Private Sub MoveFocusedRow(iDirection As Integer)
        Dim iCurrentHandle As Integer = viewDetails.FocusedRowHandle
        ' A negative handle, as for the new-item row or when nothing is focused, is ignored, as is
        ' a move past the first or last row.
        If iCurrentHandle < 0 Then Exit Sub

        Dim iTargetHandle As Integer = iCurrentHandle + iDirection

        If iTargetHandle < 0 OrElse iTargetHandle >= viewDetails.RowCount Then Exit Sub

        Dim drCurrent As DataRow = viewDetails.GetDataRow(iCurrentHandle)
        Dim drTarget As DataRow = viewDetails.GetDataRow(iTargetHandle)

        ' If either handle has no DataRow behind it, the move stops.
        If drCurrent Is Nothing OrElse drTarget Is Nothing Then Exit Sub

        Dim iCurrentOrder As Integer = Convert.ToInt32(drCurrent("ITEM_ORDER"))
        Dim iTargetOrder As Integer = Convert.ToInt32(drTarget("ITEM_ORDER"))

        drCurrent("ITEM_ORDER") = iTargetOrder
        drTarget("ITEM_ORDER") = iCurrentOrder

        viewDetails.FocusedRowHandle = iTargetHandle

        ' Balances are recalculated because the order of the rows has changed.
        CalculateLineItemBalances("")
    End Sub

End Class
