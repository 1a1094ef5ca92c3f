' Copies practice setup from a source SQL Server database into the target practice and shared
' databases by building INSERT…SELECT and UPDATE statements that read both databases over the one
' connection cnLocal. Each routine writes bracketed placeholder database names into its SQL text
' and swaps them for the names typed in txtPhxDBName and txtLytecDBName before running it.
' Progress and failures go through SetLinkStatus to one label per step, and the exception message
' is kept in the label's Tag. A routine stops at its first failed statement. Some steps read rows
' that earlier steps write: security rows need the users inserted first, and the ID exceptions
' step looks up providers, addresses, insurers and picklist items by code, so those must already
' be in the target.
Imports System.Data.SqlClient
Imports System.Security.Cryptography

Partial Public Class frmUpgradeLytec
    Inherits System.Windows.Forms.Form

#Region " UPGRADE PRACTICE INFORMTION "
    ''' <summary>
    ''' Replaces every row of the target PRACTICE table with the source practice row or rows, then
    ''' sets USE_TAX_ID and fills the pay-to columns, using three separately executed statements. No
    ''' transaction wraps them, so if the second or third statement fails, the earlier changes stay
    ''' in place and the label shows the error.
    ''' </summary>
    Private Sub UpgradePractice()
        Dim strSQL As String

        'UPGRADE PRACTICE
        strSQL = "DELETE FROM [PHX_PRACTICE].dbo.PRACTICE; INSERT INTO [PHX_PRACTICE].[dbo].[PRACTICE] ([NAME],[ADDRESS],[ADDRESS2],[CITY],[STATE],"
        ' Columns are matched by position, not by name, so the SELECT list below must keep the
        ' same order and count as this list. For example, the literal '' lands in HOME_EMAIL and
        ' [Practice Email] lands in WORK_EMAIL.
        strSQL += "[ZIP],[PHONE],[EXT],[HOME_EMAIL],[FAX],[MOBILE],[WORK_EMAIL],[SSN],[TAXID],[NPI],[TAXONOMY],[QUALIFIER1],[ID1],[QUALIFIER2],[ID2])"
        ' CONCAT treats NULL as an empty string, so zip '12345' with plus-4 '6789' gives
        ' '123456789', and with a NULL plus-4 it gives just '12345'.
        strSQL += "SELECT [Name],[Address 1],[Address 2],[City],[State],Concat([Zip Code],[Zip Plus 4]) AS ZIP,"
        ' Strips parentheses, dashes, dots and spaces so only the digits remain, e.g. '(555)
        ' 123-4567' becomes '5551234567'. A NULL phone stays NULL, because REPLACE returns NULL
        ' for NULL input.
        strSQL += "REPLACE(REPLACE(REPLACE(REPLACE(REPLACE([Phone], '(', ''), ')', ''), '-', ''), '.', ''), ' ', '') AS [Phone],"
        strSQL += "[Practice Extension], '',"
        strSQL += "REPLACE(REPLACE(REPLACE(REPLACE(REPLACE([Fax], '(', ''), ')', ''), '-', ''), '.', ''), ' ', '') AS [Fax],"
        strSQL += "'' AS MOBILE,[Practice Email],"
        ' Practice-wide IDs come from the EDI IDs row with ID Type 1 whose provider, insurance,
        ' category and facility codes are all blank. ISNULL turns a missing row or a NULL value
        ' into ''. Each of the following subqueries repeats the same filter.
        strSQL += "ISNULL((SELECT TOP 1 [SSN] FROM [LYTEC_PRACTICE].[dbo].[EDI IDs] WHERE [ID Type] = 1 AND [Provider Code] = '' AND [Insurance Code] = '' AND [Ins Category] = '' AND [Facility Code] = ''), '') AS SSN,"
        strSQL += "ISNULL((SELECT TOP 1 [Tax ID] FROM [LYTEC_PRACTICE].[dbo].[EDI IDs] WHERE [ID Type] = 1 AND [Provider Code] = '' AND [Insurance Code] = '' AND [Ins Category] = '' AND [Facility Code] = ''), '') AS TAXID,"
        strSQL += "ISNULL((SELECT TOP 1 [NPI] FROM [LYTEC_PRACTICE].[dbo].[EDI IDs] WHERE [ID Type] = 1 AND [Provider Code] = '' AND [Insurance Code] = '' AND [Ins Category] = '' AND [Facility Code] = ''), '') AS NPI,"
        strSQL += "ISNULL((SELECT TOP 1 [Taxonomy Code] FROM [LYTEC_PRACTICE].[dbo].[EDI IDs] WHERE [ID Type] = 1 AND [Provider Code] = '' AND [Insurance Code] = '' AND [Ins Category] = '' AND [Facility Code] = ''), '') AS TAXONOMY,"
        strSQL += "ISNULL((SELECT TOP 1 [Legacy Qualifier 1] FROM [LYTEC_PRACTICE].[dbo].[EDI IDs] WHERE [ID Type] = 1 AND [Provider Code] = '' AND [Insurance Code] = '' AND [Ins Category] = '' AND [Facility Code] = ''), '') AS QUALIFIER1,"
        strSQL += "ISNULL((SELECT TOP 1 [Legacy 1] FROM [LYTEC_PRACTICE].[dbo].[EDI IDs] WHERE [ID Type] = 1 AND [Provider Code] = '' AND [Insurance Code] = '' AND [Ins Category] = '' AND [Facility Code] = ''), '') AS ID1,"
        strSQL += "ISNULL((SELECT TOP 1 [Legacy Qualifier 2] FROM [LYTEC_PRACTICE].[dbo].[EDI IDs] WHERE [ID Type] = 1 AND [Provider Code] = '' AND [Insurance Code] = '' AND [Ins Category] = '' AND [Facility Code] = ''), '') AS QUALIFIER2,"
        strSQL += "ISNULL((SELECT TOP 1 [Legacy 2] FROM [LYTEC_PRACTICE].[dbo].[EDI IDs] WHERE [ID Type] = 1 AND [Provider Code] = '' AND [Insurance Code] = '' AND [Ins Category] = '' AND [Facility Code] = ''), '') AS ID2"
        strSQL += " FROM [LYTEC_PRACTICE].[dbo].[Practice]"

        ' The placeholders are replaced by the typed database names. Doubling any ']' keeps a name
        ' such as a]b inside one bracketed identifier, written as [a]]b].
        strSQL = strSQL.Replace("[PHX_PRACTICE]", "[" & txtPhxDBName.Text.Replace("]", "]]") & "]")
        strSQL = strSQL.Replace("[LYTEC_PRACTICE]", "[" & txtLytecDBName.Text.Replace("]", "]]") & "]")

        SetLinkStatus(llPractice, "Upgrading...", Color.Blue)
        ' The connection is not opened here, so it must already be open when this routine runs.
        Using cmd As New SqlCommand(strSQL, cnLocal)
            Try
                cmd.ExecuteNonQuery()
            Catch ex As Exception
                SetLinkStatus(llPractice, "Errors Encountered!", Color.Red, ex.Message)
                Exit Sub
            End Try
        End Using

        'SET USE_TAX_ID OPTION
        strSQL = "UPDATE [PHX_PRACTICE].dbo.PRACTICE SET [USE_TAX_ID] = CASE WHEN TAXID <> '' THEN 1 ELSE 0 END"
        ' The insert above filled TAXID with '' rather than NULL, so the CASE gives 1 only for a
        ' non-empty tax ID. The UPDATE has no WHERE clause, so it sets every practice row.
        strSQL = strSQL.Replace("[PHX_PRACTICE]", "[" & txtPhxDBName.Text.Replace("]", "]]") & "]")
        strSQL = strSQL.Replace("[LYTEC_PRACTICE]", "[" & txtLytecDBName.Text.Replace("]", "]]") & "]")

        Using cmd As New SqlCommand(strSQL, cnLocal)
            Try
                cmd.ExecuteNonQuery()
            Catch ex As Exception
                SetLinkStatus(llPractice, "Errors Encountered!", Color.Red, ex.Message)
                Exit Sub
            End Try
        End Using

        'SET PAY TO ADDRESS
        strSQL = "UPDATE [PHX_PRACTICE].dbo.PRACTICE SET "
        ' With no WHERE clause, every practice row gets the same pay-to values, each taken by TOP
        ' 1 from Billing Service. If that table is empty, each subquery yields NULL and the pay-to
        ' columns are set to NULL.
        strSQL += "  [PAY_TO_NAME] = (SELECT TOP 1 [Service Name] FROM [LYTEC_PRACTICE].[dbo].[Billing Service]),"
        strSQL += "[PAY_TO_ADDRESS1]= (SELECT TOP 1 [Address 1] FROM [LYTEC_PRACTICE].[dbo].[Billing Service]),"
        strSQL += "[PAY_TO_ADDRESS2]= (SELECT TOP 1 [Address 2] FROM [LYTEC_PRACTICE].[dbo].[Billing Service]),"
        strSQL += "[PAY_TO_CITY]= (SELECT TOP 1 [City] FROM [LYTEC_PRACTICE].[dbo].[Billing Service]),"
        strSQL += "[PAY_TO_STATE]= (SELECT TOP 1 [State] FROM [LYTEC_PRACTICE].[dbo].[Billing Service]),"
        strSQL += "[PAY_TO_ZIP]= (SELECT TOP 1 CONCAT([Zip Code], [Zip Plus 4]) FROM [LYTEC_PRACTICE].[dbo].[Billing Service]),"
        strSQL += "[PAY_TO_PHONE]= (SELECT TOP 1 REPLACE(REPLACE(REPLACE(REPLACE(REPLACE([Phone], '(', ''), ')', ''), '-', ''), '.', ''), ' ', '') FROM [LYTEC_PRACTICE].[dbo].[Billing Service]),"
        strSQL += "[PAY_TO_FAX]= (SELECT TOP 1 REPLACE(REPLACE(REPLACE(REPLACE(REPLACE([Fax], '(', ''), ')', ''), '-', ''), '.', ''), ' ', '') FROM [LYTEC_PRACTICE].[dbo].[Billing Service]),"
        strSQL += "[EXTRA1]= (SELECT TOP 1 [Extra 1] FROM [LYTEC_PRACTICE].[dbo].[Billing Service]),"
        strSQL += "[EXTRA2]= (SELECT TOP 1 [Extra 2] FROM [LYTEC_PRACTICE].[dbo].[Billing Service])"
        strSQL = strSQL.Replace("[PHX_PRACTICE]", "[" & txtPhxDBName.Text.Replace("]", "]]") & "]")
        strSQL = strSQL.Replace("[LYTEC_PRACTICE]", "[" & txtLytecDBName.Text.Replace("]", "]]") & "]")

        Using cmd As New SqlCommand(strSQL, cnLocal)
            Try
                cmd.ExecuteNonQuery()
            Catch ex As Exception
                SetLinkStatus(llPractice, "Errors Encountered!", Color.Red, ex.Message)
                Exit Sub
            End Try
        End Using

        ' Complete is reported only after all three statements succeed.
        SetLinkStatus(llPractice, "Complete!", Color.Green)
    End Sub
#End Region

#Region " UPGRADE PROVIDER INFORMTION "
    ''' <summary>
    ''' Appends one PROVIDER row per source provider. Unlike the practice step, nothing is deleted
    ''' first.
    ''' </summary>
    Private Sub UpgradeProviders()

        Dim strSQL As String

        SetLinkStatus(llProviders, "Upgrading...", Color.Blue)
        strSQL = "INSERT INTO [PHX_PRACTICE].[dbo].[PROVIDER]"
        strSQL += " ([QCODE],[FULL_NAME],[LAST_NAME],[FIRST_NAME],[MIDDLE],[ADDRESS1],[ADDRESS2],[CITY],[STATE],[ZIP],[PHONE],[EXT],[FAX]"
        strSQL += ",[MOBILE],[HOME_EMAIL],[WORK_EMAIL],[SUPERVISING_PROVIDER],[FACILITY],[LOCATION],[ENTITY_TYPE],[SSN]"
        strSQL += ",[NPI],[TAXID],[TAXONOMY],[QUALIFIER1],[ID1],[QUALIFIER2],[ID2],[SIGNATURE_ON_FILE],[INACTIVE])"
        strSQL += "SELECT [Code],[Name],[Last Name],[First Name],[Middle Initial],[Address 1],[Address 2],[City],[State],CONCAT([Zip Code],[Zip Plus 4]) AS ZIP,"
        strSQL += "REPLACE(REPLACE(REPLACE(REPLACE(REPLACE([Phone], '(', ''), ')', ''), '-', ''), '.', ''), ' ', ''),[Extension],"
        strSQL += "REPLACE(REPLACE(REPLACE(REPLACE(REPLACE([FAX], '(', ''), ')', ''), '-', ''), '.', ''), ' ', ''),"
        strSQL += "REPLACE(REPLACE(REPLACE(REPLACE(REPLACE([Mobile Phone], '(', ''), ')', ''), '-', ''), '.', ''), ' ', ''),"
        ' Supervising provider, facility and location are set to -1 rather than looked up, and
        ' SIGNATURE_ON_FILE is set to 1 further down.
        strSQL += "[Home Email],[Work Email], -1 AS SUPERVISING_PROVIDER, -1 AS FACILITY, -1 AS LOCATION, "
        ' Each subquery is tied to the outer provider by Code and reads that provider's default
        ' row: ID Type 2 with blank insurance, category and facility codes. A provider without
        ' such a row gets ENTITY_TYPE 1 and '' for every text ID.
        strSQL += "ISNULL((SELECT TOP 1 [Provider Claim Type] FROM [LYTEC_PRACTICE].[dbo].[EDI IDs] WHERE [CODE]=[LYTEC_PRACTICE].[dbo].[Provider].Code AND [ID TYPE] = 2 AND [Insurance Code] = '' AND [Ins Category] = '' AND [Facility Code] = ''), 1) AS [ENTITY_TYPE],"
        strSQL += "ISNULL((SELECT TOP 1 [SSN] FROM [LYTEC_PRACTICE].[dbo].[EDI IDs] WHERE [CODE]=[LYTEC_PRACTICE].[dbo].[Provider].Code AND [ID TYPE] = 2 AND [Insurance Code] = '' AND [Ins Category] = '' AND [Facility Code] = ''), '') AS [SSN],"
        strSQL += "ISNULL((SELECT TOP 1 [NPI] FROM [LYTEC_PRACTICE].[dbo].[EDI IDs] WHERE [CODE]=[LYTEC_PRACTICE].[dbo].[Provider].Code AND [ID TYPE] = 2 AND [Insurance Code] = '' AND [Ins Category] = '' AND [Facility Code] = ''), '') AS [NPI],"
        strSQL += "ISNULL((SELECT TOP 1 [Tax ID] FROM [LYTEC_PRACTICE].[dbo].[EDI IDs] WHERE [CODE]=[LYTEC_PRACTICE].[dbo].[Provider].Code AND [ID TYPE] = 2 AND [Insurance Code] = '' AND [Ins Category] = '' AND [Facility Code] = ''), '') AS [TAXID],"
        strSQL += "ISNULL((SELECT TOP 1 [Taxonomy Code] FROM [LYTEC_PRACTICE].[dbo].[EDI IDs] WHERE [CODE]=[LYTEC_PRACTICE].[dbo].[Provider].Code AND [ID TYPE] = 2 AND [Insurance Code] = '' AND [Ins Category] = '' AND [Facility Code] = ''), '') AS [TAXONOMY],"
        strSQL += "ISNULL((SELECT TOP 1 [Legacy Qualifier 1] FROM [LYTEC_PRACTICE].[dbo].[EDI IDs] WHERE [CODE]=[LYTEC_PRACTICE].[dbo].[Provider].Code AND [ID TYPE] = 2 AND [Insurance Code] = '' AND [Ins Category] = '' AND [Facility Code] = ''), '') AS [QUALIFIER1],"
        strSQL += "ISNULL((SELECT TOP 1 [Legacy 1] FROM [LYTEC_PRACTICE].[dbo].[EDI IDs] WHERE [CODE]=[LYTEC_PRACTICE].[dbo].[Provider].Code AND [ID TYPE] = 2 AND [Insurance Code] = '' AND [Ins Category] = '' AND [Facility Code] = ''), '') AS [ID1],"
        strSQL += "ISNULL((SELECT TOP 1 [Legacy Qualifier 2] FROM [LYTEC_PRACTICE].[dbo].[EDI IDs] WHERE [CODE]=[LYTEC_PRACTICE].[dbo].[Provider].Code AND [ID TYPE] = 2 AND [Insurance Code] = '' AND [Ins Category] = '' AND [Facility Code] = ''), '') AS [QUALIFIER2],"
        strSQL += "ISNULL((SELECT TOP 1 [Legacy 2] FROM [LYTEC_PRACTICE].[dbo].[EDI IDs] WHERE [CODE]=[LYTEC_PRACTICE].[dbo].[Provider].Code AND [ID TYPE] = 2 AND [Insurance Code] = '' AND [Ins Category] = '' AND [Facility Code] = ''), '') AS [ID2],"
        strSQL += "1 as SIGNATURE_ON_FILE, [Inactive] FROM [LYTEC_PRACTICE].[dbo].[Provider]"

        strSQL = strSQL.Replace("[PHX_PRACTICE]", "[" & txtPhxDBName.Text.Replace("]", "]]") & "]")
        strSQL = strSQL.Replace("[LYTEC_PRACTICE]", "[" & txtLytecDBName.Text.Replace("]", "]]") & "]")

        Using cmd As New SqlCommand(strSQL, cnLocal)
            Try
                cmd.ExecuteNonQuery()
            Catch ex As Exception
                SetLinkStatus(llProviders, "Errors Encountered!", Color.Red, ex.Message)
                Exit Sub
            End Try
        End Using

        SetLinkStatus(llProviders, "Complete!", Color.Green)

    End Sub
#End Region

#Region " UPGRADE TRANSACTION CODE INFORMTION "
    Private Sub UpgradeTransactionCodes()
        Dim strSQL As String
        Dim fErr As String

        'UPDATE FEE SCHEDUELES FIRST
        SetLinkStatus(llTransactionCodes, "Upgrading...", Color.Blue)
        fErr = UgradeFeeSchedules()
        ' The fee schedule result is the only failure signal checked here. An empty string means
        ' success, and any other text is shown on the label as the error, with the transaction
        ' code insert skipped.
        If fErr <> "" Then
            SetLinkStatus(llTransactionCodes, "Errors Encountered!", Color.Red, fErr)
            Exit Sub
        End If

        '[EXPECTED]Mapped to Default Charge
        strSQL = "INSERT INTO [PHX_PRACTICE].[dbo].[TRANSACTION_CODE]"
        strSQL += "([QCODE], [Description], [Send_Description], [CODE_TYPE], [Payment_Type], [Category1], [Category2], [Category3], [POS]"
        strSQL += ",[Appt_Back_Color],[Appt_Duration],[CLIA],[Taxable],[Include_On_CMS],[Include_On_UB04],[Charge_Patient_Only],[Retail]"
        strSQL += ",[Wholesale],[On_Hand],[Re_Order],[Inventory_Remind],[Revenue_Code],[CPT],[M1],[M2],[M3],[M4],[CHARGE],[Expected]"
        strSQL += ",[Average_Reimbursement],[Inactive],[Recall],[Recall_Amount],[Recall_Interval],[NDCCode],[NDCUnitCount],[NDCUnitMeasurement],[Warning_Code])"
        strSQL += "Select  [Code],[Description],0,"
        ' Maps numeric source types to one-character codes, e.g. type 2 becomes '1', 3 becomes 'P'
        ' and 14 becomes 'V'. Types 0 and 1 both become 'C'. An unlisted type such as 7, or a
        ' NULL, falls to 'N'.
        strSQL += "Case [Type] When 0 Then 'C' WHEN 1 THEN 'C' WHEN 2 then '1' WHEN 3 THEN 'P' WHEN 4 THEN 'H' WHEN 5 THEN 'A' WHEN 6 THEN '2'"
        strSQL += "WHEN 8 THEN 'I' WHEN 9 THEN '3' WHEN 10 THEN '4' WHEN 11 THEN '5' WHEN 12 THEN '6' WHEN 13 THEN 'B' WHEN 14 THEN 'V' "
        strSQL += "WHEN 15 THEN 'R' WHEN 16 THEN 'T' WHEN 17 THEN 'X' ELSE 'N' END AS CODE_TYPE, [Payment Type], -1, -1, -1, [Default POS],"
        ' Only types 0 and 1 get 1 in both Include_On_CMS and Include_On_UB04; every other type
        ' gets 0 in both.
        strSQL += "[Sched Bkgrnd Color], [Scheduler Length], '', [Taxable], CASE WHEN TYPE IN (0,1) THEN 1 ELSE 0 END AS [Include_On_CMS],"
        strSQL += "Case WHEN TYPE IN (0,1) THEN 1 ELSE 0 END AS [Include_On_UB04],[Charge Patient Only], [Inventory Retail], "
        ' Prefixes a zero, so a service type of '450' becomes the revenue code '0450'. A NULL
        ' gives just '0', because CONCAT treats NULL as empty.
        strSQL += "[Inventory Wholesale], [Inventory Quantity], [Inventory Reorder],[Inventory Reminder], CONCAT('0', [Unique Type of Serv]) AS REVENUE_CODE,"
        ' The four modifier columns start blank. The default charge is copied into both CHARGE and
        ' EXPECTED, and average reimbursement starts at 0.
        strSQL += "[Default CPT Code],'', '', '', '', [Default Charge],[Default Charge] AS EXPECTED, 0 AS AVERAGE_REIMBURSEMENT, [Inactive],"
        ' The trailing -1 fills Warning_Code, just as -1 fills the three category columns earlier
        ' in the list.
        strSQL += "[Autorecall Enabled],[Autorecall Amount], [Autorecall Interval],[NDCCode],[NDCUnitCount],[NDCUnitMeasurement],-1"
        strSQL += "FROM [LYTEC_PRACTICE].[dbo].[Transaction Code]"

        strSQL = strSQL.Replace("[PHX_PRACTICE]", "[" & txtPhxDBName.Text.Replace("]", "]]") & "]")
        strSQL = strSQL.Replace("[LYTEC_PRACTICE]", "[" & txtLytecDBName.Text.Replace("]", "]]") & "]")

        Using cmd As New SqlCommand(strSQL, cnLocal)
            Try
                cmd.ExecuteNonQuery()
            Catch ex As Exception
                SetLinkStatus(llTransactionCodes, "Errors Encountered!", Color.Red, ex.Message)
                Exit Sub
            End Try
        End Using

        SetLinkStatus(llTransactionCodes, "Complete!", Color.Green)

    End Sub
#End Region

#Region " UPGRADE USER INFORMTION "
    ''' <summary>
    ''' Creates login rows in the shared USERS table for source users whose code is not already
    ''' there, then adds a practice-level USER_SECURITY row for each matched user that lacks one.
    ''' Every user created in one run gets the same temporary password and CHANGE_PW 1.
    ''' </summary>
    Private Sub UpgradeUsers()
        Dim strSQL As String
        Dim strHash As String
        Dim strTempPassword As String

        SetLinkStatus(llUsers, "Upgrading...", Color.Blue)

        strSQL = ""
        ' One random password is generated and hashed once. Only the hash is stored, passed as the
        ' @HASH parameter, and the plain text is shown to the operator after the insert.
        strTempPassword = NewTemporaryPassword()
        strHash = HashPassword(strTempPassword, True)

        strSQL = "INSERT INTO [PHX_SHARED].[dbo].[USERS] " & vbCrLf
        strSQL += "([QCODE],[FULL_NAME],[PASSWORD_HASH],[CHANGE_PW],[INACTIVE],[ACCOUNT_STATUS],[INVALID_LOGIN_COUNT]) " & vbCrLf
        ' Disabled 0 maps to INACTIVE 0 and any other value to 1. A NULL Disabled also gives 1,
        ' because the comparison is not true.
        strSQL += "SELECT [Code],[Name],@HASH,1,CASE WHEN [Disabled] = 0 THEN 0 ELSE 1 END,0,0 " & vbCrLf
        strSQL += "FROM [LYTEC_PRACTICE].[dbo].[NDCLytec User] LU " & vbCrLf
        ' The NOT EXISTS check makes a rerun skip users already present by code, so their existing
        ' password hashes are left unchanged.
        strSQL += "WHERE NOT EXISTS (SELECT 1 FROM [PHX_SHARED].[dbo].[USERS] U WHERE U.[QCODE] = LU.[Code]) " & vbCrLf
        ' Only the source placeholder is swapped here. The shared database is referenced by the
        ' literal name PHX_SHARED.
        strSQL = strSQL.Replace("[LYTEC_PRACTICE]", "[" & txtLytecDBName.Text.Replace("]", "]]") & "]")
        Using cmd As New SqlCommand(strSQL, cnLocal)
            cmd.Parameters.AddWithValue("@HASH", strHash)
            Try
                cmd.ExecuteNonQuery()
            Catch ex As Exception
                SetLinkStatus(llUsers, "Errors Encountered!", Color.Red, ex.Message)
                Exit Sub
            End Try
        End Using
        ' The dialog is shown whenever the insert succeeds, even when it added no rows.
        MessageBox.Show("Temporary password for newly created users: " & strTempPassword, "Users", MessageBoxButtons.OK, MessageBoxIcon.Information)

        'SECURITY
        strSQL = "INSERT INTO [PHX_PRACTICE].[dbo].[USER_SECURITY] " & vbCrLf
        strSQL += "([USER_UID],[USER_QCODE],[STATUS]) " & vbCrLf
        strSQL += "SELECT U.[UID], U.[QCODE], CASE WHEN LU.[Disabled] = 0 THEN 0 ELSE 1 END " & vbCrLf
        strSQL += "FROM [LYTEC_PRACTICE].[dbo].[NDCLytec User] LU " & vbCrLf
        ' The join on code needs the USERS rows from the step above. It also matches users that
        ' already existed in the shared table with the same code.
        strSQL += "INNER JOIN [PHX_SHARED].[dbo].[USERS] U ON U.[QCODE] = LU.[Code] " & vbCrLf
        ' Users that already have a security row in this practice are skipped, so a rerun adds no
        ' duplicates.
        strSQL += "WHERE NOT EXISTS (SELECT 1 FROM [PHX_PRACTICE].[dbo].[USER_SECURITY] US WHERE US.[USER_UID] = U.[UID]) " & vbCrLf
        strSQL = strSQL.Replace("[PHX_PRACTICE]", "[" & txtPhxDBName.Text.Replace("]", "]]") & "]")
        strSQL = strSQL.Replace("[LYTEC_PRACTICE]", "[" & txtLytecDBName.Text.Replace("]", "]]") & "]")

        Using cmd As New SqlCommand(strSQL, cnLocal)
            Try
                cmd.ExecuteNonQuery()
            Catch ex As Exception
                SetLinkStatus(llUsers, "Errors Encountered!", Color.Red, ex.Message)
                Exit Sub
            End Try
        End Using

        SetLinkStatus(llUsers, "Complete!", Color.Green)

    End Sub
#End Region

#Region " UPGRADE NON-BILL ALERT CODES AS ALERT/WARNING CODES "
    ''' <summary>
    ''' Twelve random bytes from the cryptographic generator encode to a 16-character Base64 string
    ''' with no '=' padding, because 12 is a multiple of 3. The result can contain '+' and '/'.
    ''' </summary>
    Private Shared Function NewTemporaryPassword() As String
        Dim bytes(11) As Byte
        Using rng As New RNGCryptoServiceProvider()
            rng.GetBytes(bytes)
        End Using
        Return Convert.ToBase64String(bytes)
    End Function
    ''' <summary>
    ''' Copies each source hold code into PKWARNINGS. DISPLAY_ON_NOTE and ACK are always 0 on
    ''' insert.
    ''' </summary>
    Private Sub UpgradeWarnings()
        Dim strSQL As String

        SetLinkStatus(llWarnings, "Upgrading...", Color.Blue)
        strSQL = "INSERT INTO [PHX_PRACTICE].[dbo].[PKWARNINGS] "
        strSQL += "([QCODE],[MESSAGE],[WARNING_TYPE],[DISPLAY_ON_PATIENT],[DISPLAY_ON_NOTE],[DISPLAY_ON_BILL]"
        strSQL += ",[DISPLAY_ON_APPT],[ACK]) SELECT [Code],[Description],[Type],[Display Patient],0, "
        ' Columns go by position, so [Display Transaction] fills DISPLAY_ON_BILL and [Display
        ' Appointment] fills DISPLAY_ON_APPT.
        strSQL += "[Display Transaction],[Display Appointment], 0 FROM [LYTEC_PRACTICE].[dbo].[Hold Code]"

        strSQL = strSQL.Replace("[PHX_PRACTICE]", "[" & txtPhxDBName.Text.Replace("]", "]]") & "]")
        strSQL = strSQL.Replace("[LYTEC_PRACTICE]", "[" & txtLytecDBName.Text.Replace("]", "]]") & "]")
        Using cmd As New SqlCommand(strSQL, cnLocal)
            Try
                cmd.ExecuteNonQuery()
            Catch ex As Exception
                SetLinkStatus(llWarnings, "Errors Encountered!", Color.Red, ex.Message)
                Exit Sub
            End Try
        End Using

        SetLinkStatus(llWarnings, "Complete!", Color.Green)
    End Sub
#End Region

#Region " UPGRADE PRACTICE EDI IDs "
    ''' <summary>
    ''' Copies the EDI ID rows that carry at least one non-blank provider, insurance, category or
    ''' facility code, which are the rows the practice and provider steps did not read. Each code is
    ''' resolved to a UID in the target database.
    ''' </summary>
    Private Sub UpgradeEDIExceptions()
        Dim strSQL As String

        SetLinkStatus(llIDExceptions, "Upgrading...", Color.Blue)

        strSQL = "INSERT INTO [PHX_PRACTICE].[dbo].[ID_EXCEPTIONS] " & vbCrLf
        strSQL &= "([ID_TYPE],[ADDRESS_UID],[PROVIDER_UID],[INSURANCE],[INSURANCE_CATEGORY],[ENTITY_TYPE],[USE_TAX_ID], " & vbCrLf
        strSQL &= "[SSN],[TAXID],[NPI],[TAXONOMY],[QUALIFIER1],[ID1],[QUALIFIER2],[ID2]) " & vbCrLf
        strSQL &= "SELECT " & vbCrLf
        ' ID Types 1 to 4 become 'G', 'P', 'F' and 'R'; any other value leaves ID_TYPE NULL.
        strSQL &= "    CASE E.[ID Type] WHEN 1 THEN 'G' WHEN 2 THEN 'P' WHEN 3 THEN 'F' WHEN 4 THEN 'R' END AS ID_TYPE, " & vbCrLf
        ' For types 3 and 4, the row's own Code names the address; otherwise a non-blank Facility
        ' Code is looked up. A code with no match yields NULL, while a code matching several rows
        ' makes SQL Server raise an error that fails the whole insert. The provider, insurance and
        ' category lookups below behave the same way.
        strSQL &= "    CASE WHEN E.[ID Type] IN (3,4) THEN (SELECT UID FROM [PHX_PRACTICE].[dbo].[ADDRESS] WHERE QCODE = E.[Code]) " & vbCrLf
        strSQL &= "         WHEN E.[Facility Code] <> '' THEN (SELECT UID FROM [PHX_PRACTICE].[dbo].[ADDRESS] WHERE QCODE = E.[Facility Code]) " & vbCrLf
        strSQL &= "         ELSE NULL END AS ADDRESS_UID, " & vbCrLf
        ' For a provider row (type 2), the Code itself names the provider. For other types, the
        ' Provider Code is used when it is filled in.
        strSQL &= "    CASE WHEN E.[ID Type] = 2 THEN (SELECT UID FROM [PHX_PRACTICE].[dbo].[PROVIDER] WHERE QCODE = E.[Code]) " & vbCrLf
        strSQL &= "         WHEN E.[Provider Code] <> '' THEN (SELECT UID FROM [PHX_PRACTICE].[dbo].[PROVIDER] WHERE QCODE = E.[Provider Code]) " & vbCrLf
        strSQL &= "         ELSE NULL END AS PROVIDER_UID, " & vbCrLf
        strSQL &= "    CASE WHEN E.[Insurance Code] <> '' THEN (SELECT UID FROM [PHX_PRACTICE].[dbo].[INSURANCE] WHERE QCODE = E.[Insurance Code]) ELSE NULL END AS INSURANCE, " & vbCrLf
        ' Category codes are matched only among items of the picklist whose header QCODE is
        ' 'INSCAT'.
        strSQL &= "    CASE WHEN E.[Ins Category] <> '' THEN (SELECT UID FROM [PHX_PRACTICE].[dbo].[PICKLIST_ITEMS] WHERE QCODE = E.[Ins Category] " & vbCrLf
        strSQL &= "         AND PICKLIST_UID = (SELECT UID FROM [PHX_PRACTICE].[dbo].[PICKLIST_HEADERS] WHERE QCODE = 'INSCAT')) ELSE NULL END AS INSURANCE_CATEGORY, " & vbCrLf
        strSQL &= "    E.[Ref Entity Type] AS ENTITY_TYPE, " & vbCrLf
        ' The tax ID is copied raw here, without ISNULL, so NULL is tested explicitly; both NULL
        ' and '' give 0.
        strSQL &= "    CASE WHEN E.[Tax ID] IS NOT NULL AND E.[Tax ID] <> '' THEN 1 ELSE 0 END AS USE_TAX_ID, " & vbCrLf
        strSQL &= "    E.[SSN],E.[Tax ID] AS TAXID,E.[NPI],E.[Taxonomy Code] AS TAXONOMY, " & vbCrLf
        strSQL &= "    E.[Legacy Qualifier 1] AS QUALIFIER1,E.[Legacy 1] AS ID1, " & vbCrLf
        strSQL &= "    E.[Legacy Qualifier 2] AS QUALIFIER2,E.[Legacy 2] AS ID2 " & vbCrLf
        strSQL &= "FROM [LYTEC_PRACTICE].[dbo].[EDI IDs] E " & vbCrLf
        ' Excludes the default rows already read by the practice and provider steps. A row with
        ' NULL in one of these four columns and blanks in the rest makes the test unknown, so it
        ' is skipped as well.
        strSQL &= "WHERE NOT (E.[Provider Code] = '' AND E.[Insurance Code] = '' AND E.[Ins Category] = '' AND E.[Facility Code] = '') " & vbCrLf
        strSQL = strSQL.Replace("[PHX_PRACTICE]", "[" & txtPhxDBName.Text.Replace("]", "]]") & "]")
        strSQL = strSQL.Replace("[LYTEC_PRACTICE]", "[" & txtLytecDBName.Text.Replace("]", "]]") & "]")

        Using cmd As New SqlCommand(strSQL, cnLocal)
            Try
                cmd.ExecuteNonQuery()
            Catch ex As Exception
                SetLinkStatus(llIDExceptions, "Errors Encountered!", Color.Red, ex.Message)
                Exit Sub
            End Try
        End Using

        SetLinkStatus(llIDExceptions, "Complete!", Color.Green)

    End Sub
#End Region

#Region " DELEGATE FOR CONSISTENT STATUS POSTING to UX "
    ''' <summary>
    ''' Sets a status label from any thread. When called off the UI thread, it calls itself again
    ''' through the synchronous Invoke and returns, so the updates below always run on the control's
    ''' owning thread.
    ''' </summary>
    Private Sub SetLinkStatus(ll As Control, strText As String, clrColor As Color, Optional strTag As String = Nothing)
        If ll.InvokeRequired Then
            ll.Invoke(Sub() SetLinkStatus(ll, strText, clrColor, strTag))
            Exit Sub
        End If
        ll.Visible = True
        ll.Text = strText
        ' Only a LinkLabel gets the colour; any other control gets just the text.
        If TypeOf ll Is LinkLabel Then DirectCast(ll, LinkLabel).LinkColor = clrColor
        ' Tag holds the error detail passed with a failure. Calls without one reset it to Nothing,
        ' so starting or completing a step clears an earlier error message.
        ll.Tag = strTag
    End Sub

#End Region

#Region " ENSURE CURRENT USER IS DBA "
    ''' <summary>
    ''' Gives the logged-in user DBA rights in the target practice's USER_SECURITY, inserting a row
    ''' if none exists for their UID or updating the existing one. It stores the token and signature
    ''' produced by BuildFullAccessToken.
    ''' </summary>
    Private Sub EnsureCurrentUserIsDBA()
        Dim strSignature As String = ""
        Dim strQCODE As String = gloCurrentUser.UserCode
        ' strSignature starts empty and is passed to the token builder; whatever it holds after
        ' that call is what is saved as @SIG.
        Dim strToken As String = frmSecurityCenter.BuildFullAccessToken(txtPhxDBName.Text, strQCODE, strSignature)
        Dim strSQL As String = ""

        ' The IF NOT EXISTS / ELSE pair makes this an upsert keyed on USER_UID, so repeated calls
        ' update one row instead of adding more.
        strSQL = "IF NOT EXISTS (SELECT 1 FROM [PHX_PRACTICE].[dbo].[USER_SECURITY] WHERE [USER_UID] = @UID) " & vbCrLf
        strSQL &= "    INSERT INTO [PHX_PRACTICE].[dbo].[USER_SECURITY] ([USER_UID],[USER_QCODE],[DBA],[STATUS],[SECURITY_TOKEN],[TOKEN_SIGNATURE]) " & vbCrLf
        strSQL &= "    VALUES (@UID,@QCODE,1,0,@TOKEN,@SIG) " & vbCrLf
        strSQL &= "ELSE " & vbCrLf
        strSQL &= "    UPDATE [PHX_PRACTICE].[dbo].[USER_SECURITY] " & vbCrLf
        strSQL &= "    SET [DBA] = 1, [USER_QCODE] = @QCODE, [SECURITY_TOKEN] = @TOKEN, [TOKEN_SIGNATURE] = @SIG " & vbCrLf
        strSQL &= "    WHERE [USER_UID] = @UID " & vbCrLf
        strSQL = strSQL.Replace("[PHX_PRACTICE]", "[" & txtPhxDBName.Text.Replace("]", "]]") & "]")
        Using cmd As New SqlCommand(strSQL, cnLocal)
            cmd.Parameters.AddWithValue("@UID", gloCurrentUser.UID)
            cmd.Parameters.AddWithValue("@QCODE", strQCODE)
            cmd.Parameters.AddWithValue("@TOKEN", strToken)
            cmd.Parameters.AddWithValue("@SIG", strSignature)
            Try
                cmd.ExecuteNonQuery()
            Catch ex As Exception
                ' A failure here is reported on the users label. This routine sets no success
                ' status.
                SetLinkStatus(llUsers, "Errors Encountered!", Color.Red, ex.Message)
                Exit Sub
            End Try
        End Using

    End Sub
#End Region

End Class
