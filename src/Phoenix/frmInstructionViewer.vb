' Shows one grid cell's text for editing and, on OK, writes the edited text back into that cell.
' LoadInstructions must run first: it finds the column whose Tag is INSTRUCTIONS, records the row,
' fills the text box and keeps the grid that cmdOK_Click later saves to.
Option Explicit On

Public Class frmInstructionViewer
    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub
    Private iRowWithInstructions, iColWithInstructions As Short
    Private flxGridToSaveTo As System.Windows.Forms.DataGridView
    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click

        ' This stays Nothing if LoadInstructions exited early, so OK then only closes the form.
        If flxGridToSaveTo IsNot Nothing Then
            With flxGridToSaveTo
                If iColWithInstructions > -1 And iColWithInstructions <= .ColumnCount - 1 Then
                    If iRowWithInstructions > -1 And iRowWithInstructions <= .RowCount - 1 Then
                        .Rows(iRowWithInstructions).Cells(iColWithInstructions).Value = txtInstructions.Text
                    End If
                End If
               
            End With
        End If
         
        Me.Close()
    End Sub

    Private Sub txtInstructions_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtInstructions.TextChanged
        cmdOK.Enabled = True
    End Sub
    Public Sub LoadInstructions(ByRef flxGrid As System.Windows.Forms.DataGridView, ByVal iR As Integer)

        Dim iLoopEx As Short

        iColWithInstructions = -1
        For iLoopEx = 0 To flxGrid.ColumnCount - 1
            ' The Tag match ignores case, and Convert.ToString gives an empty string for a missing
            ' Tag, so untagged columns are skipped; the first match wins.
            If Convert.ToString(flxGrid.Columns(iLoopEx).Tag).ToUpper = "INSTRUCTIONS" Then iColWithInstructions = iLoopEx : Exit For
        Next

        iRowWithInstructions = iR

        If iColWithInstructions = -1 Or iColWithInstructions > flxGrid.ColumnCount - 1 Then Exit Sub
        If iRowWithInstructions = -1 Or iRowWithInstructions > flxGrid.RowCount - 1 Then Exit Sub

        With flxGrid 
            If iRowWithInstructions < .RowCount And iRowWithInstructions > -1 Then
                txtInstructions.Text = Convert.ToString(flxGrid.Rows(iRowWithInstructions).Cells(iColWithInstructions).Value)
            End If
        End With

        flxGridToSaveTo = flxGrid

        ' This must come after the text is set, because setting the text raises TextChanged, which
        ' would enable OK before any edit.
        cmdOK.Enabled = False
    End Sub
End Class
