' Reloads the fee schedule grid with every fee detail record linked to the current transaction
' code. Each record is joined to its schedule header for the name and code, and to its date range.
' The method clears the grid, runs one parameterized query on cnLocal filtered by iCodeUID, and
' adds one grid row per record, ordered by schedule code and then by start date. Query errors are
' shown in a message box instead of being raised, so rows added before the failure stay in the
' grid.
Imports System.Data.SqlClient
Partial Public Class frmTransactionCodes
    Inherits System.Windows.Forms.Form



    Private Sub FillFeeSchedules()

        Dim oRow As DataGridViewRow
        Dim sDate As String

        ' Clearing first makes a repeat call replace the rows instead of appending duplicates.
        flxFeeSchedules.Rows.Clear()
        Using oComm As New SqlCommand("SELECT FEE_HEADER.QCODE, FEE_HEADER.NAME, FEE_DETAIL.*, FEE_DATES.START_DATE, FEE_DATES.END_DATE FROM FEE_DETAIL INNER JOIN FEE_HEADER ON FEE_DETAIL.FEE_UID = FEE_HEADER.UID INNER JOIN FEE_DATES ON FEE_DETAIL.DATE_UID = FEE_DATES.UID WHERE TC_UID=@TCUID ORDER BY FEE_HEADER.QCODE, FEE_DATES.START_DATE", cnLocal)
            oComm.Parameters.AddWithValue("@TCUID", iCodeUID)
            Try
                Using reader As SqlDataReader = oComm.ExecuteReader()
                    While reader.Read()
                        oRow = New DataGridViewRow
                        ' CreateCells gives the row one cell per grid column, so the column Index
                        ' lookups below reach the right cells.
                        oRow.CreateCells(flxFeeSchedules)
                        ' A null or non-numeric charge leaves the cell empty instead of failing.
                        If IsNumeric(reader!CHARGE) Then
                            oRow.Cells(Me.colCharge.Index).Value = reader!CHARGE
                        End If
                        oRow.Cells(Me.colCPT.Index).Value = reader!CPT.ToString
                        ' Either bound may be missing. A start date alone with no end reads
                        ' "<start> or After", and no bounds at all reads "No Restrictions".
                        If IsDate(reader!START_DATE) And IsDate(reader!END_DATE) Then
                            sDate = FormatDateTime(reader!START_DATE, DateFormat.ShortDate) + " - " + FormatDateTime(reader!END_DATE, DateFormat.ShortDate)
                        ElseIf IsDate(reader!START_DATE) Then
                            sDate = FormatDateTime(reader!START_DATE, DateFormat.ShortDate) + " or After"
                        ElseIf IsDate(reader!END_DATE) Then
                            sDate = "Before or on " + FormatDateTime(reader!END_DATE, DateFormat.ShortDate)
                        Else
                            sDate = "No Restrictions"
                        End If
                        oRow.Cells(Me.colDateRange.Index).Value = sDate
                        oRow.Cells(Me.colDateUID.Index).Value = reader!DATE_UID
                        If IsNumeric(reader!EXPECTED) Then
                            oRow.Cells(Me.colExpected.Index).Value = reader!EXPECTED
                        End If
                        If IsNumeric(reader!COPAY) Then
                            oRow.Cells(Me.colCopay.Index).Value = reader!COPAY
                        End If
                        ' Convert.ToString turns a null column into an empty string. The UID
                        ' columns keep their raw values.
                        oRow.Cells(colFeeSchedule.Index).Value = Convert.ToString(reader!NAME)
                        oRow.Cells(colFSUID.Index).Value = reader!FEE_UID
                        oRow.Cells(colM1.Index).Value = Convert.ToString(reader!M1)
                        oRow.Cells(colM2.Index).Value = Convert.ToString(reader!M2)
                        oRow.Cells(colM3.Index).Value = Convert.ToString(reader!M3)
                        oRow.Cells(colM4.Index).Value = Convert.ToString(reader!M4)
                        oRow.Cells(colPOS.Index).Value = Convert.ToString(reader!POS)
                        oRow.Cells(colRevenueCode.Index).Value = Convert.ToString(reader!REVENUE_CODE)
                        oRow.Cells(colUID.Index).Value = reader!UID
                        flxFeeSchedules.Rows.AddRange(oRow)
                    End While
                End Using
            Catch myException As Exception
                ' Error.  
                MsgBox(myException.Message)
            End Try
        End Using

    End Sub


End Class
