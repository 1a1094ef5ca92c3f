' Shows a check-details preview for X12 remittance (ERA) files picked in the file grid, and loads
' the selected ERAs into a grid of payment lines. ShowERAPreview either sums several selected grid
' rows into the detail labels, or reads one ERA's raw text from the ERAS table. In that second
' case it checks the ISA header, splits the text into segments, and fills the labels and payment
' date picker with the payer, payee, amount, check number and date. cmdNext_Click calls
' ProcessSelectedERAs, which gathers UIDs, creates an ERA_DETAILS-shaped table and then handles
' each ERA in turn: it sets form state, checks the default codes and appends line items. The
' progress bar shows its text through sProgressText, which the CustomDisplayText handler reads.
Imports System.Data.SqlClient
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraBars
Imports System.Text.RegularExpressions
Imports System.IO
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraLayout.Utils
Imports DevExpress.Spreadsheet.Functions

Partial Public Class frmERAAutoPost
    Inherits System.Windows.Forms.Form
    'This part of the form file contains formula and supplemental methods.


    Private Function ShowERAPreview() As Boolean
        ' Stays empty unless a query below returns a row; an empty or short value is then rejected
        ' by the length check after line breaks are removed.
        Dim inFile As String = ""
        ' Both early exits cover having nothing to preview: no selected rows in multi-select mode,
        ' or no focused row in single-select mode.
        If viewERAFiles.OptionsSelection.MultiSelect And viewERAFiles.SelectedRowsCount = 0 Then Return False
        If Not viewERAFiles.OptionsSelection.MultiSelect And viewERAFiles.FocusedRowHandle = -1 Then Return False

        Dim gv As GridView

        ' Only two or more selected rows take this summary branch; a single selected row falls
        ' through to the else branch, which loads and parses the full ERA text.
        If viewERAFiles.OptionsSelection.MultiSelect And viewERAFiles.SelectedRowsCount > 1 Then
            gv = viewERAFiles
            Dim SelectedRows As Integer() = gv.GetSelectedRows()
            Dim sPayers As New List(Of String)
            Dim sPayer As String = ""
            Dim sPayees As New List(Of String)
            Dim dtCheckDate As Date
            dtCheckDate = "01/01/1900"
            Dim dtCheckDates As New List(Of Date)
            Dim decCheckAmount As Decimal
            decCheckAmount = 0
            Dim iRowHandle As Long
            If SelectedRows.Count > 0 Then
                For Each iRowHandle In SelectedRows
                    ' Negative handles are group rows, which have no cell values of their own, so
                    ' they are skipped.
                    If iRowHandle >= 0 Then
                        'get distinct list of all payers
                        If Not sPayers.Contains(Convert.ToString(gv.GetRowCellValue(iRowHandle, "PAYER"))) Then
                            sPayers.Add(Convert.ToString(gv.GetRowCellValue(iRowHandle, "PAYER")))
                            ' sPayer holds the most recently added distinct payer; it is only
                            ' shown when exactly one distinct payer exists, so at that point it is
                            ' that payer.
                            sPayer = Convert.ToString(gv.GetRowCellValue(iRowHandle, "PAYER"))
                        End If
                        'same with payees
                        If Not sPayees.Contains(Convert.ToString(gv.GetRowCellValue(iRowHandle, "PAYEE"))) Then sPayees.Add(Convert.ToString(gv.GetRowCellValue(iRowHandle, "PAYEE")))

                        'get check total
                        If IsNumeric(gv.GetRowCellValue(iRowHandle, "AMOUNT")) Then decCheckAmount = decCheckAmount + gv.GetRowCellValue(iRowHandle, "AMOUNT")

                        'Get most recent date of check
                        If IsDate(gv.GetRowCellValue(iRowHandle, "CHECK_DATE")) Then
                            ' Every row with a valid date is added, duplicates included, so the
                            ' list count equals the number of dated rows; dtCheckDate ends up
                            ' holding the date of the last dated row in selection order.
                            dtCheckDates.Add(gv.GetRowCellValue(iRowHandle, "CHECK_DATE"))
                            dtCheckDate = gv.GetRowCellValue(iRowHandle, "CHECK_DATE")
                        End If


                    End If

                Next


                ' For example, rows with payers A, A and B give two distinct payers, and the label
                ' shows the count instead of a name.
                If sPayers.Count = 1 Then
                    lblPayerIs.Text = sPayer
                ElseIf sPayers.Count > 1 Then
                    lblPayerIs.Text = CStr(sPayers.Count) & " distict payers"
                End If

                lblCheckAmountIs.Text = decCheckAmount.ToString("C")

                ' This branch always has at least two rows, so a count of one means exactly one
                ' selected row had a valid date.
                If dtCheckDates.Count = 1 And dtCheckDate > "01/01/1900" Then
                    lblCheckDateIs.Text = dtCheckDate.ToShortDateString
                Else
                    lblCheckDateIs.Text = CStr(dtCheckDates.Count) & " dates selected"

                End If
                ' The count includes every selected handle, group rows among them, because it uses
                ' the raw selection length.
                lblCheckNumberIs.Text = CStr(SelectedRows.Count) & " checks"

                ' Up to three payees are listed one per line; four or more are shown as a count so
                ' the label stays short.
                If sPayees.Count < 4 Then
                    lblPayToNameAndAddressIs.Text = String.Join(vbCrLf, sPayees.ToArray)
                Else
                    lblPayToNameAndAddressIs.Text = CStr(sPayees.Count) & " payees selected"
                End If
                ' The Post Amount part reuses whatever lblPostAmountIs currently shows; it is not
                ' recalculated here.
                lcgCheckDetails.Text = "Check Details - " & lblPayerIs.Text & " " & lblCheckNumberIs.Text & " Check Amount: " & lblCheckAmountIs.Text & " Post Amount: " & lblPostAmountIs.Text
                Return True
            Else
                lblCheckAmountIs.Text = decCheckAmount.ToString("C")
                lblPayToNameAndAddressIs.Text = ""
                lblPayerIs.Text = "No Checks Selected"
                lblCheckDateIs.Text = "No Checks Selected"
                lblCheckNumberIs.Text = "No Checks Selected"
                lcgCheckDetails.Text = "Check Details - "
            End If

            gv = Nothing

        Else


            ' Reached in multi-select mode only when exactly one row is selected, so that row's
            ' ERA text is loaded.
            If viewERAFiles.OptionsSelection.MultiSelect Then
                Dim SelectedRows As Integer() = viewERAFiles.GetSelectedRows()
                If SelectedRows.Count > 0 Then
                    If SelectedRows(0) > -1 Then
                        ' The UID is passed as a parameter rather than built into the SQL text.
                        Using cmdGetERAFile As New SqlClient.SqlCommand("SELECT ERA_TEXT FROM ERAS WHERE UID=@UID", cnLocal)
                            cmdGetERAFile.Parameters.AddWithValue("@UID", viewERAFiles.GetRowCellValue(SelectedRows(0), "UID"))

                            Try
                                Using readerERAText As SqlClient.SqlDataReader = cmdGetERAFile.ExecuteReader
                                    ' If the query returns several rows the last one wins; if it
                                    ' returns none, inFile stays empty.
                                    While readerERAText.Read
                                        inFile = readerERAText.Item(0).ToString
                                    End While
                                End Using
                            Catch ex As Exception
                                ' A query error is only reported, and the empty inFile is then
                                ' rejected by the validity checks below.
                                MsgBox(ex.Message)

                            End Try
                        End Using
                    Else
                        Return False
                    End If

                End If


            Else

                ' Single-select mode loads the text of the focused row the same way.
                If viewERAFiles.FocusedRowHandle > -1 Then
                    Using cmdGetERAFile As New SqlClient.SqlCommand("SELECT ERA_TEXT FROM ERAS WHERE UID=@UID", cnLocal)
                        cmdGetERAFile.Parameters.AddWithValue("@UID", viewERAFiles.GetFocusedRowCellValue("UID"))

                        Try
                            Using readerERAText As SqlClient.SqlDataReader = cmdGetERAFile.ExecuteReader
                                While readerERAText.Read
                                    inFile = readerERAText.Item(0).ToString
                                End While
                            End Using
                        Catch ex As Exception
                            MsgBox(ex.Message)

                        End Try
                    End Using
                Else
                    Return False
                End If


            End If

        End If

        'strip all common carriage returns and CRLF out of the file, unless a line break is the segment terminator
        inFile = RemoveX12LineBreaks(inFile)
        ' Text shorter than 200 characters is refused, which also guarantees that the fixed ISA
        ' offsets 103 to 105 read below are in range.
        If inFile.Length < 200 Then
            MsgBox("The file you have selected does not appear to be a valid ERA file")
            ' Next is re-enabled and Back disabled so the user can pick another file after a
            ' rejected one.
            cmdNext.Enabled = True
            cmdBack.Enabled = False
            Return False
        End If
        ' The text must start with an ISA segment and contain either the 4010 or the 5010
        ' remittance implementation guide identifier.
        If inFile.Substring(0, 3) <> "ISA" Or (inFile.Contains("004010X091A1") = False And inFile.Contains("005010X221") = False) Then
            MsgBox("The file you have selected does not appear to be a valid ERA file")
            cmdNext.Enabled = True
            cmdBack.Enabled = False
            Return False
        End If
        'Depending on where it is sent from, the file may have CRLF instead of * as a delimiter

        Dim FieldDelim = inFile.Substring(103, 1)
        ' ISA is fixed width, so its separators sit at fixed offsets: 103 is the element
        ' separator, 104 the component separator and 105 the segment terminator. These offsets
        ' only line up because line breaks were stripped or normalized first.
        Dim SubfieldDelim = inFile.Substring(104, 1)
        Dim LineDelim = inFile.Substring(105, 1)

        ' Each segment terminator becomes CRLF so that Split yields one segment per entry; a
        ' trailing terminator leaves a final empty entry, which the length check skips.
        inFile = Replace(inFile, LineDelim, vbCrLf)

        Dim Lines As String() = Split(inFile, vbCrLf)


        Dim payerName As String = ""
        Dim payerAdd As String = ""
        Dim payerCSZ As String = ""
        Dim payToName As String = ""
        Dim payToAdd As String = ""
        Dim payToCSZ As String = ""
        Dim payToTaxID As String = ""
        Dim payerTrnID As String = ""
        Dim payToNPI As String = ""
        Dim checkNumbers As String = ""
        Dim CheckDate As String
        Dim BPR As String()
        Dim TRN As String()
        Dim NM1 As String()
        Dim DTM As String()
        Dim GS As String()
        ' CheckAmount sums the BPR amount of every transaction in the file, so a file holding
        ' several payments shows their total.
        Dim CheckAmount As Double = 0


        Dim Check As Date 'The check date found in the BPR segment
        Check = Nothing
        Dim ActualCheck As Date 'The check date found in the DTM*405 segment
        ActualCheck = Nothing


        'Next we look for a Check or EFT indicator, N means check, except we're seeing come payers instead using CHK - check or ACH - EFT transfer for all transactions

        Dim c = 0

        ' One pass over the segments; payer and payee lookups also read the next two segments for
        ' the N3 address and the N4 city, state and zip.
        For c = 0 To UBound(Lines)

            'If the line doesn't exist, or if its the LX line, skip it
            If Lines(c).Length < 7 Then Continue For
            If Lines(c).StartsWith("LX" & FieldDelim) Then Continue For
            'If the line doesn't exist, or if its the GS line, get the Payer ID
            If Lines(c).StartsWith("GS" & FieldDelim) Then
                GS = Split(Lines(c), FieldDelim)
                If UBound(GS) > 1 Then
                    ' GS02, the application sender's code, is used as the payer ID.
                    payerTrnID = GS(2)
                End If
                Continue For
            End If
            'Get the payer name

            If Lines(c).StartsWith("N1" & FieldDelim & "PR") Then
                NM1 = Split(Lines(c), FieldDelim)
                ' N102 is the payer name; the following N3 and N4 segments, when present, give the
                ' address.
                payerName = NM1(2)
                If Lines(c + 1).StartsWith("N3" & FieldDelim) Then

                    NM1 = Split(Lines(c + 1), FieldDelim)
                    payerAdd = NM1(1)
                End If
                If Lines(c + 2).StartsWith("N4" & FieldDelim) Then

                    NM1 = Split(Lines(c + 2), FieldDelim)
                    ' Each part is added only if that element exists, so N4*CITY*ST*12345 gives
                    ' "CITY, ST 12345" and a shorter N4 gives a shorter string.
                    If UBound(NM1) > 0 Then payerCSZ = NM1(1)
                    If UBound(NM1) > 1 Then payerCSZ = payerCSZ & ", " & NM1(2)
                    If UBound(NM1) > 2 Then payerCSZ = payerCSZ & " " & NM1(3)

                End If

                Continue For
            End If

            ' The N1 segment with qualifier PE identifies the payee.
            If Lines(c).StartsWith("N1" & FieldDelim & "PE") Then
                NM1 = Split(Lines(c), FieldDelim)
                payToName = NM1(2)
                If UBound(NM1) > 3 Then
                    ' N103 tells what N104 holds: FI means a tax ID and XX means an NPI; any other
                    ' qualifier leaves both blank.
                    If NM1(3) = "FI" Then
                        payToTaxID = NM1(4)
                    ElseIf NM1(3) = "XX" Then
                        payToNPI = NM1(4)
                    End If
                End If
                If Lines(c + 1).Substring(0, 2) = "N3" Then

                    NM1 = Split(Lines(c + 1), FieldDelim)
                    payToAdd = NM1(1)
                End If
                If Lines(c + 2).Substring(0, 2) = "N4" Then

                    NM1 = Split(Lines(c + 2), FieldDelim)
                    ' Builds the payee city, state and zip in the same "CITY, ST 12345" form as
                    ' the payer.
                    payToCSZ = NM1(1) & ", " & NM1(2) & " " & NM1(3)

                End If

                Continue For
            End If


            'Next try to get the check date from the BPR segment

            If Lines(c).Substring(0, 3) = "BPR" Then

                BPR = Split(Lines(c), FieldDelim)
                ' BPR02 is the payment amount, added to the running total.
                CheckAmount = CheckAmount + CDbl(BPR(2))
                'BPR16 has the check date YYYYMMDD
                If UBound(BPR) > 15 Then
                    ' Each BPR that has a sixteenth element overwrites Check, so the last such BPR
                    ' in the file decides the date.
                    CheckDate = BPR(16)
                    ' BPR16 is yyyyMMdd and is parsed in that exact form, whatever the current culture.
                    Check = Date.ParseExact(CheckDate.Substring(0, 8), "yyyyMMdd", Globalization.CultureInfo.InvariantCulture)
                End If

                If UBound(BPR) > 3 Then
                    ' BPR04 is the payment method: CHK and NON clear the EFT box, ACH, BOP and FWT
                    ' set it, and any other code leaves the box as it was.
                    Select Case BPR(4)
                        Case "CHK", "NON"
                            ckEFT.Checked = False
                        Case "ACH", "BOP", "FWT"
                            ckEFT.Checked = True
                        Case Else
                            'we don't care about COR, CFW, CTP, CTX, CCH, which are tax related and not payments, or raise concerns about wire transfers here

                    End Select

                End If


            End If


            'Now the TRN uniquely identifies this check.

            If Lines(c).Substring(0, 3) = "TRN" Then
                ' TRN02 is the check or trace number; several transactions are joined, for example
                ' "12345, 67890".
                TRN = Split(Lines(c), FieldDelim)
                If checkNumbers <> "" Then
                    checkNumbers = checkNumbers & ", " & TRN(2)
                Else
                    checkNumbers = TRN(2)
                End If

                Continue For
            End If

            'Get the date the check was issued from the DTM segment


            If Lines(c).Substring(0, 7) = "DTM" & FieldDelim & "405" Then
                DTM = Split(Lines(c), FieldDelim)
                CheckDate = DTM(2)
                ActualCheck = Date.ParseExact(CheckDate.Substring(0, 8), "yyyyMMdd", Globalization.CultureInfo.InvariantCulture)
                ' The DTM date is used only when no BPR date was found, so a BPR16 date always
                ' takes priority.
                If Check = Nothing Then
                    Check = ActualCheck
                End If

                Continue For
            End If
        Next

        ' Each part goes on its own line, and blank parts still leave their line breaks.
        lblPayerIs.Text = payerName & vbCrLf & payerAdd & vbCrLf & payerCSZ & vbCrLf
        lblPayerIs.Text = lblPayerIs.Text

        If payerTrnID <> "" Then
            lblPayerID.Text = "Payer ID: " & payerTrnID
            ' The Tag holds the bare payer ID, while the Text adds the "Payer ID:" prefix for
            ' display.
            lblPayerID.Tag = payerTrnID
        End If
        ' The NPI caption is always added, even when no NPI was found.
        lblPayToNameAndAddressIs.Text = payToName & vbCrLf & payToAdd & vbCrLf & payToCSZ & vbCrLf & "NPI: " & payToNPI
        If payToTaxID <> "" Then
            lblPayToNameAndAddressIs.Text = lblPayToNameAndAddressIs.Text & "  Tax ID:" & payToTaxID
        End If


        ' If no date was found, Check is still Date.MinValue; the 1990 test below keeps that value
        ' out of the payment date picker.
        lblCheckDateIs.Text = Check.ToShortDateString
        If IsDate(Check) Then
            If Check > "01/01/1990" Then
                dtpPaymentDate.EditValue = Check
            End If

        End If
        lblCheckAmountIs.Text = CheckAmount.ToString("c")
        lblCheckNumberIs.Text = checkNumbers
        txtCheckNumber.EditValue = checkNumbers
        lcgCheckDetails.Text = "Check Details - " & payerName & " " & checkNumbers & " Check Amount: " & lblCheckAmountIs.Text & " Post Amount: " & lblPostAmountIs.Text
        lcgCheckDetails.Expanded = True

        ' LoadERADefaults runs only after all labels and the payer ID Tag have been filled from
        ' this ERA.
        LoadERADefaults()


        Return True


    End Function




    Private Sub cmdNext_Click(sender As Object, e As EventArgs) Handles cmdNext.Click

        ' Next loads every selected ERA into the payment details grid.
        ProcessSelectedERAs()

    End Sub

    Private Sub ProcessSelectedERAs(Optional iRowHandle As Integer = -1)

        Dim iUIDs As New List(Of Integer)

        ' UIDs are collected from all selected data rows in multi-select mode, or from the focused
        ' row otherwise; UIDs of zero or less are dropped.
        If viewERAFiles.OptionsSelection.MultiSelect Then
            Dim SelectedRows As Integer() = viewERAFiles.GetSelectedRows()

            For Each iRow As Integer In SelectedRows
                If iRow >= 0 Then
                    Dim iUID As Integer = Convert.ToInt32(viewERAFiles.GetRowCellValue(iRow, "UID"))
                    If iUID > 0 Then iUIDs.Add(iUID)
                End If
            Next
        Else
            If viewERAFiles.FocusedRowHandle >= 0 Then
                Dim iUID As Integer = Convert.ToInt32(viewERAFiles.GetFocusedRowCellValue("UID"))
                If iUID > 0 Then iUIDs.Add(iUID)
            End If
        End If

        ' With no usable UID there is nothing to load, so the method stops before creating any
        ' table.
        If iUIDs.Count = 0 Then
            MsgBox("No ERA files are selected.", vbOKOnly, "Nothing Selected")
            Return
        End If

        ' --- STEP 1: Capture the check date of the FIRST ERA to see if the user changed the payment date ---
        Dim selectedPaymentDate As Date = Convert.ToDateTime(dtpPaymentDate.EditValue)
        ' Nothing here is Date.MinValue, so firstCheckDate stays at that value when the first ERA
        ' has no check date.
        Dim firstCheckDate As Date = Nothing
        Dim drFirstERA As DataRow() = tblERAs.Select("UID=" & iUIDs(0))
        If drFirstERA.Length > 0 AndAlso Not IsDBNull(drFirstERA(0)("CHECK_DATE")) Then
            firstCheckDate = Convert.ToDateTime(drFirstERA(0)("CHECK_DATE"))
        End If
        ' True only when the first ERA has a date and the picker differs from it by day; for
        ' example, a picker set one day after that check date makes it True, and the picker value
        ' is then kept for every ERA.
        Dim blnUserChangedDate As Boolean = (firstCheckDate > Nothing AndAlso selectedPaymentDate.Date <> firstCheckDate.Date)

        ' Create the in-memory payment details table (empty, will be appended to)
        tblPaymentDetails = New DataTable("ERA_DETAILS")
        ' The BILLING = -999 filter is used to give tblPaymentDetails the ERA_DETAILS columns;
        ' line items from each ERA are appended afterward.
        Using cmdGetTable As New SqlCommand("SELECT * FROM ERA_DETAILS WHERE BILLING = -999", cnLocal)
            Try
                Using readerDetails As SqlDataReader = cmdGetTable.ExecuteReader
                    tblPaymentDetails.Load(readerDetails)
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
                ' Returns before blnLoading is set or the progress bar is shown, so neither needs
                ' resetting here.
                Return
            End Try
        End Using

        lciSomeReasonCodesMissing.Visibility = LayoutVisibility.Never

        ' blnLoading stays True through the whole loop; skipped ERAs use Continue For, so the
        ' reset near the end is always reached once the loop starts.
        blnLoading = True
        lciProgressBar.Visibility = LayoutVisibility.Always

        Dim skippedERAs As New List(Of String)
        Dim totalERAs As Integer = iUIDs.Count

        ' A fresh dictionary, keyed by ERA UID, is created for each run.
        dictPostSummary = New Dictionary(Of Integer, ERAPostSummary)

        ' --- STEP 2: Load each ERA one at a time ---
        For idx As Integer = 0 To iUIDs.Count - 1
            Dim currentUID As Integer = iUIDs(idx)
            ' DoEvents lets the progress bar repaint, and its CustomDisplayText handler shows this
            ' text.
            sProgressText = $"Working on ERA {idx + 1} of {totalERAs}..."
            ProgressBarLoadingERA.Refresh()
            ProgressBarLoadingERA.Position = 0
            Application.DoEvents()

            ' Form-level field set to the ERA being processed before the per-ERA calls below.
            iERAUID = currentUID

            ' Look up the payer for this ERA
            Dim drSelect As DataRow() = tblERAs.Select("UID=" & currentUID)
            ' A UID missing from tblERAs is recorded as skipped rather than stopping the batch.
            If drSelect.Length = 0 Then
                skippedERAs.Add($"UID {currentUID}: Not found in tblERAs")
                Continue For
            End If

            Dim drERARow As DataRow = drSelect(0)
            Dim strPayerID As String = Convert.ToString(drERARow("PAYER_ID"))
            Dim strPayerName As String = Convert.ToString(drERARow("PAYER"))

            ' Payer ID label and Tag are reset for each ERA so the per-ERA calls below see this
            ' ERA's payer.
            lblPayerID.Tag = strPayerID
            lblPayerID.Text = "Payer ID: " & strPayerID

            ' If the user never changed the date picker from the first ERA,
            ' set it to this ERA's actual check date so the date reverse check
            ' in ERAFoundEndClick doesn't incorrectly flag subsequent ERAs.
            If Not blnUserChangedDate Then
                ' Only used when the user kept the first ERA's date, so each ERA gets its own
                ' check date.
                If Not IsDBNull(drERARow("CHECK_DATE")) Then
                    dtpPaymentDate.EditValue = Convert.ToDateTime(drERARow("CHECK_DATE"))
                End If
            End If

            ' Set default payment codes
            LoadERADefaults()

            ' Register this ERA in the post summary dictionary
            Dim pSummary As New ERAPostSummary() With {
                .MarkSecondary = ckMarkNextInsPrinted.Checked
            }
            ' The summary is registered before validation, so skipped ERAs still have an entry in
            ' the dictionary.
            dictPostSummary(currentUID) = pSummary

            ' Validate payment codes
            Dim strMissing As String = GetMissingCodeReason()
            ' Any empty payment code skips this ERA and records which code was missing.
            If strMissing <> "" Then
                skippedERAs.Add($"UID {currentUID} ({strPayerName}): {strMissing}")
                Continue For
            End If

            ' A failed save of the defaults skips the ERA instead of loading its lines.
            If Not SaveERADefaults() Then
                skippedERAs.Add($"UID {currentUID} ({strPayerName}): Error saving defaults")
                Continue For
            End If

            ' --- STEP 3: Build line items into tblPaymentDetails ---
            Try
                ' Exceptions are caught per ERA so one failing file does not stop the rest of the
                ' batch.
                LoadPaymentDetails(False)
            Catch ex As Exception
                skippedERAs.Add($"UID {currentUID} ({strPayerName}): {ex.Message}")
                Continue For
            End Try

        Next

        ' Ensure GROUP_BY is populated for every row
        For Each drPay As DataRow In tblPaymentDetails.Rows
            ' GROUP_BY is rebuilt for every row after all ERAs are loaded, whatever the loaders
            ' set.
            drPay("GROUP_BY") = BuildGroupByString(drPay)
        Next

        ' Bind the grid
        gridPaymentDetails.DataSource = tblPaymentDetails
        ' Columns, formatting and repository items are configured after binding, once the grid has
        ' its columns.
        ConfigureGridColumns()
        ConfigureGridFormatting()
        ConfigureRepositoryItems()

        lciProgressBar.Visibility = LayoutVisibility.Never

        ' The SELECTED column backs the grid's checkbox selector.
        viewPaymentDetails.OptionsSelection.CheckBoxSelectorField = "SELECTED"

        viewPaymentDetails.BestFitColumns()

        ' Balancing runs only after every ERA's lines are loaded and bound.
        BalanceBillings()

        ' Post is disabled and the agreement box cleared, so the user has to confirm again for the
        ' new set of lines.
        cmdPost.Enabled = False
        blnLoading = False

        ckAgree.Checked = False

        ' One message lists every skipped ERA with its reason, after the grid is already shown.
        If skippedERAs.Count > 0 Then
            Dim msg As New System.Text.StringBuilder()
            msg.AppendLine($"{skippedERAs.Count} ERA file(s) were skipped:")
            msg.AppendLine()
            For Each s As String In skippedERAs
                msg.AppendLine("  • " & s)
            Next
            MsgBox(msg.ToString(), vbExclamation, "Some ERAs Were Skipped")
        End If

        ' Switches to the payment details tab so the loaded lines are visible.
        TabbedControlGroupAutoPost.SelectedTabPage = lcgTabPaymentDetails

    End Sub

    Private Sub ProgressBarLoadingERA_CustomDisplayText(sender As Object, e As CustomDisplayTextEventArgs) Handles ProgressBarLoadingERA.CustomDisplayText
        ' With empty progress text the bar keeps its default display.
        If sProgressText <> "" Then e.DisplayText = sProgressText
    End Sub

    ''' <summary>
    ''' Codes are checked in a fixed order and the first empty one is reported; an empty result
    ''' means all codes are set, which ProcessSelectedERAs treats as passing.
    ''' </summary>
    Private Function GetMissingCodeReason() As String

        ' Check each payment code control in turn and report the first one that is empty.
        If cboPIP.Text = "" Then Return "Missing primary insurance payment code"
        If cboPPIP.Text = "" Then Return "Missing partial primary insurance payment code"
        If cboSIP.Text = "" Then Return "Missing secondary insurance payment code"
        If cboPSIP.Text = "" Then Return "Missing partial secondary insurance payment code"
        If cboTIP.Text = "" Then Return "Missing tertiary insurance payment code"
        If cboPTIP.Text = "" Then Return "Missing partial tertiary insurance payment code"
        If cboWO1.Text = "" Then Return "Missing write off code"
        If cboWO2.Text = "" Then Return "Missing second write off code"
        If cboNote1.Text = "" Then Return "Missing note code"
        If cboNote2.Text = "" Then Return "Missing second note code"
        If cboACB.Text = "" Then Return "Missing adjustment charge back code"

        Return ""

    End Function


End Class
