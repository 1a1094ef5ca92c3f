' Edits the field filters of the task center form. Filters are rows in the flxFields grid (table,
' field, operator, data type, min, max), edited through the collapsible splitAdvancedEditFields
' panel. Picking a table loads its columns and SQL data types over cnLocal into cboFields and the
' matching list lstDataTypes. Picking a field then shows the min and max editors that suit its
' type. iFieldRow records which grid row is being edited, and every edit ends in
' CheckToEnableFieldOKButton, which decides whether cmdFieldsOK can be used.
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.ButtonPanel
Imports DevExpress.XtraBars.Docking2010
Imports DevExpress.XtraLayout.Utils

Partial Public Class frmTaskCenter
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Header button 0 starts a new filter and header button 1 opens the first selected grid row
    ''' for editing.
    ''' </summary>
    Private Sub lcgFields_CustomButtonClick(sender As Object, e As BaseButtonEventArgs) Handles lcgFields.CustomButtonClick
        If e.Button Is lcgFields.CustomHeaderButtons(0) Then
            ' ShowFieldDetails sets this to a real row index, so -1 marks the edit as a new filter
            ' rather than a change to an existing row.
            iFieldRow = -1
            ClearFieldFields()
            splitAdvancedEditFields.Collapsed = False
            cboTable.Focus()
        ElseIf e.Button Is lcgFields.CustomHeaderButtons(1) Then
            If flxFields.SelectedRows.Count > 0 Then
                ShowFieldDetails(flxFields.SelectedRows(0).Index)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Combos and plain text boxes get an empty string, while the date, whole-number and amount
    ''' editors get Nothing.
    ''' </summary>
    Private Sub ClearFieldFields()

        cboTable.EditValue = ""
        cboFields.EditValue = ""
        cboFieldOperator.EditValue = ""
        txtFieldMax.EditValue = ""
        txtFieldMin.EditValue = ""
        dtpMinDate.EditValue = Nothing
        dtpMaxDate.EditValue = Nothing
        txtMinInt.EditValue = Nothing
        txtMaxInt.EditValue = Nothing
        txtMinAmount.EditValue = Nothing
        txtMaxAmount.EditValue = Nothing

        ' The OK button stays off until CheckToEnableFieldOKButton turns it on after later edits.
        cmdFieldsOK.Enabled = False

    End Sub

    Private Sub cboTable_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboTable.SelectedIndexChanged

        ' The old columns and the type list are both dropped so entries from the previous table
        ' cannot remain, and so the two lists are rebuilt together.
        cboFields.EditValue = ""
        cboFields.Properties.Items.Clear()
        lstDataTypes = New List(Of String)

        If cboTable.SelectedIndex > -1 Then

            ' The table name is passed as a parameter, and the columns come back in name order.
            Using cmdField As New SqlCommand("SELECT COLUMN_NAME, DATA_TYPE FROM information_schema.columns WHERE table_name = @TableName ORDER  BY COLUMN_NAME", cnLocal)
                cmdField.Parameters.AddWithValue("@TableName", cboTable.Text)

                Try
                    Using dr As SqlDataReader = cmdField.ExecuteReader
                        'While there are more records to come.
                        While dr.Read
                            ' Column names and types are added at the same position. Item i of
                            ' cboFields has type lstDataTypes(i), and
                            ' cboFields_SelectedIndexChanged relies on that.
                            cboFields.Properties.Items.Add(dr(0).ToString)
                            lstDataTypes.Add(dr(1).ToString)
                        End While
                    End Using
                Catch ex As Exception
                    ' On a failure the message is shown, any rows already read stay in both lists,
                    ' and the OK check below still runs.
                    MsgBox(ex.Message)
                End Try
            End Using

        End If

        CheckToEnableFieldOKButton()

    End Sub

    ''' <summary>
    ''' Shows only the min/max pair that fits the selected column's SQL type and hides the rest. For
    ''' example, a smallint column shows lciMinInt and lciMaxInt.
    ''' </summary>
    Private Sub cboFields_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboFields.SelectedIndexChanged

        If cboFields.SelectedIndex > -1 Then

            Select Case lstDataTypes(cboFields.SelectedIndex)

                Case "date", "datetime", "smalldatetime", "timestamp"
                    lciMinValue.HideToCustomization()
                    lciMaxValue.HideToCustomization()
                    ' Min is placed under the operator item (lciFieldsIs) and max under min, so
                    ' the layout reads operator, min, max.
                    lciMinDate.RestoreFromCustomization(lciFieldsIs, InsertType.Bottom)
                    lciMaxDate.RestoreFromCustomization(lciMinDate, InsertType.Bottom)
                    lciMinAmount.HideToCustomization()
                    lciMaxAmount.HideToCustomization()
                    lciMinInt.HideToCustomization()
                    lciMaxInt.HideToCustomization()

                ' bit also uses the whole-number boxes; float, numeric and real use the amount boxes below.
                Case "bit", "int", "smallint", "tinyint"
                    lciMinValue.HideToCustomization()
                    lciMaxValue.HideToCustomization()
                    lciMinDate.HideToCustomization()
                    lciMaxDate.HideToCustomization()
                    lciMinAmount.HideToCustomization()
                    lciMaxAmount.HideToCustomization()
                    lciMinInt.RestoreFromCustomization(lciFieldsIs, InsertType.Bottom)
                    lciMaxInt.RestoreFromCustomization(lciMinInt, InsertType.Bottom)

                Case "money", "decimal", "float", "numeric", "real"

                    lciMinValue.HideToCustomization()
                    lciMaxValue.HideToCustomization()
                    lciMinDate.HideToCustomization()
                    lciMaxDate.HideToCustomization()
                    lciMinAmount.RestoreFromCustomization(lciFieldsIs, InsertType.Bottom)
                    lciMaxAmount.RestoreFromCustomization(lciMinAmount, InsertType.Bottom)
                    lciMinInt.HideToCustomization()
                    lciMaxInt.HideToCustomization()

                ' Any type not listed above, such as varchar, uses the plain text boxes.
                Case Else
                    lciMinValue.RestoreFromCustomization(lciFieldsIs, InsertType.Bottom)
                    lciMaxValue.RestoreFromCustomization(lciMinValue, InsertType.Bottom)
                    lciMinDate.HideToCustomization()
                    lciMaxDate.HideToCustomization()
                    lciMinAmount.HideToCustomization()
                    lciMaxAmount.HideToCustomization()
                    lciMinInt.HideToCustomization()
                    lciMaxInt.HideToCustomization()

            End Select

        Else

            ' With no field selected, the plain text boxes are shown.
            lciMinValue.RestoreFromCustomization(lciFieldsIs, InsertType.Bottom)
            lciMaxValue.RestoreFromCustomization(lciMinValue, InsertType.Bottom)
            lciMinDate.HideToCustomization()
            lciMaxDate.HideToCustomization()
            lciMinAmount.HideToCustomization()
            lciMaxAmount.HideToCustomization()
            lciMinInt.HideToCustomization()
            lciMaxInt.HideToCustomization()

        End If

        CheckToEnableFieldOKButton()

    End Sub

    ''' <summary>
    ''' One handler serves the text, whole-number and amount min editors, because only the visible
    ''' kind matters to the OK check.
    ''' </summary>
    Private Sub txtFieldMin_EditValueChanged(sender As Object, e As EventArgs) Handles txtFieldMin.EditValueChanged, txtMinInt.EditValueChanged, txtMinAmount.EditValueChanged
        CheckToEnableFieldOKButton()
    End Sub

    ''' <summary>
    ''' This is the max counterpart of the handler above.
    ''' </summary>
    Private Sub txtFieldMax_EditValueChanged(sender As Object, e As EventArgs) Handles txtFieldMax.EditValueChanged, txtMaxInt.EditValueChanged, txtMaxAmount.EditValueChanged
        CheckToEnableFieldOKButton()
    End Sub

    Private Sub flxAdvancedFields_SelectionChanged(sender As Object, e As EventArgs) Handles flxFields.SelectionChanged
        ' The selection only follows the grid while the panel is open, so browsing rows with the
        ' panel collapsed does not open it.
        If Not splitAdvancedEditFields.Collapsed Then
            If flxFields.SelectedRows.Count > 0 Then
                ShowFieldDetails(flxFields.SelectedRows(0).Index)
            End If
        End If
    End Sub

    Private Sub flxAdvancedFields_DoubleClick(sender As Object, e As EventArgs) Handles flxFields.DoubleClick
        If flxFields.SelectedRows.Count > 0 Then
            ShowFieldDetails(flxFields.SelectedRows(0).Index)
        End If
    End Sub

    ''' <summary>
    ''' Copies grid row iRow into the editors and opens the panel. The data type comes from the
    ''' row's own data type cell, not from lstDataTypes.
    ''' </summary>
    Private Sub ShowFieldDetails(iRow As Integer)

        iFieldRow = iRow

        With flxFields.Rows(iRow)
            cboTable.EditValue = .Cells(colFieldTable.Index).Value
            cboFields.EditValue = .Cells(colFieldName.Index).Value
            cboFieldOperator.EditValue = .Cells(colFieldOperator.Index).Value
            ' Convert.ToString turns an empty cell into an empty string, which falls through to
            ' Case Else.
            Select Case Convert.ToString(.Cells(colFieldDataType.Index).Value)
                Case "date", "datetime", "smalldatetime", "timestamp"

                    ' Typed values are copied only when IsDate or IsNumeric accepts them.
                    ' Otherwise that editor keeps its current value; for example, an int row whose
                    ' min is "abc" leaves txtMinInt unchanged.
                    If IsDate(.Cells(colFieldMax.Index).Value) Then
                        dtpMaxDate.EditValue = .Cells(colFieldMax.Index).Value
                    End If
                    If IsDate(.Cells(colFieldMin.Index).Value) Then
                        dtpMinDate.EditValue = .Cells(colFieldMin.Index).Value
                    End If

                Case "bit", "int", "smallint", "tinyint"

                    If IsNumeric(.Cells(colFieldMax.Index).Value) Then
                        txtMaxInt.EditValue = .Cells(colFieldMax.Index).Value
                    End If
                    If IsNumeric(.Cells(colFieldMin.Index).Value) Then
                        txtMinInt.EditValue = .Cells(colFieldMin.Index).Value
                    End If

                Case "money", "decimal", "float", "numeric", "real"

                    If IsNumeric(.Cells(colFieldMax.Index).Value) Then
                        txtMaxAmount.EditValue = .Cells(colFieldMax.Index).Value
                    End If
                    If IsNumeric(.Cells(colFieldMin.Index).Value) Then
                        txtMinAmount.EditValue = .Cells(colFieldMin.Index).Value
                    End If

                Case Else

                    ' The plain boxes take the cell values as they are, with no check.
                    txtFieldMax.EditValue = .Cells(colFieldMax.Index).Value
                    txtFieldMin.EditValue = .Cells(colFieldMin.Index).Value

            End Select

        End With

        ' Opening the panel here also lets flxAdvancedFields_SelectionChanged follow later grid
        ' selections.
        splitAdvancedEditFields.Collapsed = False

    End Sub

    Private Sub flxAdvancedFields_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles flxFields.CellContentClick

        If e.ColumnIndex = colFieldDelete.Index Then
            If flxFields.SelectedRows.Count > 0 Then
                ' The removal uses the selected row, not e.RowIndex. DefaultButton3 makes Cancel
                ' the default, so only an explicit Yes deletes.
                If MsgBox("Are you sure you wish to delete the filter for table " & flxFields.SelectedRows(0).Cells(colFieldTable.Index).Value & " with field name " & flxFields.SelectedRows(0).Cells(colFieldName.Index).Value & "?", MsgBoxStyle.YesNoCancel + MsgBoxStyle.DefaultButton3, "Confirm Delete") = vbYes Then
                    flxFields.Rows.RemoveAt(flxFields.SelectedRows(0).Index)
                    ' Called after the row is removed so that the change to the filter list can be
                    ' saved.
                    EnableSave()
                End If
            End If
        End If

    End Sub

End Class
