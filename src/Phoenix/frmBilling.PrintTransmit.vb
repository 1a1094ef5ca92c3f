' Prints and transmits the open bill's claims, sizes the print and transmit drop-down popups to
' their buttons, and colors the claim status combo boxes. For each claim, the report or transmit
' format ID and its display name come from the Tag and caption of a popup button; the claim level
' is passed as 1, 2 or 3. Printing and transmitting both first prompt to save through SaveBill
' when the save button is enabled. The status values map to the same colors in the edit-value and
' item-drawing handlers.
Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.Utils

Partial Public Class frmBilling
    Inherits System.Windows.Forms.Form

#Region "Print methods and Actions"

    Private Sub PrintClaim(iClaimType As Integer, Optional ByVal iReportFormat As Integer = -1)
        Dim sReportTitle As String

        iReportFormat = -1
        sReportTitle = ""

        If cmdSave.Enabled Then
            ' OkCancel (1) plus AbortRetryIgnore (2) gives style 3, the Yes/No/Cancel button set,
            ' and DefaultButton3 makes Cancel the default. Choosing No saves nothing, so if the
            ' save button stays enabled the print step below does nothing.
            Select Case MsgBox("Would you like to save your changes before printing?", MsgBoxStyle.OkCancel + MsgBoxStyle.DefaultButton3 + MsgBoxStyle.AbortRetryIgnore, "Billing has unsaved changes")
                Case MsgBoxResult.Yes
                    If Not SaveBill() Then Return
                Case MsgBoxResult.Cancel
                    Return
            End Select
        End If

        ' Only 3 and 2 are tested by value, so any other claim type uses the primary button's
        ' format. The title drops the caption's level prefix, so "Secondary - Form A" becomes
        ' "Form A".
        Select Case iClaimType
            Case 3
                If IsNumeric(cmdPrintTertiary.Tag) Then
                    iReportFormat = cmdPrintTertiary.Tag
                    sReportTitle = cmdPrintTertiary.Text.Replace("Tertiary - ", "")
                End If
            Case 2
                If IsNumeric(cmdPrintSecondary.Tag) Then
                    iReportFormat = cmdPrintSecondary.Tag
                    sReportTitle = cmdPrintSecondary.Text.Replace("Secondary - ", "")
                End If
            Case Else
                If IsNumeric(cmdPrintPrimary.Tag) Then
                    iReportFormat = cmdPrintPrimary.Tag
                    sReportTitle = cmdPrintPrimary.Text.Replace("Primary - ", "")
                End If
        End Select

        ' A format of -1 means the chosen button's Tag was not numeric.
        If iReportFormat < 0 Then
            MsgBox("No Report Format has been selected. Please make sure you choose a report format before printing. You may need to set a default report in practice preferences.")
            Return
        End If

        ' The history entry is written before the print form opens, so it records the report title
        ' and ID that were requested.
        If IsNumeric(txtBilling.Text) And Not cmdSave.Enabled Then
            popupForPrintDropDown.HidePopup()
            WriteBillingHx(CInt(txtBilling.Text), iClaimType, "CLM_PRINTED_CE", "Claim Printed using " & sReportTitle, "Report ID:" & iReportFormat, "", "")
            ' The form receives the three insurance selections and this form, and is shown as a
            ' non-modal MDI child of frmMain2.
            Dim frmPrint As New frmPrintClaims(iReportFormat, txtBilling.Text, iClaimType, True, lupPrimaryInsurance.EditValue, lupSecondaryInsurance.EditValue, lupTertiaryInsurance.EditValue, Me)
            frmPrint.MdiParent = frmMain2
            frmPrint.Show()
        End If

    End Sub

    Private Sub cmdPrint_SizeChanged(sender As Object, e As EventArgs) Handles cmdPrint.SizeChanged
        ' The check skips near-zero widths so the popup is not shrunk to nothing while the button
        ' is being laid out.
        If cmdPrint.Width > 1 Then
            popupForPrintDropDown.Width = cmdPrint.Width
        End If
    End Sub

#End Region

#Region "Transmit methods and Actions"
    Private Sub cmdTransmit_SizeChanged(sender As Object, e As EventArgs) Handles cmdTransmit.SizeChanged
        If cmdTransmit.Width > 1 Then
            popupForTransmit.Width = cmdTransmit.Width
        End If
    End Sub

    ''' <summary>
    ''' Transmitting needs a saved bill; Cancel, or a failed SaveBill, stops here.
    ''' </summary>
    Private Sub cmdXMitPrimary_Click(sender As Object, e As EventArgs) Handles cmdXMitPrimary.Click
        Dim i As Integer
        Dim s As String

        If cmdSave.Enabled Then
            Select Case MsgBox("You must save your changes before transmitting this claim. Save now?", MsgBoxStyle.OkCancel + MsgBoxStyle.DefaultButton3 + MsgBoxStyle.AbortRetryIgnore, "Save Changes?")
                Case MsgBoxResult.Cancel
                    Return
                Case MsgBoxResult.Yes
                    If Not SaveBill() Then Return
            End Select
        End If


        ' The Tag holds the transmit format ID and must be numeric, and the bill number must be
        ' numeric, or nothing is sent; 1 is the primary claim level, matching PrintClaim.
        If IsNumeric(cmdXMitPrimary.Tag) And IsNumeric(txtBilling.Text) Then
            i = cmdXMitPrimary.Tag
            s = cmdXMitPrimary.Text.Replace("Primary - ", "")

            TransmitClaim(1, i, s)
        End If
    End Sub

    Private Sub cmdXMitStatementVisit_Click(sender As Object, e As EventArgs) Handles cmdXMitStatementVisit.Click
        ' The visit button passes "T" and the account button below passes "A", each with its Tag
        ' as the format.
        If IsNumeric(cmdXMitStatementVisit.Tag) Then TransmitStatement("T", cmdXMitStatementVisit.Tag)
    End Sub

    Private Sub cmdXMitStatementAccount_Click(sender As Object, e As EventArgs) Handles cmdXMitStatementAccount.Click
        If IsNumeric(cmdXMitStatementAccount.Tag) Then TransmitStatement("A", cmdXMitStatementAccount.Tag)
    End Sub

    Private Sub popupForPrintDropDown_SizeChanged(sender As Object, e As EventArgs) Handles popupForPrintDropDown.SizeChanged

        With popupForPrintDropDown
            ' Every button is kept 4 pixels narrower than the popup, so a 200-pixel popup gives
            ' 196-pixel buttons; the width check keeps the result positive.
            If .Width > 5 Then
                cmdPrintPrimary.Width = .Width - 4
                cmdPrintSecondary.Width = .Width - 4
                cmdPrintTertiary.Width = .Width - 4
                cmdPrintStatementVisit.Width = .Width - 4
                cmdPrintStatementAccount.Width = .Width - 4
            End If
        End With
    End Sub

    Private Sub popupForTransmit_SizeChanged(sender As Object, e As EventArgs) Handles popupForTransmit.SizeChanged

        With popupForTransmit
            ' Same 4-pixel inset as the print popup, applied to the transmit buttons.
            If .Width > 5 Then
                cmdXMitPrimary.Width = .Width - 4
                cmdXMitSecondary.Width = .Width - 4
                cmdXMitTertiary.Width = .Width - 4
                cmdXMitStatementVisit.Width = .Width - 4
                cmdXMitStatementAccount.Width = .Width - 4
            End If
        End With
    End Sub

#End Region


#Region "Status Colors"

    ''' <summary>
    ''' One handler serves all three status combo boxes, so the sender decides which editor is
    ''' recolored. A value not listed leaves the editor's current color unchanged.
    ''' </summary>
    Private Sub cboPrimaryStatus_EditValueChanged(sender As Object, e As EventArgs) Handles cboPrimaryStatus.EditValueChanged, cboSecondaryStatus.EditValueChanged, cboTertiaryStatus.EditValueChanged


        With CType(sender, ComboBoxEdit)

            ' These colors must match the ones in the DrawItem handler below, so that the closed
            ' editor and its list show a status the same way.
            If .EditValue = "Ready" Then

                .Properties.Appearance.BackColor = Color.CornflowerBlue
            ElseIf .EditValue = "Rebill" Then
                .Properties.Appearance.BackColor = Color.LightSkyBlue
            ElseIf .EditValue = "Accepted" Then
                .Properties.Appearance.BackColor = Color.LightGreen
            ElseIf .EditValue = "Hold" Then
                .Properties.Appearance.BackColor = Color.Orange
            ElseIf .EditValue = "Rejected" Then
                .Properties.Appearance.BackColor = Color.OrangeRed
            ElseIf .EditValue = "Denied" Then
                .Properties.Appearance.BackColor = Color.Red
            ElseIf .EditValue = "Invalid" Then
                .Properties.Appearance.BackColor = Color.LightPink
            ElseIf .EditValue = "Ack-CH" Then
                .Properties.Appearance.BackColor = Color.GreenYellow
            ElseIf .EditValue = "Ack-Pyr" Then
                .Properties.Appearance.BackColor = Color.SpringGreen
            ElseIf .EditValue = "Sent" Then
                .Properties.Appearance.BackColor = Color.RoyalBlue
            ElseIf .EditValue = "Paid" Then
                .Properties.Appearance.BackColor = Color.ForestGreen
            End If

        End With
    End Sub

    Private Sub cboPrimaryStatus_DrawItem(sender As Object, e As DevExpress.XtraEditors.ListBoxDrawItemEventArgs) Handles cboPrimaryStatus.DrawItem, cboSecondaryStatus.DrawItem, cboTertiaryStatus.DrawItem

        ' Unlisted items are painted white.
        Select Case e.Item.ToString()
            Case "Ready"
                e.Appearance.BackColor = Color.CornflowerBlue
            Case "Rebill"
                e.Appearance.BackColor = Color.LightSkyBlue
            Case "Accepted"
                e.Appearance.BackColor = Color.LightGreen
            Case "Hold"
                e.Appearance.BackColor = Color.Orange
            Case "Rejected"
                e.Appearance.BackColor = Color.OrangeRed
            Case "Denied"
                e.Appearance.BackColor = Color.Red
            Case "Invalid"
                e.Appearance.BackColor = Color.LightPink
            Case "Ack-CH"
                e.Appearance.BackColor = Color.GreenYellow
            Case "Ack-Pyr"
                e.Appearance.BackColor = Color.SpringGreen
            Case "Sent"
                e.Appearance.BackColor = Color.RoyalBlue
            Case "Paid"
                e.Appearance.BackColor = Color.ForestGreen
            Case Else
                e.Appearance.BackColor = Color.White
        End Select
        ' The background is painted here, and Handled stays False so the editor still does its own
        ' drawing of the item on top.
        e.Appearance.DrawBackground(e.Cache, e.Bounds)
        e.Handled = False

    End Sub

#End Region
End Class
