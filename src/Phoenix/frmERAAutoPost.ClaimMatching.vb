' These helpers match payer remittance claim blocks to local billing records and stage the results
' in tblClaimBuffer. Segments are split on the shared gloElement and gloSubElement separators.
' FindClaimBlockEnd finds where a claim's segments stop, PreScanClaimBlock gathers name, date,
' service and reference keys from that range, and FindMatchingBilling sends them to a database
' function over cnLocal. Once later segments reveal values, the Backfill methods walk
' tblClaimBuffer backwards from its newest row and fill in the rows already added.
' LookupReasonCode turns an adjustment reason code into posting actions, using the matched
' billing's insurance attributes to pick an override first.
Imports System.Data.SqlClient

Partial Public Class frmERAAutoPost
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns the index of the first segment at or after iStart tagged CLP, SE or PLB, or the last
    ''' index when none is found. If iStart itself is a CLP it is returned at once, so callers pass
    ''' the index after the current claim's CLP. Example: tags [SVC, DTM, CLP] with iStart 0 give 2.
    ''' </summary>
    Private Function FindClaimBlockEnd(sSegments() As String, iStart As Integer) As Integer
        For i As Integer = iStart To sSegments.Count - 1
            Dim sTag As String = sSegments(i).Split(gloElement)(0)
            If sTag = "CLP" OrElse sTag = "SE" OrElse sTag = "PLB" Then
                Return i
            End If
        Next
        Return sSegments.Count - 1
    End Function

    ''' <summary>
    ''' Scans from iStart up to but not including iEnd. Scalar keys take the value of the last
    ''' matching segment, while the list keys grow by one entry per SVC segment.
    ''' </summary>
    Private Function PreScanClaimBlock(sSegments() As String, iStart As Integer, iEnd As Integer) As ClaimMatchKeys
        Dim keys As New ClaimMatchKeys()
        For i As Integer = iStart To iEnd - 1
            Dim parts = sSegments(i).Split(gloElement)
            Dim sTag As String = parts(0)

            If sTag = "NM1" Then
                If parts.Length > 1 Then
                    Select Case parts(1)
                        Case "QC"
                            If parts.Count > 3 Then keys.PatientLast = parts(3)
                            If parts.Count > 4 Then keys.PatientFirst = parts(4)
                            If parts.Count > 5 Then keys.PatientMiddle = parts(5)
                            ' QC and IL both write SubscriberID from element 9, so whichever NM1
                            ' comes later in the block sets it.
                            If parts.Count > 9 Then keys.SubscriberID = parts(9)
                        Case "IL"
                            If parts.Count > 3 Then keys.SubscriberLast = parts(3)
                            If parts.Count > 4 Then keys.SubscriberFirst = parts(4)
                            If parts.Count > 5 Then keys.SubscriberMiddle = parts(5)
                            If parts.Count > 9 Then keys.SubscriberID = parts(9)
                    End Select
                End If
            ElseIf sTag = "DTM" Then
                If parts.Count > 2 Then
                    Select Case parts(1)
                        ' A 472 or 150 date always sets DOS, even over a 232 date, while 232 is
                        ' used only when no DOS is set yet. Service dates therefore win whatever
                        ' their order in the block.
                        Case "472", "150"
                            ' More than seven characters are required because ParseERADate takes
                            ' the first eight.
                            If parts(2).Length > 7 Then
                                keys.DOS = ParseERADate(parts(2))
                                keys.HasDOS = True
                            End If
                        Case "232"
                            If Not keys.HasDOS AndAlso parts(2).Length > 7 Then
                                keys.DOS = ParseERADate(parts(2))
                                keys.HasDOS = True
                            End If
                    End Select
                End If
            ElseIf sTag = "SVC" Then
                If parts.Count > 1 Then
                    ' The composite is split into qualifier, procedure code and first modifier.
                    ' For example, "HC:99213:25" adds 99213 to CPTCodes and 25 to ModifierList.
                    Dim tv = parts(1).Split(gloSubElement)
                    If tv.Count > 1 Then keys.CPTCodes.Add(tv(1))
                    ' A blank modifier and a zero charge are added when those elements are absent,
                    ' so ModifierList, ChargeAmounts and UnitsList each get one entry per SVC.
                    ' CPTCodes is appended only when a code is present.
                    If tv.Count > 2 Then keys.ModifierList.Add(tv(2)) Else keys.ModifierList.Add("")
                    If parts.Count > 2 Then keys.ChargeAmounts.Add(CDec(parts(2))) Else keys.ChargeAmounts.Add(0)
                    ' Units default to 1 when element 5 is missing or not numeric.
                    Dim units As Decimal = 1
                    If parts.Count > 5 Then
                        If IsNumeric(parts(5)) Then units = CDec(parts(5))
                    End If
                    keys.UnitsList.Add(units)
                End If
            ElseIf sTag = "REF" Then
                ' When a block holds more than one 6R reference, the last one is kept.
                If parts.Length > 2 AndAlso parts(1) = "6R" Then keys.REF_6R = parts(2)
            End If
        Next

        Return keys
    End Function

    ''' <summary>
    ''' Only the first service line's CPT, charge, units and modifier are sent, with blank, 0, 1 and
    ''' blank used when the lists are empty. cnLocal must already be open for ExecuteReader.
    ''' </summary>
    Private Function FindMatchingBilling(keys As ClaimMatchKeys) As BillingMatchResult
        Dim result As New BillingMatchResult()

        Dim sQueryString As String =
            "SELECT * FROM [fnPhx_ERA_BILLING_LOOKUP] (@INSID, @REF6R, @CLP01, @CPT, @DOS, @CHARGE, @FNAME, @LNAME, @MIDDLE, @UNITS, @MOD1)"

        Using cmd As New SqlClient.SqlCommand(sQueryString, cnLocal)

            cmd.Parameters.AddWithValue("@INSID", keys.SubscriberID)
            cmd.Parameters.AddWithValue("@REF6R", keys.REF_6R)
            cmd.Parameters.AddWithValue("@CLP01", keys.CLP01)

            If keys.CPTCodes.Count > 0 Then cmd.Parameters.AddWithValue("@CPT", keys.CPTCodes(0)) Else cmd.Parameters.AddWithValue("@CPT", "")
            ' DOS is passed whether or not HasDOS was set.
            cmd.Parameters.AddWithValue("@DOS", keys.DOS)
            If keys.ChargeAmounts.Count > 0 Then cmd.Parameters.AddWithValue("@CHARGE", keys.ChargeAmounts(0)) Else cmd.Parameters.AddWithValue("@CHARGE", 0)
            cmd.Parameters.AddWithValue("@FNAME", keys.PatientFirst)
            cmd.Parameters.AddWithValue("@LNAME", keys.PatientLast)
            cmd.Parameters.AddWithValue("@MIDDLE", keys.PatientMiddle)

            If keys.UnitsList.Count > 0 Then
                cmd.Parameters.AddWithValue("@UNITS", keys.UnitsList(0))
            Else
                cmd.Parameters.AddWithValue("@UNITS", 1)
            End If

            If keys.ModifierList.Count > 0 Then
                cmd.Parameters.AddWithValue("@MOD1", keys.ModifierList(0))
            Else
                cmd.Parameters.AddWithValue("@MOD1", "")
            End If

            Try
                Using rs As SqlDataReader = cmd.ExecuteReader()
                    ' Each returned row overwrites every field, so the last row wins. Matched
                    ' becomes True only if at least one row is read.
                    Do While rs.Read()
                        result.AdjustmentTotal = rs("ADJUSTMENTS")
                        result.Billing = rs("BILLING")

                        result.Chart = rs("CHART")
                        result.PTID = rs("PTID")
                        result.CurrentBalance = rs("BALANCE")
                        result.iAcceptAssignment = rs("PRI_ACCEPT_ASSIGNMENT")
                        result.iInsCat1 = rs("INS1_CAT1")
                        result.iInsCat2 = rs("INS1_CAT2")
                        result.iInsCat3 = rs("INS1_CAT3")
                        result.iInsurance = rs("INS1_UID")
                        result.ClaimCharges = rs("CHARGES")
                        result.PatientPaid = rs("PATIENT_PAYMENTS")
                        result.PrimaryCode = rs("INS1_CODE")
                        result.PrimaryPaid = rs("PRIMARY_PAYMENTS")
                        result.SecondaryCode = rs("INS2_CODE")
                        result.SecondaryPaid = rs("SECONDARY_PAYMENTS")
                        result.TertiaryPaid = rs("TERTIARY_PAYMENTS")
                        result.PrimaryInsID = rs("PRIINSID")
                        result.SecondaryInsID = rs("SECINSID")
                        result.TertiaryInsID = rs("TERINSID")
                        result.BC1 = rs("CATEGORY1")
                        result.BC2 = rs("CATEGORY2")
                        result.Matched = True
                    Loop
                End Using
            Catch ex As Exception
                ' The error is shown and the result is still returned, carrying whatever the rows
                ' read before the failure set.
                MsgBox(ex.Message)
            End Try


        End Using

        Return result
    End Function
    ''' <summary>
    ''' Maps a CLP02 claim status code to display text. Unlisted codes, including an empty string,
    ''' give "".
    ''' </summary>
    Private Function MapClaimStatus(sCLP02 As String) As String
        Select Case sCLP02
            Case "1"
                Return "Processed as Primary"
            Case "2"
                Return "Processed as Secondary"
            Case "3"
                Return "Processed as Tertiary"
            Case "4"
                Return "Denied"
            Case "5"
                Return "Pended"
            Case "10"
                Return "Received, but not in process"
            Case "13"
                Return "Suspended"
            ' 19-23 are new codes effective Jan 2019
            Case "19"
                Return "Processed as Primary, forwarded to additional payer(s)"
            Case "20"
                Return "Processed as Secondary, forwarded to additional payer(s)"
            Case "21"
                Return "Processed as Tertiary, forwarded to additional payer(s)"
            Case "22"
                Return "Reversal of Previous Payment"
            Case "23"
                Return "Not our Claim, forwarded to additional payer(s)"
            Case "25"
                Return "Predetermination Pricing Only - No Payment"
            Case Else
                Return ""
        End Select
    End Function

    ''' <summary>
    ''' The input must hold at least eight characters, and anything after the eighth is ignored.
    ''' </summary>
    Private Function ParseERADate(sDate As String) As Date
        ' CCYYMMDD is parsed in that exact form, whatever the current culture.
        Return Date.ParseExact(sDate.Substring(0, 8), "yyyyMMdd", Globalization.CultureInfo.InvariantCulture)
    End Function

    ''' <summary>
    ''' Copies the form-level fields for the current claim into the row. Those fields must already
    ''' hold the current CLP and name values, and the row's table needs every listed column.
    ''' </summary>
    Private Sub FillCommonFields(row As DataRow)
        row("CHECK_NUMBER") = sCheckNumber
        row("PAY_TYPE") = sPayType
        row("CLP01") = sCLP01
        row("CLP02") = sCLP02
        row("CLAIM_STATUS") = sClaimStatus
        row("CLAIM_CHARGES") = dClmCharges
        row("CLAIM_PAYMENTS") = dClmPayments
        row("CLAIM_CONTROL_NUMBER") = sClaimControlNumber
        row("PATIENT_FIRST") = sPtFirstName
        row("PATIENT_LAST") = sPtLastName
        row("PATIENT_MIDDLE") = sPtMiddleName
        row("SUBSCRIBER_LAST") = sSubscriberLastName
        row("SUBSCRIBER_FIRST") = sSubscriberFirstName
        row("SUBSCRIBER_MIDDLE") = sSubscriberMiddleName
        row("SUBSCRIBER_ID") = sSubscriberID
        row("PAYERID") = sPayerID
        row("PAYER_NAME") = sPayerName
        row("PAYER_ADDRESS") = sPayerAddress
        row("PAYER_ZIP") = sPayerZip
        row("CLAIM_XOVER") = sXOver
        row("ERA_UID") = iERAUID
    End Sub

    ''' <summary>
    ''' Builds a one-line label from the row's chart, patient name, billing, status and insurance
    ''' codes, so the row needs all of those columns.
    ''' </summary>
    Private Function BuildGroupByString(row As DataRow) As String
        Return "Chart: " & row("CHART") & " Name: " & row("PATIENT_FIRST") & " " & row("PATIENT_LAST") & " " & row("PATIENT_MIDDLE") & "  Billing: " & row("BILLING").ToString() & " STATUS: " & row("CLAIM_STATUS").ToString() & "     Primary Ins: " & row("PRIMARY_CODE").ToString() & " Secondary Ins: " & row("SECONDARY_CODE").ToString()
    End Function

    ''' <summary>
    ''' Walking back from the newest row, fills DOS on "C" rows that hold no date and stops at the
    ''' first "C" row that already has one. Rows of other types are passed over without stopping.
    ''' Example: C(dated), P, C(empty), C(empty) gets its last two rows filled, and the walk then
    ''' stops at the first.
    ''' </summary>
    Private Sub BackfillDOS(sCLP01 As String, dtDate As Date)
        For i As Integer = tblClaimBuffer.Rows.Count - 1 To 0 Step -1
            If System.Convert.ToString(tblClaimBuffer.Rows(i)("ROW_TYPE")) = "C" Then
                If IsDate(tblClaimBuffer.Rows(i)("DOS")) Then
                    Exit For
                Else
                    ' The date is stored as short-date text formatted for the current culture.
                    tblClaimBuffer.Rows(i)("DOS") = FormatDateTime(dtDate.ToString(), vbShortDate)
                End If
            End If
        Next
    End Sub
    ''' <summary>
    ''' Writes the patient name and subscriber ID into only the most recent "B" row, and changes
    ''' nothing when there is none. The parameters share names with form fields used by
    ''' FillCommonFields and hide them here.
    ''' </summary>
    Private Sub BackfillPatientName(sPtFirstName As String, sPtLastName As String, sPtMiddleName As String, sSubscriberID As String)
        For i As Integer = tblClaimBuffer.Rows.Count - 1 To 0 Step -1
            If System.Convert.ToString(tblClaimBuffer.Rows(i)("ROW_TYPE")) = "B" Then
                tblClaimBuffer.Rows(i)("PATIENT_FIRST") = sPtFirstName
                tblClaimBuffer.Rows(i)("PATIENT_LAST") = sPtLastName
                tblClaimBuffer.Rows(i)("PATIENT_MIDDLE") = sPtMiddleName
                tblClaimBuffer.Rows(i)("SUBSCRIBER_ID") = sSubscriberID
                Exit For
            End If
        Next
    End Sub
    ''' <summary>
    ''' Works like BackfillPatientName but writes the subscriber name. Both write SUBSCRIBER_ID, so
    ''' whichever runs last sets it.
    ''' </summary>
    Private Sub BackfillSubscriberName(sSubscriberLastName As String, sSubscriberFirstName As String, sSubscriberMiddleName As String, sSubscriberID As String)
        For i As Integer = tblClaimBuffer.Rows.Count - 1 To 0 Step -1
            If System.Convert.ToString(tblClaimBuffer.Rows(i)("ROW_TYPE")) = "B" Then
                tblClaimBuffer.Rows(i)("SUBSCRIBER_LAST") = sSubscriberLastName
                tblClaimBuffer.Rows(i)("SUBSCRIBER_FIRST") = sSubscriberFirstName
                tblClaimBuffer.Rows(i)("SUBSCRIBER_MIDDLE") = sSubscriberMiddleName
                tblClaimBuffer.Rows(i)("SUBSCRIBER_ID") = sSubscriberID
                Exit For
            End If
        Next
    End Sub
    ''' <summary>
    ''' All outputs are reset first, so a code that matches nothing leaves zero and blank actions.
    ''' The code is tried in order against the override table, filtered by the billing's attributes,
    ''' then as an exact code, then as a suffix match. iPaymentType is only read.
    ''' </summary>
    Private Sub LookupReasonCode(sReasonCode As String, billingMatch As BillingMatchResult, ByRef iAdjustmentAction As Integer, ByRef iPaymentAction As Integer, ByRef sTransactionCode As String, ByRef sNote As String, ByRef sBC1 As String, ByRef sBC2 As String, ByRef iPrintOnStatement As Integer, ByRef sReasonCodeOut As String, ByRef iPaymentType As Integer)
        iAdjustmentAction = 0 ' default
        iPaymentAction = 0
        sTransactionCode = ""
        sNote = ""
        sBC1 = ""
        sBC2 = ""
        iPrintOnStatement = 0
        sReasonCodeOut = sReasonCode
        ' Build filter Expression
        Dim sFilter As String = "QCODE ='" & sReasonCode & "'"
        ' In an override row, -1 in these columns and 0 in PAYMENT_TYPE match any value, so one
        ' row can cover every insurance or category.
        sFilter &= " AND ([ACCEPT_ASSIGNMENT]=" & billingMatch.iAcceptAssignment & " OR [ACCEPT_ASSIGNMENT]=-1)"
        sFilter &= " AND ([PAYMENT_TYPE]=" & iPaymentType & " OR [PAYMENT_TYPE]=0)"
        sFilter &= " AND ([INSURANCE_CATEGORY1]=" & billingMatch.iInsCat1 & " OR [INSURANCE_CATEGORY1]=-1)"
        sFilter &= " AND ([INSURANCE_CATEGORY2]=" & billingMatch.iInsCat2 & " OR [INSURANCE_CATEGORY2]=-1)"
        sFilter &= " AND ([INSURANCE_CATEGORY3]=" & billingMatch.iInsCat3 & " OR [INSURANCE_CATEGORY3]=-1)"
        sFilter &= " AND ([INSURANCE]=" & billingMatch.iInsurance & " OR [INSURANCE]=-1)"
        ' check for override (ERA_REASON_CODE_EXCEPTIONS)
        Dim exceptionRows() As DataRow = tblReasonCodeExceptions.Select(sFilter)
        ' Only the first row Select returns is used, so wildcard rows and specific rows that both
        ' match compete by table order.
        If exceptionRows.Length > 0 Then
            ' we have an override
            ExtractReasonCodeFields(exceptionRows(0), iAdjustmentAction, iPaymentAction, sTransactionCode, sNote, sBC1, sBC2, iPrintOnStatement)
        Else
            ' no override
            Dim reasonCodeRows() As DataRow = tblReasonCodes.Select("QCODE ='" & sReasonCode & "'")
            If reasonCodeRows.Length > 0 Then
                ExtractReasonCodeFields(reasonCodeRows(0), iAdjustmentAction, iPaymentAction, sTransactionCode, sNote, sBC1, sBC2, iPrintOnStatement)
            Else
                ' we don't have an override, so let's try a wildcard match
                If sReasonCode.Contains("-") Then
                    reasonCodeRows = tblReasonCodes.Select("QCODE LIKE '%-" & sReasonCode.Substring(sReasonCode.IndexOf("-") + 1) & "'")
                Else
                    reasonCodeRows = tblReasonCodes.Select("QCODE LIKE '%" & sReasonCode & "'")
                End If
                If reasonCodeRows.Length > 0 Then
                    ExtractReasonCodeFields(reasonCodeRows(0), iAdjustmentAction, iPaymentAction, sTransactionCode, sNote, sBC1, sBC2, iPrintOnStatement)
                Else
                    ' The unresolved code is marked with a trailing "*" and the missing-codes
                    ' layout item is shown. This method only ever makes that item visible.
                    sReasonCodeOut = sReasonCode & "*"
                    iPrintOnStatement = 0
                    lciSomeReasonCodesMissing.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Always
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Copies one reason-code row into the outputs. The numeric fields are set only when IsNumeric
    ''' accepts them, so otherwise they keep the defaults LookupReasonCode set. NOTE,
    ''' Transaction_Code, BC1 and BC2 are assigned directly.
    ''' </summary>
    Private Sub ExtractReasonCodeFields(row As DataRow, ByRef iAdjustmentAction As Integer, ByRef iPaymentAction As Integer, ByRef sTransactionCode As String, ByRef sNote As String, ByRef sBC1 As String, ByRef sBC2 As String, ByRef iPrintOnStatement As Integer)
        'Adjustment_Action, Payment_Action, Transaction_Code, NOTE, BC1, BC2
        sNote = row("NOTE")
        If IsNumeric(row("Adjustment_Action")) Then
            iAdjustmentAction = row("Adjustment_Action")
        End If
        If IsNumeric(row("Payment_Action")) Then
            iPaymentAction = row("Payment_Action")
        End If
        sTransactionCode = row("Transaction_Code")
        sBC1 = row("BC1")
        sBC2 = row("BC2")
        If IsNumeric(row("Print_On_Statement")) Then
            iPrintOnStatement = row("Print_On_Statement")
        End If
    End Sub

    ''' <summary>
    ''' Walks back over the current claim's "P" rows and stops at the first "B" or "T" row. Action 2
    ''' deselects the payments, and action 1 sets their transaction code from the primary, secondary
    ''' or tertiary combo. Any other action value, and rows of other types, are left alone.
    ''' </summary>
    Private Sub BackfillPaymentAction(iClaimPaymentAction As Integer)
        Dim reasonCode As String
        For i As Integer = tblClaimBuffer.Rows.Count - 1 To 0 Step -1
            Select Case System.Convert.ToString(tblClaimBuffer.Rows(i)("ROW_TYPE"))
                Case "B", "T"
                    Exit For
                Case "P"
                    If iClaimPaymentAction = 2 Then
                        ' We were unable to match this payment, so lets uncheck it
                        tblClaimBuffer.Rows(i)("SELECTED") = 0
                    ElseIf iClaimPaymentAction = 1 Then                 ' Match Primary Ins
                        ' Despite its name, this variable holds the row's CLP02 claim status. The
                        ' forwarded variants 19, 20 and 21 share codes with 1, 2 and 3, and any
                        ' other status leaves TRANSACTION_CODE unchanged.
                        reasonCode = System.Convert.ToString(tblClaimBuffer.Rows(i)("CLP02"))
                        Select Case reasonCode
                            Case "1", "19"
                                tblClaimBuffer.Rows(i)("TRANSACTION_CODE") = cboPPIP.Text
                            Case "2", "20"
                                tblClaimBuffer.Rows(i)("TRANSACTION_CODE") = cboPSIP.Text
                            Case "3", "21"
                                tblClaimBuffer.Rows(i)("TRANSACTION_CODE") = cboPTIP.Text
                        End Select
                    End If
            End Select
        Next
    End Sub

End Class
