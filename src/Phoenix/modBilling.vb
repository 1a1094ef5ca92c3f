' Builds outgoing billing files from stored report templates: X12 837 claim files and plain-text
' patient statements. Both generators take a comma-separated list of bill numbers and a report
' UID, take the next batch number from MAX(BATCHID)+1, and render the template through
' ProcessFileMakerReport. They then look up the EDI connection row, which decides how the file is
' named, written, optionally zipped and recorded, and whether it is handed to RunFTPProfile or,
' for statements, uploaded over HTTP. Claim text also passes through AnsiPostFormats, which uses
' GetFieldValue and InsertFieldValue to renumber HL loops, drop empty segments and reset SE counts
' and CLM totals. Statements first run StatementPrep, which stores per-case balances and aging on
' PATIENT_CASE. Every query runs on the shared connection cnLocal, and database errors are caught
' and shown in message boxes.
Imports Newtonsoft.Json
Imports System.IO
Imports System.Net
Imports System.Data.SqlClient
Imports Ionic.Zip
Imports System.Text.RegularExpressions

''' <summary>
''' Nothing here opens cnLocal, and every command executes directly on it, so the shared connection
''' must already be open before any routine below runs; ADO.NET throws when a command executes on a
''' closed connection.
''' </summary>
Module modBilling

#Region "Electronic Claims"

#Region "Claim Generation"

    ''' <summary>
    ''' Produces one 837 claim file for the listed bills using report iReportUID. The order matters:
    ''' the batch number comes first because the template, the file name and the zip name all embed
    ''' it. The rendered text is post-formatted and must exceed 200 characters, or nothing is
    ''' written, recorded or sent. The receiver comes from the report, falling back to the claim
    ''' default in PREFERENCES, and the first matching EDI_DETAIL row drives naming, writing,
    ''' zipping and sending.
    ''' </summary>
    Public Sub Generate837(ByVal sBillNumbers As String, ByVal iReportUID As Integer)

        ' Kept as text because it is spliced into names with Right(); "1000" survives only when
        ' the query below fails.
        Dim sBatchID As String = "1000"
        ' Filled from REPORT_HEADER.NAME further down and used only in the history text.
        Dim sEDIConnectionName As String = ""
        ' ISNULL makes an empty ANSI_FILES give 1000, so the first batch is 1001; a MAX of 1041
        ' gives 1042.
        Using cmTemp As New SqlCommand("SELECT ISNULL(MAX(BATCHID), 1000) FROM ANSI_FILES", cnLocal)
            Try
                Using sdrTemp As SqlDataReader = cmTemp.ExecuteReader
                    Do While sdrTemp.Read
                        ' The sum is numeric and is turned back into text on assignment.
                        sBatchID = sdrTemp(0) + 1
                    Loop
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Using

        ' An empty string comes back when the report or its data is missing, and the length test
        ' below then ends the run.
        Dim sANSIClaimDataFile As String = ProcessFileMakerReport(sBillNumbers, iReportUID, sBatchID)
        ' Post-formatting runs before the length check, so the check sees the text after empty
        ' segments have been removed and SE01 and CLM02 have been reset.
        sANSIClaimDataFile = AnsiPostFormats(sANSIClaimDataFile)

        ' Text of 200 characters or fewer counts as having no claims: no file, ANSI_FILES row,
        ' history entry or transmission is produced, and no message is shown.
        If sANSIClaimDataFile.Length > 200 Then

            Dim dtEDIDetail As New DataTable("EDI_DETAIL")
            'Get EDI Detail
            Dim iEDIUID As Integer = -1
            ' EDI_CONNECTION on the report picks the receiver. If no row matches, iEDIUID stays -1
            ' and the PREFERENCES fallback is tried.
            Using cmTemp As New SqlCommand("SELECT EDI_CONNECTION, NAME FROM REPORT_HEADER WHERE UID=@REPORTUID", cnLocal)
                cmTemp.Parameters.AddWithValue("@REPORTUID", iReportUID)
                Try
                    Using sdrTemp As SqlDataReader = cmTemp.ExecuteReader
                        Do While sdrTemp.Read
                            iEDIUID = sdrTemp(0)
                            sEDIConnectionName = sdrTemp(1)
                        Loop
                    End Using
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            End Using


            ' Fallback to the default claim receiver; if PREFERENCES returns several rows, the
            ' last one read wins.
            If iEDIUID < 0 Then
                Using cmTemp As New SqlCommand("SELECT CLAIM_EDI FROM PREFERENCES", cnLocal)
                    Try
                        Using sdrTemp As SqlDataReader = cmTemp.ExecuteReader
                            Do While sdrTemp.Read
                                iEDIUID = sdrTemp(0)
                            Loop
                        End Using
                    Catch ex As Exception
                        MsgBox(ex.Message)
                    End Try
                End Using
            End If

            ' A value still at -1 means neither source named a receiver, so the run stops before
            ' any file is written, and the computed batch number goes unused.
            If iEDIUID < 0 Then
                MsgBox("There was no EDI Receiver Set up for this Report, nor was there a default EDI Receiver Set up for Claims in Preferences. This file will not be produced")
                Exit Sub
            End If

            ' A receiver may hold several EDI_DETAIL rows; only those of type 837P or of the
            ' report's own FILE_TYPE qualify, and TOP 1 with FILE_TYPE DESC keeps the match that
            ' sorts highest.
            Using cmTemp As New SqlCommand("SELECT TOP 1 * FROM EDI_DETAIL WHERE EDI_UID=@EDI_UID AND (FILE_TYPE = '837P' OR FILE_TYPE = (SELECT FILE_TYPE FROM REPORT_HEADER WHERE UID=@REPORTUID)) ORDER BY FILE_TYPE DESC", cnLocal)
                cmTemp.Parameters.AddWithValue("@EDI_UID", iEDIUID)
                cmTemp.Parameters.AddWithValue("@REPORTUID", iReportUID)

                Try
                    Using sdrTemp As SqlDataReader = cmTemp.ExecuteReader
                        dtEDIDetail.Load(sdrTemp)
                    End Using
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            End Using

            Dim rECData As DataRow
            ' Only the first row is used; with no qualifying row, nothing is written, recorded or
            ' sent, and no message is shown.
            If dtEDIDetail.Rows.Count > 0 Then

                Dim sEDIFileName As String = ""

                rECData = dtEDIDetail.Rows(0)

                ' ToString turns DBNull into an empty string, which each test below reads as "not
                ' set".
                Dim sRename As String = rECData("RENAME").ToString
                Dim sCompress As String = rECData("COMPRESS").ToString
                Dim sEncryptPass As String = rECData("ENCRYPTION_PASSWORD").ToString


                Dim sFilePath As String = rECData("FILE_PATH").ToString

                ' RENAME is a name template. Date tokens are replaced first, then a run of # is
                ' filled from the right end of the batch number.
                If sRename <> "" Then

                    If sRename.Contains("{YYYYMMDD}") Then sRename = sRename.Replace("{YYYYMMDD}", Now.ToString("yyyyMMdd"))
                    If sRename.Contains("{YYMMDD}") Then sRename = sRename.Replace("{YYMMDD}", Now.ToString("yyMMdd"))
                    ' The hour, minute and second tokens are written with a four-digit year, so
                    ' {YYMMDDHH} expands to ten digits while {YYMMDD} gives six.
                    If sRename.Contains("{YYMMDDHH}") Then sRename = sRename.Replace("{YYMMDDHH}", Now.ToString("yyyyMMddHH"))
                    If sRename.Contains("{YYMMDDHHMM}") Then sRename = sRename.Replace("{YYMMDDHHMM}", Now.ToString("yyyyMMddHHmm"))
                    If sRename.Contains("{YYMMDDHHMMSS}") Then sRename = sRename.Replace("{YYMMDDHHMMSS}", Now.ToString("yyyyMMddHHmmss"))

                    ' Only the longest # run present is replaced, wherever it occurs, and Right()
                    ' returns the whole batch when the run is longer than it. With batch 1042,
                    ' "CLM######.txt" becomes "CLM1042.txt", "CLM##.txt" becomes "CLM42.txt", and
                    ' "A###B#" becomes "A042B#".
                    If InStr(1, sRename, "#") > 0 Then
                        If InStr(1, sRename, "######") > 0 Then
                            sRename = Replace(sRename, "######", Right(sBatchID, 6))
                        ElseIf InStr(1, sRename, "#####") > 0 Then
                            sRename = Replace(sRename, "#####", Right(sBatchID, 5))
                        ElseIf InStr(1, sRename, "####") > 0 Then
                            sRename = Replace(sRename, "####", Right(sBatchID, 4))
                        ElseIf InStr(1, sRename, "###") > 0 Then
                            sRename = Replace(sRename, "###", Right(sBatchID, 3))
                        ElseIf InStr(1, sRename, "##") > 0 Then
                            sRename = Replace(sRename, "##", Right(sBatchID, 2))
                        Else
                            sRename = Replace(sRename, "#", Right(sBatchID, 1))
                        End If
                    End If
                    sEDIFileName = sRename
                Else
                    ' With batch 1042 the default is CLAIMS_<yyMMdd>_<HHmmss>_Batch_1042.txt;
                    ' ANSI_FILES records this bare name, not the full path.
                    sEDIFileName = "CLAIMS_" & Now.ToString("yyMMdd") & "_" & Now.ToString("HHmmss") & "_Batch_" & sBatchID & ".txt"
                End If

                ' FILE_OPTIONS controls only the disk copy: a non-numeric, zero or negative value
                ' writes nothing, any positive value writes the file, and 2 also opens it. The
                ' database row, history entry and transmission below run either way.
                If IsNumeric(rECData("FILE_OPTIONS")) = True Then
                    If rECData("FILE_OPTIONS") > 0 Then

                        ' An empty or missing FILE_PATH falls back to a fixed folder under
                        ' C:\ProgramData, which is created one level at a time.
                        If Directory.Exists(sFilePath) = False Then
                            sFilePath = "C:\ProgramData\SELRABEX\PHX\ANSIFILES"
                            'Check for Directories
                            If Directory.Exists("C:\ProgramData\SELRABEX\") = False Then Directory.CreateDirectory("C:\ProgramData\SELRABEX\")
                            If Directory.Exists("C:\ProgramData\SELRABEX\PHX") = False Then Directory.CreateDirectory("C:\ProgramData\SELRABEX\PHX")
                            If Directory.Exists("C:\ProgramData\SELRABEX\PHX\ANSIFILES") = False Then Directory.CreateDirectory("C:\ProgramData\SELRABEX\PHX\ANSIFILES")
                        End If

                        Dim sFileName As String = EndingSlash(sFilePath) & sEDIFileName

                        ' Rewrites the line breaks so the disk file holds one segment per line:
                        ' every CRLF is removed, then a CRLF is added after each ~. The variable
                        ' keeps this form, which is why the insert below strips CRLF again.
                        sANSIClaimDataFile = sANSIClaimDataFile.Replace(vbCrLf, "")
                        sANSIClaimDataFile = sANSIClaimDataFile.Replace("~", "~" & vbCrLf)

                        ' A file of the same name, for example from a RENAME template with no date
                        ' or batch token, is replaced.
                        If File.Exists(sFileName) = True Then
                            File.Delete(sFileName)
                        End If
                        File.WriteAllText(sFileName, sANSIClaimDataFile)

                        If rECData("FILE_OPTIONS") = 2 Then
                            Process.Start(sFileName)
                        End If

                        ' Zipping needs the written file, so COMPRESS has no effect when
                        ' FILE_OPTIONS skipped the disk copy.
                        If sCompress <> "" Then
                            If File.Exists(sFileName) = True Then

                                ' The zip name takes at most four #: batch 1042 turns "CLM###.zip"
                                ' into "CLM042.zip". A name without "\" is placed in sFilePath.
                                If sCompress.Contains("####") Then
                                    sCompress = sCompress.Replace("####", Right(sBatchID, 4))
                                ElseIf sCompress.Contains("###") Then
                                    sCompress = sCompress.Replace("###", Right(sBatchID, 3))
                                ElseIf sCompress.Contains("##") Then
                                    sCompress = sCompress.Replace("##", Right(sBatchID, 2))
                                Else
                                    sCompress = sCompress.Replace("#", Right(sBatchID, 1))
                                End If

                                If sCompress.Contains("\") = False Then
                                    sCompress = EndingSlash(sFilePath) & sCompress
                                End If

                                If File.Exists(sCompress) = True Then
                                    File.Delete(sCompress)
                                End If

                                ' The status label shows progress, then the zip path once the zip
                                ' is saved.
                                frmMain2.lblCurrentAction.Text = "Compressing File!"
                                ' The entry is stored at the zip root, with an empty directory
                                ' path, and is password-protected when ENCRYPTION_PASSWORD is set;
                                ' the plain text file stays beside the zip.
                                Using zip1 As ZipFile = New ZipFile()
                                    zip1.AddFile(sFileName, "")

                                    If sEncryptPass <> "" Then
                                        zip1.Password = sEncryptPass
                                    End If

                                    zip1.Save(sCompress)
                                End Using
                                frmMain2.lblCurrentAction.Text = sCompress

                            End If
                        End If
                    End If
                End If

                'Write to the Database
                Dim iANSIUID As Integer = -1
                ' Archives the batch in ANSI_FILES. SELECT @@IDENTITY returns the new row's
                ' identity as the scalar, and that id is named in the history entry and handed to
                ' RunFTPProfile. If the insert fails, iANSIUID stays -1 and is passed on all the
                ' same.
                Using cmTemp As New SqlCommand("INSERT INTO [ANSI_FILES] ([BATCHID],[FILE_TYPE],[FILE_DIRECTION],[FILE_TEXT], [FILE_DATE], [FILE_NAME]) " &
                                                     "VALUES (@BATCHID,@FILE_TYPE,@FILE_DIRECTION,@FILE_TEXT,@FILE_DATE, @FILE_NAME); SELECT @@IDENTITY", cnLocal)
                    cmTemp.Parameters.AddWithValue("@BATCHID", sBatchID)
                    cmTemp.Parameters.AddWithValue("@FILE_TYPE", "837")
                    cmTemp.Parameters.AddWithValue("@FILE_DIRECTION", 1)
                    ' FILE_TEXT is stored without line breaks, unlike the disk copy.
                    cmTemp.Parameters.AddWithValue("@FILE_TEXT", sANSIClaimDataFile.Replace(vbCrLf, ""))
                    cmTemp.Parameters.AddWithValue("@FILE_DATE", Now)
                    cmTemp.Parameters.AddWithValue("@FILE_NAME", sEDIFileName)
                    Try
                        iANSIUID = cmTemp.ExecuteScalar
                    Catch ex As Exception
                        MsgBox(ex.Message)
                    End Try
                End Using

                ' Called once with the whole bill list; the entry carries the ANSI_FILES id, the
                ' report's NAME, the report UID and the batch.
                WriteBillingHxMultiBill(sBillNumbers, 0, "CLM_ECLAIM_CE", "Claim File " & iANSIUID & " Generated using " & sEDIConnectionName, "Report ID:" & iReportUID, "", "Batch ID:" & sBatchID)

                'Prep Send 
                ' 0=Stored Drive 
                ' 1=FTP/SFTP Profile, 
                ' 2=Store drive/explore, 
                ' 3=email, 
                ' 4= cloud
                Select Case rECData("COMM_METHOD")
                    ' Methods 0 to 2 send only when ADDRESS, USER_NAME and either PASSWORD or
                    ' KEY_FILE are non-empty; RunFTPProfile then gets the connection's EDI_UID and
                    ' a one-item list holding the new ANSI_FILES id. Methods 3 and 4 do nothing
                    ' here.
                    Case 0, 1, 2
                        If rECData("ADDRESS").ToString <> "" And rECData("USER_NAME").ToString <> "" And (rECData("PASSWORD").ToString <> "" Or rECData("KEY_FILE").ToString <> "") Then
                            Dim lstClaimIDs As New List(Of Integer)
                            lstClaimIDs.Add(iANSIUID)
                            frmMain2.RunFTPProfile(rECData("EDI_UID"), lstClaimIDs)
                        End If
                    Case 3
                    Case 4
                End Select

            End If


        End If

    End Sub

#End Region

#Region "Text Statement Files"

    ''' <summary>
    ''' Stores statement totals per case. Bills are summed by CASEID and joined to an aging view
    ''' chosen by PREFERENCES.STATEMENT_AGE_BY, and each case's PATIENT_CASE row gets charges,
    ''' payments, both balances and five aging buckets. Returns True when every step ran and False
    ''' at the first failed query. No return type is declared, so the result is an Object.
    ''' </summary>
    Public Function StatementPrep(ByVal sBillings As String)

        ' Payments add the four payment columns, and the insurance balance adds the three payer
        ' balances. ISNULL keeps one empty column from nulling a sum: 50 in patient payments and
        ' 120 in primary payments count as 170.
        Dim sSQL As String = "SELECT BILLING_HEADER.CASEID, SUM(ISNULL(BILLING_HEADER.CHARGES, 0)) AS TOTAL_CHARGES, SUM(ISNULL(BILLING_HEADER.PATIENT_BALANCE, 0)) AS PATIENT_BALANCE, "
        sSQL &= "SUM(ISNULL(BILLING_HEADER.PATIENT_PAYMENTS, 0) + ISNULL(BILLING_HEADER.PRIMARY_PAYMENTS, 0) + ISNULL(BILLING_HEADER.SECONDARY_PAYMENTS, 0) + ISNULL(BILLING_HEADER.TERTIARY_PAYMENTS, 0)) "
        sSQL &= "AS TOTAL_PAYMENTS, SUM(ISNULL(BILLING_HEADER.PRIMARY_BALANCE, 0) + ISNULL(BILLING_HEADER.SECONDARY_BALANCE, 0) + ISNULL(BILLING_HEADER.TERTIARY_BALANCE, 0)) AS INSURANCE_BALANCE, "

        ' vwXXX is a placeholder replaced by a real view name below; the SQL cannot run until that
        ' replacement is made.
        sSQL &= "SUM(vwXXX.CURRENT_BALANCE) AS AGING_0, SUM(vwXXX.AGING1) AS AGING_1, SUM(vwXXX.AGING2) AS AGING_2, SUM(vwXXX.AGING3) "
        sSQL &= "AS AGING_3, SUM(vwXXX.AGING4) AS AGING_4 FROM BILLING_HEADER INNER JOIN vwXXX ON BILLING_HEADER.BILLING = vwXXX.BILLING "

        ' Any setting other than 1, 2 or 3, including NULL or a non-numeric value, leaves 0 and
        ' selects the first-billed aging view.
        Dim iAgeBY As Integer = 0
        Using cmStatement As New SqlCommand("SELECT [STATEMENT_AGE_BY] FROM [PREFERENCES]", cnLocal)
            Try
                Using sdrStatementInfo As SqlDataReader = cmStatement.ExecuteReader
                    Do While sdrStatementInfo.Read
                        If IsNumeric(sdrStatementInfo(0)) Then
                            iAgeBY = sdrStatementInfo(0)
                        End If
                    Loop
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Using

        ' Replace swaps every occurrence, so the join and all aging columns refer to the same
        ' view.
        Select Case iAgeBY
            Case 1
                sSQL = sSQL.Replace("vwXXX", "vwStatementAgingByDOS")
            Case 2
                sSQL = sSQL.Replace("vwXXX", "vwStatementAgingByDateInsPaid")
            Case 3
                sSQL = sSQL.Replace("vwXXX", "vwStatementAgingByCreatedDate")
            Case Else
                sSQL = sSQL.Replace("vwXXX", "vwStatementAgingByDateFirstBilled")
        End Select

        Dim dtStatementTotals As New DataTable("STATEMENT_TOTALS")
        Using cmStatement As New SqlCommand()
            cmStatement.Connection = cnLocal
            ' sSQL ends with a space, so WHERE attaches cleanly. AddBillingParameters adds one
            ' parameter per bill to this command; an empty list yields IN (NULL), which matches
            ' nothing, so no case is updated and True is still returned.
            cmStatement.CommandText = sSQL & "WHERE BILLING_HEADER.BILLING IN (" & AddBillingParameters(cmStatement, sBillings) & ") GROUP BY CASEID"
            Try
                Using sdrStatementInfo As SqlDataReader = cmStatement.ExecuteReader
                    dtStatementTotals.Load(sdrStatementInfo)
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
                ' Returns before any case is updated.
                Return False
            End Try
        End Using

        sSQL = "UPDATE PATIENT_CASE SET [STATEMENT_INS_BAL]=@STATEMENT_INS_BAL, [STATEMENT_PAT_BAL] = @STATEMENT_PAT_BAL, "
        sSQL &= "[STATEMENT_CHARGES]=@STATEMENT_CHARGES, [STATEMENT_PAYMENTS]=@STATEMENT_PAYMENTS, [STATEMENT_AGING_0] =@STATEMENT_AGING_0, "
        sSQL &= "[STATEMENT_AGING_1]=@STATEMENT_AGING_1, [STATEMENT_AGING_2]=@STATEMENT_AGING_2, [STATEMENT_AGING_3]=@STATEMENT_AGING_3, [STATEMENT_AGING_4]=@STATEMENT_AGING_4 WHERE UID=@UID"


        ' One UPDATE per case, each on a fresh command; the group's CASEID is the PATIENT_CASE
        ' UID. A failure returns at once, and the cases already updated keep their new values.
        For Each dr As DataRow In dtStatementTotals.Rows
            Using cmHxCreds As New SqlCommand(sSQL, cnLocal)
                cmHxCreds.Parameters.AddWithValue("@STATEMENT_INS_BAL", dr("INSURANCE_BALANCE"))
                cmHxCreds.Parameters.AddWithValue("@STATEMENT_PAT_BAL", dr("PATIENT_BALANCE"))
                cmHxCreds.Parameters.AddWithValue("@STATEMENT_CHARGES", dr("TOTAL_CHARGES"))
                cmHxCreds.Parameters.AddWithValue("@STATEMENT_PAYMENTS", dr("TOTAL_PAYMENTS"))
                cmHxCreds.Parameters.AddWithValue("@STATEMENT_AGING_0", dr("AGING_0"))
                cmHxCreds.Parameters.AddWithValue("@STATEMENT_AGING_1", dr("AGING_1"))
                cmHxCreds.Parameters.AddWithValue("@STATEMENT_AGING_2", dr("AGING_2"))
                cmHxCreds.Parameters.AddWithValue("@STATEMENT_AGING_3", dr("AGING_3"))
                cmHxCreds.Parameters.AddWithValue("@STATEMENT_AGING_4", dr("AGING_4"))
                cmHxCreds.Parameters.AddWithValue("@UID", dr("CASEID"))

                Try
                    cmHxCreds.ExecuteNonQuery()
                Catch ex As Exception
                    MsgBox(ex.Message)
                    Return False
                End Try
            End Using
        Next

        Return True
    End Function

    ''' <summary>
    ''' Follows Generate837 with these differences: StatementPrep runs first and its result is not
    ''' checked, batches come from TEXT_FILES, the rendered text is not post-formatted, any
    ''' non-empty text counts, the disk file is always written, the stored FILE_NAME is the full
    ''' path, and COMM_METHOD 4 can upload the file.
    ''' </summary>
    Public Sub GenerateElectronicStatement(ByVal sBillNumbers As String, ByVal iReportUID As Integer)
        Dim sBatchID As String = "1000"
        Dim sEDIConnectionName As String = ""
        ' Runs before the template query, so PATIENT_CASE's statement columns are current when the
        ' template reads the data.
        StatementPrep(sBillNumbers)

        ' Statement batches are numbered apart from claim batches; an empty TEXT_FILES gives 1001.
        Using cmTemp As New SqlCommand("SELECT ISNULL(MAX(BATCHID), 1000) FROM TEXT_FILES", cnLocal)
            Try
                Using sdrTemp As SqlDataReader = cmTemp.ExecuteReader
                    Do While sdrTemp.Read
                        sBatchID = sdrTemp(0) + 1
                    Loop
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Using

        Dim sTextStatementDataFile As String = ProcessFileMakerReport(sBillNumbers, iReportUID, sBatchID)

        ' There is no minimum length here; an empty result, from a missing report or no matching
        ' rows, ends the run.
        If sTextStatementDataFile <> "" Then

            Dim dtEDIDetail As New DataTable("EDI_DETAIL")
            'Get EDI Detail
            Dim iEDIUID As Integer = -1
            Using cmTemp As New SqlCommand("SELECT EDI_CONNECTION, NAME FROM REPORT_HEADER WHERE UID=@REPORTUID", cnLocal)
                cmTemp.Parameters.AddWithValue("@REPORTUID", iReportUID)
                Try
                    Using sdrTemp As SqlDataReader = cmTemp.ExecuteReader
                        Do While sdrTemp.Read
                            iEDIUID = sdrTemp(0)
                            sEDIConnectionName = sdrTemp(1)
                        Loop
                    End Using
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            End Using


            ' The fallback is PREFERENCES.CLAIM_EDI, the same default that claims use.
            If iEDIUID < 0 Then
                Using cmTemp As New SqlCommand("SELECT CLAIM_EDI FROM PREFERENCES", cnLocal)
                    Try
                        Using sdrTemp As SqlDataReader = cmTemp.ExecuteReader
                            Do While sdrTemp.Read
                                iEDIUID = sdrTemp(0)
                            Loop
                        End Using
                    Catch ex As Exception
                        MsgBox(ex.Message)
                    End Try
                End Using
            End If

            If iEDIUID < 0 Then
                MsgBox("There was no EDI Receiver Set up for this Report, nor was there a default EDI Receiver Set up for Claims in Preferences. This file will not be produced")
                Exit Sub
            End If

            ' TOP 1 with FILE_TYPE DESC keeps the highest-sorting candidate; if no row comes back,
            ' nothing is written, recorded or sent.
            Using cmTemp As New SqlCommand("SELECT TOP 1 * FROM EDI_DETAIL WHERE EDI_UID=@EDI_UID AND FILE_TYPE = 'TEXT_STATEMENT' OR FILE_TYPE = (SELECT FILE_TYPE FROM REPORT_HEADER WHERE UID=@REPORTUID) ORDER BY FILE_TYPE DESC", cnLocal)
                cmTemp.Parameters.AddWithValue("@EDI_UID", iEDIUID)
                cmTemp.Parameters.AddWithValue("@REPORTUID", iReportUID)

                Try
                    Using sdrTemp As SqlDataReader = cmTemp.ExecuteReader
                        dtEDIDetail.Load(sdrTemp)
                    End Using
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            End Using

            Dim rECData As DataRow
            If dtEDIDetail.Rows.Count > 0 Then

                Dim sEDIFileName As String = ""

                rECData = dtEDIDetail.Rows(0)

                Dim sRename As String = rECData("RENAME").ToString
                Dim sCompress As String = rECData("COMPRESS").ToString
                Dim sEncryptPass As String = rECData("ENCRYPTION_PASSWORD").ToString


                Dim sFilePath As String = rECData("FILE_PATH").ToString


                ' Same RENAME expansion as for claims: date tokens first, then the longest # run
                ' filled from the right of the batch number.
                If sRename <> "" Then

                    If sRename.Contains("{YYYYMMDD}") Then sRename = sRename.Replace("{YYYYMMDD}", Now.ToString("yyyyMMdd"))
                    If sRename.Contains("{YYMMDD}") Then sRename = sRename.Replace("{YYMMDD}", Now.ToString("yyMMdd"))
                    If sRename.Contains("{YYMMDDHH}") Then sRename = sRename.Replace("{YYMMDDHH}", Now.ToString("yyyyMMddHH"))
                    If sRename.Contains("{YYMMDDHHMM}") Then sRename = sRename.Replace("{YYMMDDHHMM}", Now.ToString("yyyyMMddHHmm"))
                    If sRename.Contains("{YYMMDDHHMMSS}") Then sRename = sRename.Replace("{YYMMDDHHMMSS}", Now.ToString("yyyyMMddHHmmss"))

                    If InStr(1, sRename, "#") > 0 Then
                        If InStr(1, sRename, "######") > 0 Then
                            sRename = Replace(sRename, "######", Right(sBatchID, 6))
                        ElseIf InStr(1, sRename, "#####") > 0 Then
                            sRename = Replace(sRename, "#####", Right(sBatchID, 5))
                        ElseIf InStr(1, sRename, "####") > 0 Then
                            sRename = Replace(sRename, "####", Right(sBatchID, 4))
                        ElseIf InStr(1, sRename, "###") > 0 Then
                            sRename = Replace(sRename, "###", Right(sBatchID, 3))
                        ElseIf InStr(1, sRename, "##") > 0 Then
                            sRename = Replace(sRename, "##", Right(sBatchID, 2))
                        Else
                            sRename = Replace(sRename, "#", Right(sBatchID, 1))
                        End If
                    End If
                    sEDIFileName = sRename
                Else
                    ' With batch 2007 the default is STATEMENT_<yyMMdd>_<HHmmss>_Batch_2007.txt.
                    sEDIFileName = "STATEMENT_" & Now.ToString("yyMMdd") & "_" & Now.ToString("HHmmss") & "_Batch_" & sBatchID & ".txt"
                End If

                ' The fallback folder sits beside the claim one but ends in STATEMENT_FILES.
                If Directory.Exists(sFilePath) = False Then
                    sFilePath = "C:\ProgramData\SELRABEX\PHX\STATEMENT_FILES"
                    'Check for Directories
                    If Directory.Exists("C:\ProgramData\SELRABEX\") = False Then Directory.CreateDirectory("C:\ProgramData\SELRABEX\")
                    If Directory.Exists("C:\ProgramData\SELRABEX\PHX") = False Then Directory.CreateDirectory("C:\ProgramData\SELRABEX\PHX")
                    If Directory.Exists("C:\ProgramData\SELRABEX\PHX\STATEMENT_FILES") = False Then Directory.CreateDirectory("C:\ProgramData\SELRABEX\PHX\STATEMENT_FILES")
                End If

                ' Written regardless of FILE_OPTIONS; both the zip and the cloud upload read this
                ' disk copy.
                Dim sFileName As String = EndingSlash(sFilePath) & sEDIFileName
                If File.Exists(sFileName) = True Then
                    File.Delete(sFileName)
                End If
                File.WriteAllText(sFileName, sTextStatementDataFile)

                ' Here FILE_OPTIONS only matters when it is 2, which opens the written file.
                If IsNumeric(rECData("FILE_OPTIONS")) Then
                    If rECData("FILE_OPTIONS") = 2 Then
                        Process.Start(sFileName)
                    End If
                End If

                ' Same zip naming as for claims; with batch 2007, "ST####.zip" becomes
                ' "ST2007.zip".
                If sCompress <> "" Then
                    If File.Exists(sFileName) = True Then

                        If sCompress.Contains("####") Then
                            sCompress = sCompress.Replace("####", Right(sBatchID, 4))
                        ElseIf sCompress.Contains("###") Then
                            sCompress = sCompress.Replace("###", Right(sBatchID, 3))
                        ElseIf sCompress.Contains("##") Then
                            sCompress = sCompress.Replace("##", Right(sBatchID, 2))
                        Else
                            sCompress = sCompress.Replace("#", Right(sBatchID, 1))
                        End If

                        If sCompress.Contains("\") = False Then
                            sCompress = EndingSlash(sFilePath) & sCompress
                        End If

                        If File.Exists(sCompress) = True Then
                            File.Delete(sCompress)
                        End If

                        frmMain2.lblCurrentAction.Text = "Compressing File!"
                        Using zip1 As ZipFile = New ZipFile()
                            zip1.AddFile(sFileName, "")

                            If sEncryptPass <> "" Then
                                zip1.Password = sEncryptPass
                            End If

                            zip1.Save(sCompress)
                        End Using
                        frmMain2.lblCurrentAction.Text = sCompress

                    End If
                End If

                'Write to the Database
                Dim iANSIUID As Integer = -1
                ' Archived in TEXT_FILES with the text unchanged and the full path as FILE_NAME.
                ' The returned identity names the file in the history entry and goes to
                ' RunFTPProfile; it stays -1 if the insert fails.
                Using cmTemp As New SqlCommand("INSERT INTO [TEXT_FILES] ([BATCHID],[FILE_TYPE],[FILE_DIRECTION],[FILE_TEXT], [FILE_DATE], [FILE_NAME]) " &
                                                     "VALUES (@BATCHID,@FILE_TYPE,@FILE_DIRECTION,@FILE_TEXT,@FILE_DATE, @FILE_NAME); SELECT @@IDENTITY", cnLocal)
                    cmTemp.Parameters.AddWithValue("@BATCHID", sBatchID)
                    cmTemp.Parameters.AddWithValue("@FILE_TYPE", "STATEMENT_TEXT")
                    cmTemp.Parameters.AddWithValue("@FILE_DIRECTION", 1)
                    cmTemp.Parameters.AddWithValue("@FILE_TEXT", sTextStatementDataFile)
                    cmTemp.Parameters.AddWithValue("@FILE_DATE", Now)
                    cmTemp.Parameters.AddWithValue("@FILE_NAME", sFileName)
                    Try
                        iANSIUID = cmTemp.ExecuteScalar
                    Catch ex As Exception
                        MsgBox(ex.Message)
                    End Try
                End Using

                WriteBillingHxMultiBill(sBillNumbers, 0, "STMT_EFILE_GEN", "Statement File " & iANSIUID & " generated using " & sEDIConnectionName, "Report ID:" & iReportUID, "", "Batch ID:" & sBatchID)


                'Prep Send 
                ' 0=Stored Drive 
                ' 1=FTP/SFTP Profile, 
                ' 2=Store drive/explore, 
                ' 3=email, 
                ' 4= cloud
                Select Case rECData("COMM_METHOD")
                    ' Same credential test as for claims before RunFTPProfile gets the connection
                    ' and the TEXT_FILES id.
                    Case 0, 1, 2
                        If rECData("ADDRESS").ToString <> "" And rECData("USER_NAME").ToString <> "" And (rECData("PASSWORD").ToString <> "" Or rECData("KEY_FILE").ToString <> "") Then
                            Dim lstClaimIDs As New List(Of Integer)
                            lstClaimIDs.Add(iANSIUID)
                            frmMain2.RunFTPProfile(rECData("EDI_UID"), lstClaimIDs)
                        End If
                    Case 3
                    Case 4 'Cloud
                        ' The upload runs only when the resolved EDI connection UID is 7; method 4
                        ' on any other connection sends nothing. The upload routine deletes the
                        ' local file afterwards, while the text stays in TEXT_FILES.
                        If iEDIUID = 7 Then
                            SendElectronicStatementToBillflash(sFileName, rECData("ADDRESS").ToString, rECData("UPLOAD_PATH").ToString)
                        End If
                End Select
            End If
        End If
    End Sub

    ''' <summary>
    ''' Renders a report template for the given bills into one string. REPORT_DETAILS rows, in
    ''' SECTION_ORDER, are the sections, and the header's SQL, narrowed to the bills, supplies the
    ''' data rows. For each data row, every section is checked in turn: GROUP_BY decides whether it
    ''' belongs on that row, up to two conditions can suppress it, and a printed section has its
    ''' {function} and [FIELD] tokens filled from that row.
    ''' </summary>
    Public Function ProcessFileMakerReport(ByVal sBillNumbers As String, ByVal iReportUID As Integer, ByVal sBatchID As String) As String
        Dim dtFMHeader As New DataTable("REPORT")
        Dim dtFMData As New DataTable("DATA")
        Dim sSQL As String
        Dim sTempOutput As String
        Dim sOutputFile As String = ""
        Dim i As Integer
        Dim r As Integer
        Dim iPos As Integer

        'Get the Report Definitions
        sSQL = "SELECT REPORT_HEADER.SQL, REPORT_HEADER.Name, REPORT_HEADER.FILE_TYPE, REPORT_DETAILS.SECTION_NAME, REPORT_DETAILS.GROUP_BY, REPORT_DETAILS.GROUP_OPTION, REPORT_DETAILS.SECTION_TEXT, REPORT_DETAILS.CONDITIONAL_FIELD, REPORT_DETAILS.CONDITIONAL_OPTION, "
        sSQL &= " REPORT_DETAILS.CONDITIONAL_VALUE, REPORT_DETAILS.CONDITIONAL_ANDOR, REPORT_DETAILS.CONDITIONAL_FIELD2, REPORT_DETAILS.CONDITIONAL_OPTION2, REPORT_DETAILS.CONDITIONAL_VALUE2 FROM REPORT_HEADER INNER JOIN REPORT_DETAILS ON REPORT_HEADER.UID = REPORT_DETAILS.REPORT_UID "
        ' iReportUID is an Integer, so splicing it in cannot change the statement's shape; an
        ' unknown UID returns no rows, which is reported below.
        sSQL &= " WHERE REPORT_HEADER.UID = " & iReportUID & " ORDER BY REPORT_DETAILS.SECTION_ORDER"


        Using cmTemp As New SqlCommand(sSQL, cnLocal)
            Try
                Using sdrTemp As SqlDataReader = cmTemp.ExecuteReader
                    dtFMHeader.Load(sdrTemp)
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Using

        If dtFMHeader.Rows.Count < 1 Then
            MsgBox("The report with UID " & iReportUID & "could not be loaded properly or is missing from the database. Please contact support or choose a different report format", , "Unable to Load Filemaker Report")
            Return ""
        End If

        ' WHERE BILLING IN (...) is appended to the stored SQL, so that SQL must end where a WHERE
        ' can follow, with no WHERE, GROUP BY or ORDER BY of its own, and must return a BILLING
        ' column, which {CLAIM_DATES} also reads.
        sSQL = dtFMHeader.Rows(0)("SQL").ToString

        Using cmTemp As New SqlCommand()
            cmTemp.Connection = cnLocal
            cmTemp.CommandText = sSQL & " WHERE BILLING IN (" & AddBillingParameters(cmTemp, sBillNumbers) & ")"
            Try
                Using sdrTemp As SqlDataReader = cmTemp.ExecuteReader
                    ' With no matching rows, a message is shown and "" is returned before any
                    ' section is rendered. If the query itself fails, dtFMData stays empty and the
                    ' loops below produce "".
                    If sdrTemp.HasRows Then
                        dtFMData.Load(sdrTemp)
                    Else
                        MsgBox("There is nothing to Transmit.", , "Unable to Transmit Statement")
                        Return ""
                    End If
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Using

        'Sort the Tables
        Dim sSortFields As String = ""
        Dim sGroupBy As String = ""
        Dim iGroupOption As Integer = 0
        Dim iLength As Integer
        ' Every GROUP_BY written as [COLUMN] that exists in the data becomes a sort key, in
        ' section order and without repeats, so rows with the same group value sit together before
        ' group breaks are detected.
        For i = 0 To dtFMHeader.Rows.Count - 1
            sGroupBy = dtFMHeader.Rows(i)("GROUP_BY").ToString
            If sGroupBy.StartsWith("[") Then
                If dtFMData.Columns.Contains(sGroupBy.Replace("[", "").Replace("]", "")) = True Then
                    If sSortFields.Contains(sGroupBy) = False Then sSortFields &= ", " & sGroupBy
                End If
            End If
        Next

        ' The list starts with ", ", so Substring(1) leaves for example " [CASEID], [BILLING]";
        ' ToTable then copies the rows in that order.
        If sSortFields.Length > 2 Then
            sSortFields = sSortFields.Substring(1)
            dtFMData.DefaultView.Sort = sSortFields
            dtFMData = dtFMData.DefaultView.ToTable
        End If

        Dim bPrintSection As Boolean
        Dim sCurrentValue As String = ""
        Dim sNextValue As String = ""
        Dim sCurrentPlanName As String = ""
        Dim sPreviousPlanName As String = ""
        Dim iColWidth As Integer

        Dim sConField As String = ""
        Dim sConValue As String = ""

        ' Rows form the outer loop and sections the inner one, so the output runs row by row, with
        ' sections in SECTION_ORDER within each row. sCurrentPlanName and sPreviousPlanName serve
        ' as scratch space for column names and values.
        For r = 0 To dtFMData.Rows.Count - 1
            For i = 0 To dtFMHeader.Rows.Count - 1

                bPrintSection = False

                sGroupBy = dtFMHeader.Rows(i)("GROUP_BY").ToString
                If IsNumeric(dtFMHeader.Rows(i)("GROUP_OPTION")) Then
                    iGroupOption = dtFMHeader.Rows(i)("GROUP_OPTION")
                Else
                    iGroupOption = 0
                End If

                ' {START OF FILE} prints once, on the first data row, and {END OF FILE} once, on
                ' the last; with a single data row, both print on it.
                If sGroupBy = "{START OF FILE}" Then
                    If r = 0 Then
                        bPrintSection = True
                    End If
                ElseIf sGroupBy = "{END OF FILE}" Then
                    If r = dtFMData.Rows.Count - 1 Then
                        bPrintSection = True
                    End If
                Else
                    ' Any other GROUP_BY is read as a column name with its brackets removed.
                    ' sPreviousPlanName and sNextValue hold that column's value in the
                    ' neighbouring rows, or "" at either end of the data or when the column is
                    ' absent.
                    sGroupBy = sGroupBy.Replace("[", "").Replace("]", "")
                    If r = 0 Then
                        sPreviousPlanName = ""
                    Else
                        If dtFMData.Columns.Contains(sGroupBy) = True Then
                            sPreviousPlanName = Convert.ToString(dtFMData.Rows(r - 1)(sGroupBy))
                        Else
                            sPreviousPlanName = ""
                        End If
                    End If
                    If r = dtFMData.Rows.Count - 1 Then
                        sNextValue = ""
                    Else
                        If dtFMData.Columns.Contains(sGroupBy) = True Then
                            sNextValue = Convert.ToString(dtFMData.Rows(r + 1)(sGroupBy))
                        Else
                            sNextValue = ""
                        End If
                    End If

                    ' Option 1 prints on the first row of each group (the value differs from the
                    ' previous row, or the previous value is blank), option 2 on the last row (the
                    ' value differs from the next row, or this is the final row), and anything
                    ' else on every row. With values A, A, B, option 1 prints on rows 0 and 2 and
                    ' option 2 on rows 1 and 2.
                    Select Case iGroupOption
                        Case 1
                            If sPreviousPlanName <> "" Then
                                If sPreviousPlanName <> Convert.ToString(dtFMData.Rows(r)(sGroupBy)) Then
                                    bPrintSection = True
                                End If
                            Else
                                bPrintSection = True
                            End If
                        Case 2
                            bPrintSection = False
                            If r = dtFMData.Rows.Count - 1 Then
                                bPrintSection = True
                            Else
                                If Convert.ToString(dtFMData.Rows(r)(sGroupBy)) <> sNextValue Then
                                    bPrintSection = True
                                End If
                            End If
                        Case Else
                            bPrintSection = True
                    End Select
                End If

                ' A section chosen by grouping can still be dropped by its conditions.
                If bPrintSection = True Then
                    'Process the Conditional Expression
                    sCurrentPlanName = Convert.ToString(dtFMHeader.Rows(i)("CONDITIONAL_FIELD"))

                    ' The first test applies only when CONDITIONAL_FIELD names an existing column.
                    ' The section then prints only if the row's value passes CONDITIONAL_OPTION
                    ' against CONDITIONAL_VALUE; an option outside 0 to 3 suppresses it.
                    If sCurrentPlanName <> "" Then
                        sCurrentPlanName = sCurrentPlanName.Replace("[", "")
                        sCurrentPlanName = sCurrentPlanName.Replace("]", "")

                        sConValue = Convert.ToString(dtFMHeader.Rows(i)("CONDITIONAL_VALUE"))
                        ' A value written as [COLUMN] is compared with that column in the same
                        ' row; if no such column exists, the bracketed text itself becomes the
                        ' comparison value.
                        If sConValue.StartsWith("[") Then
                            sConValue = sConValue.Replace("[", "")
                            sConValue = sConValue.Replace("]", "")
                            If dtFMData.Columns.Contains(sConValue) = True Then
                                sConValue = Convert.ToString(dtFMData.Rows(r)(sConValue))
                            Else
                                sConValue = "[" & sConValue & "]"
                            End If
                        End If

                        If dtFMData.Columns.Contains(sCurrentPlanName) = True Then
                            bPrintSection = False
                            Select Case dtFMHeader.Rows(i)("CONDITIONAL_OPTION")
                                Case 0 'EQUALS
                                    If Convert.ToString(dtFMData.Rows(r)(sCurrentPlanName)) = sConValue Then bPrintSection = True
                                Case 1 'DOES NOT EQUAL
                                    If Convert.ToString(dtFMData.Rows(r)(sCurrentPlanName)) <> sConValue Then bPrintSection = True
                                Case 2 ' GREATER THAN
                                    ' Greater-than and less-than compare text, so "9" counts as
                                    ' greater than "10", and dates compare by their string form.
                                    If Convert.ToString(dtFMData.Rows(r)(sCurrentPlanName)) > sConValue Then bPrintSection = True
                                Case 3 ' LESS THEN
                                    If Convert.ToString(dtFMData.Rows(r)(sCurrentPlanName)) < sConValue Then bPrintSection = True
                            End Select
                        End If
                    End If

                    ' The second test needs both CONDITIONAL_ANDOR and CONDITIONAL_FIELD2. With
                    ' AND it runs only if the section is still printing; with OR it always runs.
                    ' Once FIELD2 is an existing column, bPrintSection is reset and the second
                    ' test alone sets it.
                    If Convert.ToString(dtFMHeader.Rows(i)("CONDITIONAL_ANDOR")) <> "" And Convert.ToString(dtFMHeader.Rows(i)("CONDITIONAL_FIELD2")) <> "" Then
                        If (Convert.ToString(dtFMHeader.Rows(i)("CONDITIONAL_ANDOR")).ToUpper = "AND" And bPrintSection = True) Or (Convert.ToString(dtFMHeader.Rows(i)("CONDITIONAL_ANDOR")).ToUpper = "OR") Then

                            sCurrentPlanName = Convert.ToString(dtFMHeader.Rows(i)("CONDITIONAL_FIELD2"))
                            sCurrentPlanName = sCurrentPlanName.Replace("[", "")
                            sCurrentPlanName = sCurrentPlanName.Replace("]", "")

                            sConValue = Convert.ToString(dtFMHeader.Rows(i)("CONDITIONAL_VALUE2"))
                            If sConValue.StartsWith("[") Then
                                sConValue = sConValue.Replace("[", "")
                                sConValue = sConValue.Replace("]", "")
                                If dtFMData.Columns.Contains(sConValue) = True Then
                                    sConValue = Convert.ToString(dtFMData.Rows(r)(sConValue))
                                Else
                                    sConValue = "[" & sConValue & "]"
                                End If
                            End If

                            If dtFMData.Columns.Contains(sCurrentPlanName) = True Then
                                bPrintSection = False
                                Select Case dtFMHeader.Rows(i)("CONDITIONAL_OPTION2")
                                    Case 0 'EQUALS
                                        If Convert.ToString(dtFMData.Rows(r)(sCurrentPlanName)) = sConValue Then bPrintSection = True
                                    Case 1 'DOES NOT EQUAL
                                        If Convert.ToString(dtFMData.Rows(r)(sCurrentPlanName)) <> sConValue Then bPrintSection = True
                                    Case 2 ' GREATER THAN
                                        If Convert.ToString(dtFMData.Rows(r)(sCurrentPlanName)) > sConValue Then bPrintSection = True
                                    Case 3 ' LESS THEN
                                        If Convert.ToString(dtFMData.Rows(r)(sCurrentPlanName)) < sConValue Then bPrintSection = True
                                End Select
                            End If

                        End If
                    End If

                    'Print the Section
                    If bPrintSection = True Then
                        ' {BATCH_ID} is replaced before the scan, and {BATCHID} is handled as a
                        ' token during it; both give the same batch text.
                        Dim sSection As String = dtFMHeader.Rows(i)("SECTION_TEXT").ToString

                        If sSection.Contains("{BATCH_ID}") Then
                            sSection = sSection.Replace("{BATCH_ID}", sBatchID)
                        End If


                        ' Character scan: { starts a function token, [ starts a plain field, and
                        ' anything else is copied. After a token, iPos is moved onto its closing
                        ' bracket and the loop's own step moves past it; VB allows this because
                        ' the loop's end bound was fixed when the loop began.
                        For iPos = 0 To sSection.Length - 1
                            Select Case sSection.Substring(iPos, 1)
                                Case "{"

                                    'Look for the End Bracket
                                    iLength = sSection.Substring(iPos).IndexOf("}")
                                    ' iLength is the distance to the first } after this {, so the
                                    ' token is iLength+1 characters long. A { with no later }
                                    ' emits nothing and the scan resumes at the next character; a
                                    ' closed token that matches no branch below is dropped whole.
                                    If iLength > -1 Then
                                        sTempOutput = sSection.Substring(iPos, iLength + 1)
                                        ' Function tokens wrap a bracketed column, as in
                                        ' {AlphaOnly([LAST_NAME])}; GetFieldName pulls out
                                        ' LAST_NAME, and a missing column outputs nothing.
                                        If sTempOutput.StartsWith("{AlphaNumericOnly(") Then
                                            sCurrentPlanName = GetFieldName(sTempOutput)

                                            If sCurrentPlanName <> "" And dtFMData.Columns.Contains(sCurrentPlanName) = True Then
                                                sOutputFile &= AlphaNumericOnly(dtFMData.Rows(r)(sCurrentPlanName).ToString)
                                            End If

                                        ElseIf sTempOutput.StartsWith("{AlphaOnly(") Then
                                            sCurrentPlanName = GetFieldName(sTempOutput)
                                            If sCurrentPlanName <> "" And dtFMData.Columns.Contains(sCurrentPlanName) = True Then
                                                sOutputFile &= AlphaOnly(dtFMData.Rows(r)(sCurrentPlanName).ToString)
                                            End If

                                        ElseIf sTempOutput.StartsWith("{NumericOnly(") Then
                                            sCurrentPlanName = GetFieldName(sTempOutput)
                                            If sCurrentPlanName <> "" And dtFMData.Columns.Contains(sCurrentPlanName) = True Then
                                                sOutputFile &= NumericOnly(dtFMData.Rows(r)(sCurrentPlanName).ToString)
                                            End If

                                        ElseIf sTempOutput.StartsWith("{DATEFORMAT(TODAY,") Or sTempOutput.StartsWith("{DATEFORMAT(NOW,") Then
                                            ' The format is the text between the first two double
                                            ' quotes, so {DATEFORMAT(TODAY,"yyyyMMdd")} writes the
                                            ' current date as eight digits; TODAY and NOW behave
                                            ' the same.
                                            If sTempOutput.Contains(Chr(34)) Then
                                                sTempOutput = sTempOutput.Substring(sTempOutput.IndexOf(Chr(34)) + 1)
                                                If sTempOutput.Contains(Chr(34)) Then
                                                    sTempOutput = sTempOutput.Substring(0, sTempOutput.IndexOf(Chr(34)))
                                                End If
                                            End If
                                            sOutputFile &= Now.ToString(sTempOutput)

                                        ElseIf sTempOutput.StartsWith("{DATEFORMAT([") Then
                                            ' Formats a date column the same way; a value IsDate
                                            ' rejects, an empty format or a missing column writes
                                            ' nothing.
                                            sCurrentPlanName = GetFieldName(sTempOutput)
                                            If sTempOutput.Contains(Chr(34)) Then
                                                sTempOutput = sTempOutput.Substring(sTempOutput.IndexOf(Chr(34)) + 1)
                                                If sTempOutput.Contains(Chr(34)) Then
                                                    sTempOutput = sTempOutput.Substring(0, sTempOutput.IndexOf(Chr(34)))
                                                End If
                                            End If
                                            If sCurrentPlanName <> "" And dtFMData.Columns.Contains(sCurrentPlanName) = True And sTempOutput <> "" Then
                                                If IsDate(dtFMData.Rows(r)(sCurrentPlanName)) Then
                                                    Dim dteDate As Date = dtFMData.Rows(r)(sCurrentPlanName)
                                                    sOutputFile &= dteDate.ToString(sTempOutput)
                                                End If
                                            End If

                                        ElseIf sTempOutput.StartsWith("{LJSF(") Then
                                            ' Pads the upper-cased value on the right with spaces
                                            ' to the width after the comma: {LJSF([NAME],8)} turns
                                            ' "Smith" into "SMITH   ". Longer values are not cut,
                                            ' and a width of -1 (no digits found) skips output.
                                            sCurrentPlanName = GetFieldName(sTempOutput)
                                            iColWidth = GetNumericPortion(sTempOutput)
                                            If sCurrentPlanName <> "" And dtFMData.Columns.Contains(sCurrentPlanName) = True And iColWidth > -1 Then
                                                sOutputFile &= dtFMData.Rows(r)(sCurrentPlanName).ToString.ToUpper.PadRight(iColWidth, " ")
                                            End If

                                        ElseIf sTempOutput.StartsWith("{LJZF(") Then
                                            ' Like LJSF, but pads with zeros on the right.
                                            sCurrentPlanName = GetFieldName(sTempOutput)
                                            iColWidth = GetNumericPortion(sTempOutput)
                                            If sCurrentPlanName <> "" And dtFMData.Columns.Contains(sCurrentPlanName) = True And iColWidth > -1 Then
                                                sOutputFile &= dtFMData.Rows(r)(sCurrentPlanName).ToString.ToUpper.PadRight(iColWidth, "0")
                                            End If

                                        ElseIf sTempOutput.StartsWith("{RJSF(") Then
                                            ' Right-justified: pads on the left with spaces.
                                            sCurrentPlanName = GetFieldName(sTempOutput)
                                            iColWidth = GetNumericPortion(sTempOutput)
                                            If sCurrentPlanName <> "" And dtFMData.Columns.Contains(sCurrentPlanName) = True And iColWidth > -1 Then
                                                sOutputFile &= dtFMData.Rows(r)(sCurrentPlanName).ToString.ToUpper.PadLeft(iColWidth, " ")
                                            End If

                                        ElseIf sTempOutput.StartsWith("{RJZF(") Then
                                            ' RJZF also accepts a literal in place of a column.
                                            ' The text after "{RJZF(" is split on commas:
                                            ' "[CHARGE],8)}" gives column CHARGE and width 8, so
                                            ' "125.00" becomes "000125.00", and "42,5)}" gives
                                            ' "00042". Without a comma, or with an empty value,
                                            ' nothing is written.
                                            Dim sArg As String() = sTempOutput.Substring(6).Split(",")
                                            sConValue = ""
                                            sCurrentPlanName = ""
                                            If UBound(sArg) > 0 Then
                                                iColWidth = GetNumericPortion(sArg(1))
                                                If sArg(0).Contains("[") Then
                                                    sCurrentPlanName = GetFieldName(sArg(0))
                                                Else
                                                    sConValue = sArg(0)
                                                End If
                                            End If

                                            If sConValue = "" Then
                                                If dtFMData.Columns.Contains(sCurrentPlanName) Then
                                                    sConValue = dtFMData.Rows(r)(sCurrentPlanName).ToString.ToUpper
                                                End If
                                            End If

                                            If sConValue <> "" And iColWidth > -1 Then
                                                sOutputFile &= sConValue.ToUpper.PadLeft(iColWidth, "0")
                                            End If

                                        ElseIf sTempOutput.StartsWith("{DxAlphaToNumeric(") Then
                                            ' Writes the column's letters as numbers through
                                            ' DxAlphaToNumeric; "ABL" becomes "1:2:12".
                                            sCurrentPlanName = GetFieldName(sTempOutput)
                                            If sCurrentPlanName <> "" And dtFMData.Columns.Contains(sCurrentPlanName) = True And iColWidth > -1 Then
                                                sOutputFile &= DxAlphaToNumeric(dtFMData.Rows(r)(sCurrentPlanName).ToString.ToUpper)
                                            End If


                                        ElseIf sTempOutput = "{BATCHID}" Then
                                            ' Same output as the {BATCH_ID} replacement made
                                            ' before the scan.
                                            sOutputFile &= sBatchID

                                        ElseIf sTempOutput = "{CLAIM_DATES}" Then
                                            'Possible Claim Dates

                                            Using cmDates As New SqlCommand("SELECT * FROM CLAIM_DATES LEFT OUTER JOIN CLAIM_DATES_XREF ON CLAIM_DATES.UID = CLAIM_DATES_XREF.DATE_UID WHERE CASEUID=(SELECT CASEID FROM BILLING_HEADER WHERE BILLING=@BILLING) AND BILLING=@BILLING", cnLocal)
                                                ' {CLAIM_DATES} emits one DTP segment per
                                                ' CLAIM_DATES row found for this row's BILLING and
                                                ' its case: RD8 with the from and to dates in
                                                ' yyyyMMdd when DATE_TO is a date, otherwise D8 with
                                                ' DATE_FROM alone. Each segment ends in ~ and a
                                                ' CRLF, and no rows means no output.
                                                cmDates.Parameters.AddWithValue("@BILLING", dtFMData.Rows(r)("BILLING"))
                                                Try
                                                    Using sdrDates As SqlDataReader = cmDates.ExecuteReader
                                                        Do While sdrDates.Read
                                                            If IsDate(sdrDates("DATE_TO")) Then
                                                                sOutputFile &= "DTP*" & Convert.ToString(sdrDates("DATE_TYPE")) & "*RD8*" & CDate(sdrDates("DATE_FROM")).ToString("yyyyMMdd") & CDate(sdrDates("DATE_TO")).ToString("yyyyMMdd") & "~" & vbCrLf
                                                            Else
                                                                sOutputFile &= "DTP*" & Convert.ToString(sdrDates("DATE_TYPE")) & "*D8*" & CDate(sdrDates("DATE_FROM")).ToString("yyyyMMdd") & "~" & vbCrLf
                                                            End If
                                                        Loop
                                                    End Using
                                                Catch ex As Exception
                                                    MsgBox(ex.Message)
                                                End Try
                                            End Using
                                        End If

                                        iPos += iLength

                                    End If

                                Case "["
                                    ' A plain [FIELD] writes the upper-cased value of that column
                                    ' for this row; an unknown column writes nothing, but its
                                    ' bracketed text is still consumed.
                                    iLength = sSection.Substring(iPos).IndexOf("]")
                                    If iLength > -1 Then
                                        sCurrentPlanName = sSection.Substring(iPos, iLength)
                                        sCurrentPlanName = sCurrentPlanName.Replace("[", "")
                                        sCurrentPlanName = sCurrentPlanName.Replace("]", "")
                                        If dtFMData.Columns.Contains(sCurrentPlanName) Then
                                            sOutputFile &= dtFMData.Rows(r)(sCurrentPlanName).ToString.ToUpper
                                        End If
                                        iPos += iLength

                                    End If

                                ' Everything outside tokens, including X12 separators and line
                                ' breaks typed into SECTION_TEXT, is copied unchanged.
                                Case Else
                                    sOutputFile &= sSection.Substring(iPos, 1)
                            End Select
                        Next

                    End If

                End If
            Next
        Next

        Return sOutputFile
    End Function

    ''' <summary>
    ''' Uploads a written statement file to the connection's ADDRESS. A missing file or an empty
    ''' address stops with a message and leaves the file in place. Otherwise the response goes to
    ''' the status label; a response containing "Done" opens UPLOAD_PATH through Process.Start, and
    ''' any other response is shown in a message box. After the attempt the local file is deleted
    ''' whatever the outcome, and the label is cleared.
    ''' </summary>
    Public Sub SendElectronicStatementToBillflash(ByVal sFileName As String, ByVal sAddress As String, ByVal sUploadPath As String)
        If File.Exists(sFileName) = False Then
            MsgBox("Error! The file " & sFileName & " was not found on this machine!", , "Unable to Send Statement File")
            Exit Sub
        End If

        If sAddress = "" Then
            MsgBox("Error! The address for this EDI Connection is empty. You can fix this in EDI Connections", , "Unable to Send Statement File")
            Exit Sub
        End If

        frmMain2.lblCurrentActivity.Text = "Sending File to Billflash"

        ' A failed upload returns an empty string, which counts as failure below.
        Dim sResult As String = SendFileToNexTrust(sFileName, sAddress)
        frmMain2.lblCurrentActivity.Text = sResult

        If sResult.Contains("Done") Then
            Process.Start(sUploadPath)
        Else
            MsgBox(sResult)
        End If

        If File.Exists(sFileName) = True Then
            File.Delete(sFileName)
        End If

        frmMain2.lblCurrentActivity.Text = ""
    End Sub

    ''' <summary>
    ''' Posts the file to sAddress with WebClient.UploadFile, which sends a POST by default, and
    ''' returns the response body decoded as ASCII. Any failure, a malformed address included, shows
    ''' a message box and returns "".
    ''' </summary>
    Private Function SendFileToNexTrust(uploadfile As String, sAddress As String) As String
        Dim blnResponse = True
        Dim resString As String = ""
        Try

            Dim serviceUrl As String = sAddress 'API URL
            Dim myUri As System.Uri = New Uri(serviceUrl)
            Dim PostClient As System.Net.WebClient = New WebClient
            Dim ResponseArray As Byte() = PostClient.UploadFile(myUri, uploadfile)
            resString = System.Text.Encoding.ASCII.GetString(ResponseArray)

        Catch
            System.Windows.Forms.MessageBox.Show("Error in sending the Statements", "Error in Sending")
        End Try

        Return resString

    End Function

#End Region

#Region "Formatting Tools"

    Private Function AddBillingParameters(ByVal cmTarget As SqlCommand, ByVal sBillings As String) As String
        Dim lstNames As New List(Of String)
        For Each sItem As String In If(sBillings, "").Split(","c)
            Dim sValue As String = sItem.Trim
            Dim lNumber As Long
            Dim sName As String = "@BILLNUM" & lstNames.Count
            If sValue.Length >= 2 AndAlso sValue.StartsWith("'") AndAlso sValue.EndsWith("'") Then
                cmTarget.Parameters.AddWithValue(sName, sValue.Substring(1, sValue.Length - 2).Replace("''", "'"))
            ElseIf Long.TryParse(sValue, lNumber) Then
                cmTarget.Parameters.AddWithValue(sName, lNumber)
            ElseIf sValue <> "" Then
                cmTarget.Parameters.AddWithValue(sName, sValue)
            Else
                Continue For
            End If
            lstNames.Add(sName)
        Next
        If lstNames.Count = 0 Then Return "NULL"
        Return String.Join(", ", lstNames)
    End Function

    ''' <summary>
    ''' Each letter from A to L becomes its position in the alphabet, preceded by ':'; every other
    ''' character, lower case included, is dropped, and the leading ':' is cut at the end. "ABL"
    ''' gives "1:2:12", and "a1" gives "".
    ''' </summary>
    Public Function DxAlphaToNumeric(ByVal sInput As String) As String
        Dim sOutput As String = ""
        If sInput.Length = 0 Then Return ""
        For i As Integer = 0 To sInput.Length - 1
            Select Case sInput.Substring(i, 1)
                Case "A"
                    sOutput &= ":1"
                Case "B"
                    sOutput &= ":2"
                Case "C"
                    sOutput &= ":3"
                Case "D"
                    sOutput &= ":4"
                Case "E"
                    sOutput &= ":5"
                Case "F"
                    sOutput &= ":6"
                Case "G"
                    sOutput &= ":7"
                Case "H"
                    sOutput &= ":8"
                Case "I"
                    sOutput &= ":9"
                Case "J"
                    sOutput &= ":10"
                Case "K"
                    sOutput &= ":11"
                Case "L"
                    sOutput &= ":12"

            End Select
        Next

        If sOutput.Length > 0 Then
            Return sOutput.Substring(1)
        Else
            Return sOutput
        End If

    End Function
    ''' <summary>
    ''' Collects every digit after the first comma, or in the whole string when there is no comma,
    ''' and returns them as one integer: "[NAME],10)}" gives 10, but "{LJSF([ADDR2])}" gives 2,
    ''' taken from the column name. Empty text or no digits returns -1, and a digit run too large
    ''' for Integer makes CInt throw.
    ''' </summary>
    Public Function GetNumericPortion(ByVal sInput As String) As Integer
        Dim sNums As String = "1234567890"
        Dim sBuildNum As String = ""
        If sInput.Contains(",") Then sInput = sInput.Substring(sInput.IndexOf(",") + 1)
        If sInput.Length = 0 Then Return -1
        For i As Integer = 0 To sInput.Length - 1
            If sNums.Contains(sInput.Substring(i, 1).ToUpper) Then
                sBuildNum &= sInput.Substring(i, 1)
            End If
        Next
        If sBuildNum = "" Then Return -1

        Return CInt(sBuildNum)
    End Function

    ''' <summary>
    ''' Keeps the letters A to Z in either case and the digits, preserving case, by testing each
    ''' character's upper-case form against the allowed set; "Ab-1 c" gives "Ab1c".
    ''' </summary>
    Public Function AlphaNumericOnly(ByVal sInput As String) As String
        Dim sLetters As String = "ABCDEFGHIJKLMNOPQRSTUVWXYZ1234567890"
        Dim sOutput As String = ""
        If sInput.Length = 0 Then Return ""
        For i As Integer = 0 To sInput.Length - 1
            If sLetters.Contains(sInput.Substring(i, 1).ToUpper) Then
                sOutput &= sInput.Substring(i, 1)
            End If
        Next

        Return sOutput
    End Function

    ''' <summary>
    ''' Same test with letters only; "Ab-1 c" gives "Abc".
    ''' </summary>
    Public Function AlphaOnly(ByVal sInput As String) As String
        Dim sLetters As String = "ABCDEFGHIJKLMNOPQRSTUVWXYZ"
        Dim sOutput As String = ""
        If sInput.Length = 0 Then Return ""
        For i As Integer = 0 To sInput.Length - 1
            If sLetters.Contains(sInput.Substring(i, 1).ToUpper) Then
                sOutput &= sInput.Substring(i, 1)
            End If
        Next

        Return sOutput
    End Function

    ''' <summary>
    ''' Keeps the digits in order; "12-3/4" gives "1234".
    ''' </summary>
    Public Function NumericOnly(ByVal sInput As String) As String
        Dim sNums As String = "1234567890"
        Dim sOutput As String = ""
        If sInput.Length = 0 Then Return ""
        For i As Integer = 0 To sInput.Length - 1
            If sNums.Contains(sInput.Substring(i, 1).ToUpper) Then
                sOutput &= sInput.Substring(i, 1)
            End If
        Next

        Return sOutput
    End Function

    ''' <summary>
    ''' The [ test looks from iStart onwards, but the name itself is cut between the first [ and the
    ''' first ] of the whole string, so "{AlphaOnly([LAST_NAME])}" gives "LAST_NAME". With no [ from
    ''' iStart on, or no ] after the first [, the result is "".
    ''' </summary>
    Public Function GetFieldName(ByVal sInput As String, Optional ByVal iStart As Integer = 0) As String
        'Finds a Fields Name in a String, When there is a start
        'bracket start there. When not, it will look for it. 
        If sInput.Substring(iStart).Contains("[") Then
            For i = sInput.IndexOf("[") To sInput.Length - 1
                If sInput.Substring(i, 1) = "]" Then
                    Return sInput.Substring(sInput.IndexOf("[") + 1, sInput.IndexOf("]") - sInput.IndexOf("[") - 1)
                End If
            Next
        End If
        Return ""
    End Function

#End Region

#Region "Ansi Formatting"

    ''' <summary>
    ''' Makes a rendered 837 agree with itself. Pass one works segment by segment: it fills
    ''' qualifiers that depend on whether a value is present, renumbers HL loops and their parent
    ''' and child counts, strips empty trailing elements and components, and blanks segments left
    ''' with no data. Pass two rejoins the text, dropping the blanked entries, then walks backwards
    ''' to reset SE01 and every CLM02. The result has one segment per CRLF-separated line.
    ''' </summary>
    Public Function AnsiPostFormats(ByVal sInput As String) As String

        'Per Ansi X12N, when a claim is split over several lines, you are supposed to 
        'Leave The Sub value in the Claim Adustment Segment (CAS) and Cover it again
        'in the SV2 or SV3 Segments...
        Dim dblSubTotal As Decimal
        Dim sOldString As String
        ' HL bookkeeping: iPSO is the next HL number; iFSO and iHOld are the number and line of
        ' the open level-20 loop, with iRepeat counting its 22 children; iVLoop and iPVLoop do the
        ' same for the open 22 loop, with iPRepeat counting its 23 children.
        Dim iPSO As Integer = 1
        Dim iHOld As Integer = -1
        Dim iFSO As Integer = 1
        Dim iVLoop As Integer = 1
        Dim iPVLoop As Integer = -1
        Dim iRepeat As Integer = 0
        Dim iPRepeat As Integer = 0

        ' All existing line breaks are removed, then each ~ gets a CR, so splitting on CR gives
        ' one segment per entry, ~ included, plus a final entry holding whatever followed the last
        ' ~.
        sInput = sInput.Replace(vbCr, "")
        sInput = sInput.Replace(vbLf, "")
        sInput = sInput.Replace("~", "~" & vbCr)
        Dim sLines() As String = sInput.Split(vbCr)

        ' Stopping at UBound-1 skips that final entry, which is normally empty.
        For i As Integer = 0 To UBound(sLines) - 1
            If sLines(i).Length > 2 Then
                Select Case sLines(i).Substring(0, 3)
                    Case "NM1"
                        ' NM102 becomes 2 when NM104 is empty and 1 otherwise, the X12
                        ' person/non-person qualifier; an empty NM109 clears NM108, its ID
                        ' qualifier.
                        If GetFieldValue(4, 0, sLines(i)) = "" Then
                            sLines(i) = InsertFieldValue(2, 0, sLines(i), "2")
                        Else
                            sLines(i) = InsertFieldValue(2, 0, sLines(i), "1")
                        End If
                        If GetFieldValue(9, 0, sLines(i)) = "" Then sLines(i) = InsertFieldValue(8, 0, sLines(i), "")
                    Case "PER"
                        ' A PER qualifier (element 3 or 5) is cleared when the number after it
                        ' (element 4 or 6) is empty.
                        If GetFieldValue(4, 0, sLines(i)) = "" And GetFieldValue(3, 0, sLines(i)) <> "" Then sLines(i) = InsertFieldValue(3, 0, sLines(i), "")
                        If GetFieldValue(6, 0, sLines(i)) = "" And GetFieldValue(5, 0, sLines(i)) <> "" Then sLines(i) = InsertFieldValue(5, 0, sLines(i), "")
                    ' PAT05 and DMG01 are date-format qualifiers: D8 when the date after them is
                    ' present, otherwise cleared.
                    Case "PAT"
                        If GetFieldValue(6, 0, sLines(i)) = "" Then
                            sLines(i) = InsertFieldValue(5, 0, sLines(i), "")
                        Else
                            sLines(i) = InsertFieldValue(5, 0, sLines(i), "D8")
                        End If
                    Case "DMG"
                        If GetFieldValue(2, 0, sLines(i)) = "" Then
                            sLines(i) = InsertFieldValue(1, 0, sLines(i), "")
                        Else
                            sLines(i) = InsertFieldValue(1, 0, sLines(i), "D8")
                        End If
                    ' Removes empty ABF codes left by the template: "HI*ABK:X1*ABF:*ABF:~" loses
                    ' both ABF entries and then its trailing *, ending as "HI*ABK:X1~".
                    Case "HI*"
                        sLines(i) = sLines(i).Replace("ABF:*", "")
                        sLines(i) = sLines(i).Replace("ABF:~", "~")
                        sLines(i) = sLines(i).Replace("*~", "~")
                    Case "HL*"
                        ' HL01 is renumbered 1, 2, 3 and so on in file order, whatever the
                        ' template wrote.
                        sLines(i) = InsertFieldValue(1, 0, sLines(i), iPSO)

                        ' Trace for levels 20, 22, 23, 22: HL01 becomes 1 to 4, both 22s get HL02
                        ' 1, and the 23 gets HL02 2. The second 22 writes HL04 1 back into the
                        ' first 22, and SE writes HL04 2 into the 20. A 22 with no 23 beneath it
                        ' keeps the HL04 it had.
                        Select Case GetFieldValue(3, 0, sLines(i))
                            Case "20"
                                If iFSO > -1 And iRepeat > 0 Then
                                    sLines(iHOld) = InsertFieldValue(4, 0, sLines(iHOld), iRepeat)
                                End If
                                iRepeat = 0
                                iFSO = iPSO
                                iHOld = i
                            Case "22"
                                If iVLoop > -1 And iPRepeat > 0 Then
                                    sLines(iPVLoop) = InsertFieldValue(4, 0, sLines(iPVLoop), iPRepeat)
                                End If
                                iVLoop = iPSO
                                iPVLoop = i
                                sLines(i) = InsertFieldValue(2, 0, sLines(i), iFSO)
                                iPRepeat = 0
                                iRepeat += 1
                            Case "23"
                                sLines(i) = InsertFieldValue(2, 0, sLines(i), iVLoop)
                                iPRepeat += 1
                        End Select

                        iPSO += 1

                    ' SE closes the last open 22 and 20 loops, which no later HL would flush.
                    Case "SE*"

                        'Stamp Out the  Susequent Count
                        If iVLoop > -1 And iPRepeat > 0 Then
                            sLines(iPVLoop) = InsertFieldValue(4, 0, sLines(iPVLoop), iPRepeat)
                        End If

                        If iFSO > -1 And iRepeat > 0 Then
                            sLines(iHOld) = InsertFieldValue(4, 0, sLines(iHOld), iRepeat)
                        End If
                End Select
            End If

            'Remove :*
            If sLines(i).Length > 2 Then
                ' ISA is skipped because its elements have fixed widths and it ends with the
                ' component separator itself, so its "*:~" must stay as it is.
                If sLines(i).Substring(0, 3) <> "ISA" Then
                    sOldString = ""
                    ' Each loop repeats until nothing changes, so runs collapse fully; "N3*A::*~"
                    ' ends as "N3*A~".
                    Do While sLines(i) <> sOldString
                        sOldString = sLines(i)
                        sLines(i) = Replace(sLines(i), ":*", "*")
                    Loop

                    'Remove the ~
                    sOldString = ""
                    Do While sLines(i) <> sOldString
                        sOldString = sLines(i)
                        sLines(i) = Replace(sLines(i), ":~", "~")
                    Loop

                    'Remove the *~
                    sOldString = ""
                    Do While sLines(i) <> sOldString
                        sOldString = sLines(i)
                        sLines(i) = Replace(sLines(i), "*~", "~")
                    Loop
                End If
            End If

            ' Segments left with no data are blanked: NM1 under eight characters, bare N3 and N4,
            ' REF* under eight characters, and PRV* under ten. Blank entries disappear when the
            ' lines are rejoined.
            If sLines(i).StartsWith("NM1") And sLines(i).Length < 8 Then
                'Some data puts a non-addressee carriage return following a patient.
                sLines(i) = ""
            End If

            If sLines(i).StartsWith("N3~") Then
                sLines(i) = ""
            End If

            If sLines(i).StartsWith("N4~") Then
                sLines(i) = ""
            End If

            If sLines(i).StartsWith("REF*") And sLines(i).Length < 8 Then
                sLines(i) = ""
            End If

            'Clean Up Empty PRV Segments (created because PRV isn't stamped out of the print query)
            If sLines(i).Length < 10 Then
                If sLines(i).Length >= 4 Then
                    If sLines(i).Substring(0, 4) = "PRV*" Then sLines(i) = ""
                End If
            End If
        Next

        ' Joining on CR and then deleting every CR concatenates the segments, so blanked entries
        ' vanish; splitting again after each ~ rebuilds one segment per entry.
        sInput = Join(sLines, vbCr)
        sInput = sInput.Replace(vbCr, "")
        sInput = sInput.Replace("~", "~" & vbCr)
        sLines = sInput.Split(vbCr)


        'This completes the formatting requirements of Ansi Post Operations

        'These are Validations. At this point, we use them to correct
        'issues to ensure an accurate ANSI post file

        Dim dblTotalTotals As Decimal
        ' Walks backwards so that a claim's SV1 and SV2 lines, which follow its CLM, are summed
        ' before that CLM is reached; the sum then resets for the previous claim.
        For i As Integer = UBound(sLines) - 1 To 0 Step -1
            If sLines(i).Length > 2 Then
                Select Case sLines(i).Substring(0, 3)
                    ' With 30 entries (UBound 29), SE01 becomes 25; the count holds for a file
                    ' with a single ISA, GS and ST envelope.
                    Case "SE*"
                        'Validate the SE Counts: ST through SE, so every entry but ISA, GS, GE, IEA and the empty last one
                        sLines(i) = InsertFieldValue(1, 0, sLines(i), CStr(UBound(sLines) - 4))

                    Case "SV1", "SV2"
                        'Validate the Grand Total
                        If IsNumeric(GetFieldValue(2, 0, sLines(i))) Then
                            ' Element 2 of each SV1 or SV2 line is added when it is numeric; other
                            ' values are ignored.
                            dblTotalTotals += CDec(GetFieldValue(2, 0, sLines(i)))
                        End If

                    Case "CLM"
                        ' CLM02 becomes the sum, so lines of 100 and 25 give 125; a CLM with no
                        ' numeric service lines after it gets 0.
                        sLines(i) = InsertFieldValue(2, 0, sLines(i), dblTotalTotals)
                        dblTotalTotals = 0
                End Select
            End If
        Next

        ' The last entry is the empty remainder after the final ~, so the joined text ends with a
        ' line break.
        Return Join(sLines, vbCrLf)

    End Function

    ''' <summary>
    ''' Removes the line breaks from X12 text, so that the fixed ISA offsets line up and no segment
    ''' starts with CR or LF, unless a line break is the segment terminator (ISA position 105): then
    ''' each one becomes LF.
    ''' </summary>
    Public Function RemoveX12LineBreaks(ByVal sText As String) As String
        ' ISA is 106 characters long, so its terminator sits at index 105; when a CR or LF is
        ' found there, each CRLF and each lone CR becomes LF.
        If sText.Length > 105 AndAlso (sText.Substring(105, 1) = vbCr OrElse sText.Substring(105, 1) = vbLf) Then
            Return sText.Replace(vbCrLf, vbLf).Replace(vbCr, vbLf)
        End If
        Return sText.Replace(vbCr, "").Replace(vbLf, "")
    End Function

    ''' <summary>
    ''' Element 0 is the segment ID. iSubEl 0 returns the element's first component and iSubEl n its
    ''' nth, counting from 1; an element or component past the end gives "". For "HI*ABK:X1~", (1,0)
    ''' gives "ABK", (1,2) gives "X1" and (5,0) gives "". Any ~ left in the result is removed.
    ''' </summary>
    Public Function GetFieldValue(ByVal iEl As Integer, ByVal iSubEl As Integer, ByVal strSegmentData As String) As String
        'Strictly pulls data based on an acutal Element and returns a value within
        'the element.
        Dim strTempArray As String()
        Dim strSeg As String()
        Dim sTempString As String

        ' The separators default to *, : and ~ when they were never set.
        If gloElement Is Nothing Then gloElement = "*"
        If gloSubElement Is Nothing Then gloSubElement = ":"
        If gloSegment Is Nothing Then gloSegment = "~"

        strTempArray = Split(strSegmentData, gloElement)

        'Get the value you are looking for 
        'Check to see that it is in range of the Segment
        If iEl > UBound((strTempArray)) Then
            Return ""
        Else
            If iSubEl = 0 Then
                sTempString = strTempArray(iEl).ToString
                If sTempString.Contains(gloSubElement) Then
                    strSeg = Split(sTempString, gloSubElement)
                    GetFieldValue = strSeg(0)
                Else
                    GetFieldValue = sTempString
                End If
            Else

                sTempString = strTempArray(iEl).ToString
                strSeg = Split(sTempString, gloSubElement)
                If UBound(strSeg) < iSubEl - 1 Then
                    GetFieldValue = ""
                Else
                    GetFieldValue = strSeg(iSubEl - 1)
                End If
            End If

            If GetFieldValue.Contains(gloSegment) Then
                GetFieldValue = GetFieldValue.Replace(gloSegment, "")
            End If

            Exit Function

        End If
    End Function

    ''' <summary>
    ''' Returns the segment with one element or component replaced. A positive intLengthOfField
    ''' truncates the value, and with blnISFixed also pads it with spaces to that length. The
    ''' terminator is removed before splitting and appended after joining, so a segment passed in
    ''' without ~ comes back with one.
    ''' </summary>
    Public Function InsertFieldValue(ByVal intElement As Integer, ByVal intSubElement As Integer, ByVal strRawData As String, ByVal strFieldToPut As String, Optional ByVal intLengthOfField As Integer = 0, Optional ByVal blnISFixed As Boolean = False) As String

        If intLengthOfField > 0 Then
            If strFieldToPut.Length > intLengthOfField Then
                strFieldToPut = strFieldToPut.Substring(0, intLengthOfField)
            Else
                If blnISFixed = True Then
                    strFieldToPut &= Space(intLengthOfField - strFieldToPut.Length)
                End If
            End If
        End If

        Dim strTempArray As String()
        Dim strSubTemp As String()
        Dim i As Integer

        strTempArray = Split(strRawData.Replace(gloSegment, ""), gloElement)
        ' Short segments are extended with empty elements: setting element 4 of "HL*1**20~" to 2
        ' grows [HL, 1, "", 20] by one slot and gives "HL*1**20*2~".
        If intElement > UBound(strTempArray) Then
            'Re-Dimension the array to the proper size and preset to "" rather than NULL
            ReDim Preserve strTempArray(0 To intElement)
            For i = 0 To UBound(strTempArray)
                If strTempArray(i) Is Nothing Then strTempArray(i) = ""
            Next
        End If

        ' Components count from 1, as in GetFieldValue, and missing ones are added empty: setting
        ' component 2 of element 1 in "HI*ABK~" to X1 gives "HI*ABK:X1~".
        If intSubElement > 0 Then
            strSubTemp = Split(strTempArray(intElement), gloSubElement)

            If intSubElement - 1 > UBound(strSubTemp) Then
                ReDim Preserve strSubTemp(0 To intSubElement - 1)
                For i = 0 To UBound(strSubTemp)
                    If strSubTemp(i) Is Nothing Then strSubTemp(i) = ""
                Next
            End If

            strSubTemp(intSubElement - 1) = strFieldToPut
            strTempArray(intElement) = Join(strSubTemp, gloSubElement)
        Else
            strTempArray(intElement) = strFieldToPut
        End If

        'The join character is gloElement. It was set to UCase(Chr(32)) which didn't effect value
        Return Join(strTempArray, gloElement) & gloSegment

    End Function

#End Region

#End Region

End Module
