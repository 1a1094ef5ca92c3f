' Handles the task list's header buttons and the form's deferred startup. iTaskUID holds the task
' being worked on: the focused row's UID when editing or deleting, and -1 for new and copied
' tasks. Add, edit and copy fill the detail fields, open the detail panel, rebuild the automatic
' SQL into txtAutoSQL and reload both table-name lists. Load starts a timer, and the tick does the
' layout setup with blnLoading True until it finishes.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid

Partial Public Class frmTaskCenter
    Inherits System.Windows.Forms.Form

    Private Sub cmdCancelEditTask_Click(sender As Object, e As EventArgs) Handles cmdCancelTask.Click
        ' Collapsing Panel2 hides the task detail side and leaves the list visible.
        splitTaskDetails.CollapsePanel = SplitCollapsePanel.Panel2
        splitTaskDetails.Collapsed = True
    End Sub

    Private Sub lcgTasks_CustomButtonClick(sender As Object, e As DevExpress.XtraBars.Docking2010.BaseButtonEventArgs) Handles lcgTasks.CustomButtonClick

        ' add new task
        If e.Button Is lcgTasks.CustomHeaderButtons(0) Then

            iTaskUID = -1

            ClearTaskDetailFields()

            ' Switching the collapse target to Panel1 swaps which side is hidden, so the details
            ' show without changing Collapsed.
            splitTaskDetails.CollapsePanel = SplitCollapsePanel.Panel1

            CreateSQLQuery()
            ' sSQLAuto is read only after CreateSQLQuery has run against the fields just set.
            txtAutoSQL.Text = sSQLAuto

            GetTableNamesForAutoSQL()
            GetTableNamesForCustomSQL()

        ElseIf e.Button Is lcgTasks.CustomHeaderButtons(1) Then 'edit task

            If viewTasks.SelectedRowsCount > 0 Then

                ' The value comes from the focused row, while the check above only counts selected
                ' rows.
                iTaskUID = viewTasks.GetFocusedRowCellValue("UID")

                LoadTaskDetailFields()

                splitTaskDetails.CollapsePanel = SplitCollapsePanel.Panel1

                CreateSQLQuery()
                txtAutoSQL.Text = sSQLAuto

                GetTableNamesForAutoSQL()
                GetTableNamesForCustomSQL()

            End If
        ElseIf e.Button Is lcgTasks.CustomHeaderButtons(2) Then 'delete task

            If viewTasks.SelectedRowsCount > 0 Then

                iTaskUID = viewTasks.GetFocusedRowCellValue("UID")

                Select Case MsgBox("Are you sure you wish to PERMANENTLY DELETE task " & iTaskUID & "? This will delete this task for everyone!", MsgBoxStyle.OkCancel + MsgBoxStyle.DefaultButton3 + MsgBoxStyle.AbortRetryIgnore, "Confirm Delete Task")
                    Case MsgBoxResult.No, MsgBoxResult.Cancel
                        'do nothing

                    Case MsgBoxResult.Yes

                        ' The task row and its view are removed by two separate commands. Each
                        ' reports its own error, and the view drop still runs if the row delete
                        ' fails.
                        Using db As New Data.SqlClient.SqlCommand("DELETE FROM TASKS WHERE UID=@UID", cnLocal)
                            db.Parameters.AddWithValue("@UID", iTaskUID)
                            Try
                                db.ExecuteNonQuery()
                            Catch ex As Exception
                                MsgBox(ex.Message)
                            End Try
                        End Using
                        ' Each task has its own view named from its UID; for example, UID 42 gives
                        ' vw_TASK_42. The IF EXISTS guard skips the drop when that view does not
                        ' exist.
                        Using db As New Data.SqlClient.SqlCommand("IF EXISTS (SELECT 1 FROM sys.views WHERE name = 'vw_TASK_" & iTaskUID & "') " &
                                                                      " DROP VIEW vw_TASK_" & iTaskUID, cnLocal)
                            db.Parameters.AddWithValue("@UID", iTaskUID)
                            Try
                                db.ExecuteNonQuery()
                            Catch ex As Exception
                                MsgBox(ex.Message)
                            End Try
                        End Using
                        RefreshTasks()
                End Select

            End If
        ElseIf e.Button Is lcgTasks.CustomHeaderButtons(3) Then 'copy task
            If viewTasks.SelectedRowsCount > 0 Then

                iTaskUID = viewTasks.GetFocusedRowCellValue("UID")

                LoadTaskDetailFields()

                ' The note is written before iTaskUID is reset, so it records the source task's
                ' ID.
                txtTaskNote.Text = "Copied from Task ID " & iTaskUID

                ' Setting -1 after loading keeps the copied field values but detaches them from
                ' the original task.
                iTaskUID = -1

                splitTaskDetails.CollapsePanel = SplitCollapsePanel.Panel1

                CreateSQLQuery()
                txtAutoSQL.Text = sSQLAuto

                GetTableNamesForAutoSQL()
                GetTableNamesForCustomSQL()
            End If

        ElseIf e.Button Is lcgTasks.CustomHeaderButtons(4) Then 'refresh
            RefreshTasks()
        ElseIf e.Button Is lcgTasks.CustomHeaderButtons(5) Then 'save layout

            ' Writes the grid's current column layout to a fixed file.
            viewTasks.SaveLayoutToXml("C:\Temp\TaskLayout.xml")
        End If

    End Sub

    Private Sub frmTaskCenter_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        blnLoading = True

        ' Setup is deferred to the timer's first tick, which runs after Load returns.
        tmrSetupForm.Enabled = True

    End Sub

    Private Sub tmrSetupForm_Tick(sender As Object, e As EventArgs) Handles tmrSetupForm.Tick

        ' The timer is disabled first, so the setup runs only once.
        tmrSetupForm.Enabled = False

        splitAdvancedEditFields.Collapsed = True
        splitTaskDetails.Collapsed = True

        ' HideToCustomization moves these groups and range items out of the visible layout into
        ' the customization list.
        lcgCheckOptions.HideToCustomization()
        lcgStatementOptions.HideToCustomization()

        lciMaxDate.HideToCustomization()
        lciMinDate.HideToCustomization()
        lciMinAmount.HideToCustomization()
        lciMaxAmount.HideToCustomization()
        lciMinInt.HideToCustomization()
        lciMaxInt.HideToCustomization()

        ' An alpha of 0 makes selected and focused rows draw without a highlight colour.
        ViewResults.Appearance.SelectedRow.BackColor = Color.FromArgb(0, 0, 0, 0)

        ViewResults.Appearance.FocusedRow.BackColor = Color.FromArgb(0, 0, 0, 0)

        LoadSearchLookups()

        blnLoading = False

    End Sub

End Class
