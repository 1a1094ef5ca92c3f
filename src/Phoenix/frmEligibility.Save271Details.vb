' Parses an X12 271 eligibility response and saves it to the database through the form's cnLocal
' connection. One forward pass over the segments fills local variables, and sLoopID tracks whose
' NM1 segment came last so that N3, N4 and DMG values go to the right person or organisation. Each
' EB segment is inserted right away as one or more ELIGIBILITY_DETAILS rows under iEligibilityUID.
' At each SE segment those rows get their code names from ANSI_CODES, and the summary deductible,
' copay and coinsurance are chosen back out of them. The ELIGIBILITY header row is then updated,
' so the detail inserts must come before this step.
Imports System.Data.SqlClient

Partial Public Class frmEligibility
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Takes the raw 271 text and a source code, of which only "EP" triggers extra plan handling,
    ''' and returns iEligibilityUID, which it reads but never assigns. No code here opens cnLocal,
    ''' so the connection must already be open. Each database error is shown in a message box and
    ''' then passed over, so one failed statement neither stops the parse nor undoes the writes made
    ''' before it.
    ''' </summary>
    Private Function UpdateDatabaseWith271Details(s271 As String, sEliSource As String) As Integer
        Dim i, ii As Integer
        Dim s1() As String
        Dim sPayerOrg As String = ""
        Dim sPayerCode As String = ""
        Dim sPayerURL As String = ""
        Dim sPayerAddress1 As String = ""
        Dim sPayerAddress2 As String = ""
        Dim sPayerCity As String = ""
        Dim sPayerState As String = ""
        Dim sPayerZip As String = ""
        Dim sProviderLast As String = ""
        Dim sProviderFirst As String = ""
        Dim sProviderNPI As String = ""
        Dim sProviderType As String = ""
        Dim sSubscriberLast As String = ""
        Dim sSubscriberFirst As String = ""
        Dim sSubscriberMiddle As String = ""
        Dim sSubscriberID As String = ""
        Dim sSubscriberAddress1 As String = ""
        Dim sSubscriberAddress2 As String = ""
        Dim sSubscriberCity As String = ""
        Dim sSubscriberState As String = ""
        Dim sSubscriberZip As String = ""
        Dim sSubscriberGender As String = ""
        Dim sSubscriberDOB As String = ""
        Dim sGroupNumber As String = ""
        Dim sDependantLast As String = ""
        Dim sDependantFirst As String = ""
        Dim sDependantMiddle As String = ""
        Dim sDependantPlan As String = ""
        Dim sDependantAddress1 As String = ""
        Dim sDependantAddress2 As String = ""
        Dim sDependantCity As String = ""
        Dim sDependantState As String = ""
        Dim sDependantZip As String = ""
        Dim sDependantGender As String = ""
        Dim sDependantDOB As String = ""
        Dim sDependantRelationship As String = ""
        Dim sEffectiveDate As String = ""
        Dim sExpirationDate As String = ""
        Dim sTRN2 As String = ""
        Dim sTRN3 As String = ""
        Dim sTRN1 As String = ""
        Dim iGroupCounter As Integer = -1
        Dim sEligibleDate As String = ""
        Dim sPayerPhone As String = ""
        Dim sEB As String = ""
        Dim sEB12 As String = ""
        Dim sEB6 As String = ""
        Dim sQuantityQualifier As String = ""
        Dim bInNetwork As Boolean = False
        Dim s As String = ""
        Dim sDate As String
        ' Starts as "^" and is replaced by ISA element 11 once an ISA segment is read. Its only
        ' use is to split the repeated service type codes held in EB03.
        Dim sFieldDelimiter As String = "^"
        Dim sEB03, sEB03s() As String
        Dim iArrayCount As Integer
        Dim sNotes As String = ""
        Dim sPCPLast As String = ""
        Dim sPCPFirst As String = ""
        Dim sPCPNPI As String = ""
        Dim sPCPAddress1 As String = ""
        Dim sPCPAddress2 As String = ""
        Dim sPCPCity As String = ""
        Dim sPCPState As String = ""
        Dim sPCPZip As String = ""
        Dim sPCPPhone As String = ""
        Dim sPCPFax As String = ""
        Dim sStatus As String = ""
        Dim sRejectCode As String = ""
        Dim sRejectReason As String = ""
        Dim sRejectFollowUp As String = ""
        Dim sHMO As String = ""
        ' These are Decimal, so copays keep their cents.
        Dim dCoinsurance As Decimal = 0
        Dim dCopay As Decimal = 0
        Dim dDeductible As Decimal = 0
        Dim dDeductibleNet As Decimal = 0
        Dim dDeductibleLeft As Decimal = 0
        Dim dRCI As Decimal = 0
        Dim sPlanName As String = ""
        ' Holds "Payer", "Provider", "Subscriber", "Dependant" or "PCP", set by the last NM1
        ' handled. Under "Provider" or "PCP", an N3, N4 or DMG segment matches none of the
        ' branches that check this value, so it is dropped.
        Dim sLoopID As String = ""
        ' These four strings receive the IN_NETWORK code of the detail row that supplied each
        ' summary amount at the SE step. They are written to the *_NW header columns and stay
        ' blank when no row qualified.
        Dim sCopayNet As String = ""
        Dim sDeductibleNet As String = ""
        Dim sDeductibleLeftNet As String = ""
        Dim sCoinsuranceNet As String = ""


        ' Line breaks are removed before splitting. A file with one segment per line would
        ' otherwise give pieces such as a newline followed by "EB*...", and every StartsWith test
        ' below would miss them.
        s271 = s271.Replace(vbCr, "")
        s271 = s271.Replace(vbLf, "")
        ' Every prefix test below assumes "*" as the element separator. The segment terminator "~"
        ' is fixed here.
        s1 = s271.Split("~")
        ' Stops one short of the last array element. For text that ends in "~", that element is
        ' the empty piece after the final terminator.
        For i = 0 To UBound(s1) - 1
            If s1(i).StartsWith("ISA*") Then
                ' Element 11 of the ISA segment becomes the separator later used on EB03.
                sFieldDelimiter = GetFieldValue(11, 0, s1(i))
            ElseIf s1(i).StartsWith("GS*") Then
                ' CInt throws on a non-numeric GS element 6, and nothing in this method catches
                ' that exception.
                iGroupCounter = CInt(GetFieldValue(6, 0, s1(i)))
                ' GS element 4 is read as CCYYMMDD and rearranged to MM/DD/CCYY from characters
                ' 4-5, then 6 to the end, then 0-3. Any other length leaves sEligibleDate as it
                ' was.
                If GetFieldValue(4, 0, s1(i)).Length = 8 Then
                    sDate = GetFieldValue(4, 0, s1(i))
                    sEligibleDate = sDate.Substring(4, 2) + "/" + sDate.Substring(6) + "/" + sDate.Substring(0, 4)
                End If
            ElseIf s1(i).StartsWith("NM1*PR") Then
                sLoopID = "Payer"
                ' NM1*PR element 3 is the payer name and element 9 its id. The PER*IC contact is
                ' only picked up when it is the very next segment. It carries qualifier/number
                ' pairs at elements 3-4 and 5-6: "UR" fills the URL and "TE" fills the phone, and
                ' the second pair overwrites the first when both use the same qualifier.
                sPayerOrg = GetFieldValue(3, 0, s1(i))
                sPayerCode = GetFieldValue(9, 0, s1(i))
                If s1(i + 1).StartsWith("PER*IC") Then
                    If GetFieldValue(3, 0, s1(i + 1).ToString) = "UR" Then
                        sPayerURL = GetFieldValue(4, 0, s1(i + 1).ToString)
                    ElseIf GetFieldValue(3, 0, s1(i + 1).ToString) = "TE" Then
                        sPayerPhone = GetFieldValue(4, 0, s1(i + 1).ToString)
                    End If
                    If GetFieldValue(5, 0, s1(i + 1).ToString) = "UR" Then
                        sPayerURL = GetFieldValue(6, 0, s1(i + 1).ToString)
                    ElseIf GetFieldValue(5, 0, s1(i + 1).ToString) = "TE" Then
                        sPayerPhone = GetFieldValue(6, 0, s1(i + 1).ToString)
                    End If
                End If
            ElseIf s1(i).StartsWith("NM1*1P") Then
                sLoopID = "Provider"
                ' Element 2 of the provider NM1 (person or organisation qualifier) is kept as the
                ' provider type, and element 9 is kept as the NPI.
                sProviderLast = GetFieldValue(3, 0, s1(i))
                sProviderFirst = GetFieldValue(4, 0, s1(i))
                sProviderNPI = GetFieldValue(9, 0, s1(i))
                sProviderType = GetFieldValue(2, 0, s1(i))
            ElseIf s1(i).StartsWith("TRN*2") Then
                ' The trace number is element 2 and element 3 is kept beside it. Only element 2 is
                ' kept from TRN*1. The header update later writes these three values into the
                ' TRN1, TRN2 and TRN3 columns in a shifted order.
                sTRN2 = GetFieldValue(2, 0, s1(i))
                sTRN3 = GetFieldValue(3, 0, s1(i))
            ElseIf s1(i).StartsWith("TRN*1") Then
                sTRN1 = GetFieldValue(2, 0, s1(i))
            ElseIf s1(i).StartsWith("NM1*IL*") Then
                ' The trailing "*" in the prefix requires the entity code to be exactly "IL". A
                ' longer code that merely starts with those letters does not match.
                sLoopID = "Subscriber"
                sSubscriberLast = GetFieldValue(3, 0, s1(i))
                sSubscriberFirst = GetFieldValue(4, 0, s1(i))
                sSubscriberMiddle = GetFieldValue(5, 0, s1(i))
                sSubscriberID = GetFieldValue(9, 0, s1(i))
            ElseIf s1(i).StartsWith("NM1*03*") Then
                sLoopID = "Dependant"
                sDependantLast = GetFieldValue(3, 0, s1(i))
                sDependantFirst = GetFieldValue(4, 0, s1(i))
                sDependantMiddle = GetFieldValue(5, 0, s1(i))
                ' Element 9 of the dependant NM1 is stored as the dependant plan value.
                sDependantPlan = GetFieldValue(9, 0, s1(i))
            ElseIf s1(i).StartsWith("REF*6P*") Then
                ' Nothing here checks the loop, so a later REF*6P segment replaces the group
                ' number taken from an earlier one.
                sGroupNumber = GetFieldValue(2, 0, s1(i))
            ElseIf s1(i).StartsWith("DMG*D8*") Then
                ' DMG is routed by sLoopID. Element 2 is a CCYYMMDD birth date rearranged to
                ' MM/DD/CCYY from characters 4-5, 6-7 and 0-3, and element 3 is gender. A date of
                ' any other length leaves the previous birth date in place.
                If sLoopID = "Subscriber" Then
                    sSubscriberGender = GetFieldValue(3, 0, s1(i))
                    sDate = GetFieldValue(2, 0, s1(i))
                    If sDate.Length = 8 Then
                        sSubscriberDOB = sDate.Substring(4, 2) + "/" + sDate.Substring(6, 2) + "/" + sDate.Substring(0, 4)
                    End If
                ElseIf sLoopID = "Dependant" Then
                    sDependantGender = GetFieldValue(3, 0, s1(i))
                    sDate = GetFieldValue(2, 0, s1(i))
                    If sDate.Length = 8 Then
                        sDependantDOB = sDate.Substring(4, 2) + "/" + sDate.Substring(6, 2) + "/" + sDate.Substring(0, 4)
                    End If
                End If
            ElseIf s1(i).StartsWith("N3*") Then
                ' Elements 1 and 2 of N3 are the two address lines of whichever payer, subscriber
                ' or dependant was named last.
                If sLoopID = "Payer" Then
                    sPayerAddress1 = GetFieldValue(1, 0, s1(i))
                    sPayerAddress2 = GetFieldValue(2, 0, s1(i))
                ElseIf sLoopID = "Subscriber" Then
                    sSubscriberAddress1 = GetFieldValue(1, 0, s1(i))
                    sSubscriberAddress2 = GetFieldValue(2, 0, s1(i))
                ElseIf sLoopID = "Dependant" Then
                    sDependantAddress1 = GetFieldValue(1, 0, s1(i))
                    sDependantAddress2 = GetFieldValue(2, 0, s1(i))
                End If
            ElseIf s1(i).StartsWith("N4*") Then
                ' Elements 1 to 3 of N4 are city, state and postal code, routed the same way as
                ' N3.
                If sLoopID = "Payer" Then
                    sPayerCity = GetFieldValue(1, 0, s1(i))
                    sPayerState = GetFieldValue(2, 0, s1(i))
                    sPayerZip = GetFieldValue(3, 0, s1(i))
                ElseIf sLoopID = "Subscriber" Then
                    sSubscriberCity = GetFieldValue(1, 0, s1(i))
                    sSubscriberState = GetFieldValue(2, 0, s1(i))
                    sSubscriberZip = GetFieldValue(3, 0, s1(i))
                ElseIf sLoopID = "Dependant" Then
                    sDependantCity = GetFieldValue(1, 0, s1(i))
                    sDependantState = GetFieldValue(2, 0, s1(i))
                    sDependantZip = GetFieldValue(3, 0, s1(i))
                End If
            ElseIf s1(i).StartsWith("INS*") Then
                ' INS element 2 is taken whatever loop is current, so the last INS in the file
                ' decides the stored relationship.
                sDependantRelationship = GetFieldValue(2, 0, s1(i))
            ElseIf s1(i).StartsWith("DTP*346") Then
                ' Element 3 of DTP*346 holds a single CCYYMMDD date or a range. For 16 characters,
                ' "CCYYMMDDCCYYMMDD", the expiration date is built from year 8-11, month 12-13 and
                ' day 14-15. For 17 characters, "CCYYMMDD-CCYYMMDD", the hyphen pushes those to
                ' 9-12, 13-14 and 15-16. Any other length leaves both dates unchanged.
                sDate = GetFieldValue(3, 0, s1(i))
                If sDate.Length = 8 Then
                    sEffectiveDate = sDate.Substring(4, 2) + "/" + sDate.Substring(6, 2) + "/" + sDate.Substring(0, 4)
                ElseIf sDate.Length = 16 Then
                    sEffectiveDate = sDate.Substring(4, 2) + "/" + sDate.Substring(6, 2) + "/" + sDate.Substring(0, 4)
                    sExpirationDate = sDate.Substring(12, 2) + "/" + sDate.Substring(14, 2) + "/" + sDate.Substring(8, 4)
                ElseIf sDate.Length = 17 Then
                    sEffectiveDate = sDate.Substring(4, 2) + "/" + sDate.Substring(6, 2) + "/" + sDate.Substring(0, 4)
                    sExpirationDate = sDate.Substring(13, 2) + "/" + sDate.Substring(15, 2) + "/" + sDate.Substring(9, 4)
                End If
            ElseIf s1(i).StartsWith("AAA*") Then
                ' An AAA segment sets the status to "E". A later EB with benefit code 1 to 8 and
                ' service type 30 or 1 overwrites that status, so the final value depends on
                ' segment order. With several AAA segments, the last one's code and texts remain.
                sStatus = "E"
                sRejectCode = GetFieldValue(3, 0, s1(i))
                sRejectReason = "Unknown"
                ' Maps the AAA element 3 reject code to a readable reason. A code not listed keeps
                ' the "Unknown" set just above.
                Select Case sRejectCode
                    Case "04"
                        sRejectReason = "Authorized Quantity Exceeded"
                    Case "15"
                        sRejectReason = "Required application data missing"
                    Case "33"
                        sRejectReason = "Input Errors"
                    Case "35"
                        sRejectReason = "Out of Network"
                    Case "41"
                        sRejectReason = "Authorization/Access Restrictions"
                    Case "42"
                        sRejectReason = "Unable to Respond at Current Time"
                    Case "43"
                        sRejectReason = "Invalid/Missing Provider Identification"
                    Case "44"
                        sRejectReason = "Invalid/Missing Provider Name"
                    Case "45"
                        sRejectReason = "Invalid/Missing Provider Specialty"
                    Case "46"
                        sRejectReason = "Invalid/Missing Provider Phone Number"
                    Case "47"
                        sRejectReason = "Invalid/Missing Provider State"
                    Case "48"
                        sRejectReason = "Invalid/Missing Referring Provider Identification Number"
                    Case "49"
                        sRejectReason = "Provider is not Primary Care Physician"
                    Case "50"
                        sRejectReason = "Provider Ineligible for Inquiries"
                    Case "51"
                        sRejectReason = "Provider Not on File"
                    Case "52"
                        sRejectReason = "Service Dates Not Within Provider Plan Enrollment"
                    Case "53"
                        sRejectReason = "Inquired Benefit Inconsistent with Provider Type"
                    Case "54"
                        sRejectReason = "Inappropriate Product/Service ID Qualifier"
                    Case "55"
                        sRejectReason = "Inappropriate Product/Service ID"
                    Case "56"
                        sRejectReason = "Inappropriate Date"
                    Case "57"
                        sRejectReason = "Invalid/Missing Date(s) of Service"
                    Case "58"
                        sRejectReason = "Invalid/Missing Date-of-Birth"
                    Case "60"
                        sRejectReason = "Date of Birth Follows Date(s) of Service"
                    Case "61"
                        sRejectReason = "Date of Death Precedes Date(s) of Service"
                    Case "62"
                        sRejectReason = "Date of Service Not Within Allowable Inquiry Period"
                    Case "63"
                        sRejectReason = "Date of Service in Future"
                    Case "64"
                        sRejectReason = "Invalid/Missing Patient ID"
                    Case "65"
                        sRejectReason = "Invalid/Missing Patient Name"
                    Case "66"
                        sRejectReason = "Invalid/Missing Patient Gender Code"
                    Case "67"
                        sRejectReason = "Patient Not Found"
                    Case "68"
                        sRejectReason = "Duplicate Patient ID Number"
                    Case "69"
                        sRejectReason = "Inconsistent with Patient’s Age"
                    Case "70"
                        sRejectReason = "Inconsistent with Patient’s Gender"
                    Case "71"
                        sRejectReason = "Patient Birth Date Does Not Match"
                    Case "72"
                        sRejectReason = "Invalid/Missing Subscriber/Insured ID"
                    Case "73"
                        sRejectReason = "Invalid/Missing Subscriber/Insured Name"
                    Case "74"
                        sRejectReason = "Invalid/Missing Subscriber/Insured Gender Code"
                    Case "75"
                        sRejectReason = "Subscriber/Insured Not Found"
                    Case "76"
                        sRejectReason = "Duplicate Subscriber/Insured ID Number"
                    Case "77"
                        sRejectReason = "Subscriber Found, Patient Not Found"
                    Case "78"
                        sRejectReason = "Subscriber/Insured Not in Group/Plan Identified"
                    Case "79"
                        sRejectReason = "Invalid Participant Identification"
                    Case "80"
                        sRejectReason = "No Response received - Transaction Terminated"
                    Case "97"
                        sRejectReason = "Invalid or Missing Provider Address"
                    Case "98"
                        sRejectReason = "Experimental Service or Procedure"
                    Case "AA"
                        sRejectReason = "Authorization Number Not Found"
                    Case "AE"
                        sRejectReason = "Requires Primary Care Physician Authorization"
                    Case "AF"
                        sRejectReason = "Invalid/Missing Diagnosis Code(s)"
                    Case "AG"
                        sRejectReason = "Invalid/Missing Procedure Code(s)"
                    Case "AO"
                        sRejectReason = "Additional Patient Condition Information Required"
                    Case "CI"
                        sRejectReason = "Certification Information Does Not Match Patient"
                    Case "E8"
                        sRejectReason = "Requires Medical Review"
                    Case "IA"
                        sRejectReason = "Invalid Authorization Number Format"
                    Case "MA"
                        sRejectReason = "Missing Authorization Number"
                    Case "T4"
                        sRejectReason = "Payer Name or Identifier Missing"

                End Select
                ' AAA element 4 is the follow-up action code. An unlisted or empty code blanks the
                ' follow-up text, even if an earlier AAA had set it.
                Select Case GetFieldValue(4, 0, s1(i))
                    Case "C"
                        sRejectFollowUp = "Please Correct and Resubmit"
                    Case "N"
                        sRejectFollowUp = "Resubmission Not Allowed"
                    Case "P"
                        sRejectFollowUp = "Please Resubmit Original Transaction"
                    Case "R"
                        sRejectFollowUp = "Resubmission Allowed"
                    Case "S"
                        sRejectFollowUp = "Do Not Resubmit; Inquiry Initiated to a Third Party"
                    Case "W"
                        sRejectFollowUp = "Please Wait 30 Days and Resubmit"
                    Case "X"
                        sRejectFollowUp = "Please Wait 10 Days and Resubmit"
                    Case "Y"
                        sRejectFollowUp = "Do Not Resubmit; We Will Hold Your Request and Respond Again Shortly"
                    Case Else
                        sRejectFollowUp = ""
                End Select
            ElseIf s1(i).StartsWith("EB*") Then
                ' EB03 can carry several service type codes joined by the separator. For example,
                ' "30^1^33" with "^" gives three codes. Each code is matched whole by Contains,
                ' and each gets its own detail row below.
                sEB03 = GetFieldValue(3, 0, s1(i))
                sEB03s = sEB03.Split(sFieldDelimiter)
                ' The plan name comes from the first EB whose EB03 qualifies and whose element 5
                ' is not empty. Like the status checks below, it compares whole codes.
                If (sEB03s.Contains("1") Or sEB03s.Contains("30")) And sPlanName = "" Then
                    sPlanName = GetFieldValue(5, 0, s1(i))
                End If
                ' EB element 1 is the benefit code. Codes 1 to 8 change the status only when EB03
                ' includes 30 or 1, and a later qualifying EB overwrites an earlier one. Codes 1,
                ' 2 and 3 set sHMO whatever EB03 holds, while 4 and 5 leave it alone.
                Select Case GetFieldValue(1, 0, s1(i))
                    Case "1"
                        If sEB03s.Contains("30") Or sEB03s.Contains("1") Then
                            sStatus = "Y" 'active
                        End If
                        sHMO = "N"
                    Case "2", "3"
                        If sEB03s.Contains("30") Or sEB03s.Contains("1") Then
                            sStatus = "Y" 'active
                        End If
                        sHMO = "Y"
                    Case "4", "5"
                        If sEB03s.Contains("30") Or sEB03s.Contains("1") Then
                            sStatus = "Y" 'active
                        End If

                    ' Codes 6, 7 and 8 each mark the member "N" under the same EB03 test as the
                    ' active codes.
                    Case "6"
                        If sEB03s.Contains("30") Or sEB03s.Contains("1") Then
                            sStatus = "N"
                        End If
                    Case "7"
                        If sEB03s.Contains("30") Or sEB03s.Contains("1") Then
                            sStatus = "N"
                        End If
                    Case "8"
                        If sEB03s.Contains("30") Or sEB03s.Contains("1") Then
                            sStatus = "N"
                        End If
                    Case "A"
                        ' Coinsurance comes from element 8 (percent). The zero guard keeps the
                        ' first nonzero numeric value, so a value of 0 can still be replaced by a
                        ' later segment. When flagged ANSI codes exist, the SE step resets and
                        ' recomputes this running value from stored rows before the header is
                        ' written, and the same holds for copay and deductible.
                        If IsNumeric(GetFieldValue(8, 0, s1(i))) And dCoinsurance = 0 Then
                            dCoinsurance = CDec(GetFieldValue(8, 0, s1(i)))
                        End If

                    Case "B"
                        ' Copay comes from element 7 under the same first-nonzero rule as
                        ' coinsurance.
                        If IsNumeric(GetFieldValue(7, 0, s1(i))) And dCopay = 0 Then
                            dCopay = CDec(GetFieldValue(7, 0, s1(i)))
                        End If

                    Case "C" 'Deductible
                        ' Element 12 "N" sends the element 7 amount to dDeductibleNet. Any other
                        ' value, including blank, sends it to dDeductible. There is no zero guard,
                        ' so the last C segment wins and can replace a value set by an earlier G.
                        If GetFieldValue(12, 0, s1(i)) = "N" Then
                            If IsNumeric(GetFieldValue(7, 0, s1(i))) Then
                                dDeductibleNet = CDec(GetFieldValue(7, 0, s1(i)))
                            End If
                        Else
                            If IsNumeric(GetFieldValue(7, 0, s1(i))) Then
                                dDeductible = CDec(GetFieldValue(7, 0, s1(i)))
                            End If
                        End If

                    Case "G" 'Remaining Deductible
                        ' Element 6 is the time period qualifier. Codes 22 and 23 fill a
                        ' deductible only while dDeductible is still zero, so an earlier C or G
                        ' takes precedence. Code 29 is gated on dDeductibleLeft being zero, and
                        ' other qualifiers are ignored.
                        If GetFieldValue(12, 0, s1(i)) = "N" Then
                            If GetFieldValue(6, 0, s1(i)) = "22" Or GetFieldValue(6, 0, s1(i)) = "23" Then
                                If dDeductible = 0 And IsNumeric(GetFieldValue(7, 0, s1(i))) Then
                                    dDeductibleNet = CDec(GetFieldValue(7, 0, s1(i)))
                                End If
                            ElseIf GetFieldValue(6, 0, s1(i)) = "29" Then
                                If dDeductibleLeft = 0 And IsNumeric(GetFieldValue(7, 0, s1(i))) Then
                                    dRCI = CDec(GetFieldValue(7, 0, s1(i)))
                                End If
                            End If
                        Else
                            If GetFieldValue(6, 0, s1(i)) = "22" Or GetFieldValue(6, 0, s1(i)) = "23" Then
                                If dDeductible = 0 And IsNumeric(GetFieldValue(7, 0, s1(i))) Then
                                    dDeductible = CDec(GetFieldValue(7, 0, s1(i)))
                                End If
                            ElseIf GetFieldValue(6, 0, s1(i)) = "29" Then
                                If dDeductibleLeft = 0 And IsNumeric(GetFieldValue(7, 0, s1(i))) Then
                                    dDeductibleLeft = CDec(GetFieldValue(7, 0, s1(i)))
                                End If
                            End If
                        End If



                    Case "U"
                        ' For contact lines, the segments that follow are scanned: LS is skipped,
                        ' NM1 replaces the notes with its element 3 name, and PER*IC* appends
                        ' elements 4 and 6, each on a new line. The first segment of any other
                        ' kind (LE, another EB) ends the scan. For example, LS, NM1 name, PER with
                        ' a phone in element 4 gives "name" + CRLF + phone.
                        sNotes = ""
                        For ii = i + 1 To UBound(s1) - 1
                            If s1(ii).StartsWith("LS*") Then
                                Continue For
                            ElseIf s1(ii).StartsWith("NM1*") Then
                                sNotes = GetFieldValue(3, 0, s1(ii))
                            ElseIf s1(ii).StartsWith("PER*IC*") Then
                                If GetFieldValue(4, 0, s1(ii)) <> "" Then
                                    sNotes = sNotes + vbCrLf + GetFieldValue(4, 0, s1(ii))
                                End If
                                If GetFieldValue(6, 0, s1(ii)) <> "" Then
                                    sNotes = sNotes + vbCrLf + GetFieldValue(6, 0, s1(ii))
                                End If
                            Else
                                Exit For
                            End If
                        Next

                        ' A "U" line sets the status only when no AAA or earlier EB has set one.
                        If sStatus = "" Then sStatus = "U"
                End Select

                ' The row's notes come from a MSG segment directly after this EB. Without one,
                ' the notes are blank, except that a "U" line keeps the contact notes read above.
                If s1(i + 1).StartsWith("MSG*") Then
                    sNotes = GetFieldValue(1, 0, s1(i + 1).ToString)
                ElseIf GetFieldValue(1, 0, s1(i)) <> "U" Then
                    sNotes = ""
                End If

                ' One INSERT runs per EB03 code, and all other columns are copied from the same
                ' EB. An empty EB03 still gives one row, because splitting an empty string returns
                ' a single empty element.
                For iArrayCount = 0 To UBound(sEB03s)
                    s = "INSERT INTO [ELIGIBILITY_DETAILS] ([HEADER_UID],[SERVICE_TYPE_CODE],[COVERAGE_CODE],[BENEFIT_CODE],[INSURANCE_TYPE_CODE],[PLAN_NAME],[TIME_QUALIFIER],[AMOUNT],[PERCENTAGE],[QUANTITY_QUALIFIER],[QUANTITY],[AUTH_REQUIRED],[IN_NETWORK],[DX],[CPT],[MODIFIER1],[MODIFIER2],[MODIFIER3],[MODIFIER4], [NOTES])"
                    s = s + " VALUES  (@HEADER_UID,@SERVICE_TYPE_CODE,@COVERAGE_CODE,@BENEFIT_CODE,@INSURANCE_TYPE_CODE,@PLAN_NAME,@TIME_QUALIFIER,@AMOUNT,@PERCENTAGE,@QUANTITY_QUALIFIER,@QUANTITY,@AUTH_REQUIRED,@IN_NETWORK,@DX,@CPT,@MODIFIER1,@MODIFIER2,@MODIFIER3,@MODIFIER4,@NOTES)"
                    ' AddWithValue takes its SQL type from the .NET value. Numeric columns
                    ' therefore receive the element text when it is numeric and an Integer 0
                    ' otherwise.
                    Using sc As New SqlCommand(s, cnLocal)
                        sc.Parameters.AddWithValue("@HEADER_UID", iEligibilityUID)
                        sc.Parameters.AddWithValue("@SERVICE_TYPE_CODE", sEB03s(iArrayCount))
                        sc.Parameters.AddWithValue("@COVERAGE_CODE", GetFieldValue(2, 0, s1(i)))
                        sc.Parameters.AddWithValue("@BENEFIT_CODE", GetFieldValue(1, 0, s1(i)))
                        sc.Parameters.AddWithValue("@INSURANCE_TYPE_CODE", GetFieldValue(4, 0, s1(i)))
                        sc.Parameters.AddWithValue("@PLAN_NAME", GetFieldValue(5, 0, s1(i)))
                        sc.Parameters.AddWithValue("@TIME_QUALIFIER", GetFieldValue(6, 0, s1(i)))
                        ' Amount (EB07), percentage (EB08) and quantity (EB10) fall back to 0 when
                        ' their element is empty or not numeric.
                        If IsNumeric(GetFieldValue(7, 0, s1(i))) Then
                            sc.Parameters.AddWithValue("@AMOUNT", GetFieldValue(7, 0, s1(i)))
                        Else
                            sc.Parameters.AddWithValue("@AMOUNT", 0)
                        End If
                        If IsNumeric(GetFieldValue(8, 0, s1(i))) Then
                            sc.Parameters.AddWithValue("@PERCENTAGE", GetFieldValue(8, 0, s1(i)))
                        Else
                            sc.Parameters.AddWithValue("@PERCENTAGE", 0)
                        End If
                        sc.Parameters.AddWithValue("@QUANTITY_QUALIFIER", GetFieldValue(9, 0, s1(i)))
                        If IsNumeric(GetFieldValue(10, 0, s1(i))) Then
                            sc.Parameters.AddWithValue("@QUANTITY", GetFieldValue(10, 0, s1(i)))
                        Else
                            sc.Parameters.AddWithValue("@QUANTITY", 0)
                        End If
                        sc.Parameters.AddWithValue("@AUTH_REQUIRED", GetFieldValue(11, 0, s1(i)))
                        ' An empty EB02 coverage code stores "Z". Otherwise EB12 is stored as
                        ' received, possibly blank. The SE step only reads rows with COVERAGE_CODE
                        ' 'IND', so "Z" rows never feed the summary.
                        If GetFieldValue(2, 0, s1(i)) = "" Then
                            sc.Parameters.AddWithValue("@IN_NETWORK", "Z")
                        Else
                            sc.Parameters.AddWithValue("@IN_NETWORK", GetFieldValue(12, 0, s1(i)))
                        End If
                        ' EB13 is a composite. Component 1 is the qualifier: "ID" puts component 2
                        ' into DX, "HC" puts component 2 into CPT and components 3 to 6 into the
                        ' four modifiers, and any other qualifier leaves all six blank.
                        If GetFieldValue(13, 1, s1(i)) = "ID" Then
                            sc.Parameters.AddWithValue("@DX", GetFieldValue(13, 2, s1(i)))
                            sc.Parameters.AddWithValue("@CPT", "")
                            sc.Parameters.AddWithValue("@MODIFIER1", "")
                            sc.Parameters.AddWithValue("@MODIFIER2", "")
                            sc.Parameters.AddWithValue("@MODIFIER3", "")
                            sc.Parameters.AddWithValue("@MODIFIER4", "")
                        ElseIf GetFieldValue(13, 1, s1(i)) = "HC" Then
                            sc.Parameters.AddWithValue("@DX", "")
                            sc.Parameters.AddWithValue("@CPT", GetFieldValue(13, 2, s1(i)))
                            sc.Parameters.AddWithValue("@MODIFIER1", GetFieldValue(13, 3, s1(i)))
                            sc.Parameters.AddWithValue("@MODIFIER2", GetFieldValue(13, 4, s1(i)))
                            sc.Parameters.AddWithValue("@MODIFIER3", GetFieldValue(13, 5, s1(i)))
                            sc.Parameters.AddWithValue("@MODIFIER4", GetFieldValue(13, 6, s1(i)))
                        Else
                            sc.Parameters.AddWithValue("@DX", "")
                            sc.Parameters.AddWithValue("@CPT", "")
                            sc.Parameters.AddWithValue("@MODIFIER1", "")
                            sc.Parameters.AddWithValue("@MODIFIER2", "")
                            sc.Parameters.AddWithValue("@MODIFIER3", "")
                            sc.Parameters.AddWithValue("@MODIFIER4", "")
                        End If
                        sc.Parameters.AddWithValue("@NOTES", sNotes)
                        ' A failed insert shows the error, then the loop moves on to the next
                        ' service type code.
                        Try
                            sc.ExecuteNonQuery()
                        Catch ex As Exception
                            MsgBox(ex.Message)
                        End Try

                    End Using

                Next
            ElseIf s1(i).StartsWith("NM1*P3") Then
                ' NM1*P3 starts the primary care provider. Its N3, N4 and PER*IC are read at the
                ' fixed offsets i+1, i+2 and i+3, not through sLoopID. If one is absent or out of
                ' that order, the matching fields keep their previous values. Contact pairs at
                ' elements 3-4 and 5-6 map "TE" to phone and "FX" to fax.
                sLoopID = "PCP"
                sPCPLast = GetFieldValue(3, 0, s1(i))
                sPCPFirst = GetFieldValue(4, 0, s1(i))
                sPCPNPI = GetFieldValue(9, 0, s1(i))
                If s1(i + 1).StartsWith("N3*") Then
                    sPCPAddress1 = GetFieldValue(1, 0, s1(i + 1))
                    sPCPAddress2 = GetFieldValue(2, 0, s1(i + 1))
                End If
                If s1(i + 2).StartsWith("N4*") Then
                    sPCPCity = GetFieldValue(1, 0, s1(i + 2))
                    sPCPState = GetFieldValue(2, 0, s1(i + 2))
                    sPCPZip = GetFieldValue(3, 0, s1(i + 2))
                End If
                If s1(i + 3).StartsWith("PER*IC") Then
                    If GetFieldValue(3, 0, s1(i + 3)) = "TE" Then
                        sPCPPhone = GetFieldValue(4, 0, s1(i + 3))
                    ElseIf GetFieldValue(3, 0, s1(i + 3)) = "FX" Then
                        sPCPFax = GetFieldValue(4, 0, s1(i + 3))
                    End If
                    If GetFieldValue(5, 0, s1(i + 3)) = "TE" Then
                        sPCPPhone = GetFieldValue(6, 0, s1(i + 3))
                    ElseIf GetFieldValue(5, 0, s1(i + 3)) = "FX" Then
                        sPCPFax = GetFieldValue(6, 0, s1(i + 3))
                    End If
                End If
            ElseIf s1(i).StartsWith("SE*") Then
                ' At SE, each detail column's code is looked up in ANSI_CODES by EB element number
                ' and stored value to fill its name column, and DISPLAY_ORDER of the service type
                ' goes into SECTION_ORDER. A scalar subquery with no matching code yields NULL.
                ' Parsed header variables are not cleared here, so a later transaction set in the
                ' same text inherits any value it does not overwrite.
                s = "UPDATE [ELIGIBILITY_DETAILS] SET SECTION_ORDER = (SELECT DISPLAY_ORDER FROM ANSI_CODES WHERE SEGMENT='EB' AND ELEMENT=3 AND VALUE = [ELIGIBILITY_DETAILS].SERVICE_TYPE_CODE),"
                s = s + "SERVICE_TYPE_NAME = (SELECT DEFINITION FROM ANSI_CODES WHERE SEGMENT='EB' AND ELEMENT=3 AND VALUE = [ELIGIBILITY_DETAILS].SERVICE_TYPE_CODE),"
                s = s + "COVERAGE_NAME = (SELECT DEFINITION FROM ANSI_CODES WHERE SEGMENT='EB' AND ELEMENT=2 AND VALUE = [ELIGIBILITY_DETAILS].COVERAGE_CODE),"
                s = s + "BENEFIT_NAME = (SELECT DEFINITION FROM ANSI_CODES WHERE SEGMENT='EB' AND ELEMENT=1 AND VALUE = [ELIGIBILITY_DETAILS].BENEFIT_CODE),"
                s = s + "INSURANCE_TYPE_NAME = (SELECT DEFINITION FROM ANSI_CODES WHERE SEGMENT='EB' AND ELEMENT=4 AND VALUE = [ELIGIBILITY_DETAILS].INSURANCE_TYPE_CODE),"
                s = s + "TIME_NAME = (SELECT DEFINITION FROM ANSI_CODES WHERE SEGMENT='EB' AND ELEMENT=6 AND VALUE = [ELIGIBILITY_DETAILS].TIME_QUALIFIER),"
                s = s + "QUANTITY_NAME = (SELECT DEFINITION FROM ANSI_CODES WHERE SEGMENT='EB' AND ELEMENT=9 AND VALUE = [ELIGIBILITY_DETAILS].QUANTITY_QUALIFIER)"

                Using sc As New SqlCommand(s, cnLocal)
                    Try
                        sc.ExecuteNonQuery()
                    Catch ex As Exception
                        MsgBox(ex.Message)
                    End Try
                End Using
                ' These are parallel lists. Index ii pairs an EB03 service type code with its
                ' EXTENDED_VALUES flag string.
                Dim sXTRA_VALUE As New List(Of String)
                Dim sVALUE As New List(Of String)
                ' Only 271 service type codes whose EXTENDED_VALUES contain "|CP" take part. They
                ' are read by descending DISPLAY_ORDER, so the code with the lowest display order
                ' is processed last. Because later rows overwrite earlier ones, that code supplies
                ' the final summary values.
                Using sc As New SqlCommand("SELECT VALUE, EXTENDED_VALUES FROM ANSI_CODES WHERE FILE_TYPE = '271' AND SEGMENT='EB' AND ELEMENT =3 AND EXTENDED_VALUES LIKE '%|CP%' ORDER BY DISPLAY_ORDER DESC", cnLocal)
                    Try
                        Using dr As SqlDataReader = sc.ExecuteReader
                            While dr.Read
                                sVALUE.Add(dr.Item(0).ToString)
                                sXTRA_VALUE.Add(dr.Item(1).ToString)
                            End While
                        End Using
                    Catch ex As Exception
                        MsgBox(ex.Message)
                    End Try


                End Using
                ' The header update and the plan handling run only when at least one flagged code
                ' was found. With none, ELIGIBILITY is not updated for this SE. The resets ensure
                ' the summary comes only from stored detail rows, not from the running values
                ' gathered during the parse.
                If sVALUE.Count > 0 Then
                    dDeductible = 0
                    dDeductibleLeft = 0
                    dCoinsurance = 0
                    dCopay = 0
                    sCopayNet = ""
                    sDeductibleNet = ""
                    sDeductibleLeftNet = ""
                    sCoinsuranceNet = ""
                    For ii = 0 To sVALUE.Count - 1
                        ' Only individual-coverage rows belonging to this header and the current
                        ' service type are considered.
                        s = "Select * from [ELIGIBILITY_DETAILS] WHERE HEADER_UID = @HEADER_UID and SERVICE_TYPE_CODE = @SERVICE_TYPE_CODE and COVERAGE_CODE = 'IND' "
                        ' The flag sets the network filter and the order, and since the reader
                        ' loop overwrites, the last row read wins. "|CPNY|" takes N and W rows
                        ' descending, so W comes first and N last. "|CPYN|" takes all rows
                        ' ascending, so N, W, Y, and Y wins. "|CPN|" and "|CPY|" filter without an
                        ' order, leaving the winner among several rows to the server. A flag
                        ' matching none of these adds no filter.
                        If sXTRA_VALUE.Item(ii).Contains("|CPNY|") Then
                            s = s & "and BENEFIT_CODE IN ('C', 'A', 'B') AND IN_NETWORK IN ('N', 'W') ORDER BY IN_NETWORK DESC"
                        ElseIf sXTRA_VALUE.Item(ii).Contains("|CPYN|") Then
                            s = s & "and BENEFIT_CODE IN ('C', 'A', 'B') ORDER BY IN_NETWORK"
                        ElseIf sXTRA_VALUE.Item(ii).Contains("|CPN|") Then
                            s = s & "and BENEFIT_CODE IN ('C', 'A', 'B') AND IN_NETWORK IN ('N', 'W') "
                        ElseIf sXTRA_VALUE.Item(ii).Contains("|CPY|") Then
                            s = s & "and BENEFIT_CODE IN ('C', 'A', 'B') AND IN_NETWORK IN ('Y', 'W') "
                        End If
                        Using sc As New SqlCommand(s, cnLocal)
                            sc.Parameters.AddWithValue("@HEADER_UID", iEligibilityUID)
                            sc.Parameters.AddWithValue("@SERVICE_TYPE_CODE", sVALUE.Item(ii).ToString)
                            Try
                                Using dr As SqlDataReader = sc.ExecuteReader
                                    While dr.Read
                                        ' Deductible rows use time qualifier 24 for the total and
                                        ' 29 for the remainder. Copay rows need qualifier 27 and
                                        ' empty notes, so copays carrying MSG or contact text are
                                        ' passed over. Coinsurance rows need 27 and read the
                                        ' AMOUNT column. Each choice also records that row's
                                        ' IN_NETWORK code.
                                        Select Case dr("BENEFIT_CODE").ToString
                                            Case "C" 'Deductible
                                                If dr("TIME_QUALIFIER").ToString = "24" Then
                                                    dDeductible = dr("Amount")
                                                    sDeductibleNet = dr("IN_NETWORK").ToString

                                                End If
                                                If dr("TIME_QUALIFIER").ToString = "29" Then
                                                    dDeductibleLeft = dr("Amount")
                                                    sDeductibleLeftNet = dr("IN_NETWORK").ToString
                                                End If
                                            Case "B"
                                                If dr("TIME_QUALIFIER").ToString = "27" And dr("NOTES").ToString = "" Then
                                                    ' dCopay is a Decimal, so a stored 12.50 keeps its
                                                    ' cents.
                                                    dCopay = dr("Amount")
                                                    sCopayNet = dr("IN_NETWORK").ToString
                                                End If
                                            Case "A"
                                                If dr("TIME_QUALIFIER").ToString = "27" Then
                                                    dCoinsurance = dr("Amount")
                                                    sCoinsuranceNet = dr("IN_NETWORK").ToString
                                                End If
                                        End Select
                                    End While
                                End Using
                            Catch ex As Exception
                                MsgBox(ex.Message)
                            End Try
                        End Using
                    Next
                    ' A single UPDATE writes every parsed and summary field to the header row
                    ' whose UID is iEligibilityUID, the same id given to the detail rows.
                    s = "UPDATE [ELIGIBILITY] SET [FILE_DATE] = @FILE_DATE,[PAYER] = @PAYER,[PAYER_ADDRESS1] = @PAYER_ADDRESS1,[PAYER_ADDRESS2] = @PAYER_ADDRESS2,[PAYER_CITY] = @PAYER_CITY,[PAYER_STATE] = @PAYER_STATE,[PAYER_ZIP] = @PAYER_ZIP"
                    s = s + ",[PAYER_URL] = @PAYER_URL,[PAYER_PHONE] = @PAYER_PHONE,[PAYER_ID] = @PAYER_ID,[PROVIDER_LAST] = @PROVIDER_LAST,[PROVIDER_FIRST] = @PROVIDER_FIRST,[PROVIDER_NPI] = @PROVIDER_NPI"
                    s = s + ",[PROVIDER_TYPE] = @PROVIDER_TYPE,[TRN1] = @TRN1,[TRN2] = @TRN2,[TRN3] = @TRN3,[SUBSCRIBER_LAST] = @SUBSCRIBER_LAST,[SUBSCRIBER_FIRST] = @SUBSCRIBER_FIRST,[SUBSCRIBER_MIDDLE] = @SUBSCRIBER_MIDDLE"
                    s = s + ",[SUBSCRIBER_DOB] = @SUBSCRIBER_DOB,[SUBSCRIBER_GENDER] = @SUBSCRIBER_GENDER,[SUBSCRIBER_ID] = @SUBSCRIBER_ID,[GROUP_ID] = @GROUP_ID,[SUBSCRIBER_ADDRESS1] = @SUBSCRIBER_ADDRESS1"
                    s = s + ",[SUBSCRIBER_ADDRESS2] = @SUBSCRIBER_ADDRESS2,[SUBSCRIBER_CITY] = @SUBSCRIBER_CITY,[SUBSCRIBER_STATE] = @SUBSCRIBER_STATE,[SUBSCRIBER_ZIP] = @SUBSCRIBER_ZIP,[DEPENDANT_LAST] = @DEPENDANT_LAST"
                    s = s + ",[DEPENDANT_FIRST] = @DEPENDANT_FIRST,[DEPENDANT_MIDDLE] = @DEPENDANT_MIDDLE,[DEPENDANT_DOB] = @DEPENDANT_DOB,[DEPENDANT_GENDER] = @DEPENDANT_GENDER,[DEPENDANT_ADDRESS1] = @DEPENDANT_ADDRESS1"
                    s = s + ",[DEPENDANT_ADDRESS2] = @DEPENDANT_ADDRESS2,[DEPENDANT_CITY] = @DEPENDANT_CITY,[DEPENDANT_STATE] = @DEPENDANT_STATE,[DEPENDANT_ZIP] = @DEPENDANT_ZIP,[DEPENDANT_PLAN] = @DEPENDANT_PLAN"
                    s = s + ",[DEPENDANT_RELATIONSHIP] = @DEPENDANT_RELATIONSHIP,[REJECT_CODE] = @REJECT_CODE,[REJECT_REASON] = @REJECT_REASON,[REJECT_FOLLOWUP] = @REJECT_FOLLOWUP,[ELIGIBLE] = @ELIGIBLE"
                    s = s + ",[DEDUCTIBLE] = @DEDUCTIBLE,[DEDUCTIBLE_LEFT] = @DEDUCTIBLE_LEFT,[COPAY] = @COPAY,[COINSURANCE] = @COINSURANCE,[HMO] = @HMO"
                    s = s + ",[PLAN_NAME] = @PLAN_NAME,[EFFECTIVE_DATE] = @EFFECTIVE_DATE,[EXPIRATION_DATE] = @EXPIRATION_DATE,[PCP_LAST] = @PCP_LAST,[PCP_FIRST] = @PCP_FIRST,[PCP_NPI] = @PCP_NPI"
                    s = s + ",[PCP_ADDRESS1] = @PCP_ADDRESS1,[PCP_ADDRESS2] = @PCP_ADDRESS2,[PCP_CITY] = @PCP_CITY,[PCP_STATE] = @PCP_STATE,[PCP_ZIP] = @PCP_ZIP,[PCP_PHONE] = @PCP_PHONE,[PCP_FAX] = @PCP_FAX"
                    s = s + ",[FILE_270] = @FILE_270,[FILE_271] = @FILE_271, DEDUCTIBLE_NW=@DEDUCTIBLE_NW, DEDUCTIBLE_LEFT_NW=@DEDUCTIBLE_LEFT_NW, COPAY_NW=@COPAY_NW, COINSURANCE_NW=@COINSURANCE_NW WHERE UID = @UID"


                    Using sc As New SqlCommand(s, cnLocal)
                        ' FILE_DATE is the GS element 4 date after its MM/DD/CCYY rearrangement,
                        ' or empty if the date was missing or of another length.
                        sc.Parameters.AddWithValue("@FILE_DATE", sEligibleDate)
                        sc.Parameters.AddWithValue("@PAYER", sPayerOrg)
                        sc.Parameters.AddWithValue("@PAYER_ADDRESS1", sPayerAddress1)
                        sc.Parameters.AddWithValue("@PAYER_ADDRESS2", sPayerAddress2)
                        sc.Parameters.AddWithValue("@PAYER_CITY", sPayerCity)
                        sc.Parameters.AddWithValue("@PAYER_STATE", sPayerState)
                        sc.Parameters.AddWithValue("@PAYER_ZIP", sPayerZip)
                        sc.Parameters.AddWithValue("@PAYER_URL", sPayerURL)
                        sc.Parameters.AddWithValue("@PAYER_PHONE", sPayerPhone)
                        sc.Parameters.AddWithValue("@PAYER_ID", sPayerCode)
                        sc.Parameters.AddWithValue("@PROVIDER_LAST", sProviderLast)
                        sc.Parameters.AddWithValue("@PROVIDER_FIRST", sProviderFirst)
                        sc.Parameters.AddWithValue("@PROVIDER_NPI", sProviderNPI)
                        sc.Parameters.AddWithValue("@PROVIDER_TYPE", sProviderType)
                        ' The TRN*2 trace number goes to TRN1, its element 3 to TRN2, and the
                        ' TRN*1 trace number to TRN3.
                        sc.Parameters.AddWithValue("@TRN1", sTRN2)
                        sc.Parameters.AddWithValue("@TRN2", sTRN3)
                        sc.Parameters.AddWithValue("@TRN3", sTRN1)
                        ' Subscriber names are stored upper-cased. Dependant and PCP names are
                        ' stored as received.
                        sc.Parameters.AddWithValue("@Subscriber_LAST", sSubscriberLast.ToUpper)
                        sc.Parameters.AddWithValue("@Subscriber_FIRST", sSubscriberFirst.ToUpper)
                        sc.Parameters.AddWithValue("@SUBSCRIBER_MIDDLE", sSubscriberMiddle.ToUpper)
                        sc.Parameters.AddWithValue("@Subscriber_DOB", sSubscriberDOB)
                        sc.Parameters.AddWithValue("@Subscriber_GENDER", sSubscriberGender)
                        sc.Parameters.AddWithValue("@Subscriber_ID", sSubscriberID)
                        sc.Parameters.AddWithValue("@GROUP_ID", sGroupNumber)
                        sc.Parameters.AddWithValue("@Subscriber_ADDRESS1", sSubscriberAddress1)
                        sc.Parameters.AddWithValue("@Subscriber_ADDRESS2", sSubscriberAddress2)
                        sc.Parameters.AddWithValue("@Subscriber_CITY", sSubscriberCity)
                        sc.Parameters.AddWithValue("@Subscriber_STATE", sSubscriberState)
                        sc.Parameters.AddWithValue("@Subscriber_ZIP", sSubscriberZip)
                        sc.Parameters.AddWithValue("@DEPENDANT_LAST", sDependantLast)
                        sc.Parameters.AddWithValue("@DEPENDANT_FIRST", sDependantFirst)
                        sc.Parameters.AddWithValue("@DEPENDANT_MIDDLE", sDependantMiddle)
                        sc.Parameters.AddWithValue("@DEPENDANT_DOB", sDependantDOB)
                        sc.Parameters.AddWithValue("@DEPENDANT_GENDER", sDependantGender)
                        sc.Parameters.AddWithValue("@DEPENDANT_ADDRESS1", sDependantAddress1)
                        sc.Parameters.AddWithValue("@DEPENDANT_ADDRESS2", sDependantAddress2)
                        sc.Parameters.AddWithValue("@DEPENDANT_CITY", sDependantCity)
                        sc.Parameters.AddWithValue("@DEPENDANT_STATE", sDependantState)
                        sc.Parameters.AddWithValue("@DEPENDANT_ZIP", sDependantZip)
                        sc.Parameters.AddWithValue("@DEPENDANT_PLAN", sDependantPlan)
                        sc.Parameters.AddWithValue("@DEPENDANT_RELATIONSHIP", sDependantRelationship)
                        sc.Parameters.AddWithValue("@REJECT_CODE", sRejectCode)
                        sc.Parameters.AddWithValue("@REJECT_REASON", sRejectReason)
                        sc.Parameters.AddWithValue("@REJECT_FOLLOWUP", sRejectFollowUp)
                        sc.Parameters.AddWithValue("@ELIGIBLE", sStatus)
                        sc.Parameters.AddWithValue("@DEDUCTIBLE", dDeductible)
                        sc.Parameters.AddWithValue("@DEDUCTIBLE_LEFT", dDeductibleLeft)
                        sc.Parameters.AddWithValue("@COPAY", dCopay)
                        sc.Parameters.AddWithValue("@COINSURANCE", dCoinsurance)
                        sc.Parameters.AddWithValue("@HMO", sHMO)
                        sc.Parameters.AddWithValue("@PLAN_NAME", sPlanName)
                        sc.Parameters.AddWithValue("@EFFECTIVE_DATE", sEffectiveDate)
                        sc.Parameters.AddWithValue("@EXPIRATION_DATE", sExpirationDate)
                        sc.Parameters.AddWithValue("@PCP_LAST", sPCPLast)
                        sc.Parameters.AddWithValue("@PCP_FIRST", sPCPFirst)
                        sc.Parameters.AddWithValue("@PCP_NPI", sPCPNPI)
                        sc.Parameters.AddWithValue("@PCP_ADDRESS1", sPCPAddress1)
                        sc.Parameters.AddWithValue("@PCP_ADDRESS2", sPCPAddress2)
                        sc.Parameters.AddWithValue("@PCP_CITY", sPCPCity)
                        sc.Parameters.AddWithValue("@PCP_STATE", sPCPState)
                        sc.Parameters.AddWithValue("@PCP_ZIP", sPCPZip)
                        sc.Parameters.AddWithValue("@PCP_PHONE", sPCPPhone)
                        sc.Parameters.AddWithValue("@PCP_FAX", sPCPFax)
                        ' Both files come from the form's text boxes rather than from s271, which
                        ' by this point has had its line breaks removed.
                        sc.Parameters.AddWithValue("@FILE_270", txt270.Text)
                        sc.Parameters.AddWithValue("@FILE_271", txt271.Text)
                        ' These are the network codes of the rows chosen above, blank where no row
                        ' qualified.
                        sc.Parameters.AddWithValue("@DEDUCTIBLE_NW", sDeductibleNet)
                        sc.Parameters.AddWithValue("@DEDUCTIBLE_LEFT_NW", sDeductibleLeftNet)
                        sc.Parameters.AddWithValue("@COPAY_NW", sCopayNet)
                        sc.Parameters.AddWithValue("@COINSURANCE_NW", sCoinsuranceNet)

                        sc.Parameters.AddWithValue("@UID", iEligibilityUID)

                        Try
                            sc.ExecuteNonQuery()
                        Catch ex As Exception
                            MsgBox(ex.Message)
                        End Try


                    End Using
                    ' Only the "EP" source updates plan tables. "NP", "NI" and any other value
                    ' leave INSURANCE_PLANS and PATIENT_CASE untouched.
                    Select Case sEliSource
                        Case Is = "EP"
                            ' The insurer id is read from the Tag of txtExistingPatientPayerName
                            ' and must be numeric. IF NOT EXISTS keeps a single plan row per
                            ' insurer and name, and a new row gets an empty PARTICIPATING value.
                            If IsNumeric(txtExistingPatientPayerName.Tag) And sPlanName <> "" Then
                                s = "IF NOT EXISTS (SELECT 1 FROM INSURANCE_PLANS WHERE INSURANCE_UID = @INSURANCE_UID And Name = @NAME) INSERT INTO [INSURANCE_PLANS] ([INSURANCE_UID],[NAME],[PARTICIPATING]) VALUES (@INSURANCE_UID,@NAME,'')"
                                Using sc As New SqlCommand(s, cnLocal)
                                    sc.Parameters.AddWithValue("@INSURANCE_UID", txtExistingPatientPayerName.Tag)
                                    sc.Parameters.AddWithValue("@NAME", sPlanName)
                                    Try
                                        sc.ExecuteNonQuery()
                                    Catch ex As Exception
                                        MsgBox(ex.Message)
                                    End Try
                                End Using
                            End If
                            ' The case's primary plan is set to the parsed plan name. This runs
                            ' again at every qualifying SE, so the last transaction set's plan
                            ' name remains.
                            If IsNumeric(iCaseUID) And sPlanName <> "" Then
                                s = "UPDATE PATIENT_CASE SET PRIPLAN=@PLAN WHERE UID=@UID"
                                Using sc As New SqlCommand(s, cnLocal)
                                    sc.Parameters.AddWithValue("@PLAN", sPlanName)
                                    sc.Parameters.AddWithValue("@UID", iCaseUID)
                                    Try
                                        sc.ExecuteNonQuery()
                                    Catch ex As Exception
                                        MsgBox(ex.Message)
                                    End Try
                                End Using
                            End If
                        Case Is = "NP"

                        Case Is = "NI"

                    End Select
                End If
            End If
        Next
        ' The same header id used for every insert and update above is handed back to the caller.
        Return iEligibilityUID
    End Function
End Class
