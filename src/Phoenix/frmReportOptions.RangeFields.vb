' Edits the filter ranges attached to a saved report, using form state that lives elsewhere in the
' class: the report and range ids, the ranges table and grid, and the open connection cnLocal.
' LoadRangeFields fills the editor controls from one row of tblRanges. SaveRange checks those
' controls and writes them back as an insert or an update, then calls LoadRanges to refresh the
' grid. The table selector fills the field list from the database schema. The up and down commands
' swap the stored order of two neighbouring ranges and reload.
Imports System.Data.SqlClient

Partial Public Class frmReportOptions
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Private Variables"
#End Region

    ''' <summary>
    ''' Each check below shows a message and stops at the first failure, so nothing is written until
    ''' every check passes. cboRangeCalculations selects the mode: index 0 stores a table and field,
    ''' 1 stores a formula, and 2 stores a pair of variables.
    ''' </summary>
    Private Sub SaveRange()
        Dim strSave As String
        Dim strTableName As String = ""

        ' Things to check here:
        ' Was a range type selected?
        ' If not a formula, was a field selected and does it exist in the table?
        ' If a formula, was an expression entered?
        ' For Range type is the validation looking at the correct field?
        ' Save

        If iReportUID < 0 Then
            MsgBox("Please save this report before attempting to add ranges")
            Exit Sub
        End If

        If cboFieldName.Text = "" And cboRangeCalculations.SelectedIndex = 0 Then
            MsgBox("Please specify the field in your query this range refers to.")
            Exit Sub
        End If

        If txtRangeLabel.Text = "" Then
            MsgBox("Please specify a label to use.")
            Exit Sub
        End If

        If cboRangeCalculations.SelectedIndex = 1 And txtFormula.Text = "" Then
            MsgBox("Please specify the formula to use")
            Exit Sub
        End If

        If cboTableName.SelectedIndex < 0 And cboRangeCalculations.SelectedIndex = 0 Then
            MsgBox("Your field must refer to a table in your source query. Please select a table name. If no table names are available, please properly fill in the source query on the administration screen.", , "Ambiguous Field Reference")
            Exit Sub
        End If

        ' A SelectedIndex below zero means the typed field text matches no entry in the list that
        ' the table selector loaded from the schema.
        If cboRangeCalculations.SelectedIndex = 0 And cboFieldName.SelectedIndex < 0 Then
            MsgBox("The field name you selected does not exist in the table you selected.")
            Exit Sub
        End If

        ' In variable mode only one side has to be filled in, and the brace checks below skip any
        ' side that is empty.
        If cboRangeCalculations.SelectedIndex = 2 And txtLeftVariable.EditValue = "" And txtRightVariable.EditValue = "" Then
            MsgBox("Both left and right variables are empty!")
            Exit Sub
        End If

        If cboRangeCalculations.SelectedIndex = 2 Then
            ' A filled variable must begin with '{' and end with '}'. For example "{StartDate}"
            ' passes, "StartDate}" fails this start check, and "{StartDate" fails the end check
            ' further down.
            If txtLeftVariable.EditValue <> "" And Not Convert.ToString(txtLeftVariable.EditValue).StartsWith("{") Then
                MsgBox("Variables must start with a curly brace '{' character")
                txtLeftVariable.Focus()
                Exit Sub
            End If

            If txtRightVariable.EditValue <> "" And Not Convert.ToString(txtRightVariable.EditValue).StartsWith("{") Then
                MsgBox("Variables must start with a curly brace '{' character")
                txtRightVariable.Focus()
                Exit Sub
            End If

            If txtLeftVariable.EditValue <> "" And Not Convert.ToString(txtLeftVariable.EditValue).EndsWith("}") Then
                MsgBox("Variables must end with a curly brace '}' character")
                txtLeftVariable.Focus()
                Exit Sub
            End If

            If txtRightVariable.EditValue <> "" And Not Convert.ToString(txtRightVariable.EditValue).EndsWith("}") Then
                MsgBox("Variables must end with a curly brace '}' character")
                txtRightVariable.Focus()
                Exit Sub
            End If
        End If

        ' If we passed validation, MOVE ON THE SAVE
        If iRangeUID > -1 Then
            strSave = "UPDATE [REPORT_RANGES] SET [RANGE_LABEL]=@RANGE_LABEL,[RANGE_TYPE]=@RANGE_TYPE,[LOOKUP_SQL]=@LOOKUP_SQL," & _
            "[RANGE_FIELD]=@RANGE_FIELD,[RANGE_FORMULA]=@RANGE_FORMULA,[LEFT_PARAMETER]=@LEFT_PARAMETER,[RIGHT_PARAMETER]=@RIGHT_PARAMETER," & _
            "[LEFT_VARIABLE]=@LEFT_VARIABLE,[RIGHT_VARIABLE]=@RIGHT_VARIABLE, "
            strSave += "[ALLOW_EXCLUDE]=@ALLOW_EXCLUDE,[MULTI_SELECT] = @MULTI_SELECT," & _
            "[IS_REQUIRED] = @IS_REQUIRED,[DEFAULT_LOW] = @DEFAULT_LOW,[DEFAULT_HIGH] = @DEFAULT_HIGH,[SHOW_IN_HEADER] = @SHOW_IN_HEADER " & _
            "WHERE UID=@UID"
        Else
            strSave = "INSERT INTO [REPORT_RANGES] ([REPORT_UID],[RANGE_LABEL],[RANGE_TYPE],[LOOKUP_SQL],[RANGE_FIELD],[RANGE_FORMULA]," & _
                    "[LEFT_PARAMETER],[RIGHT_PARAMETER],[LEFT_VARIABLE],[RIGHT_VARIABLE],[RANGE_ORDER],[ALLOW_EXCLUDE],[MULTI_SELECT],[IS_REQUIRED]," & _
                    "[DEFAULT_LOW],[DEFAULT_HIGH],[SHOW_IN_HEADER])"
            strSave += " VALUES (@REPORT_UID,@RANGE_LABEL,@RANGE_TYPE,@LOOKUP_SQL,@RANGE_FIELD,@RANGE_FORMULA,@LEFT_PARAMETER,@RIGHT_PARAMETER," & _
            "@LEFT_VARIABLE,@RIGHT_VARIABLE,@RANGE_ORDER,@ALLOW_EXCLUDE,@MULTI_SELECT,@IS_REQUIRED,@DEFAULT_LOW,@DEFAULT_HIGH,@SHOW_IN_HEADER)"
        End If

        ' The command is executed without opening cnLocal here, so the connection must already be
        ' open when this runs.
        Using sqlSave As New SqlCommand(strSave, cnLocal)

            sqlSave.Parameters.AddWithValue("@RANGE_LABEL", txtRangeLabel.Text)
            sqlSave.Parameters.AddWithValue("@RANGE_TYPE", cboRangeType.SelectedIndex)
            sqlSave.Parameters.AddWithValue("@LOOKUP_SQL", txtLookupSQL.Text)
            ' Each mode writes empty strings into the columns of the other modes. LoadRangeFields
            ' depends on this to recover the mode: it tests for a formula first, then for
            ' variables, and otherwise treats the row as a field.
            Select Case cboRangeCalculations.SelectedIndex
                Case 0
                    ' The stored field has the form table.field, for example "[ORDERS].[CUSTID]".
                    ' LoadRangeFields splits it again at the first dot.
                    sqlSave.Parameters.AddWithValue("@RANGE_FIELD", cboTableName.Text & "." & cboFieldName.Text)
                    sqlSave.Parameters.AddWithValue("@RANGE_FORMULA", "")
                    sqlSave.Parameters.AddWithValue("@LEFT_VARIABLE", "")
                    sqlSave.Parameters.AddWithValue("@RIGHT_VARIABLE", "")
                Case 1
                    sqlSave.Parameters.AddWithValue("@RANGE_FIELD", "")
                    sqlSave.Parameters.AddWithValue("@RANGE_FORMULA", txtFormula.Text)
                    sqlSave.Parameters.AddWithValue("@LEFT_VARIABLE", "")
                    sqlSave.Parameters.AddWithValue("@RIGHT_VARIABLE", "")
                Case 2
                    sqlSave.Parameters.AddWithValue("@RANGE_FIELD", "")
                    sqlSave.Parameters.AddWithValue("@RANGE_FORMULA", "")
                    sqlSave.Parameters.AddWithValue("@LEFT_VARIABLE", txtLeftVariable.EditValue)
                    sqlSave.Parameters.AddWithValue("@RIGHT_VARIABLE", txtRightVariable.EditValue)
            End Select
            sqlSave.Parameters.AddWithValue("@LEFT_PARAMETER", txtLeftParameter.Text)
            sqlSave.Parameters.AddWithValue("@RIGHT_PARAMETER", txtRightParameter.Text)

            ' Each branch adds only the parameters its own statement refers to: @UID for the
            ' update, and @REPORT_UID and @RANGE_ORDER for the insert.
            If iRangeUID > -1 Then
                sqlSave.Parameters.AddWithValue("@UID", iRangeUID)
            Else
                sqlSave.Parameters.AddWithValue("@REPORT_UID", iReportUID)
                ' A new range is given the current row count as its order. With three ranges
                ' already loaded it gets order 3, one past the others if they are numbered from 0.
                sqlSave.Parameters.AddWithValue("@RANGE_ORDER", tblRanges.Rows.Count)
            End If

            ' The check boxes are stored as 1 or 0. LoadRangeFields assigns the stored number
            ' straight back to each box's EditValue.
            If ckAllowExclude.Checked = True Then
                sqlSave.Parameters.AddWithValue("@ALLOW_EXCLUDE", 1)
            Else
                sqlSave.Parameters.AddWithValue("@ALLOW_EXCLUDE", 0)
            End If
            sqlSave.Parameters.AddWithValue("@MULTI_SELECT", cboMultiSelect.SelectedIndex)
            If ckIsRequired.Checked = True Then
                sqlSave.Parameters.AddWithValue("@IS_REQUIRED", 1)
            Else
                sqlSave.Parameters.AddWithValue("@IS_REQUIRED", 0)
            End If
            ' With range type 2 the defaults come from the date editors when they hold dates, and
            ' otherwise from the text of the matching combo box. All other types store the plain
            ' text default boxes.
            If cboRangeType.SelectedIndex = 2 Then
                If IsDate(dteLow.EditValue) Then
                    sqlSave.Parameters.AddWithValue("@DEFAULT_LOW", dteLow.EditValue)
                Else
                    sqlSave.Parameters.AddWithValue("@DEFAULT_LOW", Convert.ToString(cboDefaultLow.EditValue))
                End If
                If IsDate(dteHigh.EditValue) Then
                    sqlSave.Parameters.AddWithValue("@DEFAULT_HIGH", dteHigh.EditValue)
                Else
                    sqlSave.Parameters.AddWithValue("@DEFAULT_HIGH", Convert.ToString(cboDefaultHigh.EditValue))
                End If
            Else
                sqlSave.Parameters.AddWithValue("@DEFAULT_LOW", Convert.ToString(txtDefaultLowValue.EditValue))
                sqlSave.Parameters.AddWithValue("@DEFAULT_HIGH", Convert.ToString(txtDefaultHighValue.EditValue))
            End If

            If ckShowInHeader.Checked = True Then
                sqlSave.Parameters.AddWithValue("@SHOW_IN_HEADER", 1)
            Else
                sqlSave.Parameters.AddWithValue("@SHOW_IN_HEADER", 0)
            End If
            ' If the statement fails, the message is shown and the method exits before the panel
            ' collapses and Save is disabled, so the entries stay on screen for another attempt.
            Try
                sqlSave.ExecuteNonQuery()
            Catch ex As Exception
                MsgBox(ex.Message)
                Exit Sub
            End Try
        End Using
        splitRanges.Collapsed = True
        cmdSaveRange.Enabled = False

        LoadRanges()
    End Sub

    ''' <summary>
    ''' Works in the reverse direction to SaveRange: it reads the ranges row with the given UID and
    ''' sets the mode and the controls from it. If no row matches, only the Save button and the
    ''' loading flag are changed.
    ''' </summary>
    Private Sub LoadRangeFields(ByVal iUID As Integer)
        Dim strTableName As String = ""
        Dim strFieldName As String = ""
        Dim arrRow As DataRow()

        arrRow = tblRanges.Select("UID=" & iUID)
        ' blnLoading stays raised while the controls are filled from the row, and it is lowered at
        ' the end of the method.
        blnLoading = True
        If arrRow.Length > 0 Then
            If arrRow(0)("RANGE_FORMULA").ToString <> "" Then
                ' Indicate that we have a formula in place
                cboRangeCalculations.SelectedIndex = 1
                txtFormula.Text = arrRow(0)("RANGE_FORMULA").ToString
            Else
                If arrRow(0)("LEFT_VARIABLE").ToString <> "" Or arrRow(0)("RIGHT_VARIABLE").ToString <> "" Then
                    cboRangeCalculations.SelectedIndex = 2
                    txtLeftVariable.Text = arrRow(0)("LEFT_VARIABLE").ToString
                    txtRightVariable.Text = arrRow(0)("RIGHT_VARIABLE").ToString
                Else
                    cboRangeCalculations.SelectedIndex = 0
                    strFieldName = arrRow(0)("RANGE_FIELD").ToString
                    ' The value is split at its first dot. "orders.custid" becomes table "orders"
                    ' and field "custid". A value with no dot leaves the table empty and keeps the
                    ' whole value as the field.
                    If strFieldName.Contains(".") Then
                        strTableName = strFieldName.Substring(0, strFieldName.IndexOf("."))
                        strFieldName = strFieldName.Substring(strFieldName.IndexOf(".") + 1)
                    End If

                    ' Both parts are wrapped in brackets and upper-cased so they match the list
                    ' entries, which the table handler builds as "[" + NAME + "]". "orders"
                    ' becomes "[ORDERS]".
                    If strTableName.Length > 0 Then
                        If Not strTableName.StartsWith("[") Then strTableName = "[" & strTableName
                        If Not strTableName.EndsWith("]") Then strTableName += "]"
                    End If
                    If strFieldName.Length > 0 Then
                        If Not strFieldName.StartsWith("[") Then strFieldName = "[" & strFieldName
                        If Not strFieldName.EndsWith("]") Then strFieldName += "]"
                    End If

                    ' The table is selected only when the bracketed, upper-cased name is already
                    ' one of the list items. The field text is set in any case.
                    If cboTableName.Properties.Items.Contains(strTableName.ToUpper) Then
                        cboTableName.EditValue = strTableName.ToUpper
                    End If
                    cboFieldName.Text = strFieldName.ToUpper
                End If
            End If
            txtRangeLabel.Text = arrRow(0)("RANGE_LABEL").ToString
            txtLookupSQL.Text = arrRow(0)("LOOKUP_SQL").ToString
            ' The IsNumeric guards skip null or non-numeric values, so the control keeps whatever
            ' value it had before.
            If IsNumeric(arrRow(0)("RANGE_TYPE")) Then cboRangeType.SelectedIndex = arrRow(0)("RANGE_TYPE")

            txtLeftParameter.Text = arrRow(0)("LEFT_PARAMETER").ToString
            txtRightParameter.Text = arrRow(0)("RIGHT_PARAMETER").ToString
            If IsNumeric(arrRow(0)("ALLOW_EXCLUDE")) Then ckAllowExclude.EditValue = arrRow(0)("ALLOW_EXCLUDE")
            If IsNumeric(arrRow(0)("MULTI_SELECT")) Then cboMultiSelect.SelectedIndex = arrRow(0)("MULTI_SELECT")
            If IsNumeric(arrRow(0)("IS_REQUIRED")) Then ckIsRequired.EditValue = arrRow(0)("IS_REQUIRED")
            ' These use the same type-2 rule as SaveRange: a value that parses as a date goes to
            ' the date editor, and any other value goes to the combo box as text.
            If cboRangeType.SelectedIndex = 2 Then
                If IsDate(arrRow(0)("DEFAULT_LOW")) Then
                    dteLow.EditValue = arrRow(0)("DEFAULT_LOW")
                Else
                    cboDefaultLow.EditValue = Convert.ToString(arrRow(0)("DEFAULT_LOW"))
                End If
                If IsDate(arrRow(0)("DEFAULT_HIGH")) Then
                    dteHigh.EditValue = arrRow(0)("DEFAULT_HIGH")
                Else
                    cboDefaultHigh.EditValue = Convert.ToString(arrRow(0)("DEFAULT_HIGH"))
                End If
            Else
                txtDefaultLowValue.EditValue = Convert.ToString(arrRow(0)("DEFAULT_LOW"))
                txtDefaultHighValue.EditValue = Convert.ToString(arrRow(0)("DEFAULT_HIGH"))
            End If
            If IsNumeric(arrRow(0)("SHOW_IN_HEADER")) Then ckShowInHeader.EditValue = arrRow(0)("SHOW_IN_HEADER")
        End If

        ' Save is disabled after the controls are filled. If setting the table raised its change
        ' handler, that handler will have enabled Save.
        cmdSaveRange.Enabled = False
        blnLoading = False
    End Sub

    ''' <summary>
    ''' Rebuilds the field list for the chosen table. The list is cleared first, so it stays empty
    ''' when no table is selected.
    ''' </summary>
    Private Sub cboTableName_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboTableName.SelectedIndexChanged
        cboFieldName.Properties.Items.Clear()
        ' Brackets are stripped because the name is compared against information_schema.columns,
        ' which holds names without brackets. For example "[ORDERS]" is looked up as "ORDERS".
        Dim strTable As String = cboTableName.Text.Replace("[", "")
        strTable = strTable.Replace("]", "")

        If cboTableName.SelectedIndex > -1 Then

            Using sqlColumns As New SqlCommand("SELECT COLUMN_NAME FROM information_schema.columns WHERE table_name = @TableName ORDER  BY COLUMN_NAME", cnLocal)
                sqlColumns.Parameters.AddWithValue("@TableName", strTable)
                Try
                    Using sdr As SqlDataReader = sqlColumns.ExecuteReader()
                        While sdr.Read
                            ' Each column is added bracketed and upper-cased, the same form that
                            ' LoadRangeFields produces. This lets a loaded field match a list
                            ' entry.
                            cboFieldName.Properties.Items.Add("[" & sdr.Item(0).ToString.ToUpper & "]")
                        End While
                    End Using
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            End Using

        End If

        ' Any change of table enables Save, including a change made while a row is being loaded.
        cmdSaveRange.Enabled = True

    End Sub

    Private Sub cboTablesReferenced_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboTablesReferenced.SelectedIndexChanged
    End Sub


    ''' <summary>
    ''' Moves the focused range up one place by exchanging the RANGE_ORDER values of the focused row
    ''' and the row above it. Handle 0 or below means the range is at the top or no row is focused.
    ''' </summary>
    Private Sub MoveRangeUp()
        Dim iRow As Integer = viewRanges.FocusedRowHandle
        If iRow <= 0 Then Exit Sub

        Dim iUID2 As Integer = Convert.ToInt32(viewRanges.GetRowCellValue(iRow, "UID"))
        Dim iCurrentUID As Integer = Convert.ToInt32(viewRanges.GetRowCellValue(iRow - 1, "UID"))

        Dim iOrder2 As Integer = Convert.ToInt32(viewRanges.GetRowCellValue(iRow, "RANGE_ORDER"))
        Dim iOrder As Integer = Convert.ToInt32(viewRanges.GetRowCellValue(iRow - 1, "RANGE_ORDER"))

        Using sqlOrder As New SqlCommand("UPDATE REPORT_RANGES SET RANGE_ORDER=@ORDER WHERE UID=@UID", cnLocal)
            Try
                ' One command is reused for both updates. If the focused range has order 5 and the
                ' one above has 4, the first update gives the focused range 4 and the second gives
                ' the other range 5.
                sqlOrder.Parameters.AddWithValue("@ORDER", iOrder)
                sqlOrder.Parameters.AddWithValue("@UID", iUID2)
                sqlOrder.ExecuteNonQuery()
                sqlOrder.Parameters("@ORDER").Value = iOrder2
                sqlOrder.Parameters("@UID").Value = iCurrentUID
                sqlOrder.ExecuteNonQuery()
            Catch exSQL As Exception
                MsgBox("Error reordering ranges: " & exSQL.Message)
                Exit Sub
            End Try
        End Using

        ' The ranges are reloaded from the database, and focus moves to the row above so it stays
        ' on the range that moved, assuming the grid lists ranges by order.
        LoadRanges()
        viewRanges.FocusedRowHandle = iRow - 1

    End Sub
    ''' <summary>
    ''' Mirrors MoveRangeUp with the row below. It stops when the focused row is already the last
    ''' row in the view.
    ''' </summary>
    Private Sub MoveRangeDown()

        Dim iRow As Integer = viewRanges.FocusedRowHandle
        If iRow >= (viewRanges.RowCount - 1) Then Exit Sub

        Dim iUID2 As Integer = Convert.ToInt32(viewRanges.GetRowCellValue(iRow, "UID"))
        Dim iCurrentUID As Integer = Convert.ToInt32(viewRanges.GetRowCellValue(iRow + 1, "UID"))

        Dim iOrder2 As Integer = Convert.ToInt32(viewRanges.GetRowCellValue(iRow, "RANGE_ORDER"))
        Dim iOrder As Integer = Convert.ToInt32(viewRanges.GetRowCellValue(iRow + 1, "RANGE_ORDER"))

        Using sqlOrder As New SqlCommand("UPDATE REPORT_RANGES SET RANGE_ORDER=@ORDER WHERE UID=@UID", cnLocal)
            Try
                ' The focused range takes the order of the range below it, and that range takes
                ' the focused range's old order.
                sqlOrder.Parameters.AddWithValue("@ORDER", iOrder)
                sqlOrder.Parameters.AddWithValue("@UID", iUID2)
                sqlOrder.ExecuteNonQuery()
                sqlOrder.Parameters("@ORDER").Value = iOrder2
                sqlOrder.Parameters("@UID").Value = iCurrentUID
                sqlOrder.ExecuteNonQuery()
            Catch exSQL As Exception
                MsgBox("Error reordering ranges: " & exSQL.Message)
                Exit Sub
            End Try
        End Using

        LoadRanges()
        ' Focus moves down one row so it follows the range that moved down.
        viewRanges.FocusedRowHandle = iRow + 1


    End Sub

    Private Sub cmdSave_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdSave.ItemClick
        SaveReport("")
    End Sub

    ''' <summary>
    ''' Works only when the form's MDI parent is a frmReportDesigner. A child form whose Tag equals
    ''' this report's id is brought to the front instead of being opened a second time.
    ''' </summary>
    Private Sub cmdShowDesigner_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdShowDesigner.ItemClick
        Dim report_designer As frmReportDesigner = TryCast(MdiParent, frmReportDesigner)
        If report_designer Is Nothing Then
            Exit Sub
        End If

        For Each f As Form In report_designer.MdiChildren
            If Not f.Tag Is Nothing AndAlso CInt(f.Tag) = iReportUID Then
                f.Activate()
                Return
            End If
        Next

        ' No open child form matched this report, so the designer loads the report itself.
        report_designer.LoadReport(iReportUID)
    End Sub

    Private Sub cmdRangeUp_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdRangeUp.ItemClick
        MoveRangeUp()
    End Sub

    Private Sub cmdRangeDown_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdRangeDown.ItemClick
        MoveRangeDown()
    End Sub

    ''' <summary>
    ''' Sets iRangeUID to -1 so the next SaveRange inserts a new row instead of updating one. It
    ''' also expands the range panel, which SaveRange collapses again after a successful write.
    ''' </summary>
    Private Sub cmdAddRange_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdAddRange.ItemClick
        ClearRangeFields()
        iRangeUID = -1
        splitRanges.Collapsed = False
    End Sub

End Class
