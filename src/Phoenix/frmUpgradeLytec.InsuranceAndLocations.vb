' Copies insurance categories, fee schedules, insurance carriers and locations from a source
' practice database into a target practice database using set-based INSERT...SELECT statements on
' the shared connection cnLocal. Each statement is written with [PHX_PRACTICE] and
' [LYTEC_PRACTICE] placeholders, which are replaced with the names typed into txtPhxDBName and
' txtLytecDBName. UpgradeInsurance loads categories, then calls UgradeFeeSchedules, then inserts
' carriers, because the carrier insert looks up fee headers and category picklist items by code.
' Progress and errors go to a link label through SetLinkStatus, and the first failing statement
' stops the steps after it.
Imports DevExpress.XtraEditors
Imports System.Data.SqlClient
Imports DevExpress.XtraPrinting
Partial Public Class frmUpgradeLytec
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs three dependent stages in order: categories, fee schedules, then carriers. Each is a
    ''' separate statement and nothing here rolls back an earlier one, so a later failure leaves the
    ''' earlier rows in place.
    ''' </summary>
    Private Sub UpgradeInsurance()
        Dim sqlCmd As String = ""
        Dim strError As String
        SetLinkStatus(llInsurance, "Upgrading...", Color.Blue, Nothing)
        ' The IF EXISTS guard makes the insert do nothing when no INSCAT picklist header exists.
        ' The carrier insert then finds no category items and stores -1 for all three categories.
        sqlCmd = "IF EXISTS (SELECT UID FROM [PHX_PRACTICE].dbo.PICKLIST_HEADERS WHERE QCODE='INSCAT') " & vbCrLf
        sqlCmd += "INSERT INTO [PHX_PRACTICE].[dbo].[PICKLIST_ITEMS]  ([QCODE],[DESCRIPTION],[PICKLIST_UID]) " & vbCrLf
        sqlCmd += "Select [Code],[Description],(Select UID FROM [PHX_PRACTICE].dbo.PICKLIST_HEADERS WHERE QCODE='INSCAT') AS UID " & vbCrLf
        sqlCmd += "FROM [LYTEC_PRACTICE].[dbo].[Insurance Category]" & vbCrLf
        ' Doubling any closing bracket keeps the typed name a single bracketed identifier. For
        ' example, My]DB becomes [My]]DB].
        sqlCmd = sqlCmd.Replace("[PHX_PRACTICE]", "[" & txtPhxDBName.Text.Replace("]", "]]") & "]")
        sqlCmd = sqlCmd.Replace("[LYTEC_PRACTICE]", "[" & txtLytecDBName.Text.Replace("]", "]]") & "]")
        Using cm1 As New SqlCommand(sqlCmd, cnLocal)
            Try
                cm1.ExecuteNonQuery()
            Catch ex As Exception
                SetLinkStatus(llInsurance, "Errors Encountered!", Color.Red, ex.Message)
                Exit Sub
            End Try
        End Using
        'upgrade Fee Schedules
        strError = UgradeFeeSchedules()
        If Not strError = "" Then
            SetLinkStatus(llInsurance, "Errors Encountered!", Color.Red, strError)
            Exit Sub
        End If
        ' The INSERT is positional, so the SELECT list below must keep the same order as this
        ' column list. For example, [ID] fills both CLAIM_PAYER_ID and REALTIME_PAYER_ID.
        sqlCmd = "INSERT INTO [PHX_PRACTICE].[dbo].[INSURANCE] " & vbCrLf
        sqlCmd += "([QCODE],[NAME],[ADDRESS],[CITY],[STATE],[ZIP],[PHONE],[FAX],[EMAIL],[TYPE],[INSURANCE_TYPE],[Group_Name] " & vbCrLf
        sqlCmd += ",[CLAIM_PAYER_ID],[ELIGIBILITY_PAYER_ID],[REALTIME_PAYER_ID],[ADDRESS2],[APPEAL_DAYS],[TIMELY_DAYS] " & vbCrLf
        sqlCmd += ",[Fee_Schedule],[CATEGORY1],[CATEGORY2],[CATEGORY3] " & vbCrLf
        sqlCmd += ",[INACTIVE],[CLAIM_EDI],[BE_EDI],[RT_EDI]) " & vbCrLf
        ' CONCAT treats NULL as empty. So 12345 with 6789 gives 123456789, and 12345 with NULL
        ' gives 12345.
        sqlCmd += "Select [Code],[Name],[Address 1],[City],[State],CONCAT([Zip Code],[Zip Plus 4]) As ZIP," & vbCrLf
        ' Strips parentheses, dashes, dots and spaces, so (555) 123-4567 is stored as 5551234567.
        ' The Fax column is handled the same way.
        sqlCmd += "REPLACE(REPLACE(REPLACE(REPLACE(REPLACE([Phone], '(', ''), ')', ''), '-', ''), '.', ''), ' ', '') AS [Phone]," & vbCrLf
        sqlCmd += "REPLACE(REPLACE(REPLACE(REPLACE(REPLACE([Fax], '(', ''), ')', ''), '-', ''), '.', ''), ' ', '') AS [Fax]," & vbCrLf
        sqlCmd += "[Email], [Type], " & vbCrLf
        ' Maps the source numeric type to a text code. Types 0 and 1 both give BL, and 5 and 6
        ' both give MB. Type 14, NULL and any value not listed fall to CI.
        sqlCmd += "CASE [TYPE] WHEN 0 THEN 'BL' WHEN 1 THEN 'BL' WHEN 2 THEN 'CH' WHEN 3 THEN 'CI' WHEN 4 THEN 'MC' WHEN 5 THEN 'MB' " & vbCrLf
        sqlCmd += "WHEN 6 THEN 'MB' WHEN 7 then 'WC' WHEN 8 THEN 'HM' WHEN 9 THEN '12' WHEN 10 then '11' WHEN 11 then '13' WHEN 12 then '15' " & vbCrLf
        sqlCmd += "WHEN 13 then '16' WHEN 15 then 'AM' WHEN 16 then 'DS' WHEN 17 then 'FI' WHEN 18 then 'LM' WHEN 19 then 'OF' " & vbCrLf
        sqlCmd += "WHEN 20 then 'TV' WHEN 21 THEN 'VA' WHEN 22 THEN 'ZZ' WHEN 23 THEN '14' ELSE 'CI' END AS INSURANCE_TYPE, " & vbCrLf
        sqlCmd += "[Group Name], [ID] AS CLAIM_PAYER_ID, [EVPayerID] AS ELI_PAYER_ID, [ID] AS REALTIME_PAYER_ID, " & vbCrLf
        sqlCmd += "[Address 2], [Timely Appeal Days],[Timely Filing Days], " & vbCrLf
        ' Stores -1 when no fee header has the carrier's fee schedule code. TOP 1 picks a single
        ' row if several share the code.
        sqlCmd += "ISNULL((SELECT TOP 1 UID FROM [PHX_PRACTICE].dbo.[FEE_HEADER] WHERE QCODE = [LYTEC_PRACTICE].[dbo].[Insurance].[Fee Schedule Type]),-1) AS Fee_Schedule, " & vbCrLf
        ' Each category becomes the UID of the picklist item under the INSCAT header whose code
        ' matches. It is -1 when none matches.
        sqlCmd += "ISNULL((SELECT TOP 1 PICKLIST_ITEMS.UID FROM  [PHX_PRACTICE].dbo.PICKLIST_ITEMS INNER JOIN [PHX_PRACTICE].DBO.PICKLIST_HEADERS ON [PHX_PRACTICE].dbo.PICKLIST_ITEMS.PICKLIST_UID = PICKLIST_HEADERS.UID WHERE PICKLIST_HEADERS.QCODE = 'INSCAT' AND PICKLIST_ITEMS.QCODE = [Pri Ins Category]),-1) AS CATEGORY1, " & vbCrLf
        sqlCmd += "ISNULL((SELECT TOP 1 PICKLIST_ITEMS.UID FROM  [PHX_PRACTICE].dbo.PICKLIST_ITEMS INNER JOIN [PHX_PRACTICE].DBO.PICKLIST_HEADERS ON [PHX_PRACTICE].dbo.PICKLIST_ITEMS.PICKLIST_UID = PICKLIST_HEADERS.UID WHERE PICKLIST_HEADERS.QCODE = 'INSCAT' AND PICKLIST_ITEMS.QCODE = [Sec Ins Category]),-1) AS CATEGORY2, " & vbCrLf
        sqlCmd += "ISNULL((SELECT TOP 1 PICKLIST_ITEMS.UID FROM  [PHX_PRACTICE].dbo.PICKLIST_ITEMS INNER JOIN [PHX_PRACTICE].DBO.PICKLIST_HEADERS ON [PHX_PRACTICE].dbo.PICKLIST_ITEMS.PICKLIST_UID = PICKLIST_HEADERS.UID WHERE PICKLIST_HEADERS.QCODE = 'INSCAT' AND PICKLIST_ITEMS.QCODE = [Ter Ins Category]),-1) AS CATEGORY3, " & vbCrLf
        ' The three trailing -1 values fill CLAIM_EDI, BE_EDI and RT_EDI.
        sqlCmd += "Inactive, -1, -1, -1 FROM [LYTEC_PRACTICE].[dbo].[Insurance] " & vbCrLf
        sqlCmd = sqlCmd.Replace("[PHX_PRACTICE]", "[" & txtPhxDBName.Text.Replace("]", "]]") & "]")
        sqlCmd = sqlCmd.Replace("[LYTEC_PRACTICE]", "[" & txtLytecDBName.Text.Replace("]", "]]") & "]")
        SetLinkStatus(llInsurance, "Upgrading...", Color.Blue, Nothing)
        Using cm2 As New SqlCommand(sqlCmd, cnLocal)
            Try
                cm2.ExecuteNonQuery()
            Catch ex As Exception
                SetLinkStatus(llInsurance, "Errors Encountered!", Color.Red, ex.Message)
                Exit Sub
            End Try
        End Using
        ' Green Complete is shown only when every earlier stage returned without error.
        SetLinkStatus(llInsurance, "Complete!", Color.Green, Nothing)
    End Sub
    ''' <summary>
    ''' Builds fee data in three dependent inserts: headers, then date ranges, then detail lines.
    ''' Each later insert finds the rows the previous one created. Every insert skips rows already
    ''' present, so running it again adds only what is missing. The method returns the message of
    ''' the first failure, and later inserts do not run.
    ''' </summary>
    Private Function UgradeFeeSchedules() As String
        Dim SqlCmd As String = ""
        ' Headers are keyed by code. NOT IN leaves out codes that already exist in FEE_HEADER.
        SqlCmd = "INSERT INTO [PHX_PRACTICE].[dbo].[FEE_HEADER] ([QCODE],[NAME])"
        SqlCmd += "Select [Code],[Name] FROM [LYTEC_PRACTICE].[dbo].[Fee Schedule Type] WHERE "
        SqlCmd += "CODE Not In (Select QCODE FROM [PHX_PRACTICE].[dbo].[FEE_HEADER])"
        SqlCmd = SqlCmd.Replace("[PHX_PRACTICE]", "[" & txtPhxDBName.Text.Replace("]", "]]") & "]")
        SqlCmd = SqlCmd.Replace("[LYTEC_PRACTICE]", "[" & txtLytecDBName.Text.Replace("]", "]]") & "]")
        Using cmUpd As New SqlCommand(SqlCmd, cnLocal)
            Try
                cmUpd.ExecuteNonQuery()
            Catch ex As Exception
                Return ex.Message
            End Try
        End Using
        ' Adds one date range per active source schedule header, attached to the fee header whose
        ' code equals the source Type. A range is skipped when the same fee header already has the
        ' same start and end dates.
        SqlCmd = "INSERT INTO [PHX_PRACTICE].[dbo].[FEE_DATES] ([FEE_UID],[START_DATE],[END_DATE]) " & vbCrLf
        SqlCmd += "SELECT " & vbCrLf
        ' This scalar subquery yields NULL when no header has the code. If more than one header
        ' shares the code, SQL Server raises an error, and its message is returned.
        SqlCmd += "    (SELECT UID FROM [PHX_PRACTICE].[dbo].[FEE_HEADER] WHERE QCODE = FSH.[Type]) AS FEE_UID, " & vbCrLf
        SqlCmd += "    FSH.[From Date], " & vbCrLf
        SqlCmd += "    FSH.[To Date] " & vbCrLf
        SqlCmd += "FROM [LYTEC_PRACTICE].[dbo].[Fee Schedule Header] FSH " & vbCrLf
        SqlCmd += "WHERE FSH.[Inactive] = 0 " & vbCrLf
        SqlCmd += "AND NOT EXISTS ( " & vbCrLf
        SqlCmd += "    SELECT 1 FROM [PHX_PRACTICE].[dbo].[FEE_DATES] FD " & vbCrLf
        SqlCmd += "    INNER JOIN [PHX_PRACTICE].[dbo].[FEE_HEADER] FH ON FH.UID = FD.[FEE_UID] " & vbCrLf
        SqlCmd += "    WHERE FH.QCODE = FSH.[Type] " & vbCrLf
        SqlCmd += "    AND FD.[START_DATE] = FSH.[From Date] " & vbCrLf
        SqlCmd += "    AND FD.[END_DATE] = FSH.[To Date] " & vbCrLf
        SqlCmd += ") " & vbCrLf
        SqlCmd = SqlCmd.Replace("[PHX_PRACTICE]", "[" & txtPhxDBName.Text.Replace("]", "]]") & "]")
        SqlCmd = SqlCmd.Replace("[LYTEC_PRACTICE]", "[" & txtLytecDBName.Text.Replace("]", "]]") & "]")
        Using cmUpd As New SqlCommand(SqlCmd, cnLocal)
            Try
                cmUpd.ExecuteNonQuery()
            Catch ex As Exception
                Return ex.Message
            End Try
        End Using
        ' Detail rows join the source detail to its source header by Code, then to the target
        ' header by Type. DATE_UID is resolved from the ranges inserted just before, so this
        ' insert must run after the dates insert.
        SqlCmd = "INSERT INTO [PHX_PRACTICE].[dbo].[FEE_DETAIL] " & vbCrLf
        SqlCmd += "([FEE_UID],[DATE_UID],[TRANSACTION_CODE],[CPT],[M1],[M2],[M3],[M4],[CHARGE],[EXPECTED],[COPAY],[POS]) " & vbCrLf
        SqlCmd += "SELECT " & vbCrLf
        SqlCmd += "    FH.[UID] AS FEE_UID, " & vbCrLf
        SqlCmd += "    (SELECT FD.[UID] FROM [PHX_PRACTICE].[dbo].[FEE_DATES] FD " & vbCrLf
        SqlCmd += "       WHERE FD.[FEE_UID] = FH.[UID] " & vbCrLf
        SqlCmd += "         AND FD.[START_DATE] = FSH.[From Date] " & vbCrLf
        SqlCmd += "         AND FD.[END_DATE] = FSH.[To Date]) AS DATE_UID, " & vbCrLf
        SqlCmd += "    LFSD.[Transaction Code], " & vbCrLf
        SqlCmd += "    LFSD.[CPT Code], " & vbCrLf
        SqlCmd += "    LFSD.[Modifier 1], " & vbCrLf
        SqlCmd += "    LFSD.[Modifier 2], " & vbCrLf
        SqlCmd += "    LFSD.[Modifier 3], " & vbCrLf
        SqlCmd += "    LFSD.[Modifier 4], " & vbCrLf
        SqlCmd += "    LFSD.[Charge], " & vbCrLf
        ' The source Facility Allowed amount becomes the EXPECTED value.
        SqlCmd += "    LFSD.[Facility Allowed] AS EXPECTED, " & vbCrLf
        SqlCmd += "    LFSD.[Co Pay], " & vbCrLf
        SqlCmd += "    LFSD.[Place Of Service] " & vbCrLf
        SqlCmd += "FROM [LYTEC_PRACTICE].[dbo].[Fee Schedule Detail] LFSD " & vbCrLf
        SqlCmd += "INNER JOIN [LYTEC_PRACTICE].[dbo].[Fee Schedule Header] FSH ON FSH.[Code] = LFSD.[Code] " & vbCrLf
        SqlCmd += "INNER JOIN [PHX_PRACTICE].[dbo].[FEE_HEADER] FH ON FH.[QCODE] = FSH.[Type] " & vbCrLf
        ' Lines under inactive source headers are left out, matching the dates insert, which also
        ' creates no range for them.
        SqlCmd += "WHERE FSH.[Inactive] = 0 " & vbCrLf
        SqlCmd += "AND NOT EXISTS ( " & vbCrLf
        SqlCmd += "    SELECT 1 FROM [PHX_PRACTICE].[dbo].[FEE_DETAIL] FDT " & vbCrLf
        ' The key includes DATE_UID, so a code and modifier set is skipped only for a date range
        ' that already has it.
        SqlCmd += "    WHERE FDT.[FEE_UID] = FH.[UID] " & vbCrLf
        SqlCmd += "    AND FDT.[DATE_UID] IN (SELECT FD2.[UID] FROM [PHX_PRACTICE].[dbo].[FEE_DATES] FD2 WHERE FD2.[FEE_UID] = FH.[UID] AND FD2.[START_DATE] = FSH.[From Date] AND FD2.[END_DATE] = FSH.[To Date]) " & vbCrLf
        SqlCmd += "    AND FDT.[TRANSACTION_CODE] = LFSD.[Transaction Code] " & vbCrLf
        SqlCmd += "    AND FDT.[CPT] = LFSD.[CPT Code] " & vbCrLf
        ' ISNULL applies to both sides, so a NULL modifier matches an empty or NULL one.
        SqlCmd += "    AND ISNULL(FDT.[M1],'') = ISNULL(LFSD.[Modifier 1],'') " & vbCrLf
        SqlCmd += "    AND ISNULL(FDT.[M2],'') = ISNULL(LFSD.[Modifier 2],'') " & vbCrLf
        SqlCmd += "    AND ISNULL(FDT.[M3],'') = ISNULL(LFSD.[Modifier 3],'') " & vbCrLf
        SqlCmd += "    AND ISNULL(FDT.[M4],'') = ISNULL(LFSD.[Modifier 4],'') " & vbCrLf
        SqlCmd += ") " & vbCrLf
        SqlCmd = SqlCmd.Replace("[PHX_PRACTICE]", "[" & txtPhxDBName.Text.Replace("]", "]]") & "]")
        SqlCmd = SqlCmd.Replace("[LYTEC_PRACTICE]", "[" & txtLytecDBName.Text.Replace("]", "]]") & "]")
        Using cmUpd As New SqlCommand(SqlCmd, cnLocal)
            Try
                cmUpd.ExecuteNonQuery()
            Catch ex As Exception
                Return ex.Message
            End Try
        End Using
        ' UpgradeInsurance treats this empty string as success.
        Return ""
    End Function
    ''' <summary>
    ''' Turns each source location into an ADDRESS row of type L. The location name goes into
    ''' FULL_NAME, and most other fields are empty strings. There is no existence check, so every
    ''' run inserts all locations again.
    ''' </summary>
    Private Sub UpgradeLocations()
        Dim sqlCmd As String = "INSERT INTO [PHX_PRACTICE].[dbo].[ADDRESS] " & vbCrLf
        sqlCmd += " ([QCODE],[ADDRESS_TYPE],[FULL_NAME],[LAST_NAME],[FIRST_NAME],[MIDDLE],[ADDRESS1],[ADDRESS2], " & vbCrLf
        sqlCmd += " [CITY],[STATE],[ZIP],[PHONE],[EXT],[FAX],[MOBILE],[HOME_EMAIL],[WORK_EMAIL],[NPI],[TAXONOMY], " & vbCrLf
        sqlCmd += " [QUALIFIER1],[ID1],[QUALIFIER2],[ID2],[INACTIVE]) " & vbCrLf
        sqlCmd += " Select [Code],'L', [Name],'' AS LAST_NAME, '' AS FIRST_NAME, '' AS MIDDLE, '' AS ADDRESS1, '' AS ADDRESS2, " & vbCrLf
        ' Positional mapping stores Locality in HOME_EMAIL and Carrier ID in WORK_EMAIL. The Q1,
        ' L1, Q2 and L2 aliases fill QUALIFIER1, ID1, QUALIFIER2 and ID2.
        sqlCmd += " '' AS CITY, '' AS STATE, '' AS ZIP, '' AS PHONE, '' AS EXT, '' AS FAX, '' AS MOBILE, [Locality] AS HOME_EMAIL," & vbCrLf
        sqlCmd += "  [Carrier ID] AS WORK_EMAIL, '' AS NPI, '' AS TAXONOMY, '' AS Q1, '' AS L1, '' AS Q2, '' AS L2," & vbCrLf
        sqlCmd += " [Inactive] FROM [LYTEC_PRACTICE].[dbo].[Location]" & vbCrLf
        sqlCmd = sqlCmd.Replace("[PHX_PRACTICE]", "[" & txtPhxDBName.Text.Replace("]", "]]") & "]")
        sqlCmd = sqlCmd.Replace("[LYTEC_PRACTICE]", "[" & txtLytecDBName.Text.Replace("]", "]]") & "]")
        SetLinkStatus(llLocations, "Upgrading...", Color.Blue, Nothing)
        Using cm3 As New SqlCommand(sqlCmd, cnLocal)
            Try
                cm3.ExecuteNonQuery()
            Catch ex As Exception
                SetLinkStatus(llLocations, "Errors Encountered!", Color.Red, ex.Message)
                Exit Sub
            End Try
        End Using
        ' Reached only when the insert did not throw. The catch exits before this line, so the red
        ' error status stays visible.
        SetLinkStatus(llLocations, "Complete!", Color.Green, Nothing)
    End Sub
End Class
