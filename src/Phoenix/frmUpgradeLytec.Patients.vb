' Copies patient-related data from a source practice database into a destination practice
' database, using set-based INSERT ... SELECT and UPDATE statements run on the one connection
' cnLocal. Each method builds its T-SQL with the [PHX_PRACTICE] and [LYTEC_PRACTICE] placeholders,
' swaps in the database names typed into txtPhxDBName and txtLytecDBName, runs the statement, and
' reports through SetLinkStatus on its own link label. Codes are turned into destination UIDs by
' QCODE lookups against PKWARNINGS, GUARANTOR, ADDRESS, INSURANCE, PROVIDER and PATIENT, and a
' code with no match becomes -1. Case, image and note rows find their patient by chart number, so
' patients must be inserted before those steps give real UIDs. A failing statement ends its method
' at once, and rows from statements that already ran are not undone here.
Imports System.Data.SqlClient

Partial Public Class frmUpgradeLytec
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs three statements in order: patient rows, then one 'DEFAULT' case per patient, then each
    ''' patient's DEFAULT_CASE_UID. Each step reads rows the step before wrote, so their order must
    ''' be kept.
    ''' </summary>
    Private Sub UpgradePatients()

        Dim Command As String = ""

        SetLinkStatus(llPatient, "Upgrading...", Color.Blue, Nothing)
        Command = "INSERT INTO [PHX_PRACTICE].[dbo].[PATIENT] " & vbNewLine
        Command &= "([QCODE],[LNAME],[FNAME],[MIDDLE],[NICKNAME],[SALUTATION],[ADDRESS],[ADDRESS2],[CITY],[STATE],[ZIP],[DOB],[SEX], " & vbNewLine
        Command &= "[MARITAL_STATUS],[CATEGORY1],[CATEGORY2],[HOME_PHONE],[MOBILE_PHONE],[WORK_PHONE],[WORK_EXT],[LAST_VISIT],[Inactive], " & vbNewLine
        Command &= "[SSN],[RACE],[ETHNICITY],[IDENTITY_GENDER],[LANGUAGE],[NEW_PATIENT_DATE],[EMAIL],[WORK_EMAIL],[CREATED],[UPDATED], " & vbNewLine
        Command &= "[EMERGENCY_CONTACT],[EMERGENCY_CONTACT_PHONE],[EMERGENCY_CONTACT_NOTE],[ALTERNATE_PHONE1],[ALTERNATE_PHONE2],[FAX], " & vbNewLine
        Command &= "[DEATH_DATE],[COPAY],[GUARDIAN],[PATIENT_BALANCE],[PRIMARY_BALANCE],[SECONDARY_BALANCE],[TERTIARY_BALANCE], " & vbNewLine
        Command &= "[WARNING1],[W1],[WARNING2],[W2],[WARNING3],[W3],[WARNING4],[W4],[WARNING5],[W5]) " & vbNewLine
        Command &= "SELECT P.[Chart Number],P.[Last Name],P.[First Name], " & vbNewLine
        ' The full middle name wins unless it is NULL or empty. For example, Middle Name '' with
        ' Middle Initial 'J' stores 'J'.
        Command &= "    CASE WHEN P.[Middle Name] IS NOT NULL AND P.[Middle Name] <> '' THEN P.[Middle Name] ELSE P.[Middle Initial] END AS MIDDLE, " & vbNewLine
        ' CONCAT treats NULL as empty and adds no hyphen. Zip '12345' with plus-4 '6789' gives
        ' '123456789', and with a NULL plus-4 it gives '12345'.
        Command &= "    P.[Patient Nick Name],'' AS SALUTATION,P.[Address 1],P.[Address 2],P.[City],P.[State],CONCAT(P.[Zip Code],P.[Zip Plus 4]) AS ZIP, " & vbNewLine
        Command &= "    CAST(P.[Birth Date] AS DATE),P.[Sex],P.[Marital Status],P.[Patient Code] AS CATEGORY1,P.[Patient Type] AS CATEGORY2, " & vbNewLine
        ' Only parentheses, hyphens, dots and spaces are removed, so '(555) 123-4567' becomes
        ' '5551234567'. Any other character, such as an extension letter, stays. Other Phone and
        ' Pager Phone are copied without this stripping.
        Command &= "    REPLACE(REPLACE(REPLACE(REPLACE(REPLACE(P.[Home Phone], '(', ''), ')', ''), '-', ''), '.', ''), ' ', ''), " & vbNewLine
        Command &= "    REPLACE(REPLACE(REPLACE(REPLACE(REPLACE(P.[Mobile Phone], '(', ''), ')', ''), '-', ''), '.', ''), ' ', ''), " & vbNewLine
        Command &= "    REPLACE(REPLACE(REPLACE(REPLACE(REPLACE(P.[Work Phone], '(', ''), ')', ''), '-', ''), '.', ''), ' ', ''), " & vbNewLine
        ' Only hyphens are removed from the SSN, so '123-45-6789' becomes '123456789'.
        Command &= "    P.[Work Extension],P.[Last Visit],P.[Inactive],REPLACE(P.[Social Security], '-', ''), " & vbNewLine
        ' These columns have no source field, so they get '' or -1.
        Command &= "    '' AS RACE,-1 AS ETHNICITY,-1 AS IDENTITY_GENDER,-1 AS [LANGUAGE], " & vbNewLine
        Command &= "    CAST(P.[New Patient Date] AS DATE), " & vbNewLine
        ' If Home Email is empty, Work Email is used instead. A NULL Home Email also falls through
        ' to Work Email, because the <> test is unknown and the ELSE branch runs.
        Command &= "    CASE WHEN P.[Home Email] <> '' THEN P.[Home Email] ELSE P.[Work Email] END,P.[Work Email], " & vbNewLine
        Command &= "    P.[Created Date],P.[Modified Date],P.[Contact Name], " & vbNewLine
        Command &= "    REPLACE(REPLACE(REPLACE(REPLACE(REPLACE(P.[Contact Phone], '(', ''), ')', ''), '-', ''), '.', ''), ' ', ''), " & vbNewLine
        Command &= "    P.[Contact Note],P.[Other Phone],P.[Pager Phone], " & vbNewLine
        Command &= "    REPLACE(REPLACE(REPLACE(REPLACE(REPLACE(P.[Fax Phone], '(', ''), ')', ''), '-', ''), '.', ''), ' ', ''), " & vbNewLine
        ' GUARDIAN starts empty, and the four balance columns start at 0.
        Command &= "    P.[Death Date],P.[Copay],'' AS GUARDIAN,0,0,0,0, " & vbNewLine
        ' Each hold code is stored twice: as text, and as the PKWARNINGS UID with the same QCODE
        ' (-1 if none). If two PKWARNINGS rows share a QCODE, the scalar subquery raises an error
        ' and the whole insert fails.
        Command &= "    P.[Hold Code 1],ISNULL((SELECT UID FROM [PHX_PRACTICE].[dbo].[PKWARNINGS] WHERE QCODE = P.[Hold Code 1]),-1), " & vbNewLine
        Command &= "    P.[Hold Code 2],ISNULL((SELECT UID FROM [PHX_PRACTICE].[dbo].[PKWARNINGS] WHERE QCODE = P.[Hold Code 2]),-1), " & vbNewLine
        Command &= "    P.[Hold Code 3],ISNULL((SELECT UID FROM [PHX_PRACTICE].[dbo].[PKWARNINGS] WHERE QCODE = P.[Hold Code 3]),-1), " & vbNewLine
        Command &= "    P.[Hold Code 4],ISNULL((SELECT UID FROM [PHX_PRACTICE].[dbo].[PKWARNINGS] WHERE QCODE = P.[Hold Code 4]),-1), " & vbNewLine
        Command &= "    P.[Hold Code 5],ISNULL((SELECT UID FROM [PHX_PRACTICE].[dbo].[PKWARNINGS] WHERE QCODE = P.[Hold Code 5]),-1) " & vbNewLine
        ' There is no WHERE clause, so inactive patients are copied too. Nothing checks for chart
        ' numbers already present in the destination.
        Command &= "FROM [LYTEC_PRACTICE].[dbo].[Patient] P " & vbNewLine

        ' Placeholders are swapped only after the whole text is built. Doubling ']' keeps the
        ' typed name inside one bracketed identifier, so a]b becomes [a]]b].
        Command = Command.Replace("[PHX_PRACTICE]", "[" & txtPhxDBName.Text.Replace("]", "]]") & "]")
        Command = Command.Replace("[LYTEC_PRACTICE]", "[" & txtLytecDBName.Text.Replace("]", "]]") & "]")

        ' Both databases are reached through three-part names on this one connection.
        ' ExecuteNonQuery needs cnLocal to be open already.
        Using cmd = New SqlCommand(Command, cnLocal)
            Try
                cmd.ExecuteNonQuery()
            Catch ex As Exception
                ' The exception text goes to SetLinkStatus as detail. Exit Sub then skips the case
                ' and default-case steps and the "Complete!" status.
                SetLinkStatus(llPatient, "Errors Encountered!", Color.Red, ex.Message)
                Exit Sub
            End Try
        End Using

        ' Inserts one case per patient, each with QCODE 'DEFAULT'. Values map to columns by
        ' position only. The three insurance tiers list their columns in different orders, so the
        ' column list and the SELECT list must be edited together.
        Command = "INSERT INTO [PHX_PRACTICE].[dbo].[PATIENT_CASE] " & vbNewLine
        Command &= "([QCODE],[PTID],[ACTIVE],[AUTO_BILL],[RESPONSIBLE_PARTY_IS],[RESPONSIBLE_PATIENT],[RESPONSIBLE_GUARANTOR], " & vbNewLine
        Command &= "[RESPONSIBLE_ATTORNEY],[RESPONSIBLE_EMPLOYER],[COPAY], " & vbNewLine
        Command &= "[PRIINS],[PRI_INS],[PRI_TYPE],[PRITYPE],[PRIGRP],[PRIGROUPNAME],[PRIINSID],[PRIINSCLAIM],[PRIAUTH], " & vbNewLine
        Command &= "[PRI_ISSUE_DATE],[PRI_EXP_DATE],[PRI_AUTO_BILL],[PRI_ACCEPT_ASSIGNMENT],[PRI_SUBSCRIBER_RELATIONSHIP], " & vbNewLine
        Command &= "[PRI_SUBSCRIBER_IS],[PRI_SUBSCRIBER_PATIENT],[PRI_SUBSCRIBER_GUARANTOR], " & vbNewLine
        Command &= "[SECINS],[SEC_INS],[SECTYPE],[SEC_TYPE],[SECGRP],[SECGROUPNAME],[SECINSID],[SECINSCLAIM],[SECAUTH], " & vbNewLine
        Command &= "[SEC_ISSUE_DATE],[SEC_EXP_DATE],[SEC_AUTO_BILL],[SEC_ACCEPT_ASSIGNMENT],[SEC_SUBSCRIBER_IS], " & vbNewLine
        Command &= "[SEC_SUBSCRIBER_RELATIONSHIP],[SEC_SUBSCRIBER_PATIENT],[SEC_SUBSCRIBER_GUARANTOR],[SEC_MEDICARE_REASON], " & vbNewLine
        Command &= "[TERINS],[TER_INS],[TER_TYPE],[TERINSID],[TERGRP],[TERINSCLAIM],[TERGROUPNAME], " & vbNewLine
        Command &= "[TER_ISSUE_DATE],[TER_EXP_DATE],[TERAUTH],[TER_AUTO_BILL],[TER_ACCEPT_ASSIGNMENT],[TER_SUBSCRIBER_RELATIONSHIP], " & vbNewLine
        Command &= "[TER_SUBSCRIBER_IS],[TER_SUBSCRIBER_PATIENT],[TER_SUBSCRIBER_GUARANTOR], " & vbNewLine
        Command &= "[PROVIDER],[REFERRING_PROVIDER],[SUPERVISING_PROVIDER],[PRIMARY_CARE_PROVIDER],[EMPLOYER],[FACILITY], " & vbNewLine
        Command &= "[REFERRING_PATIENT],[ATTORNEY],[INJDATE],[LAST_VISIT_DATE],[RXSTART], " & vbNewLine
        Command &= "[RELEASE_INFORMATION],[EPSDT],[FAMILY_PLANNING],[EMPLOYMENT_STATUS],[STUDENT_STATUS],[ACCIDENT_TYPE], " & vbNewLine
        Command &= "[ACCIDENT_STATE],[SPECIAL_PROGRAM_CODE],[MONTHS_TREATED],[RETURN_TO_WORK_TYPE]) " & vbNewLine
        Command &= "SELECT 'DEFAULT',PT.[UID], " & vbNewLine
        ' ACTIVE is the inverse of Inactive: 0 gives 1, while any other value, NULL included,
        ' gives 0.
        Command &= "    CASE WHEN P.[Inactive] = 0 THEN 1 ELSE 0 END,P.[Auto Bill Patient],P.[Responsible Is], " & vbNewLine
        ' Responsible-party patients and guarantors are looked up by QCODE. Attorneys and
        ' employers are looked up only among ADDRESS rows of type 'A' and 'E'.
        Command &= "    ISNULL((SELECT UID FROM [PHX_PRACTICE].[dbo].[PATIENT] WHERE QCODE = P.[Responsible Party - Patient]),-1), " & vbNewLine
        Command &= "    ISNULL((SELECT UID FROM [PHX_PRACTICE].[dbo].[GUARANTOR] WHERE QCODE = P.[Responsible Party - Guarantor]),-1), " & vbNewLine
        Command &= "    ISNULL((SELECT UID FROM [PHX_PRACTICE].[dbo].[ADDRESS] WHERE QCODE = P.[Attorney Code] AND ADDRESS_TYPE = 'A'),-1), " & vbNewLine
        Command &= "    ISNULL((SELECT UID FROM [PHX_PRACTICE].[dbo].[ADDRESS] WHERE QCODE = P.[Employer Code] AND ADDRESS_TYPE = 'E'),-1), " & vbNewLine
        Command &= "    P.[Copay], " & vbNewLine
        ' Columns with an underscore (PRI_INS, PRI_TYPE) get the looked-up INSURANCE UID and
        ' INSURANCE_TYPE ('' if not found). PRITYPE takes the source Primary Type.
        Command &= "    P.[Primary Code],ISNULL((SELECT UID FROM [PHX_PRACTICE].[dbo].[INSURANCE] WHERE QCODE = P.[Primary Code]),-1), " & vbNewLine
        Command &= "    ISNULL((SELECT INSURANCE_TYPE FROM [PHX_PRACTICE].[dbo].[INSURANCE] WHERE QCODE = P.[Primary Code]),''), " & vbNewLine
        Command &= "    P.[Primary Type],P.[Primary Policy],P.[Primary Group Name],P.[Primary ID],P.[Prim PCA Claim Num],P.[Primary Auth], " & vbNewLine
        Command &= "    CAST(P.[Primary Insurance - Effective Date From] AS DATE),CAST(P.[Primary Insurance - Effective Date To] AS DATE), " & vbNewLine
        Command &= "    P.[Primary Auto Bill],P.[Primary Accept Assig], " & vbNewLine
        ' A relation code that converts to SMALLINT is kept as a number, so '01' gives 1. A code
        ' that does not convert, such as 'X', gives -1.
        Command &= "    ISNULL(TRY_CAST(P.[Primary Ins Relation] AS SMALLINT),-1),P.[Primary Insured Is], " & vbNewLine
        Command &= "    ISNULL((SELECT UID FROM [PHX_PRACTICE].[dbo].[PATIENT] WHERE QCODE = P.[Primary Insured - Patient]),-1), " & vbNewLine
        Command &= "    ISNULL((SELECT UID FROM [PHX_PRACTICE].[dbo].[GUARANTOR] WHERE QCODE = P.[Primary Insured - Guarantor]),-1), " & vbNewLine
        ' For the secondary tier the source Secondary Type comes before the looked-up
        ' INSURANCE_TYPE, to match SECTYPE then SEC_TYPE in the column list.
        Command &= "    P.[Secondary Code],ISNULL((SELECT UID FROM [PHX_PRACTICE].[dbo].[INSURANCE] WHERE QCODE = P.[Secondary Code]),-1), " & vbNewLine
        Command &= "    P.[Secondary Type], " & vbNewLine
        Command &= "    ISNULL((SELECT INSURANCE_TYPE FROM [PHX_PRACTICE].[dbo].[INSURANCE] WHERE QCODE = P.[Secondary Code]),''), " & vbNewLine
        Command &= "    P.[Secondary Policy],P.[Secondary Group Name],P.[Secondary ID],P.[Sec PCA Claim Num],P.[Secondary Auth], " & vbNewLine
        Command &= "    CAST(P.[Secondary Insurance - Effective Date From] AS DATE),CAST(P.[Secondary Insurance - Effective Date To] AS DATE), " & vbNewLine
        Command &= "    P.[Secondary Auto Bill],P.[Second Accept Assign],P.[Secondary Insred Is], " & vbNewLine
        Command &= "    ISNULL(TRY_CAST(P.[Second Ins Relation] AS SMALLINT),-1), " & vbNewLine
        Command &= "    ISNULL((SELECT UID FROM [PHX_PRACTICE].[dbo].[PATIENT] WHERE QCODE = P.[Secondary Insured - Patient]),-1), " & vbNewLine
        Command &= "    ISNULL((SELECT UID FROM [PHX_PRACTICE].[dbo].[GUARANTOR] WHERE QCODE = P.[Secondary Insured - Guarantor]),-1), " & vbNewLine
        ' Keeps only the first two characters of the Medicare secondary reason.
        Command &= "    LEFT(P.[Medicare Secondary Reason],2), " & vbNewLine
        ' The tertiary tier copies no source type field; TER_TYPE gets only the looked-up
        ' INSURANCE_TYPE.
        Command &= "    P.[Tertiary Code],ISNULL((SELECT UID FROM [PHX_PRACTICE].[dbo].[INSURANCE] WHERE QCODE = P.[Tertiary Code]),-1), " & vbNewLine
        Command &= "    ISNULL((SELECT INSURANCE_TYPE FROM [PHX_PRACTICE].[dbo].[INSURANCE] WHERE QCODE = P.[Tertiary Code]),''), " & vbNewLine
        Command &= "    P.[Tertiary ID],P.[Tertiary Policy],P.[Ter PCA Claim Num],P.[Tertiary Group Name], " & vbNewLine
        Command &= "    CAST(P.[Tertiary Insurance - Effective Date From] AS DATE),CAST(P.[Tertiary Insurance - Effective Date To] AS DATE), " & vbNewLine
        Command &= "    P.[Tertiary Auth],P.[Tertiary Auto Bill],P.[Tert Accept Assig], " & vbNewLine
        Command &= "    ISNULL(TRY_CAST(P.[Tert Ins Relation] AS SMALLINT),-1),P.[Tertiary Insred Is], " & vbNewLine
        Command &= "    ISNULL((SELECT UID FROM [PHX_PRACTICE].[dbo].[PATIENT] WHERE QCODE = P.[Tertiary Insured - Patient]),-1), " & vbNewLine
        Command &= "    ISNULL((SELECT UID FROM [PHX_PRACTICE].[dbo].[GUARANTOR] WHERE QCODE = P.[Tertiary Insured - Guarantor]),-1), " & vbNewLine
        ' The treating provider comes from PROVIDER. Referring, supervising and primary-care
        ' providers come from ADDRESS rows of type 'R'.
        Command &= "    ISNULL((SELECT UID FROM [PHX_PRACTICE].[dbo].[PROVIDER] WHERE QCODE = P.[Provider Code]),-1), " & vbNewLine
        Command &= "    ISNULL((SELECT UID FROM [PHX_PRACTICE].[dbo].[ADDRESS] WHERE QCODE = P.[Ref Physician Code] AND ADDRESS_TYPE = 'R'),-1), " & vbNewLine
        Command &= "    ISNULL((SELECT UID FROM [PHX_PRACTICE].[dbo].[ADDRESS] WHERE QCODE = P.[Supervising Phys] AND ADDRESS_TYPE = 'R'),-1), " & vbNewLine
        Command &= "    ISNULL((SELECT UID FROM [PHX_PRACTICE].[dbo].[ADDRESS] WHERE QCODE = P.[Primary Care Provide] AND ADDRESS_TYPE = 'R'),-1), " & vbNewLine
        ' The employer and attorney are looked up a second time, here for the EMPLOYER and
        ' ATTORNEY columns.
        Command &= "    ISNULL((SELECT UID FROM [PHX_PRACTICE].[dbo].[ADDRESS] WHERE QCODE = P.[Employer Code] AND ADDRESS_TYPE = 'E'),-1), " & vbNewLine
        Command &= "    ISNULL((SELECT UID FROM [PHX_PRACTICE].[dbo].[ADDRESS] WHERE QCODE = P.[Facility Code] AND ADDRESS_TYPE = 'F'),-1), " & vbNewLine
        Command &= "    ISNULL((SELECT UID FROM [PHX_PRACTICE].[dbo].[PATIENT] WHERE QCODE = P.[Ref Patient Code]),-1), " & vbNewLine
        Command &= "    ISNULL((SELECT UID FROM [PHX_PRACTICE].[dbo].[ADDRESS] WHERE QCODE = P.[Attorney Code] AND ADDRESS_TYPE = 'A'),-1), " & vbNewLine
        ' Casting to DATE drops the time of day. LAST_VISIT in the patient table was copied
        ' without this cast.
        Command &= "    CAST(P.[Accident Date] AS DATE),CAST(P.[Last Visit] AS DATE),CAST(P.[Prescription Date] AS DATE), " & vbNewLine
        ' Only a value of 1 gives 'Y'; 0, NULL and anything else give 'N'.
        Command &= "    CASE WHEN P.[Release Info] = 1 THEN 'Y' ELSE 'N' END,CASE WHEN P.[EPSDT] = 1 THEN 'Y' ELSE 'N' END, " & vbNewLine
        Command &= "    P.[Family Planning],P.[Employment Status],P.[Student Status],P.[Accident Type],P.[Accident State], " & vbNewLine
        Command &= "    P.[Special Program Code],P.[Months Treated],P.[Return Work Type] " & vbNewLine
        Command &= "FROM [LYTEC_PRACTICE].[dbo].[Patient] P " & vbNewLine
        ' The inner join skips any source patient with no destination patient of the same chart
        ' number, so that patient gets no case.
        Command &= "INNER JOIN [PHX_PRACTICE].[dbo].[PATIENT] PT ON PT.QCODE = P.[Chart Number] " & vbNewLine

        Command = Command.Replace("[PHX_PRACTICE]", "[" & txtPhxDBName.Text.Replace("]", "]]") & "]")
        Command = Command.Replace("[LYTEC_PRACTICE]", "[" & txtLytecDBName.Text.Replace("]", "]]") & "]")

        Using cmd = New SqlCommand(Command, cnLocal)
            Try
                cmd.ExecuteNonQuery()
            Catch ex As Exception
                SetLinkStatus(llPatient, "Errors Encountered!", Color.Red, ex.Message)
                Exit Sub
            End Try
        End Using

        ' Fills DEFAULT_CASE_UID from the joined case; patients with no case row keep their
        ' current value. The join does not filter on 'DEFAULT', so a patient with several cases
        ' gets the UID of whichever matching row SQL Server applies.
        Command = "UPDATE [PHX_PRACTICE].[dbo].[PATIENT] " & vbNewLine
        Command &= "SET [DEFAULT_CASE_UID] = PC.[UID] " & vbNewLine
        Command &= "FROM [PHX_PRACTICE].[dbo].[PATIENT] PT " & vbNewLine
        Command &= "INNER JOIN [PHX_PRACTICE].[dbo].[PATIENT_CASE] PC ON PC.[PTID] = PT.[UID] " & vbNewLine

        ' This statement touches only the destination database, so only that placeholder is
        ' replaced.
        Command = Command.Replace("[PHX_PRACTICE]", "[" & txtPhxDBName.Text.Replace("]", "]]") & "]")

        Using cmd = New SqlCommand(Command, cnLocal)
            Try
                cmd.ExecuteNonQuery()
            Catch ex As Exception
                SetLinkStatus(llPatient, "Errors Encountered!", Color.Red, ex.Message)
                Exit Sub
            End Try
        End Using

        ' This line is reached only when all three statements succeed.
        SetLinkStatus(llPatient, "Complete!", Color.Green, Nothing)
    End Sub
    ''' <summary>
    ''' Copies source patient codes into picklist items under the CATEGORY1 header. These are the
    ''' same codes that UpgradePatients stores in PATIENT.CATEGORY1.
    ''' </summary>
    Private Sub UpgradePatientCode()
        Dim Command As String = ""

        Command &= "INSERT INTO [PHX_PRACTICE].[dbo].[PICKLIST_ITEMS] ([QCODE],[DESCRIPTION],[PICKLIST_UID]) " & vbNewLine
        Command &= "SELECT [Code],[Description], " & vbNewLine
        ' If no CATEGORY1 header exists, the literal 1 is used as the picklist UID. If there are
        ' duplicate CATEGORY1 headers, the subquery raises an error.
        Command &= "ISNULL((SELECT UID FROM [PHX_PRACTICE].[dbo].[PICKLIST_HEADERS] WHERE QCODE='CATEGORY1'), 1) AS PICKLIST_UID " & vbNewLine
        Command &= "FROM [LYTEC_PRACTICE].[dbo].[Patient Code] "


        Command = Command.Replace("[PHX_PRACTICE]", "[" & txtPhxDBName.Text.Replace("]", "]]") & "]")
        Command = Command.Replace("[LYTEC_PRACTICE]", "[" & txtLytecDBName.Text.Replace("]", "]]") & "]")

        SetLinkStatus(llPatientCode, "Upgrading...", Color.Blue, Nothing)
        Using cmd = New SqlCommand(Command, cnLocal)
            Try
                cmd.ExecuteNonQuery()
            Catch ex As Exception
                SetLinkStatus(llPatientCode, "Errors Encountered!", Color.Red, ex.Message)
                Exit Sub
            End Try
        End Using
        SetLinkStatus(llPatientCode, "Complete!", Color.Green, Nothing)
    End Sub
    ''' <summary>
    ''' Works like UpgradePatientCode, but copies patient types under the CATEGORY2 header, matching
    ''' PATIENT.CATEGORY2.
    ''' </summary>
    Private Sub UpgradePatientType()
        Dim Command As String = ""

        Command &= "INSERT INTO [PHX_PRACTICE].[dbo].[PICKLIST_ITEMS] ([QCODE],[DESCRIPTION],[PICKLIST_UID]) " & vbNewLine
        Command &= "SELECT [Code],[Description], " & vbNewLine
        ' If no CATEGORY2 header exists, the literal 7 is used.
        Command &= "ISNULL((SELECT UID FROM [PHX_PRACTICE].[dbo].[PICKLIST_HEADERS] WHERE QCODE='CATEGORY2'), 7) AS PICKLIST_UID " & vbNewLine
        Command &= "FROM [LYTEC_PRACTICE].[dbo].[Patient Type] "


        Command = Command.Replace("[PHX_PRACTICE]", "[" & txtPhxDBName.Text.Replace("]", "]]") & "]")
        Command = Command.Replace("[LYTEC_PRACTICE]", "[" & txtLytecDBName.Text.Replace("]", "]]") & "]")

        SetLinkStatus(llPatientType, "Upgrading...", Color.Blue, Nothing)
        Using cmd = New SqlCommand(Command, cnLocal)
            Try
                cmd.ExecuteNonQuery()
            Catch ex As Exception
                SetLinkStatus(llPatientType, "Errors Encountered!", Color.Red, ex.Message)
                Exit Sub
            End Try
        End Using
        SetLinkStatus(llPatientType, "Complete!", Color.Green, Nothing)
    End Sub
    ''' <summary>
    ''' Copies active patient images into PATIENT_DOCUMENTS, sets TYPE from the leading bytes of
    ''' each file, and gives each document a per-patient ROW number.
    ''' </summary>
    Private Sub UpgradePatientImages()
        SetLinkStatus(llPatientImages, "Upgrading...", Color.Blue, Nothing)

        Dim cmd_ft_PatientDocuments_Insert As String = "INSERT INTO [PHX_PRACTICE].[dbo].[PATIENT_DOCUMENTS] " & vbNewLine
        cmd_ft_PatientDocuments_Insert &= "([FILENAME],[NAME],[DESCRIPTION],[TYPE],[PATIENT_UID],[CASEID],[FILE_DATA],[ADDED_ON],[ADDED_BY], " & vbNewLine
        cmd_ft_PatientDocuments_Insert &= "[MODIFIED_ON],[MODIFIED_BY],[ROW]) " & vbNewLine
        cmd_ft_PatientDocuments_Insert &= "SELECT PI.[Name],PI.[Name],PI.[Image Description], " & vbNewLine
        cmd_ft_PatientDocuments_Insert &= "    CASE " & vbNewLine
        ' The first WHEN whose leading bytes match wins. A blob shorter than a signature returns
        ' fewer bytes and so cannot match. Two different byte patterns both map to 'TIFF';
        ' anything unmatched is labelled 'IMAGE'.
        cmd_ft_PatientDocuments_Insert &= "        WHEN SUBSTRING(PI.[Image],1,3)  = 0xFFD8FF             THEN 'JPG' " & vbNewLine
        cmd_ft_PatientDocuments_Insert &= "        WHEN SUBSTRING(PI.[Image],1,8)  = 0x89504E470D0A1A0A   THEN 'PNG' " & vbNewLine
        cmd_ft_PatientDocuments_Insert &= "        WHEN SUBSTRING(PI.[Image],1,2)  = 0x424D               THEN 'BMP' " & vbNewLine
        cmd_ft_PatientDocuments_Insert &= "        WHEN SUBSTRING(PI.[Image],1,4)  = 0x47494638           THEN 'GIF' " & vbNewLine
        cmd_ft_PatientDocuments_Insert &= "        WHEN SUBSTRING(PI.[Image],1,4)  = 0x49492A00           THEN 'TIFF' " & vbNewLine
        cmd_ft_PatientDocuments_Insert &= "        WHEN SUBSTRING(PI.[Image],1,4)  = 0x4D4D002A           THEN 'TIFF' " & vbNewLine
        cmd_ft_PatientDocuments_Insert &= "        ELSE 'IMAGE' END, " & vbNewLine
        ' An image whose chart number has no destination patient is still inserted, with
        ' PATIENT_UID -1.
        cmd_ft_PatientDocuments_Insert &= "    PT.[PatientUID], " & vbNewLine
        ' CASEID, ADDED_BY and MODIFIED_BY get -1, MODIFIED_ON gets NULL, and ADDED_ON takes the
        ' image date.
        cmd_ft_PatientDocuments_Insert &= "    -1, " & vbNewLine
        cmd_ft_PatientDocuments_Insert &= "    CAST(PI.[Image] AS VARBINARY(MAX)), " & vbNewLine
        cmd_ft_PatientDocuments_Insert &= "    PI.[Image Date], " & vbNewLine
        cmd_ft_PatientDocuments_Insert &= "    -1, " & vbNewLine
        cmd_ft_PatientDocuments_Insert &= "    NULL, " & vbNewLine
        cmd_ft_PatientDocuments_Insert &= "    -1, " & vbNewLine
        ' ROW is the patient's existing document count plus a per-patient sequence ordered by
        ' image date. A patient with 2 existing documents and 3 new images gets rows 3, 4 and 5.
        ' Images with the same date fall in no fixed order among themselves.
        cmd_ft_PatientDocuments_Insert &= "    ISNULL(( " & vbNewLine
        cmd_ft_PatientDocuments_Insert &= "        SELECT COUNT(*) FROM [PHX_PRACTICE].[dbo].[PATIENT_DOCUMENTS] PD " & vbNewLine
        cmd_ft_PatientDocuments_Insert &= "        WHERE PD.[PATIENT_UID] = PT.[PatientUID] " & vbNewLine
        cmd_ft_PatientDocuments_Insert &= "    ),0) " & vbNewLine
        cmd_ft_PatientDocuments_Insert &= "    + ROW_NUMBER() OVER (PARTITION BY PT.[PatientUID] ORDER BY PI.[Image Date]) " & vbNewLine
        cmd_ft_PatientDocuments_Insert &= "FROM [LYTEC_PRACTICE].[dbo].[Patient Image] PI " & vbNewLine
        ' CROSS APPLY works out the patient UID once per image. PATIENT_UID, the count filter and
        ' the ROW_NUMBER partition all use that same value.
        cmd_ft_PatientDocuments_Insert &= "CROSS APPLY ( " & vbNewLine
        cmd_ft_PatientDocuments_Insert &= "    SELECT ISNULL((SELECT UID FROM [PHX_PRACTICE].[dbo].[PATIENT] WHERE QCODE = PI.[Chart Number]),-1) AS [PatientUID] " & vbNewLine
        cmd_ft_PatientDocuments_Insert &= ") PT " & vbNewLine
        ' Only images whose Image Active is 1 are copied; 0 or NULL are skipped.
        cmd_ft_PatientDocuments_Insert &= "WHERE PI.[Image Active] = 1 " & vbNewLine


        cmd_ft_PatientDocuments_Insert = cmd_ft_PatientDocuments_Insert.Replace("[PHX_PRACTICE]", "[" & txtPhxDBName.Text.Replace("]", "]]") & "]")
        cmd_ft_PatientDocuments_Insert = cmd_ft_PatientDocuments_Insert.Replace("[LYTEC_PRACTICE]", "[" & txtLytecDBName.Text.Replace("]", "]]") & "]")

        Using cmd = New SqlCommand(cmd_ft_PatientDocuments_Insert, cnLocal)
            Try
                cmd.ExecuteNonQuery()
            Catch ex As Exception
                SetLinkStatus(llPatientImages, "Errors Encountered!", Color.Red, ex.Message)
                Exit Sub
            End Try
        End Using

        SetLinkStatus(llPatientImages, "Complete!", Color.Green, Nothing)
    End Sub
    ''' <summary>
    ''' Builds one note per header row; the note text is that header's body segments joined in
    ''' order.
    ''' </summary>
    Private Sub UpgradePatientNotes()
        SetLinkStatus(llPatientNotes, "Upgrading...", Color.Blue, Nothing)

        Dim cmd_ft_PatientNotes_Insert As String = "INSERT INTO [PHX_PRACTICE].[dbo].[PATIENT_NOTES] " & vbNewLine
        cmd_ft_PatientNotes_Insert &= "([PTID],[TITLE],[CREATED_ON],[CREATED_BY],[MODIFIED_ON],[MODIFIED_BY],[BILLING],[APPT_ID],[NOTE],[EXPIRATION_DATE],[NOTE_TYPE]) " & vbNewLine
        cmd_ft_PatientNotes_Insert &= "SELECT " & vbNewLine
        ' A chart number with no destination patient gives PTID -1, and the note is still
        ' inserted.
        cmd_ft_PatientNotes_Insert &= "    ISNULL((SELECT UID FROM [PHX_PRACTICE].[dbo].[PATIENT] WHERE QCODE = H.[Chart Number]),-1), " & vbNewLine
        ' The title comes from Description and CREATED_ON from Note Date. CREATED_BY, MODIFIED_BY,
        ' BILLING and APPT_ID are -1, and MODIFIED_ON is NULL.
        cmd_ft_PatientNotes_Insert &= "    H.[Description],H.[Note Date],-1,NULL,-1,-1,-1, " & vbNewLine
        ' Casting the NVARCHAR text to VARBINARY stores its UTF-16 bytes.
        cmd_ft_PatientNotes_Insert &= "    CAST(B.[FullText] AS VARBINARY(MAX)), " & vbNewLine
        cmd_ft_PatientNotes_Insert &= "    CAST(H.[Expiration Date] AS DATE), " & vbNewLine
        cmd_ft_PatientNotes_Insert &= "    CAST(H.[Type] AS NVARCHAR(10)) " & vbNewLine
        cmd_ft_PatientNotes_Insert &= "FROM [LYTEC_PRACTICE].[dbo].[Patient Notes Header] H " & vbNewLine
        cmd_ft_PatientNotes_Insert &= "CROSS APPLY ( " & vbNewLine
        ' Body rows matching the header's chart number, note date and note key are joined in
        ' Segment order by FOR XML PATH(''). Reading the result back with .value turns XML escapes
        ' such as &amp; back into plain text. STUFF at position 1 with length 0 removes nothing.
        ' For example, segments 'Called ' and 'patient' become 'Called patient'.
        cmd_ft_PatientNotes_Insert &= "    SELECT STUFF(( " & vbNewLine
        cmd_ft_PatientNotes_Insert &= "        SELECT NB.[Text] " & vbNewLine
        cmd_ft_PatientNotes_Insert &= "        FROM [LYTEC_PRACTICE].[dbo].[Patient Notes Body] NB " & vbNewLine
        cmd_ft_PatientNotes_Insert &= "        WHERE NB.[Chart Number] = H.[Chart Number] " & vbNewLine
        cmd_ft_PatientNotes_Insert &= "          AND NB.[Note Date] = H.[Note Date] " & vbNewLine
        cmd_ft_PatientNotes_Insert &= "          AND NB.[Note Key] = H.[Note Key] " & vbNewLine
        cmd_ft_PatientNotes_Insert &= "        ORDER BY NB.[Segment] " & vbNewLine
        cmd_ft_PatientNotes_Insert &= "        FOR XML PATH(''), TYPE " & vbNewLine
        cmd_ft_PatientNotes_Insert &= "    ).value('.', 'NVARCHAR(MAX)'), 1, 0, '') AS [FullText] " & vbNewLine
        ' The applied subquery always returns one row, so a header with no body rows is still
        ' inserted, with a NULL NOTE.
        cmd_ft_PatientNotes_Insert &= ") B " & vbNewLine

        ' Both placeholders are replaced, because the note query reads source tables and writes
        ' destination tables.
        cmd_ft_PatientNotes_Insert = cmd_ft_PatientNotes_Insert.Replace("[PHX_PRACTICE]", "[" & txtPhxDBName.Text.Replace("]", "]]") & "]")
        cmd_ft_PatientNotes_Insert = cmd_ft_PatientNotes_Insert.Replace("[LYTEC_PRACTICE]", "[" & txtLytecDBName.Text.Replace("]", "]]") & "]")

        Using cmd = New SqlCommand(cmd_ft_PatientNotes_Insert, cnLocal)
            Try
                cmd.ExecuteNonQuery()
            Catch ex As Exception
                SetLinkStatus(llPatientNotes, "Errors Encountered!", Color.Red, ex.Message)
                Exit Sub
            End Try
        End Using

        ' This status is set only when the insert succeeds.
        SetLinkStatus(llPatientNotes, "Complete!", Color.Green, Nothing)
    End Sub

End Class
