' Switches the billing detail grid between a fixed payment column layout and a per-user custom
' layout stored as bytes in the CUSTOM_GRIDS table, and handles the patient, subscriber,
' guarantor, case and provider lookup editors. Both layout routines hold blnLoadingGrid True while
' they change columns, set sCurrentGridType to "P" and finish with
' ApplyColumnFormattingToDetailGrid; the custom routine falls back to the default one when no
' stored layout is read. A patient change may prompt to save an existing billing, then updates
' captions and refills the case list through FillCaseTable. A case change may ask for
' confirmation, then fills fields through FillFieldsFromCase. QuickAdd and QuickEdit events open
' patient, guarantor, case or provider forms as MDI children of frmMain2, and the provider grid
' editor's handlers share _currentSearchText with its popup filter.
Imports System.ComponentModel
Imports System.IO
Imports DevExpress.Data.Filtering
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Views.Grid

Partial Public Class frmBilling
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Hides every column, shows twelve fixed columns with set widths and order, sets captions and
    ''' restores focus; blnLoadingGrid stays True until formatting has been applied at the end.
    ''' </summary>
    Private Sub SetGridToDefaultPaymentLayout()
        'Columns shown in this layout:  DOS_From, Provider, TRANSACTION_CODE, Amount, Extended, Check_Number, Reason_Code, Note, Patient_Payments, Insurance_Payments, Adjustments, Balance
        Dim iFocusedColumnPosition As Int32
        Dim sFocusedFieldName As String

        blnLoadingGrid = True
        gridDetails.BeginUpdate()

        ' The focused field and position are captured before any column is hidden, because hiding
        ' columns changes VisibleIndex values.
        sFocusedFieldName = viewDetails.FocusedColumn.FieldName
        iFocusedColumnPosition = viewDetails.FocusedColumn.VisibleIndex

        ' Hiding everything first means any column not named below stays hidden, whatever layout
        ' was shown before.
        For i As Int32 = 0 To viewDetails.Columns.Count - 1
            viewDetails.Columns(i).Visible = False
        Next

        'Keep this layout, in terms of hiding columns, the same as in the frmTransCodeLayout.cmdDefaultPayment_Click handler.
        ''''''''''''''''''''''''''BEGIN LAYOUT CODE''''''''''''''''''''''''
        viewDetails.Columns("DOS_From").Visible = True
        viewDetails.Columns("Provider").Visible = True
        viewDetails.Columns("TRANSACTION_CODE").Visible = True
        viewDetails.Columns("Amount").Visible = True
        viewDetails.Columns("Extended").Visible = True
        viewDetails.Columns("Check_Number").Visible = True
        viewDetails.Columns("Reason_Code").Visible = True
        viewDetails.Columns("Note").Visible = True
        viewDetails.Columns("Patient_Payments").Visible = True
        viewDetails.Columns("Insurance_Payments").Visible = True
        viewDetails.Columns("Adjustments").Visible = True
        viewDetails.Columns("Balance").Visible = True

        'Widths
        viewDetails.Columns("DOS_From").Width = 90
        viewDetails.Columns("Provider").Width = 100
        viewDetails.Columns("TRANSACTION_CODE").Width = 80
        viewDetails.Columns("Amount").Width = 80
        viewDetails.Columns("Extended").Width = 80
        viewDetails.Columns("Check_Number").Width = 200
        viewDetails.Columns("Reason_Code").Width = 80
        viewDetails.Columns("Note").Width = 200
        viewDetails.Columns("Patient_Payments").Width = 80
        viewDetails.Columns("Insurance_Payments").Width = 80
        viewDetails.Columns("Adjustments").Width = 80
        viewDetails.Columns("Balance").Width = 80

        'Visible Index
        viewDetails.Columns("DOS_From").VisibleIndex = 0
        viewDetails.Columns("Provider").VisibleIndex = 1
        viewDetails.Columns("TRANSACTION_CODE").VisibleIndex = 2
        viewDetails.Columns("Amount").VisibleIndex = 3
        viewDetails.Columns("Extended").VisibleIndex = 4
        viewDetails.Columns("Check_Number").VisibleIndex = 5
        viewDetails.Columns("Reason_Code").VisibleIndex = 6
        viewDetails.Columns("Note").VisibleIndex = 7
        viewDetails.Columns("Patient_Payments").VisibleIndex = 8
        viewDetails.Columns("Insurance_Payments").VisibleIndex = 9
        viewDetails.Columns("Adjustments").VisibleIndex = 10
        viewDetails.Columns("Balance").VisibleIndex = 11
        ''''''''''''''''''''END LAYOUT CODE'''''''''''''''''''''''''


        'Captions
        viewDetails.Columns("TRANSACTION_CODE").Caption = "Transaction Code"
        viewDetails.Columns("DOS_From").Caption = "DOS From"
        viewDetails.Columns("DOS_To").Caption = "DOS To"
        viewDetails.Columns("DXPointers").Caption = "DX Pointers"
        viewDetails.Columns("Patient_Payments").Caption = "Patient Payments"
        viewDetails.Columns("Insurance_Payments").Caption = "Insurance Payments"
        viewDetails.Columns("Check_Number").Caption = "Check Number"
        viewDetails.Columns("Reason_Code").Caption = "Reason Code"

        'Try to set the focused column back to what it was previously before this layout change.
        'This is a nice little enhancement to the usability of this form.
        If viewDetails.Columns(sFocusedFieldName).Visible = True Then
            viewDetails.FocusedColumn = viewDetails.Columns(sFocusedFieldName)
        ElseIf iFocusedColumnPosition < viewDetails.VisibleColumns.Count Then
            viewDetails.FocusedColumn = viewDetails.VisibleColumns(iFocusedColumnPosition)
        Else
            viewDetails.FocusedColumn = viewDetails.VisibleColumns(0)
        End If

        sCurrentGridType = "P"
        gridDetails.EndUpdate()
        ' Formatting runs after EndUpdate so it applies to the final set of visible columns.
        ApplyColumnFormattingToDetailGrid()
        blnLoadingGrid = False
    End Sub

    ''' <summary>
    ''' Reads the saved layout for iPayDetailGridLayoutUID and restores it into the grid. When
    ''' nothing is read, it clears the user's saved choice and shows the default payment layout
    ''' instead.
    ''' </summary>
    Private Sub SetGridToCustomPaymentLayout()
        ' Starting from an empty array lets the Length check below detect both "no row found" and
        ' "query failed".
        Dim bteLayout() As Byte = {}
        'The user has specified a custom grid UID and expects it to be shown. However, the grid's layout must be derived from the CUSTOM_GRIDS table.
        blnLoadingGrid = True

        'Attempt to load the layout of an existing layout saved in the database.
        Using cmdSQL As New SqlClient.SqlCommand("SELECT LAYOUT FROM CUSTOM_GRIDS WHERE UID=@UID AND AREA = 'BILLING' AND SELECTION = 'CUSTOM_PAYMENT_GRID'", cnLocal)
            ' Only the UID is a parameter; the area and selection are fixed in the SQL text.
            cmdSQL.Parameters.AddWithValue("@UID", iPayDetailGridLayoutUID)
            Try
                Using sqlData As SqlClient.SqlDataReader = cmdSQL.ExecuteReader
                    ' If several rows match, the last one read is kept.
                    While sqlData.Read
                        bteLayout = sqlData(0)
                    End While
                End Using
            Catch ex As Exception
                ' Any exception while reading is shown in a message box and leaves bteLayout
                ' empty, which leads to the fallback branch below.
                MsgBox(ex.Message)
            End Try
        End Using

        'Sanity check.  Ensure that the UID selected actually references a grid layout in the CUSTOM_GRIDS table.
        If bteLayout.Length = 0 Then
            'This grid layout doesn't exist in the CUSTOM_GRIDS table and therefore is an error.  This probably means that someone chose a custom layout in the CUSTOM_GRIDS
            'table but then deleted said custom grid layout from that table.  Therefore, deleting the appropriate row in the USER_SETTINGS table is now necessary.
            iPayDetailGridLayoutUID = -1

            ' Removing the USER_SETTINGS row keyed by the user text in frmMain2.lblCurrentUser,
            ' along with resetting iPayDetailGridLayoutUID to -1, stops later loads from pointing
            ' at the missing layout again.
            Using cmdSQL As New SqlClient.SqlCommand("DELETE FROM USER_SETTINGS WHERE USER_CODE=@USER AND AREA = 'BILLING' AND SELECTION = 'CUSTOM_PAYMENT_GRID'", cnLocal)
                cmdSQL.Parameters.AddWithValue("@USER", frmMain2.lblCurrentUser.Text)
                Try
                    cmdSQL.ExecuteNonQuery()
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            End Using

            ' The default routine sets and clears blnLoadingGrid and applies formatting itself; on
            ' return, this method clears the flag again and applies formatting a second time.
            SetGridToDefaultPaymentLayout()
        Else
            'Loading an existing custom layout that exists in the database.
            Using sm As New MemoryStream(bteLayout)
                ' The position is reset to 0 so that restoring reads the layout from the first
                ' byte.
                sm.Position = 0
                blnLoadingGrid = True
                gridDetails.BeginUpdate()
                ' Column visibility, order and widths come from the saved bytes. The captions set
                ' by the default layout are not applied in this branch.
                viewDetails.RestoreLayoutFromStream(sm)
                gridDetails.EndUpdate()
                blnLoadingGrid = False
            End Using

            ' sCurrentGridType is set here only for a successful restore; in the fallback branch,
            ' the default layout sets it.
            sCurrentGridType = "P"
        End If

        blnLoadingGrid = False
        ApplyColumnFormattingToDetailGrid()
    End Sub

    ''' <summary>
    ''' When not loading and an existing billing is open, unsaved changes (shown by cmdSave being
    ''' enabled) prompt Yes/No/Cancel. Yes saves first, Yes or No then clears the billing fields,
    ''' and Cancel leaves the method before captions and the case table are refreshed.
    ''' </summary>
    Private Sub lupPatient_EditValueChanged(sender As Object, e As System.EventArgs) Handles lupPatient.EditValueChanged
        If Not blnLoading Then
            ' iCurrentPTID takes the new value before the prompt, so it keeps that value even when
            ' the user cancels.
            iCurrentPTID = lupPatient.EditValue
            If IsNumeric(lupPatient.EditValue) = True And IsNumeric(txtBilling.Text) = True Then
                If cmdSave.Enabled = True Then
                    Select Case MsgBox("You have made changes to this billing. Would you like to save these changes?", MsgBoxStyle.YesNoCancel Or MsgBoxStyle.DefaultButton3, "Save Billing")
                        Case Is = MsgBoxResult.Cancel
                            Exit Sub
                        Case Is = MsgBoxResult.Yes
                            SaveBill()
                    End Select
                End If
                ClearBillingFields(False)
            End If
        End If

        ' Caption and title updates run even while blnLoading is True.
        lcgGeneral.Text = "General Information"
        If IsNumeric(lupPatient.EditValue) = False Then
            Me.Text = "Billing"
        Else
            ' The filter is built from the numeric edit value, e.g. 42 gives "UID=42"; this branch
            ' runs only when the value is numeric.
            Dim drTemp() As DataRow = tblPatLookup.Select("UID=" & lupPatient.EditValue)
            If drTemp.Length > 0 Then lcgGeneral.Text = "General Information - " & drTemp(0)("LNAME") & ", " & drTemp(0)("FNAME")
            ' Example: patient text P and billing 1005 give "Billing - P (1005)". A txtBilling of
            ' "New" gives "(New)", and negative patient IDs give plain "Billing".
            If txtBilling.Text <> "" And lupPatient.EditValue > -1 Then
                Me.Text = "Billing - " & lupPatient.Text & " (" & txtBilling.Text & ")"
            ElseIf lupPatient.EditValue > -1 Then
                Me.Text = "Billing - " & lupPatient.Text
            Else
                Me.Text = "Billing"
            End If
        End If


        ' FillCaseTable runs for every patient change that is not cancelled, including changes
        ' made while loading.
        FillCaseTable()


    End Sub

    ''' <summary>
    ''' Common EditValueChanged handler for lupPrimarySubscriberPatient,
    ''' lupSecondarySubscriberPatient, and lupTertiarySubscriberPatient
    ''' </summary>
    Private Sub lupSubscriberPatient_EditValueChanged(sender As Object, e As EventArgs) Handles lupPrimarySubscriberPatient.EditValueChanged, lupSecondarySubscriberPatient.EditValueChanged, lupTertiarySubscriberPatient.EditValueChanged
        ' The search text is updated even while loading; the save button is only touched when not
        ' loading, and then takes the value of blnCanSave.
        Dim lookUpEdit As LookUpEdit = TryCast(sender, LookUpEdit)
        If lookUpEdit IsNot Nothing Then _currentSearchText = lookUpEdit.Text
        If Not blnLoading Then cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub lupPatient_QuickAdd(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lupPatient.QuickAdd
        ' Each subscriber QuickAdd opens a new-record frmPatient (ID -1) tied to the editor that
        ' raised the event. Show is modeless, so the handler returns at once.
        Dim frmPat As frmPatient = New frmPatient(-1, Me, lupPatient, Nothing)

        frmPat.MdiParent = frmMain2
        frmPat.Show()
    End Sub

    Private Sub lupPrimarySubscriberPatient_QuickAdd(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lupPrimarySubscriberPatient.QuickAdd
        Dim frmPat As frmPatient = New frmPatient(-1, Me, lupPrimarySubscriberPatient, Nothing)

        frmPat.MdiParent = frmMain2
        frmPat.Show()
    End Sub

    Private Sub lupSecondarySubscriberPatient_QuickAdd(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lupSecondarySubscriberPatient.QuickAdd
        Dim frmPat As frmPatient = New frmPatient(-1, Me, lupSecondarySubscriberPatient, Nothing)

        frmPat.MdiParent = frmMain2
        frmPat.Show()
    End Sub

    Private Sub lupTertiarySubscriberPatient_QuickAdd(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lupTertiarySubscriberPatient.QuickAdd
        Dim frmPat As frmPatient = New frmPatient(-1, Me, lupTertiarySubscriberPatient, Nothing)

        frmPat.MdiParent = frmMain2
        frmPat.Show()
    End Sub

    ''' <summary>
    ''' Shared by all four patient editors: it opens the existing patient only when the sender's
    ''' value is numeric, and passes no editor to the form.
    ''' </summary>
    Private Sub lupPatient_QuickEdit(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lupPatient.QuickEdit, lupPrimarySubscriberPatient.QuickEdit, lupSecondarySubscriberPatient.QuickEdit, lupTertiarySubscriberPatient.QuickEdit
        Dim luTemp As phxLookupEdit = TryCast(sender, phxLookupEdit)
        Dim frmPat As frmPatient

        If luTemp IsNot Nothing AndAlso IsNumeric(luTemp.EditValue) = True Then
            frmPat = New frmPatient(CInt(luTemp.EditValue), Me, Nothing, Nothing)

            frmPat.MdiParent = frmMain2
            frmPat.Show()
        End If
    End Sub

    ''' <summary>
    ''' Unlike the subscriber-patient handler, this one updates the search text only when not
    ''' loading.
    ''' </summary>
    Private Sub lupPrimarySubscriberGuarantor_EditValueChanged(ByVal sender As System.Object,
                                                               ByVal e As System.EventArgs) _
        Handles lupTertiarySubscriberGuarantor.EditValueChanged, lupSecondarySubscriberGuarantor.EditValueChanged, lupPrimarySubscriberGuarantor.EditValueChanged
        If Not blnLoading Then
            Dim lookUpEdit As LookUpEdit = TryCast(sender, LookUpEdit)
            If lookUpEdit IsNot Nothing Then _currentSearchText = lookUpEdit.Text
            cmdSave.Enabled = blnCanSave
        End If
    End Sub

    Private Sub lupGuarantor_QuickAdd(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lupPrimarySubscriberGuarantor.QuickAdd, lupSecondarySubscriberGuarantor.QuickAdd,
                                                                                                          lupTertiarySubscriberGuarantor.QuickAdd
        Dim luTemp As phxLookupEdit = TryCast(sender, phxLookupEdit)
        Dim frmGuar As New frmGuarantor(-1, Me, luTemp, "", "", "")

        frmGuar.MdiParent = frmMain2
        frmGuar.Show()
    End Sub

    Private Sub lupGuarantor_QuickEdit(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lupPrimarySubscriberGuarantor.QuickEdit, lupSecondarySubscriberGuarantor.QuickEdit,
                                                                                                             lupTertiarySubscriberGuarantor.QuickEdit
        Dim luTemp As phxLookupEdit = TryCast(sender, phxLookupEdit)
        Dim intCurrentRow As Integer
        Dim frmGuar As frmGuarantor

        If luTemp IsNot Nothing AndAlso IsNumeric(luTemp.EditValue) = True Then
            ' intCurrentRow holds the guarantor lookup's EditValue, which is passed as the record
            ' ID to frmGuarantor.
            intCurrentRow = luTemp.EditValue
            frmGuar = New frmGuarantor(intCurrentRow, Me, Nothing, "", "", "")
            frmGuar.MdiParent = frmMain2
            frmGuar.Show()
        End If
    End Sub

    ''' <summary>
    ''' The confirmation applies only when the billing already exists (numeric txtBilling) and a
    ''' case was already set. Any answer but Yes cancels the change, so the old case stays and
    ''' EditValueChanged is not raised for it.
    ''' </summary>
    Private Sub lupCase_EditValueChanging(sender As Object, e As ChangingEventArgs) Handles lupCase.EditValueChanging
        If Not blnLoading And IsNumeric(txtBilling.Text) And IsNumeric(e.OldValue) Then 'If the transaction exists already and the value is changing
            If e.OldValue <> e.NewValue Then
                If MsgBox("You are attempting to change the case for an existing billing. This will change all of the insurance information as well. Are you sure you wish to continue?", MsgBoxStyle.YesNoCancel Or MsgBoxStyle.DefaultButton3, "Confirm Change") <> MsgBoxResult.Yes Then e.Cancel = True
            End If
        End If
    End Sub

    Private Sub lupCase_EditValueChanged(sender As Object, e As EventArgs) Handles lupCase.EditValueChanged
        If Not blnLoading And IsNumeric(lupCase.EditValue) Then
            ' Values of -1 or lower mean no case, so nothing is filled.
            If lupCase.EditValue > -1 Then
                FillFieldsFromCase(lupCase.EditValue)
                ' A billing not yet saved is marked "New" and gets a created date if it has none:
                ' dtpDefaultEntryDate when later than 1/1/1900, otherwise Today.
                If Not IsNumeric(txtBilling.Text) Then
                    txtBilling.EditValue = "New"
                    If Not IsDate(dtpBillCreatedDate.EditValue) Then
                        ' The string "01/01/1900" means January 1 whether it is read month-first
                        ' or day-first.
                        If dtpDefaultEntryDate > CType("01/01/1900", Date) Then
                            dtpBillCreatedDate.EditValue = dtpDefaultEntryDate
                        Else
                            dtpBillCreatedDate.EditValue = Today
                        End If
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' A case needs a patient ID of 0 or more. AfterCaseSaved is passed to frmCase as the callback
    ''' for the newly saved case.
    ''' </summary>
    Private Sub lupCase_QuickAdd(sender As Object, e As EventArgs) Handles lupCase.QuickAdd
        If Not IsNumeric(lupPatient.EditValue) OrElse CType(lupPatient.EditValue, Integer) < 0 Then
            MsgBox("Please select a patient before attempting to add a case.",, "You pressed insert on the case field")
        Else
            Dim luTemp As phxLookupEdit = TryCast(sender, phxLookupEdit)
            Dim frmCase = New frmCase(CInt(lupPatient.EditValue), -1, AddressOf AfterCaseSaved, Me)

            frmCase.MdiParent = frmMain2
            frmCase.Show()
        End If
    End Sub

    ''' <summary>
    ''' The case table is refilled before the new UID is selected, so the lookup can find it.
    ''' Setting EditValue raises the changing and changed handlers above, which may prompt the user
    ''' and fill fields from the case.
    ''' </summary>
    Private Sub AfterCaseSaved(ByVal newUID As Int32)
        FillCaseTable()

        lupCase.EditValue = newUID
    End Sub

    ''' <summary>
    ''' Opens the current case without a callback, so the case list is not refilled after edits made
    ''' there.
    ''' </summary>
    Private Sub lupCase_QuickEdit(sender As Object, e As EventArgs) Handles lupCase.QuickEdit
        Dim frmCase = New frmCase(CInt(lupPatient.EditValue), CInt(lupCase.EditValue), Nothing, Nothing)

        frmCase.MdiParent = frmMain2
        frmCase.Show()
    End Sub


    ''' <summary>
    ''' Keys for the provider editor in the detail grid. F3 resets the search text and data source
    ''' and then opens the popup in AutoSearch mode.
    ''' </summary>
    Private Sub riProviderLookupEdit_KeyDown(sender As Object, e As KeyEventArgs)
        Select Case e.KeyCode
            Case Keys.F3 'F3 (Open LookUp Dropdown)
                Dim editor As LookUpEdit = TryCast(viewDetails.ActiveEditor, LookUpEdit)
                If editor IsNot Nothing Then
                    editor.Properties.SearchMode = SearchMode.AutoSearch
                    editor.Properties.DataSource = tblProvider
                    editor.Text = ""
                    _currentSearchText = ""
                    editor.ShowPopup()
                End If
            Case Keys.Insert 'Insert (Add New)
                ' CloseEditor ends the active edit before the row to remember is computed.
                viewDetails.CloseEditor()

                If viewDetails.IsNewItemRow(viewDetails.FocusedRowHandle) Then
                    ' For the new-item row, -1 is passed to frmProvider; otherwise the row's
                    ' visible index is passed.
                    iQuickAddProviderRow = -1
                Else
                    iQuickAddProviderRow = viewDetails.GetVisibleIndex(viewDetails.FocusedRowHandle)
                End If

                Dim frmProv As New frmProvider(-1, Me, Nothing, iQuickAddProviderRow)

                frmProv.MdiParent = frmMain2
                frmProv.Show()
            Case e.Control And Keys.E
                Dim lue As LookUpEdit = TryCast(sender, LookUpEdit)
                If lue IsNot Nothing Then
                    Dim intCurrentRow As Integer = lue.EditValue
                    Dim frmProv As New frmProvider(intCurrentRow, Me, Nothing, -1)

                    frmProv.MdiParent = frmMain2
                    frmProv.Show()
                End If
            ' Up and Down are marked handled while the popup is closed, so the editor does not act
            ' on them; with the popup open they pass through.
            Case Keys.Up, Keys.Down
                Dim sndrEditor As LookUpEdit = TryCast(sender, LookUpEdit)
                If sndrEditor IsNot Nothing Then
                    If Not sndrEditor.IsPopupOpen Then
                        e.Handled = True
                    End If
                End If
        End Select
    End Sub

    ''' <summary>
    ''' An empty search text leaves the popup unfiltered. Otherwise rows match when the text appears
    ''' in QCODE, FULL_NAME or ADDRESS1.
    ''' </summary>
    Private Sub riProviderLookupEdit_PopupFilter(sender As Object, e As PopupFilterEventArgs)
        If String.IsNullOrEmpty(_currentSearchText) Then Return
        ' escape single quotes for the filter expression
        Dim filterText As String = _currentSearchText.Replace("'", "''")
        e.Criteria = CriteriaOperator.Parse($"Contains([QCODE], '{filterText}') OR Contains([FULL_NAME], '{filterText}') OR Contains([ADDRESS1], '{filterText}')")
    End Sub


    Private Sub riProviderLookupEdit_EditValueChanged(sender As Object, e As EventArgs)
        Dim sndrEditor As LookUpEdit = TryCast(sender, LookUpEdit)
        If sndrEditor IsNot Nothing Then _currentSearchText = sndrEditor.Text
    End Sub

    Private Sub riProviderLookupEdit_CloseUp(sender As Object, e As CloseUpEventArgs)
        ' CloseUp and QueryPopUp change the shared riProviderLookupEdit item rather than the
        ' sender, so AutoSearch is on only from popup request until close, and typing outside the
        ' popup uses OnlyInPopup.
        riProviderLookupEdit.SearchMode = SearchMode.OnlyInPopup

    End Sub

    Private Sub riProviderLookupEdit_QueryPopUp(sender As Object, e As CancelEventArgs)
        riProviderLookupEdit.SearchMode = SearchMode.AutoSearch
    End Sub


End Class
