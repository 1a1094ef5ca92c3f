' Keeps the patient form's save state in step with user edits, fills city and state from a zip
' code, and drives section navigation, case switching and insurance header captions. Nearly every
' field handler sets cmdSave.Enabled from blnCanSave, so the save button doubles as the patient
' dirty flag; the case group's fourth header button, at index 3, plays the same part for case
' data. cboActiveCase_SelectedIndexChanged reads both flags to prompt before FillCaseFields
' replaces the case fields. Insurance lookups read tblInsurance and copy type and group name only
' while blnLoading is False, so programmatic loads leave the fields as loaded.
Imports System.ComponentModel
Imports DevExpress.XtraEditors.ButtonPanel
Imports DevExpress.XtraBars.Navigation
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraLayout

Partial Public Class frmPatient
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Opens the system's default mail handler with a mailto: link, but only when the text is
    ''' non-empty and contains an @; no other address check is made.
    ''' </summary>
    Private Sub txtWorkEmail_ButtonClick(sender As Object, e As EventArgs) Handles txtWorkEmail.ButtonClick
        'send this in client
        If txtWorkEmail.Text <> "" And txtWorkEmail.Text.Contains("@") Then
            Process.Start("mailto:" & txtWorkEmail.Text)
        End If
    End Sub

    ''' <summary>
    ''' Fills city and state from the zip only when both are effectively blank: city empty and state
    ''' under two characters. The zip must have at least five characters, so "1234" does nothing.
    ''' </summary>
    Private Sub txtZip_LostFocus(sender As Object, e As EventArgs) Handles txtZip.LostFocus
        If txtCity.Text.Length = 0 And txtState.Text.Length < 2 Then
            If txtZip.Text.Length > 4 Then
                ' The lookup returns city and state joined by Chr(30), the ASCII record separator:
                ' element 0 is the city and element 1 is the state. For example "Springfield" &
                ' Chr(30) & "IL" gives city Springfield and state IL.
                Dim strZip As String = GetCityStateFromZip(txtZip.Text)
                If strZip = "" Then
                    ' An empty result means the zip was not found; the flag is only set here, and
                    ' city and state stay blank.
                    blnUpdateZip = True
                Else
                    Dim aryStrings() As String = Split(strZip, Chr(30))
                    ' Setting these texts fires their TextChanged handlers below, so filling them
                    ' also re-enables the save button.
                    txtState.Text = aryStrings(1)
                    txtCity.Text = aryStrings(0)
                    ' Focus moves to the city with its text selected, so the user can accept the
                    ' looked-up city or type over it.
                    txtCity.Focus()
                    txtCity.SelectAll()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Each change handler in this run re-enables the save button only if blnCanSave allows saving;
    ''' cmdSave.Enabled then marks unsaved patient edits, which cboActiveCase_SelectedIndexChanged
    ''' reads before switching cases.
    ''' </summary>
    Private Sub txtLastName_TextChanged(sender As Object, e As EventArgs) Handles txtLastName.TextChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub txtFirstName_TextChanged(sender As Object, e As EventArgs) Handles txtFirstName.TextChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub chkInactive_CheckedChanged(sender As Object, e As EventArgs) Handles chkInactive.CheckedChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub txtMiddleInitial_TextChanged(sender As Object, e As EventArgs) Handles txtMiddleInitial.TextChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub txtNickname_TextChanged(sender As Object, e As EventArgs) Handles txtNickname.TextChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub txtAddress1_TextChanged(sender As Object, e As EventArgs) Handles txtAddress1.TextChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub txtAddress2_TextChanged(sender As Object, e As EventArgs) Handles txtAddress2.TextChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub txtCity_TextChanged(sender As Object, e As EventArgs) Handles txtCity.TextChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub txtState_TextChanged(sender As Object, e As EventArgs) Handles txtState.TextChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub cboGender_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboGender.SelectedIndexChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub cboIdentityGender_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboIdentityGender.SelectedIndexChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub dtpDOB_TextChanged(sender As Object, e As EventArgs) Handles dtpDOB.TextChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub txtHomePhone_TextChanged(sender As Object, e As EventArgs) Handles txtHomePhone.TextChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub txtMobilePhone_TextChanged(sender As Object, e As EventArgs) Handles txtMobilePhone.TextChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub txtWorkPhone_TextChanged(sender As Object, e As EventArgs) Handles txtWorkPhone.TextChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub txtWorkExt_TextChanged(sender As Object, e As EventArgs) Handles txtWorkExt.TextChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub cboMarital_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboMarital.SelectedIndexChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    ''' <summary>
    ''' The race token editor raises SelectedItemsChanged rather than TextChanged, so this handler
    ''' catches adding or removing a token.
    ''' </summary>
    Private Sub tknRace_SelectedItemsChanged(sender As Object, e As System.ComponentModel.ListChangedEventArgs) Handles tknRace.SelectedItemsChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub txtSSN_TextChanged(sender As Object, e As EventArgs) Handles txtSSN.TextChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub cboEthnicity_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboEthnicity.SelectedIndexChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub cboLanguage_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboLanguage.SelectedIndexChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub dtpNewPatientDate_TextChanged(sender As Object, e As EventArgs) Handles dtpNewPatientDate.TextChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub dtpLastVisit_TextChanged(sender As Object, e As EventArgs) Handles dtpLastVisit.TextChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub txtEmail_TextChanged(sender As Object, e As EventArgs) Handles txtEmail.TextChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    ''' <summary>
    ''' This handler, named txtPhone, is wired to txtAlternatePhone1.
    ''' </summary>
    Private Sub txtPhone_TextChanged(sender As Object, e As EventArgs) Handles txtAlternatePhone1.TextChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub txtFax_TextChanged(sender As Object, e As EventArgs) Handles txtFax.TextChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    ''' <summary>
    ''' This handler, named txtOtherPhone, is wired to txtAlternatePhone2.
    ''' </summary>
    Private Sub txtOtherPhone_TextChanged(sender As Object, e As EventArgs) Handles txtAlternatePhone2.TextChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub txtWorkEmail_TextChanged(sender As Object, e As EventArgs) Handles txtWorkEmail.TextChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub txtEmergencyContactName_TextChanged(sender As Object, e As EventArgs) Handles txtEmergencyContactName.TextChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub txtEmergencyContactPhone_TextChanged(sender As Object, e As EventArgs) Handles txtEmergencyContactPhone.TextChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub txtEmergencyContactNote_TextChanged(sender As Object, e As EventArgs) Handles txtEmergencyContactNote.TextChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub txtGuardian_TextChanged(sender As Object, e As EventArgs) Handles txtGuardian.TextChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub txtNoteReminderCode_TextChanged(sender As Object, e As EventArgs)
        cmdSave.Enabled = blnCanSave
    End Sub


    Private Sub txtImageReminder_TextChanged(sender As Object, e As EventArgs)
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub cboDeathStatus_SelectedIndexChanged(sender As Object, e As EventArgs)
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub txtArStatusCode_TextChanged(sender As Object, e As EventArgs)
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub dtpDateOfDeath_TextChanged(sender As Object, e As EventArgs) Handles dtpDateOfDeath.TextChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    ''' <summary>
    ''' Saving goes through SaveFields, the same routine the case-change prompt calls when the user
    ''' answers Yes.
    ''' </summary>
    Private Sub cmdSave_Click(sender As Object, e As EventArgs) Handles cmdSave.Click
        SaveFields()
    End Sub

    ''' <summary>
    ''' Each accordion element's Tag holds the name of a layout group in LayoutControlPatients.
    ''' Clicking it collapses the other sections and opens the named group together with every group
    ''' above it.
    ''' </summary>
    Private Sub accSections_Click(sender As Object, e As ElementClickEventArgs) Handles accSections.ElementClick
        Dim objAccElement As AccordionControlElement = e.Element
        If objAccElement Is Nothing Then
            Exit Sub
        End If

        Dim objGroup As LayoutControlGroup
        ' TryCast gives Nothing when the named item is missing or is not a group, and the handler
        ' then exits without changing the layout.
        objGroup = TryCast(LayoutControlPatients.Items.FindByName(objAccElement.Tag.ToString), LayoutControlGroup)

        If objGroup Is Nothing Then
            Exit Sub
        End If

        ' BeginUpdate and EndUpdate batch the collapses into one relayout instead of one per
        ' group.
        lcgPatientDemos.BeginUpdate()

        Me.ExpandAll(False, Nothing)

        ' Only the direct children of lcgPatientDemos are collapsed here; plain layout items are
        ' skipped by the type test.
        For Each nxtGroup As BaseLayoutItem In lcgPatientDemos.Items
            If TypeOf nxtGroup Is LayoutGroup Then
                Dim objLayoutGroup As LayoutControlGroup
                objLayoutGroup = nxtGroup
                objLayoutGroup.Expanded = False
            End If
        Next

        lcgPatientDemos.EndUpdate()
        ' Focus goes to the first control inside the target group before it is expanded.
        LayoutControlPatients.FocusHelper.FocusFirstInGroup(objGroup, False)
        objGroup.Expanded = True

        ' A group nested inside a collapsed parent stays hidden. The loop walks up the Parent
        ' chain, expanding each ancestor, and stops at the first parent that is not a
        ' LayoutControlGroup.
        If objGroup.Parent IsNot Nothing Then
            Dim objLayoutGroup As LayoutControlGroup
            objLayoutGroup = TryCast(objGroup.Parent, LayoutControlGroup)
            Do While objLayoutGroup IsNot Nothing
                objLayoutGroup.Expanded = True

                objLayoutGroup = TryCast(objLayoutGroup.Parent, LayoutControlGroup)
            Loop
        End If
    End Sub

    Private Sub splitNav_SplitterMoved(sender As Object, e As SplitterEventArgs) Handles splitNav.SplitterMoved
        ' Caps the navigation pane at 220 pixels after a drag. Dragging the splitter to 300 snaps
        ' it back to 220; smaller widths are kept.
        If splitNav.SplitterDistance > 220 Then
            splitNav.SplitterDistance = 220
        End If

    End Sub

    ''' <summary>
    ''' Header button 0 expands every section and header button 1 collapses them all. A click on any
    ''' other header button does nothing.
    ''' </summary>
    Private Sub lcgDemographics_CustomButtonClick(sender As Object, e As DevExpress.XtraBars.Docking2010.BaseButtonEventArgs)
        If e.Button Is CType(sender, LayoutControlGroup).CustomHeaderButtons(0) Then
            ExpandAll(True, Nothing)
        ElseIf e.Button Is CType(sender, LayoutControlGroup).CustomHeaderButtons(1) Then
            ExpandAll(False, Nothing)
        End If
    End Sub

    Private Sub cboActiveCase_SelectedIndexChanged(sender As Object, e As EventArgs)

        ' While blnLoading is set, the prompts are skipped and the new case's fields load straight
        ' away.
        If blnLoading = False Then

            'save fields if user wishes
            If cmdSave.Enabled Then
                ' Only Yes saves. No goes on to change case without saving the patient fields,
                ' and Cancel stops the case change.
                Dim strAnswerActivate As MsgBoxResult = MsgBox("You have some unsaved changes. Would you like to save these changes before changing case?", MsgBoxStyle.YesNoCancel, "Save Changes?")
                If strAnswerActivate = MsgBoxResult.Yes Then
                    SaveFields()
                ElseIf strAnswerActivate = MsgBoxResult.Cancel Then
                    Exit Sub
                End If
            End If

            'save case if user wishes
            If lcgCase.CustomHeaderButtons.Count > 3 Then
                If lcgCase.CustomHeaderButtons(3).Properties.Enabled Then
                    Dim strAnswerActivate As MsgBoxResult = MsgBox("You have some unsaved changes to the case information. Would you like to save these changes before changing case?", MsgBoxStyle.YesNoCancel, "Save Changes?")
                    If strAnswerActivate = MsgBoxResult.Yes Then
                        ' A failed case save stops the switch, so case edits are not overwritten
                        ' by FillCaseFields. A No answer skips the save and lets the switch go
                        ' ahead.
                        If SaveCase() = False Then
                            Exit Sub
                        End If
                    ElseIf strAnswerActivate = MsgBoxResult.Cancel Then
                        Exit Sub
                    End If
                End If
            End If
        End If

        ' Runs after any Yes or No answers, or at once during loading; a Cancel in either prompt
        ' returns before this point.
        FillCaseFields()

        'set save button back
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub lupCaseSecondaryInsType_EditValueChanged(sender As Object, e As EventArgs) Handles lupCaseSecondaryInsType.EditValueChanged
        ' The MSP reason lookup is available only when the secondary insurance type is "MB"; any
        ' other value, including empty, disables it.
        If lupCaseSecondaryInsType.EditValue = "MB" Then
            lupCaseMSPReason.Enabled = True
        Else
            lupCaseMSPReason.Enabled = False
        End If

        ' A change of insurance type counts as a case edit, so the case save button is enabled,
        ' subject to blnCanSave.
        If lcgCase.CustomHeaderButtons.Count > 3 Then
            lcgCase.CustomHeaderButtons(3).Properties.Enabled = blnCanSave 'enable case save button
        End If
        EnableCaseSaveButton()
    End Sub

    Private Sub lupCasePrimaryInsurance_TextChanged(sender As Object, e As EventArgs) Handles lupCasePrimaryInsurance.TextChanged
        ' A numeric EditValue of -1 or less, or a non-numeric one, counts as no insurance chosen
        ' and resets the caption to its plain label.
        If IsNumeric(lupCasePrimaryInsurance.EditValue) AndAlso lupCasePrimaryInsurance.EditValue > -1 Then
            ' The UID is put straight into the DataTable.Select filter text, so it must be
            ' numeric, which the IsNumeric check above ensures.
            Dim aryInsRows() As DataRow = tblInsurance.Select("UID=" & lupCasePrimaryInsurance.EditValue)
            If aryInsRows.Length > 0 Then
                ' The caption combines the NAME column with the lookup's display text. For
                ' example, NAME "Plan A" shown as "PA" gives "1. Primary Insurance: Plan A (PA)".
                lcgCase1Ins1.Text = "1. Primary Insurance: " & Convert.ToString(aryInsRows(0).Item("NAME")) & " (" & lupCasePrimaryInsurance.Text & ")"

                ' Type and group name are copied only for user picks. During loading the stored
                ' case values are kept instead of the insurance defaults.
                If blnLoading = False Then
                    If IsNumeric(aryInsRows(0).Item("INSURANCE_TYPE")) Then
                        lupCasePrimaryInsType.EditValue = aryInsRows(0).Item("INSURANCE_TYPE")
                    End If
                    ' Convert.ToString turns a DBNull group name into an empty string rather than
                    ' throwing.
                    txtCasePrimaryGroupName.Text = Convert.ToString(aryInsRows(0).Item("GROUP_NAME"))
                End If
            Else
                lcgCase1Ins1.Text = "1. Primary Insurance"
            End If
        Else
            lcgCase1Ins1.Text = "1. Primary Insurance"
        End If

        ' The accordion entry for the primary insurance is kept in step with the group caption,
        ' once that entry exists.
        If accPrimaryName IsNot Nothing Then
            accPrimaryName.Text = lcgCase1Ins1.Text
        End If

        ' The change marks the case as edited by enabling header button 3, subject to blnCanSave,
        ' before EnableCaseSaveButton runs.
        If lcgCase.CustomHeaderButtons.Count > 0 Then
            lcgCase.CustomHeaderButtons(3).Properties.Enabled = blnCanSave 'enable case save button
        End If
        EnableCaseSaveButton()
    End Sub

    ''' <summary>
    ''' Same steps as the primary insurance handler, applied to the second insurance slot and its
    ''' own caption, type, group name and accordion entry.
    ''' </summary>
    Private Sub lupCaseSecondaryIns_TextChanged(sender As Object, e As EventArgs) Handles lupCaseSecondaryIns.TextChanged

        If IsNumeric(lupCaseSecondaryIns.EditValue) AndAlso lupCaseSecondaryIns.EditValue > -1 Then

            Dim aryInsRows() As DataRow = tblInsurance.Select("UID=" & lupCaseSecondaryIns.EditValue)
            If aryInsRows.Length > 0 Then
                lcgCase1Ins2.Text = "2. Secondary Insurance: " & Convert.ToString(aryInsRows(0).Item("NAME")) & " (" & lupCaseSecondaryIns.Text & ")"

                If blnLoading = False Then
                    If IsNumeric(aryInsRows(0).Item("INSURANCE_TYPE")) Then
                        ' Setting the secondary type here fires
                        ' lupCaseSecondaryInsType_EditValueChanged, which also switches the MSP
                        ' reason lookup on or off.
                        lupCaseSecondaryInsType.EditValue = aryInsRows(0).Item("INSURANCE_TYPE")
                    End If
                    txtCaseSecondaryGroupName.Text = Convert.ToString(aryInsRows(0).Item("GROUP_NAME"))
                End If
            Else
                lcgCase1Ins2.Text = "2. Secondary Insurance"
            End If
        Else
            lcgCase1Ins2.Text = "2. Secondary Insurance"
        End If

        If accSecondaryName IsNot Nothing Then
            accSecondaryName.Text = lcgCase1Ins2.Text
        End If

        If lcgCase.CustomHeaderButtons.Count > 0 Then
            lcgCase.CustomHeaderButtons(3).Properties.Enabled = blnCanSave 'enable case save button
        End If
        EnableCaseSaveButton()
    End Sub

    ''' <summary>
    ''' Same steps as the primary insurance handler, applied to the third insurance slot.
    ''' </summary>
    Private Sub lupCaseTertiaryIns_TextChanged(sender As Object, e As EventArgs) Handles lupCaseTertiaryIns.TextChanged
        If IsNumeric(lupCaseTertiaryIns.EditValue) AndAlso lupCaseTertiaryIns.EditValue > -1 Then
            Dim aryInsRows() As DataRow = tblInsurance.Select("UID=" & lupCaseTertiaryIns.EditValue)
            If aryInsRows.Length > 0 Then
                lcgCase1Ins3.Text = "3. Tertiary Insurance: " & Convert.ToString(aryInsRows(0).Item("NAME")) & " (" & lupCaseTertiaryIns.Text & ")"

                If blnLoading = False Then
                    If IsNumeric(aryInsRows(0).Item("INSURANCE_TYPE")) Then
                        lupCaseTertiaryInsType.EditValue = aryInsRows(0).Item("INSURANCE_TYPE")
                    End If
                    txtCaseTertiaryGroupName.Text = Convert.ToString(aryInsRows(0).Item("GROUP_NAME"))
                End If
            Else
                lcgCase1Ins3.Text = "3. Tertiary Insurance"
            End If
        Else
            lcgCase1Ins3.Text = "3. Tertiary Insurance"
        End If

        If accTertiaryName IsNot Nothing Then
            accTertiaryName.Text = lcgCase1Ins3.Text
        End If

        If lcgCase.CustomHeaderButtons.Count > 0 Then
            lcgCase.CustomHeaderButtons(3).Properties.Enabled = blnCanSave 'enable case save button
        End If
        EnableCaseSaveButton()
    End Sub

    ''' <summary>
    ''' The patient category lookups report edits through SaveStateChanged, not TextChanged, and the
    ''' handler then applies the same save-button rule as the other fields.
    ''' </summary>
    Private Sub lupPatCat1_TextChanged(sender As Object, e As EventArgs) Handles lupPatCat1.SaveStateChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub lupPatCat2_TextChanged(sender As Object, e As EventArgs) Handles lupPatCat2.SaveStateChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    ''' <summary>
    ''' Builds the shared diagnosis-code lookup editor over g_tblDxCodes, using QCODE as both the
    ''' shown text and the stored value. Typed text is forced to upper case and autocompleted
    ''' against the codes.
    ''' </summary>
    Private Sub SetupDXLookup()
        replupDX = New RepositoryItemLookUpEdit
        With replupDX
            .DataSource = g_tblDxCodes
            .DisplayMember = "QCODE"
            .ValueMember = "QCODE"
            .NullText = ""
            .AllowMouseWheel = True
            .SelectFirstRowOnEnterKey = DevExpress.Utils.DefaultBoolean.True
            .SearchMode = SearchMode.AutoComplete
            .TextEditStyle = TextEditStyles.Standard
            .CharacterCasing = CharacterCasing.Upper
            .NullText = ""
            ' PopulateColumns creates one popup column for each column of the data source. The UID
            ' column must exist in g_tblDxCodes, because the next line hides it by name.
            .PopulateColumns()
            .Columns("UID").Visible = False
            .PopupWidth = 600
        End With
        ' The handlers are attached to the new repository item each time this runs; an item made
        ' by an earlier call keeps whatever handlers it already had.
        AddHandler replupDX.EditValueChanged, AddressOf replupDX_EditValueChanged
        AddHandler replupDX.PopupFilter, AddressOf replupDX_PopupFilter
        AddHandler replupDX.KeyDown, AddressOf replupDX_KeyDown
        AddHandler replupDX.CloseUp, AddressOf replupDX_CloseUp
        AddHandler replupDX.QueryPopUp, AddressOf replupDX_QueryPopUp
        AddHandler replupDX.ProcessNewValue, AddressOf replupDX_ProcessNewValue
    End Sub

End Class
