' Changes the letter case of one nvarchar column in one table over cnLocal. Load lists user tables
' whose names start with PK, plus any object named REFERRAL or REFPRVS, and records each object's
' id in itblIds at the same index as its combo entry. Choosing a table then lists that table's
' nvarchar columns, leaving out QCODE. The change button either rewrites values row by row through
' a data adapter (capitalize each word) or runs a single UPDATE with LOWER or UPPER. The column
' lookup depends on cboTables and itblIds being filled in the same order.
Imports System.Data.SqlClient

Public Class frmChangeCase

    ''' <summary>
    ''' Parallel to cboTables.Items, so itblIds(k) holds the id for the table at combo index k. The
    ''' array always has one slot more than the number of tables, and that last slot stays 0.
    ''' </summary>
    Private itblIds() As Long

    Private Sub frmChangeCase_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim cmd As New SqlClient.SqlCommand("Select * from sysobjects where xtype='U' and name like 'PK%' or name='REFERRAL' OR NAME = 'REFPRVS' ORDER BY NAME", cnLocal)
        Dim dr As SqlClient.SqlDataReader

        Try
            cboTables.Items.Clear()
            ' Resetting to a single slot makes UBound start at 0, so the first id is written to
            ' index 0.
            ReDim itblIds(0)
            dr = cmd.ExecuteReader()
            While dr.Read()
                cboTables.Items.Add(dr.Item("Name").ToString)
                ' Each id is written to the last slot before the array grows by one. With three
                ' tables, indices 0 to 2 hold ids and UBound ends at 3.
                itblIds(UBound(itblIds)) = dr.Item("id")
                ReDim Preserve itblIds(UBound(itblIds) + 1)
            End While
            dr.Close()

        Catch ex As Exception
            MsgBox(ex.Message)
            Exit Sub
        End Try

    End Sub

    Private Sub cboTables_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboTables.SelectedIndexChanged

        If (cboTables.SelectedIndex > -1) Then

            cboFields.Items.Clear()

            ' xtype 231 is nvarchar in syscolumns, so only Unicode variable-length text columns
            ' are offered.
            Using cmd As New SqlClient.SqlCommand("select * from syscolumns where ID=@tblID and xtype=231 and name<>'QCODE'", cnLocal)

                ' SelectedIndex can be used directly because the table names and their ids were
                ' added in the same order.
                cmd.Parameters.AddWithValue("@tblID", itblIds(cboTables.SelectedIndex))

                Try
                    Using dr As SqlClient.SqlDataReader = cmd.ExecuteReader()
                        While dr.Read()
                            cboFields.Items.Add(dr.Item("name").ToString)
                        End While
                        dr.Close()
                    End Using

                Catch ex As Exception
                    MsgBox(ex.Message)
                    Exit Sub
                End Try

            End Using

        End If


    End Sub

    ''' <summary>
    ''' Wraps an identifier in brackets and doubles any closing bracket, so "a]b" becomes "[a]]b]".
    ''' This keeps the name as a single identifier inside the built SQL.
    ''' </summary>
    Private Function QuoteName(ByVal sName As String) As String
        Return "[" & Replace(sName, "]", "]]") & "]"
    End Function

    Private Sub cmdChangeCase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdChangeCase.Click

        If (cboTables.SelectedIndex > -1 And cboFields.SelectedIndex > -1) Then

            Dim sCmd As String

            ' If no option is checked, nothing runs and no message is shown.
            If optCapFirst.Checked = True Then
                '*** Use a dataadapter since this is a pain to do any other way.

                Dim dt As New DataTable
                Dim i As Long, ii As Integer, n As Boolean

                Dim da As New SqlDataAdapter("Select * from " & QuoteName(cboTables.Text), cnLocal)
                da.MissingSchemaAction = MissingSchemaAction.AddWithKey
                da.Fill(dt)
                ' The first column replaces whatever key the schema reported. The command builder
                ' needs a key to build UpdateCommand, and the generated UPDATE locates rows by
                ' this key. For that reason, the first column must uniquely identify each row.
                dt.PrimaryKey = New DataColumn() {dt.Columns(0)}

                Dim b As SqlClient.SqlCommandBuilder
                b = New SqlCommandBuilder(da)
                da.UpdateCommand = b.GetUpdateCommand

                For i = 0 To dt.Rows.Count - 1
                    If dt.Rows(i).IsNull(cboFields.Text) Then Continue For
                    Dim sIn As String = dt.Rows(i).Item(cboFields.Text).ToString, sOut As String = ""
                    ' Only a space starts a new word: "mcDONALD o'neil-smith" becomes "Mcdonald
                    ' O'neil-smith". A NULL is left as it is.
                    n = True
                    For ii = 0 To sIn.Length - 1
                        If sIn.Substring(ii, 1) = " " Then
                            n = True
                            sOut += " "
                        ElseIf n = True Then
                            sOut += sIn.Substring(ii, 1).ToUpper
                            n = False
                        Else
                            sOut += sIn.Substring(ii, 1).ToLower
                        End If
                    Next
                    ' Only values that actually change are assigned, so unchanged rows stay
                    ' Unmodified and Update sends no statement for them.
                    If sOut <> sIn Then dt.Rows(i).Item(cboFields.Text) = sOut
                    ' Update runs after every row, so each change is written as soon as that row
                    ' is processed rather than in one batch at the end.
                    da.Update(dt)
                Next

                MsgBox("The data has been changed to capitalize the first character of each word, and make each other character lowercase")

                Exit Sub

            ElseIf optLower.Checked = True Then
                ' This changes every row in a single statement, with no filter. LOWER of NULL is
                ' NULL, so NULL values stay NULL.
                sCmd = "UPDATE " & QuoteName(cboTables.Text) & " SET " & QuoteName(cboFields.Text) & "=LOWER(" & QuoteName(cboFields.Text) & ")"

                Using cmd As New System.Data.SqlClient.SqlCommand(sCmd, cnLocal)
                    Try
                        cmd.ExecuteNonQuery()
                    Catch ex As Exception
                        MsgBox(ex.Message)
                        Exit Sub
                    End Try
                End Using

                MsgBox("The data has been changed to set all characters to lowercase")
            ElseIf optUpper.Checked = True Then
                ' Like the LOWER branch, this updates every row, and NULL values stay NULL.
                sCmd = "UPDATE " & QuoteName(cboTables.Text) & " SET " & QuoteName(cboFields.Text) & "=UPPER(" & QuoteName(cboFields.Text) & ")"

                Using cmd As New System.Data.SqlClient.SqlCommand(sCmd, cnLocal)
                    Try
                        cmd.ExecuteNonQuery()
                    Catch ex As Exception
                        MsgBox(ex.Message)
                        Exit Sub
                    End Try
                End Using

                MsgBox("The data has been changed to set all characters to uppercase")
            End If


        End If

    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub
End Class
