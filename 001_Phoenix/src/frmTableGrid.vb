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
        flxData.DataSource = tblData
        flxData.ReadOnly = Not HasPermission(dicUserSecurity, Name, PERM_EDIT)
        flxData.AllowUserToAddRows = HasPermission(dicUserSecurity, Name, PERM_ADD)
        flxData.AllowUserToDeleteRows = HasPermission(dicUserSecurity, Name, PERM_DELETE)
    End Sub

    Private Sub flxData_Changed(sender As Object, e As EventArgs) Handles flxData.CellValueChanged, flxData.UserDeletedRow
        cmdSave.Enabled = True
    End Sub

    Private Sub flxData_CellValidating(sender As Object, e As DataGridViewCellValidatingEventArgs) Handles flxData.CellValidating
        ' Mono's grid ends the program when an erased cell of its new row is committed (Tab): that edit stays open.
        e.Cancel = flxData.Rows(e.RowIndex).IsNewRow AndAlso Convert.ToString(e.FormattedValue) = ""
    End Sub

    Private Sub cmdSave_Click(sender As Object, e As EventArgs) Handles cmdSave.Click
        flxData.EndEdit()
        Try
            DA.Update(tblData)
            ' Reloaded so new rows carry the keys the database gave them.
            ' A new table: Mono's grid shows only part of a table cleared and filled again under it.
            tblData = New DataTable
            DA.Fill(tblData)
            flxData.DataSource = tblData
            cmdSave.Enabled = False
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub cmdClose_Click(sender As Object, e As EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

End Class
