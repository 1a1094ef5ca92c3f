' Lets the user pick a billing for the selected patient, narrowed to the chosen case when there is
' one, and loads it into the form; the query goes out through gloLookupSQL and the pick comes back
' through gloLookupResult.
Partial Public Class frmBilling
    Inherits System.Windows.Forms.Form

    Private Sub LookupBilling()
        ' A value of -1 means no patient is chosen, so no search runs.
        If Not IsNumeric(lupPatient.EditValue) Or lupPatient.EditValue = -1 Then
            MsgBox("Please select a patient before searching for billing numbers", vbOKOnly, "That's way too many billings to search")
            Exit Sub
        End If
        ' A chosen case wins over the patient filter.
        If IsNumeric(lupCase.EditValue) AndAlso lupCase.EditValue > -1 Then
            gloLookupSQL = "SELECT [BILLING],[CREATED],[DATE_OF_SERVICE],[CHARGES],[PATIENT_PAYMENTS],[PRIMARY_PAYMENTS],[SECONDARY_PAYMENTS],[TERTIARY_PAYMENTS],[ADJUSTMENTS],[BALANCE] FROM [BILLING_HEADER] WHERE CASEID = " &
                lupCase.EditValue & " ORDER BY CREATED DESC"
        Else
            gloLookupSQL = "SELECT [BILLING],[CREATED],[DATE_OF_SERVICE],[CHARGES],[PATIENT_PAYMENTS],[PRIMARY_PAYMENTS],[SECONDARY_PAYMENTS],[TERTIARY_PAYMENTS],[ADJUSTMENTS],[BALANCE] FROM [BILLING_HEADER] WHERE PTID = " &
                lupPatient.EditValue & " ORDER BY CREATED DESC"
        End If
        ' Cancel loads nothing.
        If frmLookupBySQL.ShowDialog = Windows.Forms.DialogResult.Cancel Then

        Else
            ' An empty result means nothing was picked.
            If gloLookupResult <> "" Then
                LoadBill(CInt(gloLookupResult))
            End If
        End If
    End Sub

End Class
