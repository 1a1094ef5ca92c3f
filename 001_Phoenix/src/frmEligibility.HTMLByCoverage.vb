Imports System.Data.SqlClient
Imports System.Net

Partial Public Class frmEligibility
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds a complete standalone HTML page for the record identified by iEligibilityUID. The
    ''' header comes from ELIGIBILITY and the benefit rows from ELIGIBILITY_DETAILS; the result is
    ''' "" when there is no record.
    ''' </summary>
    Private Function Convert271ToHTMLByCoverage(ByVal s271 As String) As String

        s271 = s271.Replace(vbCr, "")
        s271 = s271.Replace(vbLf, "")

        Dim sError As String = "<span class=""red"">"
        Dim sEnd As String = "</span>"
        Dim oRE As String
        Dim bInvalid As Boolean = False
        Dim i As Integer
        Dim s As String = ""
        Dim bBen As String = ""

        ' ISNULL turns missing coverage, time, quantity and insurance-type names into empty
        ' strings, so the <> "" tests below treat null and blank alike. The sort order drives the
        ' grouping loop further down.
        Dim sBenefits As String = "SELECT [BENEFIT_NAME],[SERVICE_TYPE_NAME],[IN_NETWORK],ISNULL([COVERAGE_NAME], '') as COVERAGE_NAME,[AMOUNT],ISNULL([TIME_NAME], '') as TIME_NAME,[PERCENTAGE] "
        sBenefits += ",ISNULL([QUANTITY_NAME], '') AS QUANTITY_NAME,[QUANTITY],ISNULL([INSURANCE_TYPE_NAME], '') as [INSURANCE_TYPE_NAME],[PLAN_NAME],[AUTH_REQUIRED]"
        sBenefits += ",[NOTES] FROM [ELIGIBILITY_DETAILS] WHERE HEADER_UID = @UID ORDER BY BENEFIT_NAME, SERVICE_TYPE_NAME "

        ' A negative UID returns an empty string before any query runs, the same result as when no
        ' header row exists.
        If iEligibilityUID < 0 Then Return ""

        Dim dtH As New DataTable
        Using cmdH As New SqlCommand("SELECT * FROM ELIGIBILITY WHERE UID=@UID", cnLocal)
            cmdH.Parameters.AddWithValue("@UID", iEligibilityUID)
            ' A failed query only shows its message. dtH then stays empty and the method returns
            ' "" at the row-count check, so errors never reach the caller.
            Try
                Using dr As SqlDataReader = cmdH.ExecuteReader
                    dtH.Load(dr)
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Using

        Dim dtB As New DataTable
        Using cmdD As New SqlCommand(sBenefits, cnLocal)
            cmdD.Parameters.AddWithValue("@UID", iEligibilityUID)
            ' If the details query fails, dtB stays empty and the page is still built, just
            ' without the ELIGIBILITY DETAILS section.
            Try
                Using dr As SqlDataReader = cmdD.ExecuteReader
                    dtB.Load(dr)
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Using

        ' Both queries have already run by this point; only row 0 of the header is read below.
        If dtH.Rows.Count = 0 Then Return ""

        oRE = "<!DOCTYPE html>" & vbCrLf
        ' The X-UA-Compatible meta asks Internet Explorer engines for their newest document mode,
        ' since older modes ignore rules such as :not() used below.
        oRE &= "<html><head><meta http-equiv=""Content-Type"" content=""text/html; charset=UTF-8""><meta http-equiv=""X-UA-Compatible"" content=""IE=EDGE"">" & vbCrLf
        oRE &= "<title>Eligibility and Benefit Information</title><style type=""text/css"">" & vbCrLf
        oRE &= "html,body { margin:0; padding:0; font-size:16px; text-align:left; }" & vbCrLf
        oRE &= "body { padding: 0px 10px 20px 10px; }" & vbCrLf
        oRE &= "a { color:#00008B; text-decoration:none; } a:hover {color:#0000FF; text-decoration:underline; }" & vbCrLf
        oRE &= "table { border-collapse: collapse; text-align:left; padding:0; margin:0; }" & vbCrLf
        oRE &= "html,body,table,input,textarea,.s11 { font-family:Verdana, Arial, sans-serif; font-size:12px; font-weight:normal; }" & vbCrLf
        oRE &= "h1,h2,h3 { text-align:center; }" & vbCrLf
        oRE &= "h1 { font-size: 18px; margin-bottom:0; padding-bottom:0; }" & vbCrLf
        oRE &= "h2 { font-size: 14px; margin-top:0; padding-top:0; }" & vbCrLf
        oRE &= "h3,caption { font-size: 14px; margin:0; padding:0; text-align:left; }" & vbCrLf
        oRE &= ".size14 { font-size:14px; }" & vbCrLf
        oRE &= ".size16 { font-size:16px; }" & vbCrLf
        oRE &= "caption { color:blue; font-weight:bold; }" & vbCrLf
        oRE &= ".smaller { font-size: 13px; }" & vbCrLf
        oRE &= ".width30 { width:30%; box-sizing:border-box; }" & vbCrLf
        oRE &= ".width33 { width:33%; box-sizing:border-box; }" & vbCrLf
        oRE &= ".width35 { width:35%; box-sizing:border-box; }" & vbCrLf
        oRE &= ".width40 { width:40%; box-sizing:border-box; }" & vbCrLf
        oRE &= ".width50 { width:50%; box-sizing:border-box; }" & vbCrLf
        oRE &= ".width60 { width:60%; box-sizing:border-box; }" & vbCrLf
        oRE &= ".width70 { width:70%; box-sizing:border-box; }" & vbCrLf
        oRE &= ".width100 { width:100%; box-sizing:border-box; }" & vbCrLf
        oRE &= ".borderTop { border-top:1px solid #999; }" & vbCrLf
        oRE &= ".borderTop2 { border-top:2px solid #999; }" & vbCrLf
        oRE &= ".border { border:2px ridge #EEE; }" & vbCrLf
        oRE &= "td { padding:10px 0px 10px 10px; vertical-align:top; }" & vbCrLf
        oRE &= "tr td:first-child { padding-left:0px; }" & vbCrLf
        oRE &= "div.border { margin:0px; padding:2px; }" & vbCrLf
        oRE &= "table.border td { padding:2px; }" & vbCrLf
        oRE &= "textarea { border:1px solid #999; }" & vbCrLf
        oRE &= "table.borderAll td { box-sizing:border-box; border:1px solid #CCC; padding:2px; }" & vbCrLf
        oRE &= "table.borderAll tr:hover td {background-color:#EEE;}" & vbCrLf
        oRE &= ".b { font-weight:bold; } .i {font-style: italic; }" & vbCrLf
        oRE &= ".red { color:red; } .blue { color:#0C04B0; } .lblue { color:#A2BEF9; } .dgreen { color:#104a22; } .green {color:#1D9441; } .dblue { color:#1A58F4; }" & vbCrLf
        oRE &= ".center { text-align:center; } .left {text-align:left;} .right {text-align:right;}" & vbCrLf
        oRE &= "ul { margin:0; padding:0; padding-left:1em; list-style-type:none; }" & vbCrLf
        oRE &= "ul.f { padding-left:0em; }" & vbCrLf
        oRE &= ".nowrap {white-space:nowrap;}" & vbCrLf
        oRE &= ".m10 { margin:10px 0px; }" & vbCrLf
        oRE &= ".expect { min-width:50%; }" & vbCrLf
        oRE &= "table.bAll td, table.bAll th { border: 1px solid #999; }" & vbCrLf
        oRE &= ".bggrey { background-color:#EBEBE4; }" & vbCrLf
        oRE &= ".bgyellow { background-color: #FFFFDD; }" & vbCrLf
        oRE &= "table.hover tr:not(.noBorder):hover td, table tr.first td.hover { background-color:#EEE; }" & vbCrLf
        oRE &= "table tr.click:hover { cursor:pointer; }" & vbCrLf
        oRE &= "table tr.click td.nc:hover { cursor:default; }" & vbCrLf
        oRE &= "ul.bYes { list-style-type:none; padding-left:1.1em; }" & vbCrLf
        oRE &= "ul.bYes > li:before { content:'-'; position: absolute; margin-left:-1em; }" & vbCrLf
        oRE &= "ul.bNo { list-style-type:none; padding-left:1.1em; }" & vbCrLf
        oRE &= "ul.bNo > li.bYes:before { content:'-'; position: absolute; margin-left:-1em; }" & vbCrLf
        oRE &= ".pt5 { padding-top:5px; }" & vbCrLf
        oRE &= ".pt10 { padding-top:10px; }" & vbCrLf
        oRE &= ".pt30 { padding-top:30px; }" & vbCrLf
        oRE &= ".p5, tr td.p5:first-child { padding:5px; }" & vbCrLf
        oRE &= ".p0 { padding:0px; margin:0; }" & vbCrLf
        oRE &= ".p2p1 { padding: 2px 1px; }" & vbCrLf
        oRE &= "th.radio { width:1.5em; }" & vbCrLf
        oRE &= ".p0 select {border:none;}" & vbCrLf
        oRE &= ".p0r5 { padding:0 5px 0 0; }" & vbCrLf
        oRE &= ".p0l5 { padding:0 0 0 5px; }" & vbCrLf
        oRE &= ".msg { padding:0 0 0 8px; }" & vbCrLf
        oRE &= ".p0r20 { padding:0 20px 0 0; }" & vbCrLf
        oRE &= "label { padding:0 5px 0 0; }" & vbCrLf
        oRE &= ".nw { white-space:nowrap; }" & vbCrLf
        oRE &= "table.expect { width:98%; min-width:1000px; max-width:1500px; }" & vbCrLf
        oRE &= "th.wLevel { width:70px; box-sizing:border-box; }" & vbCrLf
        oRE &= "th.wType { width:120px; box-sizing:border-box; }" & vbCrLf
        oRE &= "th.wNet { width:100px; box-sizing:border-box; }" & vbCrLf
        oRE &= "th.wServices { width:220px; box-sizing:border-box; }" & vbCrLf
        oRE &= "th.wAmount { width:180px; box-sizing:border-box; }" & vbCrLf
        oRE &= ".hidden {display:none;}" & vbCrLf
        oRE &= "</style>" & vbCrLf

        ' Print-only overrides: smaller fonts and table rows kept whole across pages. Elements
        ' with class np are hidden, and the fixed column widths are released so wide tables fit
        ' the page.
        oRE &= "<style type=""text/css"" media=""print"">" & vbCrLf
        oRE &= "body { padding:0; }" & vbCrLf
        oRE &= "html,body,table,input { font-size:10px; }" & vbCrLf
        oRE &= "tr, td { page-break-inside: avoid; }" & vbCrLf
        oRE &= "h1 { font-size:16px; }" & vbCrLf
        oRE &= "h2,h3,.size14 { font-size:12px; }" & vbCrLf
        oRE &= ".size16 { font-size:14px; }" & vbCrLf
        oRE &= ".smaller { font-size:12px; }" & vbCrLf
        oRE &= ".np { display:none !important; }" & vbCrLf
        oRE &= ".nw { white-space:normal; }" & vbCrLf
        oRE &= "table.expect { width:100%; min-width:0; }" & vbCrLf
        oRE &= "th.wLevel,th.wType,th.wNet,th.wServices { width:auto; }        " & vbCrLf
        oRE &= "</style></head><body><h1>Eligibility and Benefit Information</h1>" & vbCrLf

        'Payer / Submitter / Trace numbers
        oRE &= "<h2>" & HtmlText(dtH.Rows(0).Item("SUBSCRIBER_FIRST")) & " " & HtmlText(dtH.Rows(0).Item("Subscriber_LAST")) & " </h2><table class=""width100 borderTop""><tbody><tr><td class=""width35""><h3 class=""blue"">PAYER</h3>" & vbCrLf
        oRE &= HtmlText(dtH.Rows(0).Item("PAYER")) & "<br>" & vbCrLf
        oRE &= "Payer ID:  " & HtmlText(dtH.Rows(0).Item("PAYER_ID")) & "<br>" & vbCrLf
        ' The website is shown as escaped text, not as a link.
        If dtH.Rows(0).Item("PAYER_URL").ToString <> "" Then oRE &= "Website: " & HtmlText(dtH.Rows(0).Item("PAYER_URL")) & "<br>" & vbCrLf

        oRE &= "</td><td class=""width35""><h3 class=""blue"">SUBMITTER</h3>Submitter Type: " & vbCrLf

        ' Only a PROVIDER_TYPE of 1 prints "last, first". Any other value treats PROVIDER_LAST as
        ' the practice name and leaves PROVIDER_FIRST out.
        If dtH.Rows(0).Item("PROVIDER_TYPE") = 1 Then
            oRE &= "Provider<br>" & vbCrLf
            oRE &= HtmlText(dtH.Rows(0).Item("PROVIDER_LAST")) & ", " & HtmlText(dtH.Rows(0).Item("PROVIDER_FIRST")) & "<br>" & vbCrLf
        Else
            oRE &= "Practice<br>" & vbCrLf
            oRE &= HtmlText(dtH.Rows(0).Item("PROVIDER_LAST")) & "<br>" & vbCrLf
        End If
        oRE &= "NPI:  " & HtmlText(dtH.Rows(0).Item("PROVIDER_NPI")) & " <br>" & vbCrLf
        oRE &= "</td><td class=""width30""><h3 class=""blue"">TRACE NUMBERS</h3>Trace #1: " & HtmlText(dtH.Rows(0).Item("TRN1")) & "<br>" & vbCrLf
        If dtH.Rows(0).Item("TRN2").ToString <> "" Then oRE &= "Trace #2: " & HtmlText(dtH.Rows(0).Item("TRN2")) & "<br>" & vbCrLf
        If dtH.Rows(0).Item("TRN3").ToString <> "" Then oRE &= "Trace #3: " & HtmlText(dtH.Rows(0).Item("TRN3")) & "<br>" & vbCrLf
        oRE &= "</td></tr>" & vbCrLf
        oRE &= "</tbody></table>" & vbCrLf

        oRE &= "<table class=""width100 borderTop"">" & vbCrLf
        oRE &= "<tbody><tr><td class=""width35""><h3 class=""blue"">SUBSCRIBER</h3>" & vbCrLf
        oRE &= "Name: "

        ' With no dependant on file, each subscriber name part must equal the patient's (both
        ' trimmed) or it is printed red with an asterisk. With a dependant, a part is flagged only
        ' when the patient's value matches neither the subscriber's nor the dependant's. The
        ' middle name is compared only in this branch, when the subscriber has one.
        If dtH.Rows(0).Item("SUBSCRIBER_MIDDLE").ToString <> "" Then
            ' A blank DEPENDANT_LAST selects subscriber-only matching. The same test later decides
            ' whether the dependant section appears, so the two must stay in step.
            If Convert.ToString(dtH.Rows(0).Item("DEPENDANT_LAST")).Trim = "" Then
                If dtH.Rows(0).Item("SUBSCRIBER_FIRST").ToString.Trim <> dtH.Rows(0).Item("PATIENT_FIRST").ToString.Trim Then
                    oRE &= "<b class=""red"">"
                    oRE &= HtmlText(dtH.Rows(0).Item("SUBSCRIBER_FIRST")) & "* "
                    oRE &= "</b>"
                    bInvalid = True
                Else
                    oRE &= HtmlText(dtH.Rows(0).Item("SUBSCRIBER_FIRST")) & " "
                End If
                If dtH.Rows(0).Item("SUBSCRIBER_MIDDLE").ToString.Trim <> dtH.Rows(0).Item("PATIENT_MIDDLE").ToString.Trim Then
                    oRE &= "<b class=""red"">"
                    oRE &= HtmlText(dtH.Rows(0).Item("SUBSCRIBER_MIDDLE")) & "* "
                    oRE &= "</b>"
                    bInvalid = True
                Else
                    oRE &= HtmlText(dtH.Rows(0).Item("SUBSCRIBER_MIDDLE")) & " "
                End If
                If dtH.Rows(0).Item("SUBSCRIBER_LAST").ToString.Trim <> dtH.Rows(0).Item("PATIENT_LAST").ToString.Trim Then
                    oRE &= "<b class=""red"">"
                    oRE &= HtmlText(dtH.Rows(0).Item("SUBSCRIBER_LAST")) & "* "
                    oRE &= "</b>"
                    bInvalid = True
                Else
                    oRE &= HtmlText(dtH.Rows(0).Item("SUBSCRIBER_LAST")) & " "
                End If
            Else
                If dtH.Rows(0).Item("SUBSCRIBER_FIRST").ToString.Trim <> dtH.Rows(0).Item("PATIENT_FIRST").ToString.Trim And dtH.Rows(0).Item("DEPENDANT_FIRST").ToString.Trim <> dtH.Rows(0).Item("PATIENT_FIRST").ToString.Trim Then
                    oRE &= "<b class=""red"">"
                    oRE &= HtmlText(dtH.Rows(0).Item("SUBSCRIBER_FIRST")) & "* "
                    oRE &= "</b>"
                    bInvalid = True
                Else
                    oRE &= HtmlText(dtH.Rows(0).Item("SUBSCRIBER_FIRST")) & " "
                End If
                If dtH.Rows(0).Item("SUBSCRIBER_MIDDLE").ToString.Trim <> dtH.Rows(0).Item("PATIENT_MIDDLE").ToString.Trim And dtH.Rows(0).Item("DEPENDANT_MIDDLE").ToString.Trim <> dtH.Rows(0).Item("PATIENT_MIDDLE").ToString.Trim Then
                    oRE &= "<b class=""red"">"
                    oRE &= HtmlText(dtH.Rows(0).Item("SUBSCRIBER_MIDDLE")) & "* "
                    oRE &= "</b>"
                    bInvalid = True
                Else
                    oRE &= HtmlText(dtH.Rows(0).Item("SUBSCRIBER_MIDDLE")) & " "
                End If
                If dtH.Rows(0).Item("SUBSCRIBER_LAST").ToString.Trim <> dtH.Rows(0).Item("PATIENT_LAST").ToString.Trim And dtH.Rows(0).Item("DEPENDANT_LAST").ToString.Trim <> dtH.Rows(0).Item("PATIENT_LAST").ToString.Trim Then
                    oRE &= "<b class=""red"">"
                    oRE &= HtmlText(dtH.Rows(0).Item("SUBSCRIBER_LAST")) & "*"
                    oRE &= "</b>"
                    bInvalid = True
                Else
                    oRE &= HtmlText(dtH.Rows(0).Item("SUBSCRIBER_LAST"))
                End If
            End If
            oRE &= "<br>" & vbCrLf
        Else
            ' Same checks as above without the middle name, used when the subscriber has no middle
            ' name on record.
            If Convert.ToString(dtH.Rows(0).Item("DEPENDANT_LAST")).Trim = "" Then
                If dtH.Rows(0).Item("SUBSCRIBER_FIRST").ToString.Trim <> dtH.Rows(0).Item("PATIENT_FIRST").ToString.Trim Then
                    oRE &= "<b class=""red"">"
                    oRE &= HtmlText(dtH.Rows(0).Item("SUBSCRIBER_FIRST")) & "* "
                    oRE &= "</b>"
                    bInvalid = True
                Else
                    oRE &= HtmlText(dtH.Rows(0).Item("SUBSCRIBER_FIRST")) & " "
                End If
                If dtH.Rows(0).Item("SUBSCRIBER_LAST").ToString.Trim <> dtH.Rows(0).Item("PATIENT_LAST").ToString.Trim Then
                    oRE &= "<b class=""red"">"
                    oRE &= HtmlText(dtH.Rows(0).Item("SUBSCRIBER_LAST")) & "* "
                    oRE &= "</b>"
                    bInvalid = True
                Else
                    oRE &= HtmlText(dtH.Rows(0).Item("SUBSCRIBER_LAST")) & " "
                End If
            Else
                If dtH.Rows(0).Item("SUBSCRIBER_FIRST").ToString.Trim <> dtH.Rows(0).Item("PATIENT_FIRST").ToString.Trim And dtH.Rows(0).Item("DEPENDANT_FIRST").ToString.Trim <> dtH.Rows(0).Item("PATIENT_FIRST").ToString.Trim Then
                    oRE &= "<b class=""red"">"
                    oRE &= HtmlText(dtH.Rows(0).Item("SUBSCRIBER_FIRST")) & "* "
                    oRE &= "</b>"
                    bInvalid = True
                Else
                    oRE &= HtmlText(dtH.Rows(0).Item("SUBSCRIBER_FIRST")) & " "
                End If
                If dtH.Rows(0).Item("SUBSCRIBER_LAST").ToString.Trim <> dtH.Rows(0).Item("PATIENT_LAST").ToString.Trim And dtH.Rows(0).Item("DEPENDANT_LAST").ToString.Trim <> dtH.Rows(0).Item("PATIENT_LAST").ToString.Trim Then
                    oRE &= "<b class=""red"">"
                    oRE &= HtmlText(dtH.Rows(0).Item("SUBSCRIBER_LAST")) & "*"
                    oRE &= "</b>"
                    bInvalid = True
                Else
                    oRE &= HtmlText(dtH.Rows(0).Item("SUBSCRIBER_LAST"))
                End If
            End If
            oRE &= "<br>" & vbCrLf
        End If


        ' A member ID mismatch sets the same flag as a name mismatch, so the conflict note below
        ' appears if either differs.
        If dtH.Rows(0).Item("SUBSCRIBER_ID").ToString.Trim <> dtH.Rows(0).Item("PATIENT_ID").ToString.Trim Then
            oRE &= "Member ID: <b class=""red"">" & HtmlText(dtH.Rows(0).Item("SUBSCRIBER_ID")) & "* </b><br>" & vbCrLf
            bInvalid = True
        Else
            oRE &= "Member ID: " & HtmlText(dtH.Rows(0).Item("SUBSCRIBER_ID")) & "<br>" & vbCrLf
        End If
        If dtH.Rows(0).Item("GROUP_ID").ToString <> "" Then oRE &= "Group Number: " & HtmlText(dtH.Rows(0).Item("GROUP_ID")) & "<br>" & vbCrLf
        ' The range line depends only on EFFECTIVE_DATE being present; both dates are printed as
        ' stored text.
        If dtH.Rows(0).Item("EFFECTIVE_DATE").ToString <> "" Then oRE &= "Effective: " & HtmlText(dtH.Rows(0).Item("EFFECTIVE_DATE")) & " - " & HtmlText(dtH.Rows(0).Item("EXPIRATION_DATE")) & "<br>" & vbCrLf
        oRE &= "<td class=""width35"">" & vbCrLf
        oRE &= "<h3 class=""blue"">SUBSCRIBER ADDRESS</h3>" & vbCrLf
        oRE &= HtmlText(dtH.Rows(0).Item("SUBSCRIBER_ADDRESS1")) & " <br>" & vbCrLf
        If dtH.Rows(0).Item("SUBSCRIBER_ADDRESS2").ToString <> "" Then oRE &= HtmlText(dtH.Rows(0).Item("SUBSCRIBER_ADDRESS2")) & " <br>" & vbCrLf
        If dtH.Rows(0).Item("SUBSCRIBER_CITY").ToString <> "" Then oRE &= HtmlText(dtH.Rows(0).Item("SUBSCRIBER_CITY")) & ", " & HtmlText(dtH.Rows(0).Item("SUBSCRIBER_STATE")) & " " & HtmlText(dtH.Rows(0).Item("SUBSCRIBER_ZIP")) & " <br>" & vbCrLf
        If dtH.Rows(0).Item("SUBSCRIBER_DOB").ToString <> "" Then oRE &= "Birthdate: " & HtmlText(dtH.Rows(0).Item("SUBSCRIBER_DOB")) & vbCrLf
        If dtH.Rows(0).Item("SUBSCRIBER_GENDER").ToString <> "" Then oRE &= "  Gender: " & HtmlText(dtH.Rows(0).Item("SUBSCRIBER_GENDER")) & "<br>" & vbCrLf
        ' Printed once for any flagged name part or member ID; the asterisks above show which
        ' parts.
        If bInvalid = True Then oRE &= "<b class=""red"">* Conflicting SUBSCRIBER Info</b><br>" & vbCrLf
        oRE &= "</td>" & vbCrLf
        oRE &= "<td class=""width30"">" & vbCrLf
        oRE &= "<h3 class=""blue"">KEY INFORMATION</h3>" & vbCrLf
        ' Numeric values go through FormatCurrency with two decimals in the current culture, so 25
        ' shows as $25.00 under en-US. Anything else, including null, is printed as escaped text,
        ' and null gives an empty value. Only "Y" and "N" in COPAY_NW add a network note.
        If IsNumeric(dtH.Rows(0).Item("COPAY")) Then
            oRE &= "<b>Co-Pay:</b> " & FormatCurrency(dtH.Rows(0).Item("COPAY"), 2)
            If dtH.Rows(0).Item("COPAY_NW").ToString.Trim = "N" Then
                oRE &= "(Out of Network)"
            ElseIf dtH.Rows(0).Item("COPAY_NW").ToString.Trim = "Y" Then
                oRE &= "(In Network)"
            End If
            oRE &= "<br>" & vbCrLf
        Else
            oRE &= "<b>Co-Pay:</b> " & HtmlText(dtH.Rows(0).Item("COPAY"))
            If dtH.Rows(0).Item("COPAY_NW").ToString.Trim = "N" Then
                oRE &= "(Out of Network)"
            ElseIf dtH.Rows(0).Item("COPAY_NW").ToString.Trim = "Y" Then
                oRE &= "(In Network)"
            End If
            oRE &= "<br>" & vbCrLf
        End If
        ' Same number-or-text rule as Co-Pay, keyed on DEDUCTIBLE_NW.
        If IsNumeric(dtH.Rows(0).Item("DEDUCTIBLE")) Then
            oRE &= "<b>Deductible:</b> " & FormatCurrency(dtH.Rows(0).Item("DEDUCTIBLE"), 2)
            If dtH.Rows(0).Item("DEDUCTIBLE_NW").ToString.Trim = "N" Then
                oRE &= "(Out of Network)"
            ElseIf dtH.Rows(0).Item("DEDUCTIBLE_NW").ToString.Trim = "Y" Then
                oRE &= "(In Network)"
            End If
            oRE &= "<br>" & vbCrLf
        Else
            oRE &= "<b>Deductible:</b> " & HtmlText(dtH.Rows(0).Item("DEDUCTIBLE"))
            If dtH.Rows(0).Item("DEDUCTIBLE_NW").ToString.Trim = "N" Then
                oRE &= "(Out of Network)"
            ElseIf dtH.Rows(0).Item("DEDUCTIBLE_NW").ToString.Trim = "Y" Then
                oRE &= "(In Network)"
            End If
            oRE &= "<br>" & vbCrLf
        End If
        ' Same number-or-text rule again, keyed on DEDUCTIBLE_LEFT_NW.
        If IsNumeric(dtH.Rows(0).Item("DEDUCTIBLE_LEFT")) Then
            oRE &= "<b>Deductible Remaining:</b> " & FormatCurrency(dtH.Rows(0).Item("DEDUCTIBLE_LEFT"), 2)
            If dtH.Rows(0).Item("DEDUCTIBLE_LEFT_NW").ToString.Trim = "N" Then
                oRE &= "(Out of Network)"
            ElseIf dtH.Rows(0).Item("DEDUCTIBLE_LEFT_NW").ToString.Trim = "Y" Then
                oRE &= "(In Network)"
            End If
            oRE &= "<br>" & vbCrLf
        Else
            oRE &= "<b>Deductible Remaining:</b> " & HtmlText(dtH.Rows(0).Item("DEDUCTIBLE_LEFT"))
            If dtH.Rows(0).Item("DEDUCTIBLE_LEFT_NW").ToString.Trim = "N" Then
                oRE &= "(Out of Network)"
            ElseIf dtH.Rows(0).Item("DEDUCTIBLE_LEFT_NW").ToString.Trim = "Y" Then
                oRE &= "(In Network)"
            End If
            oRE &= "<br>" & vbCrLf
        End If
        oRE &= "<b>HMO:</b> " & HtmlText(dtH.Rows(0).Item("HMO")) & " " & vbCrLf
        If dtH.Rows(0).Item("PLAN_NAME").ToString <> "" Then
            oRE &= "<b>PLAN:</b> " & HtmlText(dtH.Rows(0).Item("PLAN_NAME")) & "<br>" & vbCrLf
        Else
            oRE &= "<br>"
        End If
        oRE &= "</td>" & vbCrLf

        oRE &= "</tr>" & vbCrLf
        oRE &= "</tbody></table>" & vbCrLf

        'DEPENDANT
        If dtH.Rows(0).Item("DEPENDANT_LAST").ToString.Trim <> "" Then
            oRE &= "<table class=""width100 borderTop"">" & vbCrLf
            oRE &= "<tbody><tr><td class=""width35""><h3 class=""blue"">DEPENDANT</h3>" & vbCrLf
            If dtH.Rows(0).Item("DEPENDANT_MIDDLE").ToString <> "" Then
                oRE &= "Name: " & HtmlText(dtH.Rows(0).Item("DEPENDANT_FIRST")) & " " & HtmlText(dtH.Rows(0).Item("DEPENDANT_MIDDLE")) & " " & HtmlText(dtH.Rows(0).Item("DEPENDANT_LAST")) & "<br>" & vbCrLf
            Else
                oRE &= "Name: " & HtmlText(dtH.Rows(0).Item("DEPENDANT_FIRST")) & " " & HtmlText(dtH.Rows(0).Item("DEPENDANT_LAST")) & "<br>" & vbCrLf
            End If
            oRE &= "Plan: " & HtmlText(dtH.Rows(0).Item("DEPENDANT_PLAN")) & "<br>" & vbCrLf
            If dtH.Rows(0).Item("DEPENDANT_RELATIONSHIP").ToString.Trim <> "" Then
                ' Codes not listed here print no relationship line at all.
                Select Case dtH.Rows(0).Item("DEPENDANT_RELATIONSHIP").ToString.Trim
                    Case "01" : oRE &= "Dependant Relationship: Spouse <br>" & vbCrLf
                    Case "19" : oRE &= "Dependant Relationship: Child <br>" & vbCrLf
                    Case "20" : oRE &= "Dependant Relationship: Employee <br>" & vbCrLf
                    Case "21" : oRE &= "Dependant Relationship: Unknown <br>" & vbCrLf
                    Case "39" : oRE &= "Dependant Relationship: Organ Donor <br>" & vbCrLf
                    Case "40" : oRE &= "Dependant Relationship: Cadaver Donor <br>" & vbCrLf
                    Case "53" : oRE &= "Dependant Relationship: Life Partner <br>" & vbCrLf
                    Case "G8" : oRE &= "Dependant Relationship: Other Relationship <br>" & vbCrLf
                End Select
            End If
            oRE &= "<td class=""width35"">" & vbCrLf
            oRE &= "<h3 class=""blue"">DEPENDANT ADDRESS</h3>" & vbCrLf
            oRE &= HtmlText(dtH.Rows(0).Item("DEPENDANT_ADDRESS1")) & " <br>" & vbCrLf
            If dtH.Rows(0).Item("DEPENDANT_ADDRESS2").ToString <> "" Then oRE &= HtmlText(dtH.Rows(0).Item("DEPENDANT_ADDRESS2")) & " <br>" & vbCrLf
            If dtH.Rows(0).Item("DEPENDANT_CITY").ToString <> "" Then oRE &= HtmlText(dtH.Rows(0).Item("DEPENDANT_CITY")) & ", " & HtmlText(dtH.Rows(0).Item("DEPENDANT_STATE")) & " " & HtmlText(dtH.Rows(0).Item("DEPENDANT_ZIP")) & " <br>" & vbCrLf
            If dtH.Rows(0).Item("DEPENDANT_DOB").ToString <> "" Then oRE &= "Birthdate: " & HtmlText(dtH.Rows(0).Item("DEPENDANT_DOB")) & vbCrLf
            If dtH.Rows(0).Item("DEPENDANT_GENDER").ToString <> "" Then oRE &= "  Gender: " & HtmlText(dtH.Rows(0).Item("DEPENDANT_GENDER")) & "<br>" & vbCrLf
            oRE &= "</td>" & vbCrLf
            oRE &= "<td class=""width30"">" & vbCrLf
            oRE &= "</td>" & vbCrLf
            oRE &= "</tr>" & vbCrLf
            oRE &= "</tbody></table>" & vbCrLf
        End If

        If dtH.Rows(0).Item("REJECT_REASON").ToString.Trim <> "" Then
            oRE &= "<table class=""width100 borderTop2""><tbody>" & vbCrLf
            oRE &= "<tr><td><b class=""red"">" & HtmlText(dtH.Rows(0).Item("REJECT_REASON").ToString.Trim)
            ' Follow-up text is shown only together with a reject reason, joined by a colon.
            If dtH.Rows(0).Item("REJECT_FOLLOWUP").ToString.Trim <> "" Then oRE &= ": " & HtmlText(dtH.Rows(0).Item("REJECT_FOLLOWUP"))
            oRE &= "</b><br></td></tr></tbody></table>"
        End If

        'Benefits
        If dtB.Rows.Count > 0 Then
            oRE &= "<table class=""width100 borderTop2""><tbody>" & vbCrLf
            oRE &= "<tr><td colspan=""2""><h3 class=""blue center"">ELIGIBILITY DETAILS</h3></td></tr>" & vbCrLf
        End If

        Dim bSection As String = ""
        Dim iSection As Integer = 0
        s = ""

        ' Grouping relies on ORDER BY BENEFIT_NAME in sBenefits. A new captioned table starts only
        ' when the name differs from the previous row, so rows of one benefit must be adjacent or
        ' that benefit appears as several tables. Rows whose BENEFIT_NAME is empty match the
        ' starting value of s and open no table of their own.
        For i = 0 To dtB.Rows.Count - 1
            If s <> dtB.Rows(i).Item("BENEFIT_NAME").ToString Then
                If s <> "" Then oRE &= "</tbody></table>"
                s = dtB.Rows(i).Item("BENEFIT_NAME").ToString
                oRE &= "<div class=""borderTop""><table class=""expect bAll m10 hover""" & "cellspacing=""0""cellpadding=""0"">" & vbCrLf
                ' Benefit names are upper-cased with the current culture for the caption.
                oRE &= "<caption Class=""left blue size14"">" & HtmlText(s.ToUpper) & "</caption>" & vbCrLf
                oRE &= "<thead>" & vbCrLf
                oRE &= "<tr Class=""center bggrey ALL""><th Class=""p5 wServices"">SERVICE TYPE</th>" & vbCrLf
                oRE &= "<th class=""p5 wNet"">NETWORK</th>" & vbCrLf
                oRE &= "<th class=""p5 wLevel"">IND/FAM</th>" & vbCrLf
                oRE &= "<th Class=""p5 wAmount"">AMOUNT</th>" & vbCrLf
                oRE &= "<th class=""p5"">INFORMATION</th>" & vbCrLf
                oRE &= "</tr></thead> <tbody>" & vbCrLf
            End If

            oRE &= "<tr class=""n_Y i_ALL s_33""><td class=""p5 nw""><ul class=""f""><li>" & HtmlText(dtB.Rows(i).Item("SERVICE_TYPE_NAME")) & "</li></ul></td>" & vbCrLf

            ' Every branch writes a cell, even an empty one, so each row keeps five cells to match
            ' the five headings.
            Select Case dtB.Rows(i).Item("IN_NETWORK").ToString
                Case "Y" : oRE &= "<td Class=""p5 center nw"">In Network</td>" & vbCrLf
                Case "N" : oRE &= "<td Class=""p5 center nw"">Out of Network</td>" & vbCrLf
                Case "W" : oRE &= "<td Class=""p5 center nw"">Not Applicable</td>" & vbCrLf
                Case Else : oRE &= "<td Class=""p5 center nw""></td>" & vbCrLf
            End Select

            'Coverage
            oRE &= "<td class=""p5 center nw"">" & HtmlText(dtB.Rows(i).Item("COVERAGE_NAME")) & "</td>" & vbCrLf

            ' The amount appears only when a time unit is given. For example, AMOUNT 500 with
            ' TIME_NAME "Visit" gives "$500.00 Per Visit" under en-US. Otherwise an empty cell
            ' keeps the column count.
            If dtB.Rows(i).Item("TIME_NAME").ToString <> "" Then
                oRE &= "<td class=""p5 right nowrap"">" & If(IsNumeric(dtB.Rows(i).Item("AMOUNT")), FormatCurrency(dtB.Rows(i).Item("AMOUNT"), 2), HtmlText(dtB.Rows(i).Item("AMOUNT"))) & " Per " & HtmlText(dtB.Rows(i).Item("TIME_NAME")) & "</td>" & vbCrLf
            Else
                oRE &= "<td class=""p5 right nowrap""></td>" & vbCrLf
            End If
            bBen = ""

            ' Only an exact "Y" marks the row as needing authorization.
            If dtB.Rows(i).Item("AUTH_REQUIRED").ToString = "Y" Then bBen &= "<b class=""red"">  -  Auth/Certification Required</b>" & vbCrLf
            If dtB.Rows(i).Item("INSURANCE_TYPE_NAME").ToString <> "" Then bBen &= "Ins Type: " & HtmlText(dtB.Rows(i).Item("INSURANCE_TYPE_NAME")) & "<br>" & vbCrLf
            If dtB.Rows(i).Item("PLAN_NAME").ToString <> "" Then bBen &= "Plan: " & HtmlText(dtB.Rows(i).Item("PLAN_NAME")) & "<br>" & vbCrLf
            If dtB.Rows(i).Item("NOTES").ToString <> "" Then bBen &= HtmlText(dtB.Rows(i).Item("NOTES")) & "<br>" & vbCrLf
            If bBen.EndsWith("<br>" & vbCrLf) Then bBen = bBen.Substring(0, bBen.Length - 6)
            oRE &= "<td class=""p5""><ul class=""bNo""><li class=""bYes"">" & bBen & "</li></ul></td>" & vbCrLf
        Next
        ' After a For loop, i is one past the last index. It is positive only when at least one
        ' detail row was written. With 3 rows i is 3 and the last benefit table is closed; with
        ' none i stays 0 and nothing is closed.
        If i > 0 Then oRE &= "</tbody></table>" & vbCrLf
        oRE &= "</body></html>" & vbCrLf

        Return oRE

    End Function


End Class
