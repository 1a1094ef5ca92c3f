' A Windows form that loads provider (NPI) records from a delimited text file into the NPI_DATA
' table through the cnLocal connection, which must already be open when an insert runs. The browse
' button puts a file path into txtCSVFile, and the import button passes that path to ImportNPIs.
' ImportNPIs parses each row, skips the first row and rows whose field 24 is too short, and
' inserts the rest one at a time while lblLineNumber shows progress. OldImportMethod reads the
' same file layout by splitting raw lines, but only after the user agrees to empty the table.
Imports System.IO
Imports Microsoft.VisualBasic
Public Class frmNPILoader
    ''' <summary>
    ''' Only the path is copied here; nothing is read until Import is pressed.
    ''' </summary>
    Private Sub cmdBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBrowse.Click
        With cdlOpen
            .DefaultExt = ".csv"
            ' The filter string holds pairs of label and pattern, so this offers three choices:
            ' csv, txt and all files.
            .Filter = "*.csv|*.csv|*.txt|*.txt|*.*|*.*"
            .FilterIndex = 0
            .ShowDialog()
            ' The chosen path lands in txtCSVFile, which both import routines read and check for
            ' existence.
            txtCSVFile.Text = .FileName
        End With
    End Sub
    Private Sub cmdImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdImport.Click
        ImportNPIs()
    End Sub
    ''' <summary>
    ''' Inserts happen as each row is read, without a transaction, so rows written before a stop
    ''' stay in the table.
    ''' </summary>
    Private Sub ImportNPIs()
        ' An empty path and a path that does not exist are both reported and end the routine
        ' before any database work.
        If txtCSVFile.Text = "" Then
            MsgBox("Please specify a file to import")
            Exit Sub
        ElseIf File.Exists(txtCSVFile.Text) = False Then
            MsgBox("The specified file could not be found")
            Exit Sub
        End If

        Dim sSQL As String
        ' One parameterised INSERT text is built once and reused for every row; each row gets its
        ' own command object.
        sSQL = "INSERT INTO [NPI_DATA].dbo.[NPI_DATA] ([NPI],[ENTITY_TYPE],[Company],[Provider_Last],[Provider_First],[Provider_Middle],[Provider_Prefix],[Provider_Suffix],[Provider_Credential],[Provider_Address1],[Provider_Address2],[Provider_City],[Provider_State],[Provider_Zip],[Provider_Country],[Provider_Telephone],[Provider_Fax],[Provider_Taxonomy])"
        sSQL = sSQL & "  VALUES (@NPI,@ENTITY_TYPE,@Company,@Provider_Last,@Provider_First,@Provider_Middle,@Provider_Prefix,@Provider_Suffix,@Provider_Credential,@Provider_Address1,@Provider_Address2,@Provider_City,@Provider_State,@Provider_Zip,@Provider_Country,"
        sSQL = sSQL & "@Provider_Telephone,@Provider_Fax,@Provider_Taxonomy)"

        Dim SqlInsert As String = sSQL
        Dim RowSplit() As String

        ' Copy the NPI rows from the CSV file to the database. 
        Dim blnHeader As Boolean = True
        ' The Using block closes the file on every exit path, including the early Exit Sub after a
        ' failed insert.
        Using MyFile As New FileIO.TextFieldParser(txtCSVFile.Text)
            With MyFile
                .TextFieldType = FileIO.FieldType.Delimited
                .SetDelimiters(",")
                ' With quoted fields enabled, a comma inside quotes stays part of its field, so
                ' the fixed indexes below keep pointing at the same columns.
                .HasFieldsEnclosedInQuotes = True
                While Not .EndOfData
                    Try

                        ' ReadFields returns one row's fields with the quotes removed, split on
                        ' the delimiter set above.
                        RowSplit = .ReadFields

                        ' Field 24, the zip, acts as a row filter: a value such as "12345" (5
                        ' characters) passes, while "1234" or an empty value skips the row.
                        If RowSplit(24).Length > 4 Then
                            ' The first row read is the header, and is skipped.
                            If Not blnHeader Then
                                'Now insert the value
                                Using cmdIns As New SqlClient.SqlCommand(SqlInsert, cnLocal)
                                    ' File fields map by position: 0 to 1, then 4 to 10, 20 to 27,
                                    ' and 47 for the taxonomy.
                                    cmdIns.Parameters.AddWithValue("@NPI", RowSplit(0))
                                    cmdIns.Parameters.AddWithValue("@ENTITY_TYPE", RowSplit(1))
                                    cmdIns.Parameters.AddWithValue("@PROVIDER_TAX_ID", RowSplit(3))
                                    cmdIns.Parameters.AddWithValue("@Company", RowSplit(4))
                                    cmdIns.Parameters.AddWithValue("@Provider_Last", RowSplit(5))
                                    cmdIns.Parameters.AddWithValue("@Provider_First", RowSplit(6))
                                    cmdIns.Parameters.AddWithValue("@Provider_Middle", RowSplit(7))
                                    cmdIns.Parameters.AddWithValue("@Provider_Prefix", RowSplit(8))
                                    cmdIns.Parameters.AddWithValue("@Provider_Suffix", RowSplit(9))
                                    cmdIns.Parameters.AddWithValue("@Provider_Credential", RowSplit(10))
                                    cmdIns.Parameters.AddWithValue("@Provider_Address1", RowSplit(20))
                                    cmdIns.Parameters.AddWithValue("@Provider_Address2", RowSplit(21))
                                    cmdIns.Parameters.AddWithValue("@Provider_City", RowSplit(22))
                                    cmdIns.Parameters.AddWithValue("@Provider_State", RowSplit(23))
                                    cmdIns.Parameters.AddWithValue("@Provider_Zip", RowSplit(24))
                                    cmdIns.Parameters.AddWithValue("@Provider_Country", RowSplit(25))
                                    cmdIns.Parameters.AddWithValue("@Provider_Telephone", RowSplit(26))
                                    cmdIns.Parameters.AddWithValue("@Provider_Fax", RowSplit(27))
                                    cmdIns.Parameters.AddWithValue("@Provider_Taxonomy", RowSplit(47))
                                    Try
                                        cmdIns.ExecuteNonQuery()
                                        ' The label shows the parser's line position, and Refresh
                                        ' repaints it at once because the loop runs on the UI
                                        ' thread.
                                        lblLineNumber.Text = "Line: " & MyFile.LineNumber
                                        lblLineNumber.Refresh()
                                    Catch ex As Exception
                                        ' A failed insert is reported and ends the import.
                                        MsgBox(ex.Message)
                                        ' Any insert error shows its message and stops the whole
                                        ' import; rows already inserted are kept.
                                        Exit Sub
                                    End Try
                                End Using
                            End If
                        End If

                    Catch ex As FileIO.MalformedLineException
                        ' A row the parser cannot split is reported, and the loop carries on with
                        ' the next row.
                        MsgBox("Line " & ex.Message & "is not valid and will be skipped.")
                    End Try
                    ' The header flag is cleared after the first pass whatever happened to that
                    ' row, so only the first row read is treated as the header.
                    blnHeader = False
                End While
            End With
        End Using
    End Sub
    ''' <summary>
    ''' The table is cleared before the new file is read, so a later failure leaves the table partly
    ''' filled or empty.
    ''' </summary>
    Private Sub OldImportMethod()
        ' li counts every physical line, skipped ones included, so it both finds the header and
        ' drives the progress label.
        Dim li As Long = 0

        If txtCSVFile.Text = "" Then
            MsgBox("Please specify a file to import")
            Exit Sub
        ElseIf File.Exists(txtCSVFile.Text) = False Then
            MsgBox("The specified file could not be found")
            Exit Sub
        End If

        'Check the user actually wants to re-import the master NPI list
        If MsgBox("Are you sure you want to re-import the entire NPI registry table? This will delete the contents of the table that is already there.", MsgBoxStyle.YesNoCancel Or MsgBoxStyle.DefaultButton3, "Are you sure?") <> MsgBoxResult.Yes Then
            Exit Sub
        Else
            ' TRUNCATE removes all rows at once; if it fails, the message is shown and nothing is
            ' imported.
            Using sqlCmd As New SqlClient.SqlCommand("TRUNCATE TABLE [NPI_DATA].dbo.NPI_DATA", cnLocal)
                Try
                    sqlCmd.ExecuteNonQuery()
                Catch ex As Exception
                    MsgBox(ex.Message)
                    Exit Sub
                End Try
            End Using

            'Now read in the new file
            Dim SqlInsert As String = "INSERT INTO [NPI_DATA].dbo.[NPI_DATA] ([NPI],[ENTITY_TYPE],[Company],[Provider_Last],[Provider_First],[Provider_Middle],[Provider_Prefix],[Provider_Suffix],[Provider_Credential],[Provider_Address1],[Provider_Address2],[Provider_City],[Provider_State],[Provider_Zip],[Provider_Country],[Provider_Telephone],[Provider_Fax],[Provider_Taxonomy])"
            SqlInsert += "  VALUES (@NPI,@ENTITY_TYPE,@Company,@Provider_Last,@Provider_First,@Provider_Middle,@Provider_Prefix,@Provider_Suffix,@Provider_Credential,@Provider_Address1,@Provider_Address2,@Provider_City,@Provider_State,@Provider_Zip,@Provider_Country,@Provider_Telephone,@Provider_Fax,@Provider_Taxonomy)"

            Dim arrLine() As String

            Dim oFileInfo As New IO.FileInfo(txtCSVFile.Text)
            Dim oSRead As StreamReader = oFileInfo.OpenText

            Try
                Do While oSRead.EndOfStream = False
                    li = li + 1
                    'Pull the rows of data
                    arrLine = (oSRead.ReadLine).Replace("""", "").Split(",") 'Remove the quotes

                    'At this point we have an array of values which we can assign to parameters to save to the database
                    If Not arrLine(24).Length <= 4 Then

                        If li > 1 Then
                            'Now insert the value
                            Using cmdIns As New SqlClient.SqlCommand(SqlInsert, cnLocal)

                                cmdIns.Parameters.AddWithValue("@NPI", arrLine(0))
                                cmdIns.Parameters.AddWithValue("@ENTITY_TYPE", arrLine(1))
                                cmdIns.Parameters.AddWithValue("@PROVIDER_TAX_ID", arrLine(3))
                                cmdIns.Parameters.AddWithValue("@Company", arrLine(4))
                                cmdIns.Parameters.AddWithValue("@Provider_Last", arrLine(5))
                                cmdIns.Parameters.AddWithValue("@Provider_First", arrLine(6))
                                cmdIns.Parameters.AddWithValue("@Provider_Middle", arrLine(7))
                                cmdIns.Parameters.AddWithValue("@Provider_Prefix", arrLine(8))
                                cmdIns.Parameters.AddWithValue("@Provider_Suffix", arrLine(9))
                                cmdIns.Parameters.AddWithValue("@Provider_Credential", arrLine(10))
                                cmdIns.Parameters.AddWithValue("@Provider_Address1", arrLine(20))
                                cmdIns.Parameters.AddWithValue("@Provider_Address2", arrLine(21))
                                cmdIns.Parameters.AddWithValue("@Provider_City", arrLine(22))
                                cmdIns.Parameters.AddWithValue("@Provider_State", arrLine(23))
                                cmdIns.Parameters.AddWithValue("@Provider_Zip", arrLine(24))
                                cmdIns.Parameters.AddWithValue("@Provider_Country", arrLine(25))
                                cmdIns.Parameters.AddWithValue("@Provider_Telephone", arrLine(26))
                                cmdIns.Parameters.AddWithValue("@Provider_Fax", arrLine(27))
                                cmdIns.Parameters.AddWithValue("@Provider_Taxonomy", arrLine(47))
                                ' A failed insert is caught here with no message, and the loop
                                ' moves on to the next line.
                                Try
                                    cmdIns.ExecuteNonQuery()
                                    lblLineNumber.Text = "Line: " & li
                                    lblLineNumber.Refresh()
                                Catch ex As Exception

                                End Try
                            End Using
                        End If
                    End If
                Loop
            Finally
                ' The Finally block disposes the reader whether the loop ends normally or an
                ' exception leaves it.
                If oSRead IsNot Nothing Then
                    oSRead.Dispose()
                End If
            End Try


        End If

    End Sub

End Class
