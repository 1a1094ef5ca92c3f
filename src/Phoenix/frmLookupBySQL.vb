''' <summary>
''' A lookup dialog that runs a query, shows its rows in a grid, lets the user narrow them by a
''' prefix typed against one chosen column, and returns the picked row's values through shared
''' globals. Load centres the form, clears gloLookupResult and starts a timer. The timer's tick runs
''' gloLookupSQL on cnLocal, binds the rows through a DataView and a BindingSource, and fills
''' cboSortBy with the column names. Choosing a column sets the search field, and typing in the grid
''' or the search box rebuilds the filter. OK, Enter or a grid click write the chosen cells to
''' gloLookupResult, while Cancel or Escape clear gloLookupFile.
''' </summary>
Public Class frmLookupBySQL

    Dim strSQL As String
    Dim strSQLOrderBy As String
    Dim intSearchByIndex As Int16
    Dim tblLookup As DataTable
    Dim bindSource As New BindingSource
    Public Sub SetSQL(sSQL As String)

        strSQL = sSQL

    End Sub
    Private Sub Cancel_Button_Click(sender As System.Object, e As System.EventArgs)
        ' Set the DialogResult to indicate a cancellation.
        Me.DialogResult = DialogResult.Cancel

        ' Close the dialog.
        Me.Close()
    End Sub
    Property SQL() As String
        Get
            SQL = strSQL
        End Get

        Set(ByVal Value As String)
            strSQL = Value
        End Set
    End Property
    Dim dvLookup As System.Data.DataView
    Private Sub tmrFillDataTable_Tick(sender As Object, e As EventArgs) Handles tmrFillDataTable.Tick
        ' The timer is switched off first so the query runs once per Load rather than on every
        ' tick; because the tick arrives from the message loop, the query runs only after Load has
        ' returned.
        tmrFillDataTable.Enabled = False
        Dim i As Integer
        Using cmd = New SqlClient.SqlCommand(gloLookupSQL, cnLocal)
            Try
                Using dr As SqlClient.SqlDataReader = cmd.ExecuteReader
                    tblLookup = New DataTable
                    tblLookup.Load(dr)
                    ' The DataView sits between the table and the BindingSource, so the filter set
                    ' in txtSearchFor_TextChanged hides rows without removing them from tblLookup.
                    dvLookup = New DataView(tblLookup)
                    bindSource.DataSource = dvLookup
                    flxGrid.DataSource = bindSource
                    dr.Close()
                    flxGrid.AutoResizeColumns()
                End Using
            Catch ex As SqlClient.SqlException
                ' After a query error tblLookup keeps its earlier value, which is Nothing on the
                ' first run, so the guard below leaves the sort list empty.
                MsgBox(ex.Message)
            End Try
        End Using

        cboSortBy.Items.Clear()
        If tblLookup IsNot Nothing AndAlso tblLookup.Columns.Count > 0 Then
            For i = 0 To tblLookup.Columns.Count - 1
                cboSortBy.Items.Add(tblLookup.Columns(i).ColumnName)
            Next
        End If
        ' Selecting index 0 raises cboSortBy_SelectedIndexChanged, which sets strSearchField to
        ' the first column, so searching works before the user picks a column.
        If cboSortBy.Items.Count > 0 Then cboSortBy.SelectedIndex = 0

        flxGrid.Focus()

    End Sub
    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click
        gloLookupFile = ""
        Me.Close()
    End Sub
    Private Sub cmdOK_Click(sender As Object, e As EventArgs) Handles cmdOK.Click
        OK_Clicked()
    End Sub
    Private Sub OK_Clicked()


        ' An empty grid, for example when the filter matches nothing, returns "" and closes
        ' without setting DialogResult.
        If flxGrid.RowCount = 0 Then
            ' If no more records, then return empty
            gloLookupResult = ""
            Me.Close()
            Exit Sub
        End If
        If gloLookupReturnColumn <> "" Then
            'Check for delineated string
            If gloLookupReturnColumn.Contains(Microsoft.VisualBasic.ChrW(30)) Then
                ' Column also contains another variable field
                Dim strCols() As String
                ' With Code and Name joined by ChrW(30), a row with Code 7 and Name Bolt gives 7,
                ' ChrW(30), Bolt once the trailing separator is removed below.
                strCols = gloLookupReturnColumn.Split(Microsoft.VisualBasic.ChrW(30))
                gloLookupResult = ""
                Dim i As Integer
                For i = 0 To UBound(strCols)
                    gloLookupResult = gloLookupResult & flxGrid.CurrentRow.Cells(strCols(i)).Value & Microsoft.VisualBasic.ChrW(30)
                Next
                ' Remove the last delineator
                If gloLookupResult.EndsWith(Microsoft.VisualBasic.ChrW(30)) Then
                    gloLookupResult = gloLookupResult.Substring(0, gloLookupResult.Length - 1)
                End If
            Else
                ' Only one column
                gloLookupResult = flxGrid.CurrentRow.Cells(gloLookupReturnColumn).Value
            End If
        Else
            ' default to the first column
            gloLookupResult = flxGrid.CurrentRow.Cells(0).Value
        End If
        ' Clearing this means each caller must set the return column again before every lookup, or
        ' the first column is returned.
        gloLookupReturnColumn = ""

        Me.DialogResult = DialogResult.OK
        Me.Close()

    End Sub
    Private Sub frmLookupBySQL_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
    End Sub
    Private Sub frmLookup_KeyDown(ByVal sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = System.Windows.Forms.Keys.Escape Then
            'Escape Key is pressed.
            cmdCancel_Click(cmdCancel, New System.EventArgs)
        ElseIf e.KeyCode = Keys.Enter Then
            'Enter Key is pressed
            OK_Clicked()
        End If
    End Sub
    Private Sub frmLookup_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        Me.Left = (Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2
        Me.Top = (Screen.PrimaryScreen.WorkingArea.Height - Me.Height) / 2

        ' Cancel and Escape never write gloLookupResult, so this reset leaves it "" when the
        ' lookup is cancelled.
        gloLookupResult = ""
        tmrFillDataTable.Enabled = True

    End Sub
    Private strSearchField As String
    Private Sub txtSearchFor_TextChanged(sender As Object, e As EventArgs) Handles txtSearchFor.TextChanged
        If txtSearchFor.Text <> "" Then
            ' Until a column is chosen strSearchField is Nothing, which VB compares as equal to
            ' "", so no filter is applied.
            If strSearchField <> "" Then
                ' Single quotes are doubled so a typed apostrophe keeps the filter expression
                ' valid. For example, O'B on Name gives Convert([Name], 'System.String') Like 'O''B%',
                ' a prefix match.
                bindSource.Filter = "Convert([" & strSearchField & "], 'System.String') Like '" & txtSearchFor.Text.Replace("'", "''") & "%'"
                flxGrid.Refresh()
            End If
        Else
            bindSource.Filter = Nothing
        End If
    End Sub
    Private Sub flxGrid_Click(sender As Object, e As EventArgs) Handles flxGrid.Click
        cmdOK_Click(cmdOK, New EventArgs)
    End Sub

    Private Sub flxGrid_KeyPress(sender As Object, e As KeyPressEventArgs) Handles flxGrid.KeyPress
        ' Only ASCII letters, digits and Backspace change the search text; setting Text already
        ' raises TextChanged, so the call below applies the filter a second time.
        If CType(e.KeyChar, String) >= "A" And CType(e.KeyChar, String) <= "Z" Then
            txtSearchFor.Text = txtSearchFor.Text & CType(e.KeyChar, String)
        ElseIf CType(e.KeyChar, String) >= "0" And CType(e.KeyChar, String) <= "9" Then
            txtSearchFor.Text = txtSearchFor.Text & CType(e.KeyChar, String)
        ElseIf CType(e.KeyChar, String) >= "a" And CType(e.KeyChar, String) <= "z" Then
            txtSearchFor.Text = txtSearchFor.Text & CType(e.KeyChar, String)
        ElseIf CType(e.KeyChar, String) = ControlChars.Back Then
            If Len(txtSearchFor.Text) > 0 Then
                txtSearchFor.Text = txtSearchFor.Text.Substring(0, Len(txtSearchFor.Text) - 1)
            End If
        End If
        txtSearchFor_TextChanged(txtSearchFor, New EventArgs)

    End Sub

    Private Sub cboSortBy_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboSortBy.SelectedIndexChanged
        If cboSortBy.SelectedIndex > -1 Then
            ' The index lines up with the grid's columns because the combo was filled in column
            ' order from tblLookup. Clearing the text then removes the old column's filter through
            ' TextChanged.
            strSearchField = flxGrid.Columns(cboSortBy.SelectedIndex).HeaderText
            txtSearchFor.Text = ""
        End If
    End Sub

End Class
