' Handles the insurance form's plan grid and lookup events: a header button deletes the selected
' plan, and changes to any default report or transmission picker re-enable Save as blnCanSave
' allows.
Partial Public Class frmInsurance
    Inherits System.Windows.Forms.Form

    Private Sub lcgPlans_CustomButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.Docking2010.BaseButtonEventArgs) Handles lcgPlans.CustomButtonClick
        If e.Button Is lcgPlans.CustomHeaderButtons(0) And flxPlans.SelectedRows.Count > 0 Then
            ' Only Yes deletes; the default third button is Cancel, so pressing Enter leaves the
            ' plan untouched.
            If MsgBox("Are you sure you wish to delete the plan: " & flxPlans.SelectedRows(0).Cells(colPlanName.Index).Value & "?", MsgBoxStyle.YesNoCancel + MsgBoxStyle.DefaultButton3, "Confirm delete") = MsgBoxResult.Yes Then
                ' A row with a numeric UID is deleted from INSURANCE_PLANS; any other row is only
                ' removed from the grid.
                If IsNumeric(flxPlans.SelectedRows(0).Cells(colPlanUID.Index).Value) Then
                    Using ocmd As New SqlClient.SqlCommand("DELETE FROM INSURANCE_PLANS WHERE UID=@UID", cnLocal)
                        ocmd.Parameters.AddWithValue("@UID", flxPlans.SelectedRows(0).Cells(colPlanUID.Index).Value)
                        Try
                            ocmd.ExecuteNonQuery()
                        Catch ex As Exception
                            ' A failed delete shows its message, and FillPlans still runs
                            ' afterwards.
                            MsgBox(ex.Message)
                        End Try
                    End Using
                    FillPlans()
                Else
                    flxPlans.Rows.RemoveAt(flxPlans.SelectedRows(0).Index)
                End If
            End If
        End If
    End Sub

    Private Sub lupInsCat1_HideUIDColumns(sender As Object, e As EventArgs)

    End Sub

    Private Sub sluDefaultReports_EditValueChanged(sender As Object, e As EventArgs) Handles sluDefaultReport1.EditValueChanged, sluDefaultReport2.EditValueChanged, sluDefaultReport3.EditValueChanged
        ' Save is enabled only when blnCanSave is true, so a change never overrides it.
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub sluXmits_EditValueChanged(sender As Object, e As EventArgs) Handles sluXmit1.EditValueChanged, sluXmit2.EditValueChanged, sluXmit3.EditValueChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    ''' <summary>
    ''' Runs before each of the three category lookups opens its popup; with no body and e.Cancel
    ''' untouched, the popup opens as usual.
    ''' </summary>
    Private Sub lupInsCat1_HideUIDColumns(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles lupInsCat1.QueryPopUp, lupInsCat2.QueryPopUp, lupInsCat3.QueryPopUp

    End Sub
End Class
