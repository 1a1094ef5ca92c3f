' Runs a real-time eligibility check by sending the 270 request text from txt270 to a
' clearinghouse and showing the returned 271. It finds which EDI connection to use, from the
' selected insurance or else from preferences, then loads that connection's code, login, address,
' token and service ID. One of three posting styles is picked by the connection code. The reply is
' split into an HTML part and a 271 part, and both are stored on the ELIGIBILITY row and written
' to two HTML files that the result viewers load. Finally it sets up the create-patient button,
' refreshes the calling form and shows the HTML report tab.
Imports System.ComponentModel.Design
Imports System.Data.SqlClient
Imports System.IO
Imports System.Net
Imports DevExpress.XtraRichEdit.Commands
Imports Newtonsoft.Json.Linq
Imports DevExpress.XtraEditors
Imports Ionic.Zip
Imports DevExpress.XtraRichEdit
Imports DevExpress.XtraReports
Imports DevExpress.XtraEditors.CalendarControl

Partial Public Class frmEligibility
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' sSource selects the behaviour: only "NP" looks up the insurance's own EDI connection, and
    ''' "EP", "NP" and "NI" each set the create-patient button differently at the end.
    ''' </summary>
    Private Sub CheckEligibility(sSource As String)
        Dim sResponse As String = ""
        Dim responseStream As Stream
        Dim reader As StreamReader
        Dim request As WebRequest
        Dim response As WebResponse
        Dim sResponseHTML As String = ""
        Dim sHTML As String = ""
        ' -1 means no EDI connection has been found yet, and the later steps test for it.
        Dim iEDIUID As Integer = -1
        Dim sQCode As String = ""
        Dim sToken As String = ""
        Dim sServiceID As String = ""
        Dim byteData As Byte()
        Dim dataStream As Stream
        Dim sPostData As String = ""
        Dim s270, sHTMLFile, sHTMLByCoverageFile, sUserName, sPassword, sAddress As String
        ' Both result files sit under the machine-wide application data folder, so every user of
        ' the machine writes to the same two files.
        Dim sAppData As String = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData)
        sHTMLFile = modNotepad.EndingSlash(sAppData) & "SELRABEX\Phoenix\EligResponse.html"
        sAppData = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData)
        sHTMLByCoverageFile = modNotepad.EndingSlash(sAppData) & "SELRABEX\Phoenix\EligResponseByCoverage.html"
        sUserName = "<username>"
        sPassword = "<password>"
        sAddress = "https://qa2.ediinsight.com/transfer/rt_elig.php?output=HTML"

        ' The audit entry is written before any lookup, so a check is logged even when it stops
        ' early for lack of a connection or reply.
        modMain.AuditTrail("ELIGIBILITY", "A", "ELIGIBILITY", CInt(sBatchID), "Checked Eligibility for Patient: " & sPatientLast & ", " & sPatientFirst, "", "", "")

        If sSource = "NP" And IsNumeric(lupInsurance.EditValue) Then
            Using cmd As New SqlCommand("SELECT [RT_EDI] FROM [INSURANCE] WHERE UID = @UID", modMain.cnLocal)
                cmd.Parameters.AddWithValue("@UID", lupInsurance.EditValue)
                Try
                    Using rdr As SqlDataReader = cmd.ExecuteReader()
                        While rdr.Read()
                            ' The loop keeps the last numeric value it reads; a NULL or
                            ' non-numeric RT_EDI leaves iEDIUID at -1, so the preferences lookup
                            ' below runs.
                            If IsNumeric(rdr(0)) Then iEDIUID = CInt(rdr(0))
                        End While
                    End Using
                Catch ex As Exception
                    MsgBox(ex.Message, MsgBoxStyle.OkOnly)
                End Try
            End Using
        End If

        ' This runs when the insurance has no connection or the source is not "NP", using the
        ' practice-wide setting instead.
        If iEDIUID = -1 Then
            Using cmd As New SqlCommand("SELECT [RT_EDI] FROM [PREFERENCES]", modMain.cnLocal)
                Try
                    Using rdr As SqlDataReader = cmd.ExecuteReader()
                        While rdr.Read()
                            If IsNumeric(rdr(0)) Then iEDIUID = CInt(rdr(0))
                        End While
                    End Using
                Catch ex As Exception
                    MsgBox(ex.Message, MsgBoxStyle.OkOnly)
                End Try
            End Using
        End If

        ' The message tells "NP" callers that both the insurance and preferences were checked, and
        ' tells other callers that only preferences were.
        If iEDIUID = -1 And sSource = "NP" Then
            MsgBox("There are no EDI Connections associated with this insurance company, and there are no EDI Connections Associated with this practice in preferences. We need this information to communicate with the clearinghouse", MsgBoxStyle.OkOnly, "Unable to run Real Time Eligibility")
        ElseIf iEDIUID = -1 Then
            MsgBox("There are no EDI Connections associated with this practice in preferences. We need this information to communicate with the clearinghouse", MsgBoxStyle.OkOnly, "Unable to run Real Time Eligibility")
        Else
            ' TOP 1 with ORDER BY FILE_TYPE prefers the '270' row over the '837P' row, because as
            ' strings '2' sorts before '8'; the 837P settings are used only when the connection
            ' has no 270 row.
            Using cmd As New SqlCommand("SELECT TOP 1 EDI_HEADER.QCODE, EDI_DETAIL.* FROM EDI_DETAIL INNER JOIN EDI_HEADER ON EDI_DETAIL.EDI_UID = EDI_HEADER.UID WHERE EDI_UID = @UID AND FILE_TYPE IN ('837P', '270') ORDER BY FILE_TYPE", modMain.cnLocal)
                cmd.Parameters.AddWithValue("@UID", iEDIUID)
                Try
                    Using rdr As SqlDataReader = cmd.ExecuteReader()
                        ' The values read here overwrite the defaults set above; if no row
                        ' matches, those defaults stay and sQCode stays empty, so the last posting
                        ' branch is taken.
                        While rdr.Read()
                            sQCode = rdr("QCODE").ToString()
                            sUserName = rdr("USER_NAME").ToString()
                            sPassword = rdr("PASSWORD").ToString()
                            sAddress = rdr("ADDRESS").ToString()
                            sToken = rdr("TOKEN").ToString()
                            sServiceID = rdr("SERVICE_ID").ToString()
                        End While
                    End Using
                Catch ex As Exception
                    MsgBox(ex.Message, MsgBoxStyle.OkOnly)
                    ' A failed connection lookup ends the check before the wait cursor is set, so
                    ' there is no cursor to reset here.
                    Exit Sub
                End Try
            End Using

            ' A service ID is fetched only for this connection code, and only when none is stored
            ' and a token exists; without a token the empty service ID is simply posted as is.
            If sQCode = "ETACTICS" And sServiceID = "" And sToken <> "" Then
                request = WebRequest.Create("https://auth.etacticsinc.com/cgi-bin/api/getservices")
                request.Method = "POST"
                request.ContentType = "application/x-www-form-urlencoded"
                byteData = System.Text.Encoding.UTF8.GetBytes("token=" & WebUtility.UrlEncode(sToken) & "&wsUserid=" & WebUtility.UrlEncode(sUserName) & "&wsPassword=" & WebUtility.UrlEncode(sPassword))
                request.ContentLength = byteData.Length
                dataStream = request.GetRequestStream()
                dataStream.Write(byteData, 0, byteData.Length)
                dataStream.Close()
                Try
                    response = request.GetResponse()
                    responseStream = response.GetResponseStream()
                    reader = New StreamReader(responseStream)
                    sResponse = reader.ReadToEnd()
                    reader.Close()
                    response.Close()
                    ' If the request or parsing fails, sServiceID stays empty and the check stops
                    ' at the message below.
                    sServiceID = GetJsonField(sResponse, "serviceid")
                Catch ex As Exception
                    MsgBox(ex.Message, MsgBoxStyle.OkOnly)
                End Try

                If sServiceID <> "" Then
                    ' The fetched ID is saved on the connection's 270 row, so later checks skip
                    ' this lookup when that row is the one loaded.
                    Using cmd As New SqlCommand("UPDATE EDI_DETAIL SET SERVICE_ID=@SERVICEID WHERE EDI_UID=@UID AND FILE_TYPE='270'", modMain.cnLocal)
                        cmd.Parameters.AddWithValue("@SERVICEID", sServiceID)
                        cmd.Parameters.AddWithValue("@UID", iEDIUID)
                        Try
                            cmd.ExecuteNonQuery()
                        Catch ex As Exception
                            MsgBox(ex.Message, MsgBoxStyle.OkOnly)
                        End Try
                    End Using
                Else
                    MsgBox("This clearinghouse requires a service ID, which we were unable to procure. Please contact your clearinghouse to obtain this and add it to the EDI Connections", MsgBoxStyle.OkOnly)
                    Exit Sub
                End If
            End If

            ' Every early exit from here on resets the cursor before leaving.
            Me.Cursor = Cursors.WaitCursor

            If sQCode = "ETACTICS" Then
                ' Carriage returns and line feeds are removed from the 270 text before it is
                ' URL-encoded into the wsRequest field with the token, login and service ID.
                s270 = txt270.Text.Replace(vbLf, "")
                s270 = s270.Replace(vbCr, "")
                sPostData = "token=" & WebUtility.UrlEncode(sToken) & "&wsUserid=" & WebUtility.UrlEncode(sUserName) & "&wsPassword=" & WebUtility.UrlEncode(sPassword) & "&service_id=" & WebUtility.UrlEncode(sServiceID) & "&wsRequest=" & WebUtility.UrlEncode(s270)
                byteData = System.Text.Encoding.UTF8.GetBytes(sPostData)
                request = WebRequest.Create(sAddress)
                request.Method = "POST"
                request.ContentType = "application/x-www-form-urlencoded"
                request.ContentLength = byteData.Length
                dataStream = request.GetRequestStream()
                dataStream.Write(byteData, 0, byteData.Length)
                dataStream.Close()
                Try
                    response = request.GetResponse()
                    responseStream = response.GetResponseStream()
                    reader = New StreamReader(responseStream)
                    sResponse = reader.ReadToEnd()
                    reader.Close()
                    response.Close()
                Catch ex As Exception
                    MsgBox(ex.Message, MsgBoxStyle.OkOnly)
                End Try

                ' An empty reply, whether from a failed request or an empty body, stops the check
                ' with a message instead of storing and displaying an empty result.
                If sResponse <> "" Then
                    If File.Exists(sHTMLFile) Then File.Delete(sHTMLFile)
                    ' The reply holds both an HTML rendering and the raw 271; they are separated
                    ' here, and the 271 goes into txt271, which every later step reads.
                    sResponseHTML = GetHTMLPart(sResponse)
                    txt271.Text = Get271Part(sResponse)
                Else
                    MsgBox("We did not get a response from the server for our request. Perhaps try again later! If the problem persists, reach out to support please!", MsgBoxStyle.OkOnly)
                    Me.Cursor = Cursors.Default
                    Exit Sub
                End If
            ElseIf sQCode = "TRIZETTO" Then
                ' This branch builds the same form-encoded body and reads the reply the same way
                ' as the branch above.
                s270 = txt270.Text.Replace(vbLf, "")
                s270 = s270.Replace(vbCr, "")
                sPostData = "token=" & WebUtility.UrlEncode(sToken) & "&wsUserid=" & WebUtility.UrlEncode(sUserName) & "&wsPassword=" & WebUtility.UrlEncode(sPassword) & "&service_id=" & WebUtility.UrlEncode(sServiceID) & "&wsRequest=" & WebUtility.UrlEncode(s270)
                byteData = System.Text.Encoding.UTF8.GetBytes(sPostData)
                request = WebRequest.Create(sAddress)
                request.Method = "POST"
                request.ContentType = "application/x-www-form-urlencoded"
                request.ContentLength = byteData.Length
                dataStream = request.GetRequestStream()
                dataStream.Write(byteData, 0, byteData.Length)
                dataStream.Close()
                Try
                    response = request.GetResponse()
                    responseStream = response.GetResponseStream()
                    reader = New StreamReader(responseStream)
                    sResponse = reader.ReadToEnd()
                    reader.Close()
                    response.Close()
                Catch ex As Exception
                    MsgBox(ex.Message, MsgBoxStyle.OkOnly)
                End Try

                If sResponse <> "" Then
                    If File.Exists(sHTMLFile) Then File.Delete(sHTMLFile)
                    sResponseHTML = GetHTMLPart(sResponse)
                    txt271.Text = Get271Part(sResponse)
                Else
                    MsgBox("We did not get a response from the server for our request. Perhaps try again later! If the problem persists, reach out to support please!", MsgBoxStyle.OkOnly)
                    Me.Cursor = Cursors.Default
                    Exit Sub
                End If
            Else
                ' A network or HTTP error in this branch is shown, the wait cursor is reset and the
                ' check stops.
                byteData = System.Text.Encoding.UTF8.GetBytes(txt270.Text)
                ' Unlike the other two branches, the 270 text is posted unencoded as the whole
                ' body, and the login is sent as request credentials instead of form fields.
                request = WebRequest.Create(sAddress)
                request.Method = "POST"
                request.ContentType = "application/x-www-form-urlencoded"
                request.Credentials = New NetworkCredential(sUserName, sPassword)
                request.ContentLength = byteData.Length
                Try
                    dataStream = request.GetRequestStream()
                    dataStream.Write(byteData, 0, byteData.Length)
                    dataStream.Close()
                    response = request.GetResponse()
                    responseStream = response.GetResponseStream()
                    reader = New StreamReader(responseStream)
                    sResponse = reader.ReadToEnd()
                    reader.Close()
                    response.Close()
                Catch ex As Exception
                    MsgBox(ex.Message, MsgBoxStyle.OkOnly)
                    Me.Cursor = Cursors.Default
                    Exit Sub
                End Try
                ' This branch does not test for an empty reply; an empty body still goes through
                ' the split and on to the database and display steps.
                If File.Exists(sHTMLFile) Then File.Delete(sHTMLFile)
                sResponseHTML = GetHTMLPart(sResponse)
                txt271.Text = Get271Part(sResponse)
            End If

            ' The 271 details are saved before the HTML is built and before the ELIGIBILITY row is
            ' updated with it.
            UpdateDatabaseWith271Details(txt271.Text, sSource)
            sHTML = Convert271ToHTML(txt271.Text)

            Using cmd As New SqlCommand("UPDATE ELIGIBILITY SET RESPONSE_HTML=@RESPONSE_HTML, HTML=@HTML WHERE UID=@UID", modMain.cnLocal)
                cmd.Parameters.AddWithValue("@RESPONSE_HTML", sResponseHTML)
                cmd.Parameters.AddWithValue("@HTML", sHTML)
                ' iEligibilityUID is a form-level value that this method does not set, so the row
                ' it points to must already be chosen when this runs.
                cmd.Parameters.AddWithValue("@UID", iEligibilityUID)
                Try
                    cmd.ExecuteNonQuery()
                Catch ex As Exception
                    MsgBox(ex.Message, MsgBoxStyle.OkOnly)
                End Try
            End Using

            sHTML = Convert271ToHTML(txt271.Text)
            ' Deleting first matters because AppendAllText would otherwise add this result after
            ' whatever the file already holds.
            If File.Exists(sHTMLFile) Then File.Delete(sHTMLFile)
            File.AppendAllText(sHTMLFile, sHTML)
            ' The viewer loads from the file path, so the file must be fully written before this
            ' call.
            rtfResults.LoadDocument(sHTMLFile)

            If File.Exists(sHTMLByCoverageFile) Then File.Delete(sHTMLByCoverageFile)
            ' The second view groups the same 271 by coverage and goes through its own file and
            ' viewer.
            sHTML = Convert271ToHTMLByCoverage(txt271.Text)
            File.AppendAllText(sHTMLByCoverageFile, sHTML)
            rtbByCoverage.LoadDocument(sHTMLByCoverageFile)

            Me.Cursor = Cursors.Default

            ' Any other source value leaves the button's text and enabled state as they were.
            If sSource = "EP" Then
                cmdCreatePatient.Enabled = False
            ElseIf sSource = "NP" Then
                cmdCreatePatient.Text = "Create Patient From Result"
                cmdCreatePatient.Enabled = True
            ElseIf sSource = "NI" Then
                cmdCreatePatient.Text = "Create Patient and Insurance From Result"
                cmdCreatePatient.Enabled = True
            End If

            lcgResults.Expanded = True

            ' The caller is told apart by its form Name, and only frmPatient and frmApptDetails
            ' are asked to reload their eligibility data.
            If frmPassedInForm IsNot Nothing Then
                If frmPassedInForm.Name = "frmPatient" Then
                    Dim frm As frmPatient = CType(frmPassedInForm, frmPatient)
                    frm.FillEligibility()
                ElseIf frmPassedInForm.Name = "frmApptDetails" Then
                    Dim frm As frmApptDetails = CType(frmPassedInForm, frmApptDetails)
                    frm.FillEligibility()
                End If
            End If

            ' The HTML report tab is shown last, after both viewers have loaded their documents.
            tabbedControlGroupResults.SelectedTabPage = lcgHTMLReport
        End If
    End Sub
End Class
