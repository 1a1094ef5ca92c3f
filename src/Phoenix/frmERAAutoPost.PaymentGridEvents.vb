' Handles events for the ERA payment review grids. RowCellStyle colors cells in the payment
' details view by ROW_TYPE: mismatched paid amounts, unsupported transaction codes or payers,
' non-zero balances, flagged reasons and missing billing. ShowingEditor decides which cells of
' each row type may be edited, mostly by checking whether TRANSACTION_CODE appears in the items of
' the form's combo boxes. Those combo box item lists therefore act as shared configuration for
' both coloring and editing. Double-clicks on the ERA file list pass control to
' ProcessSelectedERAs.
Imports System.ComponentModel
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo
Partial Public Class frmERAAutoPost
    Inherits System.Windows.Forms.Form

#Region "Events"

    ''' <summary>
    ''' Runs for every painted cell, so each check reads the row's values again. Cells matching no
    ''' branch keep the grid's default appearance.
    ''' </summary>
    Private Sub viewPaymentDetails_RowCellStyle(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowCellStyleEventArgs) _
        Handles viewPaymentDetails.RowCellStyle

        ' Convert.ToString turns a missing ROW_TYPE into an empty string, so such rows fall
        ' through every branch instead of throwing.
        If Convert.ToString(viewPaymentDetails.GetRowCellValue(e.RowHandle, "ROW_TYPE")) = "P" Or Convert.ToString(viewPaymentDetails.GetRowCellValue(e.RowHandle, "ROW_TYPE")) = "A" Then
            If e.Column.FieldName = "PRI_PAID" Or e.Column.FieldName = "SEC_PAID" Or e.Column.FieldName = "TER_PAID" Or e.Column.FieldName = "ADJ" Then
                Dim view As GridView = viewPaymentDetails
                ' Both the paid column and AMOUNT must be numeric before they are compared. For
                ' example, PRI_PAID 40.00 against AMOUNT 50.00 turns salmon, while 50.00 against
                ' 50.00, or a blank value, stays transparent.
                If IsNumeric(view.GetRowCellValue(e.RowHandle, e.Column)) And IsNumeric(view.GetRowCellValue(e.RowHandle, "AMOUNT")) Then
                    If CDec(view.GetRowCellValue(e.RowHandle, e.Column)) <> CDec(view.GetRowCellValue(e.RowHandle, "AMOUNT")) Then
                        e.Appearance.BackColor = Color.Salmon
                    Else
                        e.Appearance.BackColor = Color.Transparent
                    End If
                Else
                    e.Appearance.BackColor = Color.Transparent
                End If
            ElseIf e.Column.FieldName = "TRANSACTION_CODE" Then
                Dim view As GridView = viewPaymentDetails

                ' True when the code is in any of the cboPPIP, cboPSIP or cboPTIP lists.
                Dim bTransCodeSelected As Boolean = False

                'Check if TransactionCode has a supported value
                If cboPPIP.Properties.Items.Contains(Convert.ToString(view.GetRowCellValue(e.RowHandle, e.Column))) Then
                    bTransCodeSelected = True
                ElseIf cboPSIP.Properties.Items.Contains(Convert.ToString(view.GetRowCellValue(e.RowHandle, e.Column))) Then
                    bTransCodeSelected = True
                ElseIf cboPTIP.Properties.Items.Contains(Convert.ToString(view.GetRowCellValue(e.RowHandle, e.Column))) Then
                    bTransCodeSelected = True
                End If

                Dim bPayerSelected As Boolean = False

                ' Only "P" rows can set bPayerSelected. It is set when the code is in neither list
                ' that belongs to the row's PAYER_PRIORITY. For example, with priority "S" and a
                ' code found only in cboPPIP, the code is in neither cboPSIP nor cboSIP, so
                ' bPayerSelected is True. bTransCodeSelected is also True, which gives DarkViolet.
                If Convert.ToString(view.GetRowCellValue(e.RowHandle, "ROW_TYPE")) = "P" And Convert.ToString(view.GetRowCellValue(e.RowHandle, "PAYER_PRIORITY")) = "P" And Not cboPPIP.Properties.Items.Contains(Convert.ToString(view.GetRowCellValue(e.RowHandle, e.Column))) And Not cboPIP.Properties.Items.Contains(Convert.ToString(view.GetRowCellValue(e.RowHandle, e.Column))) Then
                    bPayerSelected = True
                ElseIf Convert.ToString(view.GetRowCellValue(e.RowHandle, "ROW_TYPE")) = "P" And Convert.ToString(view.GetRowCellValue(e.RowHandle, "PAYER_PRIORITY")) = "S" And Not cboPSIP.Properties.Items.Contains(Convert.ToString(view.GetRowCellValue(e.RowHandle, e.Column))) And Not cboSIP.Properties.Items.Contains(Convert.ToString(view.GetRowCellValue(e.RowHandle, e.Column))) Then
                    bPayerSelected = True
                ElseIf Convert.ToString(view.GetRowCellValue(e.RowHandle, "ROW_TYPE")) = "P" And Convert.ToString(view.GetRowCellValue(e.RowHandle, "PAYER_PRIORITY")) = "T" And Not cboPTIP.Properties.Items.Contains(Convert.ToString(view.GetRowCellValue(e.RowHandle, e.Column))) And Not cboTIP.Properties.Items.Contains(Convert.ToString(view.GetRowCellValue(e.RowHandle, e.Column))) Then
                    bPayerSelected = True
                End If

                ' If neither flag is set, no color is assigned here.
                If bTransCodeSelected And bPayerSelected Then
                    e.Appearance.BackColor = Color.DarkViolet
                ElseIf bPayerSelected Then
                    e.Appearance.BackColor = Color.MediumVioletRed
                ElseIf bTransCodeSelected Then
                    e.Appearance.BackColor = Color.PaleVioletRed
                End If
            ElseIf e.Column.FieldName = "REASON" And viewPaymentDetails.GetRowCellValue(e.RowHandle, "ROW_TYPE").ToString = "A" Then
                If viewPaymentDetails.GetRowCellValue(e.RowHandle, e.Column).ToString.Contains("*") Then
                    e.Appearance.ForeColor = Color.Red
                End If
            End If
        ElseIf Convert.ToString(viewPaymentDetails.GetRowCellValue(e.RowHandle, "ROW_TYPE")) = "T" And e.Column.FieldName = "BALANCE" Then
            If IsNumeric(viewPaymentDetails.GetRowCellValue(e.RowHandle, e.Column)) Then
                If CDec(viewPaymentDetails.GetRowCellValue(e.RowHandle, e.Column)) > 0 Then
                    e.Appearance.BackColor = Color.Yellow
                ElseIf CDec(viewPaymentDetails.GetRowCellValue(e.RowHandle, e.Column)) < 0 Then
                    e.Appearance.BackColor = Color.Red
                Else
                    e.Appearance.BackColor = Color.LightGreen
                End If
            Else
                e.Appearance.BackColor = Color.LightGreen
            End If
        ElseIf e.Column.FieldName = "REASON" And viewPaymentDetails.GetRowCellValue(e.RowHandle, "ROW_TYPE").ToString = "N" Then
            If viewPaymentDetails.GetRowCellValue(e.RowHandle, e.Column).ToString.Contains("*") Then
                e.Appearance.ForeColor = Color.Red
            End If
        ElseIf Convert.ToString(viewPaymentDetails.GetRowCellValue(e.RowHandle, "ROW_TYPE")) = "B" AndAlso e.Column.FieldName = "NOTE" Then
            Dim billingValue As String = Convert.ToString(viewPaymentDetails.GetRowCellValue(e.RowHandle, "BILLING"))
            If String.IsNullOrWhiteSpace(billingValue) Then
                e.Appearance.BackColor = Color.Crimson
                e.Appearance.ForeColor = Color.White
                e.Appearance.Options.UseBackColor = True
                e.Appearance.Options.UseForeColor = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Acts only when a row is selected and cmdNext is enabled. It passes -1 instead of a row
    ''' handle, unlike the view's own double-click handler below.
    ''' </summary>
    Private Sub gridERAFiles_DoubleClick(sender As Object, e As EventArgs) Handles gridERAFiles.DoubleClick
        If viewERAFiles.SelectedRowsCount > 0 Then
            If cmdNext.Enabled Then
                ProcessSelectedERAs(-1)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Setting e.Cancel to True blocks the editor. Column and row-type combinations not covered
    ''' below stay editable.
    ''' </summary>
    Private Sub viewPaymentDetails_ShowingEditor(ByVal sender As Object, ByVal e As CancelEventArgs) Handles viewPaymentDetails.ShowingEditor
        Dim sRowType As String = viewPaymentDetails.GetRowCellValue(viewPaymentDetails.FocusedRowHandle, "ROW_TYPE")
        Dim sFieldName As String = viewPaymentDetails.FocusedColumn.FieldName

        ' CATEGORY1 and CATEGORY2 are editable only on "T" rows. Exit Sub returns before the "T"
        ' rule below, which would otherwise cancel them.
        If sFieldName = "CATEGORY1" Or sFieldName = "CATEGORY2" Then
            If sRowType = "T" Then
                Exit Sub
            Else
                e.Cancel = True
            End If
        End If

        ' On "T" rows only NOTE (plus the categories above) can be edited. On "C" rows only NOTE
        ' and CHECK_NUMBER can be edited.
        If sRowType = "T" And sFieldName = "NOTE" Then
            e.Cancel = False
        ElseIf sRowType = "T" Then
            e.Cancel = True
        ElseIf sRowType = "C" And viewPaymentDetails.FocusedColumn.FieldName <> "NOTE" And viewPaymentDetails.FocusedColumn.FieldName <> "CHECK_NUMBER" Then
            e.Cancel = True
        ElseIf viewPaymentDetails.FocusedColumn.FieldName = "PRI_PAID" Then
            If Not cboPIP.Properties.Items.Contains(viewPaymentDetails.GetFocusedRowCellValue("TRANSACTION_CODE")) And Not cboPPIP.Properties.Items.Contains(viewPaymentDetails.GetFocusedRowCellValue("TRANSACTION_CODE")) Then
                e.Cancel = True
            End If
        ElseIf viewPaymentDetails.FocusedColumn.FieldName = "SEC_PAID" Then
            If Not cboSIP.Properties.Items.Contains(viewPaymentDetails.GetFocusedRowCellValue("TRANSACTION_CODE")) And Not cboPSIP.Properties.Items.Contains(viewPaymentDetails.GetFocusedRowCellValue("TRANSACTION_CODE")) Then
                e.Cancel = True
            End If
        ElseIf viewPaymentDetails.FocusedColumn.FieldName = "TER_PAID" Then
            If Not cboTIP.Properties.Items.Contains(viewPaymentDetails.GetFocusedRowCellValue("TRANSACTION_CODE")) And Not cboPTIP.Properties.Items.Contains(viewPaymentDetails.GetFocusedRowCellValue("TRANSACTION_CODE")) Then
                e.Cancel = True
            End If
        ElseIf viewPaymentDetails.FocusedColumn.FieldName = "ADJ" Then
            If Not cboWO1.Properties.Items.Contains(viewPaymentDetails.GetFocusedRowCellValue("TRANSACTION_CODE")) Then
                e.Cancel = True
            End If
        ElseIf viewPaymentDetails.FocusedColumn.FieldName = "CHARGE" Then
            If Not cboICB.Properties.Items.Contains(viewPaymentDetails.GetFocusedRowCellValue("TRANSACTION_CODE")) And Not cboACB.Properties.Items.Contains(viewPaymentDetails.GetFocusedRowCellValue("TRANSACTION_CODE")) Then
                e.Cancel = True
            End If
        ElseIf viewPaymentDetails.FocusedColumn.FieldName = "PT_PAID" Or viewPaymentDetails.FocusedColumn.FieldName = "BALANCE" Then
            e.Cancel = True
        End If
    End Sub

    Private Sub viewERAFiles_DoubleClick(sender As Object, e As EventArgs) Handles viewERAFiles.DoubleClick
        Dim view As GridView = DirectCast(sender, GridView)
        ' Control.MousePosition is in screen coordinates, so it is converted to the grid's client
        ' coordinates before hit testing.
        Dim pt As Point = view.GridControl.PointToClient(Control.MousePosition)
        Dim info As GridHitInfo = view.CalcHitInfo(pt)
        ' Retrieves information 
        ' on the clicked GridView
        ' or Card View row
        If info.InRow Or info.InRowCell Then
            Dim i As Integer = -1
            i = info.RowHandle

            ' Only non-negative handles are processed, so negative handles such as group rows are
            ' ignored.
            If i > -1 Then ProcessSelectedERAs(i)

        End If
    End Sub

#End Region
End Class
