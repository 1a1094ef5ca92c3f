' Lists the signed-in user's USER_SETTINGS rows in a read-only grid and deletes the highlighted
' row when Reset is clicked. The user is identified by the text of frmMain2.lblCurrentUser in both
' the query and the delete. Both run on cnLocal, which they use without opening, so it must
' already be open. Each delete is followed by a reload so the grid shows what remains, and
' database errors are shown in a message box instead of being raised.
Imports System.Data.SqlClient

''' <summary>
''' The current user's saved screen settings (USER_SETTINGS rows). Reset removes the selected
''' setting, so its screen goes back to its default the next time it opens.
''' </summary>
Public Class frmUserPreferences
    Inherits System.Windows.Forms.Form

    Friend WithEvents flxSettings As New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False, .SelectionMode = DataGridViewSelectionMode.FullRowSelect}
    Friend WithEvents tbrTop As New ToolStrip
    Friend WithEvents cmdReset As New ToolStripButton("Reset")
    Friend WithEvents cmdClose As New ToolStripButton("Close")

    Public Sub New()
        Name = "frmUserPreferences"
        Text = "User Preferences"
        Size = New Size(700, 450)
        tbrTop.Items.AddRange(New ToolStripItem() {cmdReset, cmdClose})
        Controls.Add(flxSettings)
        Controls.Add(tbrTop)
    End Sub

    Private Sub frmUserPreferences_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        LoadSettings()
    End Sub

    Private Sub LoadSettings()
        Dim tblSettings As New DataTable
        ' Rows are sorted by AREA then SELECTION, the same pair that cmdReset_Click uses with the
        ' user code to find the row to delete.
        Using cmd As New SqlCommand("SELECT AREA, SELECTION, INT_VALUE, STR_VALUE FROM USER_SETTINGS WHERE USER_CODE=@USER_CODE ORDER BY AREA, SELECTION", cnLocal)
            cmd.Parameters.AddWithValue("@USER_CODE", frmMain2.lblCurrentUser.Text)
            Try
                Using reader As SqlDataReader = cmd.ExecuteReader()
                    tblSettings.Load(reader)
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Using
        ' If the query fails, the grid is bound to the empty table and clears instead of keeping
        ' old rows.
        flxSettings.DataSource = tblSettings
    End Sub

    Private Sub cmdReset_Click(sender As Object, e As EventArgs) Handles cmdReset.Click
        ' With no row highlighted, such as when the grid is empty, nothing is deleted.
        If flxSettings.CurrentRow Is Nothing Then Exit Sub
        Using cmd As New SqlCommand("DELETE FROM USER_SETTINGS WHERE USER_CODE=@USER_CODE AND AREA=@AREA AND SELECTION=@SELECTION", cnLocal)
            cmd.Parameters.AddWithValue("@USER_CODE", frmMain2.lblCurrentUser.Text)
            cmd.Parameters.AddWithValue("@AREA", flxSettings.CurrentRow.Cells("AREA").Value)
            cmd.Parameters.AddWithValue("@SELECTION", flxSettings.CurrentRow.Cells("SELECTION").Value)
            Try
                cmd.ExecuteNonQuery()
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Using
        ' The reload runs even after a failed delete, so the grid always shows what the database
        ' currently holds.
        LoadSettings()
    End Sub

    Private Sub cmdClose_Click(sender As Object, e As EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

End Class
