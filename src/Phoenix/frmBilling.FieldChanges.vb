' Reacts to edits on the billing form by turning the Save command on, keeps the claim-date grid
' and the detail editor consistent, and routes print and transmit menu picks to the right payer or
' statement. Most claim-level handlers share one pattern: they do nothing while blnLoading is set,
' then set cmdSave.Enabled to blnCanSave. Detail-editor handlers instead enable cmdDetailsOK, and
' that state is copied to a header button on lcgDetailMoreDetails. Split-button arrow clicks store
' a code in sLastDropDownButtonClicked, and the shared popup menus read that code when an item is
' picked, so the arrow click must come before the menu click. The Dx-code token editor records hit
' info on mouse down and starts a move drag from it on mouse move.
Imports System.ComponentModel
Imports DevExpress.XtraEditors.ViewInfo
Imports DevExpress.XtraRichEdit.Fields

Partial Public Class frmBilling
    Inherits System.Windows.Forms.Form

#Region " Private Variables "

#End Region

#Region " Flexgrid Events "
    ''' <summary>
    ''' Changing the co-pay reruns the line-item balances only when viewDetails holds more than one
    ''' row; with one row or none the recalculation is skipped and only the Save state changes. The
    ''' string argument names what triggered the recalculation.
    ''' </summary>
    Private Sub txtCoPay_EditValueChanged(sender As Object, e As EventArgs) Handles txtCoPay.EditValueChanged
        ' The blnLoading guard skips everything while the form is filling itself, so values set in
        ' code don't count as user edits.
        If Not blnLoading Then
            If viewDetails.RowCount > 1 Then CalculateLineItemBalances("CoPay")
            ' Save is set to blnCanSave rather than True, so an edit can never enable saving while
            ' blnCanSave is False.
            cmdSave.Enabled = blnCanSave
        End If
    End Sub
    ''' <summary>
    ''' One handler serves the insurance-type lookups for all three payer levels. The secondary
    ''' lookup is also handled by the method below, so a secondary change runs both handlers.
    ''' </summary>
    Private Sub lupPrimaryInsType_EditValueChanged(sender As Object, e As EventArgs) Handles lupPrimaryInsType.EditValueChanged, lupSecondaryInsType.EditValueChanged, lupTertiaryInsType.EditValueChanged
        If Not blnLoading Then
            cmdSave.Enabled = blnCanSave
        End If
    End Sub
    ''' <summary>
    ''' Shows the secondary MSP-reason layout item only when the secondary type is "MB", restoring
    ''' it to the right of lciSecondaryType; any other value moves it back into layout
    ''' customization. This part runs even while blnLoading is set, so the layout also follows
    ''' values loaded from a saved claim.
    ''' </summary>
    Private Sub lupSecondaryInsType_EditValueChanged(sender As Object, e As EventArgs) Handles lupSecondaryInsType.EditValueChanged
        If lupSecondaryInsType.EditValue = "MB" Then
            lciSecodaryMSPReason.RestoreFromCustomization(lciSecondaryType, DevExpress.XtraLayout.Utils.InsertType.Right)
        Else
            lciSecodaryMSPReason.HideToCustomization()
        End If
        If Not blnLoading Then
            cmdSave.Enabled = blnCanSave
        End If
    End Sub
    ''' <summary>
    ''' Like the other field handlers here, this one covers the primary, secondary and tertiary
    ''' controls through a single Handles list, so a control must be on that list for its edits to
    ''' affect Save.
    ''' </summary>
    Private Sub txtPrimaryID_EditValueChanged(sender As Object, e As EventArgs) Handles txtPrimaryID.EditValueChanged, txtSecondaryID.EditValueChanged, txtTertiaryID.EditValueChanged
        If Not blnLoading Then
            cmdSave.Enabled = blnCanSave
        End If
    End Sub
    Private Sub txtPrimaryGroupID_EditValueChanged(sender As Object, e As EventArgs) Handles txtPrimaryGroupID.EditValueChanged, txtSecondaryGroupID.EditValueChanged, txtTertiaryGroupID.EditValueChanged
        If Not blnLoading Then
            cmdSave.Enabled = blnCanSave
        End If
    End Sub
    Private Sub txtPrimaryGroupName_EditValueChanged(sender As Object, e As EventArgs) Handles txtPrimaryGroupName.EditValueChanged, txtSecondaryGroupName.EditValueChanged, txtTertiaryGroupName.EditValueChanged
        If Not blnLoading Then
            cmdSave.Enabled = blnCanSave
        End If
    End Sub
    Private Sub dtpPrimaryIssueDate_EditValueChanged(sender As Object, e As EventArgs) Handles dtpPrimaryIssueDate.EditValueChanged, dtpSecondaryIssueDate.EditValueChanged, dtpTertiaryIssueDate.EditValueChanged
        If Not blnLoading Then
            cmdSave.Enabled = blnCanSave
        End If
    End Sub
    Private Sub dtpPrimaryExpiration_EditValueChanged(sender As Object, e As EventArgs) Handles dtpPrimaryExpiration.EditValueChanged, dtpSecondaryExpiration.EditValueChanged, dtpTertiaryExpiration.EditValueChanged
        If Not blnLoading Then
            cmdSave.Enabled = blnCanSave
        End If
    End Sub
    ''' <summary>
    ''' A change to any of the three accept-assignment choices reruns the line-item balances under
    ''' the same more-than-one-row rule as the co-pay handler, then updates Save.
    ''' </summary>
    Private Sub cboPrimaryAcceptAssignment_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboPrimaryAcceptAssignment.SelectedIndexChanged, cboSecondaryAcceptAssignment.SelectedIndexChanged, cboTertiaryAcceptAssignment.SelectedIndexChanged
        If Not blnLoading Then
            If viewDetails.RowCount > 1 Then CalculateLineItemBalances("PRimary Assignment")
            cmdSave.Enabled = blnCanSave
        End If
    End Sub
    Private Sub txtPrimaryClaimNumber_EditValueChanged(sender As Object, e As EventArgs) Handles txtPrimaryClaimNumber.EditValueChanged, txtSecondaryClaimNumber.EditValueChanged, txtTertiaryClaimNumber.EditValueChanged
        If Not blnLoading Then
            cmdSave.Enabled = blnCanSave
        End If
    End Sub
    Private Sub txtPrimaryAuth_EditValueChanged(sender As Object, e As EventArgs) Handles txtPrimaryAuth.EditValueChanged, txtSecondaryAuth.EditValueChanged, txtTertiaryAuth.EditValueChanged
        If Not blnLoading Then
            cmdSave.Enabled = blnCanSave
        End If
    End Sub
    Private Sub txtPrimaryCCN_EditValueChanged(sender As Object, e As EventArgs) Handles txtPrimaryCCN.EditValueChanged, txtSecondaryCCN.EditValueChanged, txtTertiaryCCN.EditValueChanged
        If Not blnLoading Then
            cmdSave.Enabled = blnCanSave
        End If
    End Sub
    Private Sub cboPrimaryClaimFrequency_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboPrimaryClaimFrequency.SelectedIndexChanged, cboSecondaryClaimFrequency.SelectedIndexChanged, cboTertiaryClaimFrequency.SelectedIndexChanged
        If Not blnLoading Then
            cmdSave.Enabled = blnCanSave
        End If
    End Sub
    ''' <summary>
    ''' Handles edits in the claim-dates grid. For the date-type column it derives the qualifier and
    ''' decides whether an end date applies; an edit in any other column only counts as an edit.
    ''' Header events (row index -1) are ignored in both branches.
    ''' </summary>
    Private Sub flxClaimDates_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles flxClaimDates.CellValueChanged
        If e.ColumnIndex = colDateType.Index And e.RowIndex > -1 Then
            ' A type not found in lstDateTypes leaves the qualifier and end-date cells untouched,
            ' but it still enables Save below.
            If lstDateTypes.Contains(flxClaimDates.CurrentCell.Value) Then
                Dim iIndex As Integer = 0
                ' lstDateTypes and lstDateQualifers are parallel lists: the type's position
                ' selects the qualifier at the same position, so the two must keep the same order
                ' and length. For example, a type at index 2 writes the qualifier text found at
                ' index 2.
                iIndex = lstDateTypes.IndexOf(flxClaimDates.CurrentCell.Value)

                ' The qualifier's display text sets the end-date rule: text containing "(Range)"
                ' unlocks the To cell and paints it white, and any other text locks it and paints
                ' it gray.
                flxClaimDates.CurrentRow.Cells(colDateQualifiers.Index).Value = lstDateQualifers.Item(iIndex).ToString
                'Does Qualifier.display value reference a "Range"?
                If lstDateQualifers.Item(iIndex).ToString.Contains("(Range)") Then
                    'Allow edit of end date
                    flxClaimDates.CurrentRow.Cells(colDateTo.Index).ReadOnly = False
                    flxClaimDates.CurrentRow.Cells(colDateTo.Index).Style.BackColor = Color.White
                Else
                    ' Locking the To cell also stops flxClaimDates_CellClick from opening the
                    ' calendar for it, because that handler checks ReadOnly before showing
                    ' frmCalendar.
                    flxClaimDates.CurrentRow.Cells(colDateTo.Index).ReadOnly = True
                    flxClaimDates.CurrentRow.Cells(colDateTo.Index).Style.BackColor = Color.Gray
                End If
            End If

            If Not blnLoading Then
                cmdSave.Enabled = blnCanSave
            End If
        ElseIf e.RowIndex > -1 And Not blnLoading Then
            If Not blnLoading Then
                cmdSave.Enabled = blnCanSave
            End If
        End If
    End Sub
    Private Sub cboBenefitsAssignmentIndicator_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboBenefitsAssignmentIndicator.SelectedIndexChanged
        If Not blnLoading Then
            cmdSave.Enabled = blnCanSave
        End If
    End Sub
    Private Sub cboReleaseOfInformationAuthorized_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboReleaseOfInformationAuthorized.SelectedIndexChanged
        If Not blnLoading Then
            cmdSave.Enabled = blnCanSave
        End If
    End Sub
    Private Sub cboEPSDT_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboEPSDT.SelectedIndexChanged
        If Not blnLoading Then
            cmdSave.Enabled = blnCanSave
        End If
    End Sub
    Private Sub chkFamilyPlanning_CheckedChanged(sender As Object, e As EventArgs) Handles chkFamilyPlanning.CheckedChanged
        If Not blnLoading Then
            cmdSave.Enabled = blnCanSave
        End If
    End Sub
    Private Sub cboEmploymentStatus_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboEmploymentStatus.SelectedIndexChanged
        If Not blnLoading Then
            cmdSave.Enabled = blnCanSave
        End If
    End Sub
    Private Sub cboStudentStatus_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboStudentStatus.SelectedIndexChanged
        If Not blnLoading Then
            cmdSave.Enabled = blnCanSave
        End If
    End Sub
    Private Sub cboAccidentType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboAccidentType.SelectedIndexChanged
        If Not blnLoading Then
            cmdSave.Enabled = blnCanSave
        End If
    End Sub
    Private Sub txtAccidentState_EditValueChanged(sender As Object, e As EventArgs) Handles txtAccidentState.EditValueChanged
        If Not blnLoading Then
            cmdSave.Enabled = blnCanSave
        End If
    End Sub
    Private Sub cboSpecialProgramCode_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboSpecialProgramCode.SelectedIndexChanged
        If Not blnLoading Then
            cmdSave.Enabled = blnCanSave
        End If
    End Sub
    Private Sub udMonthsTreated_EditValueChanged(sender As Object, e As EventArgs) Handles udMonthsTreated.EditValueChanged
        If Not blnLoading Then
            cmdSave.Enabled = blnCanSave
        End If
    End Sub
    Private Sub cboReturnToWorkType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboReturnToWorkType.SelectedIndexChanged
        If Not blnLoading Then
            cmdSave.Enabled = blnCanSave
        End If
    End Sub
    Private Sub cboBirthWeightUnits_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboBirthWeightUnits.SelectedIndexChanged
        If Not blnLoading Then
            cmdSave.Enabled = blnCanSave
        End If
    End Sub
    Private Sub txtBirthWeight_EditValueChanged(sender As Object, e As EventArgs) Handles txtBirthWeight.EditValueChanged
        If Not blnLoading Then
            cmdSave.Enabled = blnCanSave
        End If
    End Sub
    ''' <summary>
    ''' The token editor reports its changes through SelectedItemsChanged rather than
    ''' EditValueChanged, but it feeds the same Save rule.
    ''' </summary>
    Private Sub tknSpinalConditionCodes_SelectedItemsChanged(sender As Object, e As ComponentModel.ListChangedEventArgs) Handles tknSpinalConditionCodes.SelectedItemsChanged
        If Not blnLoading Then
            cmdSave.Enabled = blnCanSave
        End If
    End Sub
    Private Sub lupReferringProvider_EditValueChanged(sender As Object, e As EventArgs) Handles lupReferringProvider.EditValueChanged
        If Not blnLoading Then
            cmdSave.Enabled = blnCanSave
        End If
    End Sub
    Private Sub lupSupervisingProvider_EditValueChanged(sender As Object, e As EventArgs) Handles lupSupervisingProvider.EditValueChanged
        If Not blnLoading Then
            cmdSave.Enabled = blnCanSave
        End If
    End Sub
    Private Sub lupPCP_EditValueChanged(sender As Object, e As EventArgs) Handles lupPCP.EditValueChanged
        If Not blnLoading Then
            cmdSave.Enabled = blnCanSave
        End If
    End Sub
    Private Sub lupOperatingProvider_EditValueChanged(sender As Object, e As EventArgs) Handles lupOperatingProvider.EditValueChanged
        If Not blnLoading Then
            cmdSave.Enabled = blnCanSave
        End If
    End Sub
    Private Sub lupPurchasedServicesProvider_EditValueChanged(sender As Object, e As EventArgs) Handles lupPurchasedServicesProvider.EditValueChanged
        If Not blnLoading Then
            cmdSave.Enabled = blnCanSave
        End If
    End Sub
    Private Sub lupOrderingProvider_EditValueChanged(sender As Object, e As EventArgs) Handles lupOrderingProvider.EditValueChanged
        If Not blnLoading Then
            cmdSave.Enabled = blnCanSave
        End If
    End Sub
    Private Sub lupEmployer_EditValueChanged(sender As Object, e As EventArgs) Handles lupEmployer.EditValueChanged
        If Not blnLoading Then
            cmdSave.Enabled = blnCanSave
        End If
    End Sub
    Private Sub lupAttorney_EditValueChanged(sender As Object, e As EventArgs) Handles lupAttorney.EditValueChanged
        If Not blnLoading Then
            cmdSave.Enabled = blnCanSave
        End If
    End Sub
    ''' <summary>
    ''' Readying a payer requires a chosen insurance company. An EditValue of -1 is treated as no
    ''' company selected: the user is told why, and the status is left unchanged. The status becomes
    ''' "Ready" only when a company is chosen.
    ''' </summary>
    Private Sub cmdReadyPrimary_Click(sender As Object, e As EventArgs) Handles cmdReadyPrimary.Click
        If lupPrimaryInsurance.EditValue = -1 Then
            MsgBox("Cannot ready this claim without first selecting an insurance company for the primary insurance")
            Exit Sub
        End If

        cboPrimaryStatus.EditValue = "Ready"
    End Sub
    ''' <summary>
    ''' The secondary and tertiary versions apply the same rule to their own insurance lookup and
    ''' status.
    ''' </summary>
    Private Sub cmdReadySecondary_Click(sender As Object, e As EventArgs) Handles cmdReadySecondary.Click
        If lupSecondaryInsurance.EditValue = -1 Then
            MsgBox("Cannot ready this claim without first selecting an insurance company for the secondary insurance")
            Exit Sub
        End If

        cboSecondaryStatus.EditValue = "Ready"
    End Sub
    Private Sub cmdReadyTertiary_Click(sender As Object, e As EventArgs) Handles cmdReadyTertiary.Click
        If lupTertiaryInsurance.EditValue = -1 Then
            MsgBox("Cannot ready this claim without first selecting an insurance company for the tertiary insurance")
            Exit Sub
        End If

        cboTertiaryStatus.EditValue = "Ready"
    End Sub
    ''' <summary>
    ''' Any change in the detail editor enables cmdDetailsOK. Unlike the claim-level handlers, these
    ''' don't check blnLoading or blnCanSave, so values set in code also enable the button.
    ''' </summary>
    Private Sub dtpDetailDateFrom_EditValueChanged(sender As Object, e As EventArgs) Handles dtpDetailDateFrom.EditValueChanged
        cmdDetailsOK.Enabled = True
    End Sub
    Private Sub dtpDetailDateTo_EditValueChanged(sender As Object, e As EventArgs) Handles dtpDetailDateTo.EditValueChanged
        cmdDetailsOK.Enabled = True
    End Sub
    Private Sub txtDetailAmount_EditValueChanged(sender As Object, e As EventArgs) Handles txtDetailAmount.EditValueChanged
        cmdDetailsOK.Enabled = True
    End Sub
    Private Sub udDetailUnits_EditValueChanged(sender As Object, e As EventArgs) Handles udDetailUnits.EditValueChanged
        cmdDetailsOK.Enabled = True
    End Sub
    Private Sub txtDetailPOS_EditValueChanged(sender As Object, e As EventArgs) Handles txtDetailPOS.EditValueChanged
        cmdDetailsOK.Enabled = True
    End Sub
    Private Sub txtDetailDxPointers_EditValueChanged(sender As Object, e As EventArgs) Handles txtDetailDxPointers.EditValueChanged
        cmdDetailsOK.Enabled = True
    End Sub
    Private Sub txtDetailPatientPortion_EditValueChanged(sender As Object, e As EventArgs) Handles txtDetailPatientPortion.EditValueChanged
        cmdDetailsOK.Enabled = True
    End Sub
    Private Sub txtDetailCPT_EditValueChanged(sender As Object, e As EventArgs) Handles txtDetailCPT.EditValueChanged
        cmdDetailsOK.Enabled = True
    End Sub
    ''' <summary>
    ''' One handler covers all four modifier boxes. The groups below likewise bundle related detail
    ''' fields into single handlers that have the same effect.
    ''' </summary>
    Private Sub txtDetailM1_EditValueChanged(sender As Object, e As EventArgs) Handles txtDetailM1.EditValueChanged, txtDetailM2.EditValueChanged, txtDetailM3.EditValueChanged, txtDetailM4.EditValueChanged
        cmdDetailsOK.Enabled = True
    End Sub
    Private Sub txtDetailCPTUB04_EditValueChanged(sender As Object, e As EventArgs) Handles txtDetailCPTUB04.EditValueChanged, txtDetailRevenueCode.EditValueChanged, udDetailAnesthesiaMinutes.EditValueChanged, txtDetailRVU.EditValueChanged
        cmdDetailsOK.Enabled = True
    End Sub
    Private Sub txtDetailPaymentFields_EditValueChanged(sender As Object, e As EventArgs) Handles txtDetailCheckNumber.EditValueChanged, cboDetailPaymentMethod.EditValueChanged, txtDetailReasonCode.EditValueChanged
        cmdDetailsOK.Enabled = True
    End Sub
    Private Sub txtNotesAndDescriptions_EditValueChanged(sender As Object, e As EventArgs) Handles txtDetailNote.EditValueChanged, txtDetailCPTDescription.EditValueChanged, ckDetailPrintNoteOnStatement.EditValueChanged, ckDetailPrintNoteOnClaim.EditValueChanged
        cmdDetailsOK.Enabled = True
    End Sub
    Private Sub txtDetailOptions_EditValuesChanged(sender As Object, e As EventArgs) Handles ckDetailTaxable.EditValueChanged, ckDetailIncludeOnCMSClaims.EditValueChanged, ckDetailsIncludeOnUB04Claims.EditValueChanged, ckDetailsChargePatientOnly.EditValueChanged
        cmdDetailsOK.Enabled = True
    End Sub
    Private Sub txtDetailNDCDetails_EditValueChanged(sender As Object, e As EventArgs) Handles txtDetailNDCCode.EditValueChanged, udDetailNDCUnits.EditValueChanged, cboDetailNDCUnitType.EditValueChanged, txtDetailNDCUnitPrice.EditValueChanged, txtDetailNDCRxNumber.EditValueChanged, dtpDetailNDCRxDate.EditValueChanged, txtDetailNDCBatchNumber.EditValueChanged, cboDetailNDCRxType.EditValueChanged
        cmdDetailsOK.Enabled = True
    End Sub
    Private Sub mnuDetailShowDetails_Click(sender As Object, e As EventArgs)

    End Sub
    ''' <summary>
    ''' Mirrors cmdDetailsOK's enabled state onto the group header button at index 1, so that header
    ''' button tracks whether there are detail edits to accept. The Count check skips the copy while
    ''' the group has no header buttons.
    ''' </summary>
    Private Sub cmdDetailsOK_EnabledChanged(sender As Object, e As EventArgs) Handles cmdDetailsOK.EnabledChanged
        If lcgDetailMoreDetails.CustomHeaderButtons.Count > 0 Then
            lcgDetailMoreDetails.CustomHeaderButtons.Item(1).Properties.Enabled = cmdDetailsOK.Enabled
        End If
    End Sub
    ''' <summary>
    ''' Header buttons are told apart only by caption text, so a renamed caption falls to Case Else
    ''' and its click does nothing. "OK" saves the more-details fields and then unchecks
    ''' ckMoreDetails; "Cancel" unchecks it without calling SaveMoreDetailsFields.
    ''' </summary>
    Private Sub lcgDetailMoreDetails_CustomButtonClick(sender As Object, e As DevExpress.XtraBars.Docking2010.BaseButtonEventArgs) Handles lcgDetailMoreDetails.CustomButtonClick
        'When clicking on the Header custom buttons, intercept the button to detect contextual button.
        Select Case e.Button.Properties.Caption
            Case Is = "OK"
                SaveMoreDetailsFields()
                ckMoreDetails.Checked = False
            Case Is = "Cancel"
                ckMoreDetails.Checked = False
            Case Else

        End Select
    End Sub

#End Region

    Private Sub flxDetails_RowsAdded(sender As Object, e As DataGridViewRowsAddedEventArgs)

    End Sub
    ''' <summary>
    ''' Clears blnDoneLoadingForm as the form closes, so any code that tests the flag sees the form
    ''' as no longer loaded.
    ''' </summary>
    Private Sub frmBilling_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        blnDoneLoadingForm = False

    End Sub

#Region "Print and Transmit Handlers"
    ''' <summary>
    ''' The arrow part of each split button records a short code naming that button before its
    ''' drop-down menu opens. The first letter is X for transmit or P for print. The rest is P, S or
    ''' T for the payer level, or TS or AS for this-visit or account statements. The shared menu
    ''' handlers below read sLastDropDownButtonClicked to learn which target the chosen item applies
    ''' to.
    ''' </summary>
    Private Sub cmdXMitPrimary_ArrowButtonClick(sender As Object, e As EventArgs) Handles cmdXMitPrimary.ArrowButtonClick
        sLastDropDownButtonClicked = "XP"

    End Sub
    Private Sub cmdXMitSecondary_ArrowButtonClick(sender As Object, e As EventArgs) Handles cmdXMitSecondary.ArrowButtonClick
        sLastDropDownButtonClicked = "XS"
    End Sub
    Private Sub cmdXMitTertiary_ArrowButtonClick(sender As Object, e As EventArgs) Handles cmdXMitTertiary.ArrowButtonClick
        sLastDropDownButtonClicked = "XT"
    End Sub
    Private Sub cmdPrintPrimary_ArrowButtonClick(sender As Object, e As EventArgs) Handles cmdPrintPrimary.ArrowButtonClick
        sLastDropDownButtonClicked = "PP"
    End Sub
    Private Sub cmdPrintSecondary_ArrowButtonClick(sender As Object, e As EventArgs) Handles cmdPrintSecondary.ArrowButtonClick
        sLastDropDownButtonClicked = "PS"
    End Sub
    Private Sub cmdPrintTertiary_ArrowButtonClick(sender As Object, e As EventArgs) Handles cmdPrintTertiary.ArrowButtonClick
        sLastDropDownButtonClicked = "PT"
    End Sub
    Private Sub cmdPrintStatementVisit_ArrowButtonClick(sender As Object, e As EventArgs) Handles cmdPrintStatementVisit.ArrowButtonClick
        sLastDropDownButtonClicked = "PTS"
    End Sub
    Private Sub cmdPrintStatementAccount_ArrowButtonClick(sender As Object, e As EventArgs) Handles cmdPrintStatementAccount.ArrowButtonClick
        sLastDropDownButtonClicked = "PAS"
    End Sub
    Private Sub cmdXMitStatementVisit_ArrowButtonClick(sender As Object, e As EventArgs) Handles cmdXMitStatementVisit.ArrowButtonClick
        sLastDropDownButtonClicked = "XTS"
    End Sub
    Private Sub cmdXMitStatementAccount_ArrowButtonClick(sender As Object, e As EventArgs) Handles cmdXMitStatementAccount.ArrowButtonClick
        sLastDropDownButtonClicked = "XAS"
    End Sub



    ''' <summary>
    ''' Applies a pick from the transmit menu. The matching button's caption becomes the payer label
    ''' plus the item text, the button stores the item's Tag, and TransmitClaim runs with payer
    ''' level 3, 2 or 1. Only "XT" and "XS" are matched, so "XP" and any other code, such as one
    ''' left by a print arrow, fall to the primary case.
    ''' </summary>
    Private Sub barXmitClaims_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles barXmitClaims.ItemClick
        Select Case sLastDropDownButtonClicked
            Case "XT"
                cmdXMitTertiary.Text = "Tertiary - " & e.Item.ToString
                cmdXMitTertiary.Tag = e.Item.Tag
                Me.TransmitClaim(3, e.Item.Tag, e.Item.ToString)
            Case "XS"
                cmdXMitSecondary.Text = "Secondary - " & e.Item.ToString
                cmdXMitSecondary.Tag = e.Item.Tag
                Me.TransmitClaim(2, e.Item.Tag, e.Item.ToString)
            Case Else
                cmdXMitPrimary.Text = "Primary - " & e.Item.ToString
                cmdXMitPrimary.Tag = e.Item.Tag
                Me.TransmitClaim(1, e.Item.Tag, e.Item.ToString)
        End Select
    End Sub


    ''' <summary>
    ''' Only "XAS" selects the account statement ("A"). Every other code, including "XTS", sends
    ''' this visit's statement ("T"). The item's Tag is passed along with the mode.
    ''' </summary>
    Private Sub barXmitStatements_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles barXmitStatements.ItemClick
        Select Case sLastDropDownButtonClicked
            Case "XAS"
                cmdXMitStatementAccount.Text = "Statement - Account - " & e.Item.ToString
                cmdXMitStatementAccount.Tag = e.Item.Tag
                Me.TransmitStatement("A", e.Item.Tag)
            Case Else
                cmdXMitStatementVisit.Text = "Statement - This Visit - " & e.Item.ToString
                cmdXMitStatementVisit.Tag = e.Item.Tag
                Me.TransmitStatement("T", e.Item.Tag)
        End Select
    End Sub

    ''' <summary>
    ''' Printing follows the same pattern: "PT" is level 3, "PS" is level 2, and any other code is
    ''' level 1, with the item's Tag passed to PrintClaim.
    ''' </summary>
    Private Sub barPrintClaims_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles barPrintClaims.ItemClick
        Select Case sLastDropDownButtonClicked
            Case "PT"
                cmdPrintTertiary.Text = "Tertiary - " & e.Item.ToString
                cmdPrintTertiary.Tag = e.Item.Tag
                Me.PrintClaim(3, e.Item.Tag)
            Case "PS"
                cmdPrintSecondary.Text = "Secondary - " & e.Item.ToString
                cmdPrintSecondary.Tag = e.Item.Tag
                Me.PrintClaim(2, e.Item.Tag)
            Case Else
                cmdPrintPrimary.Text = "Primary - " & e.Item.ToString
                cmdPrintPrimary.Tag = e.Item.Tag
                Me.PrintClaim(1, e.Item.Tag)
        End Select
    End Sub
    ''' <summary>
    ''' "PAS" picks the account statement, and any other code picks the visit statement. Each pick
    ''' updates that button's caption and Tag before the statement call.
    ''' </summary>
    Private Sub barPrintStatements_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles barPrintStatements.ItemClick
        Select Case sLastDropDownButtonClicked
            Case "PAS"
                cmdPrintStatementAccount.Text = "Statement - Account - " & e.Item.ToString
                cmdPrintStatementAccount.Tag = e.Item.Tag
                Me.TransmitStatement("A", e.Item.Tag)
            Case Else
                cmdPrintStatementVisit.Text = "Statement - This Visit - " & e.Item.ToString
                cmdPrintStatementVisit.Tag = e.Item.Tag
                Me.TransmitStatement("T", e.Item.Tag)
        End Select
    End Sub
    Private Sub cmdPrint_Click(sender As Object, e As EventArgs) Handles cmdPrint.Click

    End Sub
    ''' <summary>
    ''' Sizes the print popup to the button width less 10 pixels; for example, a 150-pixel button
    ''' gives a 140-pixel menu. At 10 pixels or fewer the width is left unchanged, so it never
    ''' becomes zero or negative.
    ''' </summary>
    Private Sub popupForPrintDropDown_BeforePopup(sender As Object, e As CancelEventArgs) Handles popupForPrintDropDown.BeforePopup
        If cmdPrint.Width > 10 Then
            popupForPrintDropDown.Width = cmdPrint.Width - 10
        End If
    End Sub

    ''' <summary>
    ''' The transmit popup uses the same width rule against cmdTransmit.
    ''' </summary>
    Private Sub popupForTransmit_BeforePopup(sender As Object, e As CancelEventArgs) Handles popupForTransmit.BeforePopup
        If cmdTransmit.Width > 10 Then
            popupForTransmit.Width = cmdTransmit.Width - 10
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Clicking a lookup column opens frmCalendar for that row's From or To date; header clicks
    ''' (row -1) are ignored. gloDate carries the value both ways: it is seeded from the cell when
    ''' the cell holds a date and set to Nothing otherwise, then read back after OK.
    ''' </summary>
    Private Sub flxClaimDates_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles flxClaimDates.CellClick
        If e.RowIndex < 0 Then Exit Sub

        If e.ColumnIndex = colDateFromLookup.Index Then
            If IsDate(flxClaimDates.Rows(e.RowIndex).Cells(colDateFrom.Index).Value) Then
                gloDate = flxClaimDates.Rows(e.RowIndex).Cells(colDateFrom.Index).Value
            Else
                gloDate = Nothing
            End If

            Dim dr As DialogResult
            dr = frmCalendar.ShowDialog
            If dr = Windows.Forms.DialogResult.OK Then
                ' Writes the picked date as MM/dd/yyyy using the invariant culture, so the
                ' separator stays "/" whatever the machine's regional settings are. Cancel leaves
                ' the cell as it was.
                flxClaimDates.Rows(e.RowIndex).Cells(colDateFrom.Index).Value = String.Format(Globalization.CultureInfo.InvariantCulture, "{0:MM/dd/yyyy}", gloDate)
            End If

        ElseIf e.ColumnIndex = colDateToLookup.Index Then
            ' The To calendar opens only for rows whose To cell was unlocked by a "(Range)"
            ' qualifier in flxClaimDates_CellValueChanged.
            If flxClaimDates.Rows(e.RowIndex).Cells(colDateTo.Index).ReadOnly = False Then
                If IsDate(flxClaimDates.Rows(e.RowIndex).Cells(colDateTo.Index).Value) Then
                    gloDate = flxClaimDates.Rows(e.RowIndex).Cells(colDateTo.Index).Value
                Else
                    gloDate = Nothing
                End If

                Dim dr As DialogResult
                dr = frmCalendar.ShowDialog
                If dr = Windows.Forms.DialogResult.OK Then
                    flxClaimDates.Rows(e.RowIndex).Cells(colDateTo.Index).Value = String.Format(Globalization.CultureInfo.InvariantCulture, "{0:MM/dd/yyyy}", gloDate)
                End If
            End If
        End If

    End Sub
    ''' <summary>
    ''' Edits to the MSP reason follow the same Save pattern as the claim fields above.
    ''' </summary>
    Private Sub lupMSPReason_EditValueChanged(sender As Object, e As EventArgs) Handles lupMSPReason.EditValueChanged
        If Not blnLoading Then
            cmdSave.Enabled = blnCanSave
        End If
    End Sub

    ''' <summary>
    ''' Starts a drag of a Dx-code token. On mouse down, the editor is stored in startEdit and the
    ''' hit test at the press point is stored in dragInfo; mouse move then uses that hit info.
    ''' </summary>
    Private Sub tknDxCodes_MouseDown(sender As Object, e As MouseEventArgs) Handles tknDxCodes.MouseDown
        Dim edit As DevExpress.XtraEditors.TokenEdit = TryCast(sender, DevExpress.XtraEditors.TokenEdit)
        startEdit = edit
        dragInfo = edit.CalcHitInfo(e.Location)
    End Sub

    Private Sub tknDxCodes_MouseMove(sender As Object, e As MouseEventArgs) Handles tknDxCodes.MouseMove
        Dim edit As DevExpress.XtraEditors.TokenEdit = TryCast(sender, DevExpress.XtraEditors.TokenEdit)
        ' A drag begins only while the left button is held and the press landed on a token.
        ' dragInfo itself is the drag data, so a drop target receives the hit info rather than a
        ' token value.
        If (e.Button And System.Windows.Forms.MouseButtons.Left) = System.Windows.Forms.MouseButtons.Left AndAlso dragInfo IsNot Nothing AndAlso dragInfo.Token IsNot Nothing Then
            edit.DoDragDrop(dragInfo, DragDropEffects.Move)
        End If
    End Sub

    ''' <summary>
    ''' Both enter and over grant Move unconditionally, without checking the data format, so the
    ''' editor shows a move cursor for any dragged data.
    ''' </summary>
    Private Sub tknDxCodes_DragEnter(sender As Object, e As DragEventArgs) Handles tknDxCodes.DragEnter
        e.Effect = DragDropEffects.Move
    End Sub

    Private Sub tknDxCodes_DragOver(sender As Object, e As DragEventArgs) Handles tknDxCodes.DragOver
        e.Effect = DragDropEffects.Move
    End Sub

End Class
