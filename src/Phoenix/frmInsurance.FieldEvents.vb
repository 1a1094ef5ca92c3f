' Event handlers for the insurance form: they save and load screen layouts as XML, re-enable Save
' whenever a field changes, fill city and state from a zip code, move to an existing insurance
' when a typed quick code is already in use, look up payer IDs through an EDI connection, and map
' keyboard shortcuts to the form's buttons. The two plan grids work as a pair: each plan row
' stores its participating providers as "ALL", "NONE" or a pipe-joined list of provider UIDs, and
' the provider checklist grid both writes that value and is rebuilt from it. Shared form state
' ties the handlers together, above all blnCanSave for the Save button, blnLoading to suppress
' grid reactions while fields are being filled, iCurrentRow for FillFields, iCurrentLayoutUID
' between the layout menus, and gloLookupResult for the lookup dialog's answer.
Imports System.IO

Partial Public Class frmInsurance
    Inherits System.Windows.Forms.Form

    Private Sub mnuSaveLayout_Click(sender As System.Object, e As System.EventArgs) Handles mnuSaveLayout.Click

        Dim sInsLayoutPath As String
        Dim sInsLayoutFile As String
        ' Layouts go under the all-users application data folder, so every Windows user of the
        ' machine shares the same Layout.xml.
        Dim sPrefix As String = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData)

        sInsLayoutPath = modNotepad.EndingSlash(sPrefix) & "SELRABEX\Phoenix"
        sInsLayoutFile = sInsLayoutPath & "\Layout.xml"

        Dim sXMLData As String = ""

        ' The folder must exist before SaveLayoutToXml can write into it.
        If Directory.Exists(sInsLayoutPath) = False Then
            Directory.CreateDirectory(sInsLayoutPath)
        End If

        ' The old file is removed first so that the text read back below holds only this save.
        If File.Exists(sInsLayoutFile) Then File.Delete(sInsLayoutFile)
        ' The layout control writes its XML to disk, and the file is then read back as text, so
        ' the file acts as the carrier that turns the layout into a string.
        layoutControlInsurance.SaveLayoutToXml(sInsLayoutFile)
        sXMLData = File.ReadAllText(sInsLayoutFile)
        ' The dialog opens in Save mode with the current layout UID, which the load handler sets,
        ' so a layout that was loaded can be saved back under its own UID.
        frmLayouts.InitializeValues("Save", Me, iCurrentLayoutUID, sXMLData)
        frmLayouts.ShowDialog()

    End Sub

    Private Sub mnuLoadLayout_Click(sender As System.Object, e As System.EventArgs) Handles mnuLoadLayout.Click

        Dim iLayoutToLoad As Integer = -1
        Dim sXMLLayout As String = ""

        ' Load mode starts with UID -1 and no XML, because the dialog is the one that picks the
        ' layout.
        frmLayouts.InitializeValues("Load", Me, -1, "")
        If frmLayouts.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' The chosen layout UID is read from this form's Tag once the dialog closes with OK;
            ' this form is passed to the dialog above. A non-numeric Tag, or Cancel, leaves
            ' iLayoutToLoad at -1, and nothing is loaded.
            Dim strTagName As Object = Me.Tag
            If IsNumeric(strTagName) Then
                iLayoutToLoad = CInt(strTagName)
            End If
        End If

        If iLayoutToLoad > -1 Then
            ' The loaded UID is recorded before the query runs, so a later Save Layout refers to
            ' this layout.
            iCurrentLayoutUID = iLayoutToLoad
            Using objCmd As New SqlClient.SqlCommand("SELECT XML FROM FORM_LAYOUTS WHERE UID = @UID;", cnLocal)
                objCmd.Parameters.AddWithValue("@UID", iLayoutToLoad)
                Try
                    Using objDR As SqlClient.SqlDataReader = objCmd.ExecuteReader
                        ' If several rows came back, the loop would keep the XML of the last one;
                        ' if none come back, sXMLLayout stays empty.
                        Do While objDR.Read
                            sXMLLayout = objDR(0)
                        Loop
                    End Using
                Catch ex As Exception
                    ' A query error is only shown to the user; execution goes on and
                    ' LoadThisXMLLayout is still called, with whatever XML was read.
                    MsgBox(ex.Message)
                End Try
            End Using
            LoadThisXMLLayout(sXMLLayout)
        End If

    End Sub

    Private Sub txtInsName_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtInsName.TextChanged

        ' The title is left alone in quick-add mode. Otherwise a disabled Lookup button marks the
        ' quick-edit variant of the form, which gets its own title prefix.
        If modQuickAdd.IsQuickAddMode(iPassedInUID, ctrlCallingControlPassedIn) = False Then
            If cmdLookup.Enabled = False Then
                Me.Text = "Quick Edit Insurance - " & txtInsName.Text
            Else
                Me.Text = "Insurances - " & txtInsName.Text
            End If
        End If

        ' Every edit handler in this file sets Save from blnCanSave, so a change makes Save
        ' available only when that flag is True.
        cmdSave.Enabled = blnCanSave

    End Sub

    Private Sub txtInsAddress1_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtInsAddress1.TextChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub txtInsAddress2_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtInsAddress2.TextChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub chkInactive_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkInactive.CheckedChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub txtInsZip_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtInsZip.TextChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub txtInsCity_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtInsCity.TextChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub txtInsState_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtInsState.TextChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub txtInsPhone_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtInsPhone.TextChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub txtInsFax_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtInsFax.TextChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub txtInsEmail_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtInsEmail.TextChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub txtGroupName_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtGroupName.TextChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub lupInsType_EditValueChanged(sender As System.Object, e As System.EventArgs) Handles lupInsType.EditValueChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub lupFeeSchedule_EditValueChanged(sender As System.Object, e As System.EventArgs) Handles lupFeeSchedule.EditValueChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub txtInsTimelyFilingDays_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtInsTimelyFilingDays.TextChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub txtInsAppealDays_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtInsAppealDays.TextChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub lupInsCat1_EditValueChanged(sender As System.Object, e As System.EventArgs) Handles lupInsCat1.EditValueChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub lupInsCat2_EditValueChanged(sender As System.Object, e As System.EventArgs) Handles lupInsCat2.EditValueChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub lupInsCat3_EditValueChanged(sender As System.Object, e As System.EventArgs) Handles lupInsCat3.EditValueChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub cboInsReceiver_SelectedIndexChanged(sender As System.Object, e As System.EventArgs)
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub txtClaimsPayerID_EditValueChanged(sender As System.Object, e As System.EventArgs)
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub txtEligibilityPayerID_TextChanged(sender As System.Object, e As System.EventArgs)
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub txtInsTimelyFilingDays_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtInsTimelyFilingDays.KeyPress
        ' The two day-count boxes accept only backspace and characters that Char.IsNumber counts
        ' as digits; marking any other key as handled keeps it out of the text box.
        If e.KeyChar = ControlChars.Back Then
            'Do nothing it's the backspace key.
        ElseIf Char.IsNumber(e.KeyChar) Then
            'Do nothing it's a number.
        Else
            e.Handled = True
        End If
    End Sub

    Private Sub txtInsAppealDays_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtInsAppealDays.KeyPress
        ' Same filter as the timely filing days box: backspace and digits pass, and every other
        ' key is dropped.
        If e.KeyChar = ControlChars.Back Then
            'Do nothing, it's the backspace key
        ElseIf Char.IsNumber(e.KeyChar) Then
            'Do nothing, it's a number
        Else
            e.Handled = True
        End If
    End Sub

    Private Sub txtInsZip_LostFocus(sender As System.Object, e As System.EventArgs) Handles txtInsZip.LostFocus

        ' City and state are filled only when the user has not already typed them, so values that
        ' were entered by hand are never overwritten.
        If Me.txtInsCity.Text.Length = 0 And Me.txtInsState.Text.Length < 2 Then
            If Me.txtInsZip.Text.Length > 4 Then
                ' Only the first five characters are used, so "12345-6789" is looked up as
                ' "12345"; the length check above ensures Substring has five characters to take.
                Dim sCityState As String = GetCityStateFromZip(txtInsZip.Text.Substring(0, 5))
                If sCityState = "" Then
                    ' Don't want to give an error here from every load an insurance
                    blnUpdateZip = True
                Else
                    ' The lookup returns city and state separated by character 30: part 0 is the
                    ' city and part 1 is the state.
                    Dim sResults() As String = Split(sCityState, Chr(30))
                    txtInsState.Text = sResults(1)
                    txtInsCity.Text = sResults(0)
                    ' Focus moves to the filled city with its text selected, so the user can
                    ' confirm it or type over it at once.
                    txtInsCity.Focus()
                    txtInsCity.SelectAll()
                End If
            End If
        End If

    End Sub

    Private Sub mnuCustomizeLayout_Click(sender As Object, e As EventArgs) Handles mnuCustomizeLayout.Click

        ' Opens the layout control's own editor, where the user can rearrange items before saving
        ' the layout through the menu above.
        layoutControlInsurance.ShowCustomizationForm()

    End Sub

    Private Sub cmdSave_Click(sender As System.Object, e As System.EventArgs) Handles cmdSave.Click

        SaveFields()

    End Sub

    Private Sub txtQCode_LostFocus(sender As System.Object, e As System.EventArgs) Handles txtQCode.LostFocus

        ' Without any loaded insurance rows, the row lookups below would have nothing to index, so
        ' the handler returns early.
        If tblIns.Rows.Count = 0 Then Exit Sub

        ' The first branch covers a new insurance (iInsUID -1) whose quick code matches one in the
        ' autocomplete list, which is treated as the list of existing codes.
        If txtQCode.Text <> "" And iInsUID = -1 Then
            If txtQCode.AutoCompleteCustomSource.Contains(txtQCode.Text) Then
                If MsgBox("An Insurance already Exists with this quick code. Would you like to go to this insurance now?", MsgBoxStyle.DefaultButton3 + MsgBoxStyle.AbortRetryIgnore + MsgBoxStyle.OkCancel, "Go to Existing Insurance?") = MsgBoxResult.Yes Then
                    ' Rows.Find searches the table's primary key, so this lookup by the trimmed
                    ' quick code relies on that key being the quick code; if no row matches,
                    ' nothing happens.
                    Dim drInsurance As DataRow = tblIns.Rows.Find(txtQCode.Text.Trim)
                    If IsNothing(drInsurance) = False Then
                        ' FillFields shows the row at iCurrentRow, so the index has to be set
                        ' before it is called.
                        iCurrentRow = tblIns.Rows.IndexOf(drInsurance)
                        FillFields()
                    End If
                End If
            End If
        ElseIf txtQCode.Text <> tblIns.Rows(iCurrentRow)!QCODE.ToString And txtQCode.AutoCompleteCustomSource.Contains(txtQCode.Text) Then
            ' This branch runs for an existing insurance whose quick code was changed to another
            ' known code. It jumps straight to that insurance without asking, but only when Lookup
            ' is enabled, which excludes the quick-edit form.
            If cmdLookup.Enabled = True Then
                Dim drInsurance As DataRow = tblIns.Rows.Find(txtQCode.Text.Trim)
                If IsNothing(drInsurance) = False Then
                    iCurrentRow = tblIns.Rows.IndexOf(drInsurance)
                    FillFields()
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' One handler serves all three connection pickers, since any of them only has to re-enable
    ''' Save.
    ''' </summary>
    Private Sub lupClaimConnection_EditValueChanged(sender As System.Object, e As System.EventArgs) Handles lupEligConnection.EditValueChanged, lupClaimConnection.EditValueChanged, lupRTEligConnection.EditValueChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub txtPayerID_ButtonClick(sender As System.Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtPayerID.ButtonClick

        ' The field's button and the F3 key both open the same claim payer ID lookup.
        LookupPayerID()

    End Sub

    Private Sub txtPayerID_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles txtPayerID.KeyDown

        If e.KeyCode = Keys.F3 Then
            LookupPayerID()
        End If

    End Sub

    Private Sub txtEliPayerID_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles txtEliPayerID.KeyDown

        If e.KeyCode = Keys.F3 Then
            LookupEligibilityID()
        End If

    End Sub

    Private Sub txtEliPayerID_ButtonClick(sender As System.Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtEliPayerID.ButtonClick

        LookupEligibilityID()

    End Sub

    Private Sub txtRTPayerID_ButtonClick(sender As System.Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtRTPayerID.ButtonClick

        LookupRealTimeID()

    End Sub

    Private Sub txtRTPayerID_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles txtRTPayerID.KeyDown

        If e.KeyCode = Keys.F3 Then
            LookupRealTimeID()
        End If

    End Sub

    Private Sub LookupPayerID()

        Dim sSQL As String

        ' The insurance's own claim connection takes priority over the default when it is numeric
        ' and not -1; AndAlso keeps the comparison from running on a non-numeric value.
        If IsNumeric(lupClaimConnection.EditValue) AndAlso lupClaimConnection.EditValue > -1 Then
            ' Lists the payer IDs whose source matches the PAYER_ID_SOURCE of the chosen EDI
            ' header, sorted by payer name.
            sSQL = "SELECT PAYER_ID, PAYER_NAME, STATE, CLAIM_TYPE, CLAIM_FORMAT, PAYER_TYPE FROM PAYER_IDS " &
                            "WHERE ID_SOURCE IN (SELECT PAYER_ID_SOURCE FROM EDI_HEADER " &
                            "WHERE UID=" & lupClaimConnection.EditValue & " ) " &
                            "ORDER BY PAYER_NAME"
        ElseIf iDefaultClaimConnection > -1 Then
            sSQL = "SELECT PAYER_ID, PAYER_NAME, STATE, CLAIM_TYPE, CLAIM_FORMAT, PAYER_TYPE FROM PAYER_IDS " &
                            "WHERE ID_SOURCE IN (SELECT PAYER_ID_SOURCE FROM EDI_HEADER " &
                            "WHERE UID=" & iDefaultClaimConnection & " ) " &
                            "ORDER BY PAYER_NAME"
        Else
            ' With neither a connection on the insurance nor a default claim connection there is
            ' no payer ID source to search, so the user is told and no dialog opens.
            MsgBox("Payer IDs are associated with the EDI Connection. There needs to be either an EDI Connection associated with this insurance company, or a default one set in Admin\Preferences for the lookup feature to work.", MsgBoxStyle.OkOnly, "Cannot search for Payer IDs")
            Return
        End If

        ' The lookup dialog gets the query, this form, the PAYER_ID column and the insurance name;
        ' the selection comes back through the global gloLookupResult rather than a return value.
        frmLookup2.InitializeValues(sSQL, Me, "PAYER_ID", "Please Select a Payer ID", txtInsName.Text)

        If frmLookup2.ShowDialog = System.Windows.Forms.DialogResult.OK Then
            ' An empty result leaves the current payer ID as it was, even after OK.
            If gloLookupResult <> "" Then
                txtPayerID.Text = gloLookupResult
            End If
        End If

    End Sub

    ''' <summary>
    ''' Works like LookupPayerID, but uses the eligibility connection and its default and writes the
    ''' result to the eligibility payer ID field.
    ''' </summary>
    Private Sub LookupEligibilityID()

        Dim sSQL As String

        If IsNumeric(lupEligConnection.EditValue) AndAlso lupEligConnection.EditValue > -1 Then
            sSQL = "SELECT PAYER_ID, PAYER_NAME, STATE, CLAIM_TYPE, CLAIM_FORMAT, PAYER_TYPE FROM PAYER_IDS " &
                            "WHERE ID_SOURCE IN (SELECT PAYER_ID_SOURCE FROM EDI_HEADER " &
                            "WHERE UID=" & lupEligConnection.EditValue & " ) " &
                            "ORDER BY PAYER_NAME"
        ElseIf iDefaultEligibilityConnection > -1 Then
            sSQL = "SELECT PAYER_ID, PAYER_NAME, STATE, CLAIM_TYPE, CLAIM_FORMAT, PAYER_TYPE FROM PAYER_IDS " &
                            "WHERE ID_SOURCE IN (SELECT PAYER_ID_SOURCE FROM EDI_HEADER " &
                            "WHERE UID=" & iDefaultEligibilityConnection & " ) " &
                            "ORDER BY PAYER_NAME"
        Else
            MsgBox("Payer IDs are associated with the EDI Connection. There needs to be either an EDI Connection associated with this insurance company, or a default one set in Admin\Preferences for the lookup feature to work.", MsgBoxStyle.OkOnly, "Cannot search for Payer IDs")
            Return
        End If

        frmLookup2.InitializeValues(sSQL, Me, "PAYER_ID", "Please Select a Payer ID", txtInsName.Text)

        If frmLookup2.ShowDialog = System.Windows.Forms.DialogResult.OK Then
            If gloLookupResult <> "" Then
                txtEliPayerID.Text = gloLookupResult
            End If
        End If

    End Sub

    ''' <summary>
    ''' Works like LookupPayerID, but uses the real-time eligibility connection and its default and
    ''' writes the result to the real-time payer ID field.
    ''' </summary>
    Private Sub LookupRealTimeID()

        Dim sSQL As String

        If IsNumeric(lupRTEligConnection.EditValue) AndAlso lupRTEligConnection.EditValue > -1 Then
            sSQL = "SELECT PAYER_ID, PAYER_NAME, STATE, CLAIM_TYPE, CLAIM_FORMAT, PAYER_TYPE FROM PAYER_IDS " &
                            "WHERE ID_SOURCE IN (SELECT PAYER_ID_SOURCE FROM EDI_HEADER " &
                            "WHERE UID=" & lupRTEligConnection.EditValue & " ) " &
                            "ORDER BY PAYER_NAME"
        ElseIf iDefaultRealtimeConnection > -1 Then
            sSQL = "SELECT PAYER_ID, PAYER_NAME, STATE, CLAIM_TYPE, CLAIM_FORMAT, PAYER_TYPE FROM PAYER_IDS " &
                            "WHERE ID_SOURCE IN (SELECT PAYER_ID_SOURCE FROM EDI_HEADER " &
                            "WHERE UID=" & iDefaultRealtimeConnection & " ) " &
                            "ORDER BY PAYER_NAME"
        Else
            MsgBox("Payer IDs are associated with the EDI Connection. There needs to be either an EDI Connection associated with this insurance company, or a default one set in Admin\Preferences for the lookup feature to work.", MsgBoxStyle.OkOnly, "Cannot search for Payer IDs")
            Return
        End If

        frmLookup2.InitializeValues(sSQL, Me, "PAYER_ID", "Please Select a Payer ID", txtInsName.Text)

        If frmLookup2.ShowDialog = System.Windows.Forms.DialogResult.OK Then
            If gloLookupResult <> "" Then
                txtRTPayerID.Text = gloLookupResult
            End If
        End If

    End Sub

    Private Sub txtPayerID_EditValueChanged(sender As System.Object, e As System.EventArgs) Handles txtPayerID.EditValueChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub txtEliPayerID_EditValueChanged(sender As System.Object, e As System.EventArgs) Handles txtEliPayerID.EditValueChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub txtRTPayerID_EditValueChanged(sender As System.Object, e As System.EventArgs) Handles txtRTPayerID.EditValueChanged
        cmdSave.Enabled = blnCanSave
    End Sub

#Region "Key Down Events"
    ''' <summary>
    ''' Keyboard shortcuts call the same click handlers as the buttons, and each one first checks
    ''' that its button is enabled, so a key can never do what the disabled button would block. The
    ''' form receives keys ahead of a focused child control only when KeyPreview is on.
    ''' </summary>
    Private Sub frmInsurance_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        Select Case e.KeyCode
            Case Keys.Escape
                Me.Close()
            Case Keys.F2
                If cmdSave.Enabled = True Then
                    cmdSave_Click(sender, e)
                End If
            Case Keys.PageDown
                If cmdNext.Enabled = True Then
                    cmdNext_Click(sender, e)
                End If
            Case Keys.PageUp
                If cmdPrevious.Enabled = True Then
                    cmdPrevious_Click(sender, e)
                End If
            Case Keys.F3
                If cmdLookup.Enabled = True Then
                    cmdLookup_Click(sender, e)
                End If
            Case Keys.Insert
                If cmdAdd.Enabled = True Then
                    cmdAdd_Click(sender, e)
                End If
        End Select

    End Sub
#End Region

    ''' <summary>
    ''' Keeps the provider checklist consistent and writes its meaning into the selected plan row.
    ''' Row 0 is the All choice, row 1 is the None choice, and rows 2 and up are single providers.
    ''' </summary>
    Private Sub flxPlanParticipatingProviders_CellContentClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles flxPlanParticipatingProviders.CellContentClick

        Dim iRow As Integer
        Dim sUIDs As String = ""
        Dim iProvidersSelected As Integer = 0

        ' While blnLoading is True the grid is being filled by code, so clicks must not rewrite
        ' the plan data.
        If Not blnLoading Then
            If e.RowIndex > -1 And e.ColumnIndex = Me.colPPPSelect.Index Then
                If e.RowIndex = 0 Then
                    ' EditedFormattedValue gives the checkbox state after this click, since the
                    ' cell value is not committed yet during CellContentClick. iRow still holds
                    ' its default of 0 here, so this reads the All row.
                    If Me.flxPlanParticipatingProviders.Rows(iRow).Cells(Me.colPPPSelect.Index).EditedFormattedValue = True Then
                        ' Checking All clears None and every provider.
                        For iRow = 1 To Me.flxPlanParticipatingProviders.Rows.Count - 1
                            Me.flxPlanParticipatingProviders.Rows(iRow).Cells(Me.colPPPSelect.Index).Value = False
                        Next
                    Else
                        ' Unchecking All falls back to None, so one of the three modes is always
                        ' selected.
                        Me.flxPlanParticipatingProviders.Rows(1).Cells(Me.colPPPSelect.Index).Value = True
                        If Me.flxPlanParticipatingProviders.Rows.Count > 2 Then
                            For iRow = 2 To Me.flxPlanParticipatingProviders.Rows.Count - 1
                                Me.flxPlanParticipatingProviders.Rows(iRow).Cells(Me.colPPPSelect.Index).Value = False
                            Next
                        End If
                    End If
                ElseIf e.RowIndex = 1 Then
                    ' None works like All: checking it clears All and all providers, and
                    ' unchecking it falls back to All.
                    If Me.flxPlanParticipatingProviders.Rows(1).Cells(Me.colPPPSelect.Index).EditedFormattedValue = True Then
                        Me.flxPlanParticipatingProviders.Rows(0).Cells(Me.colPPPSelect.Index).Value = False
                        If Me.flxPlanParticipatingProviders.Rows.Count > 2 Then
                            For iRow = 2 To Me.flxPlanParticipatingProviders.Rows.Count - 1
                                Me.flxPlanParticipatingProviders.Rows(iRow).Cells(Me.colPPPSelect.Index).Value = False
                            Next
                        End If
                    Else
                        Me.flxPlanParticipatingProviders.Rows(0).Cells(Me.colPPPSelect.Index).Value = True
                        If Me.flxPlanParticipatingProviders.Rows.Count > 2 Then
                            For iRow = 2 To Me.flxPlanParticipatingProviders.Rows.Count - 1
                                Me.flxPlanParticipatingProviders.Rows(iRow).Cells(Me.colPPPSelect.Index).Value = False
                            Next
                        End If
                    End If
                Else
                    ' Clicking any provider row leaves a specific-provider selection, so both All
                    ' and None are cleared.
                    Me.flxPlanParticipatingProviders.Rows(0).Cells(Me.colPPPSelect.Index).Value = False
                    Me.flxPlanParticipatingProviders.Rows(1).Cells(Me.colPPPSelect.Index).Value = False
                End If

                If Me.flxPlans.SelectedRows.Count > 0 Then
                    ' The selected plan row keeps a stored code in colPlanProviderUIDs and a
                    ' display text in colPlanParticipating.
                    If Me.flxPlanParticipatingProviders.Rows(0).Cells(Me.colPPPSelect.Index).EditedFormattedValue = True Then
                        Me.flxPlans.SelectedRows(0).Cells(Me.colPlanProviderUIDs.Index).Value = "ALL"
                        Me.flxPlans.SelectedRows(0).Cells(Me.colPlanParticipating.Index).Value = "All"
                    ElseIf flxPlanParticipatingProviders.Rows(1).Cells(Me.colPPPSelect.Index).EditedFormattedValue = True Then
                        Me.flxPlans.SelectedRows(0).Cells(Me.colPlanProviderUIDs.Index).Value = "NONE"
                        Me.flxPlans.SelectedRows(0).Cells(Me.colPlanParticipating.Index).Value = "None"
                    Else
                        ' With no provider rows (two rows or fewer) nothing is written, and the
                        ' plan keeps its previous value.
                        If flxPlanParticipatingProviders.Rows.Count > 2 Then
                            For iRow = 2 To Me.flxPlanParticipatingProviders.Rows.Count - 1
                                If Me.flxPlanParticipatingProviders.Rows(iRow).Cells(Me.colPPPSelect.Index).EditedFormattedValue = True Then
                                    ' Each checked provider UID is appended with a pipe. For
                                    ' example, UIDs 12 and 40 give "12|40|", which the trim below
                                    ' turns into "12|40" with the text "2 Providers"; no checked
                                    ' provider gives "" and "0 Providers".
                                    sUIDs &= Me.flxPlanParticipatingProviders.Rows(iRow).Cells(Me.colPPPUID.Index).Value & "|"
                                    iProvidersSelected += 1
                                End If
                            Next
                            If sUIDs <> "" Then
                                sUIDs = sUIDs.Substring(0, sUIDs.Length - 1)
                            End If
                            Me.flxPlans.SelectedRows(0).Cells(Me.colPlanProviderUIDs.Index).Value = sUIDs
                            If iProvidersSelected = 1 Then
                                Me.flxPlans.SelectedRows(0).Cells(Me.colPlanParticipating.Index).Value = "1 Provider"
                            Else
                                Me.flxPlans.SelectedRows(0).Cells(Me.colPlanParticipating.Index).Value = iProvidersSelected & " Providers"
                            End If
                        End If
                    End If
                End If
            End If
        End If

    End Sub

    Private Sub flxPlans_CellContentClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles flxPlans.CellContentClick

        ' Clicking a plan's select cell shows the participating providers panel; nothing in this
        ' file hides it again.
        If e.RowIndex > -1 And e.ColumnIndex = Me.colPlanSelectPP.Index Then
            Me.lciPlanParticipatingProviders.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Always
        End If

    End Sub

    ''' <summary>
    ''' Rebuilds the provider checklist from the selected plan's stored code, which is the reverse
    ''' of the encoding written in the checklist click handler.
    ''' </summary>
    Private Sub flxPlans_SelectionChanged(sender As System.Object, e As System.EventArgs) Handles flxPlans.SelectionChanged

        Dim iRow As Integer
        Dim sUIDs As String = ""

        If Me.flxPlans.RowCount > 0 Then
            If Me.flxPlans.SelectedRows.Count > 0 Then
                ' An empty code is treated as "ALL", so a plan with no provider data shows All as
                ' checked.
                If Convert.ToString(Me.flxPlans.SelectedRows(0).Cells(Me.colPlanProviderUIDs.Index).Value) = "ALL" _
                        Or Convert.ToString(Me.flxPlans.SelectedRows(0).Cells(Me.colPlanProviderUIDs.Index).Value) = "" Then
                    Me.flxPlanParticipatingProviders.Rows(0).Cells(Me.colPPPSelect.Index).Value = True
                    For iRow = 1 To Me.flxPlanParticipatingProviders.Rows.Count - 1
                        Me.flxPlanParticipatingProviders.Rows(iRow).Cells(Me.colPPPSelect.Index).Value = False
                    Next
                ElseIf Convert.ToString(Me.flxPlans.SelectedRows(0).Cells(Me.colPlanProviderUIDs.Index).Value) = "NONE" Then
                    ' The loop clears every row, including row 0 that was just set, and then only
                    ' None is checked.
                    Me.flxPlanParticipatingProviders.Rows(0).Cells(Me.colPPPSelect.Index).Value = True
                    For iRow = 0 To Me.flxPlanParticipatingProviders.Rows.Count - 1
                        Me.flxPlanParticipatingProviders.Rows(iRow).Cells(Me.colPPPSelect.Index).Value = False
                    Next
                    Me.flxPlanParticipatingProviders.Rows(1).Cells(Me.colPPPSelect.Index).Value = True
                ElseIf Convert.ToString(Me.flxPlans.SelectedRows(0).Cells(Me.colPlanProviderUIDs.Index).Value).Contains("|") _
                        Or IsNumeric(Me.flxPlans.SelectedRows(0).Cells(Me.colPlanProviderUIDs.Index).Value) Then
                    ' A pipe or a single number means specific providers, so All and None are
                    ' cleared and each provider row is checked by whether its trimmed UID followed
                    ' by a pipe appears in the list.
                    Me.flxPlanParticipatingProviders.Rows(0).Cells(Me.colPPPSelect.Index).Value = False
                    Me.flxPlanParticipatingProviders.Rows(1).Cells(Me.colPPPSelect.Index).Value = False
                    sUIDs = Convert.ToString(Me.flxPlans.SelectedRows(0).Cells(Me.colPlanProviderUIDs.Index).Value)
                    ' The trailing pipe lets every provider UID be tested as "UID|". Example:
                    ' "12|40" becomes "12|40|", and the row with UID 40 matches "40|"; a single
                    ' provider's bare "12" becomes "12|".
                    If Not sUIDs.EndsWith("|") Then
                        sUIDs &= "|"
                    End If
                    If Me.flxPlanParticipatingProviders.Rows.Count > 2 Then
                        For iRow = 2 To Me.flxPlanParticipatingProviders.Rows.Count - 1
                            Me.flxPlanParticipatingProviders.Rows(iRow).Cells(Me.colPPPSelect.Index).Value = sUIDs.Contains(Convert.ToString(Me.flxPlanParticipatingProviders.Rows(iRow).Cells(Me.colPPPUID.Index).Value).Trim & "|")
                        Next
                    End If
                Else
                    ' Any other stored value falls back to showing All.
                    Me.flxPlanParticipatingProviders.Rows(0).Cells(Me.colPPPSelect.Index).Value = True
                    For iRow = 1 To Me.flxPlanParticipatingProviders.Rows.Count - 1
                        Me.flxPlanParticipatingProviders.Rows(iRow).Cells(Me.colPPPSelect.Index).Value = False
                    Next
                End If
            End If
        End If

    End Sub

    Private Sub flxPlans_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles flxPlans.CellValueChanged

        ' Changes made while the form is loading are ignored, so filling the grid does not turn
        ' Save on.
        If Not blnLoading Then
            ' Header cells report an index of -1, so only real cell edits enable Save.
            If e.RowIndex > -1 And e.ColumnIndex > -1 Then
                cmdSave.Enabled = blnCanSave
            End If

            If e.RowIndex > -1 And e.ColumnIndex = Me.colPlanName.Index Then
                ' A plan that was just named and has no participation set defaults to All, keeping
                ' the display text and the stored code in step with each other.
                If Convert.ToString(Me.flxPlans.Rows(e.RowIndex).Cells(Me.colPlanParticipating.Index).Value) = "" Then
                    Me.flxPlans.Rows(e.RowIndex).Cells(Me.colPlanParticipating.Index).Value = "All"
                    Me.flxPlans.Rows(e.RowIndex).Cells(Me.colPlanProviderUIDs.Index).Value = "ALL"
                End If
            End If
        End If

    End Sub

End Class
