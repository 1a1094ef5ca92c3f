' Fills the ERA auto-post form's lookups, payment-detail grid, post history, reports and user
' settings on load, then sets the check-details tab and grid appearance. A resize handler keeps
' the check labels near the right edge of the image panel.
Partial Public Class frmERAAutoPost
    Inherits System.Windows.Forms.Form

    Private Sub frmAutoPost_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        LoadERAFiles()

        LoadTransactionCodes()
        LoadReasonCodes()
        LoadUsers()

        LoadEmptyPaymentDetails()

        LoadCategoryLookups("", -1, -1)

        LoadPostHistory()

        LoadPostReports()

        LoadUserSettings()

        TabbedControlGroupAutoPost.SelectedTabPage = lcgTabCheckDetails
        ' The grid is initialized first so the view's row paint appearance can be copied on the
        ' next line.
        gridPaymentDetails.ForceInitialize()
        ' Selected rows are painted exactly like ordinary rows.
        viewPaymentDetails.Appearance.SelectedRow.Assign(viewPaymentDetails.PaintAppearance.Row)
        repoMatchBillLink.Appearance.ForeColor = Color.White
        repoMatchBillLink.AppearanceFocused.ForeColor = Color.White


        LoadPatientLookup()

        ' The first header button of the check-details group starts unchecked.
        lcgCheckDetails.CustomHeaderButtons(0).Properties.Checked = False

        ' Eleven status choices are added in this fixed order.
        cboNewStatus.Items.Add("Ready")
        cboNewStatus.Items.Add("Rebill")
        cboNewStatus.Items.Add("Accepted")
        cboNewStatus.Items.Add("Hold")
        cboNewStatus.Items.Add("Rejected")
        cboNewStatus.Items.Add("Denied")
        cboNewStatus.Items.Add("Invalid")
        cboNewStatus.Items.Add("Ack-CH")
        cboNewStatus.Items.Add("Ack-Pyr")
        cboNewStatus.Items.Add("Sent")
        cboNewStatus.Items.Add("Paid")


    End Sub

    Private Sub pnlCheckImage_SizeChanged(sender As Object, e As EventArgs) Handles pnlCheckImage.SizeChanged
        With pnlCheckImage
            ' Labels move only when the width exceeds 805. At width 900, the first four labels go
            ' to 654 and the "Is" labels to 777.
            If .Width - 246 > 559 Then
                lblCheckNumber.Left = .Width - 246
                lblCheckDate.Left = .Width - 246
                lblCheckAmount.Left = .Width - 246
                lblPostAmount.Left = .Width - 246

                lblCheckAmountIs.Left = .Width - 123
                lblPostAmountIs.Left = .Width - 123
                lblCheckDateIs.Left = .Width - 123
                lblCheckNumberIs.Left = .Width - 123

            End If
        End With
    End Sub

End Class
