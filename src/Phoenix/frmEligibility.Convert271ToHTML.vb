' Builds a complete, self-contained HTML page describing one stored eligibility response, taken
' from the record the form field iEligibilityUID selects. Convert271ToHTML reads one header row
' and the ordered detail rows over cnLocal. It then appends to a single string, in this order: a
' fixed stylesheet, a payer/submitter/trace block, a subscriber block with conflicting values
' marked in red, key plan figures, optional dependant and reject blocks, and a two-column grid of
' benefits grouped by service type, network and coverage. Every database value written into the
' page goes through HtmlText, which turns it into a string and HTML-encodes it. The caller gets an
' empty string when no record is selected or found.
Partial Public Class frmEligibility
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns the finished HTML document as one string. It returns "" when iEligibilityUID is
    ''' negative or no header row loads. A query error is shown in a message box and leaves that
    ''' table empty. So a failed header load also ends in "", while a failed detail load still gives
    ''' a page, just without the details grid.
    ''' </summary>
    Private Function Convert271ToHTML(ByVal s271 As String) As String
        s271 = s271.Replace(vbCr, "")
        s271 = s271.Replace(vbLf, "")

        Dim strHTML As String
        Dim sRedOpen As String = "<span class=""red"">"
        Dim sRedClose As String = "</span>"
        ' Stays False unless a subscriber name part or the member ID disagrees with the patient
        ' value. When set, it adds the explanatory note at the end of the address cell, after
        ' every check has run.
        Dim bCI As Boolean = False

        ' A negative iEligibilityUID ends the method here, before either query touches the
        ' database.
        If iEligibilityUID < 0 Then Return ""

        ' get header
        Dim dtHeader As New DataTable
        ' The UID is passed as a parameter rather than concatenated into the SQL. ExecuteReader
        ' needs cnLocal to be open. DataTable.Load creates one column per selected column, so
        ' SELECT * makes every header column read below available by name.
        Using cmdLoad As New SqlClient.SqlCommand("SELECT * FROM ELIGIBILITY WHERE UID=@UID", cnLocal)
            cmdLoad.Parameters.AddWithValue("@UID", iEligibilityUID)
            Try
                Using drHF As SqlClient.SqlDataReader = cmdLoad.ExecuteReader
                    dtHeader.Load(drHF)
                End Using
            Catch ex As Exception
                ' Execution continues after the message with an empty dtHeader, which the
                ' row-count check further down turns into an empty result.
                MsgBox(ex.Message)
            End Try
        End Using

        ' get details
        Dim dtDetails As New DataTable
        ' The ORDER BY is what makes the grouping loop below work. Rows of one service type are
        ' adjacent. Within a type, the descending IN_NETWORK sort puts Z before Y before W before
        ' N. Within a network value, rows are grouped by coverage name. Rows whose SECTION_ORDER
        ' is null are left out entirely.
        Using cmdLoad As New SqlClient.SqlCommand("SELECT * FROM ELIGIBILITY_DETAILS WHERE HEADER_UID = @UID and SECTION_ORDER IS NOT NULL ORDER BY SECTION_ORDER, SERVICE_TYPE_CODE, IN_NETWORK DESC, COVERAGE_NAME, BENEFIT_NAME", cnLocal)
            cmdLoad.Parameters.AddWithValue("@UID", iEligibilityUID)
            Try
                Using drHF As SqlClient.SqlDataReader = cmdLoad.ExecuteReader
                    dtDetails.Load(drHF)
                End Using
            Catch ex As Exception
                ' If this query fails, dtDetails stays empty and the header part of the page is
                ' still produced, without the ELIGIBILITY DETAILS section.
                MsgBox(ex.Message)
            End Try
        End Using

        ' no data found return
        If dtHeader.Rows.Count = 0 Then Return ""

        'shift raw data to HTML string
        strHTML = "<!DOCTYPE html>" & vbCrLf
        ' The X-UA-Compatible value asks Internet Explorer-based renderers to use their newest
        ' document mode. Selectors such as :not and properties such as box-sizing used below
        ' depend on that.
        strHTML += "<html><head><meta http-equiv=""Content-Type"" content=""text/html; charset=UTF-8""><meta http-equiv=""X-UA-Compatible"" content=""IE=EDGE"">" & vbCrLf
        strHTML += "<title>Eligibility and Benefit Information</title><style type=""text/css"">" & vbCrLf
        strHTML += "html,body { margin:0; padding:0; font-size:16px; text-align:left; }" & vbCrLf
        strHTML += "body { padding: 0px 10px 20px 10px; }" & vbCrLf
        strHTML += "a { color:#00008B; text-decoration:none; } a:hover {color:#0000FF; text-decoration:underline; }" & vbCrLf
        strHTML += "table { border-collapse: collapse; text-align:left; padding:0; margin:0; }" & vbCrLf
        strHTML += "html,body,table,input,textarea,.s11 { font-family:Verdana, Arial, sans-serif; font-size:12px; font-weight:normal; }" & vbCrLf
        strHTML += "h1,h2,h3 { text-align:center; }" & vbCrLf
        strHTML += "h1 { font-size: 18px; margin-bottom:0; padding-bottom:0; }" & vbCrLf
        strHTML += "h2 { font-size: 14px; margin-top:0; padding-top:0; }" & vbCrLf
        strHTML += "h3,caption { font-size: 14px; margin:0; padding:0; text-align:left; }" & vbCrLf
        strHTML += ".size14 { font-size:14px; }" & vbCrLf
        strHTML += ".size16 { font-size:16px; }" & vbCrLf
        strHTML += "caption { color:blue; font-weight:bold; }" & vbCrLf
        strHTML += ".smaller { font-size: 13px; }" & vbCrLf
        strHTML += ".width30 { width:30%; box-sizing:border-box; }" & vbCrLf
        strHTML += ".width33 { width:33%; box-sizing:border-box; }" & vbCrLf
        strHTML += ".width35 { width:35%; box-sizing:border-box; }" & vbCrLf
        strHTML += ".width40 { width:40%; box-sizing:border-box; }" & vbCrLf
        strHTML += ".width50 { width:50%; box-sizing:border-box; }" & vbCrLf
        strHTML += ".width60 { width:60%; box-sizing:border-box; }" & vbCrLf
        strHTML += ".width70 { width:70%; box-sizing:border-box; }" & vbCrLf
        strHTML += ".width100 { width:100%; box-sizing:border-box; }" & vbCrLf
        strHTML += ".borderTop { border-top:1px solid #999; }" & vbCrLf
        strHTML += ".borderTop2 { border-top:2px solid #999; }" & vbCrLf
        strHTML += ".border { border:2px ridge #EEE; }" & vbCrLf
        strHTML += "td { padding:10px 0px 10px 10px; vertical-align:top; }" & vbCrLf
        strHTML += "tr td:first-child { padding-left:0px; }" & vbCrLf
        strHTML += "div.border { margin:0px; padding:2px; }" & vbCrLf
        strHTML += "table.border td { padding:2px; }" & vbCrLf
        strHTML += "textarea { border:1px solid #999; }" & vbCrLf
        strHTML += "table.borderAll td { box-sizing:border-box; border:1px solid #CCC; padding:2px; }" & vbCrLf
        strHTML += "table.borderAll tr:hover td {background-color:#EEE;}" & vbCrLf
        strHTML += ".b { font-weight:bold; } .i {font-style: italic; }" & vbCrLf
        ' Of these colour classes, red marks conflicts, rejects and authorization notes; green,
        ' dblue and lblue are used by the benefit grid; blue is used for the section headings.
        strHTML += ".red { color:red; } .blue { color:#0C04B0; } .lblue { color:#A2BEF9; } .dgreen { color:#104a22; } .green {color:#1D9441; } .dblue { color:#1A58F4; }" & vbCrLf
        strHTML += ".center { text-align:center; } .left {text-align:left;} .right {text-align:right;}" & vbCrLf
        strHTML += "ul { margin:0; padding:0; padding-left:1em; list-style-type:none; }" & vbCrLf
        strHTML += "ul.f { padding-left:0em; }" & vbCrLf
        strHTML += ".nowrap {white-space:nowrap;}" & vbCrLf
        strHTML += ".m10 { margin:10px 0px; }" & vbCrLf
        strHTML += ".expect { min-width:50%; }" & vbCrLf
        strHTML += "table.bAll td, table.bAll th { border: 1px solid #999; }" & vbCrLf
        strHTML += ".bggrey { background-color:#EBEBE4; }" & vbCrLf
        strHTML += ".bgyellow { background-color: #FFFFDD; }" & vbCrLf
        strHTML += "table.hover tr:not(.noBorder):hover td, table tr.first td.hover { background-color:#EEE; }" & vbCrLf
        strHTML += "table tr.click:hover { cursor:pointer; }" & vbCrLf
        strHTML += "table tr.click td.nc:hover { cursor:default; }" & vbCrLf
        strHTML += "ul.bYes { list-style-type:none; padding-left:1.1em; }" & vbCrLf
        strHTML += "ul.bYes > li:before { content:'-'; position: absolute; margin-left:-1em; }" & vbCrLf
        strHTML += "ul.bNo { list-style-type:none; padding-left:1.1em; }" & vbCrLf
        strHTML += "ul.bNo > li.bYes:before { content:'-'; position: absolute; margin-left:-1em; }" & vbCrLf
        strHTML += ".pt5 { padding-top:5px; }" & vbCrLf
        strHTML += ".pt10 { padding-top:10px; }" & vbCrLf
        strHTML += ".pt30 { padding-top:30px; }" & vbCrLf
        strHTML += ".p5, tr td.p5:first-child { padding:5px; }" & vbCrLf
        strHTML += ".p0 { padding:0px; margin:0; }" & vbCrLf
        strHTML += ".p2p1 { padding: 2px 1px; }" & vbCrLf
        strHTML += "th.radio { width:1.5em; }" & vbCrLf
        strHTML += ".p0 select {border:none;}" & vbCrLf
        strHTML += ".p0r5 { padding:0 5px 0 0; }" & vbCrLf
        strHTML += ".p0l5 { padding:0 0 0 5px; }" & vbCrLf
        strHTML += ".msg { padding:0 0 0 8px; }" & vbCrLf
        strHTML += ".p0r20 { padding:0 20px 0 0; }" & vbCrLf
        strHTML += "label { padding:0 5px 0 0; }" & vbCrLf
        strHTML += ".nw { white-space:nowrap; }" & vbCrLf
        strHTML += "table.expect { width:98%; min-width:1000px; max-width:1500px; }" & vbCrLf
        strHTML += "th.wLevel { width:70px; box-sizing:border-box; }" & vbCrLf
        strHTML += "th.wType { width:120px; box-sizing:border-box; }" & vbCrLf
        strHTML += "th.wNet { width:100px; box-sizing:border-box; }" & vbCrLf
        strHTML += "th.wServices { width:220px; box-sizing:border-box; }" & vbCrLf
        strHTML += "th.wAmount { width:180px; box-sizing:border-box; }" & vbCrLf
        strHTML += ".hidden {display:none;}" & vbCrLf
        strHTML += "</style>" & vbCrLf
        ' This second stylesheet applies only when printing. It shrinks fonts and asks the printer
        ' not to split a table row across pages.
        strHTML += "<style type=""text/css"" media=""print"">" & vbCrLf
        strHTML += "body { padding:0; }" & vbCrLf
        strHTML += "html,body,table,input { font-size:10px; }" & vbCrLf
        strHTML += "tr, td { page-break-inside: avoid; }" & vbCrLf
        strHTML += "h1 { font-size:16px; }" & vbCrLf
        strHTML += "h2,h3,.size14 { font-size:12px; }" & vbCrLf
        strHTML += ".size16 { font-size:14px; }" & vbCrLf
        strHTML += ".smaller { font-size:12px; }" & vbCrLf
        strHTML += ".np { display:none !important; }" & vbCrLf
        strHTML += ".nw { white-space:normal; }" & vbCrLf
        strHTML += "table.expect { width:100%; min-width:0; }" & vbCrLf
        strHTML += "th.wLevel,th.wType,th.wNet,th.wServices { width:auto; }        " & vbCrLf
        strHTML += "</style></head><body><h1>Eligibility and Benefit Information</h1>" & vbCrLf
        ' Only the first header row is read, here and everywhere below. DataTable column lookup
        ' falls back to a case-insensitive match, so "Subscriber_LAST" finds the same column as
        ' SUBSCRIBER_LAST.
        strHTML += "<h2>" & HtmlText(dtHeader.Rows(0)("SUBSCRIBER_FIRST")) & " " & HtmlText(dtHeader.Rows(0)("Subscriber_LAST")) & " </h2><table class=""width100 borderTop""><tbody><tr><td class=""width35""><h3 class=""blue"">PAYER</h3>" & vbCrLf
        strHTML += HtmlText(dtHeader.Rows(0)("PAYER")) & "<br>" & vbCrLf
        strHTML += "Payer ID:  " & HtmlText(dtHeader.Rows(0)("PAYER_ID")) & "<br>" & vbCrLf
        ' Optional lines such as the website are written only when the value is non-empty.
        ' DBNull.ToString gives "", so null columns are skipped in the same way.
        If dtHeader.Rows(0)("PAYER_URL").ToString <> "" Then strHTML += "Website: " & HtmlText(dtHeader.Rows(0)("PAYER_URL")) & "<br>" & vbCrLf
        strHTML += "</td><td class=""width35""><h3 class=""blue"">SUBMITTER</h3>Submitter Type: " & vbCrLf
        ' A PROVIDER_TYPE of 1 prints an individual as "Last, First". Any other value prints only
        ' PROVIDER_LAST, as the practice name.
        If dtHeader.Rows(0)("PROVIDER_TYPE") = 1 Then
            strHTML += "Provider<br>" & vbCrLf
            strHTML += HtmlText(dtHeader.Rows(0)("PROVIDER_LAST")) & ", " & HtmlText(dtHeader.Rows(0)("PROVIDER_FIRST")) & "<br>" & vbCrLf
        Else
            strHTML += "Practice<br>" & vbCrLf
            strHTML += HtmlText(dtHeader.Rows(0)("PROVIDER_LAST")) & "<br>" & vbCrLf
        End If
        strHTML += "NPI:  " & HtmlText(dtHeader.Rows(0)("PROVIDER_NPI")) & " <br>" & vbCrLf

        strHTML += "</td><td class=""width30""><h3 class=""blue"">TRACE NUMBERS</h3>Trace #1: " & HtmlText(dtHeader.Rows(0)("TRN1")) & "<br>" & vbCrLf
        If dtHeader.Rows(0)("TRN2").ToString <> "" Then strHTML += "Trace #2: " & HtmlText(dtHeader.Rows(0)("TRN2")) & "<br>" & vbCrLf
        If dtHeader.Rows(0)("TRN3").ToString <> "" Then strHTML += "Trace #3: " & HtmlText(dtHeader.Rows(0)("TRN3")) & "<br>" & vbCrLf
        strHTML += "</td></tr>" & vbCrLf
        strHTML += "</tbody></table>" & vbCrLf

        strHTML += "<table class=""width100 borderTop"">" & vbCrLf
        strHTML += "<tbody><tr><td class=""width35""><h3 class=""blue"">SUBSCRIBER</h3>" & vbCrLf
        strHTML += "Name: "
        ' Compare Fields
        If dtHeader.Rows(0)("SUBSCRIBER_MIDDLE").ToString <> "" Then
            ' With no dependant, each subscriber part is trimmed and compared with the matching
            ' patient part. A mismatch is printed in bold red with an asterisk. For example,
            ' subscriber last "SMITH " against patient last "SMITH" compares equal after Trim and
            ' prints plainly.
            If Convert.ToString(dtHeader.Rows(0)("DEPENDANT_LAST")).Trim = "" Then
                If dtHeader.Rows(0)("SUBSCRIBER_FIRST").ToString.Trim <> dtHeader.Rows(0)("PATIENT_FIRST").ToString.Trim Then
                    strHTML += "<b class=""red"">"
                    strHTML += HtmlText(dtHeader.Rows(0)("SUBSCRIBER_FIRST")) & "* "
                    strHTML += "</b>"
                    bCI = True
                Else
                    strHTML += HtmlText(dtHeader.Rows(0)("SUBSCRIBER_FIRST")) & " "
                End If
                If dtHeader.Rows(0)("SUBSCRIBER_MIDDLE").ToString.Trim <> dtHeader.Rows(0)("PATIENT_MIDDLE").ToString.Trim Then
                    strHTML += "<b class=""red"">"
                    strHTML += HtmlText(dtHeader.Rows(0)("SUBSCRIBER_MIDDLE")) & "* "
                    strHTML += "</b>"
                    bCI = True
                Else
                    strHTML += HtmlText(dtHeader.Rows(0)("SUBSCRIBER_MIDDLE")) & " "
                End If
                If dtHeader.Rows(0)("SUBSCRIBER_LAST").ToString.Trim <> dtHeader.Rows(0)("PATIENT_LAST").ToString.Trim Then
                    strHTML += "<b class=""red"">"
                    strHTML += HtmlText(dtHeader.Rows(0)("SUBSCRIBER_LAST")) & "* "
                    strHTML += "</b>"
                    bCI = True
                Else
                    strHTML += HtmlText(dtHeader.Rows(0)("SUBSCRIBER_LAST")) & " "
                End If
            Else
                ' With a dependant present, a part turns red only when it matches neither the
                ' subscriber nor the dependant value. Example: patient first "ANA", subscriber
                ' first "JOHN", dependant first "ANA". The first comparison is True, but the
                ' second is False, so the And fails and "JOHN" prints plainly.
                If dtHeader.Rows(0)("SUBSCRIBER_FIRST").ToString.Trim <> dtHeader.Rows(0)("PATIENT_FIRST").ToString.Trim And
                    dtHeader.Rows(0)("DEPENDANT_FIRST").ToString.Trim <> dtHeader.Rows(0)("PATIENT_FIRST").ToString.Trim Then
                    strHTML += "<b class=""red"">"
                    strHTML += HtmlText(dtHeader.Rows(0)("SUBSCRIBER_FIRST")) & "* "
                    strHTML += "</b>"
                    bCI = True
                Else
                    strHTML += HtmlText(dtHeader.Rows(0)("SUBSCRIBER_FIRST")) & " "
                End If
                If dtHeader.Rows(0)("SUBSCRIBER_MIDDLE").ToString.Trim <> dtHeader.Rows(0)("PATIENT_MIDDLE").ToString.Trim And
                    dtHeader.Rows(0)("DEPENDANT_MIDDLE").ToString.Trim <> dtHeader.Rows(0)("PATIENT_MIDDLE").ToString.Trim Then
                    strHTML += "<b class=""red"">"
                    strHTML += HtmlText(dtHeader.Rows(0)("SUBSCRIBER_MIDDLE")) & "* "
                    strHTML += "</b>"
                    bCI = True
                Else
                    strHTML += HtmlText(dtHeader.Rows(0)("SUBSCRIBER_MIDDLE")) & " "
                End If
                If dtHeader.Rows(0)("SUBSCRIBER_LAST").ToString.Trim <> dtHeader.Rows(0)("PATIENT_LAST").ToString.Trim And
                    dtHeader.Rows(0)("DEPENDANT_LAST").ToString.Trim <> dtHeader.Rows(0)("PATIENT_LAST").ToString.Trim Then
                    strHTML += "<b class=""red"">"
                    strHTML += HtmlText(dtHeader.Rows(0)("SUBSCRIBER_LAST")) & "*"
                    strHTML += "</b>"
                    bCI = True
                Else
                    strHTML += HtmlText(dtHeader.Rows(0)("SUBSCRIBER_LAST"))
                End If
            End If
            ' One line break closes the name line for either dependant case, so the member ID
            ' always starts on its own line.
            strHTML += "<br>" & vbCrLf
        Else
            ' This branch is used when there is no middle name. The name is printed without a
            ' middle part, and mismatches are marked red and set bCI, as in the branch above.
            If Convert.ToString(dtHeader.Rows(0)("DEPENDANT_LAST")).Trim = "" Then
                If dtHeader.Rows(0)("SUBSCRIBER_FIRST").ToString.Trim <> dtHeader.Rows(0)("PATIENT_FIRST").ToString.Trim Then
                    strHTML += "<b class=""red"">"
                    strHTML += HtmlText(dtHeader.Rows(0)("SUBSCRIBER_FIRST")) & "* "
                    strHTML += "</b>"
                    bCI = True
                Else
                    strHTML += HtmlText(dtHeader.Rows(0)("SUBSCRIBER_FIRST")) & " "
                End If
                If dtHeader.Rows(0)("SUBSCRIBER_LAST").ToString.Trim <> dtHeader.Rows(0)("PATIENT_LAST").ToString.Trim Then
                    strHTML += "<b class=""red"">"
                    strHTML += HtmlText(dtHeader.Rows(0)("SUBSCRIBER_LAST")) & "* "
                    strHTML += "</b>"
                    bCI = True
                Else
                    strHTML += HtmlText(dtHeader.Rows(0)("SUBSCRIBER_LAST")) & " "
                End If
            Else
                If dtHeader.Rows(0)("SUBSCRIBER_FIRST").ToString.Trim <> dtHeader.Rows(0)("PATIENT_FIRST").ToString.Trim And
                    dtHeader.Rows(0)("DEPENDANT_FIRST").ToString.Trim <> dtHeader.Rows(0)("PATIENT_FIRST").ToString.Trim Then
                    strHTML += "<b class=""red"">"
                    strHTML += HtmlText(dtHeader.Rows(0)("SUBSCRIBER_FIRST")) & "* "
                    strHTML += "</b>"
                    bCI = True
                Else
                    strHTML += HtmlText(dtHeader.Rows(0)("SUBSCRIBER_FIRST")) & " "
                End If
                If dtHeader.Rows(0)("SUBSCRIBER_LAST").ToString.Trim <> dtHeader.Rows(0)("PATIENT_LAST").ToString.Trim And
                    dtHeader.Rows(0)("DEPENDANT_LAST").ToString.Trim <> dtHeader.Rows(0)("PATIENT_LAST").ToString.Trim Then
                    strHTML += "<b class=""red"">"
                    strHTML += HtmlText(dtHeader.Rows(0)("SUBSCRIBER_LAST")) & "*"
                    strHTML += "</b>"
                    bCI = True
                Else
                    strHTML += HtmlText(dtHeader.Rows(0)("SUBSCRIBER_LAST"))
                End If
            End If
            strHTML += "<br>" & vbCrLf
        End If
        ' Member ID
        If dtHeader.Rows(0)("SUBSCRIBER_ID").ToString.Trim <> dtHeader.Rows(0)("PATIENT_ID").ToString.Trim Then
            strHTML += "Member ID: <b class=""red"">" & HtmlText(dtHeader.Rows(0)("SUBSCRIBER_ID")) & "* </b><br>" & vbCrLf
            bCI = True
        Else
            strHTML += "Member ID: " & HtmlText(dtHeader.Rows(0)("SUBSCRIBER_ID")) & "<br>" & vbCrLf
        End If

        If dtHeader.Rows(0)("GROUP_ID").ToString <> "" Then strHTML += "Group Number: " & HtmlText(dtHeader.Rows(0)("GROUP_ID")) & "<br>" & vbCrLf
        ' The effective range is written only when EFFECTIVE_DATE has a value. The expiration date
        ' follows the dash even when it is empty.
        If dtHeader.Rows(0)("EFFECTIVE_DATE").ToString <> "" Then strHTML += "Effective: " & HtmlText(dtHeader.Rows(0)("EFFECTIVE_DATE")) & " - " & HtmlText(dtHeader.Rows(0)("EXPIRATION_DATE")) & "<br>" & vbCrLf
        'MEMBER NAME/ADDRESS
        strHTML += "<td class=""width35"">" & vbCrLf
        strHTML += "<h3 class=""blue"">SUBSCRIBER ADDRESS</h3>" & vbCrLf
        strHTML += HtmlText(dtHeader.Rows(0)("SUBSCRIBER_ADDRESS1")) & " <br>" & vbCrLf
        If dtHeader.Rows(0)("SUBSCRIBER_ADDRESS2").ToString <> "" Then strHTML += HtmlText(dtHeader.Rows(0)("SUBSCRIBER_ADDRESS2")) & " <br>" & vbCrLf
        ' State and ZIP appear only together with a non-empty city. Without a city, none of the
        ' three are printed.
        If dtHeader.Rows(0)("SUBSCRIBER_CITY").ToString <> "" Then strHTML += HtmlText(dtHeader.Rows(0)("SUBSCRIBER_CITY")) & ", " & HtmlText(dtHeader.Rows(0)("SUBSCRIBER_STATE")) & " " & HtmlText(dtHeader.Rows(0)("SUBSCRIBER_ZIP")) & " <br>" & vbCrLf
        ' The birthdate has no line break after it, so Gender, when present, follows on the same
        ' line and ends it.
        If dtHeader.Rows(0)("SUBSCRIBER_DOB").ToString <> "" Then strHTML += "Birthdate: " & HtmlText(dtHeader.Rows(0)("SUBSCRIBER_DOB")) & vbCrLf
        If dtHeader.Rows(0)("SUBSCRIBER_GENDER").ToString <> "" Then strHTML += "  Gender: " & HtmlText(dtHeader.Rows(0)("SUBSCRIBER_GENDER")) & "<br>" & vbCrLf
        ' bCI is set by the name checks in both name branches and by the member ID check. It
        ' adds the note that explains the red asterisks.
        If bCI Then strHTML += "<b class=""red"">* Conflicting SUBSCRIBER Info</b><br>" & vbCrLf
        strHTML += "</td>" & vbCrLf
        'PLAN INFO
        strHTML += "<td class=""width30"">" & vbCrLf
        strHTML += "<h3 class=""blue"">KEY INFORMATION</h3>" & vbCrLf
        ' A numeric COPAY is formatted as currency with two decimals in the current culture; for
        ' example, 25 becomes "$25.00" under en-US settings. Non-numeric text is encoded and shown
        ' as stored. A null fails IsNumeric and prints as empty. The COPAY_NW flag adds "(In
        ' Network)" for Y and "(Out of Network)" for N; any other value adds nothing.
        If IsNumeric(dtHeader.Rows(0)("COPAY")) Then
            strHTML += "<b>Co-Pay:</b> " & FormatCurrency(dtHeader.Rows(0)("COPAY"), 2)
            If dtHeader.Rows(0)("COPAY_NW").ToString.Trim = "N" Then
                strHTML += "(Out of Network)"
            ElseIf dtHeader.Rows(0)("COPAY_NW").ToString.Trim = "Y" Then
                strHTML += "(In Network)"
            End If
            strHTML += "<br>" & vbCrLf
        Else
            strHTML += "<b>Co-Pay:</b> " & HtmlText(dtHeader.Rows(0)("COPAY"))
            If dtHeader.Rows(0)("COPAY_NW").ToString.Trim = "N" Then
                strHTML += "(Out of Network)"
            ElseIf dtHeader.Rows(0)("COPAY_NW").ToString.Trim = "Y" Then
                strHTML += "(In Network)"
            End If
            strHTML += "<br>" & vbCrLf
        End If
        ' Same numeric-or-text rule and Y/N network suffix as the co-pay, driven by DEDUCTIBLE and
        ' DEDUCTIBLE_NW.
        If IsNumeric(dtHeader.Rows(0)("DEDUCTIBLE")) Then
            strHTML += "<b>Deductible:</b> " & FormatCurrency(dtHeader.Rows(0)("DEDUCTIBLE"), 2)
            If dtHeader.Rows(0)("DEDUCTIBLE_NW").ToString.Trim = "N" Then
                strHTML += "(Out of Network)"
            ElseIf dtHeader.Rows(0)("DEDUCTIBLE_NW").ToString.Trim = "Y" Then
                strHTML += "(In Network)"
            End If
            strHTML += "<br>" & vbCrLf
        Else
            strHTML += "<b>Deductible:</b> " & HtmlText(dtHeader.Rows(0)("DEDUCTIBLE"))
            If dtHeader.Rows(0)("DEDUCTIBLE_NW").ToString.Trim = "N" Then
                strHTML += "(Out of Network)"
            ElseIf dtHeader.Rows(0)("DEDUCTIBLE_NW").ToString.Trim = "Y" Then
                strHTML += "(In Network)"
            End If
            strHTML += "<br>" & vbCrLf
        End If
        ' Same pattern again, using DEDUCTIBLE_LEFT and its own DEDUCTIBLE_LEFT_NW flag, so each
        ' figure can carry a different network label.
        If IsNumeric(dtHeader.Rows(0)("DEDUCTIBLE_LEFT")) Then
            strHTML += "<b>Deductible Remaining:</b> " & FormatCurrency(dtHeader.Rows(0)("DEDUCTIBLE_LEFT"), 2)
            If dtHeader.Rows(0)("DEDUCTIBLE_LEFT_NW").ToString.Trim = "N" Then
                strHTML += "(Out of Network)"
            ElseIf dtHeader.Rows(0)("DEDUCTIBLE_LEFT_NW").ToString.Trim = "Y" Then
                strHTML += "(In Network)"
            End If
            strHTML += "<br>" & vbCrLf
        Else
            strHTML += "<b>Deductible Remaining:</b> " & HtmlText(dtHeader.Rows(0)("DEDUCTIBLE_LEFT"))
            If dtHeader.Rows(0)("DEDUCTIBLE_LEFT_NW").ToString.Trim = "N" Then
                strHTML += "(Out of Network)"
            ElseIf dtHeader.Rows(0)("DEDUCTIBLE_LEFT_NW").ToString.Trim = "Y" Then
                strHTML += "(In Network)"
            End If
            strHTML += "<br>" & vbCrLf
        End If
        ' HMO is always printed, even when empty. PLAN joins the same line when present; otherwise
        ' a bare line break ends the line.
        strHTML += "<b>HMO:</b> " & HtmlText(dtHeader.Rows(0)("HMO")) & " " & vbCrLf
        If dtHeader.Rows(0)("PLAN_NAME").ToString <> "" Then
            strHTML += "<b>PLAN:</b> " & HtmlText(dtHeader.Rows(0)("PLAN_NAME")) & "<br>" & vbCrLf
        Else
            strHTML += "<br>"
        End If
        strHTML += "</td>" & vbCrLf
        strHTML += "</tr>" & vbCrLf
        strHTML += "</tbody></table>" & vbCrLf
        'Dependent
        If dtHeader.Rows(0)("DEPENDANT_LAST").ToString.Trim <> "" Then
            strHTML += "<table class=""width100 borderTop"">" & vbCrLf
            strHTML += "<tbody><tr><td class=""width35""><h3 class=""blue"">DEPENDANT</h3>" & vbCrLf
            'name
            If dtHeader.Rows(0)("DEPENDANT_MIDDLE").ToString <> "" Then
                strHTML += "Name: " & HtmlText(dtHeader.Rows(0)("DEPENDANT_FIRST")) & " " & HtmlText(dtHeader.Rows(0)("DEPENDANT_MIDDLE")) & " " & HtmlText(dtHeader.Rows(0)("DEPENDANT_LAST")) & "<br>" & vbCrLf
            Else
                strHTML += "Name: " & HtmlText(dtHeader.Rows(0)("DEPENDANT_FIRST")) & " " & HtmlText(dtHeader.Rows(0)("DEPENDANT_LAST")) & "<br>" & vbCrLf
            End If
            'plan
            strHTML += "Plan: " & HtmlText(dtHeader.Rows(0)("DEPENDANT_PLAN")) & "<br>" & vbCrLf
            ' Relationship codes other than the ones listed print no relationship line at all.
            If dtHeader.Rows(0)("DEPENDANT_RELATIONSHIP").ToString.Trim <> "" Then
                Select Case dtHeader.Rows(0)("DEPENDANT_RELATIONSHIP").ToString.Trim
                    Case "01" 'Spouse	01	Spouse of the Insured
                        strHTML += "Dependant Relationship: Spouse <br>" & vbCrLf
                    Case "19" 'Child	19	Child where Insured is Parent or Legal Guardian
                        strHTML += "Dependant Relationship: Child <br>" & vbCrLf
                    Case "20" 'Employee	20	Employee
                        strHTML += "Dependant Relationship: Employee <br>" & vbCrLf
                    Case "21" 'Unknown	21	Unknown
                        strHTML += "Dependant Relationship: Unknown <br>" & vbCrLf
                    Case "39" 'Organ Donor	39	Organ Donor
                        strHTML += "Dependant Relationship: Organ Donor <br>" & vbCrLf
                    Case "40" 'Cadaver Donor	40	Cadaver Donor
                        strHTML += "Dependant Relationship: Cadaver Donor <br>" & vbCrLf
                    Case "53" 'Life Partner	53	Someone with whom you are thought of as being a couple.
                        strHTML += "Dependant Relationship: Life Partner <br>" & vbCrLf
                    Case "G8" 'Other Relationship	G8	Other Relationship
                        strHTML += "Dependant Relationship: Other Relationship <br>" & vbCrLf
                End Select
            End If
            strHTML += "<td class=""width35"">" & vbCrLf
            strHTML += "<h3 class=""blue"">DEPENDANT ADDRESS</h3>" & vbCrLf
            strHTML += HtmlText(dtHeader.Rows(0)("DEPENDANT_ADDRESS1")) & " <br>" & vbCrLf
            If dtHeader.Rows(0)("DEPENDANT_ADDRESS2").ToString <> "" Then strHTML += HtmlText(dtHeader.Rows(0)("DEPENDANT_ADDRESS2")) & " <br>" & vbCrLf
            If dtHeader.Rows(0)("DEPENDANT_CITY").ToString <> "" Then strHTML += HtmlText(dtHeader.Rows(0)("DEPENDANT_CITY")) & ", " & HtmlText(dtHeader.Rows(0)("DEPENDANT_STATE")) & " " & HtmlText(dtHeader.Rows(0)("DEPENDANT_ZIP")) & " <br>" & vbCrLf
            If dtHeader.Rows(0)("DEPENDANT_DOB").ToString <> "" Then strHTML += "Birthdate: " & HtmlText(dtHeader.Rows(0)("DEPENDANT_DOB")) & vbCrLf
            If dtHeader.Rows(0)("DEPENDANT_GENDER").ToString <> "" Then strHTML += "  Gender: " & HtmlText(dtHeader.Rows(0)("DEPENDANT_GENDER")) & "<br>" & vbCrLf
            strHTML += "</td>" & vbCrLf
            strHTML += "<td class=""width30"">" & vbCrLf
            strHTML += "</td>" & vbCrLf
            strHTML += "</tr>" & vbCrLf
            strHTML += "</tbody></table>" & vbCrLf
        End If
        'reject
        If dtHeader.Rows(0)("REJECT_REASON").ToString.Trim <> "" Then
            strHTML += "<table class=""width100 borderTop2""><tbody>" & vbCrLf
            strHTML += "<tr><td><b class=""red"">" & HtmlText(dtHeader.Rows(0)("REJECT_REASON").ToString.Trim)
            If dtHeader.Rows(0)("REJECT_FOLLOWUP").ToString.Trim <> "" Then strHTML += ": " & HtmlText(dtHeader.Rows(0)("REJECT_FOLLOWUP"))
            strHTML += "</b><br></td></tr></tbody></table>"
        End If

        ' The details table and its heading are opened only when detail rows exist. The loop below
        ' writes its rows into this table.
        If dtDetails.Rows.Count > 0 Then
            strHTML += "<table class=""width100 borderTop2""><tbody>" & vbCrLf
            strHTML += "<tr><td colspan=""2""><h3 class=""blue center"">ELIGIBILITY DETAILS</h3></td></tr>" & vbCrLf
        End If

        'BENEFIT DETAILS
        Dim sOldType As String = ""
        Dim sOldNetwork As String = ""
        Dim sOldInsurance As String = ""
        Dim iCount As Integer = 0
        ' Each new service type opens one grid cell. iCount counts cells opened so far, and two
        ' cells share each table row.
        For i = 0 To dtDetails.Rows.Count - 1
            ' A new service type clears the network and coverage trackers. That way their headings
            ' print again under the new type, even when the values equal those of the previous
            ' type.
            If sOldType <> dtDetails.Rows(i)("SERVICE_TYPE_NAME").ToString Then
                sOldInsurance = ""
                sOldNetwork = ""
                ' Example with types A, B, C. For A, iCount is 0, so the first row opens; for B,
                ' iCount is 1 (odd), so only A's cell closes and B shares the row; for C, iCount
                ' is 2 (even), so B's cell and the row close and a new row starts.
                If iCount = 0 Then
                    strHTML += "<tr class=""borderTop"">" & vbCrLf
                ElseIf iCount Mod 2 = 0 Then
                    strHTML += "</td></tr>"
                    strHTML += "<tr class=""borderTop"">" & vbCrLf
                Else
                    strHTML += "</td>" & vbCrLf
                End If

                sOldType = dtDetails.Rows(i)("SERVICE_TYPE_NAME").ToString
                strHTML += "<td class=""width50"">" & vbCrLf
                strHTML += "<h3 class=""blue"">" & HtmlText(sOldType) & "</h3>" & vbCrLf
                If dtDetails.Rows(i)("PLAN_NAME").ToString <> "" Then
                    strHTML += "<b class=""dblue"">" & HtmlText(dtDetails.Rows(i)("PLAN_NAME")) & "</b><br>" & vbCrLf
                End If
                If dtDetails.Rows(i)("INSURANCE_TYPE_NAME").ToString <> "" Then
                    strHTML += "<b class=""dblue"">Insurance Type:" & HtmlText(dtDetails.Rows(i)("INSURANCE_TYPE_NAME")) & "</b><br>" & vbCrLf
                End If
                strHTML += "<div class=""p0l5"">" & vbCrLf
                ' Colour and text come from the first row of the service type only. Codes 1 to 5
                ' show green, 6 to 8 show red, and anything else is plain. Later rows of the same
                ' type do not change this line.
                Select Case dtDetails.Rows(i)("BENEFIT_CODE").ToString
                    Case "1", "2", "3", "4", "5" 'Active-Coverage
                        strHTML += "<b class=""green"">" & HtmlText(dtDetails.Rows(i)("BENEFIT_NAME")) & "</b>  " & vbCrLf
                    Case "6", "7", "8" 'Eligibility unknown(verification is needed)
                        strHTML += "<b class=""red"">" & HtmlText(dtDetails.Rows(i)("BENEFIT_NAME")) & "</b>  " & vbCrLf
                    Case Else
                        strHTML += "<b>" & HtmlText(dtDetails.Rows(i)("BENEFIT_NAME")) & "</b>  " & vbCrLf
                End Select
                ' The authorization note is also taken from the first row of each service type
                ' only.
                If dtDetails.Rows(i)("AUTH_REQUIRED").ToString = "Y" Then
                    strHTML += "<b class=""red"">  -  Auth/Certification Required</b>  " & vbCrLf
                End If
                strHTML += "<br>" & vbCrLf
                iCount += 1
            End If
            'IN NETWORK
            If dtDetails.Rows(i)("IN_NETWORK").ToString = "Z" Then dtDetails.Rows(i)("IN_NETWORK") = "W"
            If sOldNetwork <> dtDetails.Rows(i)("IN_NETWORK").ToString Then
                sOldNetwork = dtDetails.Rows(i)("IN_NETWORK").ToString
                Select Case sOldNetwork
                    Case "Y"
                        strHTML += "<b class=""dblue"">IN NETWORK BENEFITS</b><br>" & vbCrLf
                    Case "N"
                        strHTML += "<b class=""dblue"">OUT OF NETWORK BENEFITS</b><br>" & vbCrLf
                    ' Values other than Y and N still update sOldNetwork, so a later Y or N row in
                    ' the same type prints its heading.
                    Case "W", "Z"
                End Select
            End If
            'Coverage
            If sOldInsurance <> dtDetails.Rows(i)("COVERAGE_NAME").ToString Then
                sOldInsurance = dtDetails.Rows(i)("COVERAGE_NAME").ToString

                strHTML += "<b class=""lblue""> " & HtmlText(sOldInsurance) & " </b><br>" & vbCrLf
            End If
            'NAMES AND AMOUNT
            If dtDetails.Rows(i)("TIME_QUALIFIER").ToString <> "" Then
                ' NOTES, when present, follow the time name after a single space, on the same
                ' line.
                If dtDetails.Rows(i)("NOTES").ToString <> "" Then
                    strHTML += "<b> " & HtmlText(dtDetails.Rows(i)("BENEFIT_NAME")) & "</b>: " & If(IsNumeric(dtDetails.Rows(i)("AMOUNT")), FormatCurrency(dtDetails.Rows(i)("AMOUNT"), 2), HtmlText(dtDetails.Rows(i)("AMOUNT"))) & "/" & HtmlText(dtDetails.Rows(i)("TIME_NAME")) & " " & HtmlText(dtDetails.Rows(i)("NOTES")) & "<br>" & vbCrLf
                Else
                    strHTML += "<b> " & HtmlText(dtDetails.Rows(i)("BENEFIT_NAME")) & "</b>: " & If(IsNumeric(dtDetails.Rows(i)("AMOUNT")), FormatCurrency(dtDetails.Rows(i)("AMOUNT"), 2), HtmlText(dtDetails.Rows(i)("AMOUNT"))) & "/" & HtmlText(dtDetails.Rows(i)("TIME_NAME")) & "<br>" & vbCrLf
                End If
            End If


        Next
        ' This closes the last open cell and row once at least one service type was written. With
        ' no detail rows, nothing is added here.
        If iCount > 0 Then
            strHTML += "</td></tr>" & vbCrLf
        End If
        strHTML += "</body></html>" & vbCrLf

        Return strHTML
    End Function

    ''' <summary>
    ''' Convert.ToString turns DBNull and Nothing into "" and other values into their
    ''' current-culture text. HtmlEncode then escapes characters such as &lt;, &gt; and &amp;, so
    ''' database values show as text instead of being read as markup. It uses no form state, which
    ''' is why it can be Shared.
    ''' </summary>
    Private Shared Function HtmlText(ByVal value As Object) As String
        Return System.Net.WebUtility.HtmlEncode(Convert.ToString(value))
    End Function

End Class
