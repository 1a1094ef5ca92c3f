' Handles the billing form's lookups for provider, transaction code, place of service and
' insurance, keeping the header, the detail editors and the line-item grid in step. A provider
' change fills the single untouched detail row and, outside loading, fills supervising provider,
' facility and location from the PROVIDER table when they are still -1. The transaction-code and
' POS grid editors share `_currentSearchText`: EditValueChanged handlers write it and PopupFilter
' handlers turn it into a Contains filter, while QueryPopUp and CloseUp switch the repository item
' between AutoSearch and AutoComplete. Insurance changes read the matching tblInsurance row to set
' captions, the print and transmit buttons' Tag and text, and the fee schedule, then recalculate
' line balances. Quick add and edit actions open MDI child forms under frmMain2, passing Me plus a
' lookup or a row index.
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports Phoenix.modMain
Imports DevExpress.XtraGrid.Views.Grid
Imports System.Data.SqlClient
Imports System.ComponentModel
Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraScheduler
Imports DevExpress.XtraGrid.Columns
Imports Newtonsoft.Json

Partial Public Class frmBilling
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The first block runs even while blnLoading is set; only the database defaults below are
    ''' skipped during loading.
    ''' </summary>
    Private Sub lupProvider_EditValueChanged(sender As Object, e As EventArgs) Handles lupProvider.EditValueChanged

        ' Copies the provider into the grid only when there is exactly one detail row and it has
        ' no transaction code yet, so rows the user has filled in are left alone.
        If Convert.ToString(lupProvider.EditValue) <> "" And viewDetails.RowCount = 1 Then
            If Convert.ToString(viewDetails.GetRowCellValue(0, "TRANSACTION_CODE")) = "" Then
                viewDetails.SetRowCellValue(0, "PROVIDER", lupProvider.EditValue)
            End If
        End If

        If Not blnLoading Then
            If IsNumeric(lupProvider.EditValue) Then
                ' A value of -1 means no provider, so no defaults are fetched for it.
                If lupProvider.EditValue > -1 Then

                    ' Each default is filled only while it is still -1, so a value the user
                    ' already chose is kept. Each of the three blocks runs its own query on
                    ' cnLocal. A failure shows the message and exits, which skips the remaining
                    ' blocks and the cmdSave update at the end.
                    If lupSupervisingProvider.EditValue = -1 Then
                        Using objCommand As SqlCommand = New SqlCommand("SELECT SUPERVISING_PROVIDER FROM PROVIDER WHERE UID=@UID", cnLocal)
                            objCommand.Parameters.AddWithValue("@UID", lupProvider.EditValue)
                            Try
                                Using myReader As SqlDataReader = objCommand.ExecuteReader
                                    ' If several rows come back, the last numeric value wins. A
                                    ' non-numeric value, such as DBNull, leaves the lookup
                                    ' unchanged.
                                    While myReader.Read
                                        If IsNumeric(myReader(0)) Then
                                            lupSupervisingProvider.EditValue = myReader(0)
                                        End If
                                    End While
                                End Using
                            Catch ex As Exception
                                MsgBox(ex.Message)
                                Exit Sub
                            End Try
                        End Using
                    End If

                    If lupFacility.EditValue = -1 Then
                        Using objCommand As SqlCommand = New SqlCommand("SELECT FACILITY FROM PROVIDER WHERE UID=@UID", cnLocal)
                            objCommand.Parameters.AddWithValue("@UID", lupProvider.EditValue)
                            Try
                                Using myReader As SqlDataReader = objCommand.ExecuteReader
                                    While myReader.Read
                                        If IsNumeric(myReader(0)) Then
                                            lupFacility.EditValue = myReader(0)
                                        End If
                                    End While
                                End Using
                            Catch ex As Exception
                                MsgBox(ex.Message)
                                Exit Sub
                            End Try
                        End Using
                    End If

                    If lupLocation.EditValue = -1 Then
                        Using objCommand As SqlCommand = New SqlCommand("SELECT LOCATION FROM PROVIDER WHERE UID=@UID", cnLocal)
                            objCommand.Parameters.AddWithValue("@UID", lupProvider.EditValue)
                            Try
                                Using myReader As SqlDataReader = objCommand.ExecuteReader
                                    While myReader.Read
                                        If IsNumeric(myReader(0)) Then
                                            lupLocation.EditValue = myReader(0)
                                        End If
                                    End While
                                End Using
                            Catch ex As Exception
                                MsgBox(ex.Message)
                                Exit Sub
                            End Try
                        End Using
                    End If

                End If
            End If
        End If

        ' Reapplies the save permission after the defaults may have changed other lookups.
        cmdSave.Enabled = blnCanSave

    End Sub

    ''' <summary>
    ''' Serves both the header and detail provider lookups. The sender is passed to the new provider
    ''' form along with -1 and -2, so the form is tied to the lookup that asked for it.
    ''' </summary>
    Private Sub lupProvider_QuickAdd(sender As Object, e As EventArgs) Handles lupProvider.QuickAdd, lupDetailProvider.QuickAdd

        Dim oLookup As Phoenix.phxLookupEdit
        oLookup = TryCast(sender, Phoenix.phxLookupEdit)

        Dim mdi As New frmProvider(-1, Me, oLookup, -2)
        mdi.MdiParent = frmMain2
        mdi.Show()

    End Sub

    ''' <summary>
    ''' Opens the provider currently selected in whichever lookup raised the event. Unlike quick
    ''' add, no lookup is passed, and the last argument is -1.
    ''' </summary>
    Private Sub lupProvider_QuickEdit(sender As Object, e As EventArgs) Handles lupProvider.QuickEdit, lupDetailProvider.QuickEdit

        Dim oLookup As Phoenix.phxLookupEdit
        oLookup = TryCast(sender, Phoenix.phxLookupEdit)

        If oLookup IsNot Nothing Then

            If IsNumeric(oLookup.EditValue) Then

                Dim mdi As New frmProvider(oLookup.EditValue, Me, Nothing, -1)
                mdi.MdiParent = frmMain2
                mdi.Show()

            End If

        End If

    End Sub

    Private Sub lupDetailProvider_EditValueChanged(sender As Object, e As EventArgs) Handles lupDetailProvider.EditValueChanged
        cmdDetailsOK.Enabled = True
    End Sub

    ''' <summary>
    ''' Marking the event handled keeps text that matches no code from being added as a new list
    ''' item.
    ''' </summary>
    Private Sub lupDetailCode_ProcessNewValue(sender As Object, e As ProcessNewValueEventArgs) Handles lupDetailCode.ProcessNewValue
        e.Handled = True
    End Sub

    ''' <summary>
    ''' Text that matches no transaction code resets the editor to -1 instead of being added to the
    ''' list.
    ''' </summary>
    Private Sub riTransactionCodeLookupEdit_ProcessNewValue(sender As Object, e As ProcessNewValueEventArgs)

        Dim oLookup As DevExpress.XtraEditors.LookUpEdit
        oLookup = TryCast(sender, DevExpress.XtraEditors.LookUpEdit)

        If oLookup IsNot Nothing Then

            oLookup.EditValue = -1

        End If

        e.Handled = True

    End Sub

    Private Sub riTransactionCodeLookupEdit_KeyDown(sender As Object, e As KeyEventArgs)

        ' Key shortcuts for the transaction-code editor inside the details grid.
        Select Case e.KeyCode
            Case Keys.F3

                ' F3 works on the grid's active editor. It restores the full tblTransactionCodes
                ' source, then clears both the text and `_currentSearchText`, so PopupFilter
                ' returns early and the popup lists every code.
                Dim oEdit As DevExpress.XtraEditors.LookUpEdit = TryCast(viewDetails.ActiveEditor, DevExpress.XtraEditors.LookUpEdit)
                If oEdit IsNot Nothing Then

                    oEdit.Properties.SearchMode = SearchMode.AutoSearch
                    oEdit.Properties.DataSource = tblTransactionCodes
                    oEdit.Text = ""
                    _currentSearchText = ""
                    oEdit.ShowPopup()

                End If

            Case Keys.Insert

                ' Commits the pending cell value first. The focused row's visible index is stored
                ' in iQuickAddTransactionCodeRow, or -1 when the focused row is the new-item row,
                ' and is passed to the new transaction-code form.
                viewDetails.CloseEditor()

                If viewDetails.IsNewItemRow(viewDetails.FocusedRowHandle) Then
                    iQuickAddTransactionCodeRow = -1
                Else
                    iQuickAddTransactionCodeRow = viewDetails.GetVisibleIndex(viewDetails.FocusedRowHandle)
                End If

                Dim mdi As New frmTransactionCodes(-1, Me, iQuickAddTransactionCodeRow)
                mdi.MdiParent = frmMain2
                mdi.Show()

            ' CInt(True) is -1, so with Control held the expression is 69 And -1 = 69, which
            ' equals Keys.E. Without Control it is 69 And 0 = 0, so plain E does not match.
            Case Asc("E") And CInt(e.Control)

                Dim oEdit As DevExpress.XtraEditors.LookUpEdit = TryCast(sender, DevExpress.XtraEditors.LookUpEdit)
                If oEdit IsNot Nothing Then

                    ' Opens the code currently in the editor, with -2 as the row argument rather
                    ' than a row index.
                    Dim mdi As New frmTransactionCodes(oEdit.EditValue, Me, -2)
                    mdi.MdiParent = frmMain2
                    mdi.Show()

                End If

            Case Keys.Up, Keys.Down

                Dim oLookup As DevExpress.XtraEditors.LookUpEdit
                oLookup = TryCast(sender, DevExpress.XtraEditors.LookUpEdit)

                If oLookup IsNot Nothing Then

                    ' While the popup is closed, Up and Down are marked handled so the editor does
                    ' not act on them. While it is open, they move through the list.
                    If Not oLookup.IsPopupOpen Then
                        e.Handled = True
                    End If

                End If

        End Select

    End Sub

    ' Store current search text so we can filter inside PopupFilter

    Private Sub riTransactionCodeLookupEdit_PopupFilter(sender As Object, e As PopupFilterEventArgs)

        ' With no search text, no criteria are set and the popup is not filtered. Otherwise,
        ' doubling single quotes keeps the text inside the criteria literal, so a'b becomes
        ' 'a''b'. Rows whose QCODE or Description contains the text are kept.
        If String.IsNullOrEmpty(_currentSearchText) Then Return

        ' Escape single quotes
        Dim s = _currentSearchText.Replace("'", "''")

        ' This applies to both display lookups and edit lookups
        e.Criteria = DevExpress.Data.Filtering.CriteriaOperator.Parse(
            $"Contains([QCODE], '{s}') OR Contains([Description], '{s}')"
        )

    End Sub

    ''' <summary>
    ''' Records what was typed for PopupFilter. The same field is written by lupDetailCode and
    ''' rilupPOS, so the editor typed into last decides the filter.
    ''' </summary>
    Private Sub riTransactionCodeLookupEdit_EditValueChanged(sender As Object, e As EventArgs)

        ' User typed in display lookup
        Dim oLookup = TryCast(sender, DevExpress.XtraEditors.LookUpEdit)

        If oLookup IsNot Nothing Then
            _currentSearchText = oLookup.Text
        End If

    End Sub

    ''' <summary>
    ''' CloseUp and QueryPopUp (below) change the shared repository item, not the sender. The popup
    ''' opens in AutoSearch, and the closed editor goes back to AutoComplete.
    ''' </summary>
    Private Sub riTransactionCodeLookupEdit_CloseUp(sender As Object, e As CloseUpEventArgs)

        riTransactionCodeLookupEdit.SearchMode = SearchMode.AutoComplete

    End Sub

    Private Sub riTransactionCodeLookupEdit_QueryPopUp(sender As Object, e As CancelEventArgs)

        riTransactionCodeLookupEdit.SearchMode = SearchMode.AutoSearch

    End Sub

    ''' <summary>
    ''' Updates the shared search text before anything else, so the filter follows this editor even
    ''' when the value is not numeric.
    ''' </summary>
    Private Sub lupDetailCode_EditValueChanged(sender As Object, e As EventArgs) Handles lupDetailCode.EditValueChanged

        ' 26.1.1: User typed in edit lookup
        _currentSearchText = lupDetailCode.Text

        If IsNumeric(lupDetailCode.EditValue) Then

            ' UID is compared as a quoted string here, while the insurance handlers compare it
            ' unquoted.
            Dim dr As DataRow() = tblTransactionCodes.Select("UID='" & lupDetailCode.EditValue & "'")

            If dr.Length > 0 Then

                ' Code types 1 to 6 and P enable the payment group. Every other type, including an
                ' empty one, disables it.
                Select Case dr(0)("CODE_TYPE").ToString

                    Case "1", "2", "3", "4", "5", "6", "P"
                        lcgDetailPayments.Enabled = True

                    Case Else
                        lcgDetailPayments.Enabled = False

                End Select

                ' Defaults from the code are applied only outside loading, so saved detail values
                ' are not overwritten when a record opens.
                If Not blnLoading Then

                    If IsNumeric(dr(0)("Payment_Type")) Then
                        ' Only indexes strictly below Count - 1 are used. For example, with 5
                        ' items, Payment_Type values 0 to 3 are selected, while 4 and above leave
                        ' the combo unchanged.
                        If dr(0)("Payment_Type") < cboDetailPaymentMethod.Properties.Items.Count - 1 Then
                            cboDetailPaymentMethod.SelectedIndex = dr(0)("Payment_Type")
                        End If
                    End If

                    ' Convert.ToString turns DBNull into an empty string, so a code with no CPT or
                    ' modifiers clears these boxes.
                    txtDetailCPT.EditValue = Convert.ToString(dr(0)("CPT"))
                    txtDetailM1.EditValue = Convert.ToString(dr(0)("M1"))
                    txtDetailM2.EditValue = Convert.ToString(dr(0)("M2"))
                    txtDetailM3.EditValue = Convert.ToString(dr(0)("M3"))
                    txtDetailM4.EditValue = Convert.ToString(dr(0)("M4"))

                End If

            End If

        End If

        ' The OK button is enabled on any change, even when no code row matched.
        cmdDetailsOK.Enabled = True

    End Sub

    ''' <summary>
    ''' Follows the same steps as the Insert key in the grid's transaction-code editor.
    ''' </summary>
    Private Sub lupDetailCode_QuickAdd(sender As Object, e As EventArgs) Handles lupDetailCode.QuickAdd

        viewDetails.CloseEditor()

        If viewDetails.IsNewItemRow(viewDetails.FocusedRowHandle) Then
            iQuickAddTransactionCodeRow = -1
        Else
            iQuickAddTransactionCodeRow = viewDetails.GetVisibleIndex(viewDetails.FocusedRowHandle)
        End If

        Dim mdi As New frmTransactionCodes(-1, Me, iQuickAddTransactionCodeRow)
        mdi.MdiParent = frmMain2
        mdi.Show()

    End Sub

    Private Sub lupDetailCode_QuickEdit(sender As Object, e As EventArgs) Handles lupDetailCode.QuickEdit

        Dim oLookup As Phoenix.phxLookupEdit
        oLookup = TryCast(sender, Phoenix.phxLookupEdit)

        If oLookup IsNot Nothing Then

            If IsNumeric(oLookup.EditValue) Then

                ' Opens the selected code for editing, with -2 as the row argument.
                Dim mdi As New frmTransactionCodes(oLookup.EditValue, Me, -2)
                mdi.MdiParent = frmMain2
                mdi.Show()

            End If

        End If

    End Sub

    Private Sub rilupPOS_KeyDown(sender As Object, e As KeyEventArgs)

        Select Case e.KeyCode
            ' F3 opens the POS popup with its current data source and the current search text left
            ' unchanged.
            Case Keys.F3

                Dim oEdit As DevExpress.XtraEditors.LookUpEdit = TryCast(viewDetails.ActiveEditor, DevExpress.XtraEditors.LookUpEdit)
                If oEdit IsNot Nothing Then

                    oEdit.ShowPopup()

                End If

            Case Keys.Insert

                ' Insert and Ctrl+E both open the POS picklist with the focused row's visible
                ' index. Unlike the transaction-code path, the editor is not closed first and the
                ' new-item row gets no special case.
                Dim mdi As New frmPicklists("POS", Me, viewDetails.GetVisibleIndex(viewDetails.FocusedRowHandle))
                mdi.MdiParent = frmMain2
                mdi.Show()

            ' The same Control test as in the transaction-code handler: 69 And -1 = 69 only when
            ' Control is held.
            Case Asc("E") And CInt(e.Control)

                Dim mdi As New frmPicklists("POS", Me, viewDetails.GetVisibleIndex(viewDetails.FocusedRowHandle))
                mdi.MdiParent = frmMain2
                mdi.Show()

            Case Keys.Up, Keys.Down

                Dim oLookup As DevExpress.XtraEditors.LookUpEdit
                oLookup = TryCast(sender, DevExpress.XtraEditors.LookUpEdit)

                If oLookup IsNot Nothing Then

                    If Not oLookup.IsPopupOpen Then
                        e.Handled = True
                    End If

                End If

        End Select

    End Sub

    ''' <summary>
    ''' Works like the transaction-code filter but matches the DESCRIPTION column.
    ''' </summary>
    Private Sub rilupPOS_PopupFilter(sender As Object, e As PopupFilterEventArgs)

        If String.IsNullOrEmpty(_currentSearchText) Then Return

        ' Escape single quotes
        Dim s = _currentSearchText.Replace("'", "''")

        ' This applies to both display lookups and edit lookups
        e.Criteria = DevExpress.Data.Filtering.CriteriaOperator.Parse(
            $"Contains([QCODE], '{s}') OR Contains([DESCRIPTION], '{s}')"
        )

    End Sub

    ''' <summary>
    ''' Writes the search field shared with the transaction-code editors.
    ''' </summary>
    Private Sub rilupPOS_EditValueChanged(sender As Object, e As EventArgs)

        ' User typed in display lookup
        Dim oLookup = TryCast(sender, DevExpress.XtraEditors.LookUpEdit)
        If oLookup IsNot Nothing Then
            _currentSearchText = oLookup.Text
        End If

    End Sub

    Private Sub lupPrimaryInsurance_EditValueChanged(sender As Object, e As EventArgs) Handles lupPrimaryInsurance.EditValueChanged

        ' An empty selection gives an empty row array, so the defaults below stay in effect.
        ' Otherwise the UID is compared unquoted.
        Dim dr As DataRow() = If(Convert.ToString(lupPrimaryInsurance.EditValue) = "", New DataRow() {}, tblInsurance.Select("UID=" & lupPrimaryInsurance.EditValue))

        Dim sQCode As String = ""
        Dim sClaimForm As String = ""
        ' A form id of -1 means the insurer names no form of its own.
        Dim iClaimForm As Integer = -1

        Dim sXmitForm As String = ""
        Dim iXmitForm As Integer = -1

        If dr.Length > 0 Then

            sQCode = dr(0)("QCODE").ToString

            sClaimForm = Convert.ToString(dr(0)("CLAIM_FORM1_NAME"))
            ' The numeric text is converted to Integer on assignment, so "7" becomes 7.
            If IsNumeric(dr(0)("CLAIM_FORM1").ToString) Then iClaimForm = dr(0)("CLAIM_FORM1").ToString

            sXmitForm = Convert.ToString(dr(0)("XMIT_FORM1_NAME"))
            If IsNumeric(dr(0)("XMIT_FORM1").ToString) Then iXmitForm = dr(0)("XMIT_FORM1").ToString

        End If

        ' With no match or a blank QCODE, the caption is reset and both buttons are disabled.
        ' Their Tags keep whatever they held before.
        If sQCode = "" Then
            lcgPrimary.Text = "1. Primary"
            cmdPrintPrimary.Enabled = False
            cmdXMitPrimary.Enabled = False
        Else
            ' Builds the caption from the code and the lookup text, so QCODE ABC with text Sample
            ' Plan gives "1. ABC: Sample Plan".
            lcgPrimary.Text = "1. " & sQCode & ": " & lupPrimaryInsurance.Text
            ' Tag holds the form id used by the print button: the insurer's CLAIM_FORM1 when it is
            ' set, otherwise the form-level defaults iForm1 and sForm1. The transmit button below
            ' follows the same pattern with iXmit1 and sXmit1.
            If iClaimForm > -1 Then
                cmdPrintPrimary.Tag = iClaimForm
                cmdPrintPrimary.Text = "Primary - " & sClaimForm
            Else
                cmdPrintPrimary.Tag = iForm1
                cmdPrintPrimary.Text = "Primary - " & sForm1
            End If
            cmdPrintPrimary.Enabled = True

            If iXmitForm > -1 Then
                cmdXMitPrimary.Tag = iXmitForm
                cmdXMitPrimary.Text = "Primary - " & sXmitForm
            Else
                cmdXMitPrimary.Tag = iXmit1
                cmdXMitPrimary.Text = "Primary - " & sXmit1
            End If
            cmdXMitPrimary.Enabled = True

        End If

        ' Keeps the label in step with the group caption, including the reset text.
        lblPrimaryName.Text = lcgPrimary.Text

        ' Outside loading, the insurer's type and group name are copied only when INSURANCE_TYPE
        ' is not null. The fee schedule becomes -1 when FEE_SCHEDULE is not numeric.
        If Not blnLoading And dr.Length > 0 Then

            If Not IsDBNull(dr(0)("INSURANCE_TYPE")) Then
                lupPrimaryInsType.EditValue = dr(0)("INSURANCE_TYPE")
                txtPrimaryGroupName.Text = Convert.ToString(dr(0)("GROUP_NAME"))
            End If

            If IsNumeric(dr(0)("FEE_SCHEDULE")) Then
                iFeeSchedule = dr(0)("FEE_SCHEDULE")
            Else
                iFeeSchedule = -1
            End If

            cmdSave.Enabled = blnCanSave

        End If

        ' Prices change depending on what schedule we are working with.
        If viewDetails.RowCount > 1 Then
            ' Runs only when the grid has more than one row. With a single row, this handler does
            ' not recalculate.
            CalculateLineItemBalances("Primary Insurance Edit Value Changed")
        End If

    End Sub

    ''' <summary>
    ''' Mirrors the primary handler using the FORM2 columns and the iForm2 and iXmit2 defaults. It
    ''' never changes iFeeSchedule, so prices keep following the primary insurer's schedule.
    ''' </summary>
    Private Sub lupSecondaryInsurance_EditValueChanged(sender As Object, e As EventArgs) Handles lupSecondaryInsurance.EditValueChanged

        Dim sQCode = ""
        Dim sClaimForm = ""
        Dim iClaimForm = -1

        Dim sXmitForm = ""
        Dim iXmitForm = -1

        Dim dr As DataRow() = If(Convert.ToString(lupSecondaryInsurance.EditValue) = "", New DataRow() {}, tblInsurance.Select("UID=" & lupSecondaryInsurance.EditValue))
        If dr.Length > 0 Then

            sQCode = dr(0)("QCODE").ToString

            sClaimForm = Convert.ToString(dr(0)("CLAIM_FORM2_NAME"))
            ' As in the primary handler, the numeric text is converted to Integer on assignment.
            If IsNumeric(dr(0)("CLAIM_FORM2").ToString) Then iClaimForm = dr(0)("CLAIM_FORM2").ToString

            sXmitForm = Convert.ToString(dr(0)("XMIT_FORM2_NAME"))
            If IsNumeric(dr(0)("XMIT_FORM2").ToString) Then iXmitForm = dr(0)("XMIT_FORM2").ToString

        End If

        If sQCode = "" Then
            lcgSecondary.Text = "2. Secondary"
            cmdPrintSecondary.Enabled = False
            cmdXMitSecondary.Enabled = False
        Else
            lcgSecondary.Text = "2. " & sQCode & ": " & lupSecondaryInsurance.Text
            cmdPrintSecondary.Enabled = True
            cmdXMitSecondary.Enabled = True

            If iClaimForm > -1 Then
                cmdPrintSecondary.Tag = iClaimForm
                cmdPrintSecondary.Text = "Secondary - " & sClaimForm
            Else
                cmdPrintSecondary.Tag = iForm2
                cmdPrintSecondary.Text = "Secondary - " & sForm2
            End If

            If iXmitForm > -1 Then
                cmdXMitSecondary.Tag = iXmitForm
                cmdXMitSecondary.Text = "Secondary - " & sXmitForm
            Else
                cmdXMitSecondary.Tag = iXmit2
                cmdXMitSecondary.Text = "Secondary - " & sXmit2
            End If

        End If

        lblSecondaryName.Text = lcgSecondary.Text

        ' Outside loading, only the insurance type, group name and save state are updated for the
        ' secondary insurer.
        If Not blnLoading And dr.Length > 0 Then

            If Not IsDBNull(dr(0)("INSURANCE_TYPE")) Then
                lupSecondaryInsType.EditValue = dr(0)("INSURANCE_TYPE")
                txtSecondaryGroupName.Text = Convert.ToString(dr(0)("GROUP_NAME"))
            End If
            cmdSave.Enabled = blnCanSave

        End If

        ' Prices change depending on what schedule we are working with.
        If viewDetails.RowCount > 1 Then
            ' Recalculates under the same more-than-one-row condition as the primary handler.
            CalculateLineItemBalances("Secondary Insurance")
        End If

    End Sub

End Class
