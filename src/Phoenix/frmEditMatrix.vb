' A dialog that edits one row of a caller-named matrix table, or creates a new one, where each row
' places an EDI element by segment index, element and subelement and sets its length, requirement,
' type and format rules. The caller calls InitializeValues before showing the form. Load then
' reads the EDI_HEADER column names and either fills the editor from the row with the given UID or
' prepares a blank row for the connection, with a grid of template rows to copy from. The editor
' and grid panels are swapped by moving them off screen and resizing the form. OK checks the
' type/format pair, then runs an UPDATE or an INSERT depending on whether lblUID holds a UID.
Imports System.Data.SqlClient

Public Class frmEditMatrix

#Region "Variables"
    ''' <summary>
    ''' Joined straight into every SQL statement's text, so it must name a table that has all the
    ''' columns read and written below.
    ''' </summary>
    Dim sTableName As String = ""
    ''' <summary>
    ''' Filled once in Load from EDI_HEADER. It is both the item source for cboFormat when the type
    ''' is C and the set that cmdOK checks the format against.
    ''' </summary>
    Dim lstConnectionFieldNames As ArrayList
    Dim iCxID As Integer
    ''' <summary>
    ''' A value of -1 means create mode. Any other value is the UID of the row to edit.
    ''' </summary>
    Dim iMatrixUID As Integer
#End Region


#Region "Public Readable Functions"
    ''' <summary>
    ''' Must be called before the form loads, because Load reads these three fields. Leaving iUID at
    ''' its default selects create mode.
    ''' </summary>
    Public Sub InitializeValues(ByVal sTable As String, ByVal iEDIConnection As Integer, Optional ByVal iUID As Integer = -1)
        sTableName = sTable
        iCxID = iEDIConnection
        iMatrixUID = iUID
    End Sub
#End Region

    ''' <summary>
    ''' F2 acts as OK and Escape as Cancel, using the same handlers as the buttons.
    ''' </summary>
    Private Sub frmEditMatrix_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F2 Then
            cmdOK_Click(sender, e)
        ElseIf e.KeyCode = Keys.Escape Then
            cmdCancel_Click(sender, e)
        End If
    End Sub

    Private Sub frmEditMatrix_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        ' ClearFields does not touch cboREQ or lblUID, so those keep their current values in
        ' create mode.
        ClearFields()
        lstConnectionFieldNames = New ArrayList

        ' The column list has to be loaded before the record. Setting cboType to "C" below fires
        ' cboType_TextChanged, which copies this list into cboFormat. If this query fails, the
        ' list stays empty and no type-C row can pass the check in cmdOK.
        Using sqlConnectionTable As New SqlCommand("select column_name from information_schema.columns where table_name = 'EDI_HEADER' order by column_name", cnLocal)
            Try
                Using drConnection As SqlDataReader = sqlConnectionTable.ExecuteReader
                    While drConnection.Read()
                        lstConnectionFieldNames.Add(drConnection.Item(0).ToString)
                    End While
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Using

        If iMatrixUID > -1 Then

            'get the data for the editing
            Using sqlMatrix As New SqlCommand("SELECT * FROM " & sTableName & " WHERE UID=@UID", cnLocal)
                sqlMatrix.Parameters.AddWithValue("@UID", iMatrixUID)

                Try
                    Using drRecord As SqlDataReader = sqlMatrix.ExecuteReader
                        ' If no row has this UID, the fields keep their cleared values.
                        If drRecord.HasRows Then
                            drRecord.Read()
                            txtElementID.Text = drRecord.Item("ELEMENT_ID").ToString
                            txtName.Text = drRecord.Item("NAME").ToString
                            ' Strings are converted implicitly to Decimal. A value outside the
                            ' control's Minimum/Maximum throws, which the Catch reports, and the
                            ' Return then skips the button and panel layout at the end of Load.
                            udSegindex.Value = drRecord.Item("SEGINDEX").ToString
                            ' The value read from ICxUID is written back as EDI_UID when the row
                            ' is saved.
                            txtConnectionUID.Text = drRecord.Item("ICxUID")
                            udElement.Value = drRecord.Item("ELEMENT").ToString
                            udSubelement.Value = drRecord.Item("SUBELEMENT").ToString
                            udMin.Value = drRecord.Item("MIN").ToString
                            udMax.Value = drRecord.Item("SIZE").ToString
                            cboREQ.Text = drRecord.Item("REQ").ToString
                            cboType.Text = drRecord.Item("TYPE").ToString
                            cboFormat.Text = drRecord.Item("FORMAT").ToString
                            txtLoop.Text = drRecord.Item("LOOP").ToString
                            ' Putting the UID in lblUID is what makes cmdOK issue an UPDATE rather
                            ' than an INSERT.
                            lblUID.Text = drRecord.Item("UID").ToString
                        End If
                    End Using
                Catch ex As Exception
                    MsgBox(ex.Message)
                    Return
                End Try
            End Using
            ' Copying from a template is offered only for new rows.
            cmdSelect.Visible = False
        Else
            ' A new row is tied to the connection passed to InitializeValues, and the empty lblUID
            ' makes cmdOK insert.
            txtConnectionUID.Text = iCxID
            lblUID.Text = ""
            cmdSelect.Visible = True

            loadMatrixSelections()
        End If

        ' Pushing pnlMatrix to -1333 hides it. Width 405 fits only the editor panel, the reverse
        ' of cmdSelect_Click.
        pnlMatrix.Left = -1333
        pnlMain.Left = 2
        Me.Width = 405
    End Sub

    ''' <summary>
    ''' Template rows are the ones with EDI_UID null or -1, ordered by segment index, element and
    ''' subelement. A new DataGridViewRow is created after each add because the grid keeps the
    ''' instance it is given.
    ''' </summary>
    Private Sub loadMatrixSelections()
        flxMx.Rows.Clear()
        Dim row As DataGridViewRow

        Using sqlMatrix As New SqlCommand("SELECT * FROM " & sTableName & " WHERE (EDI_UID IS NULL OR EDI_UID=-1) ORDER BY SEGINDEX, ELEMENT, SUBELEMENT", cnLocal)
            Try
                Using reader As SqlDataReader = sqlMatrix.ExecuteReader
                    row = New DataGridViewRow
                    While reader.Read
                        ' CreateCells builds one cell per grid column, so the col*.Index values
                        ' address the matching cells.
                        row.CreateCells(flxMx)
                        row.Cells(colElement.Index).Value = reader.Item("ELEMENT").ToString
                        row.Cells(colElementID.Index).Value = reader.Item("ELEMENT_ID").ToString
                        row.Cells(colFormat.Index).Value = reader.Item("FORMAT").ToString
                        row.Cells(colLoop.Index).Value = reader.Item("LOOP").ToString
                        row.Cells(colMax.Index).Value = reader.Item("SIZE").ToString
                        row.Cells(colMin.Index).Value = reader.Item("MIN").ToString
                        row.Cells(colName.Index).Value = reader.Item("NAME").ToString
                        row.Cells(colReq.Index).Value = reader.Item("REQ").ToString
                        row.Cells(colSegindex.Index).Value = reader.Item("SEGINDEX").ToString
                        row.Cells(colSubElement.Index).Value = reader.Item("SUBELEMENT").ToString
                        row.Cells(colType.Index).Value = reader.Item("TYPE").ToString
                        flxMx.Rows.AddRange(row)

                        row = New DataGridViewRow

                    End While
                End Using

            Catch ex As Exception
                MsgBox(ex.Message)
                Return
            End Try
        End Using
    End Sub

    Private Sub ClearFields()
        txtElementID.Text = ""
        txtName.Text = ""
        udSegindex.Value = 0
        txtConnectionUID.Text = ""
        udElement.Value = 0
        udSubelement.Value = 0
        udMin.Value = 0
        udMax.Value = 0
        cboType.Text = ""
        lblType.Text = ""
        cboFormat.Text = ""
        txtLoop.Text = ""
        lblReq.Text = ""

    End Sub

    ''' <summary>
    ''' The format text is saved before the items are cleared and restored afterwards, so a loaded
    ''' or typed format survives a type change. For example, switching from C to D8 keeps "NAME" in
    ''' the box, but the dropdown becomes empty. Only type C refills the dropdown.
    ''' </summary>
    Private Sub cboType_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboType.TextChanged
        Dim sTempText As String
        sTempText = cboFormat.Text
        cboFormat.Items.Clear()

        Select Case cboType.Text
            Case "P"
                lblType.Text = "Filled by the Program"
            Case "F"
                lblType.Text = "Fixed (Hardcoded)"
            Case "D8"
                lblType.Text = "Date (YYYYMMDD)"
            Case "D6"
                lblType.Text = "Date (YYMMDD)"
            Case "C"
                lblType.Text = "Connection Table Field"
                FillFormatComboboxOptions()
            Case Else
                lblType.Text = ""

        End Select

        cboFormat.Text = sTempText
    End Sub

    Private Sub FillFormatComboboxOptions()
        cboFormat.Items.AddRange(lstConnectionFieldNames.ToArray)
    End Sub

    ''' <summary>
    ''' ArrayList.Contains compares strings with Equals, which is case-sensitive, so "name" is
    ''' rejected when the column is "NAME". This check runs only for type C, and other types accept
    ''' any format text.
    ''' </summary>
    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        If cboType.Text = "C" Then
            If cboFormat.Text = "" Or Not lstConnectionFieldNames.Contains(cboFormat.Text) Then
                MsgBox("If you define this field as filled in from the connection screen (Type = C) then you must select a valid field from the 'Format' dropdown list")
                Return
            End If
        End If

        Dim sSQLStatement As String

        ' The mode is chosen from lblUID, not from iMatrixUID, so the UID shown on screen decides
        ' which row is updated.
        If lblUID.Text <> "" Then
            sSQLStatement = "UPDATE " & sTableName & " SET EDI_UID=@EDI_UID, SEGINDEX=@SEGINDEX, ELEMENT=@ELEMENT, SUBELEMENT=@SUBELEMENT, ELEMENT_ID=@ELEMENTID, NAME=@NAME, MIN=@MIN, SIZE=@SIZE, REQ=@REQ, TYPE=@TYPE, FORMAT=@FORMAT, LOOP=@LOOP WHERE UID=@UID"
        Else
            sSQLStatement = "INSERT INTO " & sTableName & " ([EDI_UID],[SEGINDEX],[ELEMENT],[SUBELEMENT],[ELEMENT_ID],[NAME],[MIN],[SIZE],[REQ],[TYPE],[FORMAT],[LOOP]) " & _
                            " VALUES (@EDI_UID,@SEGINDEX,@ELEMENT,@SUBELEMENT,@ELEMENTID,@NAME,@MIN,@SIZE,@REQ,@TYPE,@FORMAT,@LOOP)"
        End If


        Using sqlCommand As New SqlCommand(sSQLStatement, cnLocal)
            sqlCommand.Parameters.AddWithValue("@ELEMENTID", txtElementID.Text)
            sqlCommand.Parameters.AddWithValue("@NAME", txtName.Text)
            sqlCommand.Parameters.AddWithValue("@SEGINDEX", udSegindex.Value)
            ' Passed as text. AddWithValue makes it a string parameter that the server must
            ' convert to the EDI_UID column type.
            sqlCommand.Parameters.AddWithValue("@EDI_UID", txtConnectionUID.Text)
            sqlCommand.Parameters.AddWithValue("@ELEMENT", udElement.Value)
            sqlCommand.Parameters.AddWithValue("@SUBELEMENT", udSubelement.Value)
            sqlCommand.Parameters.AddWithValue("@MIN", udMin.Value)
            sqlCommand.Parameters.AddWithValue("@SIZE", udMax.Value)
            sqlCommand.Parameters.AddWithValue("@TYPE", cboType.Text)
            sqlCommand.Parameters.AddWithValue("@REQ", cboREQ.Text)
            sqlCommand.Parameters.AddWithValue("@FORMAT", cboFormat.Text)
            sqlCommand.Parameters.AddWithValue("@LOOP", txtLoop.Text)

            ' Only the UPDATE has a WHERE UID placeholder, so @UID is added only in that case.
            If lblUID.Text <> "" Then
                sqlCommand.Parameters.AddWithValue("@UID", lblUID.Text)
            End If

            Try
                ' On failure the message is shown and the form stays open with its values, so the
                ' user can correct them and retry.
                sqlCommand.ExecuteNonQuery()
            Catch ex As Exception
                MsgBox(ex.Message)
                Return
            End Try
        End Using
        ' Setting OK tells a ShowDialog caller that a row was written. Cancel sets Cancel instead.
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()

    End Sub

    ''' <summary>
    ''' Shows the meaning of the REQ code. Unknown codes leave the label blank.
    ''' </summary>
    Private Sub cboREQ_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboREQ.SelectedIndexChanged
        Select Case cboREQ.Text
            Case "R"
                lblReq.Text = "Required"
            Case "O"
                lblReq.Text = "Optional"
            Case "N"
                lblReq.Text = "Never Send"
            Case Else
                lblReq.Text = ""
        End Select
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Widens the form to 800 so the template grid fits, and hides the editor panel.
    ''' </summary>
    Private Sub cmdSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSelect.Click
        pnlMain.Left = -1333
        pnlMatrix.Left = 2
        Me.Width = 800
    End Sub

    ''' <summary>
    ''' Copies a template row into the editor but leaves lblUID and txtConnectionUID alone, so
    ''' saving still inserts a new row under the current connection. A header double-click has
    ''' RowIndex -1 and is ignored.
    ''' </summary>
    Private Sub flxMx_CellDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles flxMx.CellDoubleClick
        If flxMx.SelectedRows.Count > 0 Then
            If e.RowIndex > -1 Then
                With flxMx
                    txtElementID.Text = Convert.ToString(.Rows.Item(e.RowIndex).Cells.Item(colElementID.Index).Value)
                    txtName.Text = Convert.ToString(.Rows.Item(e.RowIndex).Cells.Item(colName.Index).Value)
                    ' The cell value is assigned without Convert.ToString. A value that cannot
                    ' become a Decimal within the control's range throws here, and nothing catches
                    ' it.
                    udSegindex.Value = .Rows.Item(e.RowIndex).Cells.Item(colSegindex.Index).Value
                    udElement.Value = Convert.ToString(.Rows.Item(e.RowIndex).Cells.Item(colElement.Index).Value)
                    udSubelement.Value = Convert.ToString(.Rows.Item(e.RowIndex).Cells.Item(colSubElement.Index).Value)
                    udMin.Value = Convert.ToString(.Rows.Item(e.RowIndex).Cells.Item(colMin.Index).Value)
                    udMax.Value = Convert.ToString(.Rows.Item(e.RowIndex).Cells.Item(colMax.Index).Value)
                    cboREQ.Text = Convert.ToString(.Rows.Item(e.RowIndex).Cells.Item(colReq.Index).Value)
                    ' Setting the type fires cboType_TextChanged, which rebuilds the format list
                    ' before the format text is set on the next line.
                    cboType.Text = Convert.ToString(.Rows.Item(e.RowIndex).Cells.Item(colType.Index).Value)
                    cboFormat.Text = Convert.ToString(.Rows.Item(e.RowIndex).Cells.Item(colFormat.Index).Value)
                    txtLoop.Text = Convert.ToString(.Rows.Item(e.RowIndex).Cells.Item(colLoop.Index).Value)
                End With

                ' Returns to the editor layout used by Load.
                pnlMatrix.Left = -1333
                pnlMain.Left = 2
                Me.Width = 405

            End If
        End If
    End Sub


End Class
