' Builds the SQL text for the task center grid from the chosen task type and the filter controls
' on the form. CreateSQLQuery writes a base SELECT into the form-level sSQLAuto and collects every
' active filter in sSQLParameters as a fragment that begins with AND. It then passes both strings
' to InsertWhereClause and stores the result back in sSQLAuto, so later code reads the finished
' query from that field. Filter values are joined into the SQL text, with single quotes doubled in
' text literals and closing brackets doubled in column identifiers. SqlNumericList tidies number
' lists typed into the custom field grid.
Imports DevExpress.XtraEditors
Imports DevExpress.Utils
Imports DevExpress.Data
Imports System.Data.SqlClient
Imports DevExpress.XtraPrinting.BarCode
Imports DevExpress.XtraEditors.Controls
Imports Newtonsoft.Json


Partial Public Class frmTaskCenter
    Inherits Form

    ''' <summary>
    ''' Reads the current state of the filter controls and rebuilds sSQLAuto from scratch, so it
    ''' must run again after any control changes.
    ''' </summary>
    Private Sub CreateSQLQuery()
        Dim sSQLParameters As String = ""
        Dim sDateField As String = ""
        Dim dtValueMin As Date
        Dim dtValueMax As Date

        Dim sValueMin As String = ""
        Dim sValueMax As String = ""

        ' Clearing the field first means a task type with no matching base query leaves sSQLAuto
        ' empty before the WHERE step.
        sSQLAuto = ""

        ' Claims and Statements share the same columns and joins and differ only in which
        ' BILLING_HISTORY activity codes count toward LAST BILLED.
        Select Case cboTaskType.EditValue
            Case "Claims"
                sSQLAuto = "SELECT BILLING_HEADER.BILLING, PATIENT.QCODE AS CHART, CONCAT(PATIENT.LNAME, ', ', PATIENT.FNAME) AS [Patient Name],  "
                sSQLAuto += "BILLING_HEADER.CREATED, BILLING_HEADER.DATE_OF_SERVICE AS DOS, BILLING_HEADER.CHARGES, "
                ' PAYMENTS adds the patient payment column to the three insurance payment columns,
                ' and BALANCE is returned a second time under the name AMOUNT.
                sSQLAuto += "BILLING_HEADER.PATIENT_PAYMENTS + BILLING_HEADER.PRIMARY_PAYMENTS + BILLING_HEADER.SECONDARY_PAYMENTS + BILLING_HEADER.TERTIARY_PAYMENTS AS PAYMENTS, BILLING_HEADER.BALANCE, BILLING_HEADER.BALANCE AS AMOUNT,  "
                sSQLAuto += "ISNULL([PRIMARY_INS].QCODE, '') AS [Primary Code], ISNULL(SECONDARY.QCODE, '') AS [Secondary Code], ISNULL(TERTIARY.QCODE, '') AS [Tertiary Code], "
                ' LAST BILLED is the latest BILLING_HISTORY DATE_TIME for this billing among the
                ' claim print, e-claim and transmit activities, or NULL if there are none.
                sSQLAuto += " (SELECT MAX(DATE_TIME) FROM BILLING_HISTORY WHERE BILLING = BILLING_HEADER.BILLING AND ACTIVITY IN ('CLM_PRINTED_CE', 'CLM_ECLAIM_CE', 'CLM_TRANSMITTED', 'CLM_PRINTED_CC', 'CLM_ECLAIM_CC')) AS [LAST BILLED], PROVIDER.QCODE AS [PROVIDER CODE] "
                ' The INNER JOIN drops billings whose PTID has no PATIENT row. The LEFT joins keep
                ' billings that have no provider or insurance, and ISNULL turns their missing
                ' insurance codes into ''.
                sSQLAuto += "FROM BILLING_HEADER INNER JOIN PATIENT ON BILLING_HEADER.PTID = PATIENT.UID LEFT OUTER JOIN PROVIDER ON BILLING_HEADER.PROVIDER = PROVIDER.UID LEFT OUTER JOIN "
                sSQLAuto += "INSURANCE AS SECONDARY ON BILLING_HEADER.SEC_INS = SECONDARY.UID LEFT OUTER JOIN INSURANCE AS TERTIARY ON BILLING_HEADER.TER_INS = TERTIARY.UID LEFT OUTER JOIN INSURANCE AS PRIMARY_INS ON BILLING_HEADER.PRI_INS = PRIMARY_INS.UID "

            Case "Statements"
                sSQLAuto = "SELECT BILLING_HEADER.BILLING, PATIENT.QCODE AS CHART, CONCAT(PATIENT.LNAME, ', ', PATIENT.FNAME) AS [Patient Name],  "
                sSQLAuto += "BILLING_HEADER.CREATED, BILLING_HEADER.DATE_OF_SERVICE AS DOS, BILLING_HEADER.CHARGES, "
                sSQLAuto += "BILLING_HEADER.PATIENT_PAYMENTS + BILLING_HEADER.PRIMARY_PAYMENTS + BILLING_HEADER.SECONDARY_PAYMENTS + BILLING_HEADER.TERTIARY_PAYMENTS AS PAYMENTS, BILLING_HEADER.BALANCE, BILLING_HEADER.BALANCE AS AMOUNT,  "
                sSQLAuto += "ISNULL([PRIMARY_INS].QCODE, '') AS [Primary Code], ISNULL(SECONDARY.QCODE, '') AS [Secondary Code], ISNULL(TERTIARY.QCODE, '') AS [Tertiary Code], "
                ' The statement variant counts only statement print, e-file and transmit
                ' activities toward LAST BILLED.
                sSQLAuto += " (SELECT MAX(DATE_TIME) FROM BILLING_HISTORY WHERE BILLING = BILLING_HEADER.BILLING AND ACTIVITY IN ('STMT_PRINTED', 'STMT_EFILE_GEN', 'STMT_TRANSMITTED')) AS [LAST BILLED], PROVIDER.QCODE AS [PROVIDER CODE] "
                sSQLAuto += "FROM BILLING_HEADER INNER JOIN PATIENT ON BILLING_HEADER.PTID = PATIENT.UID LEFT OUTER JOIN PROVIDER ON BILLING_HEADER.PROVIDER = PROVIDER.UID LEFT OUTER JOIN "
                sSQLAuto += "INSURANCE AS SECONDARY ON BILLING_HEADER.SEC_INS = SECONDARY.UID LEFT OUTER JOIN INSURANCE AS TERTIARY ON BILLING_HEADER.TER_INS = TERTIARY.UID LEFT OUTER JOIN INSURANCE AS PRIMARY_INS ON BILLING_HEADER.PRI_INS = PRIMARY_INS.UID "
            ' Checks reads ERAS alone and has none of the billing or patient tables the query
            ' above joins in.
            Case "Checks"
                sSQLAuto = "SELECT UID, PAYER, PAYEE, CHECK_NUMBER, PAY_TYPE, AMOUNT, POSTED_ON, POSTED_BY FROM ERAS "

            ' Appointments sets no base query, so sSQLAuto stays empty at this point.
            Case "Appointments"

        End Select


        ' The patient balance, paid-billing, insurance-payment, days-since-payment,
        ' statement-count and last-visit filters are added only for Statements.
        If cboTaskType.EditValue = "Statements" Then


            ' Each range takes an inclusive bound from whichever box holds a number. For example,
            ' From 10 with To empty gives PATIENT_BALANCE>=10, and a box holding text is ignored.
            If IsNumeric(txtPatientBalanceFrom.EditValue) And IsNumeric(txtPatientBalanceTo.EditValue) Then
                sSQLParameters &= " AND (PATIENT.PATIENT_BALANCE>=" & txtPatientBalanceFrom.EditValue & " AND PATIENT.PATIENT_BALANCE<=" & txtPatientBalanceTo.EditValue & ")"

            ElseIf IsNumeric(txtPatientBalanceFrom.EditValue) Then
                sSQLParameters &= " AND (PATIENT.PATIENT_BALANCE>=" & txtPatientBalanceFrom.EditValue & ")"

            ElseIf IsNumeric(txtPatientBalanceTo.EditValue) Then
                sSQLParameters &= " AND (PATIENT.PATIENT_BALANCE<=" & txtPatientBalanceTo.EditValue & ")"

            End If

            ' Index 0 keeps only billings with an open balance. Index 1 also keeps billings never
            ' patient-billed. Index 2 adds no condition, so paid billings are included.
            Select Case cboIncludePaidBillings.SelectedIndex

                Case 0
                    sSQLParameters &= " AND (BILLING_HEADER.BALANCE<>0)"
                Case 1
                    sSQLParameters &= " AND (BILLING_HEADER.BALANCE<>0 OR BILLING_DATES.PATIENT_LAST_BILLED IS NULL)"
                Case 2

            End Select

            ' Keeps only billings where all three insurance balances are zero.
            If ckAfterInsurancePayment.Checked Then sSQLParameters &= " AND (BILLING_HEADER.PRIMARY_BALANCE=0 AND BILLING_HEADER.SECONDARY_BALANCE=0 AND BILLING_HEADER.TERTIARY_BALANCE=0)"

            ' Keeps rows whose last patient payment was at least N days before today. If
            ' PATIENT_LAST_PAID is NULL, DATEDIFF is NULL and the row does not match.
            If IsNumeric(txtPaidInXDays.EditValue) Then sSQLParameters &= " AND (DATEDIFF(day, BILLING_DATES.PATIENT_LAST_PAID, GETDATE()) >=" & txtPaidInXDays.EditValue & ")"

            ' The test is strictly less than, so entering 3 keeps billings that have had 0, 1 or 2
            ' patient statements.
            If IsNumeric(txtStatementsSent.EditValue) Then sSQLParameters &= " AND (BILLING_DATES.PATIENT_BILLED_COUNT<" & txtStatementsSent.EditValue & ")"

            If IsNumeric(txtStatementInXDays.EditValue) Then sSQLParameters &= " AND (DATEDIFF(day, PATIENT.LAST_VISIT, GETDATE()) >=" & txtStatementInXDays.EditValue & ")"

        End If


        ' Patient code ranges compare text, so the order follows the server collation rather than
        ' numbers. For example, '10' sorts before '9'.
        If sluPatientFrom.EditValue <> "" And sluPatientTo.EditValue <> "" Then
            sSQLParameters &= " AND ([PATIENT].[QCODE]>='" & Replace(Convert.ToString(sluPatientFrom.EditValue), "'", "''") & "' AND [PATIENT].[QCODE]<='" & Replace(Convert.ToString(sluPatientTo.EditValue), "'", "''") & "')"

        ElseIf sluPatientFrom.EditValue <> "" Then
            sSQLParameters &= " AND ([PATIENT].[QCODE]>='" & Replace(Convert.ToString(sluPatientFrom.EditValue), "'", "''") & "')"

        ElseIf sluPatientTo.EditValue <> "" Then
            sSQLParameters &= " AND ([PATIENT].[QCODE]<='" & Replace(Convert.ToString(sluPatientTo.EditValue), "'", "''") & "')"

        End If

        If sluPatCat1From.EditValue <> "" And sluPatCat1To.EditValue <> "" Then
            sSQLParameters &= " AND ([PATIENT].[CATEGORY1]>='" & Replace(Convert.ToString(sluPatCat1From.EditValue), "'", "''") & "' AND [PATIENT].[CATEGORY1]<='" & Replace(Convert.ToString(sluPatCat1To.EditValue), "'", "''") & "')"

        ElseIf sluPatCat1From.EditValue <> "" Then
            sSQLParameters &= " AND ([PATIENT].[CATEGORY1]>='" & Replace(Convert.ToString(sluPatCat1From.EditValue), "'", "''") & "')"

        ElseIf sluPatCat1To.EditValue <> "" Then
            sSQLParameters &= " AND ([PATIENT].[CATEGORY1]<='" & Replace(Convert.ToString(sluPatCat1To.EditValue), "'", "''") & "')"

        End If

        If sluPatCat2From.EditValue <> "" And sluPatCat2To.EditValue <> "" Then
            sSQLParameters &= " AND ([PATIENT].[CATEGORY2]>='" & Replace(Convert.ToString(sluPatCat2From.EditValue), "'", "''") & "' AND [PATIENT].[CATEGORY2]<='" & Replace(Convert.ToString(sluPatCat2To.EditValue), "'", "''") & "')"

        ElseIf sluPatCat2From.EditValue <> "" Then
            sSQLParameters &= " AND ([PATIENT].[CATEGORY2]>='" & Replace(Convert.ToString(sluPatCat2From.EditValue), "'", "''") & "')"

        ElseIf sluPatCat2To.EditValue <> "" Then
            sSQLParameters &= " AND ([PATIENT].[CATEGORY2]<='" & Replace(Convert.ToString(sluPatCat2To.EditValue), "'", "''") & "')"

        End If


        ' Dates go into the SQL through their default string conversion, so the server must be
        ' able to read that format. Equal From and To values give a single equality test instead
        ' of a range.
        If IsDate(dtpDOSFrom.EditValue) And IsDate(dtpDOSTo.EditValue) Then
            If dtpDOSFrom.EditValue = dtpDOSTo.EditValue Then
                sSQLParameters &= " AND ([BILLING_HEADER].[DATE_OF_SERVICE]='" & dtpDOSFrom.EditValue & "')"
            Else
                sSQLParameters &= " AND ([BILLING_HEADER].[DATE_OF_SERVICE]>='" & dtpDOSFrom.EditValue & "' AND [BILLING_HEADER].[DATE_OF_SERVICE]<='" & dtpDOSTo.EditValue & "')"
            End If

        ElseIf IsDate(dtpDOSFrom.EditValue) Then
            sSQLParameters &= " AND ([BILLING_HEADER].[DATE_OF_SERVICE]>='" & dtpDOSFrom.EditValue & "')"

        ElseIf IsDate(dtpDOSTo.EditValue) Then
            sSQLParameters &= " AND ([BILLING_HEADER].[DATE_OF_SERVICE]<='" & dtpDOSTo.EditValue & "')"

        End If

        If IsDate(dtpCreatedFrom.EditValue) And IsDate(dtpCreatedTo.EditValue) Then
            If dtpCreatedFrom.EditValue = dtpCreatedTo.EditValue Then
                sSQLParameters &= " AND ([BILLING_HEADER].[CREATED]='" & dtpCreatedFrom.EditValue & "')"
            Else
                sSQLParameters &= " AND ([BILLING_HEADER].[CREATED]>='" & dtpCreatedFrom.EditValue & "' AND [BILLING_HEADER].[CREATED]<='" & dtpCreatedTo.EditValue & "')"
            End If

        ElseIf IsDate(dtpCreatedFrom.EditValue) Then
            sSQLParameters &= " AND ([BILLING_HEADER].[CREATED]>='" & dtpCreatedFrom.EditValue & "')"

        ElseIf IsDate(dtpCreatedTo.EditValue) Then
            sSQLParameters &= " AND ([BILLING_HEADER].[CREATED]<='" & dtpCreatedTo.EditValue & "')"

        End If

        ' Unlike the service and created dates, a same-day last-billed filter is widened to a time
        ' window instead of an exact match.
        If IsDate(dtpLastBilledFrom.EditValue) And IsDate(dtpLastBilledTo.EditValue) Then
            If dtpLastBilledFrom.EditValue = dtpLastBilledTo.EditValue Then
                dtValueMin = CDate(dtpLastBilledFrom.EditValue)
                dtValueMax = CDate(dtpLastBilledTo.EditValue)

                ' With From and To both set to midnight of day D, the minimum becomes 23:59 on the
                ' day before and the maximum becomes midnight after D. The strict > and < tests
                ' then match any time of day on D.
                dtValueMin = dtValueMin.AddMinutes(-1)
                dtValueMax = dtValueMax.AddDays(1)

                sSQLParameters &= " AND (BILLING_DATES.LAST_BILLED >'" & dtValueMin.ToString & "' AND BILLING_DATES.LAST_BILLED <'" & dtValueMax.ToString & "')"
            Else
                sSQLParameters &= " AND (BILLING_DATES.LAST_BILLED >='" & dtpLastBilledFrom.EditValue & "' AND BILLING_DATES.LAST_BILLED <='" & dtpLastBilledTo.EditValue & "')"
            End If

        ElseIf IsDate(dtpLastBilledFrom.EditValue) Then
            sSQLParameters &= " AND (BILLING_DATES.LAST_BILLED >='" & dtpLastBilledFrom.EditValue & "')"

        ElseIf IsDate(dtpLastBilledTo.EditValue) Then
            sSQLParameters &= " AND (BILLING_DATES.LAST_BILLED <='" & dtpLastBilledTo.EditValue & "')"

        End If

        If IsDate(dtpFirstBilledFrom.EditValue) And IsDate(dtpFirstBilledTo.EditValue) Then
            If dtpFirstBilledFrom.EditValue = dtpFirstBilledTo.EditValue Then
                dtValueMin = CDate(dtpFirstBilledFrom.EditValue)
                dtValueMax = CDate(dtpFirstBilledTo.EditValue)

                dtValueMin = dtValueMin.AddMinutes(-1)
                dtValueMax = dtValueMax.AddDays(1)

                sSQLParameters &= " AND (BILLING_DATES.FIRST_BILLED >'" & dtValueMin.ToString & "' AND BILLING_DATES.FIRST_BILLED <'" & dtValueMax.ToString & "')"
            Else
                sSQLParameters &= " AND (BILLING_DATES.FIRST_BILLED >='" & dtpFirstBilledFrom.EditValue & "' AND BILLING_DATES.FIRST_BILLED <='" & dtpFirstBilledTo.EditValue & "')"
            End If

        ElseIf IsDate(dtpFirstBilledFrom.EditValue) Then
            sSQLParameters &= " AND (BILLING_DATES.FIRST_BILLED >='" & dtpFirstBilledFrom.EditValue & "')"

        ElseIf IsDate(dtpFirstBilledTo.EditValue) Then
            sSQLParameters &= " AND (BILLING_DATES.FIRST_BILLED <='" & dtpFirstBilledTo.EditValue & "')"

        End If


        ' Picks the date column that the age filters below measure from, so this Select must run
        ' before them.
        Select Case cboAgeBy.EditValue
            Case "Service Date"
                sDateField = "[BILLING_HEADER].[DATE_OF_SERVICE]"

            Case "Created Date"
                sDateField = "[BILLING_HEADER].[CREATED]"

            Case "Primary First Billed"
                sDateField = "[BILLING_DATES].[PRIMARY_FIRST_BILLED]"

            Case "Primary Last Billed"
                sDateField = "[BILLING_DATES].[PRIMARY_LAST_BILLED]"

            Case "Secondary First Billed"
                sDateField = "[BILLING_DATES].[SECONDARY_FIRST_BILLED]"

            Case "Secondary Last Billed"
                sDateField = "[BILLING_DATES].[SECONDARY_LAST_BILLED]"

            Case "Tertiary First Billed"
                sDateField = "[BILLING_DATES].[TERTIARY_FIRST_BILLED]"

            Case "Tertiary Last Billed"
                sDateField = "[BILLING_DATES].[TERTIARY_LAST_BILLED]"

            Case "Patient First Billed"
                sDateField = "[BILLING_DATES].[PATIENT_FIRST_BILLED]"

            Case "Patient Last Billed"
                sDateField = "[BILLING_DATES].[PATIENT_LAST_BILLED]"

        End Select

        ' Age is the number of whole days from the chosen date to today. For example, From 30 and
        ' To 60 keeps billings whose date fell 30 to 60 days ago, counting both ends.
        If IsNumeric(txtAgeFrom.EditValue) And IsNumeric(txtAgeTo.EditValue) Then
            sSQLParameters &= " AND (DATEDIFF(Day, " & sDateField & ", GETDATE())>=" & txtAgeFrom.EditValue & " AND DATEDIFF(day, " & sDateField & ", GETDATE()) <=" & txtAgeTo.EditValue & ")"

        ElseIf IsNumeric(txtAgeFrom.EditValue) Then
            sSQLParameters &= " AND (DATEDIFF(Day, " & sDateField & ", GETDATE())>=" & txtAgeFrom.EditValue & ")"

        ElseIf IsNumeric(txtAgeTo.EditValue) Then
            sSQLParameters &= " And (DATEDIFF(day, " & sDateField & ", GETDATE()) <=" & txtAgeTo.EditValue & ")"

        End If

        ' The selected statuses go through InsertSingleQuotes and become the contents of an IN
        ' list. An empty selection adds no condition.
        If cboPriClaimStatus.EditValue <> "" Then
            sSQLParameters &= " And ([BILLING_HEADER].[PRIMARY_STATUS] IN (" & InsertSingleQuotes(cboPriClaimStatus.EditValue) & "))"
        End If

        If cboSecClaimStatus.EditValue <> "" Then
            sSQLParameters &= " And ([BILLING_HEADER].[SECONDARY_STATUS] IN (" & InsertSingleQuotes(cboSecClaimStatus.EditValue) & "))"
        End If

        If cboTerClaimStatus.EditValue <> "" Then
            sSQLParameters &= " And ([BILLING_HEADER].[TERTIARY_STATUS] IN (" & InsertSingleQuotes(cboTerClaimStatus.EditValue) & "))"
        End If


        ' Each row of the custom field grid supplies a table, column, data type, operator and
        ' min/max cells, and becomes one more AND condition.
        For Each fieldrow As DataGridViewRow In flxFields.Rows
            Select Case Convert.ToString(fieldrow.Cells(colFieldDataType.Index).Value)
                ' Numeric types pass through SqlNumericList, so valid numbers go in unquoted and
                ' comma lists are normalised for In and Not In.
                Case "bit", "decimal", "float", "int", "money", "numeric", "real", "smallint", "tinyint"
                    sValueMin = SqlNumericList(Convert.ToString(fieldrow.Cells(colFieldMin.Index).Value))
                    sValueMax = SqlNumericList(Convert.ToString(fieldrow.Cells(colFieldMax.Index).Value))

                ' Date types are quoted as text literals with embedded single quotes doubled, the
                ' same as the string types below.
                Case "date", "datetime", "smalldatetime", "timestamp"
                    sValueMin = "'" & Replace(Convert.ToString(fieldrow.Cells(colFieldMin.Index).Value), "'", "''") & "'"
                    sValueMax = "'" & Replace(Convert.ToString(fieldrow.Cells(colFieldMax.Index).Value), "'", "''") & "'"

                ' An empty data type is handled as text.
                Case "char", "nchar", "ntext", "nvarchar", "varchar", ""
                    sValueMin = "'" & Replace(Convert.ToString(fieldrow.Cells(colFieldMin.Index).Value), "'", "''") & "'"
                    sValueMax = "'" & Replace(Convert.ToString(fieldrow.Cells(colFieldMax.Index).Value), "'", "''") & "'"

                ' Any other data type leaves both values empty.
                Case Else
                    sValueMin = ""
                    sValueMax = ""

            End Select

            ' Closing brackets in the table and column names are doubled so each name stays inside
            ' its [ ] delimiters. For example, a]b becomes [a]]b].
            Dim sColumn As String = "[" & Replace(Convert.ToString(fieldrow.Cells(colFieldTable.Index).Value), "]", "]]") & "].[" & Replace(Convert.ToString(fieldrow.Cells(colFieldName.Index).Value), "]", "]]") & "]"

            ' A row whose operator matches none of these cases, including a blank one, adds no
            ' condition.
            Select Case Convert.ToString(fieldrow.Cells(colFieldOperator.Index).Value)
                Case "Equal To"
                    sSQLParameters &= " AND (" & sColumn & "=" & sValueMin & ")"

                Case "Not Equal To"
                    sSQLParameters &= " AND (" & sColumn & "<>" & sValueMin & ")"

                Case "Between"
                    sSQLParameters &= " AND (" & sColumn & ">=" & sValueMin & " AND " & sColumn & "<=" & sValueMax & ")"

                Case "Not Between"
                    ' Not Between is the complement of Between: the column is below the min or
                    ' above the max.
                    sSQLParameters &= " AND (" & sColumn & "<" & sValueMin & " OR " & sColumn & ">" & sValueMax & ")"

                ' Greater Than uses the min cell with an inclusive >=, and Less Than uses the max
                ' cell with an inclusive <=.
                Case "Greater Than"
                    sSQLParameters &= " AND (" & sColumn & ">=" & sValueMin & ")"

                Case "Less Than"
                    sSQLParameters &= " AND (" & sColumn & "<=" & sValueMax & ")"

                ' In and Not In read only the min cell. A numeric list like "1,2" becomes 1, 2,
                ' but a text cell holding A,B becomes the single literal 'A,B'.
                Case "In"
                    sSQLParameters &= " AND (" & sColumn & " IN (" & sValueMin & "))"

                Case "Not In"
                    sSQLParameters &= " AND (" & sColumn & " NOT IN (" & sValueMin & "))"

            End Select

        Next

        ' The combined AND fragments and the base query go to InsertWhereClause, and its result
        ' replaces sSQLAuto.
        sSQLAuto = InsertWhereClause(sSQLAuto, sSQLParameters)

    End Sub

    ''' <summary>
    ''' Turns a comma-separated list of numbers into SQL numeric literals. If any part fails to
    ''' parse, the whole input falls back to one quoted text literal.
    ''' </summary>
    Private Function SqlNumericList(ByVal sValue As String) As String
        ' Blank or whitespace-only input is returned unchanged, not quoted.
        If sValue.Trim() = "" Then Return sValue
        Dim sParts() As String = sValue.Split(","c)
        For i As Integer = 0 To sParts.Length - 1
            Dim dValue As Decimal
            ' Parsing uses the invariant culture with Float style. Each part needs a '.' decimal
            ' point and may have a sign, an exponent and surrounding spaces, but no thousands
            ' separators.
            If Not Decimal.TryParse(sParts(i).Trim(), System.Globalization.NumberStyles.Float, System.Globalization.CultureInfo.InvariantCulture, dValue) Then
                ' One bad part quotes the original string as a whole. For example, "5,abc" becomes
                ' '5,abc'.
                Return "'" & Replace(sValue, "'", "''") & "'"
            End If
            ' Invariant formatting keeps '.' as the decimal point whatever the machine locale. For
            ' example, "3 ,2.50" becomes "3, 2.50" after the join below.
            sParts(i) = dValue.ToString(System.Globalization.CultureInfo.InvariantCulture)
        Next
        Return String.Join(", ", sParts)
    End Function

End Class
