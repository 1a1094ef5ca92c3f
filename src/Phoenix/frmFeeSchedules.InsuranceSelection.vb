' Assigns or removes the current fee schedule for an insurance company when its select checkbox in
' the insurance grid is clicked. Each click writes the INSURANCE row first and updates the grid
' row only if that write succeeds, so the grid reflects the database.
Imports System.CodeDom
Imports System.Data.SqlClient
Partial Public Class frmFeeSchedules
    Inherits System.Windows.Forms.Form

#Region "Module Level Variables/Constants"
    ''' <summary>
    ''' Members take default values from zero, so UID is 0 and POS is 12.
    ''' </summary>
    Private Enum FEEDETAILS
        UID
        TCUID
        TRANSACTION_CODE
        CPT
        M1
        M2
        M3
        M4
        REVENUE_CODE
        CHARGE
        EXPECTED
        COPAY
        POS
    End Enum
#End Region

#Region "Events"

    Private Sub flxInsurances_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles flxInsurances.CellContentClick

        ' RowIndex is -1 for the header row, which is ignored.
        If e.ColumnIndex = colInsSelect.Index And e.RowIndex > -1 Then 'Select an Insurance Company
            ' An iCodeUID of -1 means the schedule has no saved key yet to store on the insurance
            ' row.
            If iCodeUID = -1 Then
                MsgBox("Please save this fee schedule before assigning it to insurance companies!")
                Exit Sub
            End If

            ' A checked row is deselected by writing back the fee schedule ID it had before.
            If flxInsurances.Rows(e.RowIndex).Cells(colInsSelect.Index).Value = True Then 'Deselect
                Using command As New SqlCommand("UPDATE INSURANCE SET FEE_SCHEDULE=@FEESCHEDULE WHERE UID=@UID", cnLocal)
                    command.Parameters.AddWithValue("@FEESCHEDULE", flxInsurances.Rows(e.RowIndex).Cells(colInsOriginalFeeScheduleID.Index).Value)
                    command.Parameters.AddWithValue("@UID", flxInsurances.Rows(e.RowIndex).Cells(colInsUID.Index).Value)
                    Try
                        command.ExecuteNonQuery()
                    Catch ex As Exception
                        MsgBox(ex.Message)
                        ' Leaving here keeps the checkbox and fee schedule text unchanged after a
                        ' failed update.
                        Exit Sub
                    End Try
                End Using

                flxInsurances.Rows(e.RowIndex).Cells(colInsFeeSchedule.Index).Value = flxInsurances.Rows(e.RowIndex).Cells(colInsOriginalFeeSchedule.Index).Value
                flxInsurances.Rows(e.RowIndex).Cells(colInsSelect.Index).Value = False

            Else 'Select this insurance company
                Using command As New SqlCommand("UPDATE INSURANCE SET FEE_SCHEDULE=@FEESCHEDULE WHERE UID=@UID", cnLocal)
                    ' Selecting stores this schedule's key, while the grid shows its code from
                    ' txtQCode.
                    command.Parameters.AddWithValue("@FEESCHEDULE", iCodeUID)
                    command.Parameters.AddWithValue("@UID", flxInsurances.Rows(e.RowIndex).Cells(colInsUID.Index).Value)
                    Try
                        command.ExecuteNonQuery()
                    Catch ex As Exception
                        MsgBox(ex.Message)
                        Exit Sub
                    End Try
                End Using

                flxInsurances.Rows(e.RowIndex).Cells(colInsFeeSchedule.Index).Value = txtQCode.Text
                flxInsurances.Rows(e.RowIndex).Cells(colInsSelect.Index).Value = True
            End If
        End If

    End Sub

#End Region

#Region "Functions/Subs"

#End Region
End Class
