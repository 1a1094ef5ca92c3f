' Lets the user map the columns of a CSV file to the columns of a database table. InitializeValues
' must run before the form loads, because Load uses the stored file and table names. Load fills
' the combo box with the table's column names and fills a parallel list with each column's type
' and length. It then previews the CSV rows in the grid, with every header blank. Picking a grid
' column and then a field writes that field into the column's header, and OK turns the headers
' into the mapping string in gloLookupResult.
Imports Microsoft.VisualBasic.FileIO
Imports System.Data.SqlClient

Public Class frmCSVFieldMapper

    Dim sFileName As String
    Dim sTableName As String
    ''' <summary>
    ''' Holds "DATA_TYPE|CHARACTER_MAXIMUM_LENGTH" entries in the same order as the cboFieldNames
    ''' items, so a combo index also indexes this list.
    ''' </summary>
    Dim lstFieldInformation As List(Of String)
    ''' <summary>
    ''' Set while the selection handler moves the combo programmatically, so the combo handler does
    ''' not rewrite column headers during that move.
    ''' </summary>
    Dim blnLoading As Boolean = False

    Public Sub InitializeValues(ByVal sFile As String, ByVal sTable As String)
        sFileName = sFile
        sTableName = sTable
    End Sub

    Private Sub frmCSVFieldMapper_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim aNewRow As String()
        Dim lLineBefore As Long
        Dim i As Integer
        Dim dgCol As DataGridViewTextBoxColumn
        Dim drwRow As DataGridViewRow


        cboFieldNames.Items.Clear()
        lstFieldInformation = New List(Of String)()

        Using cmToTest As New System.Data.SqlClient.SqlCommand("select * from INFORMATION_SCHEMA.COLUMNS where TABLE_NAME=@TableName", cnLocal)

            With cmToTest
                .Parameters.AddWithValue("@TableName", sTableName)
                Try
                    Using drTableInfo As SqlDataReader = .ExecuteReader
                        Do While drTableInfo.Read
                            ' UID and ID_SOURCE are never offered as mapping targets.
                            If drTableInfo.Item("COLUMN_NAME").ToString <> "UID" And drTableInfo.Item("COLUMN_NAME").ToString <> "ID_SOURCE" Then
                                cboFieldNames.Items.Add(drTableInfo.Item("COLUMN_NAME").ToString)
                                ' For types without a character length the DBNull converts to an
                                ' empty string, so the length part after "|" is empty.
                                lstFieldInformation.Add(drTableInfo.Item("DATA_TYPE").ToString() + "|" + drTableInfo.Item("CHARACTER_MAXIMUM_LENGTH").ToString())
                            End If
                        Loop
                    End Using
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            End With
        End Using

        Using csv As New TextFieldParser(sFileName)
            csv.TextFieldType = FieldType.Delimited
            csv.SetDelimiters(",")
            csv.HasFieldsEnclosedInQuotes = True
            Do While csv.EndOfData = False
                Try
                    lLineBefore = csv.LineNumber
                    aNewRow = csv.ReadFields

                    ' The column count is fixed by the first line read; later rows with more
                    ' fields are cut short by the Math.Min at 72.
                    If flxCSVFields.Columns.Count = 0 Then
                        ' Create Columns for our grid
                        For i = 0 To UBound(aNewRow)
                            dgCol = New DataGridViewTextBoxColumn()
                            dgCol.HeaderText = ""
                            dgCol.SortMode = DataGridViewColumnSortMode.Programmatic
                            flxCSVFields.Columns.Add(dgCol)
                        Next
                    End If

                    If csv.LineNumber > 2 Or (csv.LineNumber = -1 And lLineBefore > 1) Then
                        ' Check to see a new row needs to be created.
                        drwRow = New DataGridViewRow()
                        drwRow.CreateCells(flxCSVFields)

                        For i = 0 To Math.Min(UBound(aNewRow), drwRow.Cells.Count - 1)
                            drwRow.Cells(i).Value = aNewRow(i)
                        Next

                        flxCSVFields.Rows.AddRange(drwRow)

                    End If

                    If csv.LineNumber > 12 Then
                        Exit Do
                    End If
                Catch ex As Microsoft.VisualBasic.FileIO.MalformedLineException
                    ' The bad line is reported and the loop carries on with the next line.
                    MsgBox("Line " & ex.LineNumber & " is not valid and will be skipped.")
                End Try

            Loop
        End Using

    End Sub

    Private Sub flxCSVFields_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles flxCSVFields.SelectionChanged

        'Put a match in the combo box if we find one.

        If flxCSVFields.SelectedColumns.Count > 0 Then
            blnLoading = True
            If flxCSVFields.SelectedColumns.Item(0).HeaderText <> "" Then
                ' IndexOf gives -1 when the header is not a listed field, which clears the combo
                ' selection.
                cboFieldNames.SelectedIndex = cboFieldNames.Items.IndexOf(flxCSVFields.SelectedColumns.Item(0).HeaderText)
            Else
                cboFieldNames.SelectedIndex = -1
            End If
            blnLoading = False
        End If

    End Sub

    Private Sub cboFieldNames_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboFieldNames.SelectedIndexChanged

        Dim i As Integer
        Dim aTypeInfo As String()

        If blnLoading = False And flxCSVFields.SelectedColumns.Count > 0 Then
            If cboFieldNames.SelectedIndex = -1 Then
                flxCSVFields.SelectedColumns.Item(0).HeaderText = ""
            Else

                ' Scan through the table and find out if the column is a dupicate.
                For i = 0 To flxCSVFields.ColumnCount - 1
                    ' Blanking any other column with the same header keeps each table field mapped
                    ' to at most one CSV column.
                    If flxCSVFields.Columns.Item(i).HeaderText = cboFieldNames.Items(cboFieldNames.SelectedIndex).ToString And flxCSVFields.SelectedColumns.Item(0).Index <> i Then
                        flxCSVFields.Columns.Item(i).HeaderText = ""
                    End If
                Next

                flxCSVFields.SelectedColumns.Item(0).HeaderText = cboFieldNames.Text
            End If
        End If

        ' This sits outside the blnLoading check, so the type and length boxes also update when a
        ' grid selection moves the combo.
        If cboFieldNames.SelectedIndex > -1 Then
            aTypeInfo = lstFieldInformation(cboFieldNames.SelectedIndex).Split("|"c)
            txtDataType.Text = aTypeInfo(0)
            txtMaxLength.Text = aTypeInfo(1)
        End If


    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        ' Setting DialogResult on a modally shown form closes it.
        DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click

        ' Simply create our mapping from the table and return a string.

        Dim i As Integer
        gloLookupResult = ""

        For i = 0 To flxCSVFields.ColumnCount - 1
            If flxCSVFields.Columns.Item(i).HeaderText <> "" Then
                gloLookupResult &= i & "|" & flxCSVFields.Columns.Item(i).HeaderText & ","
            End If
        Next

        If gloLookupResult.Length > 0 Then
            gloLookupResult = gloLookupResult.Substring(0, gloLookupResult.Length - 1)
        End If

        DialogResult = Windows.Forms.DialogResult.OK

    End Sub

End Class
