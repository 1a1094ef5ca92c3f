''' <summary>
''' Lets the user design a grid layout by dragging palette controls onto a DataGridView. Each
''' palette control starts a copy drag that carries a keyword string, and the grid's drop handler
''' turns that keyword into a new text, button or checkbox column. The delete and move buttons act
''' on the first selected column. Every change made here enables cmdSave, so the grid's columns and
''' that button are the state the handlers share. The add and edit buttons only open the details
''' form modally.
''' </summary>
Public Class frmVisitLayoutEditor

    Private Sub txtColumn_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles txtColumn.MouseDown
        'Do the Drag, when the mouse is clicked and dragged
        txtColumn.DoDragDrop("Text", DragDropEffects.Copy)
    End Sub

    Private Sub grid_DragDrop(sender As Object, e As System.Windows.Forms.DragEventArgs) Handles grid.DragDrop
        ' The payload is the keyword string passed to DoDragDrop by one of the MouseDown handlers
        ' below.
        Dim objDropObject As Object = e.Data.GetData(DataFormats.Text)
        ' The count is taken before any column is added so the check at the end can tell whether
        ' the drop did anything.
        Dim intColumnCount As Integer = grid.ColumnCount

        If objDropObject = "Text" Then
            Dim oColumn As New DataGridViewTextBoxColumn
            ' Programmatic sort mode stops a header click from sorting the column by itself.
            oColumn.SortMode = DataGridViewColumnSortMode.Programmatic
            grid.Columns.AddRange(oColumn)
        ElseIf objDropObject = "Numpick" Then
            Dim oColumn As New DataGridViewButtonColumn
            ' Button columns are kept narrow (30 pixels) and get a one-symbol header.
            oColumn.Width = 30
            oColumn.HeaderText = "#"
            grid.Columns.AddRange(oColumn)
        ElseIf objDropObject = "Lookup" Then
            Dim oColumn As New DataGridViewButtonColumn
            oColumn.Width = 30
            oColumn.HeaderText = "..."
            grid.Columns.AddRange(oColumn)
        ElseIf objDropObject = "Recheck" Then
            Dim oColumn As New DataGridViewCheckBoxColumn
            oColumn.HeaderText = "Recheck"
            grid.Columns.AddRange(oColumn)
        ElseIf objDropObject = "Goal" Then
            Dim oColumn As New DataGridViewCheckBoxColumn
            oColumn.HeaderText = "Goal"
            grid.Columns.AddRange(oColumn)
        End If
        ' For example, with 3 columns a "Goal" drop makes 4, so 4 > 3 enables save; an
        ' unrecognised keyword leaves 3 and the button is left as it was.
        If grid.ColumnCount > intColumnCount Then cmdSave.Enabled = True

    End Sub

    Private Sub grid_DragEnter(sender As Object, e As System.Windows.Forms.DragEventArgs) Handles grid.DragEnter
        ' Any drag is accepted as a copy so that DragDrop fires; unknown keywords are filtered out
        ' there.
        e.Effect = DragDropEffects.Copy
    End Sub

    Private Sub lblNumpickColumn_Click(sender As Object, e As EventArgs) Handles lblNumpickColumn.Click

    End Sub

    Private Sub lblTextColumn_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles lblTextColumn.MouseDown
        Me.lblTextColumn.DoDragDrop("Text", DragDropEffects.Copy)
    End Sub

    ''' <summary>
    ''' Both the label and the command button for Numpick send the same keyword, so either one adds
    ''' the same column; Lookup works the same way.
    ''' </summary>
    Private Sub lblNumpickColumn_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles lblNumpickColumn.MouseDown
        Me.lblNumpickColumn.DoDragDrop("Numpick", DragDropEffects.Copy)
    End Sub

    Private Sub lblLookupColumn_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles lblLookupColumn.MouseDown
        Me.lblLookupColumn.DoDragDrop("Lookup", DragDropEffects.Copy)
    End Sub

    Private Sub ckRecheckColumn_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles ckRecheckColumn.MouseDown
        Me.ckRecheckColumn.DoDragDrop("Recheck", DragDropEffects.Copy)
    End Sub

    Private Sub ckGoalColumn_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles ckGoalColumn.MouseDown
        Me.ckGoalColumn.DoDragDrop("Goal", DragDropEffects.Copy)
    End Sub

    Private Sub cmdNumpickColumn_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles cmdNumpickColumn.MouseDown
        Me.cmdNumpickColumn.DoDragDrop("Numpick", DragDropEffects.Copy)
    End Sub

    Private Sub cmdLookupColumn_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles cmdLookupColumn.MouseDown
        Me.cmdLookupColumn.DoDragDrop("Lookup", DragDropEffects.Copy)
    End Sub

    Private Sub cmdDeleteColumn_Click(sender As Object, e As EventArgs) Handles cmdDeleteColumn.Click
        ' Only the first selected column is used, even if several are selected.
        If grid.SelectedColumns.Count > 0 Then
            If MsgBox("Are you sure you would like to remove the column " & grid.SelectedColumns(0).HeaderText & " from this grid?", MsgBoxStyle.OkCancel Or MsgBoxStyle.AbortRetryIgnore Or MsgBoxStyle.DefaultButton3, "Remove Column?") = MsgBoxResult.Yes Then
                ' Removal uses Index, the column's place in the collection, which can differ from
                ' its on-screen DisplayIndex after moves.
                grid.Columns.RemoveAt(grid.SelectedColumns(0).Index)
                cmdSave.Enabled = True
            End If
        End If
    End Sub

    Private Sub cmdMoveLeft_Click(sender As Object, e As EventArgs) Handles cmdMoveLeft.Click
        ' DisplayIndex changes only the visual order, and a column already at 0 is left alone.
        If grid.SelectedColumns.Count > 0 AndAlso grid.SelectedColumns(0).DisplayIndex > 0 Then
            grid.SelectedColumns(0).DisplayIndex = grid.SelectedColumns(0).DisplayIndex - 1
            cmdSave.Enabled = True
        End If
    End Sub

    Private Sub cmdMoveRight_Click(sender As Object, e As EventArgs) Handles cmdMoveRight.Click
        ' For example, with 4 columns the last position is 3, so a column at 3 cannot move further
        ' right.
        If grid.SelectedColumns.Count > 0 AndAlso grid.SelectedColumns(0).DisplayIndex < grid.ColumnCount - 1 Then
            grid.SelectedColumns(0).DisplayIndex = grid.SelectedColumns(0).DisplayIndex + 1
            cmdSave.Enabled = True
        End If
    End Sub

    Private Sub cmdAddColumn_Click(sender As Object, e As EventArgs) Handles cmdAddColumn.Click
        ' The dialog is modal, and nothing here reads its result or enables save afterwards.
        frmVisitLayoutEditorDetails.ShowDialog()
    End Sub

    Private Sub cmdEditColumn_Click(sender As Object, e As EventArgs) Handles cmdEditColumn.Click
        ' It opens the same details form as the add button, and no selected column is passed to
        ' it.
        frmVisitLayoutEditorDetails.ShowDialog()
    End Sub
End Class
