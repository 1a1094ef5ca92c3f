' Manages the billing form's subscriber layout, window title, claim transmission, statement
' printing and billing-history grid. cmdSave.Enabled serves as the unsaved-changes flag
' throughout: edits set it from blnCanSave, and every transmit or print path checks it and offers
' SaveBill before going on. txtBilling.Text carries the billing number, and each database, history
' and output step needs it to be numeric. Claim transmission runs from a transmit button to
' TransmitClaim, which sets CLAIM_TYPE and then writes a history entry and calls Generate837.
' blnLoading suppresses the change handlers at the end so that loading a bill does not mark it as
' changed.
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors
Imports DevExpress.XtraLayout.Utils

Partial Public Class frmBilling
	Inherits Form

#Region "Patient Billing Functions"

	''' <summary>
	''' Shows or hides the primary subscriber items from the two combo selections. If a relationship
	''' is chosen, the "Is" item goes below the relationship item, and either the patient lookup or
	''' the guarantor lookup goes below that, never both.
	''' </summary>
	Private Sub cboPrimarySubscriberRelationship_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboPrimarySubscriberRelationship.SelectedIndexChanged

		' SelectedIndex is -1 when nothing is selected and 0 for the first entry, and both count
		' as "no relationship", so all three dependent items are hidden.
		If cboPrimarySubscriberRelationship.SelectedIndex < 1 Then
			lciPrimarySubscriberIs.HideToCustomization()
			lciPrimarySubscriberPatient.HideToCustomization()
			lciPrimarySubscriberGuarantor.HideToCustomization()
		Else
			lciPrimarySubscriberIs.RestoreFromCustomization(lciSubscriberRelationship, InsertType.Bottom)
			' Index 0 shows the patient lookup. Any other index, including -1, shows the guarantor
			' lookup. For example, relationship 2 with Is 1 gives the guarantor lookup below the
			' Is item.
			If cboPrimarySubscriberIs.SelectedIndex = 0 Then
				lciPrimarySubscriberPatient.RestoreFromCustomization(lciPrimarySubscriberIs, InsertType.Bottom)
				lciPrimarySubscriberGuarantor.HideToCustomization()
			Else
				lciPrimarySubscriberPatient.HideToCustomization()
				lciPrimarySubscriberGuarantor.RestoreFromCustomization(lciPrimarySubscriberIs, InsertType.Bottom)
			End If
		End If
		' Marks the bill as changed, but only to the extent that blnCanSave allows saving. Every
		' transmit and print path below reads this flag.
		cmdSave.Enabled = blnCanSave
	End Sub

	''' <summary>
	''' Repeats the layout logic of the relationship handler, so a change to either combo gives the
	''' same layout from the current state of both.
	''' </summary>
	Private Sub cboPrimarySubscriberIs_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboPrimarySubscriberIs.SelectedIndexChanged

		If cboPrimarySubscriberRelationship.SelectedIndex < 1 Then
			lciPrimarySubscriberIs.HideToCustomization()
			lciPrimarySubscriberPatient.HideToCustomization()
			lciPrimarySubscriberGuarantor.HideToCustomization()
		Else
			lciPrimarySubscriberIs.RestoreFromCustomization(lciSubscriberRelationship, InsertType.Bottom)
			If cboPrimarySubscriberIs.SelectedIndex = 0 Then
				lciPrimarySubscriberPatient.RestoreFromCustomization(lciPrimarySubscriberIs, InsertType.Bottom)
				lciPrimarySubscriberGuarantor.HideToCustomization()
			Else
				lciPrimarySubscriberPatient.HideToCustomization()
				lciPrimarySubscriberGuarantor.RestoreFromCustomization(lciPrimarySubscriberIs, InsertType.Bottom)
			End If
		End If
		cmdSave.Enabled = blnCanSave

	End Sub

	''' <summary>
	''' Secondary counterpart of the primary layout logic. Here the Is item is placed under the
	''' secondary relationship item.
	''' </summary>
	Private Sub cboSecSubscriberRelationship_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboSecondarySubscriberRelationship.SelectedIndexChanged
		If cboSecondarySubscriberRelationship.SelectedIndex < 1 Then
			lciSecondarySubscriberIs.HideToCustomization()
			lciSecondarySubscriberPatient.HideToCustomization()
			lciSecondarySubscriberGuarantor.HideToCustomization()
		Else
			lciSecondarySubscriberIs.RestoreFromCustomization(lciSecondarySubscriberRelationship, InsertType.Bottom)
			If cboSecondarySubscriberIs.SelectedIndex = 0 Then
				lciSecondarySubscriberPatient.RestoreFromCustomization(lciSecondarySubscriberIs, InsertType.Bottom)
				lciSecondarySubscriberGuarantor.HideToCustomization()
			Else
				lciSecondarySubscriberPatient.HideToCustomization()
				lciSecondarySubscriberGuarantor.RestoreFromCustomization(lciSecondarySubscriberIs, InsertType.Bottom)
			End If
		End If
		cmdSave.Enabled = blnCanSave
	End Sub

	''' <summary>
	''' Runs the secondary layout again when the Is choice changes, so the patient or guarantor
	''' lookup follows the new index.
	''' </summary>
	Private Sub cboSecSubscriberIs_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboSecondarySubscriberIs.SelectedIndexChanged
		If cboSecondarySubscriberRelationship.SelectedIndex < 1 Then
			lciSecondarySubscriberIs.HideToCustomization()
			lciSecondarySubscriberPatient.HideToCustomization()
			lciSecondarySubscriberGuarantor.HideToCustomization()
		Else
			lciSecondarySubscriberIs.RestoreFromCustomization(lciSecondarySubscriberRelationship, InsertType.Bottom)
			If cboSecondarySubscriberIs.SelectedIndex = 0 Then
				lciSecondarySubscriberPatient.RestoreFromCustomization(lciSecondarySubscriberIs, InsertType.Bottom)
				lciSecondarySubscriberGuarantor.HideToCustomization()
			Else
				lciSecondarySubscriberPatient.HideToCustomization()
				lciSecondarySubscriberGuarantor.RestoreFromCustomization(lciSecondarySubscriberIs, InsertType.Bottom)
			End If
		End If
		cmdSave.Enabled = blnCanSave
	End Sub

	''' <summary>
	''' Tertiary counterpart of the subscriber layout logic, using the tertiary relationship and Is
	''' combos.
	''' </summary>
	Private Sub cboTerSubscriberRelationship_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboTertiarySubscriberRelationship.SelectedIndexChanged
		If cboTertiarySubscriberRelationship.SelectedIndex < 1 Then
			lciTertiarySubscriberIs.HideToCustomization()
			lciTertiarySubscriberPatient.HideToCustomization()
			lciTertiarySubscriberGuarantor.HideToCustomization()
		Else
			lciTertiarySubscriberIs.RestoreFromCustomization(lciTertiarySubscriberRelationship, InsertType.Bottom)
			If cboTertiarySubscriberIs.SelectedIndex = 0 Then
				lciTertiarySubscriberPatient.RestoreFromCustomization(lciTertiarySubscriberIs, InsertType.Bottom)
				lciTertiarySubscriberGuarantor.HideToCustomization()
			Else
				lciTertiarySubscriberPatient.HideToCustomization()
				lciTertiarySubscriberGuarantor.RestoreFromCustomization(lciTertiarySubscriberIs, InsertType.Bottom)
			End If
		End If
		cmdSave.Enabled = blnCanSave
	End Sub

	''' <summary>
	''' Runs the tertiary layout again when the Is choice changes, using the same branching as the
	''' relationship handler.
	''' </summary>
	Private Sub cboTerSubscriberIs_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboTertiarySubscriberIs.SelectedIndexChanged
		If cboTertiarySubscriberRelationship.SelectedIndex < 1 Then
			lciTertiarySubscriberIs.HideToCustomization()
			lciTertiarySubscriberPatient.HideToCustomization()
			lciTertiarySubscriberGuarantor.HideToCustomization()
		Else
			lciTertiarySubscriberIs.RestoreFromCustomization(lciTertiarySubscriberRelationship, InsertType.Bottom)
			If cboTertiarySubscriberIs.SelectedIndex = 0 Then
				lciTertiarySubscriberPatient.RestoreFromCustomization(lciTertiarySubscriberIs, InsertType.Bottom)
				lciTertiarySubscriberGuarantor.HideToCustomization()
			Else
				lciTertiarySubscriberPatient.HideToCustomization()
				lciTertiarySubscriberGuarantor.RestoreFromCustomization(lciTertiarySubscriberIs, InsertType.Bottom)
			End If
		End If
		cmdSave.Enabled = blnCanSave
	End Sub

	''' <summary>
	''' Builds the window title from the patient lookup text and the billing number. With a patient
	''' selected and billing 1042, the title is "Billing - &lt;patient&gt; (1042)". With no billing
	''' number it drops the parenthesis, and with no patient it is just "Billing". VB's And
	''' evaluates both sides, so EditValue is always compared.
	''' </summary>
	Private Sub txtBilling_EditValueChanged(sender As Object, e As EventArgs) Handles txtBilling.EditValueChanged
		If txtBilling.Text <> "" And lupPatient.EditValue > -1 Then
			Me.Text = "Billing - " & lupPatient.Text & " (" & txtBilling.Text & ")"
		ElseIf lupPatient.EditValue > -1 Then
			Me.Text = "Billing - " & lupPatient.Text
		Else
			Me.Text = "Billing"
		End If
	End Sub

#End Region

#Region "TRANSMISSION"

	''' <summary>
	''' Transmits the secondary claim. Cancel stops. Yes saves and stops if the save fails. No goes
	''' on with the changes still unsaved, so TransmitClaim prompts again.
	''' </summary>
	Private Sub cmdXMitSecondary_Click(sender As Object, e As EventArgs) Handles cmdXMitSecondary.Click

		If cmdSave.Enabled Then
			' DefaultButton3 makes Cancel the default, so pressing Enter neither saves nor
			' transmits.
			Select Case MsgBox("You must save your changes before transmitting this claim. Save now?", MsgBoxStyle.YesNoCancel Or MsgBoxStyle.DefaultButton3, "Save Changes?")
				Case MsgBoxResult.Cancel
					Exit Sub
				Case MsgBoxResult.Yes
					If SaveBill() = False Then
						Exit Sub
					End If
			End Select
		End If

		' The button's Tag holds the report UID and must be numeric before CInt. The report name
		' is the button text with the "Secondary - " prefix removed, so "Secondary - Format A"
		' gives "Format A".
		If IsNumeric(cmdXMitSecondary.Tag) And IsNumeric(txtBilling.Text) Then
			TransmitClaim(2, CInt(cmdXMitSecondary.Tag), cmdXMitSecondary.Text.Replace("Secondary - ", ""))
		End If

	End Sub

	''' <summary>
	''' Tertiary version of the secondary transmit handler. It uses insurance level 3 and strips the
	''' "Tertiary - " prefix from the button text.
	''' </summary>
	Private Sub cmdXMitTertiary_Click(sender As Object, e As EventArgs) Handles cmdXMitTertiary.Click

		If cmdSave.Enabled Then
			Select Case MsgBox("You must save your changes before transmitting this claim. Save now?", MsgBoxStyle.YesNoCancel Or MsgBoxStyle.DefaultButton3, "Save Changes?")
				Case MsgBoxResult.Cancel
					Exit Sub
				Case MsgBoxResult.Yes
					If SaveBill() = False Then
						Exit Sub
					End If
			End Select
		End If


		If IsNumeric(cmdXMitTertiary.Tag) And IsNumeric(txtBilling.Text) Then
			TransmitClaim(3, CInt(cmdXMitTertiary.Tag), cmdXMitTertiary.Text.Replace("Tertiary - ", ""))
		End If


	End Sub


#End Region

#Region "PATIENT STATEMENT"

	''' <summary>
	''' Prints a statement for this visit only. Unlike the claim handlers, No also cancels here.
	''' </summary>
	Private Sub cmdPrintStatementForVisit_Click(sender As Object, e As EventArgs) Handles cmdPrintStatementVisit.Click

		If cmdSave.Enabled Then
			Select Case MsgBox("You must save your changes before transmitting this statement. Save now?", MsgBoxStyle.YesNoCancel Or MsgBoxStyle.DefaultButton3, "Save Changes?")
				Case MsgBoxResult.Cancel, MsgBoxResult.No
					Exit Sub
				Case MsgBoxResult.Yes
					' The result of SaveBill is ignored. The check that follows decides instead,
					' going on only if cmdSave is now disabled.
					SaveBill()
			End Select
		End If
		If Not cmdSave.Enabled Then
			StatementPrep(txtBilling.Text)
			' Passes the billing number and an empty patient argument, which scopes the statement
			' to this bill.
			Dim p As New frmPrintStatements(Me, "", CStr(txtBilling.EditValue), -1)
			p.MdiParent = My.Forms.frmMain2
			p.Show()
			' Logs the print under insurance level 0. The Tag is used as the report ID, and the
			' format name is the button text without its prefix. The entry is written as soon as
			' the print form opens.
			WriteBillingHx(CInt(txtBilling.Text), 0, "STMT_PRINTED", "Visit Statement Printed Using " & cmdPrintStatementVisit.Text.Replace("Statement - This Visit - ", ""), "Report ID:" & cmdPrintStatementVisit.Tag, "", "")
		End If
	End Sub

	''' <summary>
	''' Prints a statement for the patient's whole account. It follows the same save gating as the
	''' visit statement.
	''' </summary>
	Private Sub cmdPrintStatementForEntirePatientAccount_Click(sender As Object, e As EventArgs) Handles cmdPrintStatementAccount.Click

		If cmdSave.Enabled Then
			Select Case MsgBox("You must save your changes before transmitting this statement. Save now?", MsgBoxStyle.YesNoCancel Or MsgBoxStyle.DefaultButton3, "Save Changes?")
				Case MsgBoxResult.Cancel, MsgBoxResult.No
					Exit Sub
				Case MsgBoxResult.Yes
					SaveBill()
			End Select
		End If
		If Not cmdSave.Enabled Then
			StatementPrep(txtBilling.Text)
			' Passes the patient ID and an empty billing argument, the reverse of the visit
			' statement, so the statement covers the account rather than one bill.
			Dim p As New frmPrintStatements(Me, CStr(lupPatient.EditValue), "", -1)
			p.MdiParent = My.Forms.frmMain2
			p.Show()
			' Logs against the current billing number even though the statement covers the
			' account, with insurance level 0.
			WriteBillingHx(CInt(txtBilling.Text), 0, "STMT_PRINTED", "Account Statement Printed Using " & cmdPrintStatementAccount.Text.Replace("Statement - Account - ", ""), "Report ID:" & cmdPrintStatementAccount.Tag, "", "")
		End If
	End Sub

	''' <summary>
	''' Checks the save state, the billing number and the report format before producing a
	''' statement. Only type "T" produces output, through GenerateElectronicStatement. Any other
	''' sType passes every check and then does nothing.
	''' </summary>
	Private Sub TransmitStatement(sType As String, iReport As Integer)

		If cmdSave.Enabled Then
			Select Case MsgBox("Would you like to save your changes before transmitting?", MsgBoxStyle.YesNoCancel Or MsgBoxStyle.DefaultButton3, "Billing has unsaved changes")
				Case MsgBoxResult.Yes
					If SaveBill() = False Then
						Exit Sub
					End If
				Case MsgBoxResult.Cancel
					Exit Sub
			End Select
		End If

		' A bill that has never been saved has no numeric billing number, so nothing can be keyed
		' to it yet.
		If Not IsNumeric(txtBilling.Text) Then
			MsgBox("The Billing Number is empty or invalid. Did you forget to save?")
			Exit Sub
		End If

		' A negative report ID means no format is selected and no default was supplied.
		If iReport < 0 Then
			MsgBox("No Report Format has been selected. Please make sure you choose a report format before transmitting. You may need to set a default report in practice preferences.")
			Exit Sub
		End If

		If sType = "T" Then
			GenerateElectronicStatement(txtBilling.Text, iReport)
		Else

		End If

	End Sub

	''' <summary>
	''' Sets the claim type for the chosen insurance level, then logs and generates the claim
	''' output. iIns 3 maps to 'T', 2 maps to 'S', and any other value, including 1, maps to 'P'.
	''' </summary>
	Private Sub TransmitClaim(iIns As Integer, iReportUID As Integer, sReportName As String)

		Dim sSQL As String = ""

		' If the user chooses No here, cmdSave stays enabled. The CLAIM_TYPE update still runs,
		' but the final check blocks the history entry and Generate837.
		If cmdSave.Enabled Then
			Select Case MsgBox("Would you like to save your changes before transmitting?", MsgBoxStyle.YesNoCancel Or MsgBoxStyle.DefaultButton3, "Billing has unsaved changes")
				Case MsgBoxResult.Yes
					If SaveBill() = False Then
						Exit Sub
					End If
				Case MsgBoxResult.Cancel
					Exit Sub
			End Select
		End If

		If Not IsNumeric(txtBilling.Text) Then
			MsgBox("The Billing Number is empty or invalid. Did you forget to save?")
			Exit Sub
		End If

		If iReportUID < 0 Then
			MsgBox("No Report Format has been selected. Please make sure you choose a report format before transmitting. You may need to set a default report in practice preferences.")
			Exit Sub
		End If

		Select Case iIns
			Case 3
				sSQL = "UPDATE BILLING_HEADER SET CLAIM_TYPE = 'T' WHERE BILLING = @BILLING"
			Case 2
				sSQL = "UPDATE BILLING_HEADER SET CLAIM_TYPE = 'S' WHERE BILLING = @BILLING"
			Case Else
				sSQL = "UPDATE BILLING_HEADER SET CLAIM_TYPE = 'P' WHERE BILLING = @BILLING"
		End Select

		Using k As New SqlCommand(sSQL, cnLocal)
			' The billing number is bound as a parameter from the text box, so SQL Server converts
			' it to the column's type.
			k.Parameters.AddWithValue("@BILLING", txtBilling.Text)
			Try
				' A failed update is only reported and does not stop execution. The history entry
				' and output below can still run with the old CLAIM_TYPE.
				k.ExecuteNonQuery()
			Catch ex As Exception
				MsgBox(ex.Message)
			End Try
		End Using

		' Requires no unsaved changes, so the generated claim matches what is stored. The popup is
		' closed before the history entry and the output call.
		If IsNumeric(txtBilling.Text) And cmdSave.Enabled = False Then
			popupForPrintDropDown.HidePopup()
			WriteBillingHx(CInt(txtBilling.Text), iIns, "CLM_ECLAIM_CE", "Claim transmitted using " & sReportName, "Report ID:" & iReportUID, "", "")
			' Generate837 receives the billing number and the report UID of the chosen format.
			Generate837(txtBilling.Text, iReportUID)
		End If

	End Sub

#End Region


	''' <summary>
	''' Fills the history grid for the current bill. tblBillingHx is first reset to an empty
	''' "HISTORY" table. If the billing number is not numeric, the grid is not rebound and still
	''' shows whatever it was bound to before.
	''' </summary>
	Private Sub LoadBillingHistory()
		tblBillingHx = New DataTable("HISTORY")
		If IsNumeric(txtBilling.Text) Then
			tblBillingHx = LoadBillingHistoryTable(CInt(txtBilling.Text))
			GridHx.DataSource = tblBillingHx
			' Hides the key columns, so the loaded table must contain UID, PTID, BILLING and
			' PATIENT_CASE. BestFitColumns then sizes only the columns left visible.
			viewHx.Columns("UID").Visible = False
			viewHx.Columns("PTID").Visible = False
			viewHx.Columns("BILLING").Visible = False
			viewHx.Columns("PATIENT_CASE").Visible = False
			viewHx.BestFitColumns()
		End If

	End Sub

	''' <summary>
	''' This handler and the GotFocus handlers after it select the whole contents on focus, so
	''' typing replaces the value instead of adding to it.
	''' </summary>
	Private Sub lupFacility_GotFocus(sender As Object, e As EventArgs) Handles lupFacility.GotFocus
		lupFacility.SelectAll()
	End Sub

	Private Sub lupAttorney_GotFocus(sender As Object, e As EventArgs) Handles lupAttorney.GotFocus
		lupAttorney.SelectAll()
	End Sub

	Private Sub lupEmployer_GotFocus(sender As Object, e As EventArgs) Handles lupEmployer.GotFocus
		lupEmployer.SelectAll()
	End Sub

	Private Sub lupOperatingProvider_GotFocus(sender As Object, e As EventArgs) Handles lupOperatingProvider.GotFocus
		lupOperatingProvider.SelectAll()
	End Sub

	Private Sub lupOrderingProvider_GotFocus(sender As Object, e As EventArgs) Handles lupOrderingProvider.GotFocus
		lupOrderingProvider.SelectAll()
	End Sub

	Private Sub lupPCP_GotFocus(sender As Object, e As EventArgs) Handles lupPCP.GotFocus
		lupPCP.SelectAll()
	End Sub

	Private Sub lupPurchasedServicesProvider_GotFocus(sender As Object, e As EventArgs) Handles lupPurchasedServicesProvider.GotFocus
		lupPurchasedServicesProvider.SelectAll()
	End Sub

	Private Sub lupReferringProvider_GotFocus(sender As Object, e As EventArgs) Handles lupReferringProvider.GotFocus
		lupReferringProvider.SelectAll()
	End Sub

	Private Sub lupSecondarySubscriberGuarantor_GotFocus(sender As Object, e As EventArgs) Handles lupSecondarySubscriberGuarantor.GotFocus
		lupSecondarySubscriberGuarantor.SelectAll()
	End Sub

	Private Sub lupSecondarySubscriberPatient_GotFocus(sender As Object, e As EventArgs) Handles lupSecondarySubscriberPatient.GotFocus
		lupSecondarySubscriberPatient.SelectAll()
	End Sub

	Private Sub lupSupervisingProvider_GotFocus(sender As Object, e As EventArgs) Handles lupSupervisingProvider.GotFocus
		lupSupervisingProvider.SelectAll()
	End Sub

	Private Sub lupTertiarySubscriberGuarantor_GotFocus(sender As Object, e As EventArgs) Handles lupTertiarySubscriberGuarantor.GotFocus
		lupTertiarySubscriberGuarantor.SelectAll()
	End Sub

	Private Sub lupTertiarySubscriberPatient_GotFocus(sender As Object, e As EventArgs) Handles lupTertiarySubscriberPatient.GotFocus
		lupTertiarySubscriberPatient.SelectAll()
	End Sub

	''' <summary>
	''' Selecting all text in the billing number box lets the user type over it in one step.
	''' </summary>
	Private Sub txtBilling_GotFocus(sender As Object, e As EventArgs) Handles txtBilling.GotFocus
		txtBilling.SelectAll()
	End Sub

	Private Sub txtBirthWeight_GotFocus(sender As Object, e As EventArgs) Handles txtBirthWeight.GotFocus
		txtBirthWeight.SelectAll()
	End Sub

	Private Sub txtDetailCheckNumber_GotFocus(sender As Object, e As EventArgs) Handles txtDetailCheckNumber.GotFocus
		txtDetailCheckNumber.SelectAll()
	End Sub

	''' <summary>
	''' The CPT box selects all on focus, like the other detail-line fields.
	''' </summary>
	Private Sub txtDetailCPT_GotFocus(sender As Object, e As EventArgs) Handles txtDetailCPT.GotFocus
		txtDetailCPT.SelectAll()
	End Sub

	Private Sub txtDetailCPTDescription_GotFocus(sender As Object, e As EventArgs) Handles txtDetailCPTDescription.GotFocus
		txtDetailCPTDescription.SelectAll()
	End Sub

	Private Sub txtDetailCPTUB04_GotFocus(sender As Object, e As EventArgs) Handles txtDetailCPTUB04.GotFocus
		txtDetailCPTUB04.SelectAll()
	End Sub

	Private Sub txtDetailDxPointers_GotFocus(sender As Object, e As EventArgs) Handles txtDetailDxPointers.GotFocus
		txtDetailDxPointers.SelectAll()
	End Sub

	Private Sub txtDetailExpected_GotFocus(sender As Object, e As EventArgs) Handles txtDetailExpected.GotFocus
		txtDetailExpected.SelectAll()
	End Sub

	Private Sub txtDetailExtended_GotFocus(sender As Object, e As EventArgs) Handles txtDetailExtended.GotFocus
		txtDetailExtended.SelectAll()
	End Sub

	''' <summary>
	''' The four modifier boxes, M1 to M4, each select all on focus.
	''' </summary>
	Private Sub txtDetailM1_GotFocus(sender As Object, e As EventArgs) Handles txtDetailM1.GotFocus
		txtDetailM1.SelectAll()
	End Sub

	Private Sub txtDetailM2_GotFocus(sender As Object, e As EventArgs) Handles txtDetailM2.GotFocus
		txtDetailM2.SelectAll()
	End Sub

	Private Sub txtDetailM3_GotFocus(sender As Object, e As EventArgs) Handles txtDetailM3.GotFocus
		txtDetailM3.SelectAll()
	End Sub

	Private Sub txtDetailM4_GotFocus(sender As Object, e As EventArgs) Handles txtDetailM4.GotFocus
		txtDetailM4.SelectAll()
	End Sub

	''' <summary>
	''' The NDC fields select all on focus, like the rest.
	''' </summary>
	Private Sub txtDetailNDCBatchNumber_GotFocus(sender As Object, e As EventArgs) Handles txtDetailNDCBatchNumber.GotFocus
		txtDetailNDCBatchNumber.SelectAll()
	End Sub

	Private Sub txtDetailNDCCode_GotFocus(sender As Object, e As EventArgs) Handles txtDetailNDCCode.GotFocus
		txtDetailNDCCode.SelectAll()
	End Sub

	Private Sub txtDetailNDCRxNumber_GotFocus(sender As Object, e As EventArgs) Handles txtDetailNDCRxNumber.GotFocus
		txtDetailNDCRxNumber.SelectAll()
	End Sub

	Private Sub txtDetailNDCUnitPrice_GotFocus(sender As Object, e As EventArgs) Handles txtDetailNDCUnitPrice.GotFocus
		txtDetailNDCUnitPrice.SelectAll()
	End Sub

	Private Sub txtDetailPatientPortion_GotFocus(sender As Object, e As EventArgs) Handles txtDetailPatientPortion.GotFocus
		txtDetailPatientPortion.SelectAll()
	End Sub

	Private Sub txtDetailPOS_GotFocus(sender As Object, e As EventArgs) Handles txtDetailPOS.GotFocus
		txtDetailPOS.SelectAll()
	End Sub

	Private Sub txtDetailReasonCode_GotFocus(sender As Object, e As EventArgs) Handles txtDetailReasonCode.GotFocus
		txtDetailReasonCode.SelectAll()
	End Sub

	Private Sub txtDetailRevenueCode_GotFocus(sender As Object, e As EventArgs) Handles txtDetailRevenueCode.GotFocus
		txtDetailRevenueCode.SelectAll()
	End Sub

	Private Sub txtDetailRVU_GotFocus(sender As Object, e As EventArgs) Handles txtDetailRVU.GotFocus
		txtDetailRVU.SelectAll()
	End Sub

	''' <summary>
	''' Primary authorization is the only auth field in this file with a select-all handler.
	''' </summary>
	Private Sub txtPrimaryAuth_GotFocus(sender As Object, e As EventArgs) Handles txtPrimaryAuth.GotFocus
		txtPrimaryAuth.SelectAll()
	End Sub

	''' <summary>
	''' One handler serves all three status combos and skips changes made while the bill is loading.
	''' It recalculates line-item balances only when the details view has more than one row, and
	''' always passes "PrimaryStatus", whichever combo changed.
	''' </summary>
	Private Sub cboPrimaryStatus_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboPrimaryStatus.SelectedIndexChanged, cboSecondaryStatus.SelectedIndexChanged, cboTertiaryStatus.SelectedIndexChanged
		If blnLoading = True Then Exit Sub
		If viewDetails.RowCount > 1 Then CalculateLineItemBalances("PrimaryStatus")
		cmdSave.Enabled = blnCanSave
	End Sub

	''' <summary>
	''' A created-date edit marks the bill as changed, except while the bill is loading.
	''' </summary>
	Private Sub dtpBillCreatedDate_EditValueChanged(sender As Object, e As EventArgs) Handles dtpBillCreatedDate.EditValueChanged
		If blnLoading = True Then Exit Sub
		cmdSave.Enabled = blnCanSave
	End Sub

End Class
