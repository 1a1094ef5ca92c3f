Imports System.Data.SqlClient

''' <summary>
''' ICD-10 search of the diagnosis screen: the codes and descriptions in the practice's DIAGNOSIS
''' table that match a term.
''' </summary>
Public Class clsICD10Lookup

    ''' <summary>
    ''' Returns up to iMax rows (code, description) whose code or description contains sTerm.
    ''' </summary>
    Public Function SearchICD10(ByVal sTerm As String, ByVal iMax As Integer) As DataTable
        Dim tblResults As New DataTable
        Using cmd As New SqlCommand("SELECT TOP (@MAX) ICD_CODE, ISNULL(NULLIF(OFFICIAL_DESCRIPTION,''),DESCRIPTION) AS DESCRIPTION FROM DIAGNOSIS WHERE ICD_CODE LIKE @TERM OR DESCRIPTION LIKE @TERM OR OFFICIAL_DESCRIPTION LIKE @TERM ORDER BY ICD_CODE", cnLocal)
            cmd.Parameters.AddWithValue("@MAX", iMax)
            cmd.Parameters.AddWithValue("@TERM", "%" & sTerm & "%")
            Try
                Using reader As SqlDataReader = cmd.ExecuteReader()
                    tblResults.Load(reader)
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
                ' The caller renames the first two columns, so they exist even when the search fails.
                tblResults.Columns.Add("CODE") : tblResults.Columns.Add("DESCRIPTION")
            End Try
        End Using
        Return tblResults
    End Function

End Class
