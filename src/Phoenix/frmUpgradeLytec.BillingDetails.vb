' Copies billing, diagnosis and guarantor data from a Lytec practice database into a Phoenix
' practice database, using one set-based INSERT ... SELECT statement per target table on cnLocal.
' Each method writes its SQL with the placeholders [PHX_PRACTICE] and [LYTEC_PRACTICE], swaps in
' the database names typed on the form, and reports progress through SetLinkStatus on its own link
' label: blue while running, red with the exception message on failure, green when done. Lytec
' codes are turned into Phoenix UIDs by matching QCODE, with -1 when nothing matches. As a result,
' only Phoenix rows that already exist when a statement runs can be linked. In
' UpgradeBillingDetails the header, detail and history inserts run in that order, and a failure
' exits before the later ones.
Imports System.Data.SqlClient
Imports DevExpress.XtraSplashScreen
Imports System.ComponentModel
Imports System.io
Imports System.Text.RegularExpressions

Imports DevExpress.XtraEditors

Partial Public Class frmUpgradeLytec
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs three inserts in sequence: BILLING_HEADER, then BILLING_DETAIL, then BILLING_HISTORY.
    ''' Each one returns on error, so a failed header step leaves no detail or history rows from
    ''' this call, while rows from earlier steps that succeeded stay inserted.
    ''' </summary>
    Private Sub UpgradeBillingDetails()
        '************************************************************************************************
        'START BILLING
        '************************************************************************************************
        SetLinkStatus(llBillingDetails, "Upgrading...", Color.Blue, Nothing)
        ' The text uses placeholder database names that are replaced just before execution. The
        ' vbCrLf breaks only split the statement into lines.
        Dim SQL As String = ""
        ' Inserts one BILLING_HEADER row for every Lytec Billing Header row. Columns and SELECT
        ' values pair up by position only, so adding or moving a column means adding or moving its
        ' value at the same place below.
        SQL = "INSERT INTO [PHX_PRACTICE].[dbo].[BILLING_HEADER] " & vbCrLf
        SQL &= "([PTID],[CASEID],[PROVIDER],[FACILITY],[LOCATION],[POS],[CATEGORY1],[CATEGORY2],[BILL_PATIENT], " & vbCrLf
        SQL &= "[PRIMARY_STATUS],[SECONDARY_STATUS],[TERTIARY_STATUS], " & vbCrLf
        SQL &= "[DX1],[DX2],[DX3],[DX4],[DX5],[DX6],[DX7],[DX8],[DX9],[DX10],[DX11],[DX12], " & vbCrLf
        SQL &= "[CREATED],[DATE_OF_SERVICE], " & vbCrLf
        SQL &= "[CHARGES],[PATIENT_PAYMENTS],[PRIMARY_PAYMENTS],[SECONDARY_PAYMENTS],[TERTIARY_PAYMENTS],[ADJUSTMENTS],[BALANCE], " & vbCrLf
        SQL &= "[PATIENT_BALANCE],[PRIMARY_BALANCE],[SECONDARY_BALANCE],[TERTIARY_BALANCE], " & vbCrLf
        SQL &= "[AGING1],[AGING2],[AGING3],[AGING4],[AGING5],[CLAIM_TYPE],[COPAY], " & vbCrLf
        SQL &= "[PRI_INS],[PRI_TYPE],[PRIGRP],[PRIGROUPNAME],[PRIINSID],[PRIINSCLAIM],[PRIAUTH],[PRI_ISSUE_DATE],[PRI_EXP_DATE], " & vbCrLf
        SQL &= "[PRI_AUTO_BILL],[PRI_ACCEPT_ASSIGNMENT],[PRI_SUBSCRIBER_RELATIONSHIP],[PRI_SUBSCRIBER_IS], " & vbCrLf
        SQL &= "[PRI_SUBSCRIBER_PATIENT],[PRI_SUBSCRIBER_GUARANTOR],[PRI_FREQUENCY],[PRIMARY_CCN], " & vbCrLf
        SQL &= "[SEC_INS],[SEC_TYPE],[SECGRP],[SECGROUPNAME],[SECINSID],[SECINSCLAIM],[SECAUTH],[SEC_ISSUE_DATE],[SEC_EXP_DATE], " & vbCrLf
        SQL &= "[SEC_AUTO_BILL],[SEC_ACCEPT_ASSIGNMENT],[SEC_SUBSCRIBER_IS],[SEC_SUBSCRIBER_RELATIONSHIP], " & vbCrLf
        SQL &= "[SEC_SUBSCRIBER_PATIENT],[SEC_SUBSCRIBER_GUARANTOR],[SEC_MEDICARE_REASON],[SEC_FREQUENCY],[SECONDARY_CCN], " & vbCrLf
        SQL &= "[TER_INS],[TER_TYPE],[TERINSID],[TERGRP],[TERINSCLAIM],[TERGROUPNAME],[TER_ISSUE_DATE],[TER_EXP_DATE],[TERAUTH], " & vbCrLf
        SQL &= "[TER_AUTO_BILL],[TER_ACCEPT_ASSIGNMENT],[TER_SUBSCRIBER_RELATIONSHIP],[TER_SUBSCRIBER_IS], " & vbCrLf
        SQL &= "[TER_SUBSCRIBER_PATIENT],[TER_SUBSCRIBER_GUARANTOR],[TER_FREQUENCY],[TERTIARY_CCN], " & vbCrLf
        SQL &= "[REFERRING_PROVIDER],[SUPERVISING_PROVIDER],[PRIMARY_CARE_PROVIDER],[OPERATING_PROVIDER],[PURCHASED_SVC_PROVIDER], " & vbCrLf
        SQL &= "[ORDERING_PROVIDER],[EMPLOYER],[ATTORNEY],[ASSIGN_BENEFITS],[RELEASE_INFORMATION],[EPSDT],[FAMILY_PLANNING], " & vbCrLf
        SQL &= "[EMPLOYMENT_STATUS],[STUDENT_STATUS],[ACCIDENT_TYPE],[ACCIDENT_STATE],[SPECIAL_PROGRAM_CODE],[MONTHS_TREATED], " & vbCrLf
        SQL &= "[RETURN_TO_WORK_TYPE]) " & vbCrLf
        SQL &= "SELECT " & vbCrLf
        ' PT and PC come from the OUTER APPLY clauses below. When no Phoenix patient or case
        ' matches, they yield NULL and the header is still inserted, with -1 in those columns.
        SQL &= "    ISNULL(PT.[PTID],-1),ISNULL(PC.[CASEID],-1), " & vbCrLf
        ' In this scalar lookup and the ones like it, no match gives NULL, which becomes -1. More
        ' than one row with the same QCODE makes SQL Server raise an error and fails the whole
        ' INSERT.
        SQL &= "    ISNULL((SELECT UID FROM [PHX_PRACTICE].[dbo].[PROVIDER] WHERE QCODE = BH.[Provider]),-1), " & vbCrLf
        SQL &= "    ISNULL((SELECT UID FROM [PHX_PRACTICE].[dbo].[ADDRESS] WHERE QCODE = BH.[Facility] AND ADDRESS_TYPE = 'F'),-1), " & vbCrLf
        SQL &= "    ISNULL((SELECT UID FROM [PHX_PRACTICE].[dbo].[ADDRESS] WHERE QCODE = BH.[Location] AND ADDRESS_TYPE = 'L'),-1), " & vbCrLf
        ' POS is the Location Code of the first detail line by Item and Sub Item. It is NULL when
        ' the billing has no detail lines.
        SQL &= "    POSX.[POS1], " & vbCrLf
        ' CATEGORY1 matches Billing Status Code only against items of the picklist whose header
        ' QCODE is BILLCAT1. CATEGORY2 is always -1.
        SQL &= "    ISNULL((SELECT UID FROM [PHX_PRACTICE].[dbo].[PICKLIST_ITEMS] WHERE QCODE = BH.[Billing Status Code] " & vbCrLf
        SQL &= "        AND PICKLIST_UID = (SELECT UID FROM [PHX_PRACTICE].[dbo].[PICKLIST_HEADERS] WHERE QCODE = 'BILLCAT1')),-1), " & vbCrLf
        SQL &= "    -1, " & vbCrLf
        SQL &= "    BH.[Bill Patient], " & vbCrLf
        ' The CASE tests run in order and the first match wins. No primary code gives ''. A zero
        ' Total gives 'Paid'. If a History Header row exists for this billing and insurance, the
        ' result is 'Paid' when any detail line has a transaction code of Type 2, otherwise
        ' 'Sent'. If none of these match, Bill Primary = 1 gives 'Ready'. Example: Total 150 with
        ' a history row but no Type 2 line gives 'Sent'.
        SQL &= "    CASE " & vbCrLf
        SQL &= "        WHEN BH.[Primary Code] = '' THEN '' " & vbCrLf
        SQL &= "        WHEN BH.[Total] = 0 THEN 'Paid' " & vbCrLf
        SQL &= "        WHEN EXISTS (SELECT 1 FROM [LYTEC_PRACTICE].[dbo].[History Header] HH WHERE HH.[Billing] = BH.[Billing] AND HH.[Insurance Code] = BH.[Primary Code]) THEN " & vbCrLf
        SQL &= "            CASE WHEN EXISTS (SELECT 1 FROM [LYTEC_PRACTICE].[dbo].[Billing Detail] BD INNER JOIN [LYTEC_PRACTICE].[dbo].[Transaction Code] TC ON BD.[Transaction Code] = TC.[Code] WHERE BD.[Billing] = BH.[Billing] AND TC.[Type] = 2) THEN 'Paid' ELSE 'Sent' END " & vbCrLf
        SQL &= "        WHEN BH.[Bill Primary] = 1 THEN 'Ready' " & vbCrLf
        SQL &= "        ELSE '' END, " & vbCrLf
        ' Same logic as the primary status, but for the secondary code, and it checks transaction
        ' Type 6.
        SQL &= "    CASE " & vbCrLf
        SQL &= "        WHEN BH.[Secondary Code] = '' THEN '' " & vbCrLf
        SQL &= "        WHEN BH.[Total] = 0 THEN 'Paid' " & vbCrLf
        SQL &= "        WHEN EXISTS (SELECT 1 FROM [LYTEC_PRACTICE].[dbo].[History Header] HH WHERE HH.[Billing] = BH.[Billing] AND HH.[Insurance Code] = BH.[Secondary Code]) THEN " & vbCrLf
        SQL &= "            CASE WHEN EXISTS (SELECT 1 FROM [LYTEC_PRACTICE].[dbo].[Billing Detail] BD INNER JOIN [LYTEC_PRACTICE].[dbo].[Transaction Code] TC ON BD.[Transaction Code] = TC.[Code] WHERE BD.[Billing] = BH.[Billing] AND TC.[Type] = 6) THEN 'Paid' ELSE 'Sent' END " & vbCrLf
        SQL &= "        WHEN BH.[Bill Secondary] = 1 THEN 'Ready' " & vbCrLf
        SQL &= "        ELSE '' END, " & vbCrLf
        ' Same logic again for the tertiary code, checking transaction Type 9.
        SQL &= "    CASE " & vbCrLf
        SQL &= "        WHEN BH.[Tertiary Code] = '' THEN '' " & vbCrLf
        SQL &= "        WHEN BH.[Total] = 0 THEN 'Paid' " & vbCrLf
        SQL &= "        WHEN EXISTS (SELECT 1 FROM [LYTEC_PRACTICE].[dbo].[History Header] HH WHERE HH.[Billing] = BH.[Billing] AND HH.[Insurance Code] = BH.[Tertiary Code]) THEN " & vbCrLf
        SQL &= "            CASE WHEN EXISTS (SELECT 1 FROM [LYTEC_PRACTICE].[dbo].[Billing Detail] BD INNER JOIN [LYTEC_PRACTICE].[dbo].[Transaction Code] TC ON BD.[Transaction Code] = TC.[Code] WHERE BD.[Billing] = BH.[Billing] AND TC.[Type] = 9) THEN 'Paid' ELSE 'Sent' END " & vbCrLf
        SQL &= "        WHEN BH.[Bill Tertiary] = 1 THEN 'Ready' " & vbCrLf
        SQL &= "        ELSE '' END, " & vbCrLf
        ' The twelve diagnoses come from the first detail line only, so codes that appear only on
        ' later lines are not copied to the header.
        SQL &= "    DX.[D1],DX.[D2],DX.[D3],DX.[D4],DX.[D5],DX.[D6],DX.[D7],DX.[D8],DX.[D9],DX.[D10],DX.[D11],DX.[D12], " & vbCrLf
        ' DATE_OF_SERVICE is the earliest Service Date 1 across the billing's detail lines.
        ' Casting to DATE drops any time part.
        SQL &= "    CAST(BH.[Created Date] AS DATE),CAST(DOS.[MinDOS] AS DATE), " & vbCrLf
        ' These sixteen zeros fill the seven charge, payment, adjustment and balance columns, the
        ' four payer balances and AGING1 to AGING5. This statement calculates no totals.
        SQL &= "    0,0,0,0,0,0,0, " & vbCrLf
        SQL &= "    0,0,0,0, " & vbCrLf
        SQL &= "    0,0,0,0,0, " & vbCrLf
        SQL &= "    ''," & "BH.[Copay], " & vbCrLf
        ' PRI_INS and PRI_TYPE each run their own INSURANCE lookup. When no insurance matches, the
        ' type falls back to '' rather than -1.
        SQL &= "    ISNULL((SELECT UID FROM [PHX_PRACTICE].[dbo].[INSURANCE] WHERE QCODE = BH.[Primary Code]),-1), " & vbCrLf
        SQL &= "    ISNULL((SELECT INSURANCE_TYPE FROM [PHX_PRACTICE].[dbo].[INSURANCE] WHERE QCODE = BH.[Primary Code]),''), " & vbCrLf
        SQL &= "    BH.[Primary Policy],BH.[Primary Group Name],BH.[Primary ID],BH.[Primary PCA Claim Nu],BH.[Primary Auth], " & vbCrLf
        SQL &= "    CAST(BH.[Primary Insurance - Effective Date From] AS DATE),CAST(BH.[Primary Insurance - Effective Date To] AS DATE), " & vbCrLf
        SQL &= "    BH.[Primary Auto Bill],BH.[Prim Accept Assign], " & vbCrLf
        ' TRY_CAST turns non-numeric relation text into NULL and therefore -1. For example, '01'
        ' becomes 1 and 'AB' becomes -1.
        SQL &= "    ISNULL(TRY_CAST(BH.[Primary Ins Relation] AS SMALLINT),-1),BH.[Primary Insured Is], " & vbCrLf
        SQL &= "    ISNULL((SELECT UID FROM [PHX_PRACTICE].[dbo].[PATIENT] WHERE QCODE = BH.[Primary Insured - Patient]),-1), " & vbCrLf
        SQL &= "    ISNULL((SELECT UID FROM [PHX_PRACTICE].[dbo].[GUARANTOR] WHERE QCODE = BH.[Primary Insured - Guarantor]),-1), " & vbCrLf
        ' PRI_FREQUENCY maps Resubmission No '8' to 2 and '7' to 1. Anything else, including NULL,
        ' becomes 0. The secondary and tertiary frequencies are the literal 0.
        SQL &= "    CASE WHEN BH.[Resubmission No] = '8' THEN 2 WHEN BH.[Resubmission No] = '7' THEN 1 ELSE 0 END, " & vbCrLf
        ' PRIMARY_CCN repeats Primary PCA Claim Nu, which already filled PRIINSCLAIM. The
        ' secondary and tertiary CCN values work the same way.
        SQL &= "    BH.[Primary PCA Claim Nu], " & vbCrLf
        SQL &= "    ISNULL((SELECT UID FROM [PHX_PRACTICE].[dbo].[INSURANCE] WHERE QCODE = BH.[Secondary Code]),-1), " & vbCrLf
        SQL &= "    ISNULL((SELECT INSURANCE_TYPE FROM [PHX_PRACTICE].[dbo].[INSURANCE] WHERE QCODE = BH.[Secondary Code]),''), " & vbCrLf
        SQL &= "    BH.[Secondary Policy],BH.[Secondary Group Name],BH.[Secondary ID],BH.[Secondary PCA Claim],BH.[Secondary Auth], " & vbCrLf
        SQL &= "    CAST(BH.[Secondary Insurance - Effective Date From] AS DATE),CAST(BH.[Secondary Insurance - Effective Date To] AS DATE), " & vbCrLf
        SQL &= "    BH.[Secondary Auto Bill],BH.[Sec Accept Assign],BH.[Secondary Insred Is], " & vbCrLf
        SQL &= "    ISNULL(TRY_CAST(BH.[Second Ins Relation] AS SMALLINT),-1), " & vbCrLf
        SQL &= "    ISNULL((SELECT UID FROM [PHX_PRACTICE].[dbo].[PATIENT] WHERE QCODE = BH.[Secondary Insured - Patient]),-1), " & vbCrLf
        SQL &= "    ISNULL((SELECT UID FROM [PHX_PRACTICE].[dbo].[GUARANTOR] WHERE QCODE = BH.[Secondary Insured - Guarantor]),-1), " & vbCrLf
        ' Only the first two characters of the Medicare reason are kept; for example, a value
        ' starting '12' stores '12'. The 0 that follows is SEC_FREQUENCY.
        SQL &= "    LEFT(BH.[Medicare Secondary Reason],2),0,BH.[Secondary PCA Claim], " & vbCrLf
        SQL &= "    ISNULL((SELECT UID FROM [PHX_PRACTICE].[dbo].[INSURANCE] WHERE QCODE = BH.[Tertiary Code]),-1), " & vbCrLf
        SQL &= "    ISNULL((SELECT INSURANCE_TYPE FROM [PHX_PRACTICE].[dbo].[INSURANCE] WHERE QCODE = BH.[Tertiary Code]),''), " & vbCrLf
        ' The tertiary values follow the tertiary column order above, which differs from the
        ' primary and secondary order: ID, policy, claim, group name, dates, then auth.
        SQL &= "    BH.[Tertiary ID],BH.[Tertiary Policy],BH.[Tertiary PCA Claim N],BH.[Tertiary Group Name], " & vbCrLf
        SQL &= "    CAST(BH.[Tertiary Insurance - Effective Date From] AS DATE),CAST(BH.[Tertiary Insurance - Effective Date To] AS DATE), " & vbCrLf
        SQL &= "    BH.[Tertiary Auth],BH.[Tertiary Auto Bill],BH.[Tert Accept Assign], " & vbCrLf
        SQL &= "    ISNULL(TRY_CAST(BH.[Tert Ins Relation] AS SMALLINT),-1),BH.[Tertiary Insred Is], " & vbCrLf
        SQL &= "    ISNULL((SELECT UID FROM [PHX_PRACTICE].[dbo].[PATIENT] WHERE QCODE = BH.[Tertiary Insured - Patient]),-1), " & vbCrLf
        SQL &= "    ISNULL((SELECT UID FROM [PHX_PRACTICE].[dbo].[GUARANTOR] WHERE QCODE = BH.[Tertiary Insured - Guarantor]),-1), " & vbCrLf
        SQL &= "    0,BH.[Tertiary PCA Claim N], " & vbCrLf
        ' The referring, supervising and primary care providers are all looked up among ADDRESS
        ' rows of type 'R'.
        SQL &= "    ISNULL((SELECT UID FROM [PHX_PRACTICE].[dbo].[ADDRESS] WHERE QCODE = BH.[Ref Physician Code] AND ADDRESS_TYPE = 'R'),-1), " & vbCrLf
        SQL &= "    ISNULL((SELECT UID FROM [PHX_PRACTICE].[dbo].[ADDRESS] WHERE QCODE = BH.[Supervising Pysician] AND ADDRESS_TYPE = 'R'),-1), " & vbCrLf
        SQL &= "    ISNULL((SELECT UID FROM [PHX_PRACTICE].[dbo].[ADDRESS] WHERE QCODE = BH.[Primary Care Provide] AND ADDRESS_TYPE = 'R'),-1), " & vbCrLf
        ' OPERATING_PROVIDER, PURCHASED_SVC_PROVIDER, ORDERING_PROVIDER
        SQL &= "    -1,-1,-1, " & vbCrLf
        ' EMPLOYER
        SQL &= "    ISNULL(PC.[EMPLOYERUID],-1), " & vbCrLf
        ' ATTORNEY
        SQL &= "    -1, " & vbCrLf
        ' ASSIGN_BENEFITS
        SQL &= "    CASE WHEN BH.[Prim Accept Assign] = 1 THEN 'Y' ELSE 'N' END, " & vbCrLf
        ' RELEASE_INFORMATION
        SQL &= "    CASE WHEN LP.[Release Info] = 1 THEN 'Y' ELSE 'N' END, " & vbCrLf
        ' EPSDT 
        SQL &= "    CASE WHEN BH.[EPSDT Referral Items] <> '' THEN 'Y' ELSE 'N' END, " & vbCrLf
        ' FAMILY_PLANNING
        SQL &= "    -1,BH.[Employment Related],-1,BH.[Accident Type],BH.[Accident State],BH.[Special Program Code], " & vbCrLf
        'Months Treated
        SQL &= "    -1,BH.[Return Work Type] " & vbCrLf
        ' No WHERE clause is used, so every Lytec header is copied. Each OUTER APPLY adds columns
        ' without removing headers whose lookups find nothing.
        SQL &= "FROM [LYTEC_PRACTICE].[dbo].[Billing Header] BH " & vbCrLf
        ' TOP 1 keeps a single row per header even when several Phoenix patients share the chart
        ' code.
        SQL &= "OUTER APPLY (SELECT TOP 1 UID AS PTID FROM [PHX_PRACTICE].[dbo].[PATIENT] WHERE QCODE = BH.[Chart]) PT " & vbCrLf
        ' The case lookup depends on PT, so a header with no matching patient also gets no case
        ' and no employer.
        SQL &= "OUTER APPLY (SELECT TOP 1 UID AS CASEID,EMPLOYER AS EMPLOYERUID FROM [PHX_PRACTICE].[dbo].[PATIENT_CASE] WHERE PTID = PT.PTID) PC " & vbCrLf
        SQL &= "OUTER APPLY (SELECT TOP 1 [Diagnosis 1] AS D1,[Diagnosis 2] AS D2,[Diagnosis 3] AS D3,[Diagnosis 4] AS D4, " & vbCrLf
        SQL &= "    [Diagnosis 5] AS D5,[Diagnosis 6] AS D6,[Diagnosis 7] AS D7,[Diagnosis 8] AS D8, " & vbCrLf
        SQL &= "    [Diagnosis 9] AS D9,[Diagnosis 10] AS D10,[Diagnosis 11] AS D11,[Diagnosis 12] AS D12 " & vbCrLf
        SQL &= "    FROM [LYTEC_PRACTICE].[dbo].[Billing Detail] WHERE [Billing] = BH.[Billing] ORDER BY [Item],[Sub Item]) DX " & vbCrLf
        SQL &= "OUTER APPLY (SELECT MIN([Service Date 1]) AS MinDOS FROM [LYTEC_PRACTICE].[dbo].[Billing Detail] WHERE [Billing] = BH.[Billing]) DOS " & vbCrLf
        SQL &= "OUTER APPLY (SELECT TOP 1 [Location Code] AS POS1 FROM [LYTEC_PRACTICE].[dbo].[Billing Detail] WHERE [Billing] = BH.[Billing] ORDER BY [Item],[Sub Item]) POSX " & vbCrLf
        ' LP reads Release Info from the Lytec patient with the same chart, and
        ' RELEASE_INFORMATION is built from it.
        SQL &= "OUTER APPLY (SELECT TOP 1 [Release Info] FROM [LYTEC_PRACTICE].[dbo].[Patient] WHERE [Chart] = BH.[Chart]) LP " & vbCrLf

        ' Doubling ] keeps the typed name inside one bracketed identifier; for example, My]DB
        ' becomes [My]]DB]. Replace changes every occurrence, including those inside subqueries.
        SQL = SQL.Replace("[PHX_PRACTICE]", "[" & txtPhxDBName.Text.Replace("]", "]]") & "]")
        SQL = SQL.Replace("[LYTEC_PRACTICE]", "[" & txtLytecDBName.Text.Replace("]", "]]") & "]")
        ' Three-part names are used, so both databases have to be reachable on the server behind
        ' cnLocal, and the connection has to be open.
        Using cmd As New SqlCommand(SQL, cnLocal)
            Try
                cmd.ExecuteNonQuery()
            Catch ex As Exception
                SetLinkStatus(llBillingDetails, "Errors Encountered!", Color.Red, ex.Message)
                Exit Sub
            End Try
        End Using

        ' Inserts one BILLING_DETAIL row for every Lytec Billing Detail row, with no filter on
        ' whether its header was migrated.
        SQL = "INSERT INTO [PHX_PRACTICE].[dbo].[BILLING_DETAIL] " & vbCrLf
        SQL &= "([PTID],[Chart],[Billing],[Billing_Created_Date],[ITEM_ORDER],[DOS_From],[DOS_To],[DXPointers], " & vbCrLf
        SQL &= "[Provider],[TRANSACTION_CODE],[CPT],[M1],[M2],[M3],[M4],[POS],[Amount],[Units],[Extended],[Expected], " & vbCrLf
        SQL &= "[Taxable],[Anesthesia_Minutes],[Patient_Portion],[Note],[Print_Note_Statement],[Print_Note_Claim], " & vbCrLf
        SQL &= "[PAY_TYPE],[Patient_Payments],[Insurance_Payments],[Adjustments],[Balance],[Charge_Patient_Only],[RVU], " & vbCrLf
        SQL &= "[NDC_Code],[NDC_Units],[NDC_Unit_Type],[NDC_Unit_Price],[NDC_Rx_Number],[NDC_Rx_Date],[NDC_Batch_Number], " & vbCrLf
        SQL &= "[NDC_Prescription_Type],[Entered_By],[Entered_On]) " & vbCrLf
        SQL &= "SELECT " & vbCrLf
        SQL &= "    ISNULL((SELECT UID FROM [PHX_PRACTICE].[dbo].[PATIENT] WHERE QCODE = BD.[Chart]),-1), " & vbCrLf
        ' ITEM_ORDER packs the line position into one number, for example Item 3, Sub Item 2 gives
        ' 3002. The ordering holds while Sub Item stays below 1000.
        SQL &= "    BD.[Chart],BD.[Billing],BD.[Created Date],(BD.[Item] * 1000) + BD.[Sub Item], " & vbCrLf
        SQL &= "    BD.[Service Date 1],BD.[Service Date 2], " & vbCrLf
        ' DXPointers lists the letters of the first four diagnosis slots that hold a value; for
        ' example, slots 1 and 3 filled gives 'AC'. A NULL slot adds nothing, and slots 5 to 12
        ' are not considered.
        SQL &= "    (CASE WHEN BD.[Diagnosis 1] <> '' THEN 'A' ELSE '' END) + " & vbCrLf
        SQL &= "    (CASE WHEN BD.[Diagnosis 2] <> '' THEN 'B' ELSE '' END) + " & vbCrLf
        SQL &= "    (CASE WHEN BD.[Diagnosis 3] <> '' THEN 'C' ELSE '' END) + " & vbCrLf
        SQL &= "    (CASE WHEN BD.[Diagnosis 4] <> '' THEN 'D' ELSE '' END), " & vbCrLf
        SQL &= "    ISNULL((SELECT UID FROM [PHX_PRACTICE].[dbo].[PROVIDER] WHERE QCODE = BD.[Provider Code]),-1), " & vbCrLf
        SQL &= "    ISNULL((SELECT UID FROM [PHX_PRACTICE].[dbo].[TRANSACTION_CODE] WHERE QCODE = BD.[Transaction Code]),-1), " & vbCrLf
        SQL &= "    BD.[CPT Code],BD.[Modifier 1],BD.[Modifier 2],BD.[Modifier 3],BD.[Modifier 4],BD.[Location Code], " & vbCrLf
        ' Charge goes into Amount and Allowed goes into Expected. The other values keep their
        ' Lytec meaning.
        SQL &= "    BD.[Charge],BD.[Units],BD.[Extended],BD.[Allowed],BD.[Taxable],BD.[Anesthesia Minutes],BD.[Patient Portion], " & vbCrLf
        SQL &= "    BD.[Detail Note],BD.[Print Note Statement],BD.[Print Note Insurance], " & vbCrLf
        ' PAY_TYPE is empty, and the payment, adjustment and balance columns start at zero for
        ' every line.
        SQL &= "    '',0,0,0,0,BD.[Charge Patient Only],BD.[RVU Value], " & vbCrLf
        SQL &= "    BD.[NDCCode],BD.[NDCUnitCount],BD.[NDCUnitMeasurement],BD.[NDCUnitPrice],BD.[NDCPrescriptionNumber], " & vbCrLf
        SQL &= "    BD.[NDCPrescription Date],BD.[NDCBatch Number],BD.[NDCPrescription Type], " & vbCrLf
        SQL &= "    BD.[User Code],BD.[Entry Date] " & vbCrLf
        SQL &= "FROM [LYTEC_PRACTICE].[dbo].[Billing Detail] BD " & vbCrLf
        SQL = SQL.Replace("[PHX_PRACTICE]", "[" & txtPhxDBName.Text.Replace("]", "]]") & "]")
        SQL = SQL.Replace("[LYTEC_PRACTICE]", "[" & txtLytecDBName.Text.Replace("]", "]]") & "]")
        Using cmd As New SqlCommand(SQL, cnLocal)
            Try
                cmd.ExecuteNonQuery()
            Catch ex As Exception
                SetLinkStatus(llBillingDetails, "Errors Encountered!", Color.Red, ex.Message)
                Exit Sub
            End Try
        End Using

        ' Inserts one BILLING_HISTORY row for every Lytec History Header row, keeping the Lytec
        ' billing number rather than a Phoenix UID.
        SQL = "INSERT INTO [PHX_PRACTICE].[dbo].[BILLING_HISTORY] " & vbCrLf
        SQL &= "([PTID],[BILLING],[PATIENT_CASE],[DATE_TIME],[PAYER_UID],[PAYER_POSITION],[ACTIVITY],[DESCRIPTION]) " & vbCrLf
        SQL &= "SELECT " & vbCrLf
        ' An unmatched patient code gives -1 here. It also makes the case lookup below find
        ' nothing, which gives -1 as well.
        SQL &= "    ISNULL((SELECT UID FROM [PHX_PRACTICE].[dbo].[PATIENT] WHERE QCODE = HH.[Patient Code]),-1), " & vbCrLf
        SQL &= "    HH.[Billing], " & vbCrLf
        ' This subquery errors if the patient code matches more than one patient. Like the header
        ' step, it takes TOP 1 when the patient has more than one case.
        SQL &= "    ISNULL((SELECT TOP 1 UID FROM [PHX_PRACTICE].[dbo].[PATIENT_CASE] WHERE PTID = " & vbCrLf
        SQL &= "        (SELECT UID FROM [PHX_PRACTICE].[dbo].[PATIENT] WHERE QCODE = HH.[Patient Code])),-1), " & vbCrLf
        ' DATE_TIME is the date the item was printed, and PAYER_POSITION copies the Lytec Type
        ' value unchanged.
        SQL &= "    HH.[Date Printed], " & vbCrLf
        SQL &= "    ISNULL((SELECT UID FROM [PHX_PRACTICE].[dbo].[INSURANCE] WHERE QCODE = HH.[Insurance Code]),-1), " & vbCrLf
        SQL &= "    HH.[Type], " & vbCrLf
        ' ACTIVITY groups methods: 0 and 1 map to CLM_PRINTED_CC, 2 to CLM_PRINTED_CE, 3 and 4 to
        ' CLM_ECLAIM_CC, 5 and 6 to STMT_PRINTED, and 8 to STMT_TRANSMITTED. Method 9, any other
        ' value such as 7, and NULL give ''.
        SQL &= "    CASE HH.[Method] " & vbCrLf
        SQL &= "        WHEN 0 THEN 'CLM_PRINTED_CC' " & vbCrLf
        SQL &= "        WHEN 1 THEN 'CLM_PRINTED_CC' " & vbCrLf
        SQL &= "        WHEN 2 THEN 'CLM_PRINTED_CE' " & vbCrLf
        SQL &= "        WHEN 3 THEN 'CLM_ECLAIM_CC' " & vbCrLf
        SQL &= "        WHEN 4 THEN 'CLM_ECLAIM_CC' " & vbCrLf
        SQL &= "        WHEN 5 THEN 'STMT_PRINTED' " & vbCrLf
        SQL &= "        WHEN 6 THEN 'STMT_PRINTED' " & vbCrLf
        SQL &= "        WHEN 8 THEN 'STMT_TRANSMITTED' " & vbCrLf
        SQL &= "        WHEN 9 THEN '' " & vbCrLf
        SQL &= "        ELSE '' END, " & vbCrLf
        ' DESCRIPTION is mapped separately from ACTIVITY. Methods 1, 2, 4, 6 and 9 get specific
        ' text and every other method gets the generic text, so method 9 ends up with an empty
        ' activity but a description.
        SQL &= "    CASE HH.[Method] " & vbCrLf
        SQL &= "        WHEN 1 THEN 'Migrated - Reprinted Claim' " & vbCrLf
        SQL &= "        WHEN 2 THEN 'Migrated - Walkout Claim' " & vbCrLf
        SQL &= "        WHEN 4 THEN 'Migrated - Reprinted Electronic Claim' " & vbCrLf
        SQL &= "        WHEN 6 THEN 'Migrated - Walkout Statement' " & vbCrLf
        SQL &= "        WHEN 9 THEN 'Migrated - Collection Letter' " & vbCrLf
        SQL &= "        ELSE 'Migrated from Lytec History Header' END " & vbCrLf
        SQL &= "FROM [LYTEC_PRACTICE].[dbo].[History Header] HH " & vbCrLf
        SQL = SQL.Replace("[PHX_PRACTICE]", "[" & txtPhxDBName.Text.Replace("]", "]]") & "]")
        SQL = SQL.Replace("[LYTEC_PRACTICE]", "[" & txtLytecDBName.Text.Replace("]", "]]") & "]")
        Using cmd As New SqlCommand(SQL, cnLocal)
            Try
                cmd.ExecuteNonQuery()
            Catch ex As Exception
                SetLinkStatus(llBillingDetails, "Errors Encountered!", Color.Red, ex.Message)
                Exit Sub
            End Try
        End Using

        ' This line is reached only when all three inserts succeeded.
        SetLinkStatus(llBillingDetails, "Complete!", Color.Green, Nothing)

    End Sub
    ''' <summary>
    ''' Copies every Lytec Diagnosis row. The ICD-10 description fills both description columns,
    ''' MOD_REQUIRED is set to 0, and the same user and timestamp fill both the created and modified
    ''' audit columns.
    ''' </summary>
    Private Sub UpgradeDiagnosis()
        '************************************************************************************************
        'START DIAGNOSIS
        '************************************************************************************************
        SetLinkStatus(llDiagnosis, "Upgrading...", Color.Blue, Nothing)
        Dim SQL As String

        SQL = "INSERT INTO [PHX_PRACTICE].[dbo].[DIAGNOSIS] "
        SQL &= " ([QCODE],[DESCRIPTION],[OFFICIAL_DESCRIPTION],[ICD_CODE],[MOD_REQUIRED],[CREATED_BY],[CREATED_ON],[MODIFIED_BY],[MODIFIED_ON]) "
        ' @USER and @NOW are real parameters, so the placeholder replacement below leaves them
        ' untouched. Every row gets one identical timestamp.
        SQL &= "SELECT [Code],[ICD10Description],[ICD10Description],[ICD10], 0 as Mod_Required, @USER, @NOW, @USER, @NOW FROM [LYTEC_PRACTICE].[dbo].[Diagnosis]"

        SQL = SQL.Replace("[PHX_PRACTICE]", "[" & txtPhxDBName.Text.Replace("]", "]]") & "]")
        SQL = SQL.Replace("[LYTEC_PRACTICE]", "[" & txtLytecDBName.Text.Replace("]", "]]") & "]")

        Using cmd As New SqlCommand(SQL, cnLocal)
            ' The user name is read from the label on frmMain2. AddWithValue infers the parameter
            ' types from the .NET string and Date values, and Now() is the client's local time.
            cmd.Parameters.AddWithValue("@USER", frmMain2.lblCurrentUser.Text)
            cmd.Parameters.AddWithValue("@NOW", Now())
            Try
                cmd.ExecuteNonQuery()
            Catch ex As Exception
                SetLinkStatus(llDiagnosis, "Errors Encountered!", Color.Red, ex.Message)
                Exit Sub
            End Try
        End Using
        SetLinkStatus(llDiagnosis, "Complete!", Color.Green, Nothing)

    End Sub
    ''' <summary>
    ''' Copies every Lytec Guarantor row into GUARANTOR and normalizes names, ZIP codes, phones, SSN
    ''' and email on the way. Billing header subscriber lookups against GUARANTOR match only rows
    ''' already inserted here.
    ''' </summary>
    Private Sub UpgradeGuarantors()
        '************************************************************************************************
        'START GUARANTOR
        '************************************************************************************************
        SetLinkStatus(llGuarantors, "Upgrading...", Color.Blue, Nothing)
        Dim SQL As String

        SQL = "INSERT INTO [PHX_PRACTICE].[dbo].[GUARANTOR] " & vbCrLf
        SQL &= "([QCODE],[LNAME],[FNAME],[MIDDLE],[SUFFIX],[ADDRESS1],[ADDRESS2],[CITY],[STATE],[ZIP], " & vbCrLf
        SQL &= "[HOME_PHONE],[WORK_PHONE],[WORK_EXT],[SSN],[DOB],[GENDER],[EMPLOYER],[EMPLOYER_NAME],[EMPLOYER_ADDRESS1], " & vbCrLf
        SQL &= "[EMPLOYER_ADDRESS2],[EMPLOYER_CITY],[EMPLOYER_STATE],[EMPLOYER_ZIP],[EMAIL],[Inactive]) " & vbCrLf
        SQL &= "SELECT G.[Code],G.[Last Name],G.[First Name], " & vbCrLf
        ' The full middle name is used when it is present and non-empty; otherwise the middle
        ' initial is used.
        SQL &= "    CASE WHEN G.[Middle Name] IS NOT NULL AND G.[Middle Name] <> '' THEN G.[Middle Name] ELSE G.[Middle Initial] END AS MIDDLE, " & vbCrLf
        ' CONCAT treats NULL as empty. For example, '12345' and '6789' give '123456789', while
        ' '12345' and NULL give '12345'.
        SQL &= "    G.[Suffix],G.[Address 1],G.[Address 2],G.[City],G.[State],CONCAT(G.[Zip Code],G.[Zip Plus 4]) AS ZIP, " & vbCrLf
        ' Only parentheses, dashes, dots and spaces are removed, so '(555) 123-4567' becomes
        ' '5551234567'. Other characters, such as a letter before an extension, remain.
        SQL &= "    REPLACE(REPLACE(REPLACE(REPLACE(REPLACE(G.[Home Phone], '(', ''), ')', ''), '-', ''), '.', ''), ' ', '') AS HOME_PHONE, " & vbCrLf
        SQL &= "    REPLACE(REPLACE(REPLACE(REPLACE(REPLACE(G.[Work Phone], '(', ''), ')', ''), '-', ''), '.', ''), ' ', '') AS WORK_PHONE, " & vbCrLf
        SQL &= "    G.[Work Extension], " & vbCrLf
        ' Only dashes are removed from the SSN; other separators stay as stored in Lytec.
        SQL &= "    REPLACE(G.[Social Security], '-', '') AS SSN, " & vbCrLf
        SQL &= "    CAST(G.[Birth Date] AS DATE) AS DOB, " & vbCrLf
        SQL &= "    G.[Sex] AS GENDER, " & vbCrLf
        ' The employer is looked up among ADDRESS rows of type 'E'. Employer addresses have to
        ' exist first to be linked, and a duplicated QCODE fails the whole insert.
        SQL &= "    ISNULL((SELECT UID FROM [PHX_PRACTICE].[dbo].[ADDRESS] WHERE QCODE = G.[Employer Code] AND ADDRESS_TYPE = 'E'), -1) AS EMPLOYER, " & vbCrLf
        SQL &= "    G.[Employer Name],G.[Employer Address 1],G.[Employer Address 2],G.[Employer City],G.[Employer State], " & vbCrLf
        SQL &= "    CONCAT(G.[Employer Zip],G.[Employer Zip Plus 4]) AS EMPLOYER_ZIP, " & vbCrLf
        ' A NULL home email fails the <> '' test, so the work email is used, the same as when the
        ' home email is blank.
        SQL &= "    CASE WHEN G.[Home Email] <> '' THEN G.[Home Email] ELSE G.[Work Email] END AS EMAIL, " & vbCrLf
        SQL &= "    G.[Inactive] " & vbCrLf
        SQL &= "FROM [LYTEC_PRACTICE].[dbo].[Guarantor] G " & vbCrLf

        SQL = SQL.Replace("[PHX_PRACTICE]", "[" & txtPhxDBName.Text.Replace("]", "]]") & "]")
        SQL = SQL.Replace("[LYTEC_PRACTICE]", "[" & txtLytecDBName.Text.Replace("]", "]]") & "]")

        Using cmd As New SqlCommand(SQL, cnLocal)
            Try
                cmd.ExecuteNonQuery()
            Catch ex As Exception
                SetLinkStatus(llGuarantors, "Errors Encountered!", Color.Red, ex.Message)
                Exit Sub
            End Try
        End Using
        SetLinkStatus(llGuarantors, "Complete!", Color.Green, Nothing)

    End Sub

End Class
