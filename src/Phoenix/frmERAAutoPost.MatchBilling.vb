' Lets a user match an ERA claim to a billing record by hand and write that billing onto the
' payment-detail grid. Patient and billing lookups, plus the billing detail lines picked in the
' match grid, are gathered into a ClaimMatchKeys. That object is passed to FindMatchingBilling,
' which returns a BillingMatchResult. The result is copied into tblPaymentDetails for the active
' billing row and the rows below it, up to the next billing row. The lines are then rebalanced and
' the billing row is refocused. The file also hides zero paid amounts on billing rows, toggles
' multiselect on the ERA file grid, and saves and prints post reports for the selected ERAs.
Imports DevExpress.Data.Filtering
Imports DevExpress.LookAndFeel
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports Newtonsoft.Json
Imports System.ComponentModel
Imports System.Data.SqlClient

Partial Public Class frmERAAutoPost
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds the list each time an editor opens. All detail lines are copied, then any UID
    ''' already chosen in "Match" on another row is removed. The focused row is skipped, so its own
    ''' current choice stays selectable. Example: if rows 0 and 2 hold UIDs 5 and 7 and row 1 is
    ''' being edited, its dropdown lacks 5 and 7.
    ''' </summary>
    Private Sub viewMatchBills_ShownEditor(sender As Object, e As EventArgs) Handles viewMatchBills.ShownEditor

        tblAvailableDetailLinesFromBilling = New DataTable("Available")
        ' Copy returns a separate table with its own rows, so removing rows and columns below
        ' leaves tblAllDetailLinesFromBilling intact.
        tblAvailableDetailLinesFromBilling = tblAllDetailLinesFromBilling.Copy

        tblAvailableDetailLinesFromBilling.Columns.Remove("DOS")
        tblAvailableDetailLinesFromBilling.Columns.Remove("CPT")
        tblAvailableDetailLinesFromBilling.Columns.Remove("AMOUNT")

        If viewMatchBills.RowCount > 0 Then
            For i As Integer = 0 To viewMatchBills.RowCount - 1
                If viewMatchBills.FocusedRowHandle = i Then
                Else
                    If IsNumeric(viewMatchBills.GetRowCellValue(i, "Match")) Then
                        ' Walks backwards so RemoveAt does not shift rows not yet visited. Exit
                        ' For removes only the first row with that UID.
                        For j As Integer = tblAvailableDetailLinesFromBilling.Rows.Count - 1 To 0 Step -1
                            If tblAvailableDetailLinesFromBilling.Rows.Item(j)("UID") = viewMatchBills.GetRowCellValue(i, "Match") Then
                                tblAvailableDetailLinesFromBilling.Rows.RemoveAt(j)
                                Exit For
                            End If
                        Next
                    End If

                End If
            Next
        End If

        ' The full table stays bound here while only the open editor gets the filtered copy, so
        ' UIDs already chosen on other rows can still resolve to their CHARGE_LINE text.
        With lupBillingDetailLines
            .DataSource = tblAllDetailLinesFromBilling
            .ValueMember = "UID"
            .DisplayMember = "CHARGE_LINE"
        End With


        ' TryCast yields Nothing when the active editor is not a LookUpEdit, so other columns are
        ' left alone. Declaring it as Object makes the Properties calls late-bound.
        Dim cxRepo As Object = TryCast(viewMatchBills.ActiveEditor, LookUpEdit)

        If cxRepo IsNot Nothing Then

            cxRepo.Properties.DataSource = tblAvailableDetailLinesFromBilling
            cxRepo.Properties.ValueMember = "UID"
            cxRepo.Properties.DisplayMember = "CHARGE_LINE"


        End If
    End Sub

    ''' <summary>
    ''' Closing the editor commits a new Match value at once. The next ShownEditor can then exclude
    ''' it, and the OK-button check sees it.
    ''' </summary>
    Private Sub viewMatchBills_CellValueChanged(sender As Object, e As CellValueChangedEventArgs) Handles viewMatchBills.CellValueChanged

        If e.Column.FieldName.ToUpper = "MATCH" Then
            viewMatchBills.CloseEditor()
        End If
        gridMatchBills.RefreshDataSource()
        CheckToEnableMatchOKButton()

    End Sub

    Private Sub viewMatchBills_RowCellStyle(sender As Object, e As RowCellStyleEventArgs) Handles viewMatchBills.RowCellStyle

    End Sub

    Private Sub lupPatient_Enter(sender As Object, e As EventArgs) Handles lupPatient.Enter
        lupPatient.SelectAll()
    End Sub

    ''' <summary>
    ''' F3 clears the typed text and the search, then opens the popup in AutoSearch. Up and Down are
    ''' swallowed while the popup is closed, so arrows do not step through values.
    ''' </summary>
    Private Sub lupPatient_KeyDown(sender As Object, e As KeyEventArgs) Handles lupPatient.KeyDown
        Select Case e.KeyCode
            Case Keys.F3
                With lupPatient
                    .Properties.SearchMode = SearchMode.AutoSearch
                    .Text = ""
                    _currentSearchText = ""
                    .ShowPopup()
                End With
            ' Keys.E And e.Control evaluates to Keys.E only while Control is held (True converts
            ' to -1, all bits set), otherwise to 0, so a plain E never matches.
            Case Keys.E And e.Control
                Dim sform As New frmPatient(CInt(lupPatient.EditValue), Me, Nothing, Nothing)
                sform.MdiParent = frmMain2
                sform.Show()

            Case Keys.Down, Keys.Up
                If Not lupPatient.IsPopupOpen Then
                    e.Handled = True
                End If
        End Select
    End Sub

    ''' <summary>
    ''' When _currentSearchText is empty the popup keeps its default filtering. Otherwise single
    ''' quotes are doubled so the text fits inside the criteria string literal, e.g. O'Brien becomes
    ''' O''Brien, and any listed column containing it passes.
    ''' </summary>
    Private Sub lupPatient_PopupFilter(sender As Object, e As PopupFilterEventArgs) Handles lupPatient.PopupFilter
        If String.IsNullOrEmpty(_currentSearchText) Then
            Return
        End If
        Dim searchText As String = _currentSearchText.Replace("'", "''")
        e.Criteria = CriteriaOperator.Parse(String.Format("Contains([QCODE], '{0}') OR Contains([LNAME], '{0}') OR Contains([FNAME], '{0}') OR Contains([MIDDLE], '{0}')  OR Contains([NICKNAME], '{0}')   OR Contains([ADDRESS], '{0}')  OR Contains([DOB], '{0}') ", searchText))
    End Sub

    Private Sub lupPatient_CloseUp(sender As Object, e As CloseUpEventArgs) Handles lupPatient.CloseUp
        ' Pairs with QueryPopUp: the editor searches in AutoSearch only while the popup is shown
        ' and goes back to OnlyInPopup when it closes.
        lupPatient.Properties.SearchMode = SearchMode.OnlyInPopup
    End Sub

    Private Sub lupPatient_QueryPopUp(sender As Object, e As CancelEventArgs) Handles lupPatient.QueryPopUp
        lupPatient.Properties.SearchMode = SearchMode.AutoSearch
    End Sub

    Private Sub lupBilling_Enter(sender As Object, e As EventArgs) Handles lupBilling.Enter
        lupBilling.SelectAll()
    End Sub

    Private Sub lupBilling_KeyDown(sender As Object, e As KeyEventArgs) Handles lupBilling.KeyDown
        Select Case e.KeyCode
            Case Keys.F3
                With lupBilling
                    .Properties.SearchMode = SearchMode.AutoSearch
                    .Text = ""
                    _currentSearchText = ""
                    .ShowPopup()
                End With
            Case Keys.E And e.Control
                Dim sform As New frmPatient(CInt(lupBilling.EditValue), Me, Nothing, Nothing)
                sform.MdiParent = frmMain2
                sform.Show()

            Case Keys.Down, Keys.Up
                If Not lupBilling.IsPopupOpen Then
                    e.Handled = True
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Same quoting rule as the patient filter, applied to the billing and insurance columns.
    ''' </summary>
    Private Sub lupBilling_PopupFilter(sender As Object, e As PopupFilterEventArgs) Handles lupBilling.PopupFilter
        If String.IsNullOrEmpty(_currentSearchText) Then
            Return
        End If
        Dim searchText As String = _currentSearchText.Replace("'", "''")
        e.Criteria = CriteriaOperator.Parse(String.Format("Contains([BILLING], '{0}') OR Contains([PRIMARY_INS], '{0}') OR Contains([SECONDARY_INS], '{0}') OR Contains([TERTIARY_INS], '{0}')  OR Contains([PRIMARY_STATUS], '{0}')   OR Contains([DATE_OF_SERVICE], '{0}')  OR Contains([PRIINSID], '{0}') ", searchText))
    End Sub

    Private Sub lupBilling_CloseUp(sender As Object, e As CloseUpEventArgs) Handles lupBilling.CloseUp
        lupBilling.Properties.SearchMode = SearchMode.OnlyInPopup
    End Sub

    Private Sub lupBilling_QueryPopUp(sender As Object, e As CancelEventArgs) Handles lupBilling.QueryPopUp
        lupBilling.Properties.SearchMode = SearchMode.AutoSearch
    End Sub

    Private Sub cmdOKFindBilling_Click(sender As Object, e As EventArgs) Handles cmdOKFindBilling.Click
        LoadClaimMatchFromUI()
    End Sub

    ''' <summary>
    ''' Collects the match keys from the UI, calls FindMatchingBilling, then copies the result onto
    ''' the active billing block in viewPaymentDetails.
    ''' </summary>
    Private Sub LoadClaimMatchFromUI()
        Dim keys As New ClaimMatchKeys()
        Dim cptCodes As New List(Of String)
        Dim chargeAmounts As New List(Of Decimal)

        ' The 1900 date marks "not yet set", so DOS comes from the first detail line. refA
        ' likewise takes the first UID. CPT and amount are taken from every line in table order,
        ' keeping the two lists index-aligned.
        Dim dosA As Date = CDate("01/01/1900")

        Dim refA As String = ""

        For Each r As DataRow In tblAllDetailLinesFromBilling.Rows

            If dosA = CDate("01/01/1900") Then
                dosA = r("DOS")
            End If

            cptCodes.Add(r("CPT"))
            chargeAmounts.Add(r("AMOUNT"))
            If refA = "" Then
                refA = r("UID")
            End If
        Next

        Dim result As BillingMatchResult


        ' The filter is built by concatenating EditValue. If no patient row is found, the name
        ' keys keep their empty defaults.
        Dim aPat() As DataRow = tblPatLookup.Select("UID=" & lupPatient.EditValue)
        If aPat.Length > 0 Then
            keys.PatientFirst = aPat(0)("FNAME")
            keys.PatientLast = aPat(0)("LNAME")
            keys.PatientMiddle = aPat(0)("MIDDLE")
        End If

        keys.CLP01 = lupBilling.EditValue
        keys.DOS = dosA
        keys.REF_6R = refA
        keys.CPTCodes = cptCodes
        keys.ChargeAmounts = chargeAmounts
        Dim aBill() As DataRow = tblBillingLookup.Select("BILLING=" & lupBilling.EditValue)
        If aBill.Length > 0 Then
            keys.SubscriberID = aBill(0)("PRIINSID")
        End If

        result = FindMatchingBilling(keys)

        ' On no match the user is warned and nothing in the grid is changed.
        If result.Matched = False Then
            MsgBox("No matching billing found. Please check your selections and try again.", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        'Fix the current line with the billing
        Dim sType As String = Convert.ToString(viewPaymentDetails.GetRowCellValue(iActiveBillingRow, "CLP02"))
        Dim Category As String = ""
        Dim iCat As Integer = 1
        ' Maps the CLP02 claim status to payer priority: 1 or 19 gives P/1, 2 or 20 gives S/2, 3
        ' or 21 gives T/3, and anything else falls back to P/1. iCat is passed to the reason-code
        ' lookup.
        Select Case sType
            Case "1", "19"
                Category = "P"
                iCat = 1
            Case "2", "20"
                Category = "S"
                iCat = 2
            Case "3", "21"
                Category = "T"
                iCat = 3
            Case Else
                Category = "P"
                iCat = 1
        End Select
        ' blnLoading and Begin/EndDataUpdate bracket the bulk edits and BalanceBillings, so the
        ' grid redraws once afterwards.
        blnLoading = True
        viewPaymentDetails.BeginDataUpdate()
        Dim sGroupBySet As String = ""

        ' Covers the active billing row plus the rows after it until the next "B" row. Example:
        ' with rows 4(B), 5(A), 6(N), 7(B) and iActiveBillingRow 4, rows 4–6 are updated. View
        ' handles are converted to data-source indexes to reach tblPaymentDetails.
        For r As Integer = iActiveBillingRow To viewPaymentDetails.RowCount - 1
            If viewPaymentDetails.IsGroupRow(r) Then Continue For

            Dim iDataSourceRow As Integer = viewPaymentDetails.GetDataSourceRowIndex(r)

            Dim sRowType As String = Convert.ToString(tblPaymentDetails.Rows(iDataSourceRow)("ROW_TYPE"))

            If r > iActiveBillingRow AndAlso sRowType = "B" Then Exit For

            'Else this row is part of our billing or belongs to it.

            Dim dr As DataRow = tblPaymentDetails.Rows(iDataSourceRow)

            'always make sure the main overall values are set
            dr("BILLING") = result.Billing
            dr("PTID") = result.PTID
            dr("CHART") = result.Chart
            dr("PRIMARY_CODE") = result.PrimaryCode
            dr("SECONDARY_CODE") = result.SecondaryCode
            dr("CATEGORY1") = result.BC1
            dr("CATEGORY2") = result.BC2

            'PAYER_PRIORITY
            dr("PAYER_PRIORITY") = Category
            ' GROUP_BY is built once, from the first row after its billing fields are set, and
            ' copied to every row of the block so they group together.
            If sGroupBySet = "" Then
                sGroupBySet = BuildGroupByString(dr)
            End If

            dr("GROUP_BY") = sGroupBySet
            'If row type is ADJ/Provider adj, reset the itc_uid
            'and reset the transaction code from the default mapping

            If sRowType = "A" OrElse sRowType = "N" Then
                ' Asterisks are stripped before lookup. Only non-empty transaction code and
                ' categories from the lookup overwrite the row. REASON always takes sNewReason,
                ' which starts as the cleaned text.
                Dim sTemp As String = dr("REASON").ToString.Replace("*", "").Trim
                'get the itc code
                Dim cliITCUID As Integer = 0
                Dim cliDefaultITC As Integer = 0
                Dim clsTransactionCode As String = ""
                Dim clsReason As String = ""
                Dim cliCategory1 As String = ""
                Dim cliCategory2 As String = ""
                Dim clinIsRefundable As Integer = 1
                Dim sNewReason As String = sTemp
                'Look it up
                LookupReasonCode(sTemp, result, cliITCUID, cliDefaultITC, clsTransactionCode, clsReason, cliCategory1, cliCategory2, clinIsRefundable, sNewReason, iCat)

                If clsTransactionCode <> "" Then

                    dr("TRANSACTION_CODE") = clsTransactionCode
                End If

                If cliCategory1 <> "" Then
                    dr("CATEGORY1") = cliCategory1
                End If

                If cliCategory2 <> "" Then
                    dr("CATEGORY2") = cliCategory2
                End If

                dr("REASON") = sNewReason
            End If

            ' Only the billing row itself carries the claim totals from the match, and its NOTE is
            ' cleared.
            If sRowType = "B" Then
                dr("CHARGE") = result.ClaimCharges
                dr("PT_PAID") = result.PatientPaid
                dr("PRI_PAID") = result.PrimaryPaid
                dr("SEC_PAID") = result.SecondaryPaid
                dr("TER_PAID") = result.TertiaryPaid
                dr("ADJ") = result.AdjustmentTotal
                dr("BALANCE") = result.CurrentBalance
                dr("NOTE") = ""


            End If

        Next

        BalanceBillings()

        viewPaymentDetails.EndDataUpdate()
        blnLoading = False


        ' Grouping or sorting can move rows after the update, so the matched billing row is found
        ' again by ROW_TYPE "B" and the saved GROUP_BY, then focused and scrolled into view.
        For i As Integer = 0 To viewPaymentDetails.RowCount - 1
            If viewPaymentDetails.IsGroupRow(i) Then Continue For
            If Convert.ToString(viewPaymentDetails.GetRowCellValue(i, "ROW_TYPE")) = "B" AndAlso Convert.ToString(viewPaymentDetails.GetRowCellValue(i, "GROUP_BY")) = sGroupBySet Then
                viewPaymentDetails.FocusedRowHandle = i
                viewPaymentDetails.MakeRowVisible(i)
                Exit For
            End If
        Next

        ' Resets the selectors to -1 and closes the flyout, ready for the next match.
        lupPatient.EditValue = -1
        lupBilling.EditValue = -1
        ckIncludeZero.Checked = False

        FlyoutPanelMatchBilling.HideBeakForm()


    End Sub

    ''' <summary>
    ''' Blanks zero amounts in the paid and ADJ columns only on "B" rows; other row types still show
    ''' 0. ListSourceRowIndex is mapped to a row handle to reach the DataRowView.
    ''' </summary>
    Private Sub viewPaymentDetails_CustomColumnDisplayText(sender As Object, e As CustomColumnDisplayTextEventArgs) Handles viewPaymentDetails.CustomColumnDisplayText
        Select Case e.Column.FieldName.ToUpper
            Case "PT_PAID", "PRI_PAID", "SEC_PAID", "TER_PAID", "ADJ"
                If IsNumeric(e.Value) AndAlso Convert.ToDecimal(e.Value) = 0 Then
                    Dim drv As DataRowView = TryCast(viewPaymentDetails.GetRow(viewPaymentDetails.GetRowHandle(e.ListSourceRowIndex)), DataRowView)
                    If drv IsNot Nothing AndAlso Convert.ToString(drv.Row("ROW_TYPE")) = "B" Then
                        e.DisplayText = ""
                    End If
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Reads the button's current Checked state. Checked turns on checkbox row selection; unchecked
    ''' turns multiselect off and leaves the mode as set.
    ''' </summary>
    Private Sub lcgCheckDetails_CustomButtonChecked(sender As Object, e As DevExpress.XtraBars.Docking2010.BaseButtonEventArgs) Handles lcgCheckDetails.CustomButtonChecked
        If e.Button.Properties.Caption = "Enable Multiselect" Then
            If e.Button.Properties.Checked = True Then
                viewERAFiles.OptionsSelection.MultiSelectMode = GridMultiSelectMode.CheckBoxRowSelect
                viewERAFiles.OptionsSelection.MultiSelect = True

            Else

                viewERAFiles.OptionsSelection.MultiSelect = False
            End If
        End If
    End Sub


    Private Sub lcgCheckDetails_CustomButtonUnchecked(sender As Object, e As DevExpress.XtraBars.Docking2010.BaseButtonEventArgs) Handles lcgCheckDetails.CustomButtonUnchecked
        ' Same logic as the checked handler, so either event brings the grid in line with the
        ' button state.
        If e.Button.Properties.Caption = "Enable Multiselect" Then
            If e.Button.Properties.Checked = True Then
                viewERAFiles.OptionsSelection.MultiSelectMode = GridMultiSelectMode.CheckBoxRowSelect
                viewERAFiles.OptionsSelection.MultiSelect = True

            Else

                viewERAFiles.OptionsSelection.MultiSelect = False
            End If
        End If
    End Sub


    Private Sub cmdPrintReports_Click(sender As Object, e As EventArgs) Handles cmdPrintReports.Click

        ' Tag holds the report UID chosen in BarManagerForPostReports_ItemClick. A non-numeric Tag
        ' means no report is set.
        If IsNumeric(cmdPrintReports.Tag) Then

            PrintPostReports(CInt(cmdPrintReports.Tag))
        Else
            MsgBox("No valid reports were found for ERA Post Reports. Phoenix comes with these reports, but perhaps you might have deleted it? Please contact your vendor for assistance!", MsgBoxStyle.OkOnly, "No ERA Post Reports Found")
        End If

    End Sub

    Private Sub BarManagerForPostReports_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BarManagerForPostReports.ItemClick
        ' Delete-then-insert in one batch keeps a single POST_REPORT setting per user. User and
        ' report UID are passed as parameters.
        Dim sSQL As String = "DELETE FROM USER_SETTINGS WHERE AREA = 'AUTOPOSTING' and SELECTION = 'POST_REPORT' and USER_CODE=@USER;" & vbCrLf
        sSQL &= "INSERT INTO [USER_SETTINGS] ([USER_CODE],[AREA],[SELECTION],[INT_VALUE],[STR_VALUE]) VALUES (@USER, 'AUTOPOSTING', 'POST_REPORT', @INT_VALUE, '')"
        Using da As New SqlClient.SqlCommand(sSQL, cnLocal)
            da.Parameters.AddWithValue("@USER", frmMain2.lblCurrentUser.Text)
            da.Parameters.AddWithValue("@INT_VALUE", CInt(e.Item.Tag))

            ' A failed save only shows the message; the button still updates and the report still
            ' prints.
            Try
                da.ExecuteNonQuery()
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Using

        cmdPrintReports.Text = "Print Report(s) - " & e.Item.ToString
        cmdPrintReports.Tag = e.Item.Tag
        PrintPostReports(CInt(cmdPrintReports.Tag))

    End Sub

    ''' <summary>
    ''' Joins ERA_UID of the selected rows as a comma-separated list, e.g. "12, 15, 20", and opens
    ''' the report form for it. With no selection it only warns.
    ''' </summary>
    Private Sub PrintPostReports(ByVal iReportUID As Integer)
        Dim RowHandles() As Integer = viewPostHistory.GetSelectedRows
        If RowHandles.Length > 0 Then
            Dim sERASelected As String = ""

            For i As Integer = 0 To RowHandles.Count - 1
                If i = RowHandles.Count - 1 Then
                    sERASelected &= Convert.ToString(viewPostHistory.GetRowCellValue(RowHandles(i), "ERA_UID"))
                Else
                    sERASelected &= Convert.ToString(viewPostHistory.GetRowCellValue(RowHandles(i), "ERA_UID")) & ", "
                End If

            Next

            If sERASelected.Length > 0 Then

                Dim child As New frmPrintPostReport(iReportUID, sERASelected, Me)
                child.MdiParent = frmMain2
                child.Show()

            End If

        Else
            MsgBox("Please select one or more ERAs for the report!", MsgBoxStyle.OkOnly, "No ERAs Selected!")
        End If
    End Sub

End Class


''' <summary>
''' Carries the keys handed to FindMatchingBilling. LoadClaimMatchFromUI fills CLP01, DOS, REF_6R,
''' the CPT and charge lists, the patient names and SubscriberID; the other fields keep their
''' defaults.
''' </summary>
Public Class ClaimMatchKeys
    Public REF_6R As String = ""
    Public PatientLast As String = ""
    Public PatientFirst As String = ""
    Public PatientMiddle As String = ""
    Public SubscriberLast As String = ""
    Public SubscriberFirst As String = ""
    Public SubscriberMiddle As String = ""
    Public SubscriberID As String = ""
    Public DOS As Date
    Public HasDOS As Boolean = False
    Public CPTCodes As New List(Of String)
    Public ChargeAmounts As New List(Of Decimal)
    Public ModifierList As New List(Of String)
    Public UnitsList As New List(Of Decimal)
    Public CLP01 As String = ""

    Public PaymentType As String = ""

End Class

''' <summary>
''' Holds FindMatchingBilling's answer. The defaults are Matched False, ids -1 and amounts 0, so
''' callers check Matched before copying values into the grid.
''' </summary>
Public Class BillingMatchResult
    Public Matched As Boolean = False
    Public Billing As Integer = -1
    Public Chart As String = ""
    Public PTID As Integer = -1
    Public PrimaryCode As String = ""
    Public SecondaryCode As String = ""
    Public iAcceptAssignment As Integer = -1
    Public iInsCat1 As Integer = -1
    Public iInsCat2 As Integer = -1
    Public iInsCat3 As Integer = -1
    Public iInsurance As Integer = -1
    Public ClaimCharges As Decimal = 0
    Public PatientPaid As Decimal = 0
    Public PrimaryPaid As Decimal = 0
    Public SecondaryPaid As Decimal = 0
    Public TertiaryPaid As Decimal = 0
    Public AdjustmentTotal As Decimal = 0
    Public CurrentBalance As Decimal = 0
    Public PrimaryInsID As String = ""
    Public SecondaryInsID As String = ""
    Public TertiaryInsID As String = ""
    Public BC1 As String = ""
    Public BC2 As String = ""

End Class
