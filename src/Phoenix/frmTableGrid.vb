Imports System.Data.SqlClient

''' <summary>
''' Edits the rows of one practice table in a grid (appointment types, appointment statuses,
''' resources). Save writes the changes back through a SqlCommandBuilder and reloads the rows.
''' </summary>
Public Class frmTableGrid
    Inherits System.Windows.Forms.Form

    Friend WithEvents flxData As New DataGridView With {.Dock = DockStyle.Fill}
    Friend WithEvents tbrTop As New ToolStrip
    Friend WithEvents cmdSave As New ToolStripButton("Save") With {.Enabled = False}
    Friend WithEvents cmdClose As New ToolStripButton("Close")
    Private tblData As New DataTable
    Private DA As SqlDataAdapter
    Private cmdBuilder As SqlCommandBuilder
    Private sSQL As String

    Public Sub New(ByVal sSelectSQL As String, ByVal sTitle As String)
        sSQL = sSelectSQL
        Name = Me.GetType.Name
        Text = sTitle
        Size = New Size(700, 450)
        tbrTop.Items.AddRange(New ToolStripItem() {cmdSave, cmdClose})
        Controls.Add(flxData)
        Controls.Add(tbrTop)
    End Sub

    Private Sub frmTableGrid_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        DA = New SqlDataAdapter(sSQL, cnLocal)
        ' AddWithKey loads the key that SqlCommandBuilder needs for its UPDATE and DELETE.
        DA.MissingSchemaAction = MissingSchemaAction.AddWithKey
        cmdBuilder = New SqlCommandBuilder(DA)
        Try
            DA.Fill(tblData)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        ' The grid holds the rows itself and Save writes them back into the table: Mono's grid bound
        ' to the table ends the program when a row typed into its new row is committed.
        For Each col As DataColumn In tblData.Columns
            flxData.Columns.Add(New DataGridViewTextBoxColumn With {.Name = col.ColumnName, .HeaderText = col.ColumnName, .ValueType = col.DataType, .ReadOnly = col.ReadOnly Or col.AutoIncrement})
        Next
        ShowRows()
        flxData.ReadOnly = Not HasPermission(dicUserSecurity, Name, PERM_EDIT)
        flxData.AllowUserToAddRows = HasPermission(dicUserSecurity, Name, PERM_ADD)
        flxData.AllowUserToDeleteRows = HasPermission(dicUserSecurity, Name, PERM_DELETE)
    End Sub

    ''' <summary>Shows the table's rows in the grid, each grid row's Tag being its DataRow.</summary>
    Private Sub ShowRows()
        flxData.Rows.Clear()
        For Each row As DataRow In tblData.Rows
            flxData.Rows(flxData.Rows.Add(row.ItemArray)).Tag = row
        Next
        cmdSave.Enabled = False
    End Sub

    ' Save is on as soon as an edit begins. RowsRemoved: Mono's grid raises no UserDeletedRow for the Delete key.
    Private Sub flxData_Changed(sender As Object, e As EventArgs) Handles flxData.CellBeginEdit, flxData.CellValueChanged, flxData.RowsRemoved
        cmdSave.Enabled = True
    End Sub

    Private Sub cmdSave_Click(sender As Object, e As EventArgs) Handles cmdSave.Click
        ' A value still being typed that its column's type refuses keeps its editor open: it is told, and nothing is written.
        If Not flxData.EndEdit() Then
            MsgBox("<" & flxData.EditingControl.Text & "> is not a valid " & flxData.CurrentCell.OwningColumn.ValueType.Name & " for " & flxData.CurrentCell.OwningColumn.HeaderText & ".")
            Exit Sub
        End If
        ' The grid's rows back into the table: a row gone from the grid is deleted, a row typed in
        ' is added (one left empty is not), and each value the user changed is set. A value its
        ' column's type refuses (text in a number) is told, and nothing is written.
        Try
            For Each row As DataRow In tblData.Select()
                If Not flxData.Rows.Cast(Of DataGridViewRow).Any(Function(r) r.Tag Is row) Then row.Delete()
            Next
            For Each gridRow As DataGridViewRow In flxData.Rows
                If gridRow.IsNewRow OrElse (gridRow.Tag Is Nothing AndAlso gridRow.Cells.Cast(Of DataGridViewCell).All(Function(c) Convert.ToString(c.Value) = "")) Then Continue For
                Dim row As DataRow = If(gridRow.Tag, tblData.NewRow())
                For Each col As DataColumn In tblData.Columns
                    Dim oValue As Object = If(Convert.ToString(gridRow.Cells(col.ColumnName).Value) = "", DBNull.Value, gridRow.Cells(col.ColumnName).Value)
                    If Not (col.ReadOnly Or col.AutoIncrement) AndAlso Not row(col).Equals(oValue) Then row(col) = oValue
                Next
                If row.RowState = DataRowState.Detached Then tblData.Rows.Add(row)
                gridRow.Tag = row
            Next
            DA.Update(tblData)
            ' Reloaded so new rows carry the keys the database gave them.
            tblData.Clear()
            DA.Fill(tblData)
            ShowRows()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub cmdClose_Click(sender As Object, e As EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

End Class
