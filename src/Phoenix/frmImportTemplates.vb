' Imports a file of INSERT statements, one per line, into the local database through cnLocal.
' Import is enabled only once the chosen path names an existing file. For each line the table,
' first column and first value are parsed out and, unless the table is QUICKLIST, a SELECT checks
' whether a row already holds that value. On a match, frmImportMessagebox is consulted through
' gloLookupFile and gloLookupResult to delete the old row before running the line or to skip the
' line, and an ALWAYS answer is kept in intIgnore for the rest of the file. A line that does not
' start with INSERT INTO stops the import, and lines already run stay applied.
Imports System.Data.SqlClient
Imports System.IO

Public Class frmImportTemplates

    Private Sub cmdBrowse_Click(sender As System.Object, e As System.EventArgs) Handles cmdBrowse.Click

        Dim ret As DialogResult
        With cdlOpen
            ret = .ShowDialog
            ' Setting the text raises TextChanged, which decides whether Import becomes available.
            If Not ret = DialogResult.Cancel Then txtExportFile.Text = .FileName
        End With

    End Sub

    Private Sub txtExportFile_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtExportFile.TextChanged

        ' Runs on every edit as well as after browsing, so a typed path also enables Import only
        ' if the file exists.
        If txtExportFile.Text.Length > 0 AndAlso IO.File.Exists(txtExportFile.Text) = True Then
            cmdImport.Enabled = True
        Else
            cmdImport.Enabled = False
        End If

    End Sub

    Private Sub cmdCancel_Click(sender As System.Object, e As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

    Private Sub cmdImport_Click(sender As System.Object, e As System.EventArgs) Handles cmdImport.Click

        Dim strReader As String
        Dim strTable As String = ""
        Dim strTableR As String = ""
        Dim strField As String = ""
        Dim strFieldR As String = ""
        Dim strValue As String = ""
        ' -1 means ask on each duplicate, 0 means delete without asking, 1 means skip without
        ' asking; only an ALWAYS answer changes it.
        Dim intIgnore As Integer = -1
        Dim blnExists As Boolean

        prgBar.Visible = True
        lblCurrentRecord.Visible = True
        lblCurrentRecord.Text = "Opening File..."
        lblCurrentRecord.Refresh()

        Dim fi As New FileInfo(txtExportFile.Text)
        ' The bar's maximum is the file size in bytes, and each line adds its character count, so
        ' the bar approximately tracks how far through the file the import is.
        prgBar.Maximum = CInt(fi.Length)
        prgBar.Value = 0

        Using s As StreamReader = New StreamReader(txtExportFile.Text)
            While s.Peek >= 0
                strReader = s.ReadLine()
                ' Taken before a skip can clear strReader, so skipped lines still advance the bar.
                Dim intLen As Integer = strReader.Length

                If strReader.ToUpper.StartsWith("INSERT INTO") Then

                    ' For "INSERT INTO [Codes] ([Code], [Desc]) VALUES ('A1', 'x')" the first "]"
                    ' is at 18, so 18 characters from 12 give "[Codes] ([Code], [", which the next
                    ' steps cut at "(", trim and strip to "Codes".
                    strTable = strReader.Substring(12, strReader.IndexOf("]"))
                    strTable = strTable.Substring(0, strTable.IndexOf("("))
                    strTable = strTable.Trim
                    strTable = strTable.Replace("[", "")
                    strTable = strTable.Replace("]", "")
                    If strTable <> strTableR Then
                        lblCurrentRecord.Text = "Importing " & strTable
                        lblCurrentRecord.Refresh()
                        strTableR = strTable
                    End If

                    ' Only the first column serves as the lookup key; in the example the text up
                    ' to the first comma is "[Code]", giving strFieldR "Code".
                    strField = strReader.Substring(strReader.IndexOf("(") + 1)
                    strField = strField.Substring(0, strField.IndexOf(","))

                    strFieldR = strField.Replace("[", "")
                    strFieldR = strFieldR.Replace("]", "")
                    strFieldR = strFieldR.Trim

                    ' Leaves "'A1', 'x')" in the example, which ReadFirstValue turns into "A1".
                    strField = strReader.Substring(strReader.IndexOf(") VALUES ("))
                    strField = strField.Substring(strField.IndexOf("(") + 1)

                    strValue = ReadFirstValue(strField)

                    'a lookup field, we need to check if it exists already.
                    blnExists = False
                    ' QUICKLIST lines are never checked and go straight to the plain insert.
                    If strTable.ToUpper <> "QUICKLIST" Then
                        Using sqlCmd As New SqlCommand("SELECT 1 FROM [" & strTable & "] WHERE [" & strFieldR & "]=@value", cnLocal)
                            sqlCmd.Parameters.AddWithValue("@value", strValue)
                            Try
                                Using sqlRd As SqlDataReader = sqlCmd.ExecuteReader
                                    If sqlRd.HasRows Then blnExists = True
                                End Using
                            Catch exp As Exception
                                MsgBox(exp.Message)
                            End Try
                        End Using
                    End If

                    If blnExists = True Then
                        Select Case intIgnore
                            Case -1 'no choice, ask
                                ' Packed with "|" because the message box splits on that character
                                ' to name the table, field and value.
                                gloLookupFile = strTable & "|" & strFieldR & "|" & strValue
                                frmImportMessagebox.ShowDialog()
                                ' With intIgnore at -1 every duplicate reaches this dialog; CANCEL
                                ' or any unrecognised result ends the import at once.
                                Select Case gloLookupResult
                                    Case "OVERWRITEALWAYS"
                                        ' Later duplicates in this file are deleted without
                                        ' asking.
                                        intIgnore = 0
                                        Using sqlCmd As New SqlCommand("DELETE FROM [" & strTable & "] WHERE [" & strFieldR & "]=@value", cnLocal)
                                            sqlCmd.Parameters.AddWithValue("@value", strValue)
                                            Try
                                                sqlCmd.ExecuteNonQuery()
                                            Catch exp As Exception
                                                MsgBox(exp.Message)
                                            End Try
                                        End Using
                                    ' A one-time overwrite leaves intIgnore at -1, so the next
                                    ' duplicate asks again.
                                    Case "OVERWRITE"
                                        Using sqlCmd As New SqlCommand("DELETE FROM [" & strTable & "] WHERE [" & strFieldR & "]=@value", cnLocal)
                                            sqlCmd.Parameters.AddWithValue("@value", strValue)
                                            Try
                                                sqlCmd.ExecuteNonQuery()
                                            Catch exp As Exception
                                                MsgBox(exp.Message)
                                            End Try
                                        End Using
                                    Case "SKIPALWAYS"
                                        intIgnore = 1
                                        ' An empty strReader tells the execution step below not to
                                        ' run this line.
                                        strReader = ""
                                    Case "SKIP"
                                        strReader = ""
                                    Case "CANCEL"
                                        Return
                                    Case Else
                                        Return
                                End Select
                            Case 0 'overwrite
                                'delete existing record
                                Using sqlCmd As New SqlCommand("DELETE FROM [" & strTable & "] WHERE [" & strFieldR & "]=@value", cnLocal)
                                    sqlCmd.Parameters.AddWithValue("@value", strValue)
                                    Try
                                        sqlCmd.ExecuteNonQuery()
                                    Catch exp As Exception
                                        MsgBox(exp.Message)
                                    End Try
                                End Using
                            Case 1 'skip
                                strReader = ""
                        End Select
                        ' The original line runs unchanged after any delete; a delete that failed
                        ' with only a message still lets the insert be tried.
                        If strReader <> "" Then
                            Using sqlCmd As New SqlCommand(strReader, cnLocal)
                                Try
                                    sqlCmd.ExecuteNonQuery()
                                Catch exp As Exception
                                    MsgBox(exp.Message)
                                End Try
                            End Using
                        End If
                    Else
                        Using sqlCmd As New SqlCommand(strReader, cnLocal)
                            Try
                                sqlCmd.ExecuteNonQuery()
                            Catch exp As Exception
                                MsgBox(exp.Message)
                            End Try
                        End Using
                    End If

                Else
                    ' Any line other than an INSERT, including a blank one, ends the import here.
                    MsgBox("This does not appear to be a valid Therapy Reports Pro formatted export file. These files MUST be CREATED by Therapy Reports Pro. This import will be cancelled.")
                    prgBar.Visible = False
                    Return
                End If

                ' Keeps Value from passing Maximum, which a ProgressBar rejects with an exception.
                If Not prgBar.Value + intLen > prgBar.Maximum Then
                    prgBar.Value = prgBar.Value + intLen
                    prgBar.Refresh()
                End If

            End While
        End Using

        prgBar.Visible = False
        MsgBox("Import Complete")
        Me.Close()

    End Sub

    ''' <summary>
    ''' Returns the first SQL literal. Unquoted text is cut at the first comma and any quotes
    ''' dropped, so "5, 'x')" gives "5". Quoted text is read after the opening quote up to a lone
    ''' closing quote, with doubled quotes kept as one, so "'O''Neil', 1)" gives "O'Neil"; an
    ''' unterminated quote returns everything after it.
    ''' </summary>
    Private Function ReadFirstValue(strText As String) As String
        If Not strText.StartsWith("'") Then Return strText.Substring(0, strText.IndexOf(",")).Replace("'", "")
        Dim sb As New System.Text.StringBuilder
        Dim i As Integer = 1
        While i < strText.Length
            If strText(i) = "'"c Then
                If i + 1 < strText.Length AndAlso strText(i + 1) = "'"c Then
                    sb.Append("'"c)
                    i += 2
                    Continue While
                End If
                Exit While
            End If
            sb.Append(strText(i))
            i += 1
        End While
        Return sb.ToString
    End Function

End Class
