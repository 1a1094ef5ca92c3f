' Holds the task center form's handlers for three jobs. The first enables the field-filter OK
' button from the chosen column's SQL type, the operator and the bound values. The second
' switches, locks, copies and tests the auto and custom SQL boxes. The third handles the task
' group combo and the results grid buttons. SQL work runs on the form's shared cnLocal connection,
' and windows opened from the results become MDI children of frmMain2, while changes to the SQL
' mode or the task group call EnableSave.
Imports System.Data.SqlClient
Imports System.IO
Imports DevExpress.Utils
Imports DevExpress.XtraBars.Docking2010.Views.WindowsUI
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraRichEdit.API.Native
Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraScheduler
Imports Newtonsoft.Json

Partial Public Class frmTaskCenter
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Recomputes cmdFieldsOK.Enabled from scratch. It is turned on only when a table and a field
    ''' are chosen and the editors the operator needs hold usable values. The field's type is read
    ''' from lstDataTypes at the same index as cboFields, so the two lists must stay in the same
    ''' order. The type picks the editor pair: date pickers, Int boxes, Amount boxes or plain text
    ''' boxes. Operators 2 and 3 need both bounds, 5 needs only the max, and 0, 1, 4, 6 and 7 need
    ''' only the min.
    ''' </summary>
    Private Sub CheckToEnableFieldOKButton()
        ' The button is reset first, so any path that matches no case ends disabled. That includes
        ' no operator selected (-1) or an index above 7.
        cmdFieldsOK.Enabled = False

        If cboTable.SelectedIndex > -1 Then
            If cboFields.SelectedIndex > -1 Then
                ' Example: a field of type "money" with operator 2 enables OK only when both
                ' txtMinAmount and txtMaxAmount pass IsNumeric.
                Select Case lstDataTypes.Item(cboFields.SelectedIndex).ToString
                    Case "date", "datetime", "smalldatetime", "timestamp"
                        Select Case cboFieldOperator.SelectedIndex
                            Case 0
                                If IsDate(dtpMinDate.EditValue) Then
                                    cmdFieldsOK.Enabled = True
                                Else

                                End If
                            Case 1
                                If IsDate(dtpMinDate.EditValue) Then
                                    cmdFieldsOK.Enabled = True
                                Else

                                End If
                            Case 2
                                ' Ranged operators require both pickers to hold dates; one filled
                                ' picker is not enough.
                                If IsDate(dtpMinDate.EditValue) And IsDate(dtpMaxDate.EditValue) Then
                                    cmdFieldsOK.Enabled = True
                                Else

                                End If
                            Case 3
                                If IsDate(dtpMinDate.EditValue) And IsDate(dtpMaxDate.EditValue) Then
                                    cmdFieldsOK.Enabled = True
                                Else

                                End If
                            Case 4
                                If IsDate(dtpMinDate.EditValue) Then
                                    cmdFieldsOK.Enabled = True
                                Else

                                End If
                            Case 5
                                ' Operator 5 is the only one checked against the max editor alone,
                                ' and it is handled the same way in every type branch.
                                If IsDate(dtpMaxDate.EditValue) Then
                                    cmdFieldsOK.Enabled = True
                                Else

                                End If
                            Case 6
                                If IsDate(dtpMinDate.EditValue) Then
                                    cmdFieldsOK.Enabled = True
                                Else

                                End If
                            Case 7
                                If IsDate(dtpMinDate.EditValue) Then
                                    cmdFieldsOK.Enabled = True
                                Else

                                End If
                        End Select
                    ' Whole-number and bit fields use the Int boxes; decimal, money, float, numeric
                    ' and real use the Amount boxes. Any type not listed falls to the plain text boxes.
                    Case "bit", "int", "smallint", "tinyint"
                        ' The Int boxes are checked with IsNumeric only, so any numeric text
                        ' passes, including a value with a decimal part such as 1.5.
                        Select Case cboFieldOperator.SelectedIndex
                            Case 0
                                If IsNumeric(txtMinInt.EditValue) Then
                                    cmdFieldsOK.Enabled = True
                                Else

                                End If
                            Case 1
                                If IsNumeric(txtMinInt.EditValue) Then
                                    cmdFieldsOK.Enabled = True
                                Else

                                End If
                            Case 2
                                If IsNumeric(txtMinInt.EditValue) And IsNumeric(txtMaxInt.EditValue) Then
                                    cmdFieldsOK.Enabled = True
                                Else

                                End If
                            Case 3
                                If IsNumeric(txtMinInt.EditValue) And IsNumeric(txtMaxInt.EditValue) Then
                                    cmdFieldsOK.Enabled = True
                                Else

                                End If
                            Case 4
                                If IsNumeric(txtMinInt.EditValue) Then
                                    cmdFieldsOK.Enabled = True
                                Else

                                End If
                            Case 5
                                If IsNumeric(txtMaxInt.EditValue) Then
                                    cmdFieldsOK.Enabled = True
                                Else

                                End If
                            Case 6
                                If IsNumeric(txtMinInt.EditValue) Then
                                    cmdFieldsOK.Enabled = True
                                Else

                                End If
                            Case 7
                                If IsNumeric(txtMinInt.EditValue) Then
                                    cmdFieldsOK.Enabled = True
                                Else

                                End If
                        End Select
                    Case "decimal", "money", "float", "numeric", "real"
                        ' Same operator layout as the Int branch, but it reads the Amount boxes.
                        Select Case cboFieldOperator.SelectedIndex
                            Case 0
                                If IsNumeric(txtMinAmount.EditValue) Then
                                    cmdFieldsOK.Enabled = True
                                Else

                                End If
                            Case 1
                                If IsNumeric(txtMinAmount.EditValue) Then
                                    cmdFieldsOK.Enabled = True
                                Else

                                End If
                            Case 2
                                If IsNumeric(txtMinAmount.EditValue) And IsNumeric(txtMaxAmount.EditValue) Then
                                    cmdFieldsOK.Enabled = True
                                Else

                                End If
                            Case 3
                                If IsNumeric(txtMinAmount.EditValue) And IsNumeric(txtMaxAmount.EditValue) Then
                                    cmdFieldsOK.Enabled = True
                                Else

                                End If
                            Case 4
                                If IsNumeric(txtMinAmount.EditValue) Then
                                    cmdFieldsOK.Enabled = True
                                Else

                                End If
                            Case 5
                                If IsNumeric(txtMaxAmount.EditValue) Then
                                    cmdFieldsOK.Enabled = True
                                Else

                                End If
                            Case 6
                                If IsNumeric(txtMinAmount.EditValue) Then
                                    cmdFieldsOK.Enabled = True
                                Else

                                End If
                            Case 7
                                If IsNumeric(txtMinAmount.EditValue) Then
                                    cmdFieldsOK.Enabled = True
                                Else

                                End If
                        End Select
                    Case Else
                        ' Types not matched above, such as character columns, only need non-empty
                        ' text in the plain boxes; no format check is made.
                        Select Case cboFieldOperator.SelectedIndex
                            Case 0
                                If txtFieldMin.EditValue <> "" Then
                                    cmdFieldsOK.Enabled = True
                                Else

                                End If
                            Case 1
                                If txtFieldMin.EditValue <> "" Then
                                    cmdFieldsOK.Enabled = True
                                Else

                                End If
                            Case 2
                                If txtFieldMin.EditValue <> "" And txtFieldMax.EditValue <> "" Then
                                    cmdFieldsOK.Enabled = True
                                Else

                                End If
                            Case 3
                                If txtFieldMin.EditValue <> "" And txtFieldMax.EditValue <> "" Then
                                    cmdFieldsOK.Enabled = True
                                Else

                                End If
                            Case 4
                                If txtFieldMin.EditValue <> "" Then
                                    cmdFieldsOK.Enabled = True
                                Else

                                End If
                            Case 5
                                If txtFieldMax.EditValue <> "" Then
                                    cmdFieldsOK.Enabled = True
                                Else

                                End If
                            Case 6
                                If txtFieldMin.EditValue <> "" Then
                                    cmdFieldsOK.Enabled = True
                                Else

                                End If
                            Case 7
                                If txtFieldMin.EditValue <> "" Then
                                    cmdFieldsOK.Enabled = True
                                Else

                                End If
                        End Select
                End Select
            End If
        End If
    End Sub

    ''' <summary>
    ''' Each date picker change re-runs the check, so the OK button tracks the current bounds.
    ''' </summary>
    Private Sub dtpMinDate_EditValueChanged(sender As Object, e As EventArgs) Handles dtpMinDate.EditValueChanged
        CheckToEnableFieldOKButton()
    End Sub

    Private Sub dtpMaxDate_EditValueChanged(sender As Object, e As EventArgs) Handles dtpMaxDate.EditValueChanged
        CheckToEnableFieldOKButton()
    End Sub

    ''' <summary>
    ''' Selecting all text on focus lets typed input replace the whole existing value.
    ''' </summary>
    Private Sub txtFieldMin_GotFocus(sender As Object, e As EventArgs) Handles txtFieldMin.GotFocus
        txtFieldMin.SelectAll()
    End Sub

    Private Sub txtFieldMax_GotFocus(sender As Object, e As EventArgs) Handles txtFieldMax.GotFocus
        txtFieldMax.SelectAll()
    End Sub

    Private Sub dtpMinDate_GotFocus(sender As Object, e As EventArgs) Handles dtpMinDate.GotFocus
        dtpMinDate.SelectAll()
    End Sub

    Private Sub dtpMaxDate_GotFocus(sender As Object, e As EventArgs) Handles dtpMaxDate.GotFocus
        dtpMaxDate.SelectAll()
    End Sub

    ''' <summary>
    ''' Toggles whether txtAutoSQL can be edited. The caption names the action the next click will
    ''' perform, so "Lock" shows while the box is editable.
    ''' </summary>
    Private Sub cmdSQL1Lock_Click(sender As Object, e As EventArgs) Handles cmdUnlockAutoSQL.Click
        txtAutoSQL.Enabled = Not txtAutoSQL.Enabled

        If txtAutoSQL.Enabled = True Then
            cmdUnlockAutoSQL.Text = "Lock"
        Else
            cmdUnlockAutoSQL.Text = "Unlock"
        End If
    End Sub

    Private Sub cmdCopySQL1_Click(sender As Object, e As EventArgs) Handles cmdCopyAutoSQL.Click
        ' The clipboard is cleared first, so an empty SQL box leaves it empty rather than holding
        ' older content.
        My.Computer.Clipboard.Clear()
        If txtAutoSQL.Text <> "" Then My.Computer.Clipboard.SetText(txtAutoSQL.Text)
    End Sub

    ''' <summary>
    ''' Keeps the two checkboxes opposite. Setting ckUseCustomSQL raises its own handler, which sets
    ''' this box to the value it already has. No further change event fires, so the loop stops after
    ''' one bounce, and EnableSave runs in both handlers.
    ''' </summary>
    Private Sub ckUseAutoSQL_CheckedChanged(sender As Object, e As EventArgs) Handles ckUseAutoSQL.CheckedChanged
        ckUseCustomSQL.Checked = Not ckUseAutoSQL.Checked

        EnableSave()
    End Sub

    Private Sub ckUseCustomSQL_CheckedChanged(sender As Object, e As EventArgs) Handles ckUseCustomSQL.CheckedChanged
        ckUseAutoSQL.Checked = Not ckUseCustomSQL.Checked

        EnableSave()
    End Sub

    ''' <summary>
    ''' Same lock toggle as for the auto SQL box, applied to txtCustomSQL and cmdUnlockSQL3.
    ''' </summary>
    Private Sub cmdUnlockSQL2_Click(sender As Object, e As EventArgs) Handles cmdUnlockSQL3.Click
        txtCustomSQL.Enabled = Not txtCustomSQL.Enabled

        If txtCustomSQL.Enabled = True Then
            cmdUnlockSQL3.Text = "Lock"
        Else
            cmdUnlockSQL3.Text = "Unlock"
        End If
    End Sub

    ''' <summary>
    ''' Runs the custom SQL text on cnLocal and reports only whether the reader returned rows. The
    ''' statement really executes, so any data change it makes takes effect. Errors, including a
    ''' syntax error or a connection that is not open, are shown as the exception message.
    ''' </summary>
    Private Sub cmdTestSQL2_Click(sender As Object, e As EventArgs) Handles cmdTestSQL3.Click
        Using cmdTest As New SqlCommand(txtCustomSQL.Text, cnLocal)
            Try
                Using dr As SqlDataReader = cmdTest.ExecuteReader

                    If dr.HasRows = True Then
                        MsgBox("Test Succeeded with returned results")
                    Else
                        MsgBox("Test Succeeded without returned results")
                    End If
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Using
    End Sub

    Private Sub cmdCopySQL2_Click(sender As Object, e As EventArgs) Handles cmdCopySQL3.Click
        My.Computer.Clipboard.Clear()
        If txtCustomSQL.Text <> "" Then My.Computer.Clipboard.SetText(txtCustomSQL.Text)
    End Sub

    ''' <summary>
    ''' Reloads the table list used by the auto SQL builder on demand.
    ''' </summary>
    Private Sub cmdRefreshAutoTables_Click(sender As Object, e As EventArgs) Handles cmdRefreshAutoTables.Click
        GetTableNamesForAutoSQL()
    End Sub

    ''' <summary>
    ''' Reloads the table list shown for the custom SQL box on demand.
    ''' </summary>
    Private Sub cmdRefreshTablesInCustomSQL_Click(sender As Object, e As EventArgs) Handles cmdRefreshTablesInCustomSQL.Click
        GetTableNamesForCustomSQL()
    End Sub

    ''' <summary>
    ''' Buttons(1) switches the combo to the standard text edit style so a group name can be typed.
    ''' Buttons(2) deletes the selected group.
    ''' </summary>
    Private Sub cboTaskGroup_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles cboTaskGroup.ButtonClick
        If e.Button Is cboTaskGroup.Properties.Buttons(1) Then
            cboTaskGroup.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        ElseIf e.Button Is cboTaskGroup.Properties.Buttons(2) Then
            If cboTaskGroup.SelectedIndex > -1 And cboTaskGroup.EditValue <> "" Then
                ' AbortRetryIgnore (2) plus OkCancel (1) sums to 3, the value of YesNoCancel. The
                ' box therefore shows Yes, No and Cancel, with the third button, Cancel, as the
                ' default, and only Yes goes on to the update.
                If MsgBox("Are you sure you wish to delete this task group? This will remove it as the group from ALL TASKS where it is selected!", MsgBoxStyle.AbortRetryIgnore + MsgBoxStyle.OkCancel + MsgBoxStyle.DefaultButton3, "Confirm Delete Group") = MsgBoxResult.Yes Then
                    ' Clears the group on every task row holding it, not just the current task;
                    ' the group name is passed as a parameter.
                    Using cmdGrp As New SqlCommand("UPDATE TASKS SET TASK_GROUP='' WHERE TASK_GROUP=@GRP", cnLocal)
                        Try
                            cmdGrp.Parameters.AddWithValue("@GRP", cboTaskGroup.EditValue)
                            cmdGrp.ExecuteNonQuery()
                        Catch ex As Exception
                            MsgBox(ex.Message)
                        End Try
                    End Using
                    ' Runs even if the update threw, so the combo is cleared whether or not the
                    ' database change succeeded. The resulting EditValueChanged calls EnableSave.
                    cboTaskGroup.EditValue = "" 'clear group from combo
                End If
            Else
                ' With no selection or an empty value, the button just clears whatever text is in
                ' the combo.
                cboTaskGroup.EditValue = ""
            End If
        End If
    End Sub

    Private Sub cboTaskGroup_EditValueChanged(sender As Object, e As EventArgs) Handles cboTaskGroup.EditValueChanged
        EnableSave()
    End Sub

    ''' <summary>
    ''' Changing the group filter reloads the task list.
    ''' </summary>
    Private Sub cboShowTaskGroup_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboShowTaskGroup.SelectedIndexChanged
        RefreshTasks()
    End Sub

    ''' <summary>
    ''' Dispatches the results panel's buttons by caption text, so a caption changed in the designer
    ''' must still match these strings.
    ''' </summary>
    Private Sub lcgResults_CustomButtonClick(sender As Object, e As DevExpress.XtraBars.Docking2010.BaseButtonEventArgs) Handles lcgResults.CustomButtonClick
        Select Case e.Button.Properties.Caption
            Case "Export To XLS"
                ' The export folder sits under the machine-wide application data folder and is
                ' created on first use.
                If Not IO.Directory.Exists(EndingSlash(Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData)) & "SELRABEX\PHX\") Then
                    IO.Directory.CreateDirectory(EndingSlash(Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData)) & "SELRABEX\PHX\")
                End If
                Dim strExportDir As String = EndingSlash(Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData)) & "SELRABEX\PHX\"
                ' The name carries the focused task's UID and a timestamp to the second, as in
                ' Task_Results_(42)_ followed by the date and time and .xlsx. Two exports of the
                ' same task within one second would get the same name.
                Dim strFileName As String = "Task_Results_(" & viewTasks.GetFocusedRowCellValue("UID") & ")_" & System.DateTime.Now.ToString("yyyyMMdd HHmmss") & ".xlsx"
                GridResults.ExportToXlsx(strExportDir & strFileName)
                ' UseShellExecute hands the file to the shell, which opens it in whatever
                ' application is registered for .xlsx files.
                Using prs As New Process
                    prs.StartInfo.FileName = strExportDir & strFileName
                    prs.StartInfo.UseShellExecute = True
                    prs.Start()

                End Using

            Case "Print List"
                GridResults.ShowPrintPreview()
            Case "Transmit"
                ' Transmit does nothing when the results have no BILLING column.
                If ViewResults.Columns.Item("BILLING") Is Nothing Then
                Else
                    Dim myBills As String = ""
                    ' Walks row handles 0 to DataRowCount-1, skipping group rows and unselected
                    ' rows. It keeps only numeric BILLING values, each prefixed with a comma.
                    For i = 0 To ViewResults.DataRowCount - 1
                        If ViewResults.IsGroupRow(i) = False Then
                            If ViewResults.IsRowSelected(i) = True Then
                                If IsNumeric(ViewResults.GetRowCellValue(i, "BILLING")) Then
                                    myBills = myBills & "," & Convert.ToString(ViewResults.GetRowCellValue(i, "BILLING"))
                                End If
                            End If
                        End If
                    Next
                    ' Drops the leading comma: selected bills 12 and 15 build ",12,15", which
                    ' becomes "12,15". An empty list is still passed to frmTransmit.
                    If myBills <> "" Then myBills = myBills.Substring(1)
                    Dim objTrans As New frmTransmit(myBills, viewTasks.GetFocusedRowCellValue("UID"), Me)
                    objTrans.MdiParent = frmMain2
                    objTrans.Show()
                End If
            Case "Check Status"
            Case "Print"
                Dim myBills As String = ""

                ' The gate is the task grid's selection, while the bills come from the selected
                ' result rows. The focused task's TASK_TYPE picks the print window.
                If viewTasks.SelectedRowsCount > 0 Then

                    Select Case viewTasks.GetFocusedRowCellValue("TASK_TYPE")
                        Case "Claims"
                            Dim Rows As Integer() = ViewResults.GetSelectedRows()
                            For Each rowHandle As Integer In Rows
                                ' Unlike Transmit, values are not checked with IsNumeric here, and
                                ' each one is followed by a comma.
                                myBills &= ViewResults.GetRowCellValue(rowHandle, "BILLING") & ","
                            Next
                            ' Trims the trailing comma: one selected bill 7 gives "7," of length
                            ' 2, which becomes "7". With no selected rows the string stays empty
                            ' and no window opens.
                            If myBills.Length > 1 Then
                                myBills = myBills.Substring(0, myBills.Length - 1)
                                Dim objPrintClaims As New frmPrintClaims(-1, myBills, 1, True, -1, -1, -1, Me)
                                objPrintClaims.MdiParent = frmMain2
                                objPrintClaims.Show()
                            End If

                        Case "Statements"
                            ' Builds the same comma-joined bill list as the Claims case, then
                            ' passes it to the statement print window.
                            Dim Rows As Integer() = ViewResults.GetSelectedRows()
                            For Each rowHandle As Integer In Rows
                                myBills &= ViewResults.GetRowCellValue(rowHandle, "BILLING") & ","
                            Next
                            If myBills.Length > 1 Then
                                myBills = myBills.Substring(0, myBills.Length - 1)
                                Dim frmPrint As New frmPrintStatements(Me, "", myBills, -1)

                                frmPrint.MdiParent = frmMain2
                                frmPrint.Show()
                            End If

                        Case "Checks"

                    End Select
                End If

            Case "Open Bill"
                ' Opens a separate billing window for each selected row whose BILLING is numeric;
                ' rows with non-numeric values are skipped without notice.
                If ViewResults.SelectedRowsCount > 0 Then
                    Dim Rows() As Integer = ViewResults.GetSelectedRows()
                    If Rows.Count > 0 Then
                        For Each intRow As Integer In Rows
                            If IsNumeric(ViewResults.GetRowCellValue(intRow, "BILLING")) Then
                                Dim iBilling As Integer = ViewResults.GetRowCellValue(intRow, "BILLING")
                                Dim objBilling As New frmBilling(iBilling)
                                objBilling.MdiParent = frmMain2
                                objBilling.Show()
                            End If
                        Next
                    End If
                End If
        End Select

    End Sub


End Class
