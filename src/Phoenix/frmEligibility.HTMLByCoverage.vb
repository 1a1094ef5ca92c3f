' Builds a complete HTML eligibility and benefits report for the form's current eligibility record
' (iEligibilityUID), reading from the form's cnLocal connection. It loads the single header row
' from ELIGIBILITY and the detail rows from ELIGIBILITY_DETAILS, then joins a string in this
' order: an embedded screen and print stylesheet, payer/submitter/trace blocks, subscriber and
' key-cost blocks, an optional dependant block, any reject reason, and one table per benefit name.
' Subscriber name parts and member ID are checked against the patient and dependant fields, and
' mismatches are shown in red with an asterisk. Field values are written through HtmlText or, when
' numeric, FormatCurrency. An empty string means there was no record to show.
Imports System.Data.SqlClient
Imports System.Net

Partial Public Class frmEligibility
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns the finished HTML document as one string, or an empty string when there is no record
    ''' to show. The report content comes from the database rows keyed by iEligibilityUID, so that
    ''' field must be set before calling.
    ''' </summary>
    Private Function Convert271ToHTMLByCoverage(ByVal s271 As String) As String

        s271 = s271.Replace(vbCr, "")
        s271 = s271.Replace(vbLf, "")

        Dim sError As String = "<span class=""red"">"
        Dim sEnd As String = "</span>"
        Dim strHTML As String
        Dim bInvalid As Boolean = False
        Dim i As Integer
        Dim s As String = ""
        Dim bBen As String = ""

        ' ISNULL turns null text columns into '' so the later ToString <> "" checks can hide empty
        ' lines. The ORDER BY on BENEFIT_NAME keeps rows with the same benefit name next to each
        ' other, which the grouping loop near the end needs: unsorted rows would split one benefit
        ' into several tables.
        Dim sBenefits As String = "SELECT [BENEFIT_NAME],[SERVICE_TYPE_NAME],[IN_NETWORK],ISNULL([COVERAGE_NAME], '') as COVERAGE_NAME,[AMOUNT],ISNULL([TIME_NAME], '') as TIME_NAME,[PERCENTAGE] "
        sBenefits += ",ISNULL([QUANTITY_NAME], '') AS QUANTITY_NAME,[QUANTITY],ISNULL([INSURANCE_TYPE_NAME], '') as [INSURANCE_TYPE_NAME],[PLAN_NAME],[AUTH_REQUIRED]"
        sBenefits += ",[NOTES] FROM [ELIGIBILITY_DETAILS] WHERE HEADER_UID = @UID ORDER BY BENEFIT_NAME, SERVICE_TYPE_NAME "

        ' A negative UID skips both queries and returns no report.
        If iEligibilityUID < 0 Then Return ""

        Dim dtH As New DataTable
        ' The header query is keyed on the same UID; at most one row is expected, and only Rows(0)
        ' is ever read.
        Using cmdH As New SqlCommand("SELECT * FROM ELIGIBILITY WHERE UID=@UID", cnLocal)
            cmdH.Parameters.AddWithValue("@UID", iEligibilityUID)
            Try
                Using dr As SqlDataReader = cmdH.ExecuteReader
                    dtH.Load(dr)
                End Using
            Catch ex As Exception
                ' A load failure is only shown to the user. The table stays empty, and the
                ' row-count check below then returns "".
                MsgBox(ex.Message)
            End Try
        End Using

        Dim dtB As New DataTable
        ' The details query reuses the UID as HEADER_UID. If it fails, the report is still
        ' produced without the benefit tables.
        Using cmdD As New SqlCommand(sBenefits, cnLocal)
            cmdD.Parameters.AddWithValue("@UID", iEligibilityUID)
            Try
                Using dr As SqlDataReader = cmdD.ExecuteReader
                    dtB.Load(dr)
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Using

        ' The header row is required because every section reads dtH.Rows(0). Missing benefit rows
        ' only remove the details section.
        If dtH.Rows.Count = 0 Then Return ""

        ' The document header and a fixed stylesheet are written first. The class names defined
        ' here (width*, borderTop, bAll, expect, bNo/bYes, p5, nw and so on) are the ones used by
        ' the markup built further down.
        strHTML = "<!DOCTYPE html>" & vbCrLf
        strHTML &= "<html><head><meta http-equiv=""Content-Type"" content=""text/html; charset=UTF-8""><meta http-equiv=""X-UA-Compatible"" content=""IE=EDGE"">" & vbCrLf
        strHTML &= "<title>Eligibility and Benefit Information</title><style type=""text/css"">" & vbCrLf
        strHTML &= "html,body { margin:0; padding:0; font-size:16px; text-align:left; }" & vbCrLf
        strHTML &= "body { padding: 0px 10px 20px 10px; }" & vbCrLf
        strHTML &= "a { color:#00008B; text-decoration:none; } a:hover {color:#0000FF; text-decoration:underline; }" & vbCrLf
        strHTML &= "table { border-collapse: collapse; text-align:left; padding:0; margin:0; }" & vbCrLf
        strHTML &= "html,body,table,input,textarea,.s11 { font-family:Verdana, Arial, sans-serif; font-size:12px; font-weight:normal; }" & vbCrLf
        strHTML &= "h1,h2,h3 { text-align:center; }" & vbCrLf
        strHTML &= "h1 { font-size: 18px; margin-bottom:0; padding-bottom:0; }" & vbCrLf
        strHTML &= "h2 { font-size: 14px; margin-top:0; padding-top:0; }" & vbCrLf
        strHTML &= "h3,caption { font-size: 14px; margin:0; padding:0; text-align:left; }" & vbCrLf
        strHTML &= ".size14 { font-size:14px; }" & vbCrLf
        strHTML &= ".size16 { font-size:16px; }" & vbCrLf
        strHTML &= "caption { color:blue; font-weight:bold; }" & vbCrLf
        strHTML &= ".smaller { font-size: 13px; }" & vbCrLf
        strHTML &= ".width30 { width:30%; box-sizing:border-box; }" & vbCrLf
        strHTML &= ".width33 { width:33%; box-sizing:border-box; }" & vbCrLf
        strHTML &= ".width35 { width:35%; box-sizing:border-box; }" & vbCrLf
        strHTML &= ".width40 { width:40%; box-sizing:border-box; }" & vbCrLf
        strHTML &= ".width50 { width:50%; box-sizing:border-box; }" & vbCrLf
        strHTML &= ".width60 { width:60%; box-sizing:border-box; }" & vbCrLf
        strHTML &= ".width70 { width:70%; box-sizing:border-box; }" & vbCrLf
        strHTML &= ".width100 { width:100%; box-sizing:border-box; }" & vbCrLf
        strHTML &= ".borderTop { border-top:1px solid #999; }" & vbCrLf
        strHTML &= ".borderTop2 { border-top:2px solid #999; }" & vbCrLf
        strHTML &= ".border { border:2px ridge #EEE; }" & vbCrLf
        strHTML &= "td { padding:10px 0px 10px 10px; vertical-align:top; }" & vbCrLf
        strHTML &= "tr td:first-child { padding-left:0px; }" & vbCrLf
        strHTML &= "div.border { margin:0px; padding:2px; }" & vbCrLf
        strHTML &= "table.border td { padding:2px; }" & vbCrLf
        strHTML &= "textarea { border:1px solid #999; }" & vbCrLf
        strHTML &= "table.borderAll td { box-sizing:border-box; border:1px solid #CCC; padding:2px; }" & vbCrLf
        strHTML &= "table.borderAll tr:hover td {background-color:#EEE;}" & vbCrLf
        strHTML &= ".b { font-weight:bold; } .i {font-style: italic; }" & vbCrLf
        strHTML &= ".red { color:red; } .blue { color:#0C04B0; } .lblue { color:#A2BEF9; } .dgreen { color:#104a22; } .green {color:#1D9441; } .dblue { color:#1A58F4; }" & vbCrLf
        strHTML &= ".center { text-align:center; } .left {text-align:left;} .right {text-align:right;}" & vbCrLf
        strHTML &= "ul { margin:0; padding:0; padding-left:1em; list-style-type:none; }" & vbCrLf
        strHTML &= "ul.f { padding-left:0em; }" & vbCrLf
        strHTML &= ".nowrap {white-space:nowrap;}" & vbCrLf
        strHTML &= ".m10 { margin:10px 0px; }" & vbCrLf
        strHTML &= ".expect { min-width:50%; }" & vbCrLf
        strHTML &= "table.bAll td, table.bAll th { border: 1px solid #999; }" & vbCrLf
        strHTML &= ".bggrey { background-color:#EBEBE4; }" & vbCrLf
        strHTML &= ".bgyellow { background-color: #FFFFDD; }" & vbCrLf
        ' Gives hover highlighting to the benefit tables, which carry the "hover" class.
        strHTML &= "table.hover tr:not(.noBorder):hover td, table tr.first td.hover { background-color:#EEE; }" & vbCrLf
        strHTML &= "table tr.click:hover { cursor:pointer; }" & vbCrLf
        strHTML &= "table tr.click td.nc:hover { cursor:default; }" & vbCrLf
        strHTML &= "ul.bYes { list-style-type:none; padding-left:1.1em; }" & vbCrLf
        strHTML &= "ul.bYes > li:before { content:'-'; position: absolute; margin-left:-1em; }" & vbCrLf
        strHTML &= "ul.bNo { list-style-type:none; padding-left:1.1em; }" & vbCrLf
        strHTML &= "ul.bNo > li.bYes:before { content:'-'; position: absolute; margin-left:-1em; }" & vbCrLf
        strHTML &= ".pt5 { padding-top:5px; }" & vbCrLf
        strHTML &= ".pt10 { padding-top:10px; }" & vbCrLf
        strHTML &= ".pt30 { padding-top:30px; }" & vbCrLf
        strHTML &= ".p5, tr td.p5:first-child { padding:5px; }" & vbCrLf
        strHTML &= ".p0 { padding:0px; margin:0; }" & vbCrLf
        strHTML &= ".p2p1 { padding: 2px 1px; }" & vbCrLf
        strHTML &= "th.radio { width:1.5em; }" & vbCrLf
        strHTML &= ".p0 select {border:none;}" & vbCrLf
        strHTML &= ".p0r5 { padding:0 5px 0 0; }" & vbCrLf
        strHTML &= ".p0l5 { padding:0 0 0 5px; }" & vbCrLf
        strHTML &= ".msg { padding:0 0 0 8px; }" & vbCrLf
        strHTML &= ".p0r20 { padding:0 20px 0 0; }" & vbCrLf
        strHTML &= "label { padding:0 5px 0 0; }" & vbCrLf
        strHTML &= ".nw { white-space:nowrap; }" & vbCrLf
        ' Sizes the benefit tables (class "expect"): 98% wide, kept between 1000 and 1500 pixels
        ' on screen.
        strHTML &= "table.expect { width:98%; min-width:1000px; max-width:1500px; }" & vbCrLf
        strHTML &= "th.wLevel { width:70px; box-sizing:border-box; }" & vbCrLf
        strHTML &= "th.wType { width:120px; box-sizing:border-box; }" & vbCrLf
        strHTML &= "th.wNet { width:100px; box-sizing:border-box; }" & vbCrLf
        strHTML &= "th.wServices { width:220px; box-sizing:border-box; }" & vbCrLf
        strHTML &= "th.wAmount { width:180px; box-sizing:border-box; }" & vbCrLf
        strHTML &= ".hidden {display:none;}" & vbCrLf
        strHTML &= "</style>" & vbCrLf

        ' This second style block applies only when printing. It shrinks fonts, keeps table rows
        ' from breaking across pages, hides .np elements, removes the 1000px minimum from benefit
        ' tables and lets headed columns size themselves.
        strHTML &= "<style type=""text/css"" media=""print"">" & vbCrLf
        strHTML &= "body { padding:0; }" & vbCrLf
        strHTML &= "html,body,table,input { font-size:10px; }" & vbCrLf
        strHTML &= "tr, td { page-break-inside: avoid; }" & vbCrLf
        strHTML &= "h1 { font-size:16px; }" & vbCrLf
        strHTML &= "h2,h3,.size14 { font-size:12px; }" & vbCrLf
        strHTML &= ".size16 { font-size:14px; }" & vbCrLf
        strHTML &= ".smaller { font-size:12px; }" & vbCrLf
        strHTML &= ".np { display:none !important; }" & vbCrLf
        strHTML &= ".nw { white-space:normal; }" & vbCrLf
        strHTML &= "table.expect { width:100%; min-width:0; }" & vbCrLf
        strHTML &= "th.wLevel,th.wType,th.wNet,th.wServices { width:auto; }        " & vbCrLf
        strHTML &= "</style></head><body><h1>Eligibility and Benefit Information</h1>" & vbCrLf

        'Payer / Submitter / Trace numbers
        strHTML &= "<h2>" & HtmlText(dtH.Rows(0).Item("SUBSCRIBER_FIRST")) & " " & HtmlText(dtH.Rows(0).Item("Subscriber_LAST")) & " </h2><table class=""width100 borderTop""><tbody><tr><td class=""width35""><h3 class=""blue"">PAYER</h3>" & vbCrLf
        ' The payer name, ID and optional website are shown as plain text; the URL is not turned
        ' into a link.
        strHTML &= HtmlText(dtH.Rows(0).Item("PAYER")) & "<br>" & vbCrLf
        strHTML &= "Payer ID:  " & HtmlText(dtH.Rows(0).Item("PAYER_ID")) & "<br>" & vbCrLf
        If dtH.Rows(0).Item("PAYER_URL").ToString <> "" Then strHTML &= "Website: " & HtmlText(dtH.Rows(0).Item("PAYER_URL")) & "<br>" & vbCrLf

        strHTML &= "</td><td class=""width35""><h3 class=""blue"">SUBMITTER</h3>Submitter Type: " & vbCrLf

        ' A PROVIDER_TYPE of 1 is shown as an individual provider as "last, first". Any other
        ' value is shown as a practice using only PROVIDER_LAST.
        If dtH.Rows(0).Item("PROVIDER_TYPE") = 1 Then
            strHTML &= "Provider<br>" & vbCrLf
            strHTML &= HtmlText(dtH.Rows(0).Item("PROVIDER_LAST")) & ", " & HtmlText(dtH.Rows(0).Item("PROVIDER_FIRST")) & "<br>" & vbCrLf
        Else
            strHTML &= "Practice<br>" & vbCrLf
            strHTML &= HtmlText(dtH.Rows(0).Item("PROVIDER_LAST")) & "<br>" & vbCrLf
        End If
        ' The trace number cell always shows TRN1. TRN2 and TRN3 appear only when they are not
        ' empty.
        strHTML &= "NPI:  " & HtmlText(dtH.Rows(0).Item("PROVIDER_NPI")) & " <br>" & vbCrLf
        strHTML &= "</td><td class=""width30""><h3 class=""blue"">TRACE NUMBERS</h3>Trace #1: " & HtmlText(dtH.Rows(0).Item("TRN1")) & "<br>" & vbCrLf
        If dtH.Rows(0).Item("TRN2").ToString <> "" Then strHTML &= "Trace #2: " & HtmlText(dtH.Rows(0).Item("TRN2")) & "<br>" & vbCrLf
        If dtH.Rows(0).Item("TRN3").ToString <> "" Then strHTML &= "Trace #3: " & HtmlText(dtH.Rows(0).Item("TRN3")) & "<br>" & vbCrLf
        strHTML &= "</td></tr>" & vbCrLf
        strHTML &= "</tbody></table>" & vbCrLf

        strHTML &= "<table class=""width100 borderTop"">" & vbCrLf
        strHTML &= "<tbody><tr><td class=""width35""><h3 class=""blue"">SUBSCRIBER</h3>" & vbCrLf
        strHTML &= "Name: "

        ' The name check branches on whether a subscriber middle name exists. Without one, the
        ' middle part is neither printed nor compared. Inside each branch, whether a dependant
        ' exists decides which fields a name part must match.
        If dtH.Rows(0).Item("SUBSCRIBER_MIDDLE").ToString <> "" Then
            ' No dependant: each subscriber name part is compared, trimmed, with the matching
            ' patient part. A mismatch prints that part in bold red with an asterisk and sets
            ' bInvalid for the warning added under the address.
            If Convert.ToString(dtH.Rows(0).Item("DEPENDANT_LAST")).Trim = "" Then
                If dtH.Rows(0).Item("SUBSCRIBER_FIRST").ToString.Trim <> dtH.Rows(0).Item("PATIENT_FIRST").ToString.Trim Then
                    strHTML &= "<b class=""red"">"
                    strHTML &= HtmlText(dtH.Rows(0).Item("SUBSCRIBER_FIRST")) & "* "
                    strHTML &= "</b>"
                    bInvalid = True
                Else
                    strHTML &= HtmlText(dtH.Rows(0).Item("SUBSCRIBER_FIRST")) & " "
                End If
                If dtH.Rows(0).Item("SUBSCRIBER_MIDDLE").ToString.Trim <> dtH.Rows(0).Item("PATIENT_MIDDLE").ToString.Trim Then
                    strHTML &= "<b class=""red"">"
                    strHTML &= HtmlText(dtH.Rows(0).Item("SUBSCRIBER_MIDDLE")) & "* "
                    strHTML &= "</b>"
                    bInvalid = True
                Else
                    strHTML &= HtmlText(dtH.Rows(0).Item("SUBSCRIBER_MIDDLE")) & " "
                End If
                If dtH.Rows(0).Item("SUBSCRIBER_LAST").ToString.Trim <> dtH.Rows(0).Item("PATIENT_LAST").ToString.Trim Then
                    strHTML &= "<b class=""red"">"
                    strHTML &= HtmlText(dtH.Rows(0).Item("SUBSCRIBER_LAST")) & "* "
                    strHTML &= "</b>"
                    bInvalid = True
                Else
                    strHTML &= HtmlText(dtH.Rows(0).Item("SUBSCRIBER_LAST")) & " "
                End If
            Else
                ' With a dependant, a part is flagged only when it differs from both the patient
                ' part and the dependant part. Example: subscriber first "ANN", patient first
                ' "BOB", dependant first "BOB" gives no flag, because the patient matches the
                ' dependant. The non-short-circuit And is harmless here because both sides are
                ' plain string comparisons.
                If dtH.Rows(0).Item("SUBSCRIBER_FIRST").ToString.Trim <> dtH.Rows(0).Item("PATIENT_FIRST").ToString.Trim And dtH.Rows(0).Item("DEPENDANT_FIRST").ToString.Trim <> dtH.Rows(0).Item("PATIENT_FIRST").ToString.Trim Then
                    strHTML &= "<b class=""red"">"
                    strHTML &= HtmlText(dtH.Rows(0).Item("SUBSCRIBER_FIRST")) & "* "
                    strHTML &= "</b>"
                    bInvalid = True
                Else
                    strHTML &= HtmlText(dtH.Rows(0).Item("SUBSCRIBER_FIRST")) & " "
                End If
                If dtH.Rows(0).Item("SUBSCRIBER_MIDDLE").ToString.Trim <> dtH.Rows(0).Item("PATIENT_MIDDLE").ToString.Trim And dtH.Rows(0).Item("DEPENDANT_MIDDLE").ToString.Trim <> dtH.Rows(0).Item("PATIENT_MIDDLE").ToString.Trim Then
                    strHTML &= "<b class=""red"">"
                    strHTML &= HtmlText(dtH.Rows(0).Item("SUBSCRIBER_MIDDLE")) & "* "
                    strHTML &= "</b>"
                    bInvalid = True
                Else
                    strHTML &= HtmlText(dtH.Rows(0).Item("SUBSCRIBER_MIDDLE")) & " "
                End If
                If dtH.Rows(0).Item("SUBSCRIBER_LAST").ToString.Trim <> dtH.Rows(0).Item("PATIENT_LAST").ToString.Trim And dtH.Rows(0).Item("DEPENDANT_LAST").ToString.Trim <> dtH.Rows(0).Item("PATIENT_LAST").ToString.Trim Then
                    strHTML &= "<b class=""red"">"
                    ' The last name has no trailing space in the dependant branches; the <br>
                    ' after the block ends the line.
                    strHTML &= HtmlText(dtH.Rows(0).Item("SUBSCRIBER_LAST")) & "*"
                    strHTML &= "</b>"
                    bInvalid = True
                Else
                    strHTML &= HtmlText(dtH.Rows(0).Item("SUBSCRIBER_LAST"))
                End If
            End If
            strHTML &= "<br>" & vbCrLf
        Else
            ' Same checks as the middle-name branch above, but only first and last names are
            ' compared.
            If Convert.ToString(dtH.Rows(0).Item("DEPENDANT_LAST")).Trim = "" Then
                If dtH.Rows(0).Item("SUBSCRIBER_FIRST").ToString.Trim <> dtH.Rows(0).Item("PATIENT_FIRST").ToString.Trim Then
                    strHTML &= "<b class=""red"">"
                    strHTML &= HtmlText(dtH.Rows(0).Item("SUBSCRIBER_FIRST")) & "* "
                    strHTML &= "</b>"
                    bInvalid = True
                Else
                    strHTML &= HtmlText(dtH.Rows(0).Item("SUBSCRIBER_FIRST")) & " "
                End If
                If dtH.Rows(0).Item("SUBSCRIBER_LAST").ToString.Trim <> dtH.Rows(0).Item("PATIENT_LAST").ToString.Trim Then
                    strHTML &= "<b class=""red"">"
                    strHTML &= HtmlText(dtH.Rows(0).Item("SUBSCRIBER_LAST")) & "* "
                    strHTML &= "</b>"
                    bInvalid = True
                Else
                    strHTML &= HtmlText(dtH.Rows(0).Item("SUBSCRIBER_LAST")) & " "
                End If
            Else
                If dtH.Rows(0).Item("SUBSCRIBER_FIRST").ToString.Trim <> dtH.Rows(0).Item("PATIENT_FIRST").ToString.Trim And dtH.Rows(0).Item("DEPENDANT_FIRST").ToString.Trim <> dtH.Rows(0).Item("PATIENT_FIRST").ToString.Trim Then
                    strHTML &= "<b class=""red"">"
                    strHTML &= HtmlText(dtH.Rows(0).Item("SUBSCRIBER_FIRST")) & "* "
                    strHTML &= "</b>"
                    bInvalid = True
                Else
                    strHTML &= HtmlText(dtH.Rows(0).Item("SUBSCRIBER_FIRST")) & " "
                End If
                If dtH.Rows(0).Item("SUBSCRIBER_LAST").ToString.Trim <> dtH.Rows(0).Item("PATIENT_LAST").ToString.Trim And dtH.Rows(0).Item("DEPENDANT_LAST").ToString.Trim <> dtH.Rows(0).Item("PATIENT_LAST").ToString.Trim Then
                    strHTML &= "<b class=""red"">"
                    strHTML &= HtmlText(dtH.Rows(0).Item("SUBSCRIBER_LAST")) & "*"
                    strHTML &= "</b>"
                    bInvalid = True
                Else
                    strHTML &= HtmlText(dtH.Rows(0).Item("SUBSCRIBER_LAST"))
                End If
            End If
            strHTML &= "<br>" & vbCrLf
        End If


        ' The member ID is checked on its own, in every branch, against PATIENT_ID. A mismatch
        ' also sets bInvalid.
        If dtH.Rows(0).Item("SUBSCRIBER_ID").ToString.Trim <> dtH.Rows(0).Item("PATIENT_ID").ToString.Trim Then
            strHTML &= "Member ID: <b class=""red"">" & HtmlText(dtH.Rows(0).Item("SUBSCRIBER_ID")) & "* </b><br>" & vbCrLf
            bInvalid = True
        Else
            strHTML &= "Member ID: " & HtmlText(dtH.Rows(0).Item("SUBSCRIBER_ID")) & "<br>" & vbCrLf
        End If
        If dtH.Rows(0).Item("GROUP_ID").ToString <> "" Then strHTML &= "Group Number: " & HtmlText(dtH.Rows(0).Item("GROUP_ID")) & "<br>" & vbCrLf
        ' The effective range is shown only when EFFECTIVE_DATE has a value, and it is joined to
        ' EXPIRATION_DATE with " - ".
        If dtH.Rows(0).Item("EFFECTIVE_DATE").ToString <> "" Then strHTML &= "Effective: " & HtmlText(dtH.Rows(0).Item("EFFECTIVE_DATE")) & " - " & HtmlText(dtH.Rows(0).Item("EXPIRATION_DATE")) & "<br>" & vbCrLf
        strHTML &= "<td class=""width35"">" & vbCrLf
        strHTML &= "<h3 class=""blue"">SUBSCRIBER ADDRESS</h3>" & vbCrLf
        strHTML &= HtmlText(dtH.Rows(0).Item("SUBSCRIBER_ADDRESS1")) & " <br>" & vbCrLf
        If dtH.Rows(0).Item("SUBSCRIBER_ADDRESS2").ToString <> "" Then strHTML &= HtmlText(dtH.Rows(0).Item("SUBSCRIBER_ADDRESS2")) & " <br>" & vbCrLf
        If dtH.Rows(0).Item("SUBSCRIBER_CITY").ToString <> "" Then strHTML &= HtmlText(dtH.Rows(0).Item("SUBSCRIBER_CITY")) & ", " & HtmlText(dtH.Rows(0).Item("SUBSCRIBER_STATE")) & " " & HtmlText(dtH.Rows(0).Item("SUBSCRIBER_ZIP")) & " <br>" & vbCrLf
        ' The birthdate line has no <br> of its own, so the gender (when present) follows it on
        ' the same line.
        If dtH.Rows(0).Item("SUBSCRIBER_DOB").ToString <> "" Then strHTML &= "Birthdate: " & HtmlText(dtH.Rows(0).Item("SUBSCRIBER_DOB")) & vbCrLf
        If dtH.Rows(0).Item("SUBSCRIBER_GENDER").ToString <> "" Then strHTML &= "  Gender: " & HtmlText(dtH.Rows(0).Item("SUBSCRIBER_GENDER")) & "<br>" & vbCrLf
        ' The conflict warning goes at the bottom of the address cell, after every name and ID
        ' comparison has had a chance to set bInvalid.
        If bInvalid = True Then strHTML &= "<b class=""red"">* Conflicting SUBSCRIBER Info</b><br>" & vbCrLf
        strHTML &= "</td>" & vbCrLf
        strHTML &= "<td class=""width30"">" & vbCrLf
        strHTML &= "<h3 class=""blue"">KEY INFORMATION</h3>" & vbCrLf
        ' Numeric values are shown as currency with two decimals in the current culture, so 25
        ' becomes "$25.00" under en-US. Non-numeric text is shown as-is. The _NW flag adds "(In
        ' Network)" for "Y", "(Out of Network)" for "N", and nothing for any other value. The same
        ' pattern repeats for the deductible and the remaining deductible.
        If IsNumeric(dtH.Rows(0).Item("COPAY")) Then
            strHTML &= "<b>Co-Pay:</b> " & FormatCurrency(dtH.Rows(0).Item("COPAY"), 2)
            If dtH.Rows(0).Item("COPAY_NW").ToString.Trim = "N" Then
                strHTML &= "(Out of Network)"
            ElseIf dtH.Rows(0).Item("COPAY_NW").ToString.Trim = "Y" Then
                strHTML &= "(In Network)"
            End If
            strHTML &= "<br>" & vbCrLf
        Else
            strHTML &= "<b>Co-Pay:</b> " & HtmlText(dtH.Rows(0).Item("COPAY"))
            If dtH.Rows(0).Item("COPAY_NW").ToString.Trim = "N" Then
                strHTML &= "(Out of Network)"
            ElseIf dtH.Rows(0).Item("COPAY_NW").ToString.Trim = "Y" Then
                strHTML &= "(In Network)"
            End If
            strHTML &= "<br>" & vbCrLf
        End If
        ' Deductible, using the same numeric/text and network-flag rules as the co-pay above.
        If IsNumeric(dtH.Rows(0).Item("DEDUCTIBLE")) Then
            strHTML &= "<b>Deductible:</b> " & FormatCurrency(dtH.Rows(0).Item("DEDUCTIBLE"), 2)
            If dtH.Rows(0).Item("DEDUCTIBLE_NW").ToString.Trim = "N" Then
                strHTML &= "(Out of Network)"
            ElseIf dtH.Rows(0).Item("DEDUCTIBLE_NW").ToString.Trim = "Y" Then
                strHTML &= "(In Network)"
            End If
            strHTML &= "<br>" & vbCrLf
        Else
            strHTML &= "<b>Deductible:</b> " & HtmlText(dtH.Rows(0).Item("DEDUCTIBLE"))
            If dtH.Rows(0).Item("DEDUCTIBLE_NW").ToString.Trim = "N" Then
                strHTML &= "(Out of Network)"
            ElseIf dtH.Rows(0).Item("DEDUCTIBLE_NW").ToString.Trim = "Y" Then
                strHTML &= "(In Network)"
            End If
            strHTML &= "<br>" & vbCrLf
        End If
        ' Remaining deductible, read from DEDUCTIBLE_LEFT and its own DEDUCTIBLE_LEFT_NW flag.
        If IsNumeric(dtH.Rows(0).Item("DEDUCTIBLE_LEFT")) Then
            strHTML &= "<b>Deductible Remaining:</b> " & FormatCurrency(dtH.Rows(0).Item("DEDUCTIBLE_LEFT"), 2)
            If dtH.Rows(0).Item("DEDUCTIBLE_LEFT_NW").ToString.Trim = "N" Then
                strHTML &= "(Out of Network)"
            ElseIf dtH.Rows(0).Item("DEDUCTIBLE_LEFT_NW").ToString.Trim = "Y" Then
                strHTML &= "(In Network)"
            End If
            strHTML &= "<br>" & vbCrLf
        Else
            strHTML &= "<b>Deductible Remaining:</b> " & HtmlText(dtH.Rows(0).Item("DEDUCTIBLE_LEFT"))
            If dtH.Rows(0).Item("DEDUCTIBLE_LEFT_NW").ToString.Trim = "N" Then
                strHTML &= "(Out of Network)"
            ElseIf dtH.Rows(0).Item("DEDUCTIBLE_LEFT_NW").ToString.Trim = "Y" Then
                strHTML &= "(In Network)"
            End If
            strHTML &= "<br>" & vbCrLf
        End If
        ' HMO and the optional plan name share one line. The else branch supplies the line break
        ' when there is no plan.
        strHTML &= "<b>HMO:</b> " & HtmlText(dtH.Rows(0).Item("HMO")) & " " & vbCrLf
        If dtH.Rows(0).Item("PLAN_NAME").ToString <> "" Then
            strHTML &= "<b>PLAN:</b> " & HtmlText(dtH.Rows(0).Item("PLAN_NAME")) & "<br>" & vbCrLf
        Else
            strHTML &= "<br>"
        End If
        strHTML &= "</td>" & vbCrLf

        strHTML &= "</tr>" & vbCrLf
        strHTML &= "</tbody></table>" & vbCrLf

        'DEPENDANT
        If dtH.Rows(0).Item("DEPENDANT_LAST").ToString.Trim <> "" Then
            strHTML &= "<table class=""width100 borderTop"">" & vbCrLf
            strHTML &= "<tbody><tr><td class=""width35""><h3 class=""blue"">DEPENDANT</h3>" & vbCrLf
            If dtH.Rows(0).Item("DEPENDANT_MIDDLE").ToString <> "" Then
                strHTML &= "Name: " & HtmlText(dtH.Rows(0).Item("DEPENDANT_FIRST")) & " " & HtmlText(dtH.Rows(0).Item("DEPENDANT_MIDDLE")) & " " & HtmlText(dtH.Rows(0).Item("DEPENDANT_LAST")) & "<br>" & vbCrLf
            Else
                strHTML &= "Name: " & HtmlText(dtH.Rows(0).Item("DEPENDANT_FIRST")) & " " & HtmlText(dtH.Rows(0).Item("DEPENDANT_LAST")) & "<br>" & vbCrLf
            End If
            strHTML &= "Plan: " & HtmlText(dtH.Rows(0).Item("DEPENDANT_PLAN")) & "<br>" & vbCrLf
            If dtH.Rows(0).Item("DEPENDANT_RELATIONSHIP").ToString.Trim <> "" Then
                ' Relationship codes are turned into labels. Any code not listed here prints no
                ' relationship line at all.
                Select Case dtH.Rows(0).Item("DEPENDANT_RELATIONSHIP").ToString.Trim
                    Case "01" : strHTML &= "Dependant Relationship: Spouse <br>" & vbCrLf
                    Case "19" : strHTML &= "Dependant Relationship: Child <br>" & vbCrLf
                    Case "20" : strHTML &= "Dependant Relationship: Employee <br>" & vbCrLf
                    Case "21" : strHTML &= "Dependant Relationship: Unknown <br>" & vbCrLf
                    Case "39" : strHTML &= "Dependant Relationship: Organ Donor <br>" & vbCrLf
                    Case "40" : strHTML &= "Dependant Relationship: Cadaver Donor <br>" & vbCrLf
                    Case "53" : strHTML &= "Dependant Relationship: Life Partner <br>" & vbCrLf
                    Case "G8" : strHTML &= "Dependant Relationship: Other Relationship <br>" & vbCrLf
                End Select
            End If
            strHTML &= "<td class=""width35"">" & vbCrLf
            strHTML &= "<h3 class=""blue"">DEPENDANT ADDRESS</h3>" & vbCrLf
            strHTML &= HtmlText(dtH.Rows(0).Item("DEPENDANT_ADDRESS1")) & " <br>" & vbCrLf
            If dtH.Rows(0).Item("DEPENDANT_ADDRESS2").ToString <> "" Then strHTML &= HtmlText(dtH.Rows(0).Item("DEPENDANT_ADDRESS2")) & " <br>" & vbCrLf
            If dtH.Rows(0).Item("DEPENDANT_CITY").ToString <> "" Then strHTML &= HtmlText(dtH.Rows(0).Item("DEPENDANT_CITY")) & ", " & HtmlText(dtH.Rows(0).Item("DEPENDANT_STATE")) & " " & HtmlText(dtH.Rows(0).Item("DEPENDANT_ZIP")) & " <br>" & vbCrLf
            If dtH.Rows(0).Item("DEPENDANT_DOB").ToString <> "" Then strHTML &= "Birthdate: " & HtmlText(dtH.Rows(0).Item("DEPENDANT_DOB")) & vbCrLf
            If dtH.Rows(0).Item("DEPENDANT_GENDER").ToString <> "" Then strHTML &= "  Gender: " & HtmlText(dtH.Rows(0).Item("DEPENDANT_GENDER")) & "<br>" & vbCrLf
            strHTML &= "</td>" & vbCrLf
            ' The empty third cell keeps this table's column widths (35/35/30) in line with the
            ' subscriber table above.
            strHTML &= "<td class=""width30"">" & vbCrLf
            strHTML &= "</td>" & vbCrLf
            strHTML &= "</tr>" & vbCrLf
            strHTML &= "</tbody></table>" & vbCrLf
        End If

        ' A reject reason gets its own red, bordered table. REJECT_FOLLOWUP is appended after a
        ' colon only when present.
        If dtH.Rows(0).Item("REJECT_REASON").ToString.Trim <> "" Then
            strHTML &= "<table class=""width100 borderTop2""><tbody>" & vbCrLf
            strHTML &= "<tr><td><b class=""red"">" & HtmlText(dtH.Rows(0).Item("REJECT_REASON").ToString.Trim)
            If dtH.Rows(0).Item("REJECT_FOLLOWUP").ToString.Trim <> "" Then strHTML &= ": " & HtmlText(dtH.Rows(0).Item("REJECT_FOLLOWUP"))
            strHTML &= "</b><br></td></tr></tbody></table>"
        End If

        'Benefits
        If dtB.Rows.Count > 0 Then
            strHTML &= "<table class=""width100 borderTop2""><tbody>" & vbCrLf
            strHTML &= "<tr><td colspan=""2""><h3 class=""blue center"">ELIGIBILITY DETAILS</h3></td></tr>" & vbCrLf
        End If

        Dim bSection As String = ""
        Dim iSection As Integer = 0
        ' s holds the benefit name of the group currently open. It starts empty, so the first row
        ' with a non-empty name always opens a table.
        s = ""

        For i = 0 To dtB.Rows.Count - 1
            ' A change of benefit name closes the previous group's table (when one is open) and
            ' starts a new table whose caption is the upper-cased name. This relies on the ORDER
            ' BY in the details query. Example: rows named A, A, B produce two tables, with the
            ' switch happening at the third row.
            If s <> dtB.Rows(i).Item("BENEFIT_NAME").ToString Then
                If s <> "" Then strHTML &= "</tbody></table>"
                s = dtB.Rows(i).Item("BENEFIT_NAME").ToString
                strHTML &= "<div class=""borderTop""><table class=""expect bAll m10 hover""" & "cellspacing=""0""cellpadding=""0"">" & vbCrLf
                strHTML &= "<caption Class=""left blue size14"">" & HtmlText(s.ToUpper) & "</caption>" & vbCrLf
                strHTML &= "<thead>" & vbCrLf
                ' There are five column headings. Every row below writes exactly five cells in the
                ' same order: service type, network, coverage, amount and information.
                strHTML &= "<tr Class=""center bggrey ALL""><th Class=""p5 wServices"">SERVICE TYPE</th>" & vbCrLf
                strHTML &= "<th class=""p5 wNet"">NETWORK</th>" & vbCrLf
                strHTML &= "<th class=""p5 wLevel"">IND/FAM</th>" & vbCrLf
                strHTML &= "<th Class=""p5 wAmount"">AMOUNT</th>" & vbCrLf
                strHTML &= "<th class=""p5"">INFORMATION</th>" & vbCrLf
                strHTML &= "</tr></thead> <tbody>" & vbCrLf
            End If

            ' Every row gets the same fixed class list whatever its data; the service type sits in
            ' a ul of class "f", which has no indent.
            strHTML &= "<tr class=""n_Y i_ALL s_33""><td class=""p5 nw""><ul class=""f""><li>" & HtmlText(dtB.Rows(i).Item("SERVICE_TYPE_NAME")) & "</li></ul></td>" & vbCrLf

            ' The IN_NETWORK code is turned into text. Any other value still writes an empty cell
            ' so the columns stay aligned.
            Select Case dtB.Rows(i).Item("IN_NETWORK").ToString
                Case "Y" : strHTML &= "<td Class=""p5 center nw"">In Network</td>" & vbCrLf
                Case "N" : strHTML &= "<td Class=""p5 center nw"">Out of Network</td>" & vbCrLf
                Case "W" : strHTML &= "<td Class=""p5 center nw"">Not Applicable</td>" & vbCrLf
                Case Else : strHTML &= "<td Class=""p5 center nw""></td>" & vbCrLf
            End Select

            'Coverage
            strHTML &= "<td class=""p5 center nw"">" & HtmlText(dtB.Rows(i).Item("COVERAGE_NAME")) & "</td>" & vbCrLf

            ' The amount is shown only when TIME_NAME has a value. Example: AMOUNT 500 with
            ' TIME_NAME "Calendar Year" gives "$500.00 Per Calendar Year", while a non-numeric
            ' amount is printed as text. When there is no time period the cell is left empty even
            ' if an amount exists.
            If dtB.Rows(i).Item("TIME_NAME").ToString <> "" Then
                strHTML &= "<td class=""p5 right nowrap"">" & If(IsNumeric(dtB.Rows(i).Item("AMOUNT")), FormatCurrency(dtB.Rows(i).Item("AMOUNT"), 2), HtmlText(dtB.Rows(i).Item("AMOUNT"))) & " Per " & HtmlText(dtB.Rows(i).Item("TIME_NAME")) & "</td>" & vbCrLf
            Else
                strHTML &= "<td class=""p5 right nowrap""></td>" & vbCrLf
            End If
            ' bBen collects the information-cell text for this row only, so it is cleared for each
            ' row.
            bBen = ""

            ' The authorization notice has no <br>, so the next item follows it on the same line.
            If dtB.Rows(i).Item("AUTH_REQUIRED").ToString = "Y" Then bBen &= "<b class=""red"">  -  Auth/Certification Required</b>" & vbCrLf
            If dtB.Rows(i).Item("INSURANCE_TYPE_NAME").ToString <> "" Then bBen &= "Ins Type: " & HtmlText(dtB.Rows(i).Item("INSURANCE_TYPE_NAME")) & "<br>" & vbCrLf
            If dtB.Rows(i).Item("PLAN_NAME").ToString <> "" Then bBen &= "Plan: " & HtmlText(dtB.Rows(i).Item("PLAN_NAME")) & "<br>" & vbCrLf
            If dtB.Rows(i).Item("NOTES").ToString <> "" Then bBen &= HtmlText(dtB.Rows(i).Item("NOTES")) & "<br>" & vbCrLf
            ' The trailing "<br>" plus CR/LF is 6 characters. Removing it keeps an empty line from
            ' appearing at the end of the cell. Example: only a plan gives "Plan: X<br>" + vbCrLf,
            ' which becomes "Plan: X".
            If bBen.EndsWith("<br>" & vbCrLf) Then bBen = bBen.Substring(0, bBen.Length - 6)
            ' The information cell uses the ul.bNo / li.bYes markup, which the stylesheet gives a
            ' leading dash.
            strHTML &= "<td class=""p5""><ul class=""bNo""><li class=""bYes"">" & bBen & "</li></ul></td>" & vbCrLf
        Next
        ' After the For loop, i equals the row count, or stays 0 when there are no detail rows. So
        ' the last group's table is closed only if at least one group was opened.
        If i > 0 Then strHTML &= "</tbody></table>" & vbCrLf
        strHTML &= "</body></html>" & vbCrLf

        ' Returns the whole document built above. Nothing is written to the form here; displaying
        ' the HTML is left to the caller.
        Return strHTML

    End Function


End Class
