' Lets a report definition carry its own SQL Server views and its prompt options. A view is
' checked, then created in the database inside a transaction that first drops any view of that
' name, and then recorded in REPORT_VIEWS. Options are validated, written to REPORT_OPTIONS, and
' shown again when LoadOptions rebuilds the grid. Up and down moves swap the stored order numbers
' of two neighbouring rows, reload the grid, and refocus the moved row. iViewUID and iOptionUID of
' -1 mean a new row to insert, iReportUID must already point at a saved report, and blnLoading
' keeps edits made by code from enabling Save.
Imports DevExpress.Spreadsheet
Imports DevExpress.XtraEditors
Imports DevExpress.XtraSpreadsheet
Imports DevExpress.XtraSpreadsheet.Commands
Imports DevExpress.XtraSpreadsheet.Utils
Imports DevExpress.XtraReports.UI
Imports DevExpress.Utils
Imports DevExpress.Spreadsheet.Charts
Imports System.Text.RegularExpressions
Partial Public Class frmReportOptions
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Validates the typed statement, replaces the view in the database, then records its name and
    ''' text in REPORT_VIEWS. Any failed check or command shows a message and returns with the panel
    ''' left open.
    ''' </summary>
    Private Sub SaveView()
        ' The prefix test ignores case, but the text must begin with the keywords, so leading
        ' spaces or a leading comment fail here.
        If Not txtViewSQL.Text.ToUpper.StartsWith("CREATE VIEW") Then
            MsgBox("The instructions for creating a view need to be a valid SQL statement, and needs to start with 'Create View'")
            Exit Sub
        End If
        If txtViewName.Text.Length = 0 Then
            MsgBox("Please enter a valid name for this view that starts with 'vw_'")
            Exit Sub
        End If
        ' StartsWith is case-sensitive here, so "VW_Sales" is refused.
        If Not txtViewName.Text.StartsWith("vw_") Then
            MsgBox("In order to keep report views separate from important Phoenix views, the view name must start with 'vw_'")
            Exit Sub
        End If
        If txtViewSQL.Text.Length < 15 Then
            MsgBox("The instructions for creating a view need to be a valid SQL statement. This statement is not long enough")
            Exit Sub
        End If

        ' Splitting on single spaces assumes one space between words. "CREATE VIEW vw_Sales AS
        ' SELECT * FROM T" gives seven tokens, so UBound is 6 and the check passes, and sWords(2)
        ' is "vw_Sales". A doubled space or a line break in place of a space shifts the tokens,
        ' and the name comparison below then fails.
        Dim sWords() As String = txtViewSQL.Text.Split(" ")
        If UBound(sWords) <= 5 Then
            MsgBox("The instructions for creating a view need to be a valid SQL statement. This statement is not long enough. Not enough words")
            Exit Sub
        End If
        ' The typed name must match the third token, bare or in square brackets, so the view
        ' dropped below is the one the statement creates.
        If sWords(2) <> txtViewName.Text And sWords(2) <> "[" & txtViewName.Text & "]" Then
            MsgBox("The view name you selected does not match the one in the instruction set. We detect the instruction name to be " & sWords(2) & " and the name you selected to be " & txtViewName.Text)
            Exit Sub
        End If

        ' The drop and the create share one transaction. An inner Exit Sub leaves it uncommitted,
        ' and disposing an uncommitted SqlTransaction at End Using rolls it back, so a rejected
        ' CREATE VIEW keeps the previous view.
        Using returnTran As SqlClient.SqlTransaction = cnLocal.BeginTransaction
            Try
                ' The name is passed as a parameter and wrapped by QUOTENAME inside the dynamic
                ' DROP. OBJECT_ID with type 'V' limits the drop to the case where a view of that
                ' name exists.
                Using returnCMD As New SqlClient.SqlCommand("IF OBJECT_ID(@VIEWNAME, 'V') IS NOT NULL BEGIN DECLARE @DROPSQL NVARCHAR(MAX) = N'DROP VIEW ' + QUOTENAME(@VIEWNAME); EXEC (@DROPSQL) END", cnLocal, returnTran)
                    returnCMD.Parameters.AddWithValue("@VIEWNAME", txtViewName.Text)
                    Try
                        returnCMD.ExecuteNonQuery()
                    Catch ex As Exception
                        MsgBox(ex.Message)
                        Exit Sub
                    End Try
                End Using
                ' The user's statement runs as a batch of its own, as SQL Server requires CREATE
                ' VIEW to open its batch. Any error from it is reported as failed validation.
                Using returnCMD As New SqlClient.SqlCommand(txtViewSQL.Text, cnLocal, returnTran)
                    Try
                        returnCMD.ExecuteNonQuery()
                    Catch ex As Exception
                        MsgBox("View SQL failed validation: " & ex.Message)
                        Exit Sub
                    End Try
                End Using
                returnTran.Commit()
            Catch er As Exception
                returnTran.Rollback()
                MsgBox("Error creating view: " & er.Message)
                Exit Sub
            End Try
        End Using

        ' The catalogue row is written only after the view was committed, and outside that
        ' transaction.
        Dim sSQL As String
        ' iViewUID above -1 means an existing REPORT_VIEWS row. Only the name and text change, and
        ' its REPORT_UID and VIEW_ORDER stay as they are.
        If iViewUID > -1 Then
            'Existing view. Update
            sSQL = "UPDATE [REPORT_VIEWS] SET [VIEW_NAME]=@VIEW_NAME,[VIEW_INSTRUCTIONS]=@VIEW_INSTRUCTIONS"
            sSQL += " WHERE UID=@UID"
        Else
            sSQL = "INSERT INTO [REPORT_VIEWS] ([REPORT_UID],[VIEW_NAME],[VIEW_INSTRUCTIONS],[VIEW_ORDER])"
            sSQL += " VALUES (@REPORT_UID,@VIEW_NAME,@VIEW_INSTRUCTIONS,@VIEW_ORDER)"
        End If
        Using lCMD As New SqlClient.SqlCommand(sSQL, cnLocal)
            lCMD.Parameters.AddWithValue("@VIEW_NAME", txtViewName.Text)
            lCMD.Parameters.AddWithValue("@VIEW_INSTRUCTIONS", txtViewSQL.Text)
            If iViewUID > -1 Then
                lCMD.Parameters.AddWithValue("@UID", iViewUID)
            Else
                lCMD.Parameters.AddWithValue("@REPORT_UID", iReportUID)
                ' New views go to the end: with three rows in tblViews, the new VIEW_ORDER is 4.
                lCMD.Parameters.AddWithValue("@VIEW_ORDER", tblViews.Rows.Count + 1)
            End If
            Try
                lCMD.ExecuteNonQuery()
            Catch ex As Exception
                MsgBox(ex.Message)
                Exit Sub
            End Try
        End Using
        ' The views grid is not reloaded here.
        cmdSaveView.Enabled = False
        splitViews.Collapsed = True

    End Sub
    ''' <summary>
    ''' Pulls the view name out of a CREATE VIEW statement by taking the text between the keywords
    ''' and the first " AS ", trimmed and stripped of brackets. It returns an empty string when
    ''' either marker is missing or " AS " comes first. For example, "CREATE VIEW [vw_Sales] AS
    ''' SELECT 1" gives iStart 11 and iAs 22, the substring " [vw_Sales]", and the result
    ''' "vw_Sales".
    ''' </summary>
    Private Function GetViewName(ByVal sSQL As String) As String
        Dim sVWName As String = ""
        ' Line breaks become spaces so " AS " is found across lines, and "(" becomes a space so "
        ' AS(SELECT" still contains " AS ".
        sSQL = sSQL.Replace(vbCrLf, " ")
        sSQL = sSQL.Replace("(", " ")
        If sSQL.ToUpper.Contains("CREATE VIEW") And sSQL.ToUpper.Contains(" AS ") Then
            ' 11 is the length of "CREATE VIEW", so iStart points just past the keywords.
            Dim iStart As Integer = sSQL.ToUpper.IndexOf("CREATE VIEW") + 11
            Dim iAs As Integer = sSQL.ToUpper.IndexOf(" AS ")
            If iAs > iStart Then
                sVWName = sSQL.Substring(iStart, iAs - iStart)
                sVWName = sVWName.Trim
                If sVWName.Contains("[") Then sVWName = sVWName.Replace("[", "")
                If sVWName.Contains("]") Then sVWName = sVWName.Replace("]", "")
            End If
        End If
        Return sVWName
    End Function
    ''' <summary>
    ''' Moves the focused view up by exchanging its VIEW_ORDER value with the row above. The grid
    ''' must be ordered by VIEW_ORDER for handle minus one to be that neighbour. Exchanging values
    ''' instead of renumbering copes with gaps: orders 2 and 5 become 5 and 2.
    ''' </summary>
    Private Sub MoveViewUp()
        Dim iRow As Integer = viewViews.FocusedRowHandle
        ' Handle 0 is the top row, and negative handles mean no data row, so neither can move up.
        If iRow <= 0 Then Exit Sub
        Dim iRangeID As Integer = Convert.ToInt32(viewViews.GetRowCellValue(iRow, "UID"))
        Dim iRangeIDAbove As Integer = Convert.ToInt32(viewViews.GetRowCellValue(iRow - 1, "UID"))
        Dim iRowNo As Integer = Convert.ToInt32(viewViews.GetRowCellValue(iRow, "VIEW_ORDER"))
        Dim iRowNoAbove As Integer = Convert.ToInt32(viewViews.GetRowCellValue(iRow - 1, "VIEW_ORDER"))

        Using lCMD As New SqlClient.SqlCommand("UPDATE REPORT_VIEWS SET VIEW_ORDER=@ORDER WHERE UID=@UID", cnLocal)
            Try
                lCMD.Parameters.AddWithValue("@ORDER", iRowNoAbove)
                lCMD.Parameters.AddWithValue("@UID", iRangeID)
                lCMD.ExecuteNonQuery()
                ' The second update reuses the same command and parameters, changing only their
                ' values.
                lCMD.Parameters("@ORDER").Value = iRowNo
                lCMD.Parameters("@UID").Value = iRangeIDAbove
                lCMD.ExecuteNonQuery()
            Catch ex As Exception
                MsgBox("Error reordering ranges: " & ex.Message)
                Exit Sub
            End Try
        End Using
        ' The reload rebuilds the grid from the database, so focus is set after it to keep the
        ' moved row selected.
        LoadViews()
        viewViews.FocusedRowHandle = iRow - 1
    End Sub
    ''' <summary>
    ''' Mirror of MoveViewUp, exchanging VIEW_ORDER with the row below instead.
    ''' </summary>
    Private Sub MoveViewDown()
        Dim iRow As Integer = viewViews.FocusedRowHandle
        ' The last row, handle RowCount - 1, has nothing below it.
        If iRow >= viewViews.RowCount - 1 Then Exit Sub
        Dim iRangeID As Integer = Convert.ToInt32(viewViews.GetRowCellValue(iRow, "UID"))
        Dim iRangeIDBelow As Integer = Convert.ToInt32(viewViews.GetRowCellValue(iRow + 1, "UID"))
        Dim iRowNo As Integer = Convert.ToInt32(viewViews.GetRowCellValue(iRow, "VIEW_ORDER"))
        Dim iRowNoBelow As Integer = Convert.ToInt32(viewViews.GetRowCellValue(iRow + 1, "VIEW_ORDER"))

        Using lCMD As New SqlClient.SqlCommand("UPDATE REPORT_VIEWS SET VIEW_ORDER=@ORDER WHERE UID=@UID", cnLocal)
            Try
                lCMD.Parameters.AddWithValue("@ORDER", iRowNoBelow)
                lCMD.Parameters.AddWithValue("@UID", iRangeID)
                lCMD.ExecuteNonQuery()
                lCMD.Parameters("@ORDER").Value = iRowNo
                lCMD.Parameters("@UID").Value = iRangeIDBelow
                lCMD.ExecuteNonQuery()
            Catch ex As Exception
                MsgBox("Error reordering ranges: " & ex.Message)
                Exit Sub
            End Try
        End Using
        LoadViews()
        viewViews.FocusedRowHandle = iRow + 1
    End Sub
    Private Sub gridRanges_DoubleClick(sender As Object, e As EventArgs) Handles gridRanges.DoubleClick
        'Edit the range
        If viewRanges.SelectedRowsCount > 0 Then
            ' iRangeUID records which range the detail panel is showing.
            iRangeUID = viewRanges.GetFocusedRowCellValue("UID")
            LoadRangeFields(iRangeUID)
            splitRanges.Collapsed = False
        End If
    End Sub
    Private Sub cmdOptionUp_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdOptionUp.ItemClick
        MoveOptionUp()
    End Sub
    Private Sub cmdOptionDown_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdOptionDown.ItemClick
        MoveOptionDown()
    End Sub
    Private Sub cmdOptionAdd_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdOptionAdd.ItemClick
        ClearOptionFields()
        ' -1 tells SaveOption to insert a new row instead of updating one.
        iOptionUID = -1
        splitOptions.Collapsed = False
    End Sub
    Private Sub cmdOptionEdit_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdOptionEdit.ItemClick
        If viewOptions.SelectedRowsCount > 0 Then
            ' The focused row's UID selects the option to load and the row to update on save.
            iOptionUID = viewOptions.GetFocusedRowCellValue("UID")
            LoadOptionFields(iOptionUID)
            splitOptions.Collapsed = False
        End If
    End Sub
    Private Sub cmdOptionDelete_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdOptionDelete.ItemClick
        If viewOptions.SelectedRowsCount = 0 Then Exit Sub
        ' The button flags combine to Yes, No and Cancel: vbAbortRetryIgnore (2) Or vbOKCancel (1)
        ' is 3, the value of vbYesNoCancel. vbDefaultButton3 makes Cancel the default, so only an
        ' explicit Yes deletes.
        Dim iResult As MsgBoxResult = MsgBox("Are you absolutely sure you want to delete the range for " & Convert.ToString(viewOptions.GetFocusedRowCellValue("RANGE_LABEL")) & "?", vbDefaultButton3 Or vbAbortRetryIgnore Or vbOKCancel, "Confirm Delete")
        If iResult = MsgBoxResult.Yes Then
            ' Deleting leaves a gap in OPTION_ORDER. The move methods exchange values, so they
            ' still work across gaps.
            Using lCMD As New SqlClient.SqlCommand("DELETE FROM REPORT_OPTIONS WHERE UID=@UID", cnLocal)
                lCMD.Parameters.AddWithValue("@UID", viewOptions.GetFocusedRowCellValue("UID"))
                Try
                    lCMD.ExecuteNonQuery()
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            End Using
            ' The grid is reloaded even when the delete failed, so it shows what the database
            ' holds.
            LoadOptions()
        End If
        Exit Sub
    End Sub

    Private Sub GridOptions_DoubleClick(sender As Object, e As EventArgs) Handles GridOptions.DoubleClick
        'Edit the option
        If viewOptions.SelectedRowsCount > 0 Then
            iOptionUID = viewOptions.GetFocusedRowCellValue("UID")
            LoadOptionFields(iOptionUID)
            splitOptions.Collapsed = False
        End If
    End Sub
    ''' <summary>
    ''' The selected index is saved as OPTION_TYPE, so the order of the combo items defines each
    ''' stored type. Only the textbox type (0) hides the item grid, and the list-based types put it
    ''' back below the type selector.
    ''' </summary>
    Private Sub cboOptionType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboOptionType.SelectedIndexChanged
        Select Case cboOptionType.SelectedIndex
            Case 0 ' Textbox 
                Me.lciGridOptionItems.HideToCustomization()
            Case 1 ' Combobox
                Me.lciGridOptionItems.RestoreFromCustomization(lciOptionType, DevExpress.XtraLayout.Utils.InsertType.Bottom)

            Case 2 ' Tokenbox
                Me.lciGridOptionItems.RestoreFromCustomization(lciOptionType, DevExpress.XtraLayout.Utils.InsertType.Bottom)
            Case 3 ' Checkbox
                Me.lciGridOptionItems.RestoreFromCustomization(lciOptionType, DevExpress.XtraLayout.Utils.InsertType.Bottom)
        End Select

        ' blnLoading stops code that fills the panel from marking it changed. Each field handler
        ' below uses the same guard.
        If Not blnLoading Then cmdSaveOptionDetails.Enabled = True
    End Sub
    Private Sub viewOptionItems_CellValueChanged(sender As Object, e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles viewOptionItems.CellValueChanged
        If Not blnLoading Then cmdSaveOptionDetails.Enabled = True
    End Sub
    Private Sub txtOptionParameter_EditValueChanged(sender As Object, e As EventArgs) Handles txtOptionParameter.EditValueChanged
        If Not blnLoading Then cmdSaveOptionDetails.Enabled = True
    End Sub
    Private Sub txtOptionVariable_EditValueChanged(sender As Object, e As EventArgs) Handles txtOptionVariable.EditValueChanged
        If Not blnLoading Then cmdSaveOptionDetails.Enabled = True
    End Sub
    Private Sub txtOptionDefaultValue_EditValueChanged(sender As Object, e As EventArgs) Handles txtOptionDefaultValue.EditValueChanged
        If Not blnLoading Then cmdSaveOptionDetails.Enabled = True
    End Sub
    Private Sub cmdSaveOptionDetails_Click(sender As Object, e As EventArgs) Handles cmdSaveOptionDetails.Click
        SaveOption()
    End Sub

    Private Sub cmdCancelOptionDetails_Click(sender As Object, e As EventArgs) Handles cmdCancelOptionDetails.Click
        ' Cancel only hides the panel. The edited values and the Save state remain until the panel
        ' is next filled.
        splitOptions.Collapsed = True
    End Sub
    Private Sub txtOptionLabel_EditValueChanged(sender As Object, e As EventArgs) Handles txtOptionLabel.EditValueChanged
        If Not blnLoading Then cmdSaveOptionDetails.Enabled = True
    End Sub
    Private Sub ckOptionShowInHeader_CheckedChanged(sender As Object, e As EventArgs) Handles ckOptionShowInHeader.CheckedChanged
        If Not blnLoading Then cmdSaveOptionDetails.Enabled = True
    End Sub
    Private Sub ckOptionIsRequired_CheckedChanged(sender As Object, e As EventArgs) Handles ckOptionIsRequired.CheckedChanged
        If Not blnLoading Then cmdSaveOptionDetails.Enabled = True
    End Sub
    ''' <summary>
    ''' Same swap as MoveViewUp, applied to OPTION_ORDER in REPORT_OPTIONS, with LoadOptions
    ''' supplying the refreshed grid.
    ''' </summary>
    Private Sub MoveOptionUp()
        Dim iRow As Integer = viewOptions.FocusedRowHandle
        If iRow <= 0 Then Exit Sub
        Dim iRangeID As Integer = Convert.ToInt32(viewOptions.GetRowCellValue(iRow, "UID"))
        Dim iRangeIDAbove As Integer = Convert.ToInt32(viewOptions.GetRowCellValue(iRow - 1, "UID"))
        Dim iRowNo As Integer = Convert.ToInt32(viewOptions.GetRowCellValue(iRow, "OPTION_ORDER"))
        Dim iRowNoAbove As Integer = Convert.ToInt32(viewOptions.GetRowCellValue(iRow - 1, "OPTION_ORDER"))

        Using lCMD As New SqlClient.SqlCommand("UPDATE REPORT_OPTIONS SET OPTION_ORDER=@ORDER WHERE UID=@UID", cnLocal)
            Try
                lCMD.Parameters.AddWithValue("@ORDER", iRowNoAbove)
                lCMD.Parameters.AddWithValue("@UID", iRangeID)
                lCMD.ExecuteNonQuery()
                lCMD.Parameters("@ORDER").Value = iRowNo
                lCMD.Parameters("@UID").Value = iRangeIDAbove
                lCMD.ExecuteNonQuery()
            Catch ex As Exception
                MsgBox("Error reordering ranges: " & ex.Message)
                Exit Sub
            End Try
        End Using
        LoadOptions()
        viewOptions.FocusedRowHandle = iRow - 1
    End Sub
    Private Sub MoveOptionDown()
        Dim iRow As Integer = viewOptions.FocusedRowHandle
        ' The last row cannot move down.
        If iRow >= viewOptions.RowCount - 1 Then Exit Sub
        Dim iRangeID As Integer = Convert.ToInt32(viewOptions.GetRowCellValue(iRow, "UID"))
        Dim iRangeIDBelow As Integer = Convert.ToInt32(viewOptions.GetRowCellValue(iRow + 1, "UID"))
        Dim iRowNo As Integer = Convert.ToInt32(viewOptions.GetRowCellValue(iRow, "OPTION_ORDER"))
        Dim iRowNoBelow As Integer = Convert.ToInt32(viewOptions.GetRowCellValue(iRow + 1, "OPTION_ORDER"))
        Using lCMD As New SqlClient.SqlCommand("UPDATE REPORT_OPTIONS SET OPTION_ORDER=@ORDER WHERE UID=@UID", cnLocal)
            Try
                lCMD.Parameters.AddWithValue("@ORDER", iRowNoBelow)
                lCMD.Parameters.AddWithValue("@UID", iRangeID)
                lCMD.ExecuteNonQuery()
                lCMD.Parameters("@ORDER").Value = iRowNo
                lCMD.Parameters("@UID").Value = iRangeIDBelow
                lCMD.ExecuteNonQuery()
            Catch ex As Exception
                MsgBox("Error reordering ranges: " & ex.Message)
                Exit Sub
            End Try
        End Using
        LoadOptions()
        viewOptions.FocusedRowHandle = iRow + 1
    End Sub

    ''' <summary>
    ''' Replaces tblOptions on every call and rebinds the grid. Because the query orders by
    ''' OPTION_ORDER, row handles in the move methods follow that order.
    ''' </summary>
    Private Sub LoadOptions()
        tblOptions = New DataTable("OPTIONS")

        Using lCMD As New SqlClient.SqlCommand("SELECT * FROM REPORT_OPTIONS WHERE REPORT_UID=@UID ORDER BY OPTION_ORDER", cnLocal)
            lCMD.Parameters.AddWithValue("@UID", iReportUID)
            Try
                Using lRDR As SqlClient.SqlDataReader = lCMD.ExecuteReader
                    tblOptions.Load(lRDR)
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
                ' On a read failure the method returns before rebinding, so the grid keeps showing
                ' the previous table while tblOptions already refers to the new one.
                Exit Sub
            End Try
        End Using
        GridOptions.DataSource = tblOptions
        ' PopulateColumns recreates the columns from the new table, so the internal columns must
        ' be hidden again after each reload.
        viewOptions.PopulateColumns()
        viewOptions.Columns("UID").Visible = False
        viewOptions.Columns("REPORT_UID").Visible = False
        viewOptions.Columns("OPTION_ITEMS").Visible = False
        viewOptions.Columns("OPTION_ORDER").Visible = False
        viewOptions.BestFitColumns()
    End Sub

    ''' <summary>
    ''' Validates the panel and writes one REPORT_OPTIONS row, updating when iOptionUID is above -1
    ''' and inserting otherwise. On success it closes the panel and reloads the grid.
    ''' </summary>
    Private Sub SaveOption()
        Dim sSQL As String
        Dim sBlank As String = ""
        ' A negative iReportUID means the report has no row yet, so there is no REPORT_UID to
        ' attach the option to.
        If iReportUID < 0 Then
            MsgBox("Please save this report before attempting to add Options")
            Exit Sub
        End If
        ' In VB an unset (Nothing) EditValue also compares equal to "", so a label that was never
        ' filled is refused too.
        If txtOptionLabel.EditValue = "" Then
            MsgBox("Please specify a name for this Option")
            Exit Sub
        End If
        ' An option needs at least one target: a report parameter, a data-source variable, or
        ' both.
        If txtOptionParameter.EditValue = "" And txtOptionVariable.EditValue = "" Then
            MsgBox("Please specify either a parameter (to pass to the report), a variable (to replace in the data source), or both.")
            Exit Sub
        End If

        ' Types 1 and 2 draw their choices from tblOptionItems, so they need at least one item
        ' row. Types 0 and 3 pass with no check.
        Select Case cboOptionType.SelectedIndex
            Case 0
            Case 1
                If tblOptionItems.Rows.Count = 0 Then
                    MsgBox("Please specify display values to display in this combobox control")
                    Exit Sub
                End If
            Case 2
                If tblOptionItems.Rows.Count = 0 Then
                    MsgBox("Please specify display values to display in this tokenedit control")
                    Exit Sub
                End If
            Case 3
        End Select
        If iOptionUID > -1 Then
            'Existing Option. Update
            sSQL = "UPDATE [REPORT_OPTIONS] SET [OPTION_LABEL] = @OPTION_LABEL,[OPTION_TYPE] = @OPTION_TYPE,[OPTION_ITEMS] = @OPTION_ITEMS,[VARIABLE_NAME] = @VARIABLE_NAME "
            sSQL += ",[PARAMETER_NAME] = @PARAMETER_NAME,[DEFAULT_VALUE] = @DEFAULT_VALUE,[IS_REQUIRED] = @IS_REQUIRED,[SHOW_IN_HEADER] = @SHOW_IN_HEADER WHERE UID=@UID"
        Else
            'New Option. Insert
            sSQL = "INSERT INTO [REPORT_OPTIONS] ([REPORT_UID],[OPTION_ORDER],[OPTION_LABEL],[OPTION_TYPE],[OPTION_ITEMS],[VARIABLE_NAME],[PARAMETER_NAME],[DEFAULT_VALUE],[IS_REQUIRED],[SHOW_IN_HEADER])"
            sSQL += " VALUES (@REPORT_UID,@OPTION_ORDER,@OPTION_LABEL,@OPTION_TYPE,@OPTION_ITEMS,@VARIABLE_NAME,@PARAMETER_NAME,@DEFAULT_VALUE,@IS_REQUIRED,@SHOW_IN_HEADER)"
        End If
        Using lCMD As New SqlClient.SqlCommand(sSQL, cnLocal)
            If iOptionUID > -1 Then
                lCMD.Parameters.AddWithValue("@UID", iOptionUID)
            Else

                lCMD.Parameters.AddWithValue("@REPORT_UID", iReportUID)
                ' OPTION_ORDER here counts from zero: with three options loaded, the new one gets
                ' 3 and sorts last.
                lCMD.Parameters.AddWithValue("@OPTION_ORDER", tblOptions.Rows.Count)
            End If
            ' Convert.ToString turns an unset value into an empty string, so these columns receive
            ' "" rather than null.
            lCMD.Parameters.AddWithValue("@OPTION_LABEL", Convert.ToString(txtOptionLabel.EditValue))
            lCMD.Parameters.AddWithValue("@OPTION_TYPE", cboOptionType.SelectedIndex)
            lCMD.Parameters.AddWithValue("@OPTION_ITEMS", SerializeOptionItems)
            lCMD.Parameters.AddWithValue("@VARIABLE_NAME", Convert.ToString(txtOptionVariable.EditValue))
            lCMD.Parameters.AddWithValue("@PARAMETER_NAME", Convert.ToString(txtOptionParameter.EditValue))
            lCMD.Parameters.AddWithValue("@DEFAULT_VALUE", Convert.ToString(txtOptionDefaultValue.EditValue))
            ' Each checkbox is stored as 1 or 0.
            If ckOptionIsRequired.Checked Then
                lCMD.Parameters.AddWithValue("@IS_REQUIRED", 1)
            Else
                lCMD.Parameters.AddWithValue("@IS_REQUIRED", 0)
            End If
            If ckOptionShowInHeader.Checked Then
                lCMD.Parameters.AddWithValue("@SHOW_IN_HEADER", 1)
            Else
                lCMD.Parameters.AddWithValue("@SHOW_IN_HEADER", 0)
            End If
            Try
                lCMD.ExecuteNonQuery()
            Catch ex As Exception
                MsgBox(ex.Message)
                Exit Sub
            End Try

        End Using
        ' The panel closes and Save is disabled only after a successful write. A failure above
        ' returns with the panel open so the save can be tried again.
        splitOptions.Collapsed = True
        cmdSaveOptionDetails.Enabled = False
        LoadOptions()
    End Sub
    ''' <summary>
    ''' Resets the panel for a new option. Setting the type to 0 hides the item grid through its
    ''' change handler when the index actually changes. blnLoading is not set here, so unless it is
    ''' already true, the field handlers enable Save. Show In Header starts checked and Is Required
    ''' starts cleared.
    ''' </summary>
    Private Sub ClearOptionFields()
        txtOptionLabel.EditValue = ""
        cboOptionType.SelectedIndex = 0
        tblOptionItems.Rows.Clear()
        txtOptionParameter.EditValue = ""
        txtOptionVariable.EditValue = ""
        txtOptionDefaultValue.EditValue = ""
        ckOptionIsRequired.Checked = False
        ckOptionShowInHeader.Checked = True
    End Sub

End Class
