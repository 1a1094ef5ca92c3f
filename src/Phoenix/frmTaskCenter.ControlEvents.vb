Imports DevExpress.XtraEditors
Imports System.Text.RegularExpressions
Imports System.Data.SqlClient
Imports DevExpress.Utils
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo

Partial Public Class frmTaskCenter
    Inherits System.Windows.Forms.Form

#Region "Code "
    ''' <summary>
    ''' Wraps each comma-separated item in single quotes for use in an SQL IN list, e.g. "A,B"
    ''' becomes "'A','B'". Items are not trimmed, so "A, B" becomes "'A',' B'", and an empty input
    ''' gives "''".
    ''' </summary>
    Private Function InsertSingleQuotes(sInput As String) As String
        ' Splits input strings (like ATTEND_PHYSICIAN,RENDER_PHYSICIAN, etc.) and adds single quotes:
        Dim strCommaSeparatedResults() As String = sInput.Split(",")
        Dim sReturn As String

        'Loop through items on list and add quotes:
        For i = 0 To UBound(strCommaSeparatedResults)
            ' Quotes already inside an item are left as they are.
            strCommaSeparatedResults(i) = "'" & strCommaSeparatedResults(i) & "'"
        Next

        'Re-join list after adding single quotes: 
        sReturn = String.Join(",", strCommaSeparatedResults)

        ' The item count and order match the input.
        Return sReturn
    End Function
#End Region

#Region "Form Control Events"
    ''' <summary>
    ''' Focusing an empty "to" box copies the "from" value, so one value becomes a single-value
    ''' range. SelectAll lets the next keystroke replace the copied value. A Nothing EditValue
    ''' compares equal to "" here, so it counts as empty.
    ''' </summary>
    Private Sub sluBillingCat1To_GotFocus(sender As Object, e As EventArgs) Handles sluBillingCat1To.GotFocus
        'If the "to" is empty and the "from" is filled, then assume the user wants both filled the same. 
        With sluBillingCat1To
            If .EditValue = "" And sluBillingCat1From.EditValue <> "" Then
                .EditValue = sluBillingCat1From.EditValue
            End If
            .SelectAll()
        End With
    End Sub

    Private Sub sluBillingCat2To_GotFocus(sender As Object, e As EventArgs) Handles sluBillingCat2To.GotFocus
        'If the "to" is empty and the "from" is filled, then assume the user wants both filled the same. 
        With sluBillingCat2To
            If .EditValue = "" And sluBillingCat2From.EditValue <> "" Then
                .EditValue = sluBillingCat2From.EditValue
            End If
            .SelectAll()
        End With
    End Sub

    Private Sub sluIns1To_GotFocus(sender As Object, e As EventArgs) Handles sluIns1To.GotFocus
        'If the "to" is empty and the "from" is filled, then assume the user wants both filled the same. 
        With sluIns1To
            If .EditValue = "" And sluIns1From.EditValue <> "" Then
                .EditValue = sluIns1From.EditValue
            End If
            .SelectAll()
        End With

    End Sub

    Private Sub sluIns2To_GotFocus(sender As Object, e As EventArgs) Handles sluIns2To.GotFocus
        'If the "to" is empty and the "from" is filled, then assume the user wants both filled the same. 
        With sluIns2To
            If .EditValue = "" And sluIns2From.EditValue <> "" Then
                .EditValue = sluIns2From.EditValue
            End If
            .SelectAll()
        End With

    End Sub

    Private Sub sluIns3To_GotFocus(sender As Object, e As EventArgs) Handles sluIns3To.GotFocus
        'If the "to" is empty and the "from" is filled, then assume the user wants both filled the same. 
        With sluIns3To
            If .EditValue = "" And sluIns3From.EditValue <> "" Then
                .EditValue = sluIns3From.EditValue
            End If
            .SelectAll()
        End With

    End Sub

    Private Sub sluInsuranceCategory1To_GotFocus(sender As Object, e As EventArgs) Handles sluInsuranceCategory1To.GotFocus
        'If the "to" is empty and the "from" is filled, then assume the user wants both filled the same. 
        With sluInsuranceCategory1To
            If .EditValue = "" And sluInsuranceCategory1From.EditValue <> "" Then
                .EditValue = sluInsuranceCategory1From.EditValue
            End If
            .SelectAll()
        End With
    End Sub

    Private Sub sluInsuranceCategory2To_GotFocus(sender As Object, e As EventArgs) Handles sluInsuranceCategory2To.GotFocus
        'If the "to" is empty and the "from" is filled, then assume the user wants both filled the same. 
        With sluInsuranceCategory2To
            If .EditValue = "" And sluInsuranceCategory2From.EditValue <> "" Then
                .EditValue = sluInsuranceCategory2From.EditValue
            End If
            .SelectAll()
        End With
    End Sub

    Private Sub sluInsuranceCategory3To_GotFocus(sender As Object, e As EventArgs) Handles sluInsuranceCategory3To.GotFocus
        'If the "to" is empty and the "from" is filled, then assume the user wants both filled the same. 
        With sluInsuranceCategory3To
            If .EditValue = "" And sluInsuranceCategory3From.EditValue <> "" Then
                .EditValue = sluInsuranceCategory3From.EditValue
            End If
            .SelectAll()
        End With
    End Sub

    Private Sub sluPatCat1To_GotFocus(sender As Object, e As EventArgs) Handles sluPatCat1To.GotFocus
        'If the "to" is empty and the "from" is filled, then assume the user wants both filled the same. 
        With sluPatCat1To
            If .EditValue = "" And sluPatCat1From.EditValue <> "" Then
                .EditValue = sluPatCat1From.EditValue
            End If
            .SelectAll()
        End With
    End Sub

    Private Sub sluPatCat2To_GotFocus(sender As Object, e As EventArgs) Handles sluPatCat2To.GotFocus
        'If the "to" is empty and the "from" is filled, then assume the user wants both filled the same. 
        With sluPatCat2To
            If .EditValue = "" And sluPatCat2From.EditValue <> "" Then
                .EditValue = sluPatCat2From.EditValue
            End If
            .SelectAll()
        End With
    End Sub

    Private Sub sluPatientTo_GotFocus(sender As Object, e As EventArgs) Handles sluPatientTo.GotFocus
        'If the "to" is empty and the "from" is filled, then assume the user wants both filled the same. 
        With sluPatientTo
            If .EditValue = "" And sluPatientFrom.EditValue <> "" Then
                .EditValue = sluPatientFrom.EditValue
            End If
            .SelectAll()
        End With
    End Sub

    Private Sub dtpCreatedTo_GotFocus(sender As Object, e As EventArgs) Handles dtpCreatedTo.GotFocus
        'If the "to" is empty and the "from" is filled, then assume the user wants both filled the same. 
        With dtpCreatedTo
            ' Date pairs test IsDate instead of comparing to "". Any value that is not a date
            ' counts as empty and is replaced.
            If IsDate(.EditValue) = False And IsDate(dtpCreatedFrom.EditValue) Then
                .EditValue = dtpCreatedFrom.EditValue
            End If
            .SelectAll()
        End With
    End Sub

    Private Sub dtpDOSTo_GotFocus(sender As Object, e As EventArgs) Handles dtpDOSTo.GotFocus
        'If the "to" is empty and the "from" is filled, then assume the user wants both filled the same. 
        With dtpDOSTo
            If IsDate(.EditValue) = False And IsDate(dtpDOSFrom.EditValue) Then
                .EditValue = dtpDOSFrom.EditValue
            End If
            .SelectAll()
        End With
    End Sub

    Private Sub dtpLastBilledTo_GotFocus(sender As Object, e As EventArgs) Handles dtpLastBilledTo.GotFocus
        'If the "to" is empty and the "from" is filled, then assume the user wants both filled the same. 
        With dtpLastBilledTo
            If IsDate(.EditValue) = False And IsDate(dtpLastBilledFrom.EditValue) Then
                .EditValue = dtpLastBilledFrom.EditValue
            End If
            .SelectAll()
        End With
    End Sub

    ''' <summary>
    ''' The three claim-status boxes share this handler, since each change only needs the SQL
    ''' rebuilt.
    ''' </summary>
    Private Sub cboClaimStatus_EditValueChanged(sender As Object, e As EventArgs) Handles cboPriClaimStatus.EditValueChanged, cboSecClaimStatus.EditValueChanged, cboTerClaimStatus.EditValueChanged
        EnableSave()
    End Sub

    ''' <summary>
    ''' Regenerates the auto SQL and enables Save after any design change. The blnLoading check
    ''' keeps a task being loaded into the controls from counting as an edit.
    ''' </summary>
    Private Sub EnableSave()
        If blnLoading = False Then
            CreateSQLQuery()
            ' Setting this text raises txtAutoSQL's TextChanged, which also reparses table names
            ' and restarts the colour timer.
            txtAutoSQL.Text = sSQLAuto
            cmdSaveTask.Enabled = True
        End If
    End Sub

    Private Sub optAgeBy_EditValueChanged(sender As Object, e As EventArgs)
        EnableSave()
    End Sub

    ''' <summary>
    ''' Auto and custom SQL boxes share one timer, so a change in either box recolours both when it
    ''' fires.
    ''' </summary>
    Private Sub txtSQL1_TextChanged(sender As Object, e As EventArgs) Handles txtAutoSQL.TextChanged
        ' This flag is set only while ColorTextBox runs. Events raised by its selection and colour
        ' changes then skip parsing, the timer restart and EnableSave.
        If blnMessingWithSQLText = False Then
            'Process the value in the text box that displays the SQL query. 
            'It takes time to search the string for table names, so as the user changes the string, 
            ' we want the string to only be parsed once: 
            GetTableNamesForAutoSQL()

            'Formats the SQL strings with colored text so you can read them better: 
            tmrColorText.Enabled = False 'Stop timer. 
            ' Turning the timer off and on restarts its interval on every keystroke, so colouring
            ' runs once after typing pauses, not once per character.
            tmrColorText.Enabled = True 'Restart the timer. 
            EnableSave()
        End If
    End Sub

    Private Sub txtSQL2_TextChanged(sender As Object, e As EventArgs) Handles txtCustomSQL.TextChanged
        If blnMessingWithSQLText = False Then
            'Process the value in the text box that displays the SQL query. 
            'It takes time to search the string for table names, so as the user changes the string, 
            ' we want the string to only be parsed once: 
            GetTableNamesForCustomSQL()

            'Formats the SQL strings with colored text so you can read them better: 
            tmrColorText.Enabled = False 'Stop timer. 
            tmrColorText.Enabled = True 'Restart the timer. 
            EnableSave()
        End If
    End Sub

    ''' <summary>
    ''' Colours keywords blue in both SQL boxes, keeping each box's caret and selection.
    ''' </summary>
    Private Sub ColorTextBox()

        'Formatting for the SQL text: 
        '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
        ' This saves the text position and length of selection
        Dim idx As Integer
        Dim lng As Integer

        'Set up the key words to find:
        Dim exp As Regex = New Regex("SELECT|FROM|WHERE|GROUP BY|HAVING|ORDER BY| AS | ON | INNER | OUTER |JOIN")

        'Color the AUTO SQL: 
        idx = txtAutoSQL.SelectionStart
        lng = txtAutoSQL.SelectionLength
        txtAutoSQL.SelectAll()
        txtAutoSQL.SelectionColor = System.Drawing.Color.Black

        'Select all the words for which expression is found and color the text
        For Each mat As Match In exp.Matches(txtAutoSQL.Text)
            ' Selecting each match moves the caret, so the caret and selection saved above are put
            ' back afterward.
            txtAutoSQL.Select(mat.Index, mat.Length)
            txtAutoSQL.SelectionColor = System.Drawing.Color.Blue
        Next

        ' Set the cursor back where it was:
        txtAutoSQL.SelectionStart = idx
        txtAutoSQL.SelectionLength = lng

        'Color the CUSTOM SQL: 
        idx = txtCustomSQL.SelectionStart
        lng = txtCustomSQL.SelectionLength
        txtCustomSQL.SelectAll()
        txtCustomSQL.SelectionColor = System.Drawing.Color.Black
        'Select all the words for which expression is found and color the text
        For Each mat As Match In exp.Matches(txtCustomSQL.Text)
            txtCustomSQL.Select(mat.Index, mat.Length)
            txtCustomSQL.SelectionColor = System.Drawing.Color.Blue
        Next

        ' Set the cursor back where it was: 
        txtCustomSQL.SelectionStart = idx
        txtCustomSQL.SelectionLength = lng

        'Change all other text to black: 
        txtAutoSQL.SelectionColor = System.Drawing.Color.Black
        ' With the selection restored, this colours only the restored selection, or the caret's
        ' typing colour when nothing is selected. New typing after a keyword is then black, not
        ' blue.
        txtCustomSQL.SelectionColor = System.Drawing.Color.Black

    End Sub

    Private Sub tmrColorText_Tick(sender As Object, e As EventArgs) Handles tmrColorText.Tick
        'Color  specific words in the SQL text: 
        tmrColorText.Enabled = False
        ' Colouring changes the selection and formatting, which can raise TextChanged. The flag
        ' keeps those events from reparsing the text or re-enabling Save.
        blnMessingWithSQLText = True '(no updating)
        ColorTextBox()
        blnMessingWithSQLText = False 'this says, go ahead and enable updating.
    End Sub

    ''' <summary>
    ''' Loads the focused task's saved view into the results grid, then stamps the task as opened by
    ''' the current user.
    ''' </summary>
    Private Sub ShowTaskResults()
        Dim SQLResults As String = ""

        ' With no row selected, nothing is loaded or stamped, but the results group below still
        ' expands.
        If viewTasks.SelectedRowsCount > 0 Then
            'Avoid error if the cell is empty:
            If IsNumeric(viewTasks.GetFocusedRowCellValue("UID")) Then

                tblResults = New DataTable("Results")
                ' Each task has its own view named after its UID, e.g. UID 42 reads vw_TASK_42.
                ' The IsNumeric check above keeps an empty cell from producing a bare "vw_TASK_".
                SQLResults = "SELECT * FROM vw_TASK_" & viewTasks.GetFocusedRowCellValue("UID")
                Using cmd As New SqlCommand(SQLResults, cnLocal)
                    Try
                        Using rdr As SqlDataReader = cmd.ExecuteReader()
                            ' If the query fails, the message is shown and tblResults stays an
                            ' empty table. The grid is still rebound and the task is still stamped
                            ' as opened.
                            tblResults.Load(rdr)
                        End Using
                    Catch ex As Exception
                        MsgBox(ex.Message)
                    End Try
                End Using

                'Show query results in grid: 
                GridResults.DataSource = Nothing
                ' Each task's view can have different columns, so the old columns are cleared
                ' before binding. PopulateColumns then rebuilds them from the new table.
                ViewResults.Columns.Clear()
                GridResults.DataSource = tblResults
                ViewResults.PopulateColumns() 'Must do this for EVERY table, it's weird.
                ViewResults.BestFitColumns() 'Expand columns to show information.
                ViewResults.SelectAll() 'Select everything, to let user easily copy. 

                'Mark that we just viewed it. 
                Using cmd As New SqlCommand("UPDATE TASKS Set LAST_OPENED=@OPENED, OPENED_BY=@USER WHERE UID=@UID", cnLocal)
                    ' The opened time comes from this computer's clock, not the server's.
                    cmd.Parameters.AddWithValue("@OPENED", Now())
                    cmd.Parameters.AddWithValue("@USER", iCurrentUserUID)
                    ' The focused row is read again here; it is the same row the view name came
                    ' from.
                    cmd.Parameters.AddWithValue("@UID", viewTasks.GetFocusedRowCellValue("UID"))
                    Try
                        cmd.ExecuteNonQuery()
                    Catch ex As Exception
                        MsgBox(ex.Message)
                    End Try
                End Using

            End If
        End If
        ' Results are shown even when nothing was loaded.
        If lcgResults.Expanded = False Then
            lcgResults.Expanded = True
        End If

    End Sub

    Private Sub viewTasks_SelectionChanged(sender As Object, e As EventArgs) Handles viewTasks.SelectionChanged
        If blnLoading = False Then
            ShowTaskResults()
        End If
    End Sub

    Private Sub cboShowTasksAssignedTo_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboShowTasksAssignedTo.SelectedIndexChanged
        'Refresh to show the new options:
        RefreshTasks()
    End Sub

    Private Sub cboShowTasksOfType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboShowTasksOfType.SelectedIndexChanged
        'Refresh to show the new options:
        RefreshTasks()
    End Sub

    ''' <summary>
    ''' Index 1 shows statement options and index 2 shows check options, each placed to the right of
    ''' lcgFields. Any other index hides both.
    ''' </summary>
    Private Sub cboTaskType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboTaskType.SelectedIndexChanged
        'This determines which field options list is available for design: 
        Select Case cboTaskType.SelectedIndex
            Case 1
                lcgStatementOptions.RestoreFromCustomization(lcgFields, DevExpress.XtraLayout.Utils.InsertType.Right)
                lcgCheckOptions.HideToCustomization()
            Case 2
                lcgCheckOptions.RestoreFromCustomization(lcgFields, DevExpress.XtraLayout.Utils.InsertType.Right)
                lcgStatementOptions.HideToCustomization()
            Case Else
                lcgCheckOptions.HideToCustomization() 'One less thing on the layout to confuse.
                lcgStatementOptions.HideToCustomization() 'One less thing on the layout to confuse.
        End Select
        ' A task type change also changes the generated SQL, so it is rebuilt.
        EnableSave()
    End Sub

    Private Sub txtCheckNumberFrom_EditValueChanged(sender As Object, e As EventArgs) Handles txtCheckNumberFrom.EditValueChanged
        EnableSave()
    End Sub

    Private Sub txtCheckNumberTo_EditValueChanged(sender As Object, e As EventArgs) Handles txtCheckNumberTo.EditValueChanged
        EnableSave()
    End Sub

    Private Sub txtCheckAmountFrom_EditValueChanged(sender As Object, e As EventArgs) Handles txtCheckAmountFrom.EditValueChanged
        EnableSave()
    End Sub

    Private Sub txtCheckAmountTo_EditValueChanged(sender As Object, e As EventArgs) Handles txtCheckAmountTo.EditValueChanged
        EnableSave()
    End Sub

    Private Sub dtpCheckDateFrom_EditValueChanged(sender As Object, e As EventArgs) Handles dtpCheckDateFrom.EditValueChanged
        EnableSave()
    End Sub

    Private Sub dtpCheckDateTo_EditValueChanged(sender As Object, e As EventArgs) Handles dtpCheckDateTo.EditValueChanged
        EnableSave()
    End Sub

    Private Sub txtCheckAgeFrom_EditValueChanged(sender As Object, e As EventArgs) Handles txtCheckAgeFrom.EditValueChanged
        EnableSave()
    End Sub

    Private Sub txtCheckAgeTo_EditValueChanged(sender As Object, e As EventArgs) Handles txtCheckAgeTo.EditValueChanged
        EnableSave()
    End Sub

    Private Sub cboCheckAgeBy_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboCheckAgeBy.SelectedIndexChanged
        EnableSave()
    End Sub

    Private Sub sluCheckPayerIDFrom_EditValueChanged(sender As Object, e As EventArgs) Handles sluCheckPayerIDFrom.EditValueChanged
        EnableSave()
    End Sub

    Private Sub sluCheckPayerIDTo_EditValueChanged(sender As Object, e As EventArgs) Handles sluCheckPayerIDTo.EditValueChanged
        EnableSave()
    End Sub

    Private Sub cboCheckPosted_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboCheckPosted.SelectedIndexChanged
        EnableSave()
    End Sub

    Private Sub cboCheckPaymentMethod_EditValueChanged(sender As Object, e As EventArgs) Handles cboCheckPaymentMethod.EditValueChanged
        EnableSave()
    End Sub

    Private Sub cboAssignTo_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboAssignTo.SelectedIndexChanged
        EnableSave()
    End Sub

    Private Sub txtTaskNote_EditValueChanged(sender As Object, e As EventArgs) Handles txtTaskNote.EditValueChanged
        EnableSave()
    End Sub

    Private Sub dtpFirstBilledTo_EditValueChanged(sender As Object, e As EventArgs) Handles dtpFirstBilledTo.EditValueChanged, dtpFirstBilledFrom.EditValueChanged
        EnableSave()
    End Sub

    Private Sub cboInsType1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboInsType1.SelectedIndexChanged, cboInsType2.SelectedIndexChanged, cboInsType3.SelectedIndexChanged
        EnableSave()
    End Sub

    Private Sub cboInsCatType1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboInsCatType1.SelectedIndexChanged, cboInsCatType2.SelectedIndexChanged, cboInsCatType3.SelectedIndexChanged
        EnableSave()
    End Sub

    Private Sub optAgeBy_SelectedIndexChanged(sender As Object, e As EventArgs)
        EnableSave()
    End Sub

    ''' <summary>
    ''' Same copy-from rule as the range pairs above, for the check fields.
    ''' </summary>
    Private Sub txtCheckNumberTo_GotFocus(sender As Object, e As EventArgs) Handles txtCheckNumberTo.GotFocus
        'If the "to" is empty and the "from" is filled, then assume the user wants both filled the same. 
        With txtCheckNumberTo
            If .EditValue = "" And txtCheckNumberFrom.EditValue <> "" Then
                .EditValue = txtCheckNumberFrom.EditValue
            End If
            .SelectAll()
        End With
    End Sub

    Private Sub txtCheckAmountTo_GotFocus(sender As Object, e As EventArgs) Handles txtCheckAmountTo.GotFocus
        'If the "to" is empty and the "from" is filled, then assume the user wants both filled the same. 
        With txtCheckAmountTo
            If .EditValue = "" And txtCheckAmountFrom.EditValue <> "" Then
                .EditValue = txtCheckAmountFrom.EditValue
            End If
            .SelectAll()
        End With
    End Sub

    Private Sub dtpCheckDateTo_GotFocus(sender As Object, e As EventArgs) Handles dtpCheckDateTo.GotFocus
        'If the "to" is empty and the "from" is filled, then assume the user wants both filled the same. 
        With dtpCheckDateTo
            ' Convert.ToString turns a Nothing EditValue into "", so an empty date box counts as
            ' empty here.
            If Convert.ToString(.EditValue) = "" And IsDate(dtpCheckDateFrom.EditValue) Then
                .EditValue = dtpCheckDateFrom.EditValue
            End If
            .SelectAll()
        End With
    End Sub

    Private Sub txtCheckAgeTo_GotFocus(sender As Object, e As EventArgs) Handles txtCheckAgeTo.GotFocus
        'If the "to" is empty and the "from" is filled, then assume the user wants both filled the same. 
        With txtCheckAgeTo
            If .EditValue = "" And txtCheckAgeFrom.EditValue <> "" Then
                .EditValue = txtCheckAgeFrom.EditValue
            End If
            .SelectAll()
        End With
    End Sub

    Private Sub sluCheckPayerIDTo_GotFocus(sender As Object, e As EventArgs) Handles sluCheckPayerIDTo.GotFocus
        'If the "to" is empty and the "from" is filled, then assume the user wants both filled the same. 
        With sluCheckPayerIDTo
            If .EditValue = "" And sluCheckPayerIDFrom.EditValue <> "" Then
                .EditValue = sluCheckPayerIDFrom.EditValue
            End If
            .SelectAll()
        End With
    End Sub

    ''' <summary>
    ''' Collapsing the tasks group moves the splitter so the results group takes nearly all the
    ''' height. Expanding it splits the height evenly.
    ''' </summary>
    Private Sub LayoutControlTasks_GroupExpandChanged(sender As Object, e As DevExpress.XtraLayout.Utils.LayoutGroupEventArgs) Handles LayoutControlTasks.GroupExpandChanged
        'Expand/Collapse our other group:
        If splitTasksAndResults.Height > 100 Then
            If e.Group Is lcgTasks Then
                If e.Group.Expanded = True Then
                    'Show half and half:
                    splitTasksAndResults.SplitterPosition = splitTasksAndResults.Height / 2
                Else
                    'Expand results list:
                    If lcgResults.Expanded = False Then
                        lcgResults.Expanded = True
                    End If
                    ' At 600 pixels high the splitter goes to 30, leaving the tasks group a thin
                    ' strip. The results group is expanded first so both groups are never
                    ' collapsed at once.
                    splitTasksAndResults.SplitterPosition = splitTasksAndResults.Height * 0.05
                End If
            End If
        End If
    End Sub

    Private Sub LayoutControlTaskDetails_GroupExpandChanged(sender As Object, e As DevExpress.XtraLayout.Utils.LayoutGroupEventArgs) Handles LayoutControlTaskDetails.GroupExpandChanged
        'No action over here. 
    End Sub

    ''' <summary>
    ''' Mirror of the tasks handler: collapsing results gives the tasks group most of the height.
    ''' </summary>
    Private Sub LayoutControlResults_GroupExpandChanged(sender As Object, e As DevExpress.XtraLayout.Utils.LayoutGroupEventArgs) Handles LayoutControlResults.GroupExpandChanged

        'Expand/Collapse our other group:
        If splitTasksAndResults.Height > 100 Then 'Keep the layout from flickering around. 
            If e.Group Is lcgResults Then
                If e.Group.Expanded = True Then
                    'Show half and half:
                    splitTasksAndResults.SplitterPosition = splitTasksAndResults.Height / 2
                Else
                    'Expand tasks list:
                    If lcgTasks.Expanded = False Then
                        lcgTasks.Expanded = True
                    End If
                    ' At 600 pixels high the splitter goes to 540, leaving results 10%.
                    splitTasksAndResults.SplitterPosition = splitTasksAndResults.Height * 0.9
                End If
            End If
        End If
    End Sub
#End Region

End Class
