' Connects the billing form's lookup editors to their add and edit forms, and keeps the tertiary
' insurance section matched to the chosen plan. Each quick-add or quick-edit handler maps the
' sending lookup to a code through GetPicklistQCode or GetAddressType. It then opens the matching
' form as a child of frmMain2, passing -1 as the id when adding. Lookup edits only set
' cmdSave.Enabled from blnCanSave, and cmdNew and cmdClose read that state to decide whether to
' prompt about unsaved changes.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Views.Base

Partial Public Class frmBilling
    Inherits System.Windows.Forms.Form

#Region "Insurance"
    ''' <summary>
    ''' Reads the selected plan's row from tblInsurance and uses it to set the tertiary caption and
    ''' the Text and Tag of the print and transmit buttons. An empty EditValue gives an empty row
    ''' array, so every plan value keeps its default below.
    ''' </summary>
    Private Sub lupTertiaryInsurance_EditValueChanged(sender As Object, e As EventArgs) Handles lupTertiaryInsurance.EditValueChanged
        Dim rows() As DataRow = If(Convert.ToString(lupTertiaryInsurance.EditValue) = "", New DataRow() {}, tblInsurance.Select("UID=" & lupTertiaryInsurance.EditValue))
        Dim sQcode As String = ""
        Dim sFormName As String = ""
        ' The value -1 means there is no plan-specific form. It stays -1 when CLAIM_FORM3 is null
        ' or not numeric, such as "abc".
        Dim iForm As Integer = -1
        Dim sXmitName As String = ""
        Dim iXmit As Integer = -1

        If rows.Length > 0 Then
            sQcode = rows(0)("QCODE").ToString
            sFormName = Convert.ToString(rows(0)("CLAIM_FORM3_NAME"))
            If IsNumeric(rows(0)("CLAIM_FORM3").ToString) Then
                iForm = CInt(rows(0)("CLAIM_FORM3").ToString)
            End If
            sXmitName = Convert.ToString(rows(0)("XMIT_FORM3_NAME"))
            If IsNumeric(rows(0)("XMIT_FORM3").ToString) Then
                iXmit = CInt(rows(0)("XMIT_FORM3").ToString)
            End If
        End If

        ' A plan with an empty QCODE is treated like no selection, so both buttons are disabled.
        ' For QCODE "Q1" and display text "Plan", the caption becomes "3. Tertiary: Q1: Plan".
        If sQcode = "" Then
            lcgTertiary.Text = "3. Tertiary"
            cmdPrintTertiary.Enabled = False
            cmdXMitTertiary.Enabled = False
        Else
            lcgTertiary.Text = "3. Tertiary: " & sQcode & ": " & lupTertiaryInsurance.Text
            cmdPrintTertiary.Enabled = True
            cmdXMitTertiary.Enabled = True
            ' Tag holds the form number. A plan value such as 2 is used first, otherwise the
            ' form-level iForm3 and sForm3 are used. The transmit button follows the same rule
            ' with iXmit3 and sXmit3.
            If iForm > -1 Then
                cmdPrintTertiary.Tag = iForm
                cmdPrintTertiary.Text = "Tertiary - " & sFormName
            Else
                cmdPrintTertiary.Tag = iForm3
                cmdPrintTertiary.Text = "Tertiary - " & sForm3
            End If
            If iXmit > -1 Then
                cmdXMitTertiary.Tag = iXmit
                cmdXMitTertiary.Text = "Tertiary - " & sXmitName
            Else
                cmdXMitTertiary.Tag = iXmit3
                cmdXMitTertiary.Text = "Tertiary - " & sXmit3
            End If
        End If
        lblTertiaryName.Text = lcgTertiary.Text
        ' While blnLoading is set, the plan's type and group name are not copied over the fields.
        ' A null INSURANCE_TYPE skips both copies, but Save is still re-enabled.
        If blnLoading = False And rows.Length > 0 Then
            If IsDBNull(rows(0)("INSURANCE_TYPE")) Then
            Else
                lupTertiaryInsType.EditValue = rows(0)("INSURANCE_TYPE")
                txtTertiaryGroupName.Text = Convert.ToString(rows(0)("GROUP_NAME"))
            End If
            cmdSave.Enabled = blnCanSave
        End If
        ' CalculateLineItemBalances runs only when the details grid has more than one row.
        If viewDetails.RowCount > 1 Then
            CalculateLineItemBalances("Tertiary Insurance")
        End If
    End Sub

    ''' <summary>
    ''' Passes the lookup itself as the third argument, while quick edit passes Nothing. The same
    ''' pattern repeats for the secondary and tertiary lookups.
    ''' </summary>
    Private Sub lupPrimaryInsurance_QuickAdd(sender As Object, e As EventArgs) Handles lupPrimaryInsurance.QuickAdd
        Dim fAdd As New frmInsurance(-1, Me, Me.lupPrimaryInsurance)
        fAdd.MdiParent = frmMain2
        fAdd.Show()
    End Sub

    Private Sub lupSecondaryInsurance_QuickAdd(sender As Object, e As EventArgs) Handles lupSecondaryInsurance.QuickAdd
        Dim fAdd As New frmInsurance(-1, Me, Me.lupSecondaryInsurance)
        fAdd.MdiParent = frmMain2
        fAdd.Show()
    End Sub

    Private Sub lupTertiaryInsurance_QuickAdd(sender As Object, e As EventArgs) Handles lupTertiaryInsurance.QuickAdd
        Dim fAdd As New frmInsurance(-1, Me, Me.lupTertiaryInsurance)
        fAdd.MdiParent = frmMain2
        fAdd.Show()
    End Sub

    ''' <summary>
    ''' One handler serves all three insurance lookups and finds the right one through sender. It
    ''' opens a form only for a numeric value above -1, so an empty lookup does nothing.
    ''' </summary>
    Private Sub lupInsurance_QuickEdit(sender As Object, e As EventArgs) Handles lupPrimaryInsurance.QuickEdit, lupTertiaryInsurance.QuickEdit, lupSecondaryInsurance.QuickEdit
        Dim lupInsurance As phxLookupEdit
        lupInsurance = TryCast(sender, phxLookupEdit)
        If lupInsurance IsNot Nothing AndAlso
            IsNumeric(lupInsurance.EditValue) AndAlso
            lupInsurance.EditValue > -1 Then
            Dim fEdit As New frmInsurance(CInt(lupInsurance.EditValue), Me, Nothing)
            fEdit.MdiParent = frmMain2
            fEdit.Show()
        End If
    End Sub

    ''' <summary>
    ''' Any picklist change enables Save, subject to blnCanSave.
    ''' </summary>
    Private Sub lupPicklist_EditValueChanged(sender As Object, e As EventArgs) Handles lupMSPReason.EditValueChanged, lupPrimaryInsType.EditValueChanged, lupSecondaryInsType.EditValueChanged, lupTertiaryInsType.EditValueChanged, lupBillingCat1.EditValueChanged, lupBillingCat2.EditValueChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    ''' <summary>
    ''' Maps a lookup's control Name to the code that frmPicklists is opened with. All three
    ''' insurance-type lookups share "INSTYPE". An unknown name returns "", and the callers then
    ''' open nothing.
    ''' </summary>
    Private Function GetPicklistQCode(ByVal edit As phxLookupEdit) As String
        Select Case edit.Name
            Case "lupBillingCat1"
                Return "BILLCAT1"
            Case "lupBillingCat2"
                Return "BILLCAT2"
            Case "lupPrimaryInsType", "lupSecondaryInsType", "lupTertiaryInsType"
                Return "INSTYPE"
            Case "lupMSPReason"
                Return "MSPREASON"
            Case Else
                Return ""
        End Select
    End Function

    Private Sub lupPicklist_QuickAdd(sender As Object, e As EventArgs) Handles lupMSPReason.QuickAdd, lupPrimaryInsType.QuickAdd, lupSecondaryInsType.QuickAdd, lupTertiaryInsType.QuickAdd, lupBillingCat1.QuickAdd, lupBillingCat2.QuickAdd
        Dim lupEdit As phxLookupEdit = TryCast(sender, phxLookupEdit)
        Dim sQCode As String = GetPicklistQCode(lupEdit)

        If sQCode <> "" Then
            Dim fPick As New frmPicklists(sQCode, Me, -1)
            fPick.MdiParent = frmMain2
            fPick.Show()
        End If
    End Sub

    ''' <summary>
    ''' Editing needs a numeric current value, so with nothing selected the click is ignored.
    ''' </summary>
    Private Sub lupPicklist_QuickEdit(sender As Object, e As EventArgs) Handles lupMSPReason.QuickEdit, lupPrimaryInsType.QuickEdit, lupSecondaryInsType.QuickEdit, lupTertiaryInsType.QuickEdit, lupBillingCat1.QuickEdit, lupBillingCat2.QuickEdit
        Dim lupEdit As phxLookupEdit = TryCast(sender, phxLookupEdit)
        Dim sQCode As String = GetPicklistQCode(lupEdit)

        If sQCode <> "" AndAlso IsNumeric(lupEdit.EditValue) Then
            Dim fPick As New frmPicklists(sQCode, Me, CInt(lupEdit.EditValue))
            fPick.MdiParent = frmMain2
            fPick.Show()
        End If
    End Sub
#End Region

#Region "Providers"
    Private Sub lupAddress_EditValueChanged(sender As Object, e As EventArgs) Handles lupOrderingProvider.EditValueChanged, lupLocation.EditValueChanged, lupReferringProvider.EditValueChanged, lupPurchasedServicesProvider.EditValueChanged, lupPCP.EditValueChanged, lupFacility.EditValueChanged, lupEmployer.EditValueChanged, lupAttorney.EditValueChanged, lupSupervisingProvider.EditValueChanged, lupOperatingProvider.EditValueChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    ''' <summary>
    ''' Maps a lookup's control Name to a one-letter address type, and all six provider lookups
    ''' share "R". An unknown name returns "", which stops the form from opening.
    ''' </summary>
    Private Function GetAddressType(ByVal edit As phxLookupEdit) As String
        Select Case edit.Name
            Case "lupFacility"
                Return "F"
            Case "lupAttorney"
                Return "A"
            Case "lupEmployer"
                Return "E"
            Case "lupSupervisingProvider", "lupPCP", "lupReferringProvider", "lupOrderingProvider", "lupPurchasedServicesProvider", "lupOperatingProvider"
                Return "R"
            Case "lupLocation"
                Return "L"
            Case Else
                Return ""
        End Select
    End Function

    ''' <summary>
    ''' Adding passes -1 and the source lookup, while editing below passes the selected id and
    ''' Nothing.
    ''' </summary>
    Private Sub lupAddress_QuickAdd(sender As Object, e As EventArgs) Handles lupOrderingProvider.QuickAdd, lupPurchasedServicesProvider.QuickAdd, lupSupervisingProvider.QuickAdd, lupReferringProvider.QuickAdd, lupPCP.QuickAdd, lupOperatingProvider.QuickAdd, lupLocation.QuickAdd, lupFacility.QuickAdd, lupEmployer.QuickAdd, lupAttorney.QuickAdd
        Dim lupEdit As phxLookupEdit = TryCast(sender, phxLookupEdit)
        Dim sQCode As String = GetAddressType(lupEdit)

        If sQCode <> "" Then
            Dim fAdd As New frmAddresses(sQCode, -1, Me, lupEdit)
            fAdd.MdiParent = frmMain2
            fAdd.Show()
        End If
    End Sub

    Private Sub lupAddress_QuickEdit(sender As Object, e As EventArgs) Handles lupOrderingProvider.QuickEdit, lupPurchasedServicesProvider.QuickEdit, lupSupervisingProvider.QuickEdit, lupReferringProvider.QuickEdit, lupPCP.QuickEdit, lupOperatingProvider.QuickEdit, lupLocation.QuickEdit, lupFacility.QuickEdit, lupEmployer.QuickEdit, lupAttorney.QuickEdit
        Dim lupEdit As phxLookupEdit = TryCast(sender, phxLookupEdit)
        Dim sQCode As String = GetAddressType(lupEdit)

        If sQCode <> "" AndAlso
            IsNumeric(lupEdit.EditValue) Then
            Dim fAdd As New frmAddresses(sQCode, CInt(lupEdit.EditValue), Me, Nothing)
            fAdd.MdiParent = frmMain2
            fAdd.Show()
        End If
    End Sub
#End Region

    ''' <summary>
    ''' cmdSave.Enabled serves as the unsaved-changes flag. No discards the changes, and Cancel (the
    ''' default button) leaves the bill as it is. Yes goes on only if SaveBill returns True, after
    ''' which ClearBillingFields runs and focus moves to the patient lookup.
    ''' </summary>
    Private Sub cmdNew_Click(sender As Object, e As EventArgs) Handles cmdNew.Click
        If cmdSave.Enabled = True Then
            Select Case MsgBox("You have made changes to this billing. Would you like to save these changes?", vbYesNoCancel + vbDefaultButton3, "Save Billing")
                Case vbNo
                Case vbCancel
                    Exit Sub
                Case vbYes
                    If SaveBill() = False Then Exit Sub
            End Select
        End If
        ClearBillingFields(True)
        lupPatient.Select()
    End Sub

    ''' <summary>
    ''' Uses the same prompt as cmdNew, but the form closes instead of being cleared.
    ''' </summary>
    Private Sub cmdClose_Click(sender As Object, e As EventArgs) Handles cmdClose.Click
        If cmdSave.Enabled = True Then
            Select Case MsgBox("You have made changes to this billing. Would you like to save these changes?", vbYesNoCancel + vbDefaultButton3, "Save Billing")
                Case vbNo
                Case vbCancel
                    Exit Sub
                Case vbYes
                    If SaveBill() = False Then Exit Sub
            End Select
        End If
        Me.Close()
    End Sub

#Region "DETAILS"
    ''' <summary>
    ''' While ckColumnsSwitchAll is checked, the columns switch on every focus change. With
    ''' ckMoreDetails checked, extra fields load for the newly focused row handle, and nothing loads
    ''' when no row is focused, such as in an empty grid.
    ''' </summary>
    Private Sub viewDetails_FocusedRowChanged(sender As Object, e As FocusedRowChangedEventArgs) Handles viewDetails.FocusedRowChanged
        If ckColumnsSwitchAll.Checked = True Then
            ChangeDetailColumns()
        End If
        If ckMoreDetails.Checked = True Then
            If viewDetails.GetFocusedRow Is Nothing Then Exit Sub

            LoadMoreDetailsFields(viewDetails.FocusedRowHandle)
        End If
    End Sub

#End Region

End Class
