''' <summary>
''' Shows gloTempDataTable in the flxTableData grid, with the table's name in the title bar.
''' </summary>
Public Class frmVisualizeTable

    Private Sub frmVisualizeTable_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Me.Text = "Visualizing Table: " & gloTempDataTable.TableName
        flxTableData.DataSource = gloTempDataTable

    End Sub
End Class
