' Drives the task center's grids. Refreshing builds a filtered SQL query from three combo boxes,
' loads the TASKS rows into tblTasks and binds them to gridTasks. It then fills each row's COUNT
' and AMOUNT columns from a per-task view, querying all rows concurrently. Clicking a task row
' while rows are selected calls ShowTaskResults. Double-clicking a result row with a numeric
' BILLING value opens that billing record as an MDI child of frmMain2.
Partial Class frmTaskCenter
    Inherits System.Windows.Forms.Form

    Private Sub viewResults_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewResults.DoubleClick
        Dim ea As DevExpress.Utils.DXMouseEventArgs = TryCast(e, DevExpress.Utils.DXMouseEventArgs) 'catch row dbclick in result grid
        Dim view As DevExpress.XtraGrid.Views.Grid.GridView = TryCast(sender, DevExpress.XtraGrid.Views.Grid.GridView)
        Dim info As DevExpress.XtraGrid.Views.Grid.ViewInfo.GridHitInfo
        ' Hit-testing the clicked point tells whether the double-click landed on a row or cell;
        ' info.RowHandle then identifies that row.
        info = view.CalcHitInfo(ea.Location)
        ' Result grids without a BILLING column have no billing record to open, so the click is
        ' ignored.
        If ViewResults.Columns("BILLING") Is Nothing Then Exit Sub
        If info.InRow OrElse info.InRowCell Then
            ' Empty or non-numeric BILLING cells are skipped so the Integer conversion below
            ' cannot fail.
            If IsNumeric(ViewResults.GetRowCellValue(info.RowHandle, "BILLING")) Then
                Dim iBilling As Integer = ViewResults.GetRowCellValue(info.RowHandle, "BILLING")
                Dim frmB As New frmBilling(iBilling)
                frmB.MdiParent = frmMain2
                frmB.Show()
                Exit Sub
            End If
        End If
    End Sub

    Private Sub viewTasks_RowClick(sender As Object, e As DevExpress.XtraGrid.Views.Grid.RowClickEventArgs) Handles viewTasks.RowClick
        ' Row clicks with nothing selected do nothing.
        If viewTasks.SelectedRowsCount > 0 Then ShowTaskResults()
    End Sub

    ' The task load is async so the MDI frame stays responsive while counts/totals compute on server.
    Private Async Sub RefreshTasks()
        Dim strSQL As String = "" ' build task-list SQL once per load
        ' Index -1 means no entry is chosen, so the whole refresh is skipped and the grid keeps
        ' its previous data.
        If cboShowTasksAssignedTo.SelectedIndex > -1 Then
            'sql to build task tbl
            strSQL = "SELECT CASE TASKS.USE_CUSTOM_SQL WHEN 1 THEN 'Y' ELSE '' END AS CUSTOM, " & "ASSIGNED_TO.QCODE AS ASSIGNED_TO_USER, CREATED_BY.QCODE AS CREATED_BY_USER, " & "EDITED_BY.QCODE AS EDITED_BY_USER, OPENED_BY.QCODE AS OPENED_BY_USER, TASKS.* "
            strSQL = strSQL & "FROM TASKS LEFT OUTER JOIN " & "PHX_SHARED.DBO.USERS AS OPENED_BY ON TASKS.OPENED_BY = OPENED_BY.UID LEFT OUTER JOIN " & "PHX_SHARED.DBO.USERS AS ASSIGNED_TO ON TASKS.ASSIGNED_TO = ASSIGNED_TO.UID LEFT OUTER JOIN "
            strSQL = strSQL & "PHX_SHARED.DBO.USERS AS CREATED_BY ON TASKS.CREATED_BY = CREATED_BY.UID LEFT OUTER JOIN PHX_SHARED.DBO.USERS AS EDITED_BY ON TASKS.EDITED_BY = EDITED_BY.UID "
            'add 'show tasks assigned to' as filter
            If cboShowTasksAssignedTo.SelectedIndex > 0 Then
                ' Index 0 adds no user filter. A later index selects the UID at the same position
                ' in lstUserUIDs, and rows with ASSIGNED_TO = -1 match every user.
                strSQL = strSQL & " WHERE (ASSIGNED_TO=@UID OR ASSIGNED_TO=-1)"
                If cboShowTasksOfType.SelectedIndex > 0 Then
                    ' Type indexes 1 to 3 map to Claims, Statements and Checks; index 0 or any
                    ' higher index adds no type filter.
                    Select Case cboShowTasksOfType.SelectedIndex
                        Case 1
                            strSQL = strSQL & " AND TASK_TYPE='Claims'"
                        Case 2
                            strSQL = strSQL & " AND TASK_TYPE='Statements'"
                        Case 3
                            strSQL = strSQL & " AND TASK_TYPE='Checks'"
                    End Select
                End If
            Else
                ' With no user filter there is no WHERE yet, so the type condition opens the
                ' clause itself.
                If cboShowTasksOfType.SelectedIndex > 0 Then
                    Select Case cboShowTasksOfType.SelectedIndex
                        Case 1
                            strSQL = strSQL & " WHERE TASK_TYPE='Claims'"
                        Case 2
                            strSQL = strSQL & " WHERE TASK_TYPE='Statements'"
                        Case 3
                            strSQL = strSQL & " WHERE TASK_TYPE='Checks'"
                    End Select
                End If
            End If
            If cboShowTaskGroup.SelectedIndex > 0 Then
                ' The group filter joins with AND when an earlier filter already opened the WHERE
                ' clause, and otherwise starts it.
                If strSQL.Contains(" WHERE ") Then
                    strSQL = strSQL & " AND (TASK_GROUP=@GRP)"
                Else
                    strSQL = strSQL & " WHERE (TASK_GROUP=@GRP)"
                End If
            End If
            tblTasks = New DataTable("TASKS")
            Using cm As New SqlClient.SqlCommand(strSQL, cnLocal)
                ' A parameter is bound only when its placeholder is in the SQL, keeping the
                ' parameters in step with the chosen filters.
                If strSQL.Contains("@UID") Then cm.Parameters.AddWithValue("@UID", lstUserUIDs.Item(cboShowTasksAssignedTo.SelectedIndex))
                If strSQL.Contains("@GRP") Then cm.Parameters.AddWithValue("@GRP", Me.cboShowTaskGroup.EditValue)
                Try
                    Using dr As SqlClient.SqlDataReader = cm.ExecuteReader
                        tblTasks.Load(dr)
                    End Using
                Catch ex As Exception
                    ' A failed load is reported but not rethrown, so the steps below still add
                    ' columns and bind whatever rows loaded, possibly none.
                    MsgBox(ex.Message)
                End Try
            End Using
            ' LoadTaskCountAsync writes these columns by name, so they must exist before the
            ' per-row queries start.
            tblTasks.Columns.Add("COUNT", GetType(Integer))
            tblTasks.Columns.Add("AMOUNT", GetType(Decimal))
            gridTasks.DataSource = tblTasks
            ApplyDefaultTaskLayout()
            CheckForOrphanedViews()

            ' Queue a LoadTaskCountAsync per row. Each counts and totals its
            ' vw_TASK_{UID} view on the server; WhenAll awaits them all.
            Dim pending As New List(Of Task)
            ' Every row's query is started before any is awaited, so they run concurrently.
            For Each dr As DataRow In tblTasks.Rows
                pending.Add(LoadTaskCountAsync(dr))
            Next
            Await Task.WhenAll(pending)
        End If
    End Sub

    Private Async Function LoadTaskCountAsync(row As DataRow) As Task
        Dim intID As Integer = Convert.ToInt32(row("UID"))
        ' Each task has its own view named from its UID, so UID 42 queries vw_TASK_42.
        Dim strSQL As String = "SELECT COUNT(1) AS COUNT, SUM(AMOUNT) AS TOTAL FROM vw_TASK_" & intID
        Try
            Dim intCount As Integer = 0
            Dim decTotal As Decimal = 0
            'run query on a background thread
            Await Task.Run(Sub()
                               ' A fresh connection per call keeps the concurrent queries off
                               ' cnLocal. Switching to cnLocal's database targets the database the
                               ' task list came from.
                               Using cn As New SqlClient.SqlConnection(gloConnectionString)
                                   cn.Open()
                                   cn.ChangeDatabase(cnLocal.Database)
                                   Using cm As New SqlClient.SqlCommand(strSQL, cn)
                                       Using dr As SqlClient.SqlDataReader = cm.ExecuteReader
                                           If dr.Read Then
                                               ' SUM over an empty view returns NULL, so a view
                                               ' with no rows leaves the total at 0.
                                               If Not IsDBNull(dr("COUNT")) Then intCount = Convert.ToInt32(dr("COUNT"))
                                               If Not IsDBNull(dr("TOTAL")) Then decTotal = Convert.ToDecimal(dr("TOTAL"))
                                           End If
                                       End Using
                                   End Using
                               End Using
                           End Sub)
            ' These writes follow the Await, which resumes on the caller's UI context, so the
            ' bound DataRow is updated on the UI thread.
            row("COUNT") = intCount
            row("AMOUNT") = decTotal
        Catch ex As Exception
            ' Any failure marks both columns with -1, setting the row apart from a real zero
            ' count.
            row("COUNT") = -1
            row("AMOUNT") = -1
        End Try
    End Function
End Class
