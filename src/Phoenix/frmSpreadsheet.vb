Imports System.IO
Imports MiniExcelLibs

''' <summary>
''' The program's spreadsheet window: the workbook it is given (an xlsx stream), or an empty one, shown
''' as cells the user can read and edit; Save As writes the cells to an xlsx file.
''' </summary>
Public Class frmSpreadsheet
    Inherits System.Windows.Forms.Form

    Friend WithEvents flxCells As New DataGridView With {.Dock = DockStyle.Fill, .AllowUserToAddRows = False}
    Friend WithEvents cmdSaveAs As New Button With {.Dock = DockStyle.Top, .Text = "Save As..."}
    ' The documents folder to start in (Mono's dialog otherwise starts in ~/Desktop, which may not exist).
    Friend dlgSave As New SaveFileDialog With {.Filter = "Excel Workbook (*.xlsx)|*.xlsx", .DefaultExt = "xlsx", .InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Personal)}
    Friend tblCells As New DataTable

    Public Sub New(ByVal stmData As Stream, ByVal frmCalling As Form)
        Name = "frmSpreadsheet"
        Text = "Spreadsheet"
        Size = New Size(900, 600)
        Controls.Add(flxCells)
        Controls.Add(cmdSaveAs)
        ' Callers dispose the stream right after Show, so the cells are read here. Each row comes keyed
        ' by its column letters (A, B, ...).
        Dim lstRows As New List(Of IDictionary(Of String, Object))
        If stmData IsNot Nothing Then
            For Each objRow As IDictionary(Of String, Object) In MiniExcel.Query(stmData, excelType:=ExcelType.XLSX)
                lstRows.Add(objRow)
            Next
        End If
        If lstRows.Count > 0 Then
            For Each sColumn As String In lstRows(0).Keys
                tblCells.Columns.Add(sColumn, GetType(Object))
            Next
        Else
            For iCol As Integer = 0 To 25
                tblCells.Columns.Add(Chr(65 + iCol), GetType(Object))
            Next
        End If
        For Each objRow As IDictionary(Of String, Object) In lstRows
            Dim rowNew As DataRow = tblCells.NewRow
            For Each sColumn As String In objRow.Keys
                If tblCells.Columns.Contains(sColumn) AndAlso objRow(sColumn) IsNot Nothing Then rowNew(sColumn) = objRow(sColumn)
            Next
            tblCells.Rows.Add(rowNew)
        Next
        ' Empty rows to type in (the grid adds no rows itself).
        Do While tblCells.Rows.Count < 100
            tblCells.Rows.Add(tblCells.NewRow)
        Loop
        flxCells.DataSource = tblCells
        For Each col As DataGridViewColumn In flxCells.Columns
            col.SortMode = DataGridViewColumnSortMode.NotSortable
        Next
    End Sub

    Private Sub cmdSaveAs_Click(sender As Object, e As EventArgs) Handles cmdSaveAs.Click
        flxCells.EndEdit()
        If dlgSave.ShowDialog(Me) = DialogResult.OK Then
            ' The column letters are not written as a header row: the cells are the workbook.
            MiniExcel.SaveAs(dlgSave.FileName, tblCells, printHeader:=False, overwriteFile:=True)
            Text = "Spreadsheet - " & Path.GetFileName(dlgSave.FileName)
        End If
    End Sub

End Class
