' Shows the rows of a caller-supplied SQL query in a searchable grid and hands back values from
' the chosen row. The caller passes the query, the return column spec and optional title and
' search text to InitializeValues. Those fields must be set before the form loads, since the timer
' tick reads them. The tick runs the query on cnLocal and binds the result to the grid. Clicking a
' cell, clicking a row, OK or Enter writes GetReturnValue into gloLookupResult and sets
' DialogResult to OK. Cancel and Escape set it to Cancel.
Imports System.Linq
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo
Imports System.Data.SqlClient

Public Class frmLookup2
    Dim sLookupSQL As String = ""
    Dim sLookupReturn As String = ""
    Dim sLookupTitle As String = ""
    Dim sSearchTerm As String = ""

    Private Sub frmLookup2_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The query runs in the timer's Tick handler rather than here in Load.
        tmrGo.Enabled = True
    End Sub

    ''' <summary>
    ''' Only stores values; nothing runs until the timer ticks.
    ''' </summary>
    Public Sub InitializeValues(sSQL As String, ByRef fCF As Form, sReturn As String, Optional sTitle As String = "", Optional sSearch As String = "")
        sLookupSQL = sSQL
        sLookupReturn = sReturn
        sLookupTitle = sTitle
        sSearchTerm = sSearch
    End Sub

    Private Sub tmrGo_Tick(sender As Object, e As EventArgs) Handles tmrGo.Tick
        If sLookupTitle <> "" Then Me.Text = sLookupTitle

        Dim tblLookup As New DataTable

        ' Disabled before querying so the lookup runs once per load.
        tmrGo.Enabled = False

        Using cmd As New SqlCommand(sLookupSQL, cnLocal)
            Try
                Using rdr = cmd.ExecuteReader()
                    tblLookup.Load(rdr)
                End Using
            Catch ex As Exception
                ' On a query error the message is shown and the grid stays unbound.
                MsgBox(ex.Message)
                Exit Sub
            End Try

        End Using

        ' Clearing the source first makes the grid rebind to the new table's columns.
        gridControlLookup.DataSource = Nothing
        gridControlLookup.DataSource = tblLookup
        gridViewLookup.BestFitColumns()
        gridViewLookup.ShowFindPanel()
        gridViewLookup.ShowFindPanel()
        ' Pre-fills the find panel so rows are filtered by the caller's search term.
        gridViewLookup.FindFilterText = sSearchTerm

    End Sub

    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click
        gloLookupResult = ""
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub cmdOK_Click(sender As Object, e As EventArgs) Handles cmdOK.Click
        gloLookupResult = GetReturnValue()
        ' Setting DialogResult on a modal form closes it, so no Close call is needed.
        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub gridViewLookup_Click(sender As Object, e As EventArgs) Handles gridViewLookup.Click
        ' Click also fires on headers and empty space; the hit test accepts only clicks on a data
        ' cell.
        Dim hi As GridHitInfo = gridViewLookup.CalcHitInfo(gridControlLookup.PointToClient(Control.MousePosition))
        If Not hi.InRowCell Then Exit Sub
        gloLookupResult = GetReturnValue()
        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub gridViewLookup_RowClick(sender As Object, e As RowClickEventArgs) Handles gridViewLookup.RowClick
        gloLookupResult = GetReturnValue()
        Me.DialogResult = DialogResult.OK
    End Sub

    Private Function GetReturnValue()
        Dim sAns As String = ""

        ' A double quote separates several field names, e.g. Code"Name. Values of the fields that
        ' exist as columns are joined with a quote, giving A1"Widget. Empty or unknown names are
        ' skipped, and bFirst keeps the result from starting with a quote.
        If sLookupReturn.Contains(Chr(34)) Then
            Dim sReturnArr() As String

            sReturnArr = sLookupReturn.Split(Chr(34))
            Dim bFirst As Boolean = True

            For i = 0 To UBound(sReturnArr)
                If bFirst Then
                    If sReturnArr(i) <> "" Then
                        If gridViewLookup.Columns.ColumnByFieldName(sReturnArr(i)) IsNot Nothing Then
                            sAns = Convert.ToString(gridViewLookup.GetFocusedRowCellValue(sReturnArr(i)))
                            bFirst = False
                        End If
                    End If
                Else
                    If sReturnArr(i) <> "" Then
                        If gridViewLookup.Columns.ColumnByFieldName(sReturnArr(i)) IsNot Nothing Then
                            sAns = sAns & Chr(34) & gridViewLookup.GetFocusedRowCellValue(sReturnArr(i))
                        End If
                    End If
                End If
            Next
        Else

            If sLookupReturn <> "" And gridViewLookup.Columns.ColumnByFieldName(sLookupReturn) IsNot Nothing Then
                sAns = Convert.ToString(gridViewLookup.GetFocusedRowCellValue(sLookupReturn))
            End If
        End If
        Return sAns
    End Function

    Private Sub frmLookup2_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.DialogResult = DialogResult.Cancel
            Me.Close()
        ElseIf e.KeyCode = Keys.Enter Then
            gloLookupResult = GetReturnValue()
            Me.DialogResult = DialogResult.OK
        End If
    End Sub
End Class
