' Event handlers for the billing form's detail grid (viewDetails inside gridDetails). They fill
' defaults into new service lines and then copy carry-over fields from the last data row. They
' colour rows by CODE_TYPE, shade read-only columns, nudge service dates from the keypad, blank
' zero payment totals, and filter the grid to charge lines. The rest save the user's column-set
' choice to USER_SETTINGS and open an EOB form from a check-number link. They share form state
' such as blnLoading, dtpDefaultEntryDate, lupProvider, tknDxCodes and the cnLocal connection,
' which ADO.NET requires to be open before the commands here run.
Imports System.Data.SqlClient
Imports DevExpress.Utils.DragDrop
Imports DevExpress.Utils.Menu
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid

Partial Public Class frmBilling
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Works in two passes. First, every cell that is empty or of the wrong kind gets a default.
    ''' Then, if an earlier data row exists, several fields are overwritten with that row's values,
    ''' so the carried values win over the defaults. blnLoading is held True while these values are
    ''' written and reset at the end.
    ''' </summary>
    Private Sub viewDetails_InitNewRow(sender As Object, e As InitNewRowEventArgs) Handles viewDetails.InitNewRow
        blnLoading = True
        With viewDetails
            ' Numeric fields are tested with IsNumeric, so a cell that already holds a number is
            ' left alone and only missing or non-numeric values are replaced.
            If Not IsNumeric(.GetRowCellValue(e.RowHandle, "UID")) Then
                .SetRowCellValue(e.RowHandle, "UID", -1)
            End If
            If Not IsNumeric(.GetRowCellValue(e.RowHandle, "ITEM_ORDER")) Then
                ' The order value is the view's RowCount at the moment the new row is initialised.
                .SetRowCellValue(e.RowHandle, "ITEM_ORDER", .RowCount)
            End If
            If Not IsNumeric(.GetRowCellValue(e.RowHandle, "Include_On_CMS")) Then
                .SetRowCellValue(e.RowHandle, "Include_On_CMS", 1)
            End If
            If Not IsNumeric(.GetRowCellValue(e.RowHandle, "Include_On_UB04")) Then
                .SetRowCellValue(e.RowHandle, "Include_On_UB04", 1)
            End If
            If Not IsNumeric(.GetRowCellValue(e.RowHandle, "PAY_TYPE")) Then
                .SetRowCellValue(e.RowHandle, "PAY_TYPE", "")
            End If
            If Not IsNumeric(.GetRowCellValue(e.RowHandle, "ERA_UID")) Then
                .SetRowCellValue(e.RowHandle, "ERA_UID", -1)
            End If
            If Not IsNumeric(.GetRowCellValue(e.RowHandle, "Taxable")) Then
                .SetRowCellValue(e.RowHandle, "Taxable", 0)
            End If

            'dos from
            If Not IsDate(.GetRowCellValue(e.RowHandle, "DOS_From")) Then
                'get this from the parent batch.
                If dtpDefaultEntryDate > CDate("01/01/1900") Then
                    ' A default entry date later than 1900 is treated as set and used for the
                    ' service start date; otherwise today's date is used.
                    .SetRowCellValue(e.RowHandle, "DOS_From", dtpDefaultEntryDate)
                Else
                    .SetRowCellValue(e.RowHandle, "DOS_From", Today)
                End If
            End If

            ' DOS_To follows the same rule as DOS_From, so both dates start equal for a new row.
            If Not IsDate(.GetRowCellValue(e.RowHandle, "DOS_To")) Then
                'get this from the parent batch.
                If dtpDefaultEntryDate > CDate("01/01/1900") Then
                    .SetRowCellValue(e.RowHandle, "DOS_To", dtpDefaultEntryDate)
                Else
                    .SetRowCellValue(e.RowHandle, "DOS_To", Today)
                End If
            End If

            ' Provider is left untouched while blnAddingNewProvider is True. Otherwise a numeric
            ' lupProvider value is used, or -1 when the lookup has none.
            If Not blnAddingNewProvider Then
                If Not IsNumeric(.GetRowCellValue(e.RowHandle, "Provider")) Then
                    If IsNumeric(lupProvider.EditValue) Then
                        .SetRowCellValue(e.RowHandle, "Provider", lupProvider.EditValue)
                    Else
                        .SetRowCellValue(e.RowHandle, "Provider", -1)
                    End If
                End If
            End If

            If Convert.ToString(.GetRowCellValue(e.RowHandle, "DXPointers")) = "" Then
                ' Builds one pointer letter per selected diagnosis code, capped at four. For
                ' example, two selected codes give "AB", and five or more give "ABCD".
                If tknDxCodes.SelectedItems.Count > 3 Then
                    .SetRowCellValue(e.RowHandle, "DXPointers", "ABCD")
                ElseIf tknDxCodes.SelectedItems.Count > 2 Then
                    .SetRowCellValue(e.RowHandle, "DXPointers", "ABC")
                ElseIf tknDxCodes.SelectedItems.Count > 1 Then
                    .SetRowCellValue(e.RowHandle, "DXPointers", "AB")
                ElseIf tknDxCodes.SelectedItems.Count > 0 Then
                    .SetRowCellValue(e.RowHandle, "DXPointers", "A")
                Else
                    .SetRowCellValue(e.RowHandle, "DXPointers", "")
                End If
            End If
            ' Convert.ToString turns Nothing and DBNull into an empty string, so these checks
            ' store a real empty string in text cells that would otherwise hold nulls.
            If Convert.ToString(.GetRowCellValue(e.RowHandle, "CPT")) = "" Then
                .SetRowCellValue(e.RowHandle, "CPT", "")
            End If
            If Convert.ToString(.GetRowCellValue(e.RowHandle, "M1")) = "" Then
                .SetRowCellValue(e.RowHandle, "M1", "")
            End If
            If Convert.ToString(.GetRowCellValue(e.RowHandle, "M2")) = "" Then
                .SetRowCellValue(e.RowHandle, "M2", "")
            End If
            If Convert.ToString(.GetRowCellValue(e.RowHandle, "M3")) = "" Then
                .SetRowCellValue(e.RowHandle, "M3", "")
            End If
            If Convert.ToString(.GetRowCellValue(e.RowHandle, "M4")) = "" Then
                .SetRowCellValue(e.RowHandle, "M4", "")
            End If
            If Convert.ToString(.GetRowCellValue(e.RowHandle, "POS")) = "" Then
                .SetRowCellValue(e.RowHandle, "POS", "")
            End If

            ' Money and count fields default to 0, except Units, which defaults to 1.
            If Not IsNumeric(.GetRowCellValue(e.RowHandle, "Amount")) Then
                .SetRowCellValue(e.RowHandle, "Amount", 0)
            End If
            If Not IsNumeric(.GetRowCellValue(e.RowHandle, "Extended")) Then
                .SetRowCellValue(e.RowHandle, "Extended", 0)
            End If
            If Not IsNumeric(.GetRowCellValue(e.RowHandle, "Units")) Then
                .SetRowCellValue(e.RowHandle, "Units", 1)
            End If
            If Not IsNumeric(.GetRowCellValue(e.RowHandle, "Expected")) Then
                .SetRowCellValue(e.RowHandle, "Expected", 0)
            End If
            If Not IsNumeric(.GetRowCellValue(e.RowHandle, "Anesthesia_Minutes")) Then
                .SetRowCellValue(e.RowHandle, "Anesthesia_Minutes", 0)
            End If

            ' Code-like fields such as Payment_Method and NDC_Unit_Type default to -1, while flags
            ' and amounts default to 0.
            If Not IsNumeric(.GetRowCellValue(e.RowHandle, "Patient_Portion")) Then
                .SetRowCellValue(e.RowHandle, "Patient_Portion", 0)
            End If
            If Not IsNumeric(.GetRowCellValue(e.RowHandle, "Payment_Method")) Then
                .SetRowCellValue(e.RowHandle, "Payment_Method", -1)
            End If
            If Not IsNumeric(.GetRowCellValue(e.RowHandle, "Print_Note_Statement")) Then
                .SetRowCellValue(e.RowHandle, "Print_Note_Statement", 0)
            End If
            If Not IsNumeric(.GetRowCellValue(e.RowHandle, "Print_Note_Claim")) Then
                .SetRowCellValue(e.RowHandle, "Print_Note_Claim", 0)
            End If
            If Not IsNumeric(.GetRowCellValue(e.RowHandle, "Charge_Patient_Only")) Then
                .SetRowCellValue(e.RowHandle, "Charge_Patient_Only", 0)
            End If
            If Not IsNumeric(.GetRowCellValue(e.RowHandle, "RVU")) Then
                .SetRowCellValue(e.RowHandle, "RVU", 0)
            End If

            If Convert.ToString(.GetRowCellValue(e.RowHandle, "NDC_Code")) = "" Then
                .SetRowCellValue(e.RowHandle, "NDC_Code", "")
            End If
            If Not IsNumeric(.GetRowCellValue(e.RowHandle, "NDC_Units")) Then
                .SetRowCellValue(e.RowHandle, "NDC_Units", 0)
            End If
            If Not IsNumeric(.GetRowCellValue(e.RowHandle, "NDC_Unit_Type")) Then
                .SetRowCellValue(e.RowHandle, "NDC_Unit_Type", -1)
            End If
            If Not IsNumeric(.GetRowCellValue(e.RowHandle, "NDC_Unit_Price")) Then
                .SetRowCellValue(e.RowHandle, "NDC_Unit_Price", 0)
            End If

            If Convert.ToString(.GetRowCellValue(e.RowHandle, "Entered_By")) = "" Then
                ' The entering user is taken from the main form's current-user label, and the
                ' entry time from the local clock.
                .SetRowCellValue(e.RowHandle, "Entered_By", frmMain2.lblCurrentUser.Text)
            End If
            If Not IsDate(.GetRowCellValue(e.RowHandle, "Entered_On")) Then
                .SetRowCellValue(e.RowHandle, "Entered_On", Now())
            End If
        End With

        'get the last entered service and copy the fields over that carry from service to service.
        If viewDetails.RowCount > 0 Then
            Dim intPreviousRow As Integer = -1
            ' DataRowCount - 1 is the index of the last data row. With no data rows it becomes -1,
            ' GetRowHandle returns a negative handle, and the check below skips the copy.
            intPreviousRow = viewDetails.GetRowHandle(viewDetails.DataRowCount - 1)
            If intPreviousRow >= 0 Then
                With viewDetails
                    ' These copies overwrite the defaults computed above, including the Provider
                    ' even when blnAddingNewProvider is set. This keeps consecutive service lines
                    ' on the same dates, pointers, provider, place of service and pay type.
                    .SetRowCellValue(e.RowHandle, "Include_On_CMS", .GetRowCellValue(intPreviousRow, "Include_On_CMS"))
                    .SetRowCellValue(e.RowHandle, "Include_On_UB04", .GetRowCellValue(intPreviousRow, "Include_On_UB04"))

                    .SetRowCellValue(e.RowHandle, "DOS_From", .GetRowCellValue(intPreviousRow, "DOS_From"))
                    .SetRowCellValue(e.RowHandle, "DOS_To", .GetRowCellValue(intPreviousRow, "DOS_To"))

                    .SetRowCellValue(e.RowHandle, "DXPointers", .GetRowCellValue(intPreviousRow, "DXPointers"))
                    .SetRowCellValue(e.RowHandle, "Provider", .GetRowCellValue(intPreviousRow, "Provider"))
                    .SetRowCellValue(e.RowHandle, "POS", .GetRowCellValue(intPreviousRow, "POS"))

                    .SetRowCellValue(e.RowHandle, "PAY_TYPE", .GetRowCellValue(intPreviousRow, "PAY_TYPE"))

                    .SetRowCellValue(e.RowHandle, "Include_On_UB04", .GetRowCellValue(intPreviousRow, "Include_On_UB04"))

                End With
            End If
        End If

        blnLoading = False
    End Sub

    ''' <summary>
    ''' Read-only columns are painted with a system colour so they stand apart from editable cells.
    ''' </summary>
    Private Sub viewDetails_RowCellStyle(sender As Object, e As RowCellStyleEventArgs) Handles viewDetails.RowCellStyle
        If e.Column.ReadOnly Then
            e.Appearance.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        End If
    End Sub

    ''' <summary>
    ''' In the two service-date columns, the numeric keypad's + and - keys move the focused date
    ''' forward or back by one day. If the focused cell holds no valid date, any key pressed there
    ''' first sets it to today.
    ''' </summary>
    Private Sub gridDetails_ProcessGridKey(sender As Object, e As KeyEventArgs) Handles gridDetails.ProcessGridKey
        Dim focuseddate As Date
        If {"DOS_From", "DOS_To"}.Contains(viewDetails.FocusedColumn.FieldName) Then
            If IsDate(viewDetails.GetFocusedValue()) Then
                focuseddate = viewDetails.GetFocusedValue
                If e.KeyCode = Keys.Add Then
                    viewDetails.SetFocusedValue(focuseddate.AddDays(1))
                ElseIf e.KeyCode = Keys.Subtract Then
                    viewDetails.SetFocusedValue(focuseddate.AddDays(-1))
                End If
            Else
                viewDetails.SetFocusedValue(Today)
            End If
        End If
    End Sub

    Private Sub viewDetails_RowStyle(sender As Object, e As RowStyleEventArgs) Handles viewDetails.RowStyle

        Select Case Convert.ToString(viewDetails.GetRowCellValue(e.RowHandle, "CODE_TYPE"))
            Case "1", "2", "3", "4", "5", "6"
                e.Appearance.BackColor = colorInsPaymentLines
            Case "P", "X"
                e.Appearance.BackColor = colorPatientPaymentLines
            Case "A", "I"
                e.Appearance.BackColor = colorAdjustmentLines
            Case "C", "H", "V", "T"
                e.Appearance.BackColor = colorChargeLines
            Case Else
                e.Appearance.BackColor = colorChargeLines
        End Select

    End Sub

    ''' <summary>
    ''' Has no Handles clause, so it runs only when attached with AddHandler. It copies the grid's
    ''' computed insert position, indicator, action and cursor into the generic drag arguments, and
    ''' marks the grid arguments handled.
    ''' </summary>
    Private Sub Behavior_DragOver(ByVal sender As Object, ByVal e As DragOverEventArgs)
        Dim grE As DragOverGridEventArgs = DragOverGridEventArgs.GetDragOverGridEventArgs(e)
        e.InsertType = grE.InsertType
        e.InsertIndicatorLocation = grE.InsertIndicatorLocation
        e.Action = grE.Action
        Cursor.Current = grE.Cursor
        grE.Handled = True
    End Sub

    ''' <summary>
    ''' Only the displayed text changes: non-numeric or zero totals in the three payment columns
    ''' show blank, while the underlying cell values stay as they are.
    ''' </summary>
    Private Sub viewDetails_CustomColumnDisplayText(sender As Object, e As CustomColumnDisplayTextEventArgs) Handles viewDetails.CustomColumnDisplayText
        Select Case e.Column.FieldName
            Case "Patient_Payments", "Insurance_Payments", "Adjustments"
                If Not IsNumeric(e.Value) Then
                    e.DisplayText = ""
                Else
                    If e.Value = 0 Then
                        e.DisplayText = ""
                    End If
                End If
        End Select
    End Sub

    Private Sub viewDetails_OnRowDragDrop(sender As Object, e As DragDropEventArgs)
    End Sub

    ''' <summary>
    ''' When checked, the filter keeps only the charge codes C, H, V and T, the same set RowStyle
    ''' colours as charges. Unchecking removes the filter entirely.
    ''' </summary>
    Private Sub ckHidePayments_CheckedChanged(sender As Object, e As ItemClickEventArgs) Handles ckHidePayments.CheckedChanged
        If ckHidePayments.Checked Then
            viewDetails.Columns("CODE_TYPE").FilterInfo = New ColumnFilterInfo("[CODE_TYPE] IN ('C', 'H', 'V', 'T')")
        Else
            viewDetails.Columns("CODE_TYPE").ClearFilter()
        End If
    End Sub

    ''' <summary>
    ''' Deletes and inserts in one batch, so each user keeps a single CHANGE_COLUMNS row for
    ''' BILLING. The letter stored is chosen from the first checked option in the order Charge (C),
    ''' Payment (P), SwitchNew (N), falling back to A. A failure is shown in a message box and not
    ''' raised further.
    ''' </summary>
    Private Sub UpdateUserPreferenceOnColumns()
        Using cmd As New SqlClient.SqlCommand("DELETE FROM USER_SETTINGS WHERE USER_CODE=@USER AND AREA='BILLING' AND SELECTION='CHANGE_COLUMNS'; INSERT INTO [USER_SETTINGS] ([USER_CODE],[AREA],[SELECTION],[INT_VALUE],[STR_VALUE]) VALUES (@USER,'BILLING','CHANGE_COLUMNS',-1,@PREFERENCE)", cnLocal)
            cmd.Parameters.AddWithValue("@USER", frmMain2.lblCurrentUser.Text)
            If ckColumnsCharge.Checked Then
                cmd.Parameters.AddWithValue("@PREFERENCE", "C")
            ElseIf ckColumnsPayment.Checked Then
                cmd.Parameters.AddWithValue("@PREFERENCE", "P")
            ElseIf ckColumnsSwitchNew.Checked Then
                cmd.Parameters.AddWithValue("@PREFERENCE", "N")
            Else
                cmd.Parameters.AddWithValue("@PREFERENCE", "A")
            End If
            Try
                cmd.ExecuteNonQuery()
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Using
    End Sub

    Private Sub cmdDetailGridOptions_ItemClick(sender As Object, e As ItemClickEventArgs) Handles cmdDetailGridOptions.ItemClick
        ' Settings are reloaded only when the options dialog closes with OK, so a cancelled dialog
        ' leaves the grid as it was.
        If frmBillingDetailUserOptions.ShowDialog = System.Windows.Forms.DialogResult.OK Then
            LoadUserSettings()
        End If
    End Sub

    ''' <summary>
    ''' Looks up the check number in ERAS only to confirm that it exists. The form is then opened by
    ''' check number, and the UID found is not passed on.
    ''' </summary>
    Private Sub riLinkCheckNumber_OpenLink(sender As Object, e As OpenLinkEventArgs)
        Dim intUID As Integer = -1
        Using cmd As New SqlClient.SqlCommand("SELECT UID FROM ERAS WHERE CHECK_NUMBER=@CHECKNUMBER", cnLocal)
            cmd.Parameters.AddWithValue("@CHECKNUMBER", e.EditValue)

            Try
                Using myreader As SqlDataReader = cmd.ExecuteReader()
                    ' If several ERAs share the check number, each row read overwrites intUID, so
                    ' the last row returned is kept.
                    Do While myreader.Read
                        intUID = myreader(0)
                    Loop
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Using
        ' intUID is still -1 both when no row matched and when the query threw, so either case
        ' ends with the not-found message.
        If intUID = -1 Then
            MsgBox("The check number " & e.EditValue & " was not found in your ERA archives so we cannot load it for you.", MsgBoxStyle.OkOnly, "Check Number Not Found")
            Exit Sub
        End If
        ' The check number is passed wrapped in single quotes, with -1 and this form as the other
        ' arguments, and the new form opens as an MDI child of frmMain2.
        With New frmPrintEOB("'" & e.EditValue & "'", -1, Me)
            .MdiParent = frmMain2
            .Show()
        End With
    End Sub

End Class
