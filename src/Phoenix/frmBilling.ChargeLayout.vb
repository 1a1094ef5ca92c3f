' Loads the current user's billing preferences from USER_SETTINGS and arranges the detail grid's
' columns to suit either charge rows or payment rows. LoadUserSettings runs first: it fills the
' line colours, the custom layout UIDs, the hide-payments flag, the column-switch mode and the
' default entry date, then puts the grid into a charge layout. sCurrentGridType ("C" or "P")
' records which layout is showing. ChangeDetailColumns and the four column check items flip that
' layout, and each switch goes to the custom layout when its UID is above -1 and to the hard-coded
' default otherwise. blnLoading stops the check-item handlers from re-entering each other, and
' blnLoadingGrid is raised while columns are being rebuilt.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraBars
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid
Imports System.Data.SqlClient
Imports DevExpress.Utils
Imports System.IO
Imports DevExpress.XtraEditors.Repository
Partial Public Class frmBilling
    Inherits System.Windows.Forms.Form


    Private Sub LoadUserSettings()
        Dim sChangeColumns As String = ""

        ' These defaults stay in effect when the user has no row for a colour or its STR_VALUE is
        ' empty.
        colorPatientPaymentLines = Color.Honeydew
        colorInsPaymentLines = Color.LightGreen
        colorChargeLines = Color.White
        colorAdjustmentLines = Color.LightPink
        Dim blnHidePayments = False

        ' -1 means "no custom layout"; every later check tests for a value above -1.
        iPayDetailGridLayoutUID = -1
        iChgDetailGridLayoutUID = -1
        ' Each row holds one setting named by SELECTION, with its value in STR_VALUE or INT_VALUE;
        ' if a selection appears in more than one row, the last row read wins.
        Using cmdUserSettings As New SqlCommand("SELECT * FROM USER_SETTINGS WHERE USER_CODE=@USER AND AREA = 'BILLING' AND SELECTION <> 'DETAIL_GRID_WIDTHS'", cnLocal)
            cmdUserSettings.Parameters.AddWithValue("@USER", frmMain2.lblCurrentUser.Text)
            Try
                Using dr = cmdUserSettings.ExecuteReader
                    Do While dr.Read
                        Select Case dr.Item("SELECTION").ToString
                            Case "CHANGE_COLUMNS"
                                If Not dr.Item("STR_VALUE").ToString = "" Then sChangeColumns = dr.Item("STR_VALUE").ToString
                            Case "CUSTOM_PAYMENT_GRID"
                                ' IsNumeric is False for a DBNull INT_VALUE, so a null leaves the
                                ' UID at -1.
                                If IsNumeric(dr.Item("INT_VALUE")) Then iPayDetailGridLayoutUID = CInt(dr.Item("INT_VALUE"))
                            Case "CUSTOM_CHARGE_GRID"
                                If IsNumeric(dr.Item("INT_VALUE")) Then iChgDetailGridLayoutUID = CInt(dr.Item("INT_VALUE"))
                            Case "HIDE_PAYMENTS"
                                If IsNumeric(dr.Item("INT_VALUE")) Then
                                    ' Only an INT_VALUE of exactly 1 hides payments; any other
                                    ' number leaves the flag False.
                                    If dr.Item("INT_VALUE") = 1 Then blnHidePayments = True
                                End If
                            ' A numeric colour string is read as a signed 32-bit ARGB value, so
                            ' "-16711936" (0xFF00FF00) gives opaque green; any other text goes to
                            ' Color.FromName, and an unknown name gives a colour whose ARGB value
                            ' is zero. The three cases below follow the same pattern.
                            Case "PATIENT_PAYMENT_COLOR"
                                If Not dr.Item("STR_VALUE").ToString = "" Then
                                    If IsNumeric(dr.Item("STR_VALUE").ToString) Then
                                        colorPatientPaymentLines = Color.FromArgb(CInt(dr.Item("STR_VALUE").ToString))
                                    Else
                                        colorPatientPaymentLines = Color.FromName(dr.Item("STR_VALUE").ToString)
                                    End If
                                End If
                            Case "INSURANCE_PAYMENT_COLOR"
                                If Not dr.Item("STR_VALUE").ToString = "" Then
                                    If IsNumeric(dr.Item("STR_VALUE").ToString) Then
                                        colorInsPaymentLines = Color.FromArgb(CInt(dr.Item("STR_VALUE").ToString))
                                    Else
                                        colorInsPaymentLines = Color.FromName(dr.Item("STR_VALUE").ToString)
                                    End If
                                End If
                            Case "CHARGE_COLOR"
                                If Not dr.Item("STR_VALUE").ToString = "" Then
                                    If IsNumeric(dr.Item("STR_VALUE").ToString) Then
                                        colorChargeLines = Color.FromArgb(CInt(dr.Item("STR_VALUE").ToString))
                                    Else
                                        colorChargeLines = Color.FromName(dr.Item("STR_VALUE").ToString)
                                    End If
                                End If
                            Case "ADJUSTMENT_COLOR"
                                If Not dr.Item("STR_VALUE").ToString = "" Then
                                    If IsNumeric(dr.Item("STR_VALUE").ToString) Then
                                        colorAdjustmentLines = Color.FromArgb(CInt(dr.Item("STR_VALUE").ToString))
                                    Else
                                        colorAdjustmentLines = Color.FromName(dr.Item("STR_VALUE").ToString)
                                    End If
                                End If
                        End Select
                    Loop
                End Using
            Catch ex As Exception
                ' An error ends the loop, so rows not yet read keep their defaults and the method
                ' carries on.
                MsgBox(ex.Message)
            End Try
        End Using

        ' Applied only after the reader is closed, because the check items and the grid code below
        ' may run other commands on cnLocal.
        ckHidePayments.Checked = blnHidePayments

        ' An empty value, meaning no saved row, selects switch-new. A letter not listed here
        ' checks none of the items.
        Select Case sChangeColumns
            Case "N"
                ckColumnsSwitchNew.Checked = True
            Case "A"
                ckColumnsSwitchAll.Checked = True
            Case "P"
                ckColumnsPayment.Checked = True
            Case "C"
                ckColumnsCharge.Checked = True
            Case ""
                ckColumnsSwitchNew.Checked = True
        End Select
        ' The grid always starts in a charge layout, and sCurrentGridType is "C" after either
        ' call.
        If iChgDetailGridLayoutUID > -1 Then
            SetGridToCustomChargeLayout()
        Else
            SetGridToDefaultChargeLayout()
        End If


        ' When either the DEFAULT_ENTRY or the DEFAULT_EXPIRES row has a DATE_VALUE of today or
        ' earlier, both rows are removed. This must run before the read below so that an expired
        ' default entry date is never applied.
        Using cmdDelete As New SqlCommand("IF EXISTS (SELECT 1 FROM USER_SETTINGS WHERE USER_CODE=@USER And AREA='USER_PREFERENCES' AND (SELECTION='DEFAULT_ENTRY' OR SELECTION='DEFAULT_EXPIRES') AND DATE_VALUE <= @TODAY) BEGIN DELETE FROM USER_SETTINGS WHERE USER_CODE=@USER2 AND AREA='USER_PREFERENCES' AND SELECTION IN ('DEFAULT_ENTRY','DEFAULT_EXPIRES') END", cnLocal)
            cmdDelete.Parameters.AddWithValue("@USER", frmMain2.lblCurrentUser.Text)
            cmdDelete.Parameters.AddWithValue("@Today", Today.Date)
            ' The user is bound under two names because the statement uses it in both the EXISTS
            ' test and the DELETE.
            cmdDelete.Parameters.AddWithValue("@USER2", frmMain2.lblCurrentUser.Text)
            Try
                cmdDelete.ExecuteNonQuery()
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Using
        Using cmdUserSettings As New SqlCommand("SELECT * FROM USER_SETTINGS WHERE USER_CODE=@USER AND AREA='USER_PREFERENCES' ", cnLocal)
            cmdUserSettings.Parameters.AddWithValue("@USER", frmMain2.lblCurrentUser.Text)
            Try
                Using dr = cmdUserSettings.ExecuteReader
                    Do While dr.Read
                        Select Case Convert.ToString(dr.Item("SELECTION"))
                            Case "DEFAULT_ENTRY"
                                ' IsDate is False for DBNull, so a row with no date leaves
                                ' dtpDefaultEntryDate unchanged.
                                If IsDate(dr.Item("DATE_VALUE")) Then
                                    dtpDefaultEntryDate = Convert.ToDateTime((dr.Item("DATE_VALUE")))
                                End If
                            Case "CTRL_ENTER"
                                If IsNumeric(dr.Item("INT_VALUE")) Then
                                    iCtrlEnter = CInt(dr.Item("INT_VALUE"))
                                    ' STR_VALUE is read only in mode 2; other modes keep whatever
                                    ' sCtrlEnter already held.
                                    If iCtrlEnter = 2 Then
                                        sCtrlEnter = Convert.ToString(dr.Item("STR_VALUE"))
                                    End If
                                End If
                        End Select
                    Loop
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Using
        ' The bill-created editor is left alone unless the value is later than 1 Jan 1900, as it
        ' is not for an unset Date (year 1).
        If dtpDefaultEntryDate > CDate("01/01/1900") Then dtpBillCreatedDate.EditValue = dtpDefaultEntryDate

    End Sub
    ''' <summary>
    ''' Setting the other items below raises their CheckedChanged handlers, and blnLoading makes
    ''' those nested calls return at once, so only this handler saves. Unchecking charge falls back
    ''' to switch-new.
    ''' </summary>
    Private Sub ckColumnsCharge_CheckedChanged(sender As Object, e As ItemClickEventArgs) Handles ckColumnsCharge.CheckedChanged
        If blnLoading = True Then Exit Sub
        blnLoading = True
        If ckColumnsCharge.Checked = True Then
            ckColumnsPayment.Checked = False
            ckColumnsSwitchAll.Checked = False
            ckColumnsSwitchNew.Checked = False
            ' The grid is rebuilt only when the payment layout is showing; in charge layout
            ' already, only the check items and the saved preference change.
            If sCurrentGridType = "P" Then
                sCurrentGridType = "C"
                If iChgDetailGridLayoutUID > -1 Then
                    SetGridToCustomChargeLayout()
                Else
                    SetGridToDefaultChargeLayout()
                End If
            End If
        Else
            ckColumnsPayment.Checked = False
            ckColumnsSwitchAll.Checked = False
            ckColumnsSwitchNew.Checked = True
        End If
        ' Runs after unchecking as well, so the fallback selection is what gets saved.
        UpdateUserPreferenceOnColumns()
        blnLoading = False
    End Sub

    ''' <summary>
    ''' Mirror of the charge handler: it switches to the payment layout only when the charge layout
    ''' is currently showing.
    ''' </summary>
    Private Sub ckColumnsPayment_CheckedChanged(sender As Object, e As ItemClickEventArgs) Handles ckColumnsPayment.CheckedChanged
        If blnLoading = True Then Exit Sub
        blnLoading = True
        If ckColumnsPayment.Checked = True Then
            ckColumnsCharge.Checked = False
            ckColumnsSwitchAll.Checked = False
            ckColumnsSwitchNew.Checked = False
            If sCurrentGridType = "C" Then
                sCurrentGridType = "P"
                If iPayDetailGridLayoutUID > -1 Then
                    SetGridToCustomPaymentLayout()
                Else
                    SetGridToDefaultPaymentLayout()
                End If
            End If
        Else
            ckColumnsCharge.Checked = False
            ckColumnsSwitchAll.Checked = False
            ckColumnsSwitchNew.Checked = True
        End If
        UpdateUserPreferenceOnColumns()
        blnLoading = False
    End Sub

    ''' <summary>
    ''' Only the check items and the saved preference change here; the grid keeps whichever layout
    ''' it has.
    ''' </summary>
    Private Sub ckColumnsSwitchAll_CheckedChanged(sender As Object, e As ItemClickEventArgs) Handles ckColumnsSwitchAll.CheckedChanged
        If blnLoading = True Then Exit Sub
        blnLoading = True
        If ckColumnsSwitchAll.Checked = True Then
            ckColumnsCharge.Checked = False
            ckColumnsPayment.Checked = False
            ckColumnsSwitchNew.Checked = False

        Else
            ckColumnsCharge.Checked = False
            ckColumnsPayment.Checked = False
            ckColumnsSwitchNew.Checked = True

        End If
        UpdateUserPreferenceOnColumns()
        blnLoading = False
    End Sub

    ''' <summary>
    ''' Unlike the other three items, unchecking switch-new falls back to charge-only. The grid is
    ''' not rebuilt even though charge becomes checked, because the nested charge handler exits
    ''' under blnLoading.
    ''' </summary>
    Private Sub ckColumnsSwitchNew_CheckedChanged(sender As Object, e As ItemClickEventArgs) Handles ckColumnsSwitchNew.CheckedChanged
        If blnLoading = True Then Exit Sub
        blnLoading = True
        If ckColumnsSwitchNew.Checked = True Then
            ckColumnsCharge.Checked = False
            ckColumnsPayment.Checked = False
            ckColumnsSwitchAll.Checked = False
        Else
            ckColumnsCharge.Checked = True
            ckColumnsPayment.Checked = False
            ckColumnsSwitchAll.Checked = False
        End If
        UpdateUserPreferenceOnColumns()
        blnLoading = False
    End Sub
    ''' <summary>
    ''' Picks the layout from the focused row's CODE_TYPE. For example, in charge layout, focusing
    ''' an "I" row switches to payment; in payment layout, focusing a "C" row switches back. Other
    ''' codes, and codes that already match the layout, change nothing, and nothing happens in
    ''' reorder mode.
    ''' </summary>
    Private Sub ChangeDetailColumns()
        If blnReorderMode = True Then Exit Sub

        If viewDetails.GetFocusedRow IsNot Nothing Then
            ' The empty-string test is needed because String.Contains("") is True, so a blank
            ' CODE_TYPE would otherwise match. Contains also matches any multi-character substring
            ' of the list.
            If sCurrentGridType = "C" And Convert.ToString(viewDetails.GetFocusedRowCellValue("CODE_TYPE")) <> "" And "123456AIPXN".Contains(Convert.ToString(viewDetails.GetFocusedRowCellValue("CODE_TYPE"))) Then
                sCurrentGridType = "P"
                'Change to Payment Grid here
                If iPayDetailGridLayoutUID > -1 Then
                    SetGridToCustomPaymentLayout()
                Else
                    SetGridToDefaultPaymentLayout()
                End If

                Exit Sub

            ElseIf sCurrentGridType = "P" And Convert.ToString(viewDetails.GetFocusedRowCellValue("CODE_TYPE")) <> "" And "CHVTBR".Contains(Convert.ToString(viewDetails.GetFocusedRowCellValue("CODE_TYPE"))) Then
                sCurrentGridType = "C"
                If iChgDetailGridLayoutUID > -1 Then
                    SetGridToCustomChargeLayout()
                Else
                    SetGridToDefaultChargeLayout()
                End If

            End If
        End If
    End Sub

    ''' <summary>
    ''' Hides every column, then shows a fixed set of 17 columns with set widths and visible
    ''' positions 0 to 16, and keeps focus as close as possible to where it was.
    ''' </summary>
    Private Sub SetGridToDefaultChargeLayout()
        ' Focus is captured before any column is hidden, since hiding can move it. This needs a
        ' non-null FocusedColumn.
        Dim sFocusColumnName As String = viewDetails.FocusedColumn.FieldName
        Dim iFocusVisibleIndx As Integer = viewDetails.FocusedColumn.VisibleIndex
        blnLoadingGrid = True

        gridDetails.BeginUpdate()

        With viewDetails
            ' Hiding everything first clears any columns left visible by a payment layout or a
            ' restored custom layout.
            For i As Integer = 0 To .Columns.Count - 1
                .Columns(i).Visible = False
            Next

            .Columns("DOS_From").Visible = True 'FOR Charges
            .Columns("DOS_To").Visible = True
            .Columns("DXPointers").Visible = True
            .Columns("Provider").Visible = True
            .Columns("TRANSACTION_CODE").Visible = True 'FOR Charges
            .Columns("M1").Visible = True
            .Columns("M2").Visible = True
            .Columns("M3").Visible = True
            .Columns("M4").Visible = True
            .Columns("POS").Visible = True

            .Columns("Amount").Visible = True
            .Columns("Units").Visible = True
            .Columns("Extended").Visible = True
            .Columns("Patient_Payments").Visible = True 'FOR Payments
            .Columns("Insurance_Payments").Visible = True 'FOR Payments
            .Columns("Adjustments").Visible = True 'FOR Payments
            .Columns("Balance").Visible = True

            .Columns("DOS_From").Width = 90
            .Columns("DOS_To").Width = 90
            .Columns("DXPointers").Width = 50
            .Columns("Provider").Width = 100
            .Columns("TRANSACTION_CODE").Width = 80
            .Columns("M1").Width = 35
            .Columns("M2").Width = 35
            .Columns("M3").Width = 35
            .Columns("M4").Width = 35
            .Columns("POS").Width = 50

            .Columns("Amount").Width = 80
            .Columns("Units").Width = 40
            .Columns("Extended").Width = 80
            .Columns("Patient_Payments").Width = 80
            .Columns("Insurance_Payments").Width = 80
            .Columns("Adjustments").Width = 80
            .Columns("Balance").Width = 80

            .Columns("DOS_From").VisibleIndex = 0
            .Columns("DOS_To").VisibleIndex = 1
            .Columns("DXPointers").VisibleIndex = 2
            .Columns("Provider").VisibleIndex = 3
            .Columns("TRANSACTION_CODE").VisibleIndex = 4
            .Columns("M1").VisibleIndex = 5
            .Columns("M2").VisibleIndex = 6
            .Columns("M3").VisibleIndex = 7
            .Columns("M4").VisibleIndex = 8
            .Columns("POS").VisibleIndex = 9

            .Columns("Amount").VisibleIndex = 10
            .Columns("Units").VisibleIndex = 11
            .Columns("Extended").VisibleIndex = 12
            .Columns("Patient_Payments").VisibleIndex = 13
            .Columns("Insurance_Payments").VisibleIndex = 14
            .Columns("Adjustments").VisibleIndex = 15
            .Columns("Balance").VisibleIndex = 16

            .Columns("TRANSACTION_CODE").Caption = "Transaction Code"
            .Columns("DOS_From").Caption = "DOS From"
            .Columns("DOS_To").Caption = "DOS To"
            .Columns("DXPointers").Caption = "DX Pointers"
            .Columns("Patient_Payments").Caption = "Patient Payments"
            .Columns("Insurance_Payments").Caption = "Insurance Payments"
            ' Check_Number and Reason_Code get captions even though they stay hidden in this
            ' layout.
            .Columns("Check_Number").Caption = "Check Number"
            .Columns("Reason_Code").Caption = "Reason Code"

            ' The same field stays focused if it is still visible; otherwise focus goes to the
            ' same visible position, or to position 0 when that position no longer exists. For
            ' example, a prior position of 20 with 17 visible columns goes to column 0.
            If .Columns(sFocusColumnName).Visible Then
                .FocusedColumn = .Columns(sFocusColumnName)
            Else
                If iFocusVisibleIndx < .VisibleColumns.Count Then
                    .FocusedColumn = .VisibleColumns(iFocusVisibleIndx)
                Else
                    .FocusedColumn = .VisibleColumns(0)
                End If
            End If

        End With
        sCurrentGridType = "C"

        gridDetails.EndUpdate()
        ' Formatting runs after EndUpdate, on the final column set.
        ApplyColumnFormattingToDetailGrid()
        blnLoadingGrid = False

    End Sub

    ''' <summary>
    ''' Restores a saved layout from CUSTOM_GRIDS by iChgDetailGridLayoutUID. If no bytes are found,
    ''' the UID is reset, the user's CUSTOM_CHARGE_GRID setting is deleted and the default layout is
    ''' used instead.
    ''' </summary>
    Private Sub SetGridToCustomChargeLayout()
        blnLoadingGrid = True


        Dim drGridLayout As Byte() = {}
        Using cmdLayout As New SqlCommand("SELECT LAYOUT FROM CUSTOM_GRIDS WHERE UID=@UID And AREA='BILLING' AND SELECTION = 'CUSTOM_CHARGE_GRID'", cnLocal)
            cmdLayout.Parameters.AddWithValue("@UID", iChgDetailGridLayoutUID)
            Try
                Using dr = cmdLayout.ExecuteReader
                    Do While dr.Read
                        ' A DBNull LAYOUT makes DirectCast throw. The catch shows the message, the
                        ' array stays empty, and the code falls back to the default layout.
                        drGridLayout = DirectCast(dr.Item(0), Byte())
                    Loop
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Using
        ' An empty array covers a missing row, a null LAYOUT and a failed query alike.
        If drGridLayout.Length = 0 Then
            ' Resetting the UID means later switches go straight to the default layout without
            ' querying again.
            iChgDetailGridLayoutUID = -1
            Using cmdDelete As New SqlCommand("DELETE FROM USER_SETTINGS WHERE USER_CODE=@USER AND AREA = 'BILLING' AND SELECTION = 'CUSTOM_CHARGE_GRID'", cnLocal)
                cmdDelete.Parameters.AddWithValue("@USER", frmMain2.lblCurrentUser.Text)
                Try
                    cmdDelete.ExecuteNonQuery()
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            End Using
            SetGridToDefaultChargeLayout()
        Else

            ' The whole saved layout, including column visibility, order and widths, replaces the
            ' view's current one. Unlike the default layout, focus is not carried over.
            Using stream As New MemoryStream(drGridLayout)
                ' Set the stream position to the beginning
                stream.Position = 0

                ' Restore layout of grid view from stream
                blnLoadingGrid = True
                gridDetails.BeginUpdate()
                viewDetails.RestoreLayoutFromStream(stream)
                gridDetails.EndUpdate()
                blnLoadingGrid = False
            End Using
            ' Set only in this branch; on the fallback path, SetGridToDefaultChargeLayout sets it.
            sCurrentGridType = "C"
        End If
        ' Runs on both paths, so the fallback path applies the formatting twice.
        ApplyColumnFormattingToDetailGrid()
        blnLoadingGrid = False

    End Sub

End Class
