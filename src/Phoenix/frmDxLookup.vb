' Shows diagnosis codes and descriptions in a searchable grid and returns the chosen row. Loading
' enables a timer whose first tick reads the table through cnLocal and binds it to the grid. OK or
' a row click stores code and description in gloLookupResult and sets DialogResult to OK; Cancel
' sets Cancel and closes.
Imports System.Data.SqlClient
Imports DevExpress.XtraGrid.Views.Grid

Public Class frmDxLookup
    Private Sub frmDxLookup_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        tmrGo.Enabled = True
    End Sub

    Private Sub tmrGo_Tick(sender As Object, e As EventArgs) Handles tmrGo.Tick

        'fills the gridview directly from the db 
        Dim lookupDataTable = New DataTable

        ' Turned off first so the query runs only once, even when it fails.
        tmrGo.Enabled = False
        Using command As New SqlCommand("SELECT QCODE, DESCRIPTION FROM DIAGNOSIS ORDER BY QCODE", cnLocal)
            Try
                Using reader = command.ExecuteReader
                    lookupDataTable.Load(reader)
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
                ' On error the grid is left unbound.
                Exit Sub
            End Try
        End Using

        gridControlDx.DataSource = lookupDataTable
        gridViewDx.BestFitColumns()

        'show panel
        gridViewDx.ShowFindPanel()
        gridViewDx.ShowFindPanel()
    End Sub

    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub cmdOK_Click(sender As Object, e As EventArgs) Handles cmdOK.Click
        ' Example: QCODE A01 with DESCRIPTION Fever stores A01"Fever, joined by one double-quote
        ' character.
        gloLookupResult = gridViewDx.GetFocusedRowCellValue("QCODE") & """"c & gridViewDx.GetFocusedRowCellValue("DESCRIPTION")
        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub gridViewDx_Click(sender As Object, e As EventArgs) Handles gridViewDx.Click
        Dim hitInfo = gridViewDx.CalcHitInfo(gridControlDx.PointToClient(Control.MousePosition))
        ' Clicks outside a data row, such as on column headers, do nothing.
        If Not hitInfo.InRow Then Exit Sub
        gloLookupResult = gridViewDx.GetFocusedRowCellValue("QCODE") & """"c & gridViewDx.GetFocusedRowCellValue("DESCRIPTION")
        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub gridViewDx_RowClick(sender As Object, e As RowClickEventArgs) Handles gridViewDx.RowClick
        gloLookupResult = gridViewDx.GetFocusedRowCellValue("QCODE") & """"c & gridViewDx.GetFocusedRowCellValue("DESCRIPTION")
        Me.DialogResult = DialogResult.OK
    End Sub
End Class
