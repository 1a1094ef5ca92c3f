' Manages the SQL Server views behind each task and the editing of the task list and its detail
' panel. A task's query is either custom SQL, checked by ValidateCustomSQL, or the query
' CreateSQLQuery builds into sSQLAuto. CreateTaskView turns that query into a view named vw_TASK_
' followed by the task UID. CheckForOrphanedViews finds TASKS rows with no matching view and
' passes each UID to RepairTaskView, which rebuilds the query and calls CreateTaskView. These
' methods share the form's cnLocal, tblTasks, iTaskUID, blnLoading and sSQLAuto fields, and
' RepairTaskView overwrites iTaskUID.
Imports System.Data.SqlClient
Imports System.Text.RegularExpressions
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Columns

Partial Public Class frmTaskCenter
    Inherits System.Windows.Forms.Form

#Region "Declarations"

#End Region

#Region "Task Views"
    ''' <summary>
    ''' The drop and the create run in one transaction on cnLocal, so a failed CREATE also rolls
    ''' back the DROP and leaves any earlier view in place. UID 42, for example, gives vw_TASK_42.
    ''' Errors go to a message box instead of being thrown, so callers cannot tell whether the view
    ''' exists afterwards.
    ''' </summary>
    Private Sub CreateTaskView(iTaskUID As Integer, sViewSQL As String)
        Dim ViewName As String = "vw_TASK_" & iTaskUID
        Using trans = cnLocal.BeginTransaction()

            ' A failure in either command rolls back both.
            Try
                ' Drop if exists
                Using cmdDrop As New SqlCommand(
            "IF EXISTS (SELECT 1 FROM sys.views WHERE name = @viewName) DROP VIEW " & ViewName,
            cnLocal, trans)

                    ' The sys.views lookup can take the name as a parameter, but DROP VIEW cannot
                    ' take a parameter for an object name, so the name is also written into the
                    ' text.
                    cmdDrop.Parameters.AddWithValue("@viewName", ViewName)
                    cmdDrop.ExecuteNonQuery()
                End Using

                ' Create view
                Using cmdCreate As New SqlCommand("CREATE VIEW " & ViewName & " AS " & sViewSQL,
                                              cnLocal, trans)
                    cmdCreate.ExecuteNonQuery()
                End Using

                ' Commit is reached only after both commands have succeeded.
                trans.Commit()
            Catch ex As Exception
                trans.Rollback()
                MsgBox("Error creating task view: " & ex.Message)
            End Try
        End Using
    End Sub

    ''' <summary>
    ''' Returns an empty string when every check passes; otherwise it returns the message for the
    ''' first check that fails. The keyword checks run on an upper-cased, trimmed copy, so they
    ''' ignore case, while the final execution test uses the SQL as given.
    ''' </summary>
    Private Function ValidateCustomSQL(sSQL As String, sTaskType As String) As String
        ' Basic structural checks
        Dim sUpper As String = sSQL.ToUpper().Trim()

        ' Must contain SELECT
        If Not sUpper.Contains("SELECT") Then
            Return "Custom SQL must contain a SELECT statement."
        End If

        ' Must contain FROM
        If Not sUpper.Contains("FROM") Then
            Return "Custom SQL must contain a FROM clause."
        End If

        ' Extract the SELECT list (everything between SELECT and FROM)
        Dim mFrom As Match = Regex.Match(sUpper, "\sFROM\s")
        ' Unlike the Contains test above, this match needs whitespace on both sides of FROM, so
        ' the position found is the whitespace character just before it.
        Dim iFromPos As Integer = If(mFrom.Success, mFrom.Index, -1)
        If iFromPos < 0 Then
            Return "Could not locate FROM clause in custom SQL."
        End If
        ' Skips the six characters of SELECT at the start of the trimmed text. For "SELECT A,
        ' CHARGES FROM T", FROM's leading space is at index 17, so Substring(6, 11) gives " A,
        ' CHARGES", which trims to "A, CHARGES".
        Dim sSelectList As String = sUpper.Substring(6, iFromPos - 6).Trim()

        ' Claims and Statements must include CHARGES
        Select Case sTaskType
            ' The task type must match these strings exactly; any other value adds no column
            ' requirement.
            Case "Claims", "Statements"
                ' This is a substring test on the select list, so an alias or expression that
                ' contains CHARGES also passes.
                If Not sSelectList.Contains("CHARGES") Then
                    Return "Claims and Statement queries must include a CHARGES column in the SELECT list."
                End If
            Case "Checks"
                If Not sSelectList.Contains("AMOUNT") Then
                    Return "Check queries must include an AMOUNT column in the SELECT list."
                End If
            Case "Appointments"
                ' no required columns
        End Select

        ' Final test - does the query actually return a valid result set?
        Using cmd As New SqlCommand("SELECT TOP 0 * FROM (" & sSQL & ") AS _test", cnLocal)
            ' Wrapping the query as a derived table under SELECT TOP 0 makes the server compile
            ' and run it with no rows returned. Syntax errors, missing objects and queries that
            ' cannot be a derived table raise here and come back as the message.
            Try
                cmd.ExecuteScalar()
            Catch ex As Exception
                Return "Custom SQL could not be executed: " & ex.Message
            End Try
        End Using

        ' An empty result tells the caller the SQL is acceptable.
        Return ""
    End Function

    Private Sub CheckForOrphanedViews()
        ' Finds TASKS rows for which no view's name, with the vw_TASK_ prefix removed, equals the
        ' UID. The underscores are escaped in LIKE because _ would otherwise match any single
        ' character. PATINDEX = 0 together with LEN > 0 admits only all-digit remainders before
        ' the CAST to INT. For example, vw_TASK_42 covers UID 42, while UID 43 with no view is
        ' returned.
        Dim sSQL As String = "SELECT t.UID FROM TASKS t " &
                         "WHERE NOT EXISTS (" &
                         "SELECT 1 FROM (" &
                         "SELECT name,"
        sSQL &= " Replace(name, 'vw_TASK_', '') AS StrippedName" &
                         " From sys.views WHERE name LIKE 'vw\_TASK\_%' ESCAPE '\'"
        sSQL &= ") v " &
                         " WHERE PATINDEX('%[^0-9]%', v.StrippedName) = 0" &
                         " AND LEN(v.StrippedName) > 0" &
                         " AND CAST(v.StrippedName AS INT) = t.UID)"

        ' UIDs are collected first and repaired only after the reader is closed, because
        ' RepairTaskView runs further commands on the same connection.
        Dim lstOrphans As New List(Of Integer)

        Using cmd As New SqlCommand(sSQL, cnLocal)
            Try
                Using reader = cmd.ExecuteReader()
                    Do While reader.Read()
                        lstOrphans.Add(Convert.ToInt32(reader("UID")))
                    Loop
                End Using
            Catch ex As Exception
                ' After an error the list keeps the UIDs read so far, and those are still repaired
                ' below.
                MsgBox("Error checking task views: " & ex.Message)
            End Try
        End Using

        For Each iOrphanUID As Integer In lstOrphans
            RepairTaskView(iOrphanUID)
        Next iOrphanUID
    End Sub

    ''' <summary>
    ''' Rebuilds the query for one task, recreates its view and writes an audit record. iTaskUID is
    ''' left set to iUID afterwards, replacing whatever task the detail panel held.
    ''' </summary>
    Private Sub RepairTaskView(iUID As Integer)
        iTaskUID = iUID

        Dim sViewSQL As String = ""
        ' Looks up the task in the in-memory tblTasks, not in the database; if no row is found,
        ' sViewSQL stays empty and is still passed to CreateTaskView.
        Dim rows = tblTasks.Select("UID=" & iUID)

        If rows.Length > 0 Then
            ' Convert.ToString makes the test work for both numeric and text columns, and DBNull
            ' becomes "", so a null flag takes the built-query path.
            If Convert.ToString(rows(0)("USE_CUSTOM_SQL")) = "1" Then
                ' Custom SQL - retrieve from database
                Using cmd As New SqlCommand("SELECT CUSTOM_SQL FROM TASKS WHERE UID=@UID", cnLocal)
                    cmd.Parameters.AddWithValue("@UID", iUID)
                    Try
                        ' A null CUSTOM_SQL comes back as DBNull and converts to an empty string.
                        sViewSQL = Convert.ToString(cmd.ExecuteScalar())
                    Catch ex As Exception
                        MsgBox("Error reading custom SQL for task " & iUID & ": " & ex.Message)
                        ' Cleared before the early exit so the form is not left in loading mode.
                        blnLoading = False
                        Exit Sub
                    End Try
                End Using
            Else
                ' Built SQL - reconstruct from filters
                blnLoading = True
                ' blnLoading is held True while the detail fields are filled. CreateSQLQuery must
                ' run after LoadTaskDetailFields so that sSQLAuto reflects the loaded task.
                LoadTaskDetailFields()
                CreateSQLQuery()
                sViewSQL = sSQLAuto
                blnLoading = False
            End If
        End If

        CreateTaskView(iUID, sViewSQL)
        ' Written after CreateTaskView returns, whatever its outcome, because CreateTaskView
        ' reports its own errors.
        AuditTrail("TASK CENTER", "A", "TASKS", iUID, "View for this task was missing from the database and was repaired", "", "", "")

        ' Covers the custom-SQL path, which does not otherwise reset the flag.
        blnLoading = False

    End Sub

    ''' <summary>
    ''' Gives fourteen named columns a fixed order, width and caption. It then hides every other
    ''' column and makes all columns read-only.
    ''' </summary>
    Private Sub ApplyDefaultTaskLayout()

        Dim allowedColumns As New HashSet(Of String) From {
        "TASK_GROUP", "ASSIGNED_TO_USER", "TASK_TYPE",
        "DESCRIPTION", "NOTE", "COUNT", "AMOUNT",
        "LAST_OPENED", "OPENED_BY_USER", "EDITED_ON", "EDITED_BY_USER",
        "CREATED_ON", "CREATED_BY_USER", "CUSTOM"
    }

        ' With auto width off, the Width values below are used as given and the grid scrolls
        ' sideways instead of stretching columns to fit.
        viewTasks.OptionsView.ColumnAutoWidth = False ' disable "fill width" mode


        ' VisibleIndex runs from 0 to 13 in the order the columns are set below.
        With viewTasks.Columns("TASK_GROUP")
            .VisibleIndex = 0
            .Width = 100
            .Caption = "Group"
        End With

        With viewTasks.Columns("ASSIGNED_TO_USER")
            .VisibleIndex = 1
            .Width = 100
            .Caption = "Assigned To"
        End With

        With viewTasks.Columns("TASK_TYPE")
            .VisibleIndex = 2
            .Width = 100
            .Caption = "Task Type"
        End With

        With viewTasks.Columns("DESCRIPTION")
            .VisibleIndex = 3
            .Width = 350
            .Caption = "Description"
        End With

        With viewTasks.Columns("NOTE")
            .VisibleIndex = 4
            .Width = 350
            .Caption = "Note"
        End With

        With viewTasks.Columns("COUNT")
            .VisibleIndex = 5
            .Width = 60
            .Caption = "Count"
        End With

        With viewTasks.Columns("AMOUNT")
            .VisibleIndex = 6
            .Width = 100
            .Caption = "Amount"
        End With

        With viewTasks.Columns("LAST_OPENED")
            .VisibleIndex = 7
            .Width = 100
            .Caption = "Last Opened"
        End With

        With viewTasks.Columns("OPENED_BY_USER")
            .VisibleIndex = 8
            .Width = 100
            .Caption = "Opened By"
        End With

        With viewTasks.Columns("EDITED_ON")
            .VisibleIndex = 9
            .Width = 100
            .Caption = "Last Edited"
        End With

        With viewTasks.Columns("EDITED_BY_USER")
            .VisibleIndex = 10
            .Width = 100
            .Caption = "Edited By"
        End With

        With viewTasks.Columns("CREATED_ON")
            .VisibleIndex = 11
            .Width = 100
            .Caption = "Created"
        End With

        With viewTasks.Columns("CREATED_BY_USER")
            .VisibleIndex = 12
            .Width = 100
            .Caption = "Created By"
        End With

        With viewTasks.Columns("CUSTOM")
            .VisibleIndex = 13
            .Width = 50
            .Caption = "Custom"
        End With

        ' allowedColumns holds the same fourteen field names, so any other column the data source
        ' supplies is hidden. AllowEdit is turned off for visible and hidden columns alike.
        For Each col As GridColumn In viewTasks.Columns
            If Not allowedColumns.Contains(col.FieldName) Then
                col.Visible = False
            End If
            col.OptionsColumn.AllowEdit = False
        Next

        ' Hide criteria columns the user has already filtered on
        If cboShowTaskGroup.SelectedIndex > 0 Then viewTasks.Columns("TASK_GROUP").Visible = False
        ' SelectedIndex 0 leaves the column shown; any later choice means the list is already
        ' limited to one value, so the column is hidden. This runs after the positions are set.
        If cboShowTasksAssignedTo.SelectedIndex > 0 Then viewTasks.Columns("ASSIGNED_TO_USER").Visible = False
        If cboShowTasksOfType.SelectedIndex > 0 Then viewTasks.Columns("TASK_TYPE").Visible = False

    End Sub
#End Region

#Region "Task Details"
    ''' <summary>
    ''' A COUNT or AMOUNT cell whose value is exactly -1 is drawn dark red on misty rose. The
    ''' IsNumeric check lets null and text cells skip the conversion.
    ''' </summary>
    Private Sub ViewTasks_RowCellStyle(sender As Object, e As DevExpress.XtraGrid.Views.Grid.RowCellStyleEventArgs) Handles viewTasks.RowCellStyle
        If e.Column.FieldName = "COUNT" OrElse e.Column.FieldName = "AMOUNT" Then
            If IsNumeric(e.CellValue) Then
                If Convert.ToDecimal(e.CellValue) = -1D Then
                    e.Appearance.BackColor = Color.MistyRose
                    e.Appearance.ForeColor = Color.DarkRed
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Each date, lookup and text filter handler in this region only calls EnableSave.
    ''' </summary>
    Private Sub dtpDOSFrom_EditValueChanged(sender As Object, e As EventArgs) Handles dtpDOSFrom.EditValueChanged
        EnableSave()
    End Sub

    Private Sub dtpDOSTo_EditValueChanged(sender As Object, e As EventArgs) Handles dtpDOSTo.EditValueChanged
        EnableSave()
    End Sub

    Private Sub dtpLastBilledFrom_EditValueChanged(sender As Object, e As EventArgs) Handles dtpLastBilledFrom.EditValueChanged
        EnableSave()
    End Sub

    Private Sub dtpLastBilledTo_EditValueChanged(sender As Object, e As EventArgs) Handles dtpLastBilledTo.EditValueChanged
        EnableSave()
    End Sub

    Private Sub dtpCreatedFrom_EditValueChanged(sender As Object, e As EventArgs) Handles dtpCreatedFrom.EditValueChanged
        EnableSave()
    End Sub

    Private Sub dtpCreatedTo_EditValueChanged(sender As Object, e As EventArgs) Handles dtpCreatedTo.EditValueChanged
        EnableSave()
    End Sub

    Private Sub sluBillingCat1From_EditValueChanged(sender As Object, e As EventArgs) Handles sluBillingCat1From.EditValueChanged
        EnableSave()
    End Sub

    Private Sub sluBillingCat1To_EditValueChanged(sender As Object, e As EventArgs) Handles sluBillingCat1To.EditValueChanged
        EnableSave()
    End Sub

    Private Sub sluBillingCat2From_EditValueChanged(sender As Object, e As EventArgs) Handles sluBillingCat2From.EditValueChanged
        EnableSave()
    End Sub

    Private Sub sluBillingCat2To_EditValueChanged(sender As Object, e As EventArgs) Handles sluBillingCat2To.EditValueChanged
        EnableSave()
    End Sub

    Private Sub sluIns1From_EditValueChanged(sender As Object, e As EventArgs) Handles sluIns1From.EditValueChanged
        EnableSave()
    End Sub

    Private Sub sluIns1To_EditValueChanged(sender As Object, e As EventArgs) Handles sluIns1To.EditValueChanged
        EnableSave()
    End Sub

    Private Sub sluIns2From_EditValueChanged(sender As Object, e As EventArgs) Handles sluIns2From.EditValueChanged
        EnableSave()
    End Sub

    Private Sub sluIns2To_EditValueChanged(sender As Object, e As EventArgs) Handles sluIns2To.EditValueChanged
        EnableSave()
    End Sub

    Private Sub sluIns3From_EditValueChanged(sender As Object, e As EventArgs) Handles sluIns3From.EditValueChanged
        EnableSave()
    End Sub

    Private Sub sluIns3To_EditValueChanged(sender As Object, e As EventArgs) Handles sluIns3To.EditValueChanged
        EnableSave()
    End Sub

    Private Sub sluInsuranceCategory1From_EditValueChanged(sender As Object, e As EventArgs) Handles sluInsuranceCategory1From.EditValueChanged
        EnableSave()
    End Sub

    Private Sub sluInsuranceCategory1To_EditValueChanged(sender As Object, e As EventArgs) Handles sluInsuranceCategory1To.EditValueChanged
        EnableSave()
    End Sub

    Private Sub sluInsuranceCategory2From_EditValueChanged(sender As Object, e As EventArgs) Handles sluInsuranceCategory2From.EditValueChanged
        EnableSave()
    End Sub

    Private Sub sluInsuranceCategory2To_EditValueChanged(sender As Object, e As EventArgs) Handles sluInsuranceCategory2To.EditValueChanged
        EnableSave()
    End Sub

    Private Sub sluInsuranceCategory3From_EditValueChanged(sender As Object, e As EventArgs) Handles sluInsuranceCategory3From.EditValueChanged
        EnableSave()
    End Sub

    Private Sub sluInsuranceCategory3To_EditValueChanged(sender As Object, e As EventArgs) Handles sluInsuranceCategory3To.EditValueChanged
        EnableSave()
    End Sub

    Private Sub sluPatCat1From_EditValueChanged(sender As Object, e As EventArgs) Handles sluPatCat1From.EditValueChanged
        EnableSave()
    End Sub

    Private Sub sluPatCat1To_EditValueChanged(sender As Object, e As EventArgs) Handles sluPatCat1To.EditValueChanged
        EnableSave()
    End Sub

    Private Sub sluPatCat2From_EditValueChanged(sender As Object, e As EventArgs) Handles sluPatCat2From.EditValueChanged
        EnableSave()
    End Sub

    Private Sub sluPatCat2To_EditValueChanged(sender As Object, e As EventArgs) Handles sluPatCat2To.EditValueChanged
        EnableSave()
    End Sub

    Private Sub sluPatientFrom_EditValueChanged(sender As Object, e As EventArgs) Handles sluPatientFrom.EditValueChanged
        EnableSave()
    End Sub

    Private Sub sluPatientTo_EditValueChanged(sender As Object, e As EventArgs) Handles sluPatientTo.EditValueChanged
        EnableSave()
    End Sub

    Private Sub txtAgeFrom_EditValueChanged(sender As Object, e As EventArgs) Handles txtAgeFrom.EditValueChanged
        EnableSave()
    End Sub


    Private Sub txtAgeTo_EditValueChanged(sender As Object, e As EventArgs) Handles txtAgeTo.EditValueChanged
        EnableSave()
    End Sub

    ''' <summary>
    ''' Shared by both age boxes. It warns only when both values are numeric and the from value is
    ''' greater, e.g. 65 to 18; an empty box gives no warning. The values are not changed and focus
    ''' is not held.
    ''' </summary>
    Private Sub txtAge_LostFocus(sender As Object, e As EventArgs) Handles txtAgeTo.LostFocus, txtAgeFrom.LostFocus
        If IsNumeric(txtAgeFrom.EditValue) And IsNumeric(txtAgeTo.EditValue) Then
            If CInt(txtAgeFrom.EditValue) > CInt(txtAgeTo.EditValue) Then
                MsgBox("The value you enter for age from must be less than or equal to the value entered for age to.", , "Well, that won't work")
            End If
        End If
    End Sub

    Private Sub txtClaimBalance_EditValueChanged(sender As Object, e As EventArgs) Handles txtClaimBalanceTo.EditValueChanged, txtClaimBalanceFrom.EditValueChanged
        EnableSave()
    End Sub

    Private Sub txtClaimBalance_LostFocus(sender As Object, e As EventArgs) Handles txtClaimBalanceTo.LostFocus, txtClaimBalanceFrom.LostFocus
        If IsNumeric(txtClaimBalanceFrom.EditValue) And IsNumeric(txtClaimBalanceTo.EditValue) Then
            ' Same rule as the age check, but CDec compares decimal balances, so 10.50 and 10.5
            ' count as equal and give no warning.
            If CDec(txtClaimBalanceFrom.EditValue) > CDec(txtClaimBalanceTo.EditValue) Then
                MsgBox("The value you enter for claim balance from must be less than or equal to the value entered for claim balance to.", , "Well, that won't work")
            End If
        End If
    End Sub

    Private Sub txtTaskDescription_EditValueChanged(sender As Object, e As EventArgs) Handles txtTaskDescription.EditValueChanged
        EnableSave()
    End Sub

    ''' <summary>
    ''' These three handlers have no Handles clause, so they run only if attached with AddHandler.
    ''' </summary>
    Private Sub ckPrimary_EditValueChanged(sender As Object, e As EventArgs)
        EnableSave()
    End Sub

    Private Sub ckSecondary_EditValueChanged(sender As Object, e As EventArgs)
        EnableSave()
    End Sub

    Private Sub ckTertiary_EditValueChanged(sender As Object, e As EventArgs)
        EnableSave()
    End Sub

    ''' <summary>
    ''' Saves first, then collapses the details side the same way cmdCancelEditTask_Click does, and
    ''' reloads the list so the grid shows the saved values.
    ''' </summary>
    Private Sub cmdSaveTask_Click(sender As Object, e As EventArgs) Handles cmdSaveTask.Click
        SaveTaskDetailFields()
        splitTaskDetails.CollapsePanel = SplitCollapsePanel.Panel2
        splitTaskDetails.Collapsed = True
        RefreshTasks()
    End Sub

#End Region

End Class
