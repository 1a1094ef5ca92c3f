' Turns the stored X12 835 remittance text for the current ERA (iERAUID) into rows of
' tblPaymentDetails and binds them to the payment grid. It loads the ERA text and strips its line
' breaks. It then checks the ISA header and that the last segment is IEA, takes the delimiters
' from the ISA, and walks the segments in order. Header segments (GS, BPR, TRN, N1) set form-level
' payer and check fields, and each CLP starts a claim block built in tblClaimBuffer: a B balance
' row, C plus P or CB rows per SVC, adjustments through ProcessCASEntry and ProcessLQEntry, and a
' closing T row. Each finished buffer is stamped with the FindMatchingBilling result and imported
' into tblPaymentDetails, and the claim fields and check number are passed to the helpers as
' shared form state.
Imports System.Data.SqlClient

Partial Public Class frmERAAutoPost
    Inherits System.Windows.Forms.Form


#Region " Loaded Claim Data "

#End Region

    ''' <summary>
    ''' With blnClearTable True the method starts a new tblPaymentDetails and ends with grid setup.
    ''' With False it appends claim rows to the existing table and skips the GROUP_BY pass, grid
    ''' binding and the reset of blnLoading, cmdPost and ckAgree.
    ''' </summary>
    Private Sub LoadPaymentDetails(Optional ByVal blnClearTable As Boolean = True)

        If blnClearTable = True Then

            ' A fresh table is filled from the ERA_DETAILS query so its columns match that table;
            ' tblClaimBuffer is later cloned from it, so every claim row shares this schema.
            tblPaymentDetails = New DataTable("ERA_DETAILS")

            Using sqlcmd = New SqlCommand("SELECT * FROM ERA_DETAILS WHERE BILLING = -999", cnLocal)

                Try

                    Using myData = sqlcmd.ExecuteReader

                        tblPaymentDetails.Load(myData)

                    End Using

                Catch ex As Exception

                    ' Claim rows can't be built without the loaded columns, so parsing stops here.
                    MsgBox(ex.Message)
                    Exit Sub

                End Try

            End Using
        End If

        ' If the query returns several rows the last one read wins. With no row, or after an
        ' error, sERA stays empty and the length check below rejects it with the invalid-file
        ' message.
        Dim sERA As String = ""
        Using sqlCmd = New SqlCommand("SELECT ERA_TEXT FROM ERAS WHERE UID=@UID", cnLocal)
            sqlCmd.Parameters.AddWithValue("@UID", iERAUID)

            Try

                Using myData = sqlCmd.ExecuteReader

                    While myData.Read()

                        sERA = myData(0).ToString

                    End While

                End Using

            Catch ex As Exception

                MsgBox(ex.Message)

            End Try

        End Using

        ' Line breaks are removed so the fixed ISA offsets below line up and no segment starts
        ' with CR or LF, unless a line break is the segment terminator: then each one becomes LF.
        sERA = RemoveX12LineBreaks(sERA)

        ' OrElse short-circuits, so Substring(0, 3) runs only on text of at least 200 characters.
        ' The text must also begin with ISA and contain one of the two implementation guide
        ' identifiers.
        If (sERA.Length < 200 OrElse sERA.Substring(0, 3) <> "ISA") OrElse (Not sERA.Contains("004010X091A1") AndAlso Not sERA.Contains("005010X221")) Then

            MsgBox("The file you have selected does not appear to be a valid ERA file")
            TabbedControlGroupAutoPost.SelectedTabPage = lcgTabCheckDetails
            Exit Sub

        Else

            ' The ISA header is fixed width (106 characters), so index 103 is the element
            ' separator before ISA16, 104 is ISA16 (the component separator) and 105 is the
            ' segment terminator; an ISA ending in '*:~' yields '*', ':' and '~'.
            gloElement = sERA.Substring(103, 1)
            gloSubElement = sERA.Substring(104, 1)
            gloSegment = sERA.Substring(105, 1)

        End If

        ' Splitting on the terminator gives one entry per segment, and whatever follows the final
        ' terminator, even nothing, becomes a last entry.
        Dim aERA() As String = sERA.Split(CChar(gloSegment)), aParse() As String

        ' Checks the file is complete by scanning backwards: blank or NUL-only entries are skipped
        ' and the first real segment must be the IEA trailer. For '...GE*1*1~IEA*1*000000001~' the
        ' empty entry after the last '~' is skipped and IEA ends the scan, while a file cut off
        ' mid-transaction fails on its last fragment.
        For i As Integer = UBound(aERA) To 0 Step -1

            Dim sIEA As String = aERA(i).Trim(vbNullChar).Trim

            If sIEA = "" Then Continue For

            If sIEA.StartsWith("IEA") Then

                Exit For

            Else

                MsgBox("The file you have selected appears to be an incomplete or partial ERA file. This could " & _
                       "happen if only part of the file downloaded, or if the file was otherwise damaged. You will " & _
                       "not be able to post a partial ERA file.")
                TabbedControlGroupAutoPost.SelectedTabPage = lcgTabCheckDetails

                Exit Sub

            End If

        Next

        ' blnLoading stays True while rows are built and is set back to False only at the end of
        ' the blnClearTable branch.
        blnLoading = True

        ' There is one progress step per segment; the position follows the outer index i, which
        ' jumps past whole claim blocks.
        ProgressBarLoadingERA.Properties.Maximum = aERA.Count
        ProgressBarLoadingERA.Position = 0

        lciProgressBar.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Always

        ' Check and claim values from an earlier load are cleared so a file lacking BPR or TRN
        ' doesn't inherit them; sPayerID and the payer name and address are only overwritten when
        ' their segments appear.
        sCheckNumber = ""
        sPayType = ""

        sCLP01 = ""

        ' Per-claim working state holds the block end index, the keys and billing match for the
        ' current CLP, and service-line flags that are reset at each CLP or SVC.
        Dim iClaimBlockEnd As Integer = -1
        Dim oClaimKeys As ClaimMatchKeys = Nothing
        Dim oMatch As BillingMatchResult = Nothing
        Dim blnIsAssign As Boolean = False
        Dim iPriorLoopType As Integer = 0
        Dim dtSvcDate As Date, blnIsSvcDateFound As Boolean = False
        Dim aAdjLines As List(Of String)

        For i As Integer = 0 To aERA.Count - 1

            If i <= ProgressBarLoadingERA.Properties.Maximum Then

                ProgressBarLoadingERA.Position = i

            End If

            ' Elements are split on the ISA element separator, so aParse(0) is the segment ID and
            ' aParse(n) is element n; a segment ID that matches no case is ignored.
            aParse = aERA(i).Split(CChar(gloElement))

            Select Case aParse(0)

                Case "GS"

                    ' GS02, the application sender's code, is kept as the payer ID.
                    If aParse.Length > 2 Then sPayerID = aParse(2)

                Case "BPR"

                    ' BPR04 is the payment method code.
                    If aParse.Length > 4 Then sPayType = aParse(4)

                    '================================================================================

                Case "TRN"

                    ' TRN02 is the check or EFT trace number, later passed to ProcessCASEntry and
                    ' ProcessLQEntry.
                    If aParse.Length > 1 Then sCheckNumber = aParse(2)

                    '================================================================================

                Case "N1"

                    ' Only the payer loop (N1*PR) is read. Its address comes from N3 and N4
                    ' segments that must directly follow it, and the i < Count - 3 test keeps i +
                    ' 2 inside the array.
                    If aParse.Length > 1 Then

                        'PR = Payer     

                        If aParse(1) = "PR" Then

                            sPayerName = aParse(2)

                            If i < (aERA.Count - 3) Then

                                If aERA(i + 1).StartsWith("N3") Then

                                    aParse = aERA(i + 1).Split(CChar(gloElement))
                                    sPayerAddress = aParse(1)

                                End If

                                ' In N4 (city, state, ZIP) element 3 holds the postal code.
                                If aERA(i + 2).StartsWith("N4") Then

                                    aParse = aERA(i + 2).Split(CChar(gloElement))
                                    If aParse.Length > 2 Then sPayerZip = aParse(3)

                                End If

                            End If

                        End If

                    End If

                    '================================================================================

                Case "CLP"

                    ' The block's end index and match keys are found first, then the billing match
                    ' is resolved and every per-claim field is reset so nothing carries over from
                    ' the previous claim. tblClaimBuffer collects this claim's rows and is copied
                    ' into tblPaymentDetails only after the match result is stamped on them.
                    iClaimBlockEnd = FindClaimBlockEnd(aERA, i + 1)
                    oClaimKeys = PreScanClaimBlock(aERA, i + 1, iClaimBlockEnd)
                    ' oClaimKeys.CLP01 needs only two elements while sCLP01 below needs five, so a
                    ' short CLP can still be matched while its row fields stay empty.
                    If aParse.Count > 1 Then oClaimKeys.CLP01 = aParse(1)
                    oMatch = FindMatchingBilling(oClaimKeys)
                    tblClaimBuffer = tblPaymentDetails.Clone
                    sCLP01 = ""
                    sCLP02 = ""
                    sClaimStatus = ""
                    dClmCharges = CDec(0.0)
                    dClmPayments = CDec(0.0)
                    sClaimControlNumber = ""
                    sPtFirstName = ""
                    sPtLastName = ""
                    sPtMiddleName = ""
                    sSubscriberLastName = ""
                    sSubscriberFirstName = ""
                    sSubscriberMiddleName = ""
                    sSubscriberID = ""
                    blnIsSvcDateFound = False
                    blnIsAssign = False
                    iPriorLoopType = 0
                    sXOver = ""

                    If aParse.Count > 4 Then

                        sCLP01 = aParse(1)
                        sCLP02 = aParse(2)
                        sClaimStatus = MapClaimStatus(sCLP02)
                        dClmCharges = CDec(aParse(3))
                        dClmPayments = CDec(aParse(4))

                    End If

                    If aParse.Count > 7 Then

                        ' CLP07 is the payer claim control number.
                        sClaimControlNumber = aParse(7)

                    End If

                    ' Row B ('Current Balances') opens every claim buffer; when the claim is
                    ' matched it receives the billing's current balance and charges.
                    Dim dr As DataRow = tblClaimBuffer.NewRow()
                    FillCommonFields(dr)

                    dr("ROW_TYPE") = "B"
                    dr("TRANSACTION_CODE") = "Current Balances"
                    dr("MODIFIERS") = ""
                    dr("SELECTED") = 1

                    tblClaimBuffer.Rows.Add(dr)

                    ' Walks the claim's segments up to iClaimBlockEnd. A T row is added only when
                    ' a CLP, SE or PLB is met in that range, and that segment is left for the
                    ' outer loop.
                    For j As Integer = (i + 1) To iClaimBlockEnd

                        aParse = aERA(j).Split(CChar(gloElement))

                        Select Case aParse(0)

                            Case "CLP", "SE", "PLB" 'End of claim block

                                ' The claim counts as acknowledged by the payer when any P row
                                ' uses a code listed in the PPIP, PSIP or PTIP combos, the codes
                                ' given to P rows when iPriorLoopType is 1.
                                Dim blnIsPayerAck As Boolean = False

                                For Each drCheck As DataRow In tblClaimBuffer.Rows

                                    If Convert.ToString(drCheck("ROW_TYPE")) = "P" Then

                                        If cboPPIP.Properties.Items.Contains(Convert.ToString(drCheck("TRANSACTION_CODE"))) Then

                                            blnIsPayerAck = True
                                            Exit For

                                        End If

                                        If cboPSIP.Properties.Items.Contains(Convert.ToString(drCheck("TRANSACTION_CODE"))) Then

                                            blnIsPayerAck = True
                                            Exit For

                                        End If

                                        If cboPTIP.Properties.Items.Contains(Convert.ToString(drCheck("TRANSACTION_CODE"))) Then

                                            blnIsPayerAck = True
                                            Exit For

                                        End If

                                    End If

                                Next

                                dr = tblClaimBuffer.NewRow()
                                FillCommonFields(dr)

                                dr("ROW_TYPE") = "T"
                                dr("TRANSACTION_CODE") = "After Posting"
                                dr("MODIFIERS") = ""
                                dr("SELECTED") = 1

                                ' Otherwise the note comes from CLP02: 1–3 and 19–21 (processed as
                                ' primary, secondary or tertiary) give Paid, 4 and 22 Denied, 23
                                ' Rejected, 25 Ack-Pyr, and any other code Paid. So CLP02 = 22
                                ' gives a Denied T row even though its service rows are CB
                                ' reversals.
                                If blnIsPayerAck Then

                                    dr("NOTE") = "Ack-Pyr"

                                Else

                                    Select Case sCLP02
                                        Case "1", "19", "2", "20", "3", "21"
                                            dr("NOTE") = "Paid"
                                        Case "4", "22"
                                            dr("NOTE") = "Denied"
                                        Case "23"
                                            dr("NOTE") = "Rejected"
                                        Case "25"
                                            dr("NOTE") = "Ack-Pyr"
                                        Case Else
                                            dr("NOTE") = "Paid"
                                    End Select

                                End If

                                tblClaimBuffer.Rows.Add(dr)

                                Exit For

                            Case "NM1"

                                If aParse.Length > 1 Then

                                    Select Case aParse(1)

                                        ' NM103, NM104 and NM105 hold last, first and middle names
                                        ' and NM109 the ID, stored as sSubscriberID; a following
                                        ' IL segment overwrites it.
                                        Case "QC"    'Patient Name: Qualifying 

                                            If aParse.Count > 4 Then

                                                sPtLastName = aParse(3)
                                                sPtFirstName = aParse(4)
                                                If aParse.Count > 5 Then sPtMiddleName = aParse(5)

                                                If aParse.Count > 9 Then sSubscriberID = aParse(9)

                                                BackfillPatientName(sPtFirstName, sPtLastName, sPtMiddleName, sSubscriberID)

                                            End If

                                        Case "IL"   'Subscriber Name: Insured Or Subscriber

                                            If aParse.Count > 4 Then

                                                sSubscriberLastName = aParse(3)
                                                sSubscriberFirstName = aParse(4)
                                                If aParse.Count > 5 Then sSubscriberMiddleName = aParse(5)

                                                If aParse.Count > 9 Then sSubscriberID = aParse(9)

                                                BackfillSubscriberName(sSubscriberLastName, sSubscriberFirstName, sSubscriberMiddleName, sSubscriberID)

                                            End If

                                        ' The crossover payer name gets its NM109 ID appended,
                                        ' giving e.g. 'PAYER NAME (12345)'.
                                        Case "TT" 'Crossover info

                                            If aParse.Count > 3 Then

                                                sXOver = aParse(3)

                                                If aParse.Count > 9 Then

                                                    sXOver &= " (" & aParse(9) & ")"

                                                End If

                                            End If

                                    End Select

                                End If

                            ' Each SVC adds two rows, a C row with the billed charge and a payment
                            ' row. SVC01 is a composite split on the component separator, so
                            ' 'HC:99213:25' gives code 99213 and modifier 25, and only the first
                            ' modifier is kept.
                            Case "SVC" 'Service Line

                                blnIsAssign = True
                                blnIsSvcDateFound = False
                                dr = tblClaimBuffer.NewRow()
                                FillCommonFields(dr)

                                dr("ROW_TYPE") = "C"
                                dr("SELECTED") = 1

                                If aParse.Count > 2 Then

                                    Dim aCodeParse As String() = aParse(1).Split(CChar(gloSubElement))

                                    dr("TRANSACTION_CODE") = aCodeParse(1)

                                    If aCodeParse.Length > 2 Then

                                        dr("MODIFIERS") = aCodeParse(2)

                                    End If

                                    dr("AMOUNT") = CDec(aParse(2))

                                    dr("CHARGE") = CDec(aParse(2))
                                    dr("HIDDEN_BALANCE") = CDec(aParse(2))

                                End If

                                'Number of Units for the procedure
                                dr("UNITS") = If(aParse.Count > 5 AndAlso IsNumeric(aParse(5)), CDec(aParse(5)), 1D)

                                tblClaimBuffer.Rows.Add(dr)

                                dr = tblClaimBuffer.NewRow()
                                FillCommonFields(dr)

                                'Default date to paying check date
                                'BackfillDOS will update any that later have a date assigned
                                'by the DTM segment.

                                dr("DOS") = dtpPaymentDate.EditValue

                                ' The payment row starts unselected when iPriorLoopType is 2.
                                dr("SELECTED") = If(iPriorLoopType = 2, 0, 1)

                                ' With CLP02 = 22 the row is a CB reversal whose hidden balance
                                ' keeps SVC03's sign; otherwise it is a P row whose hidden balance
                                ' is SVC03 negated. For SVC*HC:99213*150*90 the C row holds 150
                                ' and the P row holds amount 90 with hidden balance -90.
                                If sCLP02 = "22" Then     ' reversal (negative)

                                    dr("ROW_TYPE") = "CB"
                                    dr("TRANSACTION_CODE") = cboICB.Text

                                    If aParse.Count > 3 Then

                                        dr("AMOUNT") = CDec(aParse(3))
                                        dr("HIDDEN_BALANCE") = CDec(aParse(3))

                                    End If

                                Else   ' payment or denial (positive)

                                    dr("ROW_TYPE") = "P"

                                    If aParse.Count > 3 Then

                                        dr("AMOUNT") = CDec(aParse(3))
                                        dr("HIDDEN_BALANCE") = CDec(aParse(3)) * New Decimal(-1)

                                    End If

                                    ' The transaction code and the PRI, SEC or TER_PAID column
                                    ' follow CLP02's payer level, and iPriorLoopType 1 picks the
                                    ' alternate PPIP, PSIP or PTIP codes. Any other CLP02 value
                                    ' assigns no TRANSACTION_CODE.
                                    Select Case sCLP02
                                        Case "1", "19" 'Primary
                                            dr("TRANSACTION_CODE") = If(iPriorLoopType = 1, cboPPIP.Text, cboPIP.Text)
                                            If aParse.Count > 3 Then dr("PRI_PAID") = CDec(aParse(3))
                                        Case "2", "20" 'Secondary
                                            dr("TRANSACTION_CODE") = If(iPriorLoopType = 1, cboPSIP.Text, cboSIP.Text)
                                            If aParse.Count > 3 Then dr("SEC_PAID") = CDec(aParse(3))
                                        Case "3", "21" 'Tertiary
                                            dr("TRANSACTION_CODE") = If(iPriorLoopType = 1, cboPTIP.Text, cboTIP.Text)
                                            If aParse.Count > 3 Then dr("TER_PAID") = CDec(aParse(3))
                                    End Select

                                End If

                                ' Every payment row gets the note typed in txtNote.
                                dr("NOTE") = txtNote.Text

                                tblClaimBuffer.Rows.Add(dr)

                            Case "DTM" 'Date - SVC

                                '232 = Statement Data (from service line)
                                '150 = Service Period Start Date
                                '472 = Begin Date Of Service (Loop 2100) FROM SERVICE LINE
                                'Multiple DTM's can be present per service line.  If a 472 or 150 is present, use that as the service line date.
                                'Otherwise, take the 232 date.

                                If aParse.Count > 2 Then


                                    Select Case aParse(1)
                                        Case "472", "150"

                                            ' A CCYYMMDD date needs 8 characters, so shorter
                                            ' values are ignored.
                                            If aParse(2).Length > 7 Then 'Must have a value

                                                dtSvcDate = ParseERADate(aParse(2))
                                                blnIsSvcDateFound = True

                                                BackfillDOS(sCLP01, dtSvcDate)

                                            End If

                                        Case "232"

                                            ' A 232 date is used only until a 472 or 150 date has
                                            ' been seen, and blnIsSvcDateFound is cleared at each
                                            ' SVC and CLP, so the preference applies per service
                                            ' line.
                                            If blnIsSvcDateFound = False Then

                                                If aParse(2).Length > 7 Then

                                                    'Must have a value

                                                    dtSvcDate = ParseERADate(aParse(2))

                                                    BackfillDOS(sCLP01, dtSvcDate)

                                                End If

                                            End If

                                    End Select

                                End If

                            Case "CAS" 'Adjustment

                                ' aAdjLines keeps CAS01, the group code, at index 1. After each
                                ' ProcessCASEntry call the three elements at indexes 2–4 are
                                ' removed, so the next reason, amount and quantity slide into
                                ' their place.
                                aAdjLines = aParse.ToList

                                'Multiple Reason and Amount can be present per each adjustment line
                                'Therefore loop through in sets of 3
                                'Each set of 3 goes into one record
                                While aAdjLines.Count > 3

                                    '1 CAS adjustment segment per each loop to process

                                    ProcessCASEntry(aAdjLines, sCheckNumber, sCLP01, sCLP02, sClaimStatus, dClmCharges, dClmPayments, sClaimControlNumber, sPtFirstName, sPtLastName, sPtMiddleName, sSubscriberLastName, sSubscriberFirstName, sSubscriberMiddleName, sSubscriberID, oMatch, iPriorLoopType, aParse)

                                    ' CAS*CO*45*60**253*10 has 7 entries: the first pass handles
                                    ' 45/60, RemoveRange leaves CAS, CO, 253, 10 (4 entries), and
                                    ' after the second pass the loop exits because 4 is not above
                                    ' 4.
                                    If aAdjLines.Count > 4 Then

                                        aAdjLines.RemoveRange(2, 3)

                                    Else

                                        Exit While

                                    End If

                                End While

                                'End of While Condition Loop - aAdjLines.Count> 3

                            Case "REF"

                                If aParse.Length > 2 Then

                                    ' The 6R reference is written upward from the newest row and
                                    ' stops at the first row that already has one. DBNull.ToString
                                    ' is empty, so new rows count as unset and every row added
                                    ' since the previous 6R gets this value.
                                    If aParse(1) = "6R" Then

                                        'Find last row in a loop
                                        'Write reference 6R to each row in this loop that doesn't have one yet, 
                                        'working back from the last row.

                                        For k As Integer = (tblClaimBuffer.Rows.Count - 1) To 0 Step -1

                                            If tblClaimBuffer.Rows(k)("REF_6R").ToString = "" Then

                                                tblClaimBuffer.Rows(k)("REF_6R") = aParse(2)

                                            Else

                                                Exit For

                                            End If

                                        Next

                                    End If

                                End If

                            Case "LQ"

                                ' LQ remark codes go to ProcessLQEntry with the same claim context
                                ' that CAS entries receive.
                                ProcessLQEntry(aParse, sCheckNumber, sCLP01, sCLP02, sClaimStatus, dClmCharges, dClmPayments, sClaimControlNumber, sPtFirstName, sPtLastName, sPtMiddleName, sSubscriberLastName, sSubscriberFirstName, sSubscriberMiddleName, sSubscriberID, oMatch, iPriorLoopType)

                            Case "AMT" 'Allowed or Paid Amount

                                If aParse.Count > 1 Then

                                    'I - Allowed Amount

                                    If aParse(1) = "I" Then

                                    End If

                                End If

                        End Select

                    Next

                    ' The match is stamped on every buffered row before ImportRow copies it into
                    ' tblPaymentDetails, so later edits to the buffer would not reach the grid.
                    For Each drBuffer As DataRow In tblClaimBuffer.Rows

                        If oMatch.Matched Then    'Matched 

                            drBuffer("BILLING") = oMatch.Billing
                            drBuffer("PTID") = oMatch.PTID
                            drBuffer("CHART") = oMatch.Chart
                            drBuffer("PRIMARY_CODE") = oMatch.PrimaryCode
                            drBuffer("SECONDARY_CODE") = oMatch.SecondaryCode

                            If Convert.ToString(drBuffer("ROW_TYPE")) = "B" Then

                                drBuffer("BALANCE") = oMatch.CurrentBalance
                                drBuffer("CHARGE") = oMatch.ClaimCharges

                            End If


                            ' Payer priority compares the claim's subscriber ID with the billing's
                            ' tertiary and then secondary insurance IDs; an empty ID or no match
                            ' means primary.
                            If sSubscriberID <> "" AndAlso sSubscriberID = oMatch.TertiaryInsID Then

                                drBuffer("PAYER_PRIORITY") = "T"

                            ElseIf sSubscriberID <> "" AndAlso sSubscriberID = oMatch.SecondaryInsID Then

                                drBuffer("PAYER_PRIORITY") = "S"

                            Else

                                drBuffer("PAYER_PRIORITY") = "P"

                            End If

                            drBuffer("CLAIM_XOVER") = sXOver
                            drBuffer("CATEGORY1") = oMatch.BC1
                            drBuffer("CATEGORY2") = oMatch.BC2

                        Else

                            ' Unmatched claims are still imported without billing keys, and only
                            ' their B row gets the correction prompt.
                            If Convert.ToString(drBuffer("ROW_TYPE")) = "B" Then drBuffer("NOTE") = "Billing Not Found: Click Here to Correct!"

                        End If

                        tblPaymentDetails.ImportRow(drBuffer)

                    Next

                    ' The outer Next adds 1, so scanning resumes at iClaimBlockEnd: a CLP there
                    ' starts the next claim through this case, and an SE ends the load.
                    i = iClaimBlockEnd - 1

                ' Only the first transaction set is read, and anything after its SE is ignored.
                Case "SE"

                    Exit For

            End Select

        Next


        ' GROUP_BY is computed once all claims are in, and only for a fresh table.
        If blnClearTable Then

            For Each drow As DataRow In tblPaymentDetails.Rows

                drow("GROUP_BY") = BuildGroupByString(drow)

            Next

        End If

        If blnClearTable Then

            ' The grid is bound before its columns, formatting and repository items are
            ' configured, and row check boxes are tied to the SELECTED column.
            gridPaymentDetails.DataSource = tblPaymentDetails

            ConfigureGridColumns()
            ConfigureGridFormatting()
            ConfigureRepositoryItems()

            lciProgressBar.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never

            viewPaymentDetails.OptionsSelection.CheckBoxSelectorField = "SELECTED"
            viewPaymentDetails.BestFitColumns()

            ' After BalanceBillings runs, posting starts disabled and ckAgree unchecked for the
            ' newly loaded data.
            BalanceBillings()

            cmdPost.Enabled = False

            blnLoading = False
            ckAgree.Checked = False

        End If

    End Sub

End Class
