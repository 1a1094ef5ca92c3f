' Parses a raw X12 271 eligibility response into a DataTable that holds one row per subscriber
' result, for a grid the user reviews before upload. Translate271Report first normalizes line
' breaks. It then reads the element, component and segment delimiters from the fixed-width ISA
' header, splits the text into segments and walks them once, in order. Its local variables act as
' an accumulator: GS, NM1, TRN, AAA, EB and MSG segments fill them. A row is written and most
' fields are cleared when an HL subscriber level follows a trace number, or when an SE ends a
' transaction.
Imports System.Math
Imports System.Data.OleDb
Imports System.Data.DataTableExtensions
Imports System.IO
Imports System.Text.RegularExpressions
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors.DataNavigator
Imports Newtonsoft.Json

Partial Public Class frmEligibility
    Inherits Form

    ''' <summary>
    ''' Pull all the Eligibilty responses from a file. Currently, only supports 271 transactions.
    ''' </summary>
    ''' <param name="s271Data">Raw eligibilty file</param>
    ''' <param name="s270Data">currently unused, reserved for processing both 270 and 271 files at the same time</param>
    ''' <returns>A datatable with each patient element contained in its own row.</returns>
    Function Translate271Report(ByVal s271Data As String, ByVal s270Data As String) As DataTable
        ''' First, ensure we aren't trying to process junk.
        ''' Then replace any instances of CR or LF, so 
        ''' .Split in the next step works properly. If we do not replace with
        ''' proper CR-LF pair, split command fails. 
        ' Where a line break is the segment terminator (ISA position 105), each one becomes LF instead.
        s271Data = RemoveX12LineBreaks(s271Data)
        ' The length check runs after that, so only segment text and terminators count. It
        ' also guarantees that the separator positions read from the ISA header exist. Returning
        ' Nothing means the caller must check the result before using the table.
        If s271Data.Length < 200 Then
            MsgBox("The file you have selected does not appear to be a valid Eligibility file", MsgBoxStyle.OkOnly, "File not long enough")
            Return Nothing
        End If
        If Not s271Data.Substring(0, 3) = "ISA" Or Not s271Data.Contains("004010X091A1") And Not s271Data.Contains("005010X221") Then
        End If

        ' iCounter indexes sSegments in the main loop, and the loop body also writes each trimmed
        ' segment back into the array at that index.
        Dim iCounter As Integer
        ' These counters count segments, not rows: iAARCtr rises once per AAA, iActiveCtr once per
        ' NM1*IL, and the eligible/ineligible pair once per EB segment that carries an EB01.
        Dim iAARCtr As Integer = 0
        Dim iActiveCtr As Integer = 0
        Dim iEligibleCtr As Integer = 0
        Dim iIneligibleCtr As Integer = 0
        ' iBatchID takes GS06 and is the value written to BATCHID; sBatchID further down is a
        ' separate variable filled from the trace number.
        Dim iBatchID As Integer = 0
        Dim sPayer As String = ""               ' Payer
        Dim sPayerID As String = ""             ' Payer ID
        Dim sProvider As String = ""            ' Who asked for this info
        Dim sProviderID As String = ""          ' Their tax ID
        Dim sTraceNumber As String = ""         ' Trace number (matches a 270 to a 271)
        Dim sPatientLast As String = ""         ' Last Name
        Dim sPatientFirst As String = ""        ' First Name
        Dim sPatientId As String = ""           ' Patient ID (kinda)
        ' The rejection fields come from AAA03 and AAA04. The reason and follow-up texts are
        ' looked up in fixed code tables in the AAA branch, defaulting to "Unknown" and to empty
        ' respectively.
        Dim sRejectCode As String = ""          ' One of 60 codes (page 294)
        Dim sRejectReason As String = ""        ' Short description of code above.
        Dim sRejectFollowup As String = ""      ' What sort of plan to follow for the code above.
        ' sEligible ends up as "", "E", "Y", "N" or "U". AAA sets E; EB01 1 to 5 set Y and 6 to 8
        ' set N when EB03 names plan coverage; EB01 U sets U. The last segment to set it before
        ' the flush wins.
        Dim sEligible As String = ""            ' Y / N if they were eligible
        Dim sPlanName As String = ""            ' If patient covered by a named plan.
        ' Despite their s prefix, sDeductible, sDeductibleLeft and sCopay hold Doubles and
        ' sCoInsurance holds an Integer. They feed the DEDUCTIBLE, DEDUCTIBLE_LEFT, COPAY and
        ' COINSURANCE columns and return to zero after every row.
        Dim sDeductible As Double = 0.00        ' Patient deductible
        ' DeductibleInNetwork and DeductibleLeftInNetwork receive only the EB amounts flagged with
        ' EB12 = N, which keeps those amounts out of the two deductible columns.
        Dim DeductibleInNetwork As Double = 0.00    'Patient Deductible In Network
        Dim sDeductibleLeft As Double = 0.00    ' Left to meet for this period
        Dim DeductibleLeftInNetwork As Double = 0.00    'In network left to meet for this period
        Dim sCopay As Double = 0.00             ' Copay required (if any)
        Dim dPayersConstRemaining As Double = 0.00  'Remaining Constraint in dollar required (if any)
        Dim dPayersConstRemainingInNetwork As Double = 0.00  'In network remaining Constraint in dollar required (if any)
        ' sCoInsurance stores a whole percent, the EB08 fraction times 100. So 0.2 becomes 20, and
        ' 0.125 becomes 12.5, which CInt rounds to the even value 12.
        Dim sCoInsurance As Integer = 0         ' if CoIns, percent payer covers.
        Dim sCoInsuranceRemaining As Integer = 0   ' if CoIns remaining, percent payer covers.
        ' sHMO reaches the HMO column as set by the last EB01 of 1 (N) or 2 (Y) in the row, or
        ' stays empty if neither appeared.
        Dim sHMO As String = ""                 ' Is this an HMO covered?
        ' sNotes collects one readable line per EB segment, plus MSG text and any in- or
        ' out-of-network headings. It is written whole to NOTES when the row is flushed.
        Dim sNotes As String = ""               ' Any other notes for the benefit. Will need to parse more.
        Dim sExtra As String = ""
        ' sBatchID starts at -1 and is replaced by the numeric part before the first hyphen of a
        ' hyphenated TRN02. It is not cleared at flushes.
        Dim sBatchID As Integer = -1            ' Counter taken from the trace number
        ' As a Date, dFileDate starts at the type's default (minimum) value until a GS segment
        ' with an eight-character GS04 sets it.
        Dim dFileDate As Date                   ' Date on the interchange (not the file date from OS)

        ' We import any validated 271 files into a grid that the user will view prior to option to upload to the system.
        Dim dtImportGrid As New DataTable
        ' drImportRow is created afresh by NewRow at every flush, so each added row is a new
        ' DataRow carrying the table's schema.
        Dim drImportRow As DataRow
        ' bAnyNegative is the flush flag. An HL subscriber level 22 seen while a trace number is
        ' held, or any SE segment, sets it. The block at the bottom of the loop then writes one
        ' row and clears the flag.
        Dim bAnyNegative As Boolean = False

        ' The three delimiters are single-character strings. TRdel splits a segment into elements,
        ' ELdel splits the composite EB03 value, and SEdel is turned into CR-LF so that segments
        ' can be split apart.
        Dim TRdel As String
        Dim ELdel As String
        Dim SEdel As String
        Dim sValue As String
        Dim sVerify() As String

        Dim _sCoPayAmount As Double = 0.0
        ' the 005010X221 version just changes up the AAA code mapping of the prior 004010X091A1 version
        ' therefore, this should work for both versions without adverse effect.

        ' {t} use TR3 definitions to get dely breakers
        TRdel = s271Data.Substring(103, 1)
        ' The ISA header is fixed width, so the element separator, component separator and segment
        ' terminator sit at zero-based positions 103, 104 and 105. This holds only because line
        ' breaks were removed or made single LFs above. The 200-character check keeps these Substring calls in range.
        ELdel = s271Data.Substring(104, 1)
        SEdel = s271Data.Substring(105, 1)
        ' After this Replace, each segment ends with CR-LF whatever terminator the sender used,
        ' for example "~" or the line feed left by RemoveX12LineBreaks.
        s271Data = s271Data.Replace(SEdel, vbCrLf)

        ' The schema is fixed here. The row block at the end of the loop assigns by these exact
        ' column names, so a renamed column must be matched there. The typed columns expect the
        ' Integer, Date and Double values the locals hold.
        dtImportGrid.Columns.Add("BATCHID", GetType(Integer))
        dtImportGrid.Columns.Add("FILE_DATE", GetType(Date))
        For Each sColumnName As String In New String() {"PAYER", "PAYER_ID", "PROVIDER", "PROVIDER_ID", "TRACE_NUMBER", "PATIENT_LAST", "PATIENT_FIRST", "PATIENT_ID", "REJECT_CODE", "REJECT_REASON", "REJECT_FOLLOWUP", "ELIGIBLE"}
            dtImportGrid.Columns.Add(sColumnName, GetType(String))
        Next
        dtImportGrid.Columns.Add("DEDUCTIBLE", GetType(Double))
        dtImportGrid.Columns.Add("DEDUCTIBLE_LEFT", GetType(Double))
        dtImportGrid.Columns.Add("COPAY", GetType(Double))
        dtImportGrid.Columns.Add("COINSURANCE", GetType(Integer))
        For Each sColumnName As String In New String() {"HMO", "NOTES", "PLAN_NAME"}
            dtImportGrid.Columns.Add(sColumnName, GetType(String))
        Next

        Dim sSegments() As String
        ' Split yields one entry per segment. A trailing terminator leaves empty or whitespace
        ' entries, which after the Trim match no tag below and pass through without effect.
        sSegments = s271Data.Split(vbCrLf)

        ' Each pass handles one segment by its tag and then emits a row if the flush flag was set.
        ' A segment is handled only by the first ElseIf prefix it matches.
        For iCounter = 0 To UBound(sSegments)

            ' Trimming strips any line-break characters or spaces left around the segment, so the
            ' StartsWith tag checks find the tag at position 0.
            sSegments(iCounter) = sSegments(iCounter).Trim
            ' Each tag check includes the element separator, so "GS*" does not match other tags
            ' that merely begin with GS. Likewise "NM1*PR" requires PR to be NM101, the entity
            ' identifier.
            If sSegments(iCounter).StartsWith("GS" & TRdel) Then
                sVerify = sSegments(iCounter).Split(TRdel)
                If UBound(sVerify) > 3 Then
                    ' GS04 is read as CCYYMMDD and parsed in that exact form, whatever the
                    ' current culture. Any other length leaves dFileDate as it was,
                    ' and it is never reset between rows.
                    sValue = sVerify(4)
                    '{t} typically, this date would be UTC as well, though the timezone is seldom given
                    If sValue.Length = 8 Then dFileDate = Date.ParseExact(sValue, "yyyyMMdd", Globalization.CultureInfo.InvariantCulture)
                    sValue = ""
                End If
                ' GS06 is copied into iBatchID only when IsNumeric accepts it, through implicit
                ' String-to-Integer conversion. A non-numeric GS06 leaves the earlier batch number
                ' in place.
                If UBound(sVerify) > 5 Then
                    If IsNumeric(sVerify(6)) Then iBatchID = sVerify(6)
                End If
            ElseIf sSegments(iCounter).StartsWith("NM1" & TRdel & "PR") Then
                ' Only the first NM1*PR seen while sPayer is empty is used, so later payer names
                ' in the same transaction are ignored. The payer ID is read from NM109 in that
                ' same step only.
                If sPayer = "" Then
                    sVerify = sSegments(iCounter).Split(TRdel)
                    If UBound(sVerify) > 2 Then sPayer = sVerify(3)
                    If UBound(sVerify) > 8 Then sPayerID = sVerify(9)
                End If
            ElseIf sSegments(iCounter).StartsWith("NM1" & TRdel & "1P") Then
                ' Unlike the payer, every NM1*1P overwrites the provider. The name joins NM103 and
                ' NM104 with ", ", so "NM1*1P*1*LAST*FIRST" gives "LAST, FIRST", and an empty
                ' NM104 leaves just NM103.
                sVerify = sSegments(iCounter).Split(TRdel)
                If UBound(sVerify) > 2 Then sProvider = sVerify(3)
                If UBound(sVerify) > 3 Then If sVerify(4) <> "" Then sProvider = sProvider & ", " & sVerify(4)
                If UBound(sVerify) > 8 Then sProviderID = sVerify(9)
            ElseIf sSegments(iCounter).StartsWith("TRN" & TRdel & "2") And sSegments(iCounter).Contains("-") Then
                sVerify = sSegments(iCounter).Split(TRdel)
                If UBound(sVerify) > 1 Then
                    sTraceNumber = sVerify(2)
                    ' Split always returns at least one element, so index 0 exists here, and the
                    ' Contains test above guarantees the hyphen. A non-numeric prefix leaves
                    ' sBatchID unchanged.
                    Dim saTRNTraceNumber As String() = sTraceNumber.Split("-")
                    If IsNumeric(saTRNTraceNumber(0)) Then sBatchID = CInt(saTRNTraceNumber(0))
                End If
            ElseIf sSegments(iCounter).StartsWith("NM1" & TRdel & "IL") Then
                ' Each NM1*IL overwrites the patient fields. If two subscribers arrive before any
                ' flush, only the later name, first name and NM109 survive in the row.
                iActiveCtr = iActiveCtr + 1
                sVerify = sSegments(iCounter).Split(TRdel)
                If UBound(sVerify) > 2 Then sPatientLast = sVerify(3)
                If UBound(sVerify) > 3 Then sPatientFirst = sVerify(4)
                If UBound(sVerify) > 8 Then sPatientId = sVerify(9)
            ElseIf sSegments(iCounter).StartsWith("AAA" & TRdel) Then
                ' AAA marks the current row E even when its code is missing from the table below.
                ' A later EB segment for the same subscriber can still replace E with Y, N or U.
                sVerify = sSegments(iCounter).Split(TRdel)
                sEligible = "E"
                iAARCtr = iAARCtr + 1
                If UBound(sVerify) > 2 Then
                    ' Example: "AAA*N**72*C" splits into AAA, N, empty, 72 and C. AAA03 is "72"
                    ' and AAA04 is "C", which gives the reason "Invalid/Missing Subscriber/Insured
                    ' ID" and the follow-up "Please Correct and Resubmit".
                    sRejectCode = sVerify(3)
                    ' A code absent from this table keeps the reason "Unknown", while the raw code
                    ' still reaches REJECT_CODE.
                    sRejectReason = "Unknown"
                    Select Case sVerify(3)
                        ' 004010X091A1 (pg. 287 in Version 5)
                        Case "04" : sRejectReason = "Authorized Quantity Exceeded"
                        Case "15" : sRejectReason = "Required application data missing"
                        Case "33" : sRejectReason = "Input Errors"
                        Case "35" : sRejectReason = "Out of Network"
                        Case "41" : sRejectReason = "Authorization/Access Restrictions"
                        Case "42" : sRejectReason = "Unable to Respond at Current Time"
                        Case "43" : sRejectReason = "Invalid/Missing Provider Identification"
                        Case "44" : sRejectReason = "Invalid/Missing Provider Name"
                        Case "45" : sRejectReason = "Invalid/Missing Provider Specialty"
                        Case "46" : sRejectReason = "Invalid/Missing Provider Phone Number"
                        Case "47" : sRejectReason = "Invalid/Missing Provider State"
                        Case "48" : sRejectReason = "Invalid/Missing Referring Provider Identification Number"
                        Case "49" : sRejectReason = "Provider is not Primary Care Physician"
                        Case "50" : sRejectReason = "Provider Ineligible for Inquiries"
                        Case "51" : sRejectReason = "Provider Not on File"
                        Case "52" : sRejectReason = "Service Dates Not Within Provider Plan Enrollment"
                        Case "53" : sRejectReason = "Inquired Benefit Inconsistent with Provider Type"
                        Case "54" : sRejectReason = "Inappropriate Product/Service ID Qualifier"
                        Case "55" : sRejectReason = "Inappropriate Product/Service ID"
                        Case "56" : sRejectReason = "Inappropriate Date"
                        Case "57" : sRejectReason = "Invalid/Missing Date(s) of Service"
                        Case "58" : sRejectReason = "Invalid/Missing Date-of-Birth"
                        Case "60" : sRejectReason = "Date of Birth Follows Date(s) of Service"
                        Case "61" : sRejectReason = "Date of Death Precedes Date(s) of Service"
                        Case "62" : sRejectReason = "Date of Service Not Within Allowable Inquiry Period"
                        Case "63" : sRejectReason = "Date of Service in Future"
                        Case "64" : sRejectReason = "Invalid/Missing Patient ID"
                        Case "65" : sRejectReason = "Invalid/Missing Patient Name"
                        Case "66" : sRejectReason = "Invalid/Missing Patient Gender Code"
                        Case "67" : sRejectReason = "Patient Not Found"
                        Case "68" : sRejectReason = "Duplicate Patient ID Number"
                        Case "69" : sRejectReason = "Inconsistent with Patient’s Age"
                        Case "70" : sRejectReason = "Inconsistent with Patient’s Gender"
                        Case "71" : sRejectReason = "Patient Birth Date Does Not Match"
                        Case "72" : sRejectReason = "Invalid/Missing Subscriber/Insured ID"
                        Case "73" : sRejectReason = "Invalid/Missing Subscriber/Insured Name"
                        Case "74" : sRejectReason = "Invalid/Missing Subscriber/Insured Gender Code"
                        Case "75" : sRejectReason = "Subscriber/Insured Not Found"
                        Case "76" : sRejectReason = "Duplicate Subscriber/Insured ID Number"
                        Case "77" : sRejectReason = "Subscriber Found, Patient Not Found"
                        Case "78" : sRejectReason = "Subscriber/Insured Not in Group/Plan Identified"
                        Case "79" : sRejectReason = "Invalid Participant Identification"
                        Case "80" : sRejectReason = "No Response received - Transaction Terminated"

                            ' 005010X221 Mapped from 004010X091A1
                        Case "97" : sRejectReason = "Invalid or Missing Provider Address"
                        Case "98" : sRejectReason = "Experimental Service or Procedure"

                            ' 005010X221 modified definition from 004010X091A1
                        Case "AA" : sRejectReason = "Authorization Number Not Found"
                        Case "AE" : sRejectReason = "Requires Primary Care Physician Authorization"
                        Case "AF" : sRejectReason = "Invalid/Missing Diagnosis Code(s)"
                        Case "AG" : sRejectReason = "Invalid/Missing Procedure Code(s)"
                        Case "AO" : sRejectReason = "Additional Patient Condition Information Required"
                            ' AW and UC defined in 004010X091A1 (V5) removed in 005010X221 (standard, no differentiator)
                        Case "CI" : sRejectReason = "Certification Information Does Not Match Patient"
                        Case "E8" : sRejectReason = "Requires Medical Review"
                        Case "IA" : sRejectReason = "Invalid Authorization Number Format"
                        Case "MA" : sRejectReason = "Missing Authorization Number"
                        Case "T4" : sRejectReason = "Payer Name or Identifier Missing"
                    End Select
                End If
                If UBound(sVerify) > 3 Then
                    ' The follow-up is cleared first. An AAA04 value not listed below therefore
                    ' leaves REJECT_FOLLOWUP empty, rather than keeping an earlier AAA's text.
                    sRejectFollowup = ""
                    Select Case sVerify(4)
                        ' C for 004010X091A1
                        ' C followed by ERRATA definitions for 005010X221
                        Case "C" : sRejectFollowup = "Please Correct and Resubmit"
                            ' N for 004010X091A1
                            ' N followed by Errata definitions for 005010X221
                        Case "N" : sRejectFollowup = "Resubmission Not Allowed"
                        Case "P" : sRejectFollowup = "Please Resubmit Original Transaction"
                            ' R Deprecated in Errata for 005010X221
                        Case "R" : sRejectFollowup = "Resubmission Allowed"
                            ' S for 004010X091A1
                            ' S deprecated in Errate for 005010X221
                        Case "S" : sRejectFollowup = "Do Not Resubmit; Inquiry Initiated to a Third Party"
                            ' W for 004010X091A1
                            ' W deprecated and restricted to AAA01 = 71, 72, or 73 (within Errata)
                        Case "W" : sRejectFollowup = "Please Wait 30 Days and Resubmit"
                        Case "X" : sRejectFollowup = "Please Wait 10 Days and Resubmit"
                        Case "Y" : sRejectFollowup = "Do Not Resubmit; We Will Hold Your Request and Respond Again Shortly"
                    End Select
                End If
                ' Grab deductible and other service type information
            ElseIf sSegments(iCounter).StartsWith("EB" & TRdel) Then
                ' Each EB segment is read in three passes. The whole segment gives plan name,
                ' network flag and EB01; then EB03 is split into its service type repetitions;
                ' then the whole segment is split again for EB05 and EB06.
                sVerify = sSegments(iCounter).Split(TRdel)
                If UBound(sVerify) > 5 Then
                    'sebl of test data does not match either Errata or V5 standard (and bad version data (current active)), use non-standard elements when available
                    If sVerify(5).Length > 0 Then
                        sPlanName = sVerify(5)
                    End If
                End If
                '{t} based on sample data, it appears that TR3 595 (LTD) is being used as a doubler for TR3 755 (Payer Name)
                If UBound(sVerify) > 11 Then
                    ' EB12 is read as the in-network indicator. Y or N adds a heading line to the
                    ' notes ahead of this EB's own text, and any other value adds nothing.
                    If sVerify(12) <> "" Then
                        Select Case sVerify(12)
                            Case "Y" : sNotes = sNotes & "***** In Plan Network Benefits *****" & vbCrLf
                            Case "N" : sNotes = sNotes & "***** Out of Plan Network Benefits *****" & vbCrLf
                        End Select
                    End If
                End If
                If UBound(sVerify) > 0 Then
                    ' EB01 chooses both the note text and any change to eligibility, co-insurance,
                    ' copay or deductible. Codes not listed add nothing here, but the coverage
                    ' level, service types, EB05 and period below are still appended.
                    Select Case sVerify(1)

                        Case "1"
                            If UBound(sVerify) > 2 Then
                                ' The test accepts an EB03 that contains "30" anywhere, contains
                                ' "1" between carets, or is exactly "1". So "30", "1", "98^30" and
                                ' "33^1^98" all match, while "1^33" does not.
                                If sVerify(3).Contains("30") Or sVerify(3).Contains("^1^") Or sVerify(3) = "1" Then
                                    sEligible = "Y"
                                End If
                            End If
                            sNotes = sNotes & "Active Coverage "
                            sHMO = "N"
                        ' EB01 2 is the only status that sets sHMO to Y. Code 1 sets N, and codes
                        ' 3 through 8 leave sHMO as it was.
                        Case "2"
                            If UBound(sVerify) > 2 Then
                                If sVerify(3).Contains("30") Or sVerify(3).Contains("^1^") Or sVerify(3) = "1" Then
                                    sEligible = "Y"
                                End If
                            End If
                            sNotes = sNotes & "Active - Full Risk Capitation "
                            sHMO = "Y"
                        Case "3"
                            If UBound(sVerify) > 2 Then
                                If sVerify(3).Contains("30") Or sVerify(3).Contains("^1^") Or sVerify(3) = "1" Then
                                    sEligible = "Y"
                                End If
                            End If
                            sNotes = sNotes & "Active - Services Capitated "
                        Case "4"
                            If UBound(sVerify) > 2 Then
                                If sVerify(3).Contains("30") Or sVerify(3).Contains("^1^") Or sVerify(3) = "1" Then
                                    sEligible = "Y"
                                End If
                            End If
                            sNotes = sNotes & "Active - Services Capitated to Primary Care Physician "
                        Case "5"
                            If UBound(sVerify) > 2 Then
                                If sVerify(3).Contains("30") Or sVerify(3).Contains("^1^") Or sVerify(3) = "1" Then
                                    sEligible = "Y"
                                End If
                            End If
                            sNotes = sNotes & "Active - Pending Investigation "
                        Case "6"
                            If UBound(sVerify) > 2 Then
                                If sVerify(3).Contains("30") Or sVerify(3).Contains("^1^") Or sVerify(3) = "1" Then
                                    ' EB01 6 through 8 apply the same EB03 test to set N. Without
                                    ' a matching EB03, the earlier value stays, such as E from an
                                    ' AAA or Y from a previous EB.
                                    sEligible = "N"
                                End If
                            End If
                            ' Unlike the other status texts, "Inactive" ends its own line. The
                            ' coverage level and service types of this EB therefore start a new
                            ' line in the notes.
                            sNotes = sNotes & "Inactive" & vbCrLf
                        Case "7"
                            If UBound(sVerify) > 2 Then
                                If sVerify(3).Contains("30") Or sVerify(3).Contains("^1^") Or sVerify(3) = "1" Then
                                    sEligible = "N"
                                End If
                            End If
                            sNotes = sNotes & "Inactive - Pending Eligibility Update "
                        Case "8"
                            If UBound(sVerify) > 2 Then
                                If sVerify(3).Contains("30") Or sVerify(3).Contains("^1^") Or sVerify(3) = "1" Then
                                    sEligible = "N"
                                End If
                            End If
                            sNotes = sNotes & "Inactive - Pending Investigation "

                        Case "A"
                            If UBound(sVerify) > 7 Then
                                ' The raw EB08 text is shown with a percent sign after it. A
                                ' fraction such as 0.2 appears as "0.2%" in the notes, while the
                                ' column receives 20.
                                sNotes = sNotes & " Co-Insurance: " & sVerify(8) & "% "
                                If IsNumeric(sVerify(8)) Then
                                    ' The first nonzero co-insurance percent is kept, and later
                                    ' ones go only into the notes. A zero lets a later EB replace
                                    ' it, e.g. EB08 values 0 then .20 store 20.
                                    If sCoInsurance = 0 Then
                                        sCoInsurance = CInt(CDbl(sVerify(8)) * 100)
                                    End If
                                End If
                            End If
                        Case "B"
                            If UBound(sVerify) > 6 Then
                                ' Copay keeps the first nonzero numeric EB07. A zero lets a later
                                ' amount replace it, and every EB07 still appears in the notes.
                                sNotes = sNotes & "Co-Pay: $" & sVerify(7) & " "
                                If IsNumeric(sVerify(7)) Then
                                    If sCopay = 0.0 Then
                                        sCopay = CDbl(sVerify(7))
                                    End If
                                End If
                            End If
                        Case "C"
                            ' AndAlso reads sVerify(12) and sVerify(7) only when they exist. A C
                            ' segment marked out of network (EB12 = N) goes to
                            ' DeductibleInNetwork. Any other C with a numeric EB07 overwrites
                            ' sDeductible, so, unlike copay, the last such segment wins.
                            If UBound(sVerify) > 11 AndAlso sVerify(12) = "N" AndAlso IsNumeric(sVerify(7)) Then
                                sNotes &= "Out of Network Deductible: $" & sVerify(7)
                                DeductibleInNetwork = CDbl(sVerify(7))
                            ElseIf UBound(sVerify) > 6 AndAlso IsNumeric(sVerify(7)) Then
                                sNotes &= "Deductible: $" & sVerify(7)
                                sDeductible = CDbl(sVerify(7))
                            End If

                        ' These labels, and G's, are appended without a trailing space, so the
                        ' coverage level word that follows joins them directly, e.g.
                        ' "LimitationsIndividual ".
                        Case "CB" : sNotes = sNotes & "Coverage Basis"
                        Case "D" : sNotes = sNotes & "Benefit Description"
                        Case "E" : sNotes = sNotes & "Exclusions"
                        Case "F" : sNotes = sNotes & "Limitations"
                        Case "G"
                            sNotes = sNotes & "Out of Pocket (Stop Loss)"


                            ' We track this separately as we do not track those plans on this page. We do log it, just not on this page.
                            ' If we find that they have deductible remaining, we will drop that into Dollar Left to Meet.
                            If UBound(sVerify) > 11 AndAlso sVerify(12) = "N" Then
                                If (UBound(sVerify) > 6) AndAlso (sVerify(6) = "22" Or sVerify(6) = "23") Then
                                    If sDeductible = 0.0 And IsNumeric(sVerify(7)) Then
                                        DeductibleInNetwork = CDbl(sVerify(7))
                                    End If

                                ElseIf UBound(sVerify) > 6 AndAlso (sVerify(6) = "29") Then
                                    ' Remaining amount left to meet.
                                    If sDeductibleLeft = 0.0 And IsNumeric(sVerify(7)) Then
                                        DeductibleLeftInNetwork = CDbl(sVerify(7))
                                    End If
                                End If
                            Else
                                ' Example: "EB*G*IND*30***29*1500" has EB06 = 29, EB07 = 1500 and
                                ' no EB12, so sDeductibleLeft becomes 1500 if it is still zero. A
                                ' G total fills sDeductible only while that is zero, but a later C
                                ' segment can still overwrite it.
                                If UBound(sVerify) > 6 AndAlso (sVerify(6) = "22" Or sVerify(6) = "23") Then
                                    If sDeductible = 0.0 And IsNumeric(sVerify(7)) Then
                                        sDeductible = CDbl(sVerify(7))
                                    End If

                                ElseIf UBound(sVerify) > 6 AndAlso (sVerify(6) = "29") Then
                                    ' Remaining amount left to meet.
                                    If sDeductibleLeft = 0.0 And IsNumeric(sVerify(7)) Then
                                        sDeductibleLeft = CDbl(sVerify(7))
                                    End If
                                End If
                            End If


                        Case "H"
                            sNotes = sNotes & "Unlimited"
                        Case "I"
                            sNotes = sNotes & "Covered"
                        Case "J"
                            sNotes = sNotes & "Cost Containment"
                        Case "K"
                            sNotes = sNotes & "Reserve"
                        Case "L"
                            sNotes = sNotes & "Primary Care Provider"
                        Case "M"
                            sNotes = sNotes & "Pre-existing Condition"
                        Case "MC"
                            sNotes = sNotes & "MC Managed Care Coordinator"
                        Case "N"
                            sNotes = sNotes & "Services Restricted to Following Provider"
                        Case "O"
                            sNotes = sNotes & "Not Deemed a Medical Necessity"
                        Case "P"
                            sNotes = sNotes & "Benefit Disclaimer"
                        Case "Q"
                            sNotes = sNotes & "Second Surgical Opinion Required"
                        Case "R"
                            sNotes = sNotes & "Other or Additional Payor"
                        Case "S"
                            sNotes = sNotes & "Prior Year(s) History"
                        Case "T"
                            sNotes = sNotes & "Card(s) Reported Lost/Stolen"

                        Case "U"
                            ' seems to be a policy violation. Do Not see good reason for this to be unknown
                            sEligible = "U"
                            sNotes = sNotes & "Contact Following Entity for Eligibility or Benefit Information"
                        Case "V"
                            sNotes = sNotes & "Cannot Process"
                        Case "W"
                            sNotes = sNotes & "Other Source of Data"
                        Case "X"
                            sNotes = sNotes & "Health Care Facility"
                        Case "Y"
                            sNotes = sNotes & "Spend Down"
                    End Select

                    ' The counters reflect sEligible at this moment. One subscriber with several
                    ' EB segments adds several counts, and segments before the first Y count as
                    ' ineligible.
                    If sEligible = "Y" Then iEligibleCtr += 1 Else iIneligibleCtr += 1
                End If

                ' get who or what this applies to
                If UBound(sVerify) > 1 Then
                    ' EB02 adds a coverage level word with a trailing space. Unlisted or empty
                    ' values add nothing.
                    Select Case sVerify(2)
                        Case "CHD" : sNotes = sNotes & "Children "
                        Case "DEP" : sNotes = sNotes & "Dependant "
                        Case "ECH" : sNotes = sNotes & "Employee and Children "
                        Case "EMP" : sNotes = sNotes & "Employee "
                        Case "ESP" : sNotes = sNotes & "Employee and Spouse "
                        Case "FAM" : sNotes = sNotes & "Family "
                        Case "IND" : sNotes = sNotes & "Individual "
                        Case "SPC" : sNotes = sNotes & "Spouse and Children "
                        Case "SPO" : sNotes = sNotes & "Spouse "
                    End Select
                End If

                If UBound(sVerify) > 2 Then
                    Dim iTemp As Integer
                    sValue = sVerify(3)
                    ' sVerify is reused here for the EB03 repetitions, split on the component
                    ' separator or the caret repetition separator. That is why the whole segment
                    ' is split again below before EB05 and EB06 are read.
                    sVerify = sValue.Split(New Char() {CChar(ELdel), "^"c})

                    sValue = ""
                    ' Each repetition is looked up on its own, and unknown codes, including empty
                    ' pieces from doubled separators, are skipped. Example: "1^33^98" builds ",
                    ' Medical Care, Chiropractic, Professional  Physician  Visit - Office".
                    For iTemp = 0 To UBound(sVerify)
                        Select Case sVerify(iTemp)
                            Case "1" : sValue = sValue & ", Medical Care"
                            Case "2" : sValue = sValue & ", Surgical"
                            Case "3" : sValue = sValue & ", Consultation"
                            Case "4" : sValue = sValue & ", Diagnostic X - Ray"
                            Case "5" : sValue = sValue & ", Diagnostic Lab"
                            Case "6" : sValue = sValue & ", Radiation Therapy"
                            Case "7" : sValue = sValue & ", Anesthesia"
                            Case "8" : sValue = sValue & ", Surgical Assistance"
                            Case "9" : sValue = sValue & ", Other Medical"
                            Case "10" : sValue = sValue & ", Blood Charges"
                            Case "11" : sValue = sValue & ", Used Durable Medical Equipment"
                            Case "12" : sValue = sValue & ", Durable Medical Equipment Purchase"
                            Case "13" : sValue = sValue & ", Ambulatory Service Center Facility"
                            Case "14" : sValue = sValue & ", Renal Supplies in the Home"
                            Case "15" : sValue = sValue & ", Alternate Method Dialysis"
                            Case "16" : sValue = sValue & ", Chronic Renal Disease CRD Equipment"
                            Case "17" : sValue = sValue & ", Pre-Admission Testing"
                            Case "18" : sValue = sValue & ", Durable Medical Equipment Rental"
                            Case "19" : sValue = sValue & ", Pneumonia Vaccine"
                            Case "20" : sValue = sValue & ", Second Surgical Opinion"
                            Case "21" : sValue = sValue & ", Third Surgical Opinion"
                            Case "22" : sValue = sValue & ", Social Work"
                            Case "23" : sValue = sValue & ", Diagnostic Dental"
                            Case "24" : sValue = sValue & ", Periodontics"
                            Case "25" : sValue = sValue & ", Restorative"
                            Case "26" : sValue = sValue & ", Endodontics"
                            Case "27" : sValue = sValue & ", Maxillofacial Prosthetics"
                            Case "28" : sValue = sValue & ", Adjunctive Dental Services"
                            Case "30" : sValue = sValue & ", Health Benefit Plan Coverage"
                            Case "32" : sValue = sValue & ", Plan Waiting Period"
                            Case "33" : sValue = sValue & ", Chiropractic"
                            Case "34" : sValue = sValue & ", Chiropractic Office Visits"
                            Case "35" : sValue = sValue & ", Dental Care"
                            Case "36" : sValue = sValue & ", Dental Crowns"
                            Case "37" : sValue = sValue & ", Dental Accident"
                            Case "38" : sValue = sValue & ", Orthodontics"
                            Case "39" : sValue = sValue & ", Prosthodontics"
                            Case "40" : sValue = sValue & ", Oral Surgery"
                            Case "41" : sValue = sValue & ", Routine  Preventive  Dental"
                            Case "42" : sValue = sValue & ", Home Health Care"
                            Case "43" : sValue = sValue & ", Home Health Prescriptions"
                            Case "44" : sValue = sValue & ", Home Health Visits"
                            Case "45" : sValue = sValue & ", Hospice"
                            Case "46" : sValue = sValue & ", Respite Care"
                            Case "47" : sValue = sValue & ", Hospital"
                            Case "48" : sValue = sValue & ", Hospital - Inpatient"
                            Case "49" : sValue = sValue & ", Hospital - Room And Board"
                            Case "50" : sValue = sValue & ", Hospital - Outpatient"
                            Case "51" : sValue = sValue & ", Hospital - Emergency Accident"
                            Case "52" : sValue = sValue & ", Hospital - Emergency Medical"
                            Case "53" : sValue = sValue & ", Hospital - Ambulatory Surgical"
                            Case "54" : sValue = sValue & ", Long Term Care"
                            Case "55" : sValue = sValue & ", Major Medical"
                            Case "56" : sValue = sValue & ", Medically Related Transportation"
                            Case "57" : sValue = sValue & ", Air Transportation"
                            Case "58" : sValue = sValue & ", Cabulance"
                            Case "59" : sValue = sValue & ", Licensed Ambulance"
                            Case "60" : sValue = sValue & ", General Benefits"
                            Case "61" : sValue = sValue & ", In-vitro Fertilization"
                            Case "62" : sValue = sValue & ", MRI/CAT Scan"
                            Case "63" : sValue = sValue & ", Donor Procedures"
                            Case "64" : sValue = sValue & ", Acupuncture"
                            Case "65" : sValue = sValue & ", Newborn Care"
                            Case "66" : sValue = sValue & ", Pathology"
                            Case "67" : sValue = sValue & ", Smoking Cessation"
                            Case "68" : sValue = sValue & ", Well Baby Care"
                            Case "69" : sValue = sValue & ", Maternity"
                            Case "70" : sValue = sValue & ", Transplants"
                            Case "71" : sValue = sValue & ", Audiology Exam"
                            Case "72" : sValue = sValue & ", Inhalation Therapy"
                            Case "73" : sValue = sValue & ", Diagnostic Medical"
                            Case "74" : sValue = sValue & ", Private Duty Nursing"
                            Case "75" : sValue = sValue & ", Prosthetic Device"
                            Case "76" : sValue = sValue & ", Dialysis"
                            Case "77" : sValue = sValue & ", Otological Exam"
                            Case "78" : sValue = sValue & ", Chemotherapy"
                            Case "79" : sValue = sValue & ", Allergy Testing"
                            Case "80" : sValue = sValue & ", Immunizations"
                            Case "81" : sValue = sValue & ", Routine Physical"
                            Case "82" : sValue = sValue & ", Family Planning"
                            Case "83" : sValue = sValue & ", Infertility"
                            Case "84" : sValue = sValue & ", Abortion"
                            Case "85" : sValue = sValue & ", AIDS"
                            Case "86" : sValue = sValue & ", Emergency Services"
                            Case "87" : sValue = sValue & ", Cancer"
                            Case "88" : sValue = sValue & ", Pharmacy"
                            Case "89" : sValue = sValue & ", Free Standing Prescription Drug"
                            Case "90" : sValue = sValue & ", Mail Order Prescription Drug"
                            Case "91" : sValue = sValue & ", Brand Name Prescription Drug"
                            Case "92" : sValue = sValue & ", Generic Prescription Drug"
                            Case "93" : sValue = sValue & ", Podiatry"
                            Case "94" : sValue = sValue & ", Podiatry - Office Visits"
                            Case "95" : sValue = sValue & ", Podiatry - Nursing Home Visits"
                            Case "96" : sValue = sValue & ", Professional Physician"
                            Case "97" : sValue = sValue & ", Anesthesiologist"
                            Case "98" : sValue = sValue & ", Professional  Physician  Visit - Office"
                            Case "99" : sValue = sValue & ", Professional  Physician  Visit - Inpatient"
                            Case "A0" : sValue = sValue & ", Professional  Physician  Visit - Outpatient"
                            Case "A1" : sValue = sValue & ", Professional  Physician  Visit - Nursing Home"
                            Case "A2" : sValue = sValue & ", Professional  Physician  Visit - Skilled Nursing Facility"
                            Case "A3" : sValue = sValue & ", Professional  Physician  Visit - Home"
                            Case "A4" : sValue = sValue & ", Psychiatric"
                            Case "A5" : sValue = sValue & ", Psychiatric - Room And Board"
                            Case "A6" : sValue = sValue & ", Psychotherapy"
                            Case "A7" : sValue = sValue & ", Psychiatric - Inpatient"
                            Case "A8" : sValue = sValue & ", Psychiatric - Outpatient"
                            Case "A9" : sValue = sValue & ", Rehabilitation"
                            Case "AA" : sValue = sValue & ", Rehabilitation - Room And Board"
                            Case "AB" : sValue = sValue & ", Rehabilitation - Inpatient "
                            Case "AC" : sValue = sValue & ", Rehabilitation - Outpatient"
                            Case "AD" : sValue = sValue & ", Occupational Therapy"
                            Case "AE" : sValue = sValue & ", Physical Medicine"
                            Case "AF" : sValue = sValue & ", Speech Therapy"
                            Case "AG" : sValue = sValue & ", Skilled Nursing Care"
                            Case "AH" : sValue = sValue & ", Skilled Nursing Care - Room and Board"
                            Case "AI" : sValue = sValue & ", Substance Abuse"
                            Case "AJ" : sValue = sValue & ", Alcoholism"
                            Case "AK" : sValue = sValue & ", Drug Addiction"
                            Case "AL" : sValue = sValue & ", Vision Optometry"
                            Case "AM" : sValue = sValue & ", Frames"
                            Case "AN" : sValue = sValue & ", Routine Exam"
                            Case "AO" : sValue = sValue & ", Lenses"
                            Case "AQ" : sValue = sValue & ", Nonmedically Necessary Physical"
                            Case "AR" : sValue = sValue & ", Experimental Drug Therapy"
                            Case "B1" : sValue = sValue & ", Burn Care"
                            Case "B2" : sValue = sValue & ", Brand Name Prescription Drug - Formulary"
                            Case "B3" : sValue = sValue & ", Brand Name Prescription Drug - Non-Formulary"
                            Case "BA" : sValue = sValue & ", Independent Medical Evaluation"
                            Case "BB" : sValue = sValue & ", Partial Hospitalization  Psychiatric"
                            Case "BC" : sValue = sValue & ", Day Care  Psychiatric "
                            Case "BD" : sValue = sValue & ", Cognitive Therapy"
                            Case "BE" : sValue = sValue & ", Massage Therapy"
                            Case "BF" : sValue = sValue & ", Pulmonary Rehabilitation"
                            Case "BG" : sValue = sValue & ", Cardiac Rehabilitation"
                            Case "BH" : sValue = sValue & ", Pediatric"
                            Case "BI" : sValue = sValue & ", Nursery"
                            Case "BJ" : sValue = sValue & ", Skin"
                            Case "BK" : sValue = sValue & ", Orthopedic"
                            Case "BL" : sValue = sValue & ", Cardiac"
                            Case "BM" : sValue = sValue & ", Lymphatic"
                            Case "BN" : sValue = sValue & ", Gastrointestinal"
                            Case "BP" : sValue = sValue & ", Endocrine"
                            Case "BQ" : sValue = sValue & ", Neurology"
                            Case "BR" : sValue = sValue & ", Eye"
                            Case "BS" : sValue = sValue & ", Invasive Procedures"
                            Case "BT" : sValue = sValue & ", Gynecological"
                            Case "BU" : sValue = sValue & ", Obstetrical"
                            Case "BV" : sValue = sValue & ", Obstetrical / Gynecological"
                            Case "BW" : sValue = sValue & ", Mail Order Prescription Drug: Brand Name"
                            Case "BX" : sValue = sValue & ", Mail Order Prescription Drug: Generic"
                            Case "BY" : sValue = sValue & ", Physician Visit - Office: Sick"
                            Case "BZ" : sValue = sValue & ", Physician Visit - Office: Well"
                            Case "C1" : sValue = sValue & ", Coronary Care"
                            Case "CA" : sValue = sValue & ", Private Duty Nursing - Inpatient"
                            Case "CB" : sValue = sValue & ", Private Duty Nursing - Home"
                            Case "CC" : sValue = sValue & ", Surgical Benefits - Professional  Physician "
                            Case "CD" : sValue = sValue & ", Surgical Benefits - Facility"
                            Case "CE" : sValue = sValue & ", Mental Health Provider - Inpatient"
                            Case "CF" : sValue = sValue & ", Mental Health Provider - Outpatient"
                            Case "CG" : sValue = sValue & ", Mental Health Facility - Inpatient"
                            Case "CH" : sValue = sValue & ", Mental Health Facility - Outpatient"
                            Case "CI" : sValue = sValue & ", Substance Abuse Facility - Inpatient"
                            Case "CJ" : sValue = sValue & ", Substance Abuse Facility - Outpatient"
                            Case "CK" : sValue = sValue & ", Screening X-ray"
                            Case "CL" : sValue = sValue & ", Screening laboratory"
                            Case "CM" : sValue = sValue & ", Mammogram, High Risk Patient"
                            Case "CN" : sValue = sValue & ", Mammogram, Low Risk Patient"
                            Case "CO" : sValue = sValue & ", Flu Vaccination"
                            Case "CP" : sValue = sValue & ", Eyewear and Eyewear Accessories"
                            Case "CQ" : sValue = sValue & ", Case Management"
                            Case "DG" : sValue = sValue & ", Dermatology "
                            Case "DM" : sValue = sValue & ", Durable Medical Equipment"
                            Case "DS" : sValue = sValue & ", Diabetic Supplies"
                            Case "GF" : sValue = sValue & ", Generic Prescription Drug - Formulary"
                            Case "GN" : sValue = sValue & ", Generic Prescription Drug - Non-Formulary"
                            Case "GY" : sValue = sValue & ", Allergy"
                            Case "IC" : sValue = sValue & ", Intensive Care"
                            Case "MH" : sValue = sValue & ", Mental Health"
                            Case "NI" : sValue = sValue & ", Neonatal Intensive Care"
                            Case "ON" : sValue = sValue & ", Oncology"
                            Case "PT" : sValue = sValue & ", Physical Therapy"
                            Case "PU" : sValue = sValue & ", Pulmonary"
                            Case "RN" : sValue = sValue & ", Renal"
                            Case "RT" : sValue = sValue & ", Residential Psychiatric Treatment"
                            Case "TC" : sValue = sValue & ", Transitional Care"
                            Case "TN" : sValue = sValue & ", Transitional Nursery Care"
                            Case "UC" : sValue = sValue & ", Urgent Care"
                        End Select
                    Next

                    ' Substring(2) drops the leading ", " of the first match, so the example above
                    ' becomes "(Medical Care, Chiropractic, Professional  Physician  Visit -
                    ' Office)". When no code matched, nothing is appended.
                    If sValue.Length > 2 Then
                        sNotes = sNotes & "(" & sValue.Substring(2) & ")"
                    End If

                End If

                ' Re-splitting restores the element array that the EB03 loop replaced. The EB05
                ' read here is the same value that set sPlanName above.
                sVerify = sSegments(iCounter).Split(TRdel)
                If UBound(sVerify) > 4 Then
                    If sVerify(5) <> "" Then
                        sNotes = sNotes & " " & sVerify(5)
                    End If
                End If

                If UBound(sVerify) > 5 Then
                    ' EB06 is the time period qualifier, and its text follows EB05 in the notes,
                    ' e.g. " Calendar Year" for 23. The same values 22, 23 and 29 drive the G
                    ' deductible choice above.
                    Select Case sVerify(6)
                        Case "6" : sNotes = sNotes & " Hour"
                        Case "7" : sNotes = sNotes & " Day"
                        Case "13" : sNotes = sNotes & " 24 Hours"
                        Case "21" : sNotes = sNotes & " Years"
                        Case "22" : sNotes = sNotes & " Service Year"
                        Case "23" : sNotes = sNotes & " Calendar Year"
                        Case "24" : sNotes = sNotes & " Year to Date"
                        Case "25" : sNotes = sNotes & " Contract"
                        Case "26" : sNotes = sNotes & " Episode"
                        Case "27" : sNotes = sNotes & " Visit"
                        Case "28" : sNotes = sNotes & " Outlier"
                        Case "29" : sNotes = sNotes & " Remaining"
                        Case "30" : sNotes = sNotes & " Exceeded"
                        Case "31" : sNotes = sNotes & " Not Exceeded"
                        Case "32" : sNotes = sNotes & " Lifetime"
                        Case "33" : sNotes = sNotes & " Lifetime Remaining"
                        Case "34" : sNotes = sNotes & " Month"
                        Case "35" : sNotes = sNotes & " Week"
                        Case "36" : sNotes = sNotes & " Admission"
                    End Select
                End If
                ' Each EB segment ends with a line break, so NOTES holds one line per EB, plus any
                ' lines added by MSG or the network headings.
                sNotes = sNotes & vbCrLf

            ElseIf sSegments(iCounter).StartsWith("HL" & TRdel) Then
                ' HL level 22 starts a new subscriber. It flushes the previous one only while a
                ' trace number is held, so the first subscriber HL of a transaction emits nothing.
                ' Subscribers without a hyphenated TRN are not separated until SE.
                If sTraceNumber <> "" Then
                    sVerify = sSegments(iCounter).Split(TRdel)
                    If UBound(sVerify) > 2 Then
                        If sVerify(3) = "22" Then bAnyNegative = True
                    End If
                End If

            ElseIf sSegments(iCounter).StartsWith("MSG" & TRdel) Then
                sVerify = sSegments(iCounter).Split(TRdel)
                ' MSG01 is appended on a new line of the current row's notes. A MSG with no
                ' elements adds nothing.
                If UBound(sVerify) > 0 Then sNotes = sNotes & vbCrLf & sVerify(1)

                ' Trailing thing or beginning of another
            ElseIf sSegments(iCounter).StartsWith("SE" & TRdel) Then
                ' SE always forces a row, even if no patient segments arrived since the last
                ' flush. The last subscriber of each transaction is written here.
                bAnyNegative = True

            End If

            If bAnyNegative Then
                ' The row captures the accumulator at the moment of the flush. For an HL flush
                ' that is the previous subscriber's data, because the HL segment itself sets no
                ' fields.
                drImportRow = dtImportGrid.NewRow
                drImportRow("BATCHID") = iBatchID
                ' If no GS date was parsed, this column receives Date's default value rather than
                ' DBNull.
                drImportRow("FILE_DATE") = dFileDate
                drImportRow("PAYER") = sPayer
                drImportRow("PAYER_ID") = sPayerID
                drImportRow("PROVIDER") = sProvider
                drImportRow("PROVIDER_ID") = sProviderID
                drImportRow("TRACE_NUMBER") = sTraceNumber
                drImportRow("PATIENT_LAST") = sPatientLast
                drImportRow("PATIENT_FIRST") = sPatientFirst
                drImportRow("PATIENT_ID") = sPatientId
                drImportRow("REJECT_CODE") = sRejectCode
                drImportRow("REJECT_REASON") = sRejectReason
                drImportRow("REJECT_FOLLOWUP") = sRejectFollowup
                drImportRow("ELIGIBLE") = sEligible
                drImportRow("DEDUCTIBLE") = sDeductible
                drImportRow("DEDUCTIBLE_LEFT") = sDeductibleLeft

                drImportRow("COPAY") = sCopay


                drImportRow("COINSURANCE") = sCoInsurance
                drImportRow("HMO") = sHMO
                drImportRow("NOTES") = sNotes
                drImportRow("PLAN_NAME") = sPlanName

                dtImportGrid.Rows.Add(drImportRow)

                ' The payer name is cleared here only at the end of a transaction (SE), but the
                ' payer ID, provider, provider ID, batch
                ' ID and file date are not. Those carry into every later row until a segment
                ' replaces them. Because the payer is filled only while it is empty, the next
                ' NM1*PR after a transaction sets it again.
                If sSegments(iCounter).StartsWith("SE" & TRdel) Then sPayer = ""
                ' Everything cleared from here down starts empty or zero for the next subscriber,
                ' so per-subscriber values cannot carry from one row into the next.
                sTraceNumber = ""
                sPatientLast = ""
                sPatientFirst = ""
                sPatientId = ""
                sRejectCode = ""
                sRejectReason = ""
                sRejectFollowup = ""
                sEligible = ""
                sPlanName = ""
                sDeductible = 0.00
                dPayersConstRemaining = 0.0
                sDeductibleLeft = 0.0
                sCopay = 0.00
                _sCoPayAmount = 0.0
                DeductibleInNetwork = 0.00
                dPayersConstRemainingInNetwork = 0.0
                DeductibleLeftInNetwork = 0.00
                _sCoPayAmount = 0.0
                sCoInsurance = 0
                sCoInsuranceRemaining = 0
                sHMO = ""
                sNotes = ""

                ' Clearing the flag ends the flush. It is set again only by the next qualifying HL
                ' or by an SE.
                bAnyNegative = False
            End If

        Next
        ' The table carries the full schema even when no HL or SE flushed a row, in which case it
        ' has zero rows. Anything gathered after the last flush is not in it.
        Return dtImportGrid

    End Function

End Class
