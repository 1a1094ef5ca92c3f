' Shows the database version found beside the one needed; on Next it swaps panels, then adds or
' updates a database-level LastUpdate extended property on cnLocal holding today's date. The
' dialog closes with OK on success, Abort if the write fails, or Cancel.
Imports System.Data.SqlClient

Public Class frmUpgradeDatabaseVersion
    Private asSQLCreate() As String
    Private asSQLFill() As String
    Private Sub frmUpgradeDatabaseVersion_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Panels swap by moving one off-screen rather than hiding it.
        pnlProgress.Left = -1333
        pnlMain.Left = 2
        lblDBVersionFound.Text = igloDBversion
        lblDBVersionNeeded.Text = 25

    End Sub
    Private Sub UpdateDatabase()
        Dim sSQL As String = ""
        Dim sSQL2 As String = ""

        Dim bLastUpdateExists As Boolean
        ' class = 0 counts only properties on the database itself.
        Using cmdChk As New SqlClient.SqlCommand("SELECT COUNT(*) FROM sys.extended_properties WHERE class = 0 AND name = N'LastUpdate'", cnLocal)
            bLastUpdateExists = CInt(cmdChk.ExecuteScalar()) > 0
        End Using

        If bLastUpdateExists = False Then
            sSQL = "EXECUTE sys.sp_addextendedproperty @name = N'LastUpdate', @value = @LastUpdate;"
        Else

            sSQL = "EXEC sys.sp_updateextendedproperty @name = N'LastUpdate'," & _
                   "@value = @LastUpdate"

        End If


        Using cmdExt As New SqlClient.SqlCommand(sSQL, cnLocal)
            ' CStr stores the date as text in the current culture's format.
            cmdExt.Parameters.AddWithValue("@LastUpdate", CStr(Today))
            Try
                cmdExt.ExecuteNonQuery()
            Catch ex As Exception
                MsgBox(ex.Message)
                DialogResult = Windows.Forms.DialogResult.Abort
                Me.Close()
                Exit Sub
            End Try
        End Using

        DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()

    End Sub
    Private Sub cmdNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNext.Click
        pnlMain.Left = -1333
        pnlProgress.Left = 4
        ' DoEvents lets the progress panel repaint before the blocking SQL calls.
        Application.DoEvents()
        UpdateDatabase()

    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
End Class
