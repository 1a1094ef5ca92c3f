' Loads one report option from tblOptions into the editor controls and keeps its list items in
' tblOptionItems, the table behind the viewOptionItems grid. The grid's button column reorders or
' deletes items. The items are stored as a single string of alternating display and value parts
' joined by semicolons. DeserializeOptionItems fills the table while an option loads, and
' SerializeOptionItems flattens it back into that string.
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.Data
Imports DevExpress.XtraEditors

Partial Public Class frmReportOptions
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub LoadOptionFields(ByVal iUID As Integer)
        'Start by loading everything blank
        ClearOptionFields()

        'Find this option
        Dim lstOptions() As DataRow = tblOptions.Select("UID=" & iUID)

        ' The flag stays True only while the stored values are copied into the controls, then goes
        ' back to False at the end.
        blnLoading = True

        'Should always return 1
        If lstOptions.Length > 0 Then
            'Load info from options table
            txtOptionLabel.EditValue = Convert.ToString(lstOptions(0)("OPTION_LABEL"))

            If IsNumeric(lstOptions(0)("OPTION_TYPE")) Then
                ' The stored number is used directly as the combo index, so the option types must
                ' stay in the same order as the combo entries.
                cboOptionType.SelectedIndex = lstOptions(0)("OPTION_TYPE")
            End If

            DeserializeOptionItems(Convert.ToString(lstOptions(0)("OPTION_ITEMS")))

            txtOptionParameter.EditValue = Convert.ToString(lstOptions(0)("PARAMETER_NAME"))
            txtOptionVariable.EditValue = Convert.ToString(lstOptions(0)("VARIABLE_NAME"))
            txtOptionDefaultValue.EditValue = Convert.ToString(lstOptions(0)("DEFAULT_VALUE"))

            If IsNumeric(lstOptions(0)("IS_REQUIRED")) Then
                ' Only the value 1 checks the box, and only 0 unchecks the header box, so any
                ' other number keeps the default.
                If lstOptions(0)("IS_REQUIRED") = 1 Then
                    ckOptionIsRequired.Checked = True
                End If
            End If

            If IsNumeric(lstOptions(0)("SHOW_IN_HEADER")) Then
                If lstOptions(0)("SHOW_IN_HEADER") = 0 Then
                    ckOptionShowInHeader.Checked = False
                End If
            End If
        End If

        ' Save starts disabled after a load.
        cmdSaveOptionDetails.Enabled = False

        blnLoading = False
    End Sub

#Region " Option Items "

    Private Sub OptionItemButton_Click(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs)
        Dim iFocusedRowHandle As Integer = viewOptionItems.FocusedRowHandle

        ' Negative row handles do not index into tblOptionItems, so they are ignored.
        If iFocusedRowHandle < 0 Then
            Exit Sub
        End If

        Dim button As RepositoryItemButtonEdit = TryCast(sender, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit)

        If button IsNot Nothing Then
            ' The visible column position picks the action: 2 moves up, 3 moves down and 4
            ' deletes.
            Select Case viewOptionItems.FocusedColumn.VisibleIndex
                Case 2
                    'Move Up
                    If iFocusedRowHandle = 0 Then
                        Exit Sub
                    End If

                    ' The row handle is used as a position in tblOptionItems.Rows, which assumes
                    ' the grid shows rows in table order.
                    Dim qItem As DataRow = tblOptionItems.Rows(iFocusedRowHandle)
                    Dim sDisplay As String = qItem("DISPLAY").ToString
                    Dim sValue As String = qItem("VALUE").ToString

                    tblOptionItems.Rows.RemoveAt(iFocusedRowHandle)

                    Dim newRow As DataRow = tblOptionItems.NewRow

                    newRow("DISPLAY") = sDisplay
                    newRow("VALUE") = sValue

                    ' The row is moved by removing it and inserting a copy one step higher. For
                    ' example, handle 3 is removed and the copy goes in at 2, then focus follows
                    ' it. Only DISPLAY and VALUE are carried over.
                    tblOptionItems.Rows.InsertAt(newRow, iFocusedRowHandle - 1)

                    viewOptionItems.FocusedRowHandle = iFocusedRowHandle - 1

                Case 3
                    'Move Down
                    If iFocusedRowHandle >= tblOptionItems.Rows.Count - 1 Then
                        Exit Sub
                    End If

                    Dim qItem As DataRow = tblOptionItems.Rows(iFocusedRowHandle)
                    Dim sDisplay As String = qItem("DISPLAY").ToString
                    Dim sValue As String = qItem("VALUE").ToString

                    tblOptionItems.Rows.RemoveAt(iFocusedRowHandle)

                    Dim newRow As DataRow = tblOptionItems.NewRow

                    newRow("DISPLAY") = sDisplay
                    newRow("VALUE") = sValue

                    tblOptionItems.Rows.InsertAt(newRow, iFocusedRowHandle + 1)

                    viewOptionItems.FocusedRowHandle = iFocusedRowHandle + 1

                Case 4
                    'Delete
                    If MsgBox("Delete this item?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                        tblOptionItems.Rows.RemoveAt(iFocusedRowHandle)
                    End If

            End Select
        End If
    End Sub

    Private Function SerializeOptionItems() As String
        ' These calls commit any cell still being edited, so it is included in the result.
        viewOptionItems.PostEditor()

        viewOptionItems.UpdateCurrentRow()

        Dim lstItems As New List(Of String)

        For Each qRow As DataRow In tblOptionItems.Rows
            Dim sDisplay As String = qRow("DISPLAY").ToString.Trim
            Dim sValue As String = qRow("VALUE").ToString.Trim

            ' Rows whose trimmed display or value is blank are dropped. For example,
            ' (Red,1),(Blue,"") gives "Red;1".
            If sDisplay <> "" AndAlso sValue <> "" Then
                lstItems.Add(sDisplay & ";" & sValue)
            End If
        Next

        Return String.Join(";", lstItems)
    End Function

    Private Sub DeserializeOptionItems(ByVal sOptionItems As String)
        tblOptionItems.Rows.Clear()

        If sOptionItems = "" Then
            Exit Sub
        End If

        Dim lstItems() As String = sOptionItems.Split(";"c)

        ' Parts are read in pairs. "Red;1;Blue;2" gives i = 0 and 2. With an odd count such as
        ' "A;1;B", only i = 0 runs and "B" is dropped.
        For i As Integer = 0 To lstItems.Length - 2 Step 2
            Dim newRow As DataRow = tblOptionItems.NewRow

            newRow("DISPLAY") = lstItems(i)
            newRow("VALUE") = lstItems(i + 1)

            tblOptionItems.Rows.Add(newRow)
        Next
    End Sub

#End Region

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The base Dispose sits in Finally, so it still runs if disposing the components
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
