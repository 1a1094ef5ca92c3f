' Shows a lookup grid, lets the user pick a row, and hands the picked values back through globals.
' Callers set the queries and the view-by items before showing the form. Load centers the form,
' fills the view combo and starts a timer. The first tick loads rows from the Advantage provider
' or the SQL Server connection into a DataView behind a BindingSource. It then lists the columns
' in the sort combo, whose selection names the column that typed text prefix-filters. OK writes
' the current row's cells to gloLookupResult, guided by gloLookupReturnColumn.
Imports Advantage.Data.Provider
Imports System.Data.SqlClient

Public Class frmLookupDialog

    Dim strSQL As String
    Dim strSQLOrderBy As String
    Dim intSearchByIndex As Short
    ''' <summary>
    ''' Holds the last loaded result; stays Nothing if the first load fails, which the sort-combo
    ''' fill checks before reading columns.
    ''' </summary>
    Dim tblLookup As DataTable
    ''' <summary>
    ''' The search filter is set on this wrapper, over dvLookup, so the grid shows only matching
    ''' rows.
    ''' </summary>
    Private bindSource As New BindingSource
    Private dvLookup As DataView
    ''' <summary>
    ''' Header text of the column picked in cboSortBy; the filter is applied only while it is
    ''' non-empty.
    ''' </summary>
    Dim strSearchField As String

    ''' <summary>
    ''' Run against cnLocal on the SQL Server path; the value in sLookupSQL2 is run instead on the
    ''' Advantage path.
    ''' </summary>
    Private sLookupSQL As String
    Private sLookupSQL2 As String
    Private blnShowKeyboard As Boolean = False

    Private lstView As List(Of String)
    Private lstSort As List(Of String)
    Private lstReturnColumns As List(Of String)

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        lstView = New List(Of String)
        lstSort = New List(Of String)
        lstReturnColumns = New List(Of String)
        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Public Sub AddReturnColumn(ByVal sValue As String)
        lstReturnColumns.Add(sValue)
    End Sub

    Public Sub AddViewByItem(ByVal sValue As String)
        lstView.Add(sValue)
    End Sub

    Public Sub AddSortByItem(ByVal sValue As String)
        lstSort.Add(sValue)
    End Sub

    Public Property ReturnColumns As String()
        Get
            Return lstReturnColumns.ToArray
        End Get
        Set(value As String())
            ' Replaces the whole list rather than appending; a Nothing array fails at ToList.
            lstReturnColumns = value.ToList
        End Set
    End Property

    Public Property SQL As String
        Get
            Return sLookupSQL
        End Get
        Set(value As String)
            sLookupSQL = value
        End Set
    End Property

    Public Property AlternateSQL As String
        Get
            Return sLookupSQL2
        End Get
        Set(value As String)
            sLookupSQL2 = value
        End Set
    End Property

    Public Property ShowKeyboard As Boolean
        Get
            Return blnShowKeyboard
        End Get
        Set(value As Boolean)
            blnShowKeyboard = value
        End Set
    End Property

    Private Sub Cancel_Button_Click(sender As Object, e As EventArgs)
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()

    End Sub

    Private Sub tmrFillDataTable_Tick(sender As System.Object, e As System.EventArgs) Handles tmrFillDataTable.Tick

        Dim lngIndex As Integer
        Dim objAdsDataAdapter As AdsDataAdapter
        Dim objSqlDataAdapter As SqlDataAdapter

        Dim objAdsConnection As AdsConnection

        ' Turned off first so the load runs once; left on, the query would rerun on every
        ' interval.
        tmrFillDataTable.Enabled = False

        ' The Advantage path is taken only when the global PM type and the chosen view are both
        ' the same literal; anything else, including no view selected, uses SQL Server.
        If sgloPMType = "MEDISOFT" And cboViewBy.Text = "MEDISOFT" Then
            'Set up connection and command objects

            objAdsConnection = New AdsConnection("Data Source=" & EndingSlash(sgloPMPath) & "mwddf.add;User ID=user;Password=password;ServerType=" & sgloServerType & ";ReadOnly=True;TrimTrailingSpaces=True")

            Using objAdsCommand = New AdsCommand(Me.sLookupSQL2, objAdsConnection)

                Try
                    objAdsConnection.Open()
                    Using objAdsDataReader = objAdsCommand.ExecuteReader()
                        tblLookup = New DataTable
                        tblLookup.Load(objAdsDataReader)
                        Me.dvLookup = New DataView(tblLookup)
                        Me.bindSource.DataSource = Me.dvLookup
                        flxGrid.DataSource = Me.bindSource

                        objAdsDataReader.Close()
                        flxGrid.AutoResizeColumns()
                    End Using
                Catch ex As Exception
                    MsgBox(ex.Message)
                Finally
                    ' Closes the Advantage connection whether the read worked or threw.
                    objAdsConnection.Close()
                End Try

            End Using
        Else
            'SQL Server
            Using objSqlCommand = New SqlCommand(Me.sLookupSQL, cnLocal)

                Try
                    Using objSqlDataReader = objSqlCommand.ExecuteReader()
                        tblLookup = New DataTable
                        tblLookup.Load(objSqlDataReader)
                        Me.dvLookup = New DataView(tblLookup)
                        Me.bindSource.DataSource = Me.dvLookup
                        flxGrid.DataSource = Me.bindSource

                        objSqlDataReader.Close()
                        flxGrid.AutoResizeColumns()

                    End Using
                Catch ex As SqlException
                    MsgBox(ex.Message)

                End Try

            End Using
        End If

        ' Rebuilt from the loaded columns in table order; selecting index 0 raises
        ' SelectedIndexChanged, which sets the default search column.
        cboSortBy.Items.Clear()
        If tblLookup IsNot Nothing AndAlso tblLookup.Columns.Count > 0 Then
            For lngIndex = 0 To tblLookup.Columns.Count - 1
                cboSortBy.Items.Add(tblLookup.Columns.Item(lngIndex).ColumnName)
            Next
        End If

        'Set default SortBy item
        If cboSortBy.Items.Count > 0 Then
            cboSortBy.SelectedIndex = 0
        End If

    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        ' gloLookupResult is still the empty string set in Load, so callers see no selection.
        gloLookupFile = ""
        Me.Close()

    End Sub

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click

        ' With no rows the form closes with an empty result and without setting DialogResult to
        ' OK.
        If flxGrid.RowCount = 0 Then
            gloLookupResult = ""
            Me.Close()
        Else
            If gloLookupReturnColumn <> "" Then
                ' Several return columns are joined by ChrW(30); e.g. "ID"+ChrW(30)+"Name" on a
                ' row with ID 5 and Name Smith builds "5"+ChrW(30)+"Smith"+ChrW(30), then the
                ' trailing separator is cut.
                If gloLookupReturnColumn.Contains(ChrW(30)) = True Then
                    Dim strCol() As String
                    strCol = gloLookupReturnColumn.Split(ChrW(30))
                    Dim lngIndex As Integer
                    gloLookupResult = ""
                    For lngIndex = 0 To UBound(strCol)
                        gloLookupResult = gloLookupResult & flxGrid.CurrentRow.Cells(strCol(lngIndex)).Value & ChrW(30)
                    Next
                    If gloLookupResult.EndsWith(ChrW(30)) = True Then
                        gloLookupResult = gloLookupResult.Substring(0, gloLookupResult.Length - 1)
                    End If
                Else
                    gloLookupResult = flxGrid.CurrentRow.Cells(gloLookupReturnColumn).Value
                End If
            Else
                ' With no return column named, the first cell of the current row is returned.
                gloLookupResult = flxGrid.CurrentRow.Cells(0).Value
            End If

            ' Cleared so the next lookup does not inherit this caller's column choice.
            gloLookupReturnColumn = ""

            Me.DialogResult = System.Windows.Forms.DialogResult.OK
            Me.Close()
        End If

    End Sub

    Private Sub frmLookupDialog_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed

    End Sub

    Private Sub frmLookup_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown

        If e.KeyCode = Keys.Escape Then
            cmdCancel_Click(cmdCancel, New EventArgs)
        End If

    End Sub

    Private Sub frmLookup_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load


        ' Centers on the primary screen's working area; the division gives a Double, which is
        ' rounded when stored in Left and Top.
        Me.Left = (Screen.PrimaryScreen.WorkingArea.Width() - Me.Width()) / 2
        Me.Top = (Screen.PrimaryScreen.WorkingArea.Height() - Me.Height()) / 2

        'Clear the global 'gloLookupResult' at this point so we know if the
        'user failed to click OK or Cancel (e.g. uses [Alt]-[F4]).
        gloLookupResult = ""

        ' The view combo is shown only when a caller added view items.
        If lstView.Count > 0 Then
            Dim lngIndex As Integer
            For lngIndex = 0 To lstView.Count - 1
                cboViewBy.Items.Add(lstView(lngIndex))
            Next
            cboViewBy.Visible = True
        Else
            cboViewBy.Visible = False
        End If


        ' Rows are loaded by the timer tick after Load returns, not inside Load itself.
        tmrFillDataTable.Enabled = True

    End Sub

    Private Sub txtSearchFor_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSearchFor.TextChanged

        If txtSearchFor.Text <> "" Then
            'Search criteria is NOT an empty string
            If strSearchField <> "" Then
                ' Prefix match on the text form of the column; e.g. field Name and text O'B give
                ' Convert([Name], 'System.String') Like 'O''B%', with the quote doubled.
                Me.bindSource.Filter = "Convert([" & strSearchField & "], 'System.String') Like '" & txtSearchFor.Text.Replace("'", "''") & "%'"
                flxGrid.Refresh()
            End If
        Else
            'Search criteria is an empty string
            Me.bindSource.Filter = Nothing
        End If

    End Sub

    Private Sub flxGrid_Click(sender As Object, e As EventArgs) Handles flxGrid.Click

        ' A single click on the grid confirms the current row at once.
        cmdOK_Click(cmdOK, New EventArgs)

    End Sub

    Private Sub flxGrid_KeyPress(sender As Object, e As KeyPressEventArgs) Handles flxGrid.KeyPress

        ' Only ASCII letters, digits and Backspace change the search text; other keys leave it as
        ' it is.
        If e.KeyChar >= "A" And e.KeyChar <= "Z" Then
            txtSearchFor.Text = txtSearchFor.Text & e.KeyChar
        ElseIf e.KeyChar >= "0" And e.KeyChar <= "9" Then
            txtSearchFor.Text = txtSearchFor.Text & e.KeyChar
        ElseIf e.KeyChar >= "a" And e.KeyChar <= "z" Then
            txtSearchFor.Text = txtSearchFor.Text & e.KeyChar
        ElseIf e.KeyChar = ControlChars.Back Then
            'Backspace key pressed
            If Len(txtSearchFor.Text) > 0 Then
                txtSearchFor.Text = txtSearchFor.Text.Substring(0, Len(txtSearchFor.Text) - 1)
            End If
        End If

        ' Re-applies the filter after every key press, even when the key left the text unchanged.
        txtSearchFor_TextChanged(txtSearchFor, New EventArgs)

    End Sub

    Private Sub cboSortBy_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboSortBy.SelectedIndexChanged

        If cboSortBy.SelectedIndex > -1 Then
            ' Reads the grid column at the combo's index; this matches because both lists come
            ' from tblLookup's column order.
            strSearchField = flxGrid.Columns(cboSortBy.SelectedIndex).HeaderText
            ' Clearing the text removes any filter through the TextChanged handler, so a new
            ' column starts unfiltered.
            txtSearchFor.Text = ""
        End If

    End Sub
End Class
