' Lets the user pick, build, reorder, rename and delete named resource layouts stored in
' RESOURCE_LAYOUTS, where each row ties a layout name to a resource UID with an order and a
' visibility flag. The combo box holds the stored layout names plus a trailing "[NEW LAYOUT]"
' entry, and each selection change refills the grid from RESOURCES, either as a fresh list or
' joined to the chosen layout. Show checkboxes and Up/Down buttons edit the grid, and each move or
' Show change regenerates the proposed name from the checked rows. OK writes the checked rows back
' in grid order, and Delete removes a layout along with the USER_SETTINGS rows that name it. All
' queries run on the shared cnLocal connection.
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors.Controls
Imports System.Runtime.InteropServices
Public Class frmCustomizeResources

    Private Sub frmCustomizeResources_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        ' LoadLayouts runs first because LoadResources picks its mode from the combo's selected
        ' index, which LoadLayouts sets.
        LoadLayouts()
        LoadResources()
    End Sub

    ''' <summary>
    ''' DISTINCT is needed because a layout has one row per resource. The sentinel is appended even
    ''' if the query fails, and the rest of the form detects new-layout mode by the index Count - 1.
    ''' For example, stored layouts A and B give the items A, B and [NEW LAYOUT], with index 2
    ''' selected.
    ''' </summary>
    Private Sub LoadLayouts()
        cboChooseLayout.Items.Clear()
        Using cmd As New SqlCommand("SELECT DISTINCT(Layout_Name) from RESOURCE_LAYOUTS", cnLocal)
            Try
                Using r As SqlClient.SqlDataReader = cmd.ExecuteReader
                    While r.Read
                        cboChooseLayout.Items.Add(r.Item(0).ToString)
                    End While
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Using
        cboChooseLayout.Items.Add("[NEW LAYOUT]")
        cboChooseLayout.SelectedIndex = cboChooseLayout.Items.Count - 1
    End Sub

    ''' <summary>
    ''' Rebuilds the grid in one of two modes: every resource for a new layout, or resources joined
    ''' to the selected layout's rows.
    ''' </summary>
    Private Sub LoadResources()
        flxResources.Rows.Clear()
        Dim dgr As DataGridViewRow
        ' Selecting the last item, the sentinel, means a new layout is being built.
        If cboChooseLayout.SelectedIndex = cboChooseLayout.Items.Count - 1 Then
            Using cmd As New SqlCommand("SELECT * FROM RESOURCES", cnLocal)
                Try
                    Using r As SqlClient.SqlDataReader = cmd.ExecuteReader
                        While r.Read
                            dgr = New DataGridViewRow
                            dgr.CreateCells(flxResources)
                            dgr.Cells(colResourceUID.Index).Value = r.Item("UID")
                            dgr.Cells(colResourceName.Index).Value = r.Item("Resource_Name").ToString
                            ' In new mode, visibility follows Inactive. NULL or any value other
                            ' than 1 counts as active and starts checked, so a new layout begins
                            ' with all active resources shown.
                            If IsDBNull(r.Item("Inactive")) Then
                                dgr.Cells(colShow.Index).Value = True
                                dgr.Cells(colInactive.Index).Value = "No"
                            ElseIf r.Item("Inactive") = 1 Then
                                dgr.Cells(colShow.Index).Value = False
                                dgr.Cells(colInactive.Index).Value = "Yes"
                            Else
                                dgr.Cells(colShow.Index).Value = True
                                dgr.Cells(colInactive.Index).Value = "No"
                            End If

                            dgr.Cells(colMoveDown.Index).Value = "Down"
                            dgr.Cells(colMoveUp.Index).Value = "Up"
                            flxResources.Rows.AddRange(dgr)
                        End While
                    End Using
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            End Using
            ' The text box gets a name built from the checked rows instead of a stored name.
            GenerateLayoutName()
        Else
            'resources already exist within the current layout
            Using cmd As New SqlCommand("SELECT RESOURCE_LAYOUTS.Layout_Name, RESOURCE_LAYOUTS.Resource_Order, RESOURCE_LAYOUTS.View_Resource, RESOURCE_LAYOUTS.ResourceID, Resources.UID, Resources.Resource_Name, Resources.Inactive " & _
                  "FROM RESOURCE_LAYOUTS RIGHT OUTER JOIN Resources ON RESOURCE_LAYOUTS.ResourceID = Resources.UID AND RESOURCE_LAYOUTS.LAYOUT_NAME=@Layout ORDER BY Resource_Order", cnLocal)
                ' The right outer join keeps resources with no RESOURCE_LAYOUTS row at all, with
                ' NULL layout columns. SQL Server sorts those NULL orders ahead of ordered rows. A
                ' resource whose only rows belong to other layouts also comes back with NULL
                ' layout columns.
                cmd.Parameters.AddWithValue("@Layout", cboChooseLayout.Text)
                Try
                    Using r As SqlClient.SqlDataReader = cmd.ExecuteReader
                        While r.Read
                            dgr = New DataGridViewRow
                            dgr.CreateCells(flxResources)

                            dgr.Cells(colResourceUID.Index).Value = r.Item("UID")
                            ' A NULL here means the resource has no row in this layout. It is
                            ' shown unchecked.
                            If IsDBNull(r.Item("View_Resource")) Then
                                dgr.Cells(colShow.Index).Value = False
                            ElseIf r.Item("View_Resource") = 1 Then
                                dgr.Cells(colShow.Index).Value = True
                            Else
                                dgr.Cells(colShow.Index).Value = False
                            End If

                            dgr.Cells(colResourceName.Index).Value = r.Item("Resource_Name").ToString
                            ' Here Inactive only fills the Yes/No column, and visibility comes
                            ' from View_Resource.
                            If IsDBNull(r.Item("Inactive")) Then
                                dgr.Cells(colInactive.Index).Value = "No"
                            ElseIf r.Item("Inactive") = 1 Then
                                dgr.Cells(colInactive.Index).Value = "Yes"
                            Else
                                dgr.Cells(colInactive.Index).Value = "No"
                            End If

                            dgr.Cells(colMoveDown.Index).Value = "Down"
                            dgr.Cells(colMoveUp.Index).Value = "Up"


                            flxResources.Rows.AddRange(dgr)
                        End While
                    End Using
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            End Using
            ' An existing layout keeps its stored name until a move or Show change regenerates it.
            txtLayoutName.Text = cboChooseLayout.Text
        End If

    End Sub


    Private Sub flxResources_CellContentClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles flxResources.CellContentClick
        ' A RowIndex of -1 is the header row, which is ignored.
        If e.RowIndex > -1 Then
            ' MoveRow acts on the grid's current row, not on e.RowIndex.
            If e.ColumnIndex = colMoveUp.Index Then
                MoveRow(-1)
            ElseIf e.ColumnIndex = colMoveDown.Index Then
                MoveRow(1)
            ElseIf e.ColumnIndex = colShow.Index Then
                ' Flips the Show value by hand. The CellValueChanged handler then regenerates the
                ' name.
                If flxResources.Rows.Item(e.RowIndex).Cells(e.ColumnIndex).Value = True Then
                    flxResources.Rows.Item(e.RowIndex).Cells(e.ColumnIndex).Value = False
                Else
                    flxResources.Rows.Item(e.RowIndex).Cells(e.ColumnIndex).Value = True
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' i is the offset, -1 for up and +1 for down. With 5 rows, moving row 4 down tests 5 &lt; 5
    ''' and does nothing. Moving row 2 up removes the row and reinserts it at index 1. Exceptions
    ''' are swallowed, and the name is regenerated even when nothing moved.
    ''' </summary>
    Private Sub MoveRow(ByVal i As Integer)
        Try
            If flxResources.SelectedCells.Count > 0 Then
                Dim row As Integer = flxResources.CurrentCell.RowIndex
                Dim col As Integer = flxResources.CurrentCell.ColumnIndex
                Dim dr As DataGridViewRow = flxResources.CurrentRow
                If flxResources.Rows.Count > row + i And row + i > -1 Then
                    flxResources.Rows.Remove(dr)
                    flxResources.Rows.Insert(row + i, dr)
                    ' The current cell follows the moved row in the same column, so repeated
                    ' clicks keep moving that row.
                    flxResources.CurrentCell = flxResources.Item(col, row + i)
                End If
            End If
        Catch ex As Exception

        End Try
        GenerateLayoutName()
    End Sub

    Private Sub flxResources_CellValueChanged(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles flxResources.CellValueChanged
        If e.ColumnIndex = colShow.Index Then
            GenerateLayoutName()
        End If
    End Sub

    ''' <summary>
    ''' Joins the checked names in grid order. With Alpha and Gamma checked, s builds as ", Alpha,
    ''' Gamma". Substring(1) drops the leading comma and Trim drops the space, giving "Alpha,
    ''' Gamma". With nothing checked the name is empty.
    ''' </summary>
    Private Sub GenerateLayoutName()
        Dim s As String = ""
        For Each dgr As DataGridViewRow In flxResources.Rows
            If dgr.Cells(colShow.Index).Value = True Then
                s = s & ", " & dgr.Cells(colResourceName.Index).Value
            End If
        Next
        If s.Length > 0 Then
            s = s.Substring(1)
            s = s.Trim
        End If
        txtLayoutName.Text = s
    End Sub

    Private Sub cmdCancel_Click(sender As System.Object, e As System.EventArgs) Handles cmdCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub


    Private Sub cmdDelete_Click(sender As Object, e As System.EventArgs) Handles cmdDelete.Click
        ' The "[" test excludes the [NEW LAYOUT] sentinel, which has no stored rows to delete.
        If Not cboChooseLayout.Text.Contains("[") Then
            ' Only a Yes result runs the delete.
            If MsgBox("Are you sure you wish to permanently delete the resource layout " & cboChooseLayout.Text & "? This action cannot be undone!", MsgBoxStyle.OkCancel Or MsgBoxStyle.AbortRetryIgnore Or MsgBoxStyle.DefaultButton3, "Confirm Delete") = MsgBoxResult.Yes Then
                ' One batch removes both the layout's rows and any schedule settings that select
                ' it.
                Using cmd As New SqlCommand("DELETE FROM RESOURCE_LAYOUTS WHERE Layout_Name=@Layout; DELETE FROM USER_SETTINGS WHERE AREA='SCHEDULE' AND SELECTION='RESOURCES' AND STR_VALUE=@Layout2", cnLocal)
                    cmd.Parameters.AddWithValue("@LAYOUT", cboChooseLayout.Text)
                    cmd.Parameters.AddWithValue("@LAYOUT2", cboChooseLayout.Text)
                    Try
                        cmd.ExecuteNonQuery()
                    Catch ex As Exception
                        MsgBox(ex.Message)
                    End Try
                End Using
                ' Reloading the list selects the sentinel again, which through
                ' SelectedIndexChanged refills the grid in new mode.
                LoadLayouts()
            End If
        End If
    End Sub
    Private Sub cmdOK_Click(sender As System.Object, e As System.EventArgs) Handles cmdOK.Click
        Dim i As Integer = 0
        ' Any combo item other than the selected one that matches the typed name blocks the save.
        ' Keeping an existing layout's own name is allowed. For example, while editing A with B
        ' stored, typing B is rejected.
        For i = 0 To cboChooseLayout.Items.Count - 1
            If cboChooseLayout.Items.Item(i) = txtLayoutName.Text And cboChooseLayout.SelectedIndex <> i Then
                MsgBox("Please choose a unique name for your layout. This name already exists")
                Exit Sub
            End If
        Next

        ' An existing layout is saved by deleting all its rows and inserting fresh ones under the
        ' typed name, so a reorder and a rename are both done by a rewrite. The delete must come
        ' first, or an unchanged name would leave the old rows alongside the new ones.
        If cboChooseLayout.SelectedIndex <> cboChooseLayout.Items.Count - 1 Then

            Using cmd As New SqlCommand("DELETE FROM RESOURCE_LAYOUTS WHERE LAYOUT_NAME=@LAYOUT", cnLocal)
                cmd.Parameters.AddWithValue("@LAYOUT", cboChooseLayout.Text)

                Try
                    cmd.ExecuteNonQuery()
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            End Using
            ' i restarts as the Resource_Order counter.
            i = 0

            For Each dgr As DataGridViewRow In flxResources.Rows
                ' Only checked rows are stored, always with View_Resource 1. An unchecked resource
                ' has no row, and LoadResources reads that back as NULL, which shows as unchecked.
                If dgr.Cells(colShow.Index).Value = True Then
                    Using cmd2 As New SqlCommand("INSERT INTO [RESOURCE_LAYOUTS] ([Layout_Name],[Resource_Order],[ResourceID],[View_Resource]) VALUES (@Layout_Name,@Resource_Order,@ResourceID,@View_Resource)", cnLocal)
                        cmd2.Parameters.AddWithValue("@Layout_Name", txtLayoutName.Text)
                        cmd2.Parameters.AddWithValue("@Resource_Order", i)
                        cmd2.Parameters.AddWithValue("@ResourceID", dgr.Cells(colResourceUID.Index).Value)
                        cmd2.Parameters.AddWithValue("@View_Resource", 1)
                        Try
                            cmd2.ExecuteNonQuery()
                        Catch ex As Exception
                            MsgBox(ex.Message)
                        End Try
                    End Using
                    ' The counter rises only for checked rows, so checked rows at grid positions
                    ' 0, 2 and 3 get orders 0, 1 and 2.
                    i = i + 1
                End If
            Next

            ' After a rename, schedule settings that point at the old name are moved to the new
            ' one so they keep finding the layout.
            If cboChooseLayout.Text <> txtLayoutName.Text Then
                'need to reset user settings for views
                Using cmd4 As New SqlCommand("UPDATE [USER_SETTINGS] SET STR_VALUE = @NEWLAYOUT WHERE AREA='SCHEDULE' AND SELECTION='RESOURCES' AND STR_VALUE = @OLDLAYOUT", cnLocal)
                    cmd4.Parameters.AddWithValue("@NEWLAYOUT", txtLayoutName.Text)
                    cmd4.Parameters.AddWithValue("@OLDLAYOUT", cboChooseLayout.Text)
                    Try
                        cmd4.ExecuteNonQuery()
                    Catch ex As Exception
                        MsgBox(ex.Message)
                    End Try
                End Using
            End If

        Else
            'new layout
            i = 0
            ' The new-layout branch inserts the same way, with no delete first because no rows
            ' exist under the new name.
            For Each dgr As DataGridViewRow In flxResources.Rows
                If dgr.Cells(colShow.Index).Value = True Then
                    Using cmd3 As New SqlCommand("INSERT INTO [RESOURCE_LAYOUTS] ([Layout_Name],[Resource_Order],[ResourceID],[View_Resource]) VALUES (@Layout_Name,@Resource_Order,@ResourceID,@View_Resource)", cnLocal)
                        cmd3.Parameters.AddWithValue("@Layout_Name", txtLayoutName.Text)
                        cmd3.Parameters.AddWithValue("@Resource_Order", i)
                        cmd3.Parameters.AddWithValue("@ResourceID", dgr.Cells(colResourceUID.Index).Value)
                        cmd3.Parameters.AddWithValue("@View_Resource", 1)
                        Try
                            cmd3.ExecuteNonQuery()
                        Catch ex As Exception
                            MsgBox(ex.Message)
                        End Try
                    End Using
                    i = i + 1
                End If
            Next

        End If
        ' Passes the saved name to frmSchedule before closing. Unlike Cancel, this path leaves
        ' DialogResult unset.
        frmSchedule.loadResourceOptions(txtLayoutName.Text)
        Me.Close()

    End Sub

    ''' <summary>
    ''' Every selection change rebuilds the grid, including the one LoadLayouts makes when it
    ''' selects the sentinel.
    ''' </summary>
    Private Sub cboChooseLayout_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles cboChooseLayout.SelectedIndexChanged
        LoadResources()
    End Sub
End Class
