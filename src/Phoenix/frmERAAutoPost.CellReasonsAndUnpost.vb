' Drives the ERA auto-post form's two grids: hover hints that explain why payment-detail cells
' stand out, post-history styling and hints, un-posting of selected ERAs, and the flyout for
' matching a billing record to an ERA line. The payment-details and post-history mouse handlers
' share _lastHoveredRow and _lastHoveredCol, so a hint is rebuilt only when the pointer reaches a
' different cell, and leaving a cell or grid resets both to -2 and "". Un-posting first checks
' that every selected ERA was posted and asks for confirmation. It then runs usp_UnpostERAs,
' stamps ERA_POST_HISTORY, and reloads both lists. Clicking an unmatched billing row's NOTE cell
' resets the patient and billing lookups and opens the match flyout, and the lookup change
' handlers reload the data behind it.
Partial Public Class frmERAAutoPost
    Inherits System.Windows.Forms.Form

    Private Sub viewPaymentDetails_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles viewPaymentDetails.MouseMove
        Dim hitInfo = viewPaymentDetails.CalcHitInfo(e.Location)

        If hitInfo.InRowCell Then
            Dim rowHandle = hitInfo.RowHandle
            Dim colFieldName = hitInfo.Column?.FieldName

            ' Still on the cell hinted last time, so the hint is left as it is instead of being
            ' hidden and shown again on every mouse move.
            If rowHandle = _lastHoveredRow AndAlso colFieldName = _lastHoveredCol Then Exit Sub

            _lastHoveredRow = rowHandle
            _lastHoveredCol = colFieldName

            Dim toolTipText = GetCellColorReason(rowHandle, hitInfo.Column)
            If Not String.IsNullOrEmpty(toolTipText) Then
                ' Hiding first makes the hint reappear at the new pointer position when the cell
                ' changes.
                ToolTipColorReason.HideHint()
                ToolTipColorReason.ShowHint(toolTipText, viewPaymentDetails.GridControl.PointToScreen(e.Location))
            Else
                ToolTipColorReason.HideHint()
            End If
        Else
            ' Resetting the remembered cell means the next cell entered counts as new, even if it
            ' is the one left.
            _lastHoveredRow = -2
            _lastHoveredCol = ""
            ToolTipColorReason.HideHint()
        End If
    End Sub

    Private Sub viewPaymentDetails_MouseLeave(sender As Object, e As System.EventArgs) Handles viewPaymentDetails.MouseLeave
        _lastHoveredRow = -2
        _lastHoveredCol = ""
        ToolTipColorReason.HideHint()
    End Sub

    ''' <summary>
    ''' Returns the hint for a payment-detail cell, or an empty string when the cell has nothing to
    ''' explain; the caller shows a hint only for non-empty text. The text depends on ROW_TYPE and
    ''' the column: paid and adjustment amounts on P and A rows, transaction codes on P and A rows,
    ''' reason codes on A and N rows, and the balance on T rows.
    ''' </summary>
    Private Function GetCellColorReason(rowHandle As Integer, col As DevExpress.XtraGrid.Columns.GridColumn) As String
        If col Is Nothing Then Return String.Empty

        Dim rowType As String = Convert.ToString(viewPaymentDetails.GetRowCellValue(rowHandle, "ROW_TYPE"))
        Dim fieldname As String = col.FieldName

        If rowType = "P" OrElse rowType = "A" Then
            ' A paid or adjustment cell is compared with the row's AMOUNT, and a message is
            ' returned only when both are numeric and differ.
            If fieldname = "PRI_PAID" OrElse fieldname = "SEC_PAID" OrElse fieldname = "TER_PAID" OrElse fieldname = "ADJ" Then
                With viewPaymentDetails
                    If IsNumeric(.GetRowCellValue(rowHandle, col)) AndAlso IsNumeric(.GetRowCellValue(rowHandle, "AMOUNT")) Then
                        ' Both values are compared as Decimal. For example, 10.40 and 10.20
                        ' differ, so a hint is shown for that difference.
                        If CDec(.GetRowCellValue(rowHandle, col)) <> CDec(.GetRowCellValue(rowHandle, "AMOUNT")) Then
                            Dim value1 As Decimal = .GetRowCellValue(rowHandle, col)
                            Dim value2 As Decimal = .GetRowCellValue(rowHandle, "AMOUNT")
                            Return $"The amount of {value1.ToString("C")} has been changed from what was in the ERA ({value2.ToString("C")})"
                        End If
                    End If
                End With
            ElseIf fieldname = "TRANSACTION_CODE" Then
                ' Messages are appended to this string, so one code can produce both the
                ' partial-payment note and the priority note.
                Dim ColorToolTip As String = ""
                With viewPaymentDetails
                    Dim transactionCode As String = Convert.ToString(.GetRowCellValue(rowHandle, col))
                    Dim priorityCode As String = Convert.ToString(.GetRowCellValue(rowHandle, "PAYER_PRIORITY"))
                    ' Appearing in any of the three partial-payment lists triggers the note,
                    ' whatever the payer priority.
                    If cboPPIP.Properties.Items.Contains(transactionCode) OrElse cboPSIP.Properties.Items.Contains(transactionCode) OrElse cboPTIP.Properties.Items.Contains(transactionCode) Then
                        ColorToolTip = $"Transaction Code is a Partial Payment Code. This will keep responsibility from moving forward! "
                    End If
                    ' The priority check runs only on P rows. A code passes when it is in the
                    ' partial list or the regular list for that priority. For example, with
                    ' priority S and the code only in cboPSIP, the partial note is the whole
                    ' result. A code in no list with priority P gives only the primary message,
                    ' without a leading line break.
                    If rowType = "P" Then
                        Select Case priorityCode
                            Case "P"
                                If Not cboPPIP.Properties.Items.Contains(transactionCode) AndAlso Not cboPIP.Properties.Items.Contains(transactionCode) Then
                                    If ColorToolTip <> "" Then
                                        ' The line break is added only when earlier text exists,
                                        ' so a single message never starts with a blank line.
                                        ColorToolTip = $"{ColorToolTip}{vbCrLf}"
                                    End If
                                    ColorToolTip = $"{ColorToolTip}We detected this payer to be a primary payer, but this Transaction code is not valid for the Primary payer. "
                                End If
                            Case "S"
                                If Not cboPSIP.Properties.Items.Contains(transactionCode) AndAlso Not cboSIP.Properties.Items.Contains(transactionCode) Then
                                    If ColorToolTip <> "" Then
                                        ColorToolTip = $"{ColorToolTip}{vbCrLf}"
                                    End If
                                    ColorToolTip = $"{ColorToolTip}We detected this payer to be a Secondary payer, but this Transaction code is not valid for the Secondary payer. "
                                End If
                            Case "T"
                                If Not cboPTIP.Properties.Items.Contains(transactionCode) AndAlso Not cboTIP.Properties.Items.Contains(transactionCode) Then
                                    If ColorToolTip <> "" Then
                                        ColorToolTip = $"{ColorToolTip}{vbCrLf}"
                                    End If
                                    ColorToolTip = $"{ColorToolTip}We detected this payer to be a Tertiary payer, but this Transaction code is not valid for the Tertiary payer. "
                                End If
                        End Select
                    End If
                End With
                Return ColorToolTip
            ElseIf fieldname = ("REASON") AndAlso rowType = "A" Then
                ' A reason code containing "*" gets a message pointing to the reason code setup,
                ' on A rows here and on N rows below.
                If viewPaymentDetails.GetRowCellValue(rowHandle, col).ToString.Contains("*") Then
                    Return $"This Reason Code is Missing from your list. Use Billing\ERA Reason Codes to Add it!"
                End If
            End If
        ElseIf rowType = "T" AndAlso fieldname = "BALANCE" Then
            Dim value = viewPaymentDetails.GetRowCellValue(rowHandle, col)
            If IsNumeric(value) Then
                Dim dblValue As Decimal = CDec(value)
                If dblValue > 0 Then
                    Return "Balance is positive — the claim has an outstanding balance remaining."
                ElseIf dblValue < 0 Then
                    Return "Balance is negative — an overpayment or credit exists on this claim."
                Else
                    Return "Balance is zero — the claim is fully paid."
                End If
            End If
            Return "Balance is zero — the claim is fully paid."
        ElseIf rowType = "N" AndAlso fieldname = "REASON" Then
            If viewPaymentDetails.GetRowCellValue(rowHandle, col).ToString.Contains("*") Then
                Return $"This Reason Code is Missing from your list. Use Billing\ERA Reason Codes to Add it!"
            End If
        End If
        Return String.Empty
    End Function


    Private Sub ckMultiSelect_CheckedChanged(sender As System.Object, e As System.EventArgs)

    End Sub

    Private Sub cmdChooseAnERA_Click(sender As System.Object, e As System.EventArgs) Handles cmdChooseAnERA.Click
        ' The find filter is cleared before switching to the check-details tab.
        viewERAFiles.ClearFindFilter()
        TabbedControlGroupAutoPost.SelectedTabPage = lcgTabCheckDetails
    End Sub
    Private Sub cmdPost_Click(sender As System.Object, e As System.EventArgs) Handles cmdPost.Click
        ' Posting runs only when at least one payment-detail row is selected; otherwise the click
        ' does nothing.
        If viewPaymentDetails.SelectedRowsCount > 0 Then
            PostERA()
        End If
    End Sub

    Private Sub cmdUnpostERAs_Click(sender As System.Object, e As System.EventArgs) Handles cmdUnpostERAs.Click
        Dim x As Integer
        Dim sNotPosted As String = ""
        Dim iSelectedRows() As Int32 = viewERAFiles.GetSelectedRows
        Dim sERAUIDs As String


        If iSelectedRows.Count > 0 Then

            ' Every selected row whose POSTED_ON is blank is collected into one list of check
            ' numbers and amounts, so the user sees every offender at once.
            For x = 0 To iSelectedRows.Count - 1
                If Convert.ToString(viewERAFiles.GetRowCellValue(iSelectedRows(x), "POSTED_ON")) = "" Then
                    sNotPosted += "Check # " & viewERAFiles.GetRowCellValue(iSelectedRows(x), "CHECK_NUMBER") & " for " & viewERAFiles.GetRowCellValue(iSelectedRows(x), "Amount") & vbCrLf
                End If
            Next

            ' If any selected check is unposted, nothing is un-posted at all, even for the posted
            ' checks in the selection.
            If sNotPosted <> "" Then
                MsgBox("You cannot select a check which has not been posted to un-post. The following check(s) have not been posted!" & vbCrLf & vbCrLf & sNotPosted, MsgBoxStyle.OkOnly, "Checks Selected Have Not Been Posted")
                Exit Sub
            End If

            Select Case iSelectedRows.Count
                Case 0
                    Exit Sub
                Case 1
                    If MsgBox("Are you sure you wish to permanently delete all entries in your billing tables related to this ERA? ", MsgBoxStyle.OkCancel Or MsgBoxStyle.AbortRetryIgnore Or MsgBoxStyle.DefaultButton3, "Confirm Un-Post ERA") <> vbYes Then Exit Sub
                Case Is > 1
                    If MsgBox("Are you sure you wish to permanently delete all entries in your billing tables related to these " & iSelectedRows.Count & " ERAs? ", MsgBoxStyle.OkCancel Or MsgBoxStyle.AbortRetryIgnore Or MsgBoxStyle.DefaultButton3, "Confirm Un-Post ERA") <> vbYes Then Exit Sub
            End Select

            sERAUIDs = ""
            If iSelectedRows.Count > 0 Then
                ' Only numeric UIDs are joined, each followed by a comma that is trimmed below.
                ' For example, UIDs 12 and 15 give "12,15," and then "12,15".
                For x = 0 To iSelectedRows.Count - 1
                    If IsNumeric(viewERAFiles.GetRowCellValue(iSelectedRows(x), "UID")) Then
                        sERAUIDs = sERAUIDs & viewERAFiles.GetRowCellValue(iSelectedRows(x), "UID") & ","
                    End If
                Next
            End If

            If sERAUIDs.Length > 0 Then
                sERAUIDs = sERAUIDs.Substring(0, sERAUIDs.Length - 1)

                ' The stored procedure receives the UIDs as one comma-separated string parameter.
                Using cmd As New SqlClient.SqlCommand("usp_UnpostERAs", cnLocal)
                    cmd.CommandType = CommandType.StoredProcedure
                    cmd.Parameters.AddWithValue("@ERA_UIDs", sERAUIDs)
                    cmd.ExecuteNonQuery()
                End Using

                ' The same UIDs are split back out so each gets its own parameter. For two UIDs
                ' the statement ends with IN (@ERA_UID0,@ERA_UID1), and the loop below binds 12
                ' and 15 to those names in the same order.
                Dim uidValues() As String = sERAUIDs.Split(","c)
                Dim uidParams As New List(Of String)
                For x = 0 To uidValues.Length - 1
                    uidParams.Add("@ERA_UID" & x)
                Next

                Using cmd As New SqlClient.SqlCommand("UPDATE ERA_POST_HISTORY SET UNPOSTED_ON = @UNPOSTED_ON, UNPOSTED_BY = @UNPOSTED_BY WHERE ERA_UID IN (" & String.Join(",", uidParams) & ");", cnLocal)
                    ' The history row records the local time and the user name shown on the main
                    ' form.
                    cmd.Parameters.AddWithValue("@UNPOSTED_ON", Now)
                    cmd.Parameters.AddWithValue("@UNPOSTED_BY", frmMain2.lblCurrentUser.Text)
                    For x = 0 To uidValues.Length - 1
                        cmd.Parameters.AddWithValue(uidParams(x), uidValues(x))
                    Next
                    ' A failed history update is reported in a message box, and the refresh below
                    ' still runs.
                    Try
                        cmd.ExecuteNonQuery()
                    Catch ex As Exception
                        MsgBox(ex.Message)
                    End Try
                End Using

                ' The find filter is cleared before reloading, so the refreshed lists are not
                ' narrowed by an earlier search.
                viewERAFiles.ClearFindFilter()
                LoadERAFiles()
                LoadPostHistory()
            End If
        End If
    End Sub
    Private Sub viewPostHistory_RowCellStyle(sender As Object, e As DevExpress.XtraGrid.Views.Grid.RowCellStyleEventArgs) Handles viewPostHistory.RowCellStyle
        ' The payment amount is compared with Check_Amount after converting both to Integer, and
        ' mismatches are shaded salmon. Non-numeric values leave the cell transparent.
        If e.Column.FieldName.ToUpper = "PAYMENT_AMOUNT" Then
            With viewPostHistory
                If IsNumeric(.GetRowCellValue(e.RowHandle, e.Column)) And IsNumeric(.GetRowCellValue(e.RowHandle, "Check_Amount")) Then
                    If CInt(.GetRowCellValue(e.RowHandle, e.Column)) <> CInt(.GetRowCellValue(e.RowHandle, "Check_Amount")) Then
                        e.Appearance.BackColor = Color.Salmon
                    Else
                        e.Appearance.BackColor = Color.Transparent
                    End If
                Else
                    e.Appearance.BackColor = Color.Transparent
                End If
            End With
        ElseIf (e.Column.FieldName.ToUpper = "POSTED_ON") Or (e.Column.FieldName.ToUpper = "POSTED_BY") Then
            With viewPostHistory
                ' When the row carries an UNPOSTED_BY value, POSTED_ON and POSTED_BY are drawn red
                ' and struck through. The matching hover hint in viewPostHistory_MouseMove names
                ' who un-posted the row and when.
                If Convert.ToString(.GetRowCellValue(e.RowHandle, "UNPOSTED_BY")) <> "" Then
                    e.Appearance.ForeColor = Color.Red
                    e.Appearance.Font = New Font(e.Appearance.Font, FontStyle.Strikeout)
                Else
                    e.Appearance.BackColor = Color.Transparent
                End If
            End With
        End If
    End Sub
    Private Sub viewPaymentDetails_RowCellClick(sender As Object, e As DevExpress.XtraGrid.Views.Grid.RowCellClickEventArgs) Handles viewPaymentDetails.RowCellClick
        ' The match flyout opens only for NOTE clicks on B rows whose BILLING is blank, so rows
        ' that already have a billing record do nothing.
        If e.Column.FieldName = "NOTE" Then
            Dim rowType As String = Convert.ToString(viewPaymentDetails.GetRowCellValue(e.RowHandle, "ROW_TYPE"))
            If rowType = "B" Then
                Dim strBillingID As String = Convert.ToString(viewPaymentDetails.GetRowCellValue(e.RowHandle, "BILLING"))
                If String.IsNullOrWhiteSpace(strBillingID) Then
                    ' The clicked row handle is kept in iActiveBillingRow, and the match details
                    ' are loaded before the flyout is shown.
                    iActiveBillingRow = e.RowHandle
                    LoadERADetailsForMatch()
                    cmdOKFindBilling.Enabled = False
                    ' Setting both lookups to -1 clears the previous selection.
                    ' lupPatient_EditValueChanged ignores -1, so this reset does not load a
                    ' billing list.
                    lupPatient.EditValue = -1
                    lupBilling.EditValue = -1
                    ckIncludeZero.Checked = False
                    ' The flyout's beak is placed at the current screen mouse position.
                    FlyoutPanelMatchBilling.ShowBeakForm(MousePosition)
                    viewPaymentDetails.FocusedColumn = viewPaymentDetails.Columns("BALANCE")
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' The OK button is disabled first and is enabled only when every row in tblMatchData has a
    ''' numeric MATCH; the first non-numeric value leaves it disabled. An empty table leaves it
    ''' enabled.
    ''' </summary>
    Private Sub CheckToEnableMatchOKButton()
        cmdOKFindBilling.Enabled = False
        For Each row As DataRow In tblMatchData.Rows
            If Not IsNumeric(row("MATCH")) Then Exit Sub
        Next
        cmdOKFindBilling.Enabled = True
    End Sub

    Private Sub cmdCancelFindBilling_Click(sender As Object, e As EventArgs) Handles cmdCancelFindBilling.Click
        FlyoutPanelMatchBilling.HideBeakForm()
    End Sub

    Private Sub lupPatient_EditValueChanged(sender As Object, e As EventArgs) Handles lupPatient.EditValueChanged
        ' The typed text is saved on every change, before the selected value is checked.
        _currentSearchText = lupPatient.Text

        ' Only non-negative numeric values are looked up, which skips the -1 reset from the NOTE
        ' click.
        If IsNumeric(lupPatient.EditValue) AndAlso lupPatient.EditValue > -1 Then
            ' The UID is put straight into a DataTable filter expression, which matches the
            ' numeric values that pass the check above.
            Dim drs As DataRow() = tblPatLookup.Select("UID=" & lupPatient.EditValue)
            If drs.Length > 0 Then
                ' The chosen patient is shown as "LNAME, FNAME MIDDLE" from the first matching
                ' row, and the billing lookup is then reloaded for that patient.
                txtPatientSelected.EditValue = drs(0)("LNAME") & ", " & drs(0)("FNAME") & " " & drs(0)("MIDDLE")
                LoadBillingLookupTable()
            End If
        End If
    End Sub

    Private Sub cmdExcelPostHx_Click(sender As Object, e As EventArgs) Handles cmdExcelPostHx.Click
        ' The post history is exported to an in-memory workbook in WYSIWYG form, so the appearance
        ' from viewPostHistory_RowCellStyle is carried over.
        Using stream As New System.IO.MemoryStream()
            Dim options As New DevExpress.XtraPrinting.XlsxExportOptionsEx With {.ExportType = DevExpress.Export.ExportType.WYSIWYG}
            viewPostHistory.ExportToXlsx(stream, options)
            ' The stream is rewound so frmSpreadsheet reads the workbook from its start, not from
            ' the end where the export left it.
            stream.Seek(0, IO.SeekOrigin.Begin)
            Dim spreadsheet As New frmSpreadsheet(stream, Me)
            spreadsheet.MdiParent = frmMain2
            spreadsheet.Show()
        End Using
    End Sub

    Private Sub viewPostHistory_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles viewPostHistory.MouseMove
        Dim hitInfo = viewPostHistory.CalcHitInfo(e.Location)

        If hitInfo.InRowCell Then
            Dim rowHandle = hitInfo.RowHandle
            Dim colFieldName = hitInfo.Column?.FieldName

            If rowHandle = _lastHoveredRow AndAlso colFieldName = _lastHoveredCol Then Exit Sub

            _lastHoveredRow = rowHandle
            _lastHoveredCol = colFieldName

            Dim toolTipText = GetCellColorReason(rowHandle, hitInfo.Column)
            ' The un-post hint depends only on the row's UNPOSTED_BY value; when it is blank, any
            ' open hint is hidden.
            If Convert.ToString(viewPostHistory.GetRowCellValue(rowHandle, "UNPOSTED_BY")) <> "" Then
                Dim WhoUnposted As String = $"Unposted by {Convert.ToString(viewPostHistory.GetRowCellValue(rowHandle, "UNPOSTED_BY"))} on {Convert.ToString(viewPostHistory.GetRowCellValue(rowHandle, "UNPOSTED_ON"))}"
                toolTipWhoUnposted.HideHint()
                toolTipWhoUnposted.ShowHint(WhoUnposted, viewPostHistory.GridControl.PointToScreen(e.Location))
            Else
                toolTipWhoUnposted.HideHint()
            End If
        Else
            ' Uses the same hover fields as the payment-details grid, so moving between grids
            ' resets them here or in the leave handlers.
            _lastHoveredRow = -2
            _lastHoveredCol = ""
            toolTipWhoUnposted.HideHint()
        End If
    End Sub

    Private Sub viewPostHistory_MouseLeave(sender As Object, e As System.EventArgs) Handles viewPostHistory.MouseLeave
        _lastHoveredRow = -2
        _lastHoveredCol = ""
        toolTipWhoUnposted.HideHint()
    End Sub

    Private Sub lupBilling_EditValueChanged(sender As Object, e As EventArgs) Handles lupBilling.EditValueChanged
        ' Every change of the selected billing reloads its detail items, including the reset to -1
        ' from the NOTE click.
        LoadDetailItemsForSelectedBilling()
    End Sub
End Class
