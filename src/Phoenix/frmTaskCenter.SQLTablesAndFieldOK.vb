' Scans the two SQL text boxes for the tables they name, runs SQL against cnLocal as a test, and
' turns the field editor's choices into a filter row in flxFields. The table names found in the
' auto SQL become the only choices in cboTable, and cmdFieldsOK requires one of them. cmdFieldsOK
' also needs cboFields to be index-aligned with lstDataTypes, and it uses iFieldRow to decide
' between adding a row and overwriting one. After the grid changes, CreateSQLQuery rebuilds the
' query and sSQLAuto is copied back into txtAutoSQL. Choosing an operator switches which min and
' max editors are enabled, and the OK checks only test editors that are enabled.
Imports System.Data.SqlClient

Partial Public Class frmTaskCenter
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Cleans the auto SQL text, splits it on single spaces and walks the tokens: after FROM or
    ''' JOIN, the next non-empty token (or bracketed run of tokens) becomes a table name. Each new
    ''' name is added to both cboTable and lstTablesInAutoSQL, and the count label is then set.
    ''' </summary>
    Private Sub GetTableNamesForAutoSQL()
        Dim bFromFound As Boolean = False
        Dim sTableName As String = ""

        ' Wednesday, October 09, 2024
        '   Parse the auto sql statement to find possible table names
        Dim sSQL As String = txtAutoSQL.Text
        ' CRLF is replaced before lone CR and LF, so each line break becomes a space rather than
        ' being left as a split character inside a token.
        sSQL = sSQL.Replace(vbCrLf, " ")
        sSQL = sSQL.Replace(vbTab, " ")
        sSQL = sSQL.Replace(vbCr, " ")
        sSQL = sSQL.Replace(vbLf, " ")
        ' Padding the parentheses makes them separate tokens, so "FROM ORDERS)" yields ORDERS
        ' rather than "ORDERS)".
        sSQL = sSQL.Replace(")", " ) ")
        sSQL = sSQL.Replace("(", " ( ")
        ' The quoted placeholder is removed before the bare one so its quotes are not left behind;
        ' the database prefixes become a space, so "[@PracticeDBName].dbo.Orders" leaves just
        ' "Orders".
        sSQL = sSQL.Replace("'@PracticeName'", " ")
        sSQL = sSQL.Replace("@PracticeName", " ")
        sSQL = sSQL.Replace("[@PracticeDBName].dbo.", " ")
        sSQL = sSQL.Replace("@PracticeDBName.dbo.", " ")
        ' Each pass halves runs of spaces until none are doubled, so Split gives no empty tokens
        ' between words; an empty token can still appear only at the very start or end.
        Do While sSQL.IndexOf("  ") > -1
            sSQL = sSQL.Replace("  ", " ")
        Loop
        ' convert the statement to upper case to find the keywords
        sSQL = sSQL.ToUpper
        ' Clearing cboTable here replaces any earlier table choices, so the field editor only ever
        ' offers tables from the latest auto SQL scan.
        cboTable.Properties.Items.Clear()
        lstTablesInAutoSQL.Items.Clear()

        Dim arSQL() As String = sSQL.Split(New Char() {" "c})
        bFromFound = False
        sTableName = ""
        ' Text with fewer than two tokens cannot hold a keyword plus a name, so the scan is
        ' skipped and the label reports no tables.
        If UBound(arSQL) > 0 Then
            For iWord = 0 To UBound(arSQL)
                Select Case arSQL(iWord)
                    ' The flag stays set until a complete name is taken, so a keyword followed
                    ' only by empty tokens still waits for the next real word.
                    Case "FROM", "JOIN"
                        bFromFound = True
                    Case Else
                        If bFromFound Then
                            ' Skips the empty token that a leading or trailing space leaves after
                            ' Split.
                            If arSQL(iWord).Length > 0 Then
                                If sTableName <> "" Then
                                    sTableName = sTableName & " " & arSQL(iWord)
                                Else
                                    sTableName = arSQL(iWord)
                                End If
                                ' Example: "FROM [ORDER DETAILS] D" gives "[ORDER" (bracket still
                                ' open, so the loop continues) and then "DETAILS]", which is
                                ' joined into "[ORDER DETAILS]" and stripped to "ORDER DETAILS".
                                If sTableName.StartsWith("[") And Not sTableName.EndsWith("]") Then
                                    Continue For
                                Else
                                    bFromFound = False
                                    ' Only one leading bracket is removed, while the Replace
                                    ' removes every closing bracket in the name.
                                    If sTableName.StartsWith("[") Then sTableName = sTableName.Substring(1)
                                    If sTableName.EndsWith("]") Then sTableName = sTableName.Replace("]", "")

                                    ' Test for a duplicate and add
                                    If Not cboTable.Properties.Items.Contains(sTableName) Then
                                        cboTable.Properties.Items.Add(sTableName)
                                        lstTablesInAutoSQL.Items.Add(sTableName)
                                    End If
                                    ' Resetting the buffer lets a later FROM or JOIN start a fresh
                                    ' name.
                                    sTableName = ""
                                End If
                            End If
                        End If
                End Select
            Next
        End If
        ' Gives the label text singular or plural: 1 gives "1 Table Referenced", 3 gives "3 Tables
        ' Referenced", and 0 gives "No Tables Referenced".
        If lstTablesInAutoSQL.Items.Count = 1 Then lciListSQL1Tables.Text = "1 Table Referenced" Else If lstTablesInAutoSQL.Items.Count > 0 Then lciListSQL1Tables.Text = lstTablesInAutoSQL.Items.Count & " Tables Referenced" Else lciListSQL1Tables.Text = "No Tables Referenced"
    End Sub
    ''' <summary>
    ''' Same scan as GetTableNamesForAutoSQL, but applied to txtCustomSQL; it fills only
    ''' lstTablesInCustomSQL and its label and leaves cboTable's choices untouched.
    ''' </summary>
    Private Sub GetTableNamesForCustomSQL()
        Dim bFromFound As Boolean = False
        Dim sTableName As String = ""

        ' Wednesday, October 09, 2024
        '   Parse the custom sql statement to find possible table names
        Dim sSQL As String = txtCustomSQL.Text
        sSQL = sSQL.Replace(vbCrLf, " ")
        sSQL = sSQL.Replace(vbTab, " ")
        sSQL = sSQL.Replace(vbCr, " ")
        sSQL = sSQL.Replace(vbLf, " ")
        sSQL = sSQL.Replace(")", " ) ")
        sSQL = sSQL.Replace("(", " ( ")
        sSQL = sSQL.Replace("'@PracticeName'", " ")
        sSQL = sSQL.Replace("@PracticeName", " ")
        sSQL = sSQL.Replace("[@PracticeDBName].dbo.", " ")
        sSQL = sSQL.Replace("@PracticeDBName.dbo.", " ")
        Do While sSQL.IndexOf("  ") > -1
            sSQL = sSQL.Replace("  ", " ")
        Loop
        ' convert the statement to upper case to find the keywords
        sSQL = sSQL.ToUpper
        lstTablesInCustomSQL.Items.Clear()

        Dim arSQL() As String = sSQL.Split(New Char() {" "c})
        bFromFound = False
        sTableName = ""
        If UBound(arSQL) > 0 Then
            For iWord = 0 To UBound(arSQL)
                Select Case arSQL(iWord)
                    Case "FROM", "JOIN"
                        bFromFound = True
                    Case Else
                        If bFromFound Then
                            If arSQL(iWord).Length > 0 Then
                                If sTableName <> "" Then
                                    sTableName = sTableName & " " & arSQL(iWord)
                                Else
                                    sTableName = arSQL(iWord)
                                End If
                                If sTableName.StartsWith("[") And Not sTableName.EndsWith("]") Then
                                    Continue For
                                Else
                                    bFromFound = False
                                    ' Brackets are stripped the same way as in the auto scan, so
                                    ' names match in form between the two lists.
                                    If sTableName.StartsWith("[") Then sTableName = sTableName.Substring(1)
                                    If sTableName.EndsWith("]") Then sTableName = sTableName.Replace("]", "")

                                    ' Test for a duplicate and add
                                    If Not lstTablesInCustomSQL.Items.Contains(sTableName) Then lstTablesInCustomSQL.Items.Add(sTableName)
                                    sTableName = ""
                                End If
                            End If
                        End If
                End Select
            Next
        End If
        ' Uses the same singular, plural and none wording as the auto label, written to
        ' lciListSQL2Tables.
        If lstTablesInCustomSQL.Items.Count = 1 Then lciListSQL2Tables.Text = "1 Table Referenced" Else If lstTablesInCustomSQL.Items.Count > 0 Then lciListSQL2Tables.Text = lstTablesInCustomSQL.Items.Count & " Tables Referenced" Else lciListSQL2Tables.Text = "No Tables Referenced"
    End Sub
    ''' <summary>
    ''' Runs the auto SQL text exactly as written on cnLocal, so the statement really executes. Any
    ''' rows returned mean "with returned results". Any exception from ExecuteReader, such as a
    ''' syntax error or a closed connection, is shown as its message instead of being raised.
    ''' </summary>
    Private Sub cmdTestSQL1_Click(sender As Object, e As EventArgs) Handles cmdTestAutoSQL.Click
        Using cmdTestSQL As New SqlClient.SqlCommand(txtAutoSQL.Text, cnLocal)
            Try
                Using rsTestSQL As SqlClient.SqlDataReader = cmdTestSQL.ExecuteReader
                    If rsTestSQL.HasRows Then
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
    ''' <summary>
    ''' Returns an empty string whenever the reader opens, whether or not rows come back, and
    ''' returns the exception message otherwise, so callers can only tell success from failure by
    ''' checking for an empty result.
    ''' </summary>
    Private Function TestSQL(ByVal sSQL As String) As String
        Using cmdTestSQL As New SqlClient.SqlCommand(sSQL, cnLocal)
            Try
                Using rsTestSQL As SqlClient.SqlDataReader = cmdTestSQL.ExecuteReader
                    If rsTestSQL.HasRows Then
                        Return ""
                    Else
                        Return ""
                    End If
                End Using

            Catch ex As Exception
                Return ex.Message
            End Try
        End Using
    End Function
    Private Sub lcgAdvanced_CustomButtonClick(sender As Object, e As DevExpress.XtraBars.Docking2010.BaseButtonEventArgs)

    End Sub
    ''' <summary>
    ''' Only collapses the editor panel; flxFields and iFieldRow are left as they were.
    ''' </summary>
    Private Sub cmdFieldsCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdFieldsCancel.Click
        splitAdvancedEditFields.Collapsed = True
    End Sub

    ''' <summary>
    ''' Checks run in a fixed order, stopping at the first failure: the table, field and operator
    ''' picks; then the required min editors; then the required max editors; then min-versus-max
    ''' order. Only after all pass is a grid row written and the query rebuilt.
    ''' </summary>
    Private Sub cmdFieldsOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdFieldsOK.Click
        Dim newrow As DataGridViewRow

        If cboTable.SelectedIndex < 0 Then
            MsgBox("Table is a required selection. Please pick a table!", MsgBoxStyle.OkOnly, "Missing Information")
            Exit Sub
        End If

        If cboFields.SelectedIndex < 0 Then
            MsgBox("Field name is a required selection. Please pick a field name!", MsgBoxStyle.OkOnly, "Missing Information")
            Exit Sub
        End If

        If cboFieldOperator.SelectedIndex < 0 Then
            MsgBox("Operator is a required selection (equals, greater than, etc.). Please pick an operator!", MsgBoxStyle.OkOnly, "Missing Operator")
            Exit Sub
        End If

        ' Each required-value check applies only when its layout item is visible and its editor is
        ' enabled, so disabling an editor through the operator choice removes that requirement.
        If lciMinValue.Visible = True And txtFieldMin.Enabled = True And txtFieldMin.EditValue = "" Then
            MsgBox("Minimum value is a required selection. Please pick a minimum value!", MsgBoxStyle.OkOnly, "Missing Minimum Value")
            Exit Sub
        End If
        If lciMinDate.Visible = True And dtpMinDate.Enabled = True And IsDate(dtpMinDate.EditValue) = False Then
            MsgBox("Minimum date is a required selection. Please pick a minimum date!", MsgBoxStyle.OkOnly, "Missing Minimum date")
            Exit Sub
        End If
        If lciMinAmount.Visible = True And txtMinAmount.Enabled = True And IsNumeric(txtMinAmount.EditValue) = False Then
            MsgBox("Minimum amount is a required selection. Please pick a minimum amount!", MsgBoxStyle.OkOnly, "Missing Minimum amount")
            Exit Sub
        End If
        If lciMinInt.Visible = True And txtMinInt.Enabled = True And IsNumeric(txtMinInt.EditValue) = False Then
            MsgBox("Minimum number is a required selection. Please pick a minimum number!", MsgBoxStyle.OkOnly, "Missing Minimum number")
            Exit Sub
        End If

        If lciMaxValue.Visible = True And txtFieldMax.Enabled = True And txtFieldMax.EditValue = "" Then
            MsgBox("Maximum value is a required selection. Please pick a maximum value!", MsgBoxStyle.OkOnly, "Missing Maximum Value")
            Exit Sub
        End If
        If lciMaxDate.Visible = True And dtpMaxDate.Enabled = True And IsDate(dtpMaxDate.EditValue) = False Then
            MsgBox("Maximum date is a required selection. Please pick a maximum date!", MsgBoxStyle.OkOnly, "Missing Maximum date")
            Exit Sub
        End If
        If lciMaxAmount.Visible = True And txtMaxAmount.Enabled = True And IsNumeric(txtMaxAmount.EditValue) = False Then
            MsgBox("Maximum amount is a required selection. Please pick a Maximum amount!", MsgBoxStyle.OkOnly, "Missing Maximum amount")
            Exit Sub
        End If
        If lciMaxInt.Visible = True And txtMaxInt.Enabled = True And IsNumeric(txtMaxInt.EditValue) = False Then
            MsgBox("Maximum number is a required selection. Please pick a Maximum number!", MsgBoxStyle.OkOnly, "Missing Maximum number")
            Exit Sub
        End If

        ' This is an ElseIf chain, so at most one min/max order comparison runs, namely the first
        ' branch whose conditions hold. For text values, min "B" with max "A" is rejected.
        If lciMaxValue.Visible = True And txtFieldMax.Enabled = True And txtFieldMax.EditValue <> "" And txtFieldMin.EditValue <> "" Then
            If txtFieldMin.EditValue > txtFieldMax.EditValue Then
                MsgBox("Maximum value is before minimum value. This will result in no records found!", MsgBoxStyle.OkOnly, "Max less than Minimum")
                Exit Sub
            End If

        ElseIf lciMaxDate.Visible = True And dtpMaxDate.Enabled = True And dtpMinDate.Enabled = True And IsDate(dtpMaxDate.EditValue) = True And IsDate(dtpMinDate.EditValue) = True Then
            If dtpMinDate.EditValue > dtpMaxDate.EditValue Then
                MsgBox("Maximum date is before minimum date. This will result in no records found!", MsgBoxStyle.OkOnly, "Max less than Minimum")
                Exit Sub
            End If
        ElseIf lciMinAmount.Visible = True And txtMinAmount.Enabled = True And txtMaxAmount.Enabled = True Then
            If CDec(txtMinAmount.EditValue) > CDec(txtMaxAmount.EditValue) Then
                MsgBox("Maximum amount is lower than minimum amount. This will result in no records found!", MsgBoxStyle.OkOnly, "Max less than Minimum")
                Exit Sub
            End If
        ElseIf lciMinInt.Visible = True Then

            If CDec(txtMinInt.EditValue) > CDec(txtMaxInt.EditValue) Then
                MsgBox("Maximum integer amount is lower than minimum amount. This will result in no records found!", MsgBoxStyle.OkOnly, "Max less than Minimum")
                Exit Sub
            End If
        End If

        ' Need to test for add or edit a row
        If iFieldRow = -1 Or iFieldRow > flxFields.RowCount - 1 Then        ' We are bypassing the bad data exception
            ' CreateCells builds cells from flxFields' columns, so the colField*.Index positions
            ' used below address the right cells.
            newrow = New System.Windows.Forms.DataGridViewRow
            newrow.CreateCells(flxFields)
            With newrow
                .Cells(colFieldTable.Index).Value = cboTable.EditValue
                .Cells(colFieldName.Index).Value = cboFields.EditValue
                ' lstDataTypes is read at cboFields.SelectedIndex, which the earlier check
                ' guarantees is at least 0, so the two lists must hold entries in the same order.
                If cboFields.SelectedIndex > -1 Then .Cells(colFieldDataType.Index).Value = lstDataTypes(cboFields.SelectedIndex)
                .Cells(colFieldOperator.Index).Value = cboFieldOperator.EditValue
                ' The field's data type picks which editor supplies the bounds. Date types come
                ' from the date pickers, bit and whole-number types from the int editors, and
                ' money-like types from the amount editors. All other types use the plain text
                ' boxes.
                Select Case lstDataTypes.Item(cboFields.SelectedIndex)
                    Case "date", "datetime", "smalldatetime", "timestamp"
                        ' FormatDateTime with ShortDate stores only the date part, in the current
                        ' culture's short format, so a time picked in the editor is dropped.
                        If IsDate(dtpMaxDate.EditValue) = True And dtpMaxDate.Enabled = True Then .Cells(colFieldMax.Index).Value = FormatDateTime(CDate(dtpMaxDate.EditValue), DateFormat.ShortDate)
                        If IsDate(dtpMinDate.EditValue) = True And dtpMinDate.Enabled = True Then .Cells(colFieldMin.Index).Value = FormatDateTime(CDate(dtpMinDate.EditValue), DateFormat.ShortDate)

                    ' bit shares the whole-number editors.
                    Case "bit", "int", "smallint", "tinyint"
                        If IsNumeric(txtMinInt.EditValue) = True And txtMinInt.Enabled = True Then .Cells(colFieldMin.Index).Value = txtMinInt.EditValue
                        If IsNumeric(txtMaxInt.EditValue) = True And txtMaxInt.Enabled = True Then .Cells(colFieldMax.Index).Value = txtMaxInt.EditValue
                    Case "money", "decimal", "float", "numeric", "real"
                        If IsNumeric(txtMinAmount.EditValue) = True And txtMinAmount.Enabled = True Then .Cells(colFieldMin.Index).Value = txtMinAmount.EditValue
                        If IsNumeric(txtMaxAmount.EditValue) = True And txtMaxAmount.Enabled = True Then .Cells(colFieldMax.Index).Value = txtMaxAmount.EditValue
                    ' Unlike the typed branches, this one copies both text values even when a box
                    ' is disabled.
                    Case Else
                        .Cells(colFieldMax.Index).Value = txtFieldMax.EditValue
                        .Cells(colFieldMin.Index).Value = txtFieldMin.EditValue
                End Select
            End With
            flxFields.Rows.AddRange(newrow)
        Else
            ' Editing overwrites the row at iFieldRow in place, so its position in the grid is
            ' kept.
            With flxFields.Rows(iFieldRow)
                .Cells(colFieldTable.Index).Value = cboTable.EditValue
                .Cells(colFieldName.Index).Value = cboFields.EditValue
                If cboFields.SelectedIndex > -1 Then .Cells(colFieldDataType.Index).Value = lstDataTypes(cboFields.SelectedIndex)
                .Cells(colFieldOperator.Index).Value = cboFieldOperator.EditValue
                ' Clearing both bounds first matters: if the new type or operator leaves an editor
                ' disabled or invalid, no value from the row's earlier settings survives.
                .Cells(colFieldMax.Index).Value = Nothing
                .Cells(colFieldMin.Index).Value = Nothing
                Select Case lstDataTypes.Item(cboFields.SelectedIndex)
                    Case "date", "datetime", "smalldatetime", "timestamp"
                        If IsDate(dtpMaxDate.EditValue) = True And dtpMaxDate.Enabled = True Then .Cells(colFieldMax.Index).Value = FormatDateTime(CDate(dtpMaxDate.EditValue), DateFormat.ShortDate)
                        If IsDate(dtpMinDate.EditValue) = True And dtpMinDate.Enabled = True Then .Cells(colFieldMin.Index).Value = FormatDateTime(CDate(dtpMinDate.EditValue), DateFormat.ShortDate)
                    Case "bit", "int", "smallint", "tinyint"
                        If IsNumeric(txtMinInt.EditValue) = True And txtMinInt.Enabled = True Then .Cells(colFieldMin.Index).Value = txtMinInt.EditValue
                        If IsNumeric(txtMaxInt.EditValue) = True And txtMaxInt.Enabled = True Then .Cells(colFieldMax.Index).Value = txtMaxInt.EditValue
                    Case "money", "decimal", "float", "numeric", "real"
                        If IsNumeric(txtMinAmount.EditValue) = True And txtMinAmount.Enabled = True Then .Cells(colFieldMin.Index).Value = txtMinAmount.EditValue
                        If IsNumeric(txtMaxAmount.EditValue) = True And txtMaxAmount.Enabled = True Then .Cells(colFieldMax.Index).Value = txtMaxAmount.EditValue
                    Case Else
                        .Cells(colFieldMax.Index).Value = txtFieldMax.EditValue
                        .Cells(colFieldMin.Index).Value = txtFieldMin.EditValue
                End Select
            End With
        End If

        ' CreateSQLQuery runs after the grid change so the rebuilt query includes this row;
        ' sSQLAuto is read afterwards to refresh txtAutoSQL.
        CreateSQLQuery()                  ' Stuff fresh custom sql code to the textbox
        txtAutoSQL.Text = sSQLAuto ' update the autogenerated query
        splitAdvancedEditFields.Collapsed = True
        ' EnableSave runs last, once the grid and query text reflect the change.
        EnableSave()
    End Sub
    ''' <summary>
    ''' Maps the operator's list position to which text boxes are enabled and what the captions say;
    ''' at the end the date pickers copy the text boxes' enabled state. The amount and int editors
    ''' are not toggled here.
    ''' </summary>
    Private Sub cboFieldsIs_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboFieldOperator.SelectedIndexChanged
        Select Case cboFieldOperator.SelectedIndex
            Case 0                          ' equals
                txtFieldMin.Enabled = True
                lciMinValue.Text = "Value"
                lciMinDate.Text = "Date"
                txtFieldMax.Enabled = False
            Case 1                          'not equal
                txtFieldMin.Enabled = True
                lciMinValue.Text = "Value"
                lciMinDate.Text = "Date"
                txtFieldMax.Enabled = False
            Case 2                          'between
                txtFieldMin.Enabled = True
                lciMinValue.Text = "Minimum Value"
                lciMinDate.Text = "Minimum Date"
                txtFieldMax.Enabled = True
            ' Both bounds are enabled and all four captions become Minimum/Maximum, so either
            ' bound can be supplied.
            Case 3  'defined/undefined  (3 minimum field means false) if min is blank and max is blank
                txtFieldMin.Enabled = True
                lciMinValue.Text = "Minimum Value"
                txtFieldMax.Enabled = True
                lciMaxValue.Text = "Maximum Value"
                lciMinDate.Text = "Minimum Date"
                lciMaxDate.Text = "Maximum Date"
            Case 4 'less than
                txtFieldMin.Enabled = True
                lciMinValue.Text = "Minimum Value"
                lciMinDate.Text = "Minimum Date"
                txtFieldMax.Enabled = False
            Case 5                          ' greater than
                ' For greater than, only the max editors are enabled, so the single comparison
                ' value is entered as the maximum.
                txtFieldMin.Enabled = False
                txtFieldMax.Enabled = True
                lciMaxValue.Text = "Maximum Value"
                lciMaxDate.Text = "Maximum Date"
            Case 6                          'begins with
                txtFieldMin.Enabled = True
                txtFieldMax.Enabled = False
                lciMinValue.Text = "Value"
                lciMinDate.Text = "Dates"
            Case 7                          'contains
                txtFieldMin.Enabled = True
                txtFieldMax.Enabled = False
                lciMinValue.Text = "Value"
                lciMinDate.Text = "Dates"
        End Select

        ' The date pickers follow the text boxes even when the operator index matches no Case,
        ' such as -1 after clearing; in that case they keep the text boxes' previous states.
        Me.dtpMaxDate.Enabled = Me.txtFieldMax.Enabled
        Me.dtpMinDate.Enabled = Me.txtFieldMin.Enabled
        ' Runs after all enabled states are final, so the OK button check sees the current editor
        ' layout.
        CheckToEnableFieldOKButton()
    End Sub
End Class
