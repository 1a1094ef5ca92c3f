' Records and reads a billing audit trail in the BILLING_HISTORY table. Each history row is filled
' partly from the caller's arguments and partly from that bill's BILLING_HEADER row, with the
' payer and status chosen by payer position or claim type. Every command runs on the shared
' connection cnLocal, which must already be open, and no transaction is used. The signed-in user
' comes from frmMain2.lblCurrentUser. Database errors are shown in a message box and are not
' rethrown, so callers cannot tell whether a write succeeded.
Imports System.Data.SqlClient
Module modBillingHx

    ''' <summary>
    ''' Writes one history row with a single INSERT...SELECT, so if no BILLING_HEADER row has this
    ''' BILLING value nothing is inserted and no error is raised. Payer position 1, 2 or 3 picks the
    ''' primary, secondary or tertiary insurer and status; for example 2 stores SEC_INS and
    ''' SECONDARY_STATUS. Any other value in range, such as 0, stores PAYER_UID -1 and an empty
    ''' STATUS_CODE.
    ''' </summary>
    Public Sub WriteBillingHx(ByVal iBilling As Integer, ByVal iPayerPos As Integer, ByVal sActivity As String, ByVal sDescription As String, Optional ByVal sReportReference As String = "", Optional ByVal sClaimReference As String = "", Optional ByVal sFileReference As String = "")

        'we need to get the activty descriptor combined with the username and date/time in VB rather than SQL because SQL has a tendency to freeze the report otherwise

        Dim strSql As String = "INSERT INTO [BILLING_HISTORY] ([PTID],[BILLING],[PATIENT_CASE],[USERNAME],[WORKSTATION],[WINDOWS_USER],[DATE_TIME],[PAYER_UID],[STATUS_CODE],[PAYER_POSITION],[ACTIVITY],[DESCRIPTION],[REPORT_REFERENCE],[CLAIM_REFERENCE],[FILE_REFERENCE])"
        ' The TINYINT cast covers only 0 to 255, so a payer position outside that range makes the
        ' server raise an overflow error. That error reaches the Catch below and no row is
        ' written.
        strSql = strSql & " SELECT BH.PTID, @BILLING, BH.CASEID, @USERNAME, @WORKSTATION, @WINDOWS_USER, @DATE_TIME, CASE CAST(@PAYER_POSITION as TINYINT) WHEN 3 THEN BH.TER_INS WHEN 2 THEN BH.SEC_INS WHEN 1 THEN BH.PRI_INS ELSE -1 END AS PAYER_UID,  "
        strSql = strSql & " CASE CAST(@PAYER_POSITION as TINYINT) WHEN 3 THEN BH.TERTIARY_STATUS WHEN 2 THEN BH.SECONDARY_STATUS WHEN 1 THEN BH.PRIMARY_STATUS ELSE '' END AS STATUS_CODE, @PAYER_POSITION, @Activity, @Description, @REPORT_REFERENCE, @CLAIM_REFERENCE, @FILE_REFERENCE from BILLING_HEADER AS BH WHERE BH.BILLING=@BILLING"

        Using cmdInsertBH As New SqlCommand(strSql, cnLocal)
            cmdInsertBH.Parameters.AddWithValue("@BILLING", iBilling)
            cmdInsertBH.Parameters.AddWithValue("@USERNAME", frmMain2.lblCurrentUser.Text)
            cmdInsertBH.Parameters.AddWithValue("@WORKSTATION", System.Environment.MachineName.ToString)
            cmdInsertBH.Parameters.AddWithValue("@WINDOWS_USER", System.Environment.UserName.ToString)
            ' Now() is the workstation's local clock, not the database server's time.
            cmdInsertBH.Parameters.AddWithValue("@DATE_TIME", Now())
            cmdInsertBH.Parameters.AddWithValue("@PAYER_POSITION", iPayerPos)
            cmdInsertBH.Parameters.AddWithValue("@ACTIVITY", sActivity)
            cmdInsertBH.Parameters.AddWithValue("@DESCRIPTION", sDescription)
            cmdInsertBH.Parameters.AddWithValue("@REPORT_REFERENCE", sReportReference)
            cmdInsertBH.Parameters.AddWithValue("@CLAIM_REFERENCE", sClaimReference)
            cmdInsertBH.Parameters.AddWithValue("@FILE_REFERENCE", sFileReference)
            Try
                cmdInsertBH.ExecuteNonQuery()
            Catch ex As Exception
                ' The failure is only reported to the user. Execution continues, so callers
                ' proceed as if the row was written.
                MsgBox("Error Writing Billing History: " & ex.Message)
            End Try
        End Using

    End Sub
    Public Sub WriteBillingHxMultiBill(ByVal sBills As String, ByVal iPayerPos As Integer, ByVal sActivity As String, ByVal sDescription As String, Optional ByVal sReportReference As String = "", Optional ByVal sClaimReference As String = "", Optional ByVal sFileReference As String = "")

        ' Split always returns at least one element, so this check always passes and the loop runs
        ' at least once. For example, "101,102" becomes "101" and "102". Each piece is passed
        ' as-is as a string parameter and converted by the server when compared with the integer
        ' BILLING column.
        Dim arrayBillings As String() = sBills.Split(","c)
        If arrayBillings.Length > 0 Then
            ' Each bill gets its own command and its own Now() timestamp, so rows from one call
            ' can differ slightly in DATE_TIME. If one bill fails, the message box appears and the
            ' loop moves on to the next bill.
            For i As Integer = 0 To arrayBillings.Length - 1
                Dim strSql As String = "INSERT INTO [BILLING_HISTORY] ([PTID],[BILLING],[PATIENT_CASE],[USERNAME],[WORKSTATION],[WINDOWS_USER],[DATE_TIME],[PAYER_UID],[STATUS_CODE],[PAYER_POSITION],[ACTIVITY],[DESCRIPTION],[REPORT_REFERENCE],[CLAIM_REFERENCE],[FILE_REFERENCE])"
                strSql = strSql & " SELECT BH.PTID, @BILLING, BH.CASEID, @USERNAME, @WORKSTATION, @WINDOWS_USER, @DATE_TIME, CASE CAST(@PAYER_POSITION as TINYINT) WHEN 3 THEN BH.TER_INS WHEN 2 THEN BH.SEC_INS WHEN 1 THEN BH.PRI_INS ELSE -1 END AS PAYER_UID,  "
                strSql = strSql & " CASE CAST(@PAYER_POSITION as TINYINT) WHEN 3 THEN BH.TERTIARY_STATUS WHEN 2 THEN BH.SECONDARY_STATUS WHEN 1 THEN BH.PRIMARY_STATUS ELSE '' END AS STATUS_CODE, @PAYER_POSITION, @Activity, @Description, @REPORT_REFERENCE, @CLAIM_REFERENCE, @FILE_REFERENCE from BILLING_HEADER AS BH WHERE BH.BILLING=@BILLING"

                Using cmdInsertBH As New SqlCommand(strSql, cnLocal)
                    cmdInsertBH.Parameters.AddWithValue("@BILLING", arrayBillings(i))
                    cmdInsertBH.Parameters.AddWithValue("@USERNAME", frmMain2.lblCurrentUser.Text)
                    cmdInsertBH.Parameters.AddWithValue("@WORKSTATION", System.Environment.MachineName.ToString)
                    cmdInsertBH.Parameters.AddWithValue("@WINDOWS_USER", System.Environment.UserName.ToString)
                    cmdInsertBH.Parameters.AddWithValue("@DATE_TIME", Now())
                    cmdInsertBH.Parameters.AddWithValue("@PAYER_POSITION", iPayerPos)
                    cmdInsertBH.Parameters.AddWithValue("@ACTIVITY", sActivity)
                    cmdInsertBH.Parameters.AddWithValue("@DESCRIPTION", sDescription)
                    cmdInsertBH.Parameters.AddWithValue("@REPORT_REFERENCE", sReportReference)
                    cmdInsertBH.Parameters.AddWithValue("@CLAIM_REFERENCE", sClaimReference)
                    cmdInsertBH.Parameters.AddWithValue("@FILE_REFERENCE", sFileReference)
                    Try
                        cmdInsertBH.ExecuteNonQuery()
                    Catch ex As Exception
                        MsgBox("Error Writing Billing History: " & ex.Message)
                    End Try
                End Using
            Next i
        End If

    End Sub

    ''' <summary>
    ''' Returns the bill's history with readable payer and activity names. Both joins are LEFT
    ''' OUTER, so rows are kept even when the payer UID (for example -1) or the activity code has no
    ''' match. If the query fails, the table is still returned, holding whatever was loaded before
    ''' the failure.
    ''' </summary>
    Public Function LoadBillingHistoryTable(ByVal iBilling As Integer) As DataTable

        Dim tblBillHx As DataTable = New DataTable("BILLING_HISTORY")
        Dim strQBillHx As String = "SELECT BILLING_HISTORY.UID, BILLING_HISTORY.PTID, BILLING_HISTORY.BILLING, BILLING_HISTORY.PATIENT_CASE, BILLING_HISTORY.USERNAME, BILLING_HISTORY.WORKSTATION, BILLING_HISTORY.WINDOWS_USER, "
        ' Position 0 is shown as PATIENT, and any value other than 0 to 3 gives an empty
        ' RESPONSIBLE column.
        strQBillHx += "BILLING_HISTORY.DATE_TIME, INSURANCE.NAME AS PAYER_NAME, CASE PAYER_POSITION WHEN 1 THEN 'PRIMARY' WHEN 2 THEN 'SECONDARY' WHEN 3 THEN 'TERTIARY' WHEN 0 THEN 'PATIENT' ELSE '' END AS RESPONSIBLE, "
        strQBillHx += "BILLING_HISTORY.STATUS_CODE, BILLING_HISTORY.PAYER_POSITION, CASE WHEN BILLING_HISTORY_ACTIVITY.DESCRIPTION IS NULL "
        ' An activity code with no match in BILLING_HISTORY_ACTIVITY is shown with a prefix. For
        ' example, code XYZ appears as "Unknown Activity: XYZ".
        strQBillHx += "THEN 'Unknown Activity: ' + BILLING_HISTORY.ACTIVITY ELSE BILLING_HISTORY_ACTIVITY.DESCRIPTION END AS ACTIVITY, BILLING_HISTORY.DESCRIPTION, BILLING_HISTORY.REPORT_REFERENCE, "
        strQBillHx += "BILLING_HISTORY.CLAIM_REFERENCE, BILLING_HISTORY.FILE_REFERENCE FROM BILLING_HISTORY LEFT OUTER JOIN INSURANCE ON BILLING_HISTORY.PAYER_UID = INSURANCE.UID LEFT OUTER JOIN "
        strQBillHx += "BILLING_HISTORY_ACTIVITY ON BILLING_HISTORY.ACTIVITY = BILLING_HISTORY_ACTIVITY.QCODE WHERE (BILLING_HISTORY.BILLING = @BILLING)"

        Using cmdBillHx As New SqlClient.SqlCommand(strQBillHx, cnLocal)
            cmdBillHx.Parameters.AddWithValue("@BILLING", iBilling)
            Try
                Using dr As SqlDataReader = cmdBillHx.ExecuteReader
                    tblBillHx.Load(dr)
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)

            End Try

        End Using

        Return tblBillHx

    End Function
    Public Sub WriteBillingHistoryForTransmit(ByVal sBatchID As String, ByVal sFileType As String)

        Dim tBill As New DataTable("TRANSMITTED")

        Dim sSQL As String = "SELECT PTID, BILLING, PATIENT_CASE, PAYER_UID FROM BILLING_HISTORY WHERE FILE_REFERENCE=@BatchID"

        Using cmdQuery As New SqlClient.SqlCommand(sSQL, cnLocal)
            ' Matches FILE_REFERENCE exactly against the prefixed form, so batch "42" is looked up
            ' as "Batch ID:42". History rows only match if they stored their file reference in
            ' that same form.
            cmdQuery.Parameters.AddWithValue("@BatchID", "Batch ID:" & sBatchID)
            Try
                Using drTrans As SqlDataReader = cmdQuery.ExecuteReader
                    tBill.Load(drTrans)
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Using

        For Each dr As DataRow In tBill.Rows

        Next dr


    End Sub
    ''' <summary>
    ''' Writes history in two steps per bill: first it reads patient, case, status and payer from
    ''' BILLING_HEADER, then it inserts a row with plain VALUES. Unlike the methods above, the payer
    ''' is picked by the header's CLAIM_TYPE: 'T' means tertiary, 'S' means secondary, and anything
    ''' else means primary. The insert also uses a different column set, including destination,
    ''' report, ANSI, error code, batch and tracking number.
    ''' </summary>
    Public Sub AddBillingHistory_Old(ByVal sBills As String, ByVal iActivity As Integer, Optional ByVal iDestination As Integer = -1, Optional ByVal iReport As Integer = -1, Optional ByVal iANSIUID As Integer = -1, Optional ByVal iTrackingNumber As Integer = -1, Optional ByVal iBatchID As Integer = -1, Optional ByVal sErrorCode As String = "")

        Dim i As Integer
        Dim arrBills() As String
        Dim strQPT As String
        Dim strQBH As String
        Dim varPtid As Integer = -1
        Dim varCaseid As Integer = -1
        Dim varStatus As String = ""
        Dim varPayer As Integer = -1

        arrBills = sBills.Split(","c)
        For i = 0 To UBound(arrBills)
            ' These are reset for every bill so that a bill with no header row is written with -1
            ' and an empty status, rather than the previous bill's values.
            varPtid = -1
            varCaseid = -1
            varStatus = ""
            varPayer = -1

            strQPT = "SELECT PTID, CASEID, CASE CLAIM_TYPE WHEN 'T' THEN TERTIARY_STATUS WHEN 'S' THEN SECONDARY_STATUS ELSE PRIMARY_STATUS END as STATUS,"
            strQPT = strQPT & "CASE CLAIM_TYPE WHEN 'T' THEN TER_INS WHEN 'S' THEN SEC_INS ELSE PRI_INS END as PAYER FROM BILLING_HEADER WHERE BILLING = @BILLING"

            Using cmdLookupPt As New SqlClient.SqlCommand(strQPT, cnLocal)
                cmdLookupPt.Parameters.AddWithValue("@BILLING", arrBills(i))
                Try
                    Using drPt As SqlClient.SqlDataReader = cmdLookupPt.ExecuteReader
                        ' If several header rows match, the values from the last row read are the
                        ' ones kept.
                        Do While drPt.Read
                            varPtid = CInt(drPt("PTID"))
                            varCaseid = CInt(drPt("CASEID"))
                            varStatus = drPt("STATUS").ToString
                            ' A NULL in any of these columns makes CInt throw, and the error is
                            ' caught below. Fields assigned before the failing column keep their
                            ' new values, while the rest stay at -1 or empty.
                            varPayer = CInt(drPt("PAYER"))
                        Loop
                    End Using
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            End Using

            ' The insert runs even when the lookup found nothing or failed, so placeholder values
            ' of -1 can be stored for patient, case and payer.
            strQBH = "INSERT INTO [BILLING_HISTORY] ([PTID],[BILLING],[PATIENT_CASE],[USERNAME],[DATE_TIME],[ACTIVITY],[DESTINATION],[PAYER_UID],[STATUS_CODE],[REPORT_UID],[ANSI_UID],[WORKSTATION],[WINDOWS_USER],[ERROR_CODE],[Batch_ID],[TRACKING_NUMBER])"
            strQBH += " VALUES (@PTID,@BILLING,@PATIENT_CASE,@USERNAME,@DATE_TIME,@ACTIVITY,@DESTINATION,@PAYER_UID,@STATUS_CODE,@REPORT_UID,@ANSI_UID,@WORKSTATION,@WINDOWS_USER,@ERROR_CODE,@Batch_ID,@TRACKING_NUMBER) "

            Using cmdInsertBH As New SqlCommand(strQBH, cnLocal)
                cmdInsertBH.Parameters.AddWithValue("@PTID", varPtid)
                cmdInsertBH.Parameters.AddWithValue("@BILLING", arrBills(i))
                cmdInsertBH.Parameters.AddWithValue("@PATIENT_CASE", varCaseid)
                cmdInsertBH.Parameters.AddWithValue("@USERNAME", frmMain2.lblCurrentUser.Text)
                cmdInsertBH.Parameters.AddWithValue("@DATE_TIME", Now())
                cmdInsertBH.Parameters.AddWithValue("@ACTIVITY", iActivity)
                cmdInsertBH.Parameters.AddWithValue("@DESTINATION", iDestination)
                cmdInsertBH.Parameters.AddWithValue("@PAYER_UID", varPayer)
                cmdInsertBH.Parameters.AddWithValue("@STATUS_CODE", varStatus)
                cmdInsertBH.Parameters.AddWithValue("@REPORT_UID", iReport)
                cmdInsertBH.Parameters.AddWithValue("@ANSI_UID", iANSIUID)
                cmdInsertBH.Parameters.AddWithValue("@WORKSTATION", System.Environment.MachineName.ToString)
                cmdInsertBH.Parameters.AddWithValue("@WINDOWS_USER", System.Environment.UserName.ToString)
                cmdInsertBH.Parameters.AddWithValue("@ERROR_CODE", sErrorCode)
                cmdInsertBH.Parameters.AddWithValue("@Batch_ID", iBatchID)
                cmdInsertBH.Parameters.AddWithValue("@TRACKING_NUMBER", iTrackingNumber)
                ' Insert errors are only shown in a message box, and the loop continues with the
                ' next bill.
                Try
                    cmdInsertBH.ExecuteNonQuery()
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try

            End Using

        Next i

    End Sub



End Module
