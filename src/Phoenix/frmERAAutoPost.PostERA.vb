' Posts the selected rows of the ERA payment grid into billing records. PostERA first matches grid
' charge rows to existing BILLING_DETAIL lines and spreads item orders apart so new rows can fit
' between them. It then walks the grid in order: a B row opens a claim, C, N, P, CB, A and AB rows
' add SQL statements and parameters to one shared command, and a T row runs that batch in a
' transaction, updates the claim header and writes billing history. Per-ERA totals gather in
' dictPostSummary along the way. Afterwards the grid is copied back to ERA_DETAILS, each ERA is
' stamped as posted and given a post history row, and the form's lists are reloaded.
Imports DevExpress.LookAndFeel
Imports DevExpress.Print.Win.View
Imports DevExpress.Spreadsheet
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraWaitForm
Imports Microsoft.Win32.TaskScheduler
Imports Newtonsoft.Json
Imports Phoenix.modERAs
Imports Rebex
Imports Rebex.Net
Imports Rebex.Security.Cryptography
Imports Rebex.Sftp

Partial Public Class frmERAAutoPost
    Inherits Form

    ''' <summary>
    ''' The grid rows must be grouped per claim: a B row, then its lines, then a T row. clpIndex,
    ''' the adjustment flags, lstAdjustments, strParamExt and the shared command's parameters carry
    ''' state from one row to the next. They are reset only at B or T rows, so reordering rows or
    ''' adding a row type changes what each batch contains.
    ''' </summary>
    Private Sub PostERA()
        Dim tblDetails As New DataTable("BILLING_DETAIL")
        Dim intColumn As Integer
        Dim strColumns As String = ""
        Dim sqlComm As String = ""
        Dim strParameters As String = ""
        Dim strParamExt As String = ""
        ' Running item order for non-charge rows. It starts at -1, so rows met before any charge
        ' get 0, 1, 2 and so on.
        Dim intNewLineItem As Integer = -1
        Dim nRow As DataRow
        ' Suffix that keeps parameter names unique inside one batch. Each C, P, CB, A or AB row
        ' takes the next number, so two inserts in the same claim use @AMOUNT1 and @AMOUNT2, for
        ' example.
        Dim clpIndex As Integer
        Dim i As Integer

        Dim intFailedClaims As Integer = 0

        ' Nothing is posted unless at least one row is selected in the view. The loops below read
        ' the SELECTED column of tblPaymentDetails, not the view's selection.
        If viewPaymentDetails.GetSelectedRows.Count = 0 Then
            Exit Sub
        End If

        ' Column prefix for the BILLING_HEADER status and CCN update. It is not reset per claim,
        ' so a T row whose CLP02 and PAYER_PRIORITY match none of the lists reuses the prefix the
        ' previous T row chose, or PRIMARY_ for the first one.
        Dim tPrefix = "PRIMARY_"
        ' These lists group CLP02 values by the payer level they are posted under. Codes in
        ' lstOverPayment take their level from PAYER_PRIORITY instead. Values are compared as
        ' text, so "19" matches and " 19" does not.
        Dim lstPrimary As New List(Of String) From {"1", "19"}
        Dim lstSecondary As New List(Of String) From {"2", "20"}
        Dim lstTertiary As New List(Of String) From {"3", "21"}
        Dim lstOverPayment = New List(Of String) From {"4", "23", "22", "25"}

        ' These flags are set by P, CB, A and AB rows whose transaction code appears in the cbo
        ' combo lists, and cleared at each B row. At the T row, bWritePatientInsuranceAdj decides
        ' whether the history gets one primary payment entry in place of the CLP02-based entries.
        Dim bWritePatientInsuranceAdj As Boolean = False
        Dim bWritePatientOnlyAdj As Boolean = False
        Dim bWriteInsuranceOnlyAdj As Boolean = False
        Dim bWriteTertiaryOnlyAdj As Boolean = False

        ' eraUIDs holds each ERA met on a B row once, in first-seen order. It drives the
        ' ERA_DETAILS delete, the POSTED_ON stamp and the post history rows at the end.
        Dim CurrentEraUID As Integer
        Dim eraUIDs As New List(Of Integer)


        ' History entries for the current claim, gathered at its T row. They are written through
        ' WriteBillingHx only after that claim's batch commits, and cleared at each B row.
        Dim lstAdjustments As New List(Of (Level As Integer, Status As String, Description As String))

        ' Copied from the ERA summary's MarkSecondary at each B row. For CLP02 19 and 20 it
        ' chooses between marking the next level Sent or Ready.
        Dim currentlyMarkedSecondary As Boolean = False


        ' Reads the existing charge-type lines of one billing (CODE_TYPE C, H, V or T) in item
        ' order. They are used only to match grid charge rows to their BILLING_DETAIL UID. The
        ' sqlComm variable is reused at the end for the post history insert.
        sqlComm = "SELECT bd.CPT, bd.DOS_From, bd.Item_Order, bd.PROVIDER, bd.UID, bd.Amount,bd.Units, bd.Extended, "
        sqlComm = sqlComm & " tc.QCODE,tc.CODE_TYPE FROM dbo.BILLING_DETAIL bd JOIN dbo.TRANSACTION_CODE tc ON bd.TRANSACTION_CODE = tc.UID "
        sqlComm = sqlComm & " WHERE bd.Billing   = @Billing AND tc.CODE_TYPE IN ('C','H','V','T') ORDER BY bd.Item_Order"
        ' Switches the layout to the reports tab and collapses the check details group before
        ' posting starts.
        TabbedControlGroupAutoPost.SelectedTabPage = lcgTabReports
        lcgCheckDetails.Expanded = False


        '1. Look through all the items in the grid table 'tblPaymentDetails' that were selected (SELECTED = 1)
        ' for type C that has no associated UID with it, adjust an item order that was added on to the end of the charge
        ' or will end up on the end of everything.

        For i = 0 To tblPaymentDetails.Rows.Count - 1
            ' Only selected B rows trigger matching. The B row stands for the whole claim, and the
            ' rows after it, up to the next B or T, are its lines.
            If CType(tblPaymentDetails.Rows(i)("SELECTED"), Integer) = 1 Then
                Select Case Convert.ToString(tblPaymentDetails.Rows(i)("ROW_TYPE"))
                    Case "B"
                        ' Runs the SELECT above for this B row's BILLING. Nothing is written by
                        ' this command despite its name.
                        Using UpdateCommand As New SqlClient.SqlCommand(sqlComm, cnLocal)
                            With UpdateCommand
                                .Parameters.AddWithValue("@BILLING", tblPaymentDetails.Rows(i)("BILLING"))
                                Try
                                    ' Execute the query and obtain results
                                    Using reader As SqlClient.SqlDataReader = .ExecuteReader()

                                        While reader.Read()
                                            ' For each database line, scans the grid rows below
                                            ' the B row and stops at the next B or T. The first C
                                            ' row whose TRANSACTION_CODE equals the line's CPT or
                                            ' its QCODE, with the same DOS and a CHARGE equal to
                                            ' EXTENDED, takes the line's UID and an ITEM_ORDER a
                                            ' hundred times larger: 3 becomes 300. The scan
                                            ' restarts below the B row for every database line.
                                            For x As Integer = i + 1 To tblPaymentDetails.Rows.Count - 1
                                                Select Case tblPaymentDetails.Rows(x)("ROW_TYPE")
                                                    Case "B", "T"
                                                        Exit For
                                                    Case "C"
                                                        ' CPT is tried before QCODE. Both branches write the
                                                        ' same values, so the only difference is which code
                                                        ' the grid row carries.
                                                        If tblPaymentDetails.Rows(x)("TRANSACTION_CODE") = reader("CPT") And tblPaymentDetails.Rows(x)("DOS") = reader("DOS_From") And tblPaymentDetails.Rows(x)("CHARGE") = reader("EXTENDED") Then
                                                            tblPaymentDetails.Rows(x)("UID") = reader("UID")
                                                            tblPaymentDetails.Rows(x)("ITEM_ORDER") = reader("ITEM_ORDER") * 100
                                                            Exit For
                                                        ElseIf tblPaymentDetails.Rows(x)("TRANSACTION_CODE") = reader("QCODE") And tblPaymentDetails.Rows(x)("DOS") = reader("DOS_From") And tblPaymentDetails.Rows(x)("CHARGE") = reader("EXTENDED") Then
                                                            tblPaymentDetails.Rows(x)("UID") = reader("UID")
                                                            tblPaymentDetails.Rows(x)("ITEM_ORDER") = reader("ITEM_ORDER") * 100
                                                            Exit For
                                                        End If

                                                End Select
                                            Next
                                        End While
                                    End Using

                                Catch ex As Exception
                                    ' A failed read only shows a message. The ITEM_ORDER scale-up
                                    ' below still runs for this billing.
                                    MsgBox(ex.Message)
                                End Try
                            End With
                        End Using

                        ' Scales every stored line of this billing by 100, so orders 1, 2, 3
                        ' become 100, 200, 300, leaving 99 free values after each existing line.
                        ' No transaction is attached, so this change stands whatever happens to
                        ' the claim later.
                        Using cmdItemOrder As New SqlClient.SqlCommand("UPDATE BILLING_DETAIL SET ITEM_ORDER = ITEM_ORDER * 100 WHERE BILLING = @BILLING", cnLocal)
                            With cmdItemOrder
                                .Parameters.AddWithValue("@BILLING", tblPaymentDetails.Rows(i)("BILLING"))
                                Try
                                    .ExecuteNonQuery()
                                Catch ex As Exception
                                    MsgBox(ex.Message)
                                End Try
                            End With
                        End Using

                End Select
            End If
        Next

        Dim rowType As String

        '2. Read through all the selected and pre-sorted items in 'tblPaymentDetails' and mulitply all of the 'C' items
        '   by 100 to make new space in between.
        For Each nRow In tblPaymentDetails.Rows
            ' Walks every grid row, selected or not. A C row with a numeric ITEM_ORDER sets the
            ' base to that order times 100, and each following non-B, non-T row takes base + 1, +
            ' 2 and so on: a C row reading 3 gives the next two payment rows 301 and 302. B and T
            ' rows neither reset nor advance the counter, so rows before a claim's first charge
            ' continue from the previous claim's numbers.
            rowType = Convert.ToString(nRow.Item("ROW_TYPE"))
            Select Case rowType
                Case "B", "T"
                    Continue For
                Case "C"
                    If IsNumeric(nRow.Item("ITEM_ORDER")) = True Then
                        intNewLineItem = (CInt(nRow.Item("ITEM_ORDER")) * 100)
                    End If
                Case Else
                    intNewLineItem = intNewLineItem + 1
                    nRow.Item("ITEM_ORDER") = intNewLineItem
            End Select
        Next

        ' Replaced with an empty table whose columns come from the query below. Only its column
        ' names and data types are used, to shape each INSERT.
        tblDetails = New DataTable

        ' Selecting UID = -1 loads the column set of BILLING_DETAIL. Any rows it returned would be
        ' ignored, since only Columns is read.
        Using sqlCom As New SqlClient.SqlCommand("Select TOP 1 * from [Billing_Detail] WHERE UID = -1", cnLocal)

            Try
                Using RunQuery = sqlCom.ExecuteReader
                    tblDetails.Load(RunQuery)
                End Using
            Catch ex As Exception

                ' Without the schema no INSERT can be built, so posting stops here. The item order
                ' scale-up above has already been written by this point.
                MsgBox(ex.ToString, vbExclamation, "Error on line " & Err.Erl)
                Exit Sub
            End Try
        End Using

        'New Concept in 2020 hopefully will be better. Four different types of rowType line items.
        '2.  This data table holds all the BILLING_DETAIL items added to the billing from the ERA itself
        '    'C' Charges, 'CB' Charges Backs, 'P' Patient Payments, 'CB' Patient CBs 'I' Insurance Payments,
        '    'IB' Insurance Charge Backs, 'A' Adjustments, and 'AB' rolled up adjustment backs now (all but charges)
        '    will be X on the end of the QCODE.
        Using SqlCommandString As New SqlClient.SqlCommand

            'This foor loop will bascially go through the select BILLING_DETAIL items from the GRID!!! and will write the sqlInsert string
            'To be used at the end of this ordeal.

            '5.  Since this is not posted yet, We are going to cycle through and update the NOTES and item_order, only.

            For Each nRow In tblPaymentDetails.Rows
                ' Each row gets a RESULT before posting. No billing number gives No Bill Found and
                ' an unselected row gives Unchecked. A selected row with a numeric BILLING starts
                ' as Posting and later becomes Posted or Error, while one with a non-numeric
                ' BILLING keeps its old RESULT and adds nothing to the batch.
                If Convert.ToString(nRow("Billing")) = "" Then
                    nRow("RESULT") = "No Bill Found"
                ElseIf CType(nRow.Item("SELECTED"), Integer) <> 1 Then
                    nRow("RESULT") = "Unchecked"
                ElseIf CType(nRow("SELECTED"), Integer) = 1 And Convert.ToString(nRow("Billing")) <> "" Then

                    If IsNumeric(nRow("BILLING")) Then

                        nRow("RESULT") = "Posting"

                        Select Case Convert.ToString(nRow.Item("ROW_TYPE"))

                            Case "B"
                                ' Start of a claim: clears the parameter counter, the four
                                ' adjustment flags and the pending history list. strParamExt and
                                ' the command's parameters are left alone here, since the T row
                                ' clears them.
                                clpIndex = 0
                                bWritePatientInsuranceAdj = False
                                bWritePatientOnlyAdj = False
                                bWriteInsuranceOnlyAdj = False
                                bWriteTertiaryOnlyAdj = False
                                lstAdjustments.Clear()
                                ' A B row with a non-numeric ERA_UID leaves CurrentEraUID and
                                ' currentlyMarkedSecondary as the previous claim set them.
                                If IsNumeric(nRow.Item("ERA_UID")) = True Then
                                    CurrentEraUID = CInt(nRow.Item("ERA_UID"))
                                    ' The first B row of each ERA fills its summary's payer, check
                                    ' and amount fields from tblERAs. An existing dictPostSummary
                                    ' entry is reused, so its counters are kept, and if tblERAs
                                    ' has no matching UID those fields stay as they were. A
                                    ' CHECK_DATE that is not a date gives the default Date value,
                                    ' and a non-numeric AMOUNT gives 0.
                                    If eraUIDs.Contains(CurrentEraUID) = False Then
                                        eraUIDs.Add(CurrentEraUID)
                                        Dim summary = If(dictPostSummary.ContainsKey(CurrentEraUID), dictPostSummary(CurrentEraUID), New ERAPostSummary())

                                        Dim foundRows = tblERAs.Select("UID = " & CurrentEraUID)
                                        If foundRows.Length > 0 Then
                                            summary.PayerName = Convert.ToString(foundRows(0)("PAYER"))
                                            summary.CheckNumber = Convert.ToString(foundRows(0)("CHECK_NUMBER"))
                                            summary.CheckDate = If(IsDate(foundRows(0)("CHECK_DATE")), CDate(foundRows(0)("CHECK_DATE")), Nothing)
                                            summary.PayType = Convert.ToString(foundRows(0)("PAY_TYPE"))
                                            summary.CheckAmount = If(IsNumeric(foundRows(0)("AMOUNT")), CDec(foundRows(0)("AMOUNT")), 0D)
                                        End If

                                        dictPostSummary(CurrentEraUID) = summary ' Write it back regardless of which path

                                    End If

                                    ' Read on every B row with a numeric ERA_UID, not just the
                                    ' first per ERA, so the summary's MarkSecondary applies to
                                    ' every claim of that ERA.
                                    currentlyMarkedSecondary = If(dictPostSummary.ContainsKey(CurrentEraUID), dictPostSummary(CurrentEraUID).MarkSecondary, False)

                                End If

                            Case "C"
                                ' Charges already exist in BILLING_DETAIL, so only their NOTE is
                                ' written back. A C row without a numeric UID, meaning one not
                                ' matched in the first pass, still uses up an index but adds no
                                ' statement.
                                clpIndex = clpIndex + 1

                                If IsNumeric(nRow.Item("UID")) = True Then

                                    ' Each statement ends with a semicolon and CR LF, so the whole
                                    ' claim runs as one multi-statement batch on the shared
                                    ' command.
                                    strParamExt = strParamExt & "UPDATE BILLING_DETAIL SET NOTE=@Note" & clpIndex & " WHERE UID=@UID" & clpIndex & ";" & Chr(13) & Chr(10)
                                    SqlCommandString.Parameters.AddWithValue("@NOTE" & clpIndex, nRow.Item("NOTE"))
                                    SqlCommandString.Parameters.AddWithValue("@UID" & clpIndex, nRow.Item("UID"))

                                End If

                            Case "N"

                                ' Note rows only feed the ERA summary: NoteCount goes up by one
                                ' and NoteCharacters by the note's length, so a 40-character note
                                ' adds 40 and an empty note adds 0. Nothing is written to the
                                ' database for an N row.
                                CurrentEraUID = CInt(nRow.Item("ERA_UID"))

                                ' Offload note tracking to the dictionary
                                Dim summary As ERAPostSummary
                                If dictPostSummary.ContainsKey(CurrentEraUID) Then
                                    summary = dictPostSummary(CurrentEraUID)
                                    summary.NoteCount += 1
                                    summary.NoteCharacters += Len(Convert.ToString(nRow.Item("NOTE")))
                                End If

                            ' Payment, charge back and adjustment rows each become a new
                            ' BILLING_DETAIL row inserted by this claim's batch.
                            Case "P", "CB", "A", "AB"
                                ' 10.  Location for adjustment slot code for X type adjustments
                                CurrentEraUID = CInt(nRow.Item("ERA_UID"))

                                ' Update dictionary summary
                                Dim summary As ERAPostSummary
                                If dictPostSummary.ContainsKey(CurrentEraUID) Then
                                    summary = dictPostSummary(CurrentEraUID)

                                    ' P and CB count as payments, and A and AB as adjustments.
                                    ' Counts change only when the ERA already has a
                                    ' dictPostSummary entry. AMOUNT is added as it stands, so a
                                    ' negative AMOUNT lowers the total.
                                    Select Case Convert.ToString(nRow.Item("ROW_TYPE"))
                                        Case "P", "CB"
                                            summary.PaymentCount += 1
                                            summary.PaymentAmount += CDec(nRow.Item("AMOUNT"))
                                        Case "A", "AB"
                                            summary.AdjustmentCount += 1
                                            summary.AdjustmentAmount += CDec(nRow.Item("AMOUNT"))
                                    End Select
                                End If
                                clpIndex = clpIndex + 1
                                ' Each flag compares the row's TRANSACTION_CODE with a combo's
                                ' item list. A code found in several lists sets several flags, and
                                ' a flag stays on until the next B row.
                                If cboPPIP.Properties.Items.Contains(Convert.ToString(nRow.Item("TRANSACTION_CODE"))) Or cboPSIP.Properties.Items.Contains(Convert.ToString(nRow.Item("TRANSACTION_CODE"))) Or cboPTIP.Properties.Items.Contains(Convert.ToString(nRow.Item("TRANSACTION_CODE"))) Then bWritePatientInsuranceAdj = True
                                If cboPPIP.Properties.Items.Contains(Convert.ToString(nRow.Item("TRANSACTION_CODE"))) Or cboPIP.Properties.Items.Contains(Convert.ToString(nRow.Item("TRANSACTION_CODE"))) Then bWritePatientOnlyAdj = True
                                If cboPSIP.Properties.Items.Contains(Convert.ToString(nRow.Item("TRANSACTION_CODE"))) Or cboSIP.Properties.Items.Contains(Convert.ToString(nRow.Item("TRANSACTION_CODE"))) Then bWriteInsuranceOnlyAdj = True
                                If cboPTIP.Properties.Items.Contains(Convert.ToString(nRow.Item("TRANSACTION_CODE"))) Or cboTIP.Properties.Items.Contains(Convert.ToString(nRow.Item("TRANSACTION_CODE"))) Then bWriteTertiaryOnlyAdj = True


                                'make sure we have column needed in the table tblChargesPosting
                                For intColumn = 0 To tblDetails.Columns.Count - 1
                                    Select Case tblDetails.Columns(intColumn).ColumnName.ToUpper
                                        Case "PTID"
                                            strColumns = strColumns & ", [PTID]"
                                            strParameters = strParameters & ", @PTID" & clpIndex
                                            ' PTID, CHART, BILLING and ERA_UID are copied from the
                                            ' grid row as they stand.
                                            SqlCommandString.Parameters.AddWithValue("@PTID" & clpIndex, nRow.Item("PTID"))
                                        Case "CHART"
                                            strColumns = strColumns & ", [CHART]"
                                            strParameters = strParameters & ", @CHART" & clpIndex
                                            SqlCommandString.Parameters.AddWithValue("@CHART" & clpIndex, nRow.Item("CHART"))
                                        Case "BILLING"
                                            strColumns = strColumns & ", [BILLING]"
                                            strParameters = strParameters & ", @BILLING" & clpIndex
                                            SqlCommandString.Parameters.AddWithValue("@BILLING" & clpIndex, nRow.Item("BILLING"))
                                        Case "BILLING_CREATED_DATE"
                                            strColumns = strColumns & ", [BILLING_CREATED_DATE]"
                                            ' BILLING_CREATED_DATE comes from a subquery inside
                                            ' the INSERT, so it takes the header's CREATED value
                                            ' at the moment the batch runs.
                                            strParameters = strParameters & ", (SELECT CREATED FROM [BILLING_HEADER] WHERE BILLING=" & nRow.Item("BILLING") & ")"
                                        Case "DOS_FROM"
                                            strColumns = strColumns & ", [DOS_FROM]"
                                            strParameters = strParameters & ", @DOS_FROM" & clpIndex
                                            ' Both DOS_FROM and DOS_TO take the grid's single DOS
                                            ' value.
                                            SqlCommandString.Parameters.AddWithValue("@DOS_FROM" & clpIndex, nRow.Item("DOS"))
                                        Case "DOS_TO"
                                            strColumns = strColumns & ", [DOS_TO]"
                                            strParameters = strParameters & ", @DOS_TO" & clpIndex
                                            SqlCommandString.Parameters.AddWithValue("@DOS_TO" & clpIndex, nRow.Item("DOS"))
                                        Case "PROVIDER"
                                            strColumns = strColumns & ", [PROVIDER]"
                                            strParameters = strParameters & ", @PROVIDER" & clpIndex
                                            ' PROVIDER is always -1 and UNITS always 1 for rows
                                            ' inserted here.
                                            SqlCommandString.Parameters.AddWithValue("@PROVIDER" & clpIndex, -1)
                                        Case "TRANSACTION_CODE"
                                            strColumns = strColumns & ", [TRANSACTION_CODE]"
                                            ' TRANSACTION_CODE is looked up inside the INSERT from
                                            ' the QCODE text on the grid row. If no
                                            ' TRANSACTION_CODE row has that QCODE, the subquery
                                            ' gives NULL. If more than one does, SQL Server raises
                                            ' an error and the claim's batch fails.
                                            strParameters = strParameters & ", (SELECT UID FROM [TRANSACTION_CODE] WHERE QCODE = @TRANSACTION_CODE" & clpIndex & ")"
                                            SqlCommandString.Parameters.AddWithValue("@TRANSACTION_CODE" & clpIndex, Convert.ToString(nRow.Item("TRANSACTION_CODE")))
                                        Case "AMOUNT"
                                            strColumns = strColumns & ", [AMOUNT]"
                                            strParameters = strParameters & ", @AMOUNT" & clpIndex
                                            SqlCommandString.Parameters.AddWithValue("@AMOUNT" & clpIndex, nRow.Item("AMOUNT"))
                                        Case "UNITS"
                                            strColumns = strColumns & ", [UNITS]"
                                            strParameters = strParameters & ", @UNITS" & clpIndex
                                            SqlCommandString.Parameters.AddWithValue("@UNITS" & clpIndex, 1)
                                        Case "EXTENDED"
                                            strColumns = strColumns & ", [EXTENDED]"
                                            strParameters = strParameters & ", @EXTENDED" & clpIndex
                                            ' EXTENDED carries the sign. P and A rows store AMOUNT
                                            ' negated, so a 25.00 payment becomes -25.00, while CB
                                            ' rows keep AMOUNT as given.
                                            Select Case nRow.Item("ROW_TYPE")
                                                Case "P", "A"
                                                    SqlCommandString.Parameters.AddWithValue("@EXTENDED" & clpIndex, (nRow.Item("AMOUNT") * -1))
                                                Case "N", "CB"
                                                    SqlCommandString.Parameters.AddWithValue("@EXTENDED" & clpIndex, nRow.Item("AMOUNT"))
                                            End Select

                                        Case "PATIENT_PAYMENTS"
                                            strColumns = strColumns & ", [PATIENT_PAYMENTS]"
                                            strParameters = strParameters & ", 0"
                                        ' Only A rows fill ADJUSTMENTS and only P rows fill
                                        ' INSURANCE_PAYMENTS, using the unsigned AMOUNT. CB and AB
                                        ' rows put 0 in both, and PATIENT_PAYMENTS and BALANCE are
                                        ' always 0.
                                        Case "ADJUSTMENTS"
                                            strColumns = strColumns & ", [ADJUSTMENTS]"
                                            strParameters = strParameters & ", @ADJUSTMENTS" & clpIndex
                                            If nRow.Item("ROW_TYPE").ToString = "A" Then
                                                SqlCommandString.Parameters.AddWithValue("@ADJUSTMENTS" & clpIndex, nRow.Item("AMOUNT"))
                                            Else
                                                SqlCommandString.Parameters.AddWithValue("@ADJUSTMENTS" & clpIndex, 0)
                                            End If
                                        Case "INSURANCE_PAYMENTS"
                                            strColumns = strColumns & ", [INSURANCE_PAYMENTS]"
                                            strParameters = strParameters & ", @INSURANCE_PAYMENTS" & clpIndex
                                            If nRow.Item("ROW_TYPE").ToString = "P" Then
                                                SqlCommandString.Parameters.AddWithValue("@INSURANCE_PAYMENTS" & clpIndex, nRow.Item("AMOUNT"))
                                            Else
                                                SqlCommandString.Parameters.AddWithValue("@INSURANCE_PAYMENTS" & clpIndex, 0)
                                            End If
                                        Case "BALANCE"
                                            strColumns = strColumns & ", [BALANCE]"
                                            strParameters = strParameters & ", 0"
                                        Case "CLOSED_ON"
                                            strColumns = strColumns & ", [CLOSED_ON]"
                                            strParameters = strParameters & ", @CLOSED_ON" & clpIndex
                                            SqlCommandString.Parameters.AddWithValue("@CLOSED_ON" & clpIndex, DBNull.Value)
                                        Case "NOTE"
                                            strColumns = strColumns & ", [NOTE]"
                                            strParameters = strParameters & ", @NOTE" & clpIndex
                                            SqlCommandString.Parameters.AddWithValue("@NOTE" & clpIndex, Convert.ToString(nRow.Item("NOTE")))
                                        Case "PRINT_NOTE_STATEMENT"
                                            strColumns = strColumns & ", [PRINT_NOTE_STATEMENT]"
                                            strParameters = strParameters & ", @PRINT_NOTE" & clpIndex
                                            ' PRINT_NOTE_STATEMENT is True whenever the grid's
                                            ' PRINT_NOTE holds any numeric value, including 0, and
                                            ' False otherwise.
                                            If IsNumeric(nRow.Item("PRINT_NOTE")) = True Then
                                                SqlCommandString.Parameters.AddWithValue("@PRINT_NOTE" & clpIndex, True)
                                            Else
                                                SqlCommandString.Parameters.AddWithValue("@PRINT_NOTE" & clpIndex, False)
                                            End If
                                        Case "PRINT_NOTE_CLAIM"
                                            strColumns = strColumns & ", [PRINT_NOTE_CLAIM]"
                                            strParameters = strParameters & ", @PRINT_NOTE_CLAIM" & clpIndex
                                            SqlCommandString.Parameters.AddWithValue("@PRINT_NOTE_CLAIM" & clpIndex, False)
                                        Case "INCLUDE_ON_CMS"
                                            strColumns = strColumns & ", [INCLUDE_ON_CMS]"
                                            strParameters = strParameters & ", @INCLUDE_ON_CMS" & clpIndex
                                            SqlCommandString.Parameters.AddWithValue("@INCLUDE_ON_CMS" & clpIndex, False)
                                        Case "INCLUDE_ON_UB04"
                                            strColumns = strColumns & ", [INCLUDE_ON_UB04]"
                                            strParameters = strParameters & ", @INCLUDE_ON_UB04" & clpIndex
                                            SqlCommandString.Parameters.AddWithValue("@INCLUDE_ON_UB04" & clpIndex, False)
                                        Case "CHARGE_PATIENT_ONLY"
                                            strColumns = strColumns & ", [CHARGE_PATIENT_ONLY]"
                                            strParameters = strParameters & ", @CHARGE_PATIENT_ONLY" & clpIndex
                                            SqlCommandString.Parameters.AddWithValue("@CHARGE_PATIENT_ONLY" & clpIndex, False)
                                        Case "ITEM_ORDER"
                                            strColumns = strColumns & ", [ITEM_ORDER]"
                                            strParameters = strParameters & ", @ITEM_ORDER" & clpIndex
                                            SqlCommandString.Parameters.AddWithValue("@ITEM_ORDER" & clpIndex, nRow.Item("ITEM_ORDER"))
                                        Case "ENTERED_BY"
                                            strColumns = strColumns & ", [ENTERED_BY]"
                                            strParameters = strParameters & ", @ENTERED_BY" & clpIndex
                                            ' An empty user code falls back to the text SYSTEM.
                                            If cboUserCode.Text <> "" Then
                                                SqlCommandString.Parameters.AddWithValue("@ENTERED_BY" & clpIndex, cboUserCode.Text)
                                            Else
                                                SqlCommandString.Parameters.AddWithValue("@ENTERED_BY" & clpIndex, "SYSTEM")
                                            End If
                                        Case "ENTERED_ON"
                                            strColumns = strColumns & ", [ENTERED_ON]"
                                            strParameters = strParameters & ", @ENTERED_ON" & clpIndex
                                            ' ENTERED_ON is a string made of dtpEntry's value, a
                                            ' space and the current short time. SQL Server
                                            ' converts it on insert, so its form depends on how
                                            ' EditValue turns into text.
                                            SqlCommandString.Parameters.AddWithValue("@ENTERED_ON" & clpIndex, dtpEntry.EditValue & " " & Now.ToShortTimeString)

                                        Case "PAY_TYPE"
                                            strColumns = strColumns & ", [PAY_TYPE]"
                                            strParameters = strParameters & ", @PAY_TYPE" & clpIndex
                                            SqlCommandString.Parameters.AddWithValue("@PAY_TYPE" & clpIndex, Convert.ToString(nRow.Item("PAY_TYPE")))
                                        Case "TAXABLE"
                                            strColumns = strColumns & ", [TAXABLE]"
                                            strParameters = strParameters & ", @TAXABLE" & clpIndex
                                            SqlCommandString.Parameters.AddWithValue("@TAXABLE" & clpIndex, False)
                                        Case "REASON_CODE"
                                            strColumns = strColumns & ", [REASON_CODE]"
                                            strParameters = strParameters & ", @REASON_CODE" & clpIndex
                                            ' REASON_CODE is taken from the grid's REASON column.
                                            SqlCommandString.Parameters.AddWithValue("@REASON_CODE" & clpIndex, Convert.ToString(nRow.Item("REASON")))

                                        Case "ERA_UID"
                                            strColumns = strColumns & ", [ERA_UID]"
                                            strParameters = strParameters & ", @ERA_UID" & clpIndex
                                            SqlCommandString.Parameters.AddWithValue("@ERA_UID" & clpIndex, nRow.Item("ERA_UID"))

                                        Case "UID"

                                        Case Else
                                            ' Columns are matched on the .NET type name of the
                                            ' schema column, so an nvarchar column arrives as
                                            ' System.String and gets ''. Types not listed here,
                                            ' such as dates, are left out of the INSERT, and the
                                            ' database's own handling of missing columns applies.
                                            Select Case tblDetails.Columns(intColumn).DataType.ToString
                                                Case "System.String"
                                                    strColumns = strColumns & ", [" & tblDetails.Columns(intColumn).ColumnName & "]"
                                                    strParameters = strParameters & ", ''"
                                                Case "System.Decimal", "System.Byte", "System.Int32", "System.Single"
                                                    strColumns = strColumns & ", [" & tblDetails.Columns(intColumn).ColumnName & "]"
                                                    strParameters = strParameters & ", 0"
                                                Case "System.Boolean"
                                                    strColumns = strColumns & ", [" & tblDetails.Columns(intColumn).ColumnName & "]"
                                                    strParameters = strParameters & ", False"
                                            End Select
                                    End Select

                                Next

                                ' NOTE: By this time this should be a complete set. Lets add this record to the new table.
                                strParamExt = strParamExt & "INSERT INTO [BILLING_DETAIL] (" & strColumns.Substring(2) & ") VALUES (" & strParameters.Substring(2) & ");" & Chr(13) & Chr(10)

                                ' Cleared so the next row builds its own lists. The parameters
                                ' stay on the command until the T row.
                                strColumns = ""
                                strParameters = ""

                                ' 3. We are making a line item change to IB, so we need to write in the sqlComm to be used at the end
                                '   Withe this case we are switching to the billing_header.
                            Case "T"

                                ' This SHOULD only be CLP 22 or 23 on nothing

                                'Did this payment have a PRIMARY RARC
                                ' <EI>    <LQ1C:MA18>   1
                                '       <LQ1C:1>  5

                                '25 
                                'Did this payment have a SECONDARY RARC
                                ' <EI>    <LQ1C:MA18>   20
                                '       <LQ1C:4>  5
                                ' ELSE

                                ' 25 
                                'Did this payment have a PRIMARY RARC
                                '       <LQ1C:1>  5

                                'TYPE TERTIARY

                                'This payment was not yet forwarded to that insurance. -- The insurance's money was lost

                                ' NOTE IF THIS WAS A 1,2,3 denial from INSURANCE.. THEY ARE WITHIN THEIR RIGHT TO MOVE 
                                ' THE PATIENT TO QMB Insurance late and we would lose the money. This is not covered, they just deny it.

                                'TYPE TERTIARY
                                '  <EI>    <LQ1C:MA18>   1
                                '       <LQ1C:1>  5

                                'TYPE SECONDARY
                                '  <EI>    <LQ1C:MA18>   2
                                '       <LQ1C:3>  5

                                'TYPE PRIMARY
                                '       <LQ1C:1>  5

                                If CType(nRow.Item("SELECTED"), Integer) = 1 And Convert.ToString(nRow("Billing")) <> "" AndAlso IsNumeric(nRow.Item("BILLING")) Then
                                    ' Set Rejected Bill if RC9
                                    If lstPrimary.Contains(Convert.ToString(nRow("CLP02"))) And Convert.ToString(nRow("PAYER_PRIORITY")) = "P" Then
                                        ' The trailer row of a claim is where its batch runs. The
                                        ' header level is picked by CLP02 and PAYER_PRIORITY
                                        ' together: CLP02 20 with priority S gives SECONDARY_,
                                        ' while CLP02 1 with priority S matches no branch and
                                        ' keeps the earlier prefix. Codes in lstOverPayment follow
                                        ' PAYER_PRIORITY alone.
                                        tPrefix = "PRIMARY_"
                                    ElseIf lstSecondary.Contains(Convert.ToString(nRow("CLP02"))) And Convert.ToString(nRow("PAYER_PRIORITY")) = "S" Then
                                        tPrefix = "SECONDARY_"
                                    ElseIf lstTertiary.Contains(Convert.ToString(nRow("CLP02"))) And Convert.ToString(nRow("PAYER_PRIORITY")) = "T" Then
                                        tPrefix = "TERTIARY_"
                                    ElseIf lstOverPayment.Contains(Convert.ToString(nRow("CLP02"))) And Convert.ToString(nRow("PAYER_PRIORITY")) = "P" Then
                                        tPrefix = "PRIMARY_"
                                    ElseIf lstOverPayment.Contains(Convert.ToString(nRow("CLP02"))) And Convert.ToString(nRow("PAYER_PRIORITY")) = "S" Then
                                        tPrefix = "SECONDARY_"
                                    ElseIf lstOverPayment.Contains(Convert.ToString(nRow("CLP02"))) And Convert.ToString(nRow("PAYER_PRIORITY")) = "T" Then
                                        tPrefix = "TERTIARY_"
                                    End If

                                    ' Appends the header update for the chosen level's STATUS and
                                    ' CCN columns, plus CATEGORY1 and CATEGORY2. These parameter
                                    ' names carry no index because each claim's batch gets exactly
                                    ' one such update before the parameters are cleared.
                                    strParamExt = strParamExt & "UPDATE BILLING_HEADER SET [" & tPrefix & "STATUS] = @STATUS" & ", [" & tPrefix & "CCN] = @CCN" &
                                            ", CATEGORY1=@CAT1, CATEGORY2=@CAT2 WHERE BILLING=" & Convert.ToString(nRow.Item("Billing")) & ";" & Chr(13) & Chr(10)
                                    SqlCommandString.Parameters.AddWithValue("@CCN", Convert.ToString(nRow.Item("CLAIM_CONTROL_NUMBER")))
                                    SqlCommandString.Parameters.AddWithValue("@CAT1", Convert.ToString(nRow.Item("CATEGORY1")))
                                    SqlCommandString.Parameters.AddWithValue("@CAT2", Convert.ToString(nRow.Item("CATEGORY2")))

                                    ' A NOTE that matches one of cboNewStatus's items becomes the
                                    ' new status. Any other note, including an empty one, sets
                                    ' Paid.
                                    If cboNewStatus.Items.Contains(Convert.ToString(nRow.Item("NOTE"))) Then
                                        SqlCommandString.Parameters.AddWithValue("@STATUS", Convert.ToString(nRow.Item("NOTE")))
                                    Else
                                        SqlCommandString.Parameters.AddWithValue("@STATUS", "Paid")
                                    End If

                                    ' Add paymment history if posted to Prim/Sec/Tert
                                    ' if a rejection or denial add appropriate notes on the level it was returned to
                                    If bWritePatientInsuranceAdj = True Then
                                        lstAdjustments.Add((1, "PMT_PRIMARY", "ERA Autoposted from " & nRow("PAYER_NAME")))
                                    Else
                                        Select Case Convert.ToString(nRow("CLP02"))
                                            ' Code 1 marks the secondary Ready only where
                                            ' SEC_AUTO_BILL is 1 and SEC_INS is above -1. Claims
                                            ' without those settings get no status change, though
                                            ' both history entries are still written.
                                            Case "1"
                                                'PRIMARY
                                                ' NOTE:: This should Change to 'READY' when onto submit claims Screen
                                                strParamExt = strParamExt & "UPDATE BILLING_HEADER SET [SECONDARY_STATUS] = 'Ready'" &
                                            " WHERE [SEC_AUTO_BILL] = 1 and [SEC_INS] > -1 and BILLING =" & Convert.ToString(nRow.Item("Billing")) & ";" & Chr(13) & Chr(10)
                                                lstAdjustments.Add((1, "PMT_PRIMARY", "ERA Autoposted from " & nRow("PAYER_NAME")))
                                                lstAdjustments.Add((1, "CLM_MARKED_READY", "Secondary Ready By Autopost"))

                                            Case "19"
                                                'PRIMARY
                                                lstAdjustments.Add((1, "PMT_PRIMARY", "ERA Autoposted from " & nRow("PAYER_NAME")))
                                                ' For 19 the next level depends on the ERA's
                                                ' MarkSecondary. When it is set, the secondary
                                                ' becomes Sent for any claim with SEC_INS above -1;
                                                ' otherwise it becomes Ready only under
                                                ' SEC_AUTO_BILL. Code 20 below does the same one
                                                ' level down, on TERTIARY_STATUS.
                                                If currentlyMarkedSecondary = True Then
                                                    strParamExt = strParamExt & "UPDATE BILLING_HEADER SET [SECONDARY_STATUS] = 'Sent'" &
                                              " WHERE [SEC_INS] > -1 AND BILLING =" & Convert.ToString(nRow.Item("Billing")) & ";" & Chr(13) & Chr(10)
                                                    lstAdjustments.Add((1, "CLM_MARKED_SENT", "Claim Forwarded To: " & Convert.ToString(nRow("CLAIM_XOVER"))))
                                                Else
                                                    strParamExt = strParamExt & "UPDATE BILLING_HEADER SET [SECONDARY_STATUS] = 'Ready'" &
                                                " WHERE [SEC_AUTO_BILL] = 1 and [SEC_INS] > -1 and BILLING =" & Convert.ToString(nRow.Item("Billing")) & ";" & Chr(13) & Chr(10)
                                                    lstAdjustments.Add((1, "CLM_MARKED_READY", "Claim Forwarded To: " & Convert.ToString(nRow("CLAIM_XOVER"))))

                                                End If

                                            ' Code 2 mirrors code 1 one level down, using
                                            ' TERTIARY_STATUS with TER_AUTO_BILL and TER_INS, and
                                            ' logs both entries at level 2.
                                            Case "2"
                                                'SECONDARY
                                                strParamExt = strParamExt & "UPDATE BILLING_HEADER SET [TERTIARY_STATUS] = 'Ready'" &
                                            " WHERE [TER_AUTO_BILL] = 1 and [TER_INS] > -1 and BILLING =" & Convert.ToString(nRow.Item("Billing")) & ";" & Chr(13) & Chr(10)
                                                lstAdjustments.Add((2, "PMT_SECONDARY", "ERA Autoposted from " & nRow("PAYER_NAME")))
                                                lstAdjustments.Add((2, "CLM_MARKED_READY", "Claim Forwarded To: " & Convert.ToString(nRow("CLAIM_XOVER"))))

                                            Case "20"
                                                lstAdjustments.Add((2, "PMT_SECONDARY", "ERA Autoposted from " & nRow("PAYER_NAME")))
                                                If currentlyMarkedSecondary = True Then
                                                    strParamExt = strParamExt & "UPDATE BILLING_HEADER SET [TERTIARY_STATUS] = 'Sent'" &
                                             " WHERE [TER_INS] > -1 AND BILLING =" & Convert.ToString(nRow.Item("Billing")) & ";" & Chr(13) & Chr(10)
                                                    lstAdjustments.Add((2, "CLM_MARKED_SENT", "Claim Forwarded To: " & Convert.ToString(nRow("CLAIM_XOVER"))))
                                                Else
                                                    strParamExt = strParamExt & "UPDATE BILLING_HEADER SET [TERTIARY_STATUS] = 'Ready'" &
                                            " WHERE [TER_AUTO_BILL] = 1 and [TER_INS] > -1 and BILLING =" & Convert.ToString(nRow.Item("Billing")) & ";" & Chr(13) & Chr(10)
                                                    lstAdjustments.Add((2, "CLM_MARKED_READY", "Claim Forwarded To: " & Convert.ToString(nRow("CLAIM_XOVER"))))
                                                End If

                                            ' Codes 3 and 21 only log a tertiary payment, since
                                            ' there is no further level to mark.
                                            Case "3", "21"

                                                lstAdjustments.Add((3, "PMT_TERTIARY", "ERA Autoposted from " & nRow("PAYER_NAME")))
                                            ' Codes 4, 22, 23 and 25 change no follow-on status.
                                            ' They log a level 3, 2 or 1 entry chosen by
                                            ' PAYER_PRIORITY, where any value other than T or S
                                            ' counts as primary. Only the description text differs
                                            ' per code.
                                            Case "4"
                                                Select Case Convert.ToString(nRow("PAYER_PRIORITY"))
                                                    Case "T"
                                                        lstAdjustments.Add((3, "PMT_TERTIARY", "ERA Denial from " & nRow("PAYER_NAME")))
                                                    Case "S"
                                                        lstAdjustments.Add((2, "PMT_SECONDARY", "ERA Denial from " & nRow("PAYER_NAME")))
                                                    Case Else
                                                        lstAdjustments.Add((1, "PMT_PRIMARY", "ERA Denial from " & nRow("PAYER_NAME")))
                                                End Select

                                            Case "22"
                                                Select Case Convert.ToString(nRow("PAYER_PRIORITY"))
                                                    Case "T"
                                                        lstAdjustments.Add((3, "PMT_TERTIARY", "Charge Back from " & nRow("PAYER_NAME")))
                                                    Case "S"
                                                        lstAdjustments.Add((2, "PMT_SECONDARY", "Charge Back from " & nRow("PAYER_NAME")))
                                                    Case Else
                                                        lstAdjustments.Add((1, "PMT_PRIMARY", "Charge Back from " & nRow("PAYER_NAME")))
                                                End Select

                                            Case "23"
                                                Select Case Convert.ToString(nRow("PAYER_PRIORITY"))
                                                    Case "T"
                                                        lstAdjustments.Add((3, "PMT_TERTIARY", "Not our claim, forwarded to " & Convert.ToString(nRow("CLAIM_XOVER"))))
                                                    Case "S"
                                                        lstAdjustments.Add((2, "PMT_SECONDARY", "Not our claim, forwarded to " & Convert.ToString(nRow("CLAIM_XOVER"))))
                                                    Case Else
                                                        lstAdjustments.Add((1, "PMT_PRIMARY", "Not our claim, forwarded to " & Convert.ToString(nRow("CLAIM_XOVER"))))
                                                End Select

                                            Case "25"
                                                Select Case Convert.ToString(nRow("PAYER_PRIORITY"))
                                                    Case "T"
                                                        lstAdjustments.Add((3, "PMT_TERTIARY", "Predetermination Pricing Only - No Payment"))
                                                    Case "S"
                                                        lstAdjustments.Add((2, "PMT_SECONDARY", "Predetermination Pricing Only - No Payment"))
                                                    Case Else
                                                        lstAdjustments.Add((1, "PMT_PRIMARY", "Predetermination Pricing Only - No Payment"))
                                                End Select

                                            ' Any other CLP02, including an empty one, is handled
                                            ' exactly like code 1.
                                            Case Else
                                                strParamExt = strParamExt & "UPDATE BILLING_HEADER SET [SECONDARY_STATUS] = 'Ready'" &
                                              " WHERE [SEC_AUTO_BILL] = 1 and [SEC_INS] > -1 and BILLING =" & Convert.ToString(nRow.Item("Billing")) & ";" & Chr(13) & Chr(10)
                                                lstAdjustments.Add((1, "PMT_PRIMARY", "ERA Autoposted from " & nRow("PAYER_NAME")))
                                                lstAdjustments.Add((1, "CLM_MARKED_READY", "Secondary Ready By Autopost"))
                                        End Select

                                    End If
                                    ' The command text becomes everything gathered since the
                                    ' previous T row. Each claim's rows must therefore be followed
                                    ' by its own T row, or their statements run with the next
                                    ' claim's batch.
                                    SqlCommandString.CommandText = strParamExt


                                    SqlCommandString.Connection = cnLocal
                                    ' The transaction covers only this claim's batch. The stored
                                    ' procedures called afterwards run outside it.
                                    Dim SqlTransaction = cnLocal.BeginTransaction
                                    SqlCommandString.Transaction = SqlTransaction
                                    ' Refresh repaints the form so the new label text shows before
                                    ' the batch runs.
                                    lblWorkingOn.Text = "Working On Billing: " & nRow.Item("BILLING") & " for Chart: " & nRow.Item("CHART")
                                    Refresh()

                                    Try
                                        ' On success, rows of this billing still marked Posting
                                        ' become Posted, and rows with any other result keep it.
                                        ' History entries are written only after the commit, one
                                        ' WriteBillingHx call per entry, with the claim control
                                        ' number and check number as labelled text.
                                        SqlCommandString.ExecuteNonQuery()
                                        SqlTransaction.Commit()
                                        Dim billingLines = tblPaymentDetails.Select("BILLING=" & nRow.Item("BILLING"))
                                        For aRow As Integer = 0 To billingLines.Count - 1
                                            If Convert.ToString(billingLines(aRow)("RESULT")) = "Posting" Then billingLines(aRow)("RESULT") = "Posted"
                                        Next

                                        For Each adjustment In lstAdjustments
                                            ' Add some information about the payment being entered in
                                            WriteBillingHx(nRow.Item("BILLING"), adjustment.Level, adjustment.Status, adjustment.Description, "", "CCN:" & nRow.Item("CLAIM_CONTROL_NUMBER"), "CHECK #:" & nRow.Item("CHECK_NUMBER"))
                                        Next

                                    Catch ex As Exception
                                        ' On failure the whole claim batch is undone. Every grid
                                        ' row with this BILLING, selected or not, is marked Error,
                                        ' with the exception text cut to its first 249 characters:
                                        ' a 600-character message keeps characters 0 to 248.
                                        SqlTransaction.Rollback()
                                        MsgBox(ex.ToString, vbExclamation, "Error on line " & Err.Erl)
                                        Dim billingLines = tblPaymentDetails.Select("BILLING=" & nRow.Item("BILLING"))
                                        For aRow As Integer = 0 To billingLines.Count - 1
                                            billingLines(aRow)("RESULT") = "Error"
                                            Dim szError As String
                                            If ex.ToString.Length > 249 Then
                                                szError = ex.ToString.Substring(0, 249)
                                            Else
                                                szError = ex.ToString
                                            End If

                                            billingLines(aRow)("ERROR") = szError
                                        Next
                                        ' intFailedClaims counts claims, not grid rows. It drives
                                        ' the warning text at the end.
                                        intFailedClaims += 1
                                        ' The ERA's ErrorCount later fills the Error_Count column
                                        ' of its post history row.
                                        If dictPostSummary.ContainsKey(CurrentEraUID) Then
                                            dictPostSummary(CurrentEraUID).ErrorCount += 1
                                        End If
                                    End Try

                                    ' We also want to recalculate the billing and renumber line items
                                    Using cmdRecalcBill = New SqlClient.SqlCommand("usp_recalculatebilling", cnLocal)
                                        Try
                                            ' Recalculation, renumbering and fill-down run for
                                            ' every claim that reaches this point, whether its
                                            ' batch committed or rolled back. Each runs in its own
                                            ' Try block, so one failing procedure does not stop
                                            ' the next.
                                            cmdRecalcBill.CommandType = CommandType.StoredProcedure
                                            cmdRecalcBill.Parameters.AddWithValue("@billingnumber", nRow.Item("billing"))
                                            cmdRecalcBill.ExecuteNonQuery()
                                        Catch ex As Exception
                                            MsgBox(ex.Message)
                                        End Try
                                    End Using

                                    ' Turns a Nothing strParamExt into an empty string. It is set
                                    ' to empty anyway once the T row finishes.
                                    strParamExt = If(strParamExt, "")

                                    ' We also want to renumber line items
                                    ' I dont like this as a solution. Logic in the query just leads to pain.
                                    Using cmdRenumber = New SqlClient.SqlCommand("usp_RenumberItemOrder", cnLocal)
                                        Try
                                            cmdRenumber.CommandType = CommandType.StoredProcedure
                                            cmdRenumber.Parameters.AddWithValue("@BillingNumber", nRow.Item("BILLING"))
                                            cmdRenumber.ExecuteNonQuery()
                                        Catch ex As Exception
                                            MsgBox(ex.Message)
                                        End Try
                                    End Using

                                    ' If it is a case that is getting paid out in this manner. We are going to send a trigger to run he fill down
                                    ' Code against this billing ID merely for misc reasons.
                                    Using cmdFillResults = New SqlClient.SqlCommand("usp_BDFillDown", cnLocal)
                                        Try
                                            cmdFillResults.CommandType = CommandType.StoredProcedure
                                            cmdFillResults.Parameters.AddWithValue("@Billing", nRow.Item("BILLING"))
                                            cmdFillResults.ExecuteNonQuery()
                                        Catch ex As Exception
                                            MsgBox(ex.Message)
                                        End Try
                                    End Using
                                End If

                                ' Reset after every T row so the next claim starts with an empty
                                ' batch, no parameters and index 0.
                                strParamExt = ""
                                SqlCommandString.Parameters.Clear()

                                clpIndex = 0
                        End Select
                    End If
                End If


            Next
        End Using

        ' Removes the existing ERA_DETAILS rows of the ERAs just posted, so the bulk copy below
        ' can store the grid's current rows, with their RESULT and ERROR, in their place.
        If eraUIDs.Count > 0 Then
            Using sqlCom As New SqlClient.SqlCommand("DELETE FROM ERA_DETAILS WHERE ERA_UID IN (" & String.Join(", ", eraUIDs.ToArray()) & ")", cnLocal)
                Try
                    sqlCom.ExecuteNonQuery()
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            End Using
        End If

        ' The whole grid table goes to ERA_DETAILS, including unchecked and unposted rows. With no
        ' ColumnMappings, SqlBulkCopy matches columns by position, so tblPaymentDetails must keep
        ' the same column order as ERA_DETAILS. When eraUIDs is empty nothing was deleted first,
        ' and the rows are added alongside the stored ones.
        Using bulkCopy = New SqlClient.SqlBulkCopy(cnLocal)

            bulkCopy.DestinationTableName = "ERA_DETAILS"

            bulkCopy.WriteToServer(tblPaymentDetails)
        End Using

        If eraUIDs.Count > 0 Then
            For i = 0 To eraUIDs.Count - 1
                ' Each ERA seen on a B row is stamped with the current time and the user label
                ' from frmMain2, even if some of its claims ended in Error.
                Using sqlCom As New SqlClient.SqlCommand("UPDATE ERAS SET POSTED_ON=@POSTED_ON, POSTED_BY = @POSTED_BY WHERE UID=@UID", cnLocal)
                    sqlCom.Parameters.AddWithValue("@POSTED_ON", Now)
                    sqlCom.Parameters.AddWithValue("@POSTED_BY", frmMain2.lblCurrentUser.Text)
                    sqlCom.Parameters.AddWithValue("@UID", eraUIDs(i))
                    Try
                        sqlCom.ExecuteNonQuery()
                    Catch ex As Exception
                        MsgBox(ex.Message)
                    End Try
                End Using

                sqlComm = "INSERT INTO [ERA_POST_HISTORY] ([ERA_UID],[Payer_Name],[Check_Number],[Check_Date],[PAY_TYPE],[Check_Amount],[Payment_Count],[Payment_Amount],[Adjustment_Count],[Adjustment_Amount],[Note_Count],[Note_Characters],[Posted_On],[Posted_By],[Error_Count]) "
                sqlComm = sqlComm & " VALUES (@ERA_UID,@Payer_Name,@Check_Number,@Check_Date,@PAY_TYPE, @Check_Amount,@Payment_Count,@Payment_Amount,@Adjustment_Count,@Adjustment_Amount,@Note_Count,@Note_Characters,@Posted_On,@Posted_By,@Error_Count)"
                Using AddPostHistoryAtEnd As New SqlClient.SqlCommand(sqlComm, cnLocal)
                    ' Uses the ERA's summary, or a new empty one when dictPostSummary has no
                    ' entry, so a history row is written either way.
                    Dim summary = If(dictPostSummary.ContainsKey(eraUIDs(i)), dictPostSummary(eraUIDs(i)), New ERAPostSummary())

                    AddPostHistoryAtEnd.Parameters.AddWithValue("@ERA_UID", eraUIDs(i))
                    AddPostHistoryAtEnd.Parameters.AddWithValue("@Payer_Name", summary.PayerName)
                    AddPostHistoryAtEnd.Parameters.AddWithValue("@Check_Number", summary.CheckNumber)
                    ' AddWithValue first receives the SqlDbType.Date enum as the value. The .Value
                    ' assignment then replaces it with the date part of CheckDate.
                    AddPostHistoryAtEnd.Parameters.AddWithValue("@Check_Date", SqlDbType.Date).Value = summary.CheckDate.Date
                    AddPostHistoryAtEnd.Parameters.AddWithValue("@PAY_TYPE", summary.PayType)
                    AddPostHistoryAtEnd.Parameters.AddWithValue("@Check_Amount", summary.CheckAmount)
                    AddPostHistoryAtEnd.Parameters.AddWithValue("@Payment_Count", summary.PaymentCount)
                    AddPostHistoryAtEnd.Parameters.AddWithValue("@Payment_Amount", summary.PaymentAmount)
                    AddPostHistoryAtEnd.Parameters.AddWithValue("@Adjustment_Count", summary.AdjustmentCount)
                    AddPostHistoryAtEnd.Parameters.AddWithValue("@Adjustment_Amount", summary.AdjustmentAmount)
                    AddPostHistoryAtEnd.Parameters.AddWithValue("@Note_Count", summary.NoteCount)
                    AddPostHistoryAtEnd.Parameters.AddWithValue("@Note_Characters", summary.NoteCharacters)
                    AddPostHistoryAtEnd.Parameters.AddWithValue("@POSTED_ON", Now)
                    AddPostHistoryAtEnd.Parameters.AddWithValue("@POSTED_BY", frmMain2.lblCurrentUser.Text)
                    AddPostHistoryAtEnd.Parameters.AddWithValue("@Error_Count", summary.ErrorCount)
                    Try
                        AddPostHistoryAtEnd.ExecuteNonQuery()
                    Catch ex As Exception
                        MsgBox(ex.Message)
                    End Try
                End Using

            Next
        End If

        lblWorkingOn.Text = "All Done!"
        ' intFailedClaims picks the closing message. 0 shows a green success label, and 1 or more
        ' shows a red warning worded in the singular or plural.
        Select Case intFailedClaims
            Case 0
                lblItemsUnableToPost.Text = "All Items Posted Fine!"
                lblItemsUnableToPost.AppearanceItemCaption.ForeColor = Color.Green
            Case 1
                lblItemsUnableToPost.Text = "WARNING! We were unable to post " & intFailedClaims & " item"
                lblItemsUnableToPost.AppearanceItemCaption.ForeColor = Color.Red
            Case Else
                lblItemsUnableToPost.Text = "WARNING! We were unable to post " & intFailedClaims & " items"
                lblItemsUnableToPost.AppearanceItemCaption.ForeColor = Color.Red
        End Select

        ' These reloads come last, after every ERA has been stamped and its history row inserted.
        LoadERAFiles()

        LoadPostHistory()
    End Sub


End Class
