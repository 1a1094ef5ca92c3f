' Saves the billing form to the database. The method reads the charge grid viewDetails, the header
' controls, the claim-date grid flxClaimDates and the in-memory tblPaymentApplication table. It
' runs every statement on the shared connection cnLocal, one command at a time, with no enclosing
' transaction. Control runs top to bottom: grid checks and fill-down, header insert or update,
' per-line saves, claim dates and their bill links, a rebuild of payment allocations,
' patient-level totals, and a history entry. Later steps read the header key in txtBilling and the
' UIDs written back into the grids, so the steps must stay in this order.
Imports System.Data.SqlClient

Partial Public Class frmBilling
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Validates the charge grid and insurance statuses, then writes the header, detail lines,
    ''' claim dates, date links, payment allocations, patient balances and new-patient date, in that
    ''' order. It returns False when validation stops the save before anything is written, or when
    ''' a new bill's header insert fails, and True otherwise. Each database step has its own error
    ''' handler and its own command, so a failed step does not undo earlier ones.
    ''' </summary>
    Private Function SaveBill() As Boolean
        ' Becomes True once any grid row has a numeric transaction code. Only such rows are
        ' checked for diagnosis pointers below.
        Dim blnValidChargeRows As Boolean = False
        Dim strSql As String
        Dim I As Integer
        Dim J As Integer
        ' Starts as BILL_CREATED and is switched to BILL_EDITED only in the update branch. It is
        ' passed to WriteBillingHx at the end, so the history entry records which path the header
        ' took.
        Dim strEventType As String = "BILL_CREATED"
        ' Scratch value reused by two fill-down passes, first for diagnosis pointers and then for
        ' place-of-service codes. It is reset to "" before each pass.
        Dim strPointer As String


        'VALIDATIONS
        If viewDetails.RowCount > 0 Then
            For I = 0 To viewDetails.RowCount - 1
                ' IsNumeric means blank or text codes don't count. One numeric code is enough, so
                ' the loop stops at the first.
                If IsNumeric(viewDetails.GetRowCellValue(I, "TRANSACTION_CODE")) = True Then
                    blnValidChargeRows = True
                    Exit For
                End If
            Next
        Else
            Return False
        End If

        If blnValidChargeRows = False Then
            MsgBox("We cannot save ths billing without any valid transaction codes", vbOKOnly, "Unable To Save")
            Return False
        End If

        ' Pointer validation runs only on rows with a numeric code, matching the rule above. The
        ' first failing row stops the save, so later rows are not checked. ValidateDxPointers gets
        ' the cell through Convert.ToString, so a null cell arrives as "".
        For I = 0 To viewDetails.RowCount - 1
            If IsNumeric(viewDetails.GetRowCellValue(I, "TRANSACTION_CODE")) = True Then

                'DxPointers
                If ValidateDxPointers(Convert.ToString(viewDetails.GetRowCellValue(I, "DXPointers"))) = False Then
                    MsgBox("We cannot save this billing without valid diagnosis for each pointer used.", vbOKOnly, "Unable To Save")
                    Return False
                End If

            End If
        Next

        ' An insurance EditValue of -1 means no company is picked, the same -1 stored below for an
        ' unset lookup. A status with no company blocks the save, but a company with no status is
        ' allowed. The levels are checked in turn, primary, then secondary, then tertiary, and the
        ' first failure stops the save.
        If lupPrimaryInsurance.EditValue = -1 And cboPrimaryStatus.EditValue <> "" Then
            MsgBox("We cannot save this claim with a primary status code, but no primary insurance company.")
            Return False
        End If

        If lupSecondaryInsurance.EditValue = -1 And cboSecondaryStatus.EditValue <> "" Then
            MsgBox("We cannot save this claim with a secondary status code, but no secondary insurance company.")
            Return False
        End If

        If lupTertiaryInsurance.EditValue = -1 And cboTertiaryStatus.EditValue <> "" Then
            MsgBox("We cannot save this claim with a tertiary status code, but no tertiary insurance company.")
            Return False
        End If

        'PTR 
        strPointer = ""
        ' Finds the first row with any diagnosis pointer text, to seed the fill-down below. If no
        ' row has one, the save stops.
        For I = 0 To viewDetails.RowCount - 1
            If Convert.ToString(viewDetails.GetRowCellValue(I, "DXPointers")) <> "" Then
                strPointer = Convert.ToString(viewDetails.GetRowCellValue(I, "DXPointers"))
                Exit For
            End If
        Next

        ' Reached only when every row's DXPointers cell is blank or null.
        If strPointer = "" Then
            MsgBox("You did not enter a diagnosis code", vbOKOnly, "Unable to Save Bill")
            Return False
        End If

        ' A blank row gets the nearest filled value above it, and blank rows before the first
        ' filled row get that first value. Example with rows "", "1", "", "2,3": strPointer starts
        ' as "1", so the rows become "1", "1", "1", "2,3". The values are written back into the
        ' grid, so the user sees them and the detail save below stores them.
        For I = 0 To viewDetails.RowCount - 1
            If Convert.ToString(viewDetails.GetRowCellValue(I, "DXPointers")) = "" Then
                viewDetails.SetRowCellValue(I, "DXPointers", strPointer)
            Else
                strPointer = Convert.ToString(viewDetails.GetRowCellValue(I, "DXPointers"))
            End If
        Next

        'POS
        strPointer = ""
        ' Same seed-and-fill-down as for diagnosis pointers, applied to the POS column. The
        ' header's POS is later taken from row 0, and this pass guarantees that row 0 is not
        ' blank.
        For I = 0 To viewDetails.RowCount - 1
            If Convert.ToString(viewDetails.GetRowCellValue(I, "POS")) <> "" Then
                strPointer = Convert.ToString(viewDetails.GetRowCellValue(I, "POS"))
                Exit For
            End If
        Next

        If strPointer = "" Then
            MsgBox("You did not enter any place of service codes", vbOKOnly, "Unable to Save Bill")
            Return False
        End If

        ' Example with POS cells "", "AB", "", "CD": the rows become "AB", "AB", "AB", "CD".
        For I = 0 To viewDetails.RowCount - 1
            If Convert.ToString(viewDetails.GetRowCellValue(I, "POS")) = "" Then
                viewDetails.SetRowCellValue(I, "POS", strPointer)
            Else
                strPointer = Convert.ToString(viewDetails.GetRowCellValue(I, "POS"))
            End If
        Next

        ' Runs after both fill-downs and before any value is read into a parameter, so whatever it
        ' changes in the grid or the totals is what gets saved.
        CalculateLineItemBalances("Save Bill")

        ' A key of "New", or any other non-numeric text, means the header has never been saved, so
        ' it is inserted. A numeric key is updated in place. The insert ends with SELECT
        ' @@IDENTITY so that ExecuteScalar below returns the new key.
        If txtBilling.Text = "New" Or IsNumeric(txtBilling.Text) = False Then
            strSql = "INSERT INTO [BILLING_HEADER] ([PTID],[CASEID],[PROVIDER],[FACILITY],[LOCATION],[POS],[CATEGORY1],[CATEGORY2],[BILL_PATIENT],[DX1],[DX2],[DX3],[DX4], "
            strSql = strSql & "[DX5],[DX6],[DX7],[DX8],[DX9],[DX10],[DX11],[DX12],[CREATED],[DATE_OF_SERVICE],[CHARGES],[PATIENT_PAYMENTS],[PRIMARY_PAYMENTS],[SECONDARY_PAYMENTS],[TERTIARY_PAYMENTS],[ADJUSTMENTS],[BALANCE],"
            strSql = strSql & "[PATIENT_BALANCE],[PRIMARY_BALANCE],[SECONDARY_BALANCE],[TERTIARY_BALANCE],[PRIMARY_STATUS],[SECONDARY_STATUS],[TERTIARY_STATUS],[COPAY],[PRI_INS],[PRI_TYPE],[PRIGRP],[PRIGROUPNAME],[PRIINSID],[PRIINSCLAIM],[PRIAUTH]"
            strSql = strSql & ",[PRI_ISSUE_DATE],[PRI_EXP_DATE],[PRI_AUTO_BILL],[PRI_ACCEPT_ASSIGNMENT],[PRI_SUBSCRIBER_RELATIONSHIP],[PRI_SUBSCRIBER_IS],[PRI_SUBSCRIBER_PATIENT]"
            strSql = strSql & ",[PRI_SUBSCRIBER_GUARANTOR],[PRI_FREQUENCY],[PRIMARY_CCN],[SEC_INS],[SEC_TYPE],[SECGRP],[SECINSID],[SECGROUPNAME],[SECINSCLAIM],[SECAUTH]"
            strSql = strSql & ",[SEC_ISSUE_DATE],[SEC_EXP_DATE],[SEC_AUTO_BILL],[SEC_ACCEPT_ASSIGNMENT],[SEC_SUBSCRIBER_IS],[SEC_SUBSCRIBER_RELATIONSHIP],[SEC_SUBSCRIBER_PATIENT],[SEC_SUBSCRIBER_GUARANTOR], [SEC_MEDICARE_REASON], [SEC_FREQUENCY]"
            strSql = strSql & ",[SECONDARY_CCN], [TER_INS],[TER_TYPE],[TERINSID],[TERGRP],[TERINSCLAIM],[TERGROUPNAME],[TER_ISSUE_DATE],[TER_EXP_DATE],[TERAUTH],[TER_AUTO_BILL],[TER_ACCEPT_ASSIGNMENT]"
            strSql = strSql & ",[TER_SUBSCRIBER_RELATIONSHIP],[TER_SUBSCRIBER_IS],[TER_SUBSCRIBER_PATIENT],[TER_SUBSCRIBER_GUARANTOR],[TER_FREQUENCY],[TERTIARY_CCN],[REFERRING_PROVIDER],[SUPERVISING_PROVIDER]"
            strSql = strSql & ",[PRIMARY_CARE_PROVIDER],[OPERATING_PROVIDER],[PURCHASED_SVC_PROVIDER],[ORDERING_PROVIDER],[EMPLOYER],[ATTORNEY],[ASSIGN_BENEFITS],[RELEASE_INFORMATION],[EPSDT]"
            strSql = strSql & ",[FAMILY_PLANNING],[EMPLOYMENT_STATUS],[STUDENT_STATUS],[ACCIDENT_TYPE],[ACCIDENT_STATE],[SPECIAL_PROGRAM_CODE],[MONTHS_TREATED],[RETURN_TO_WORK_TYPE],[BIRTH_WEIGHT]"
            strSql = strSql & ",[BIRTH_WEIGHT_UNITS],[SPINAL_CONDITION_CODES])"
            strSql = strSql & " VALUES (@PTID, @CASEID, @PROVIDER, @FACILITY, @LOCATION, @POS, @CATEGORY1, @CATEGORY2, @BILL_PATIENT, @DX1, @DX2, @DX3, @DX4, "
            strSql = strSql & "@DX5, @DX6, @DX7, @DX8, @DX9, @DX10, @DX11, @DX12, @CREATED, @DATE_OF_SERVICE, @CHARGES, @PATIENT_PAYMENTS, @PRIMARY_PAYMENTS, @SECONDARY_PAYMENTS, @TERTIARY_PAYMENTS, @ADJUSTMENTS, @BALANCE"
            strSql = strSql & ",@PATIENT_BALANCE,@PRIMARY_BALANCE,@SECONDARY_BALANCE,@TERTIARY_BALANCE,@PRIMARY_STATUS, @SECONDARY_STATUS, @TERTIARY_STATUS, @COPAY, @PRI_INS, @PRI_TYPE, @PRIGRP, @PRIGROUPNAME, @PRIINSID, @PRIINSCLAIM, @PRIAUTH"
            strSql = strSql & ",@PRI_ISSUE_DATE, @PRI_EXP_DATE, @PRI_AUTO_BILL, @PRI_ACCEPT_ASSIGNMENT, @PRI_SUBSCRIBER_RELATIONSHIP, @PRI_SUBSCRIBER_IS, @PRI_SUBSCRIBER_PATIENT"
            strSql = strSql & ",@PRI_SUBSCRIBER_GUARANTOR,@PRI_FREQUENCY,@PRIMARY_CCN,@SEC_INS, @SEC_TYPE, @SECGRP, @SECINSID, @SECGROUPNAME, @SECINSCLAIM, @SECAUTH"
            strSql = strSql & ",@SEC_ISSUE_DATE, @SEC_EXP_DATE, @SEC_AUTO_BILL, @SEC_ACCEPT_ASSIGNMENT, @SEC_SUBSCRIBER_IS, @SEC_SUBSCRIBER_RELATIONSHIP, @SEC_SUBSCRIBER_PATIENT, @SEC_SUBSCRIBER_GUARANTOR, @SEC_MEDICARE_REASON, @SEC_FREQUENCY"
            strSql = strSql & ",@SECONDARY_CCN,@TER_INS, @TER_TYPE, @TERINSID, @TERGRP, @TERINSCLAIM, @TERGROUPNAME, @TER_ISSUE_DATE, @TER_EXP_DATE, @TERAUTH, @TER_AUTO_BILL, @TER_ACCEPT_ASSIGNMENT"
            strSql = strSql & ",@TER_SUBSCRIBER_RELATIONSHIP, @TER_SUBSCRIBER_IS, @TER_SUBSCRIBER_PATIENT, @TER_SUBSCRIBER_GUARANTOR, @TER_FREQUENCY, @TERTIARY_CCN, @REFERRING_PROVIDER, @SUPERVISING_PROVIDER"
            strSql = strSql & ",@PRIMARY_CARE_PROVIDER, @OPERATING_PROVIDER, @PURCHASED_SVC_PROVIDER, @ORDERING_PROVIDER, @EMPLOYER, @ATTORNEY, @ASSIGN_BENEFITS, @RELEASE_INFORMATION, @EPSDT"
            strSql = strSql & ",@FAMILY_PLANNING, @EMPLOYMENT_STATUS, @STUDENT_STATUS, @ACCIDENT_TYPE, @ACCIDENT_STATE, @SPECIAL_PROGRAM_CODE, @MONTHS_TREATED, @RETURN_TO_WORK_TYPE, @BIRTH_WEIGHT"
            strSql = strSql & ",@BIRTH_WEIGHT_UNITS, @SPINAL_CONDITION_CODES); SELECT @@IDENTITY"
        Else
            ' Only this branch changes the event type. The UPDATE text sets no CREATED column, so
            ' a bill's creation time is kept.
            strEventType = "BILL_EDITED"

            strSql = "UPDATE [BILLING_HEADER] SET [PTID] = @PTID,[CASEID] = @CASEID,[PROVIDER] = @PROVIDER,[FACILITY] = @FACILITY,[LOCATION] = @LOCATION, [POS]=@POS, [CATEGORY1] = @CATEGORY1,[CATEGORY2] = @CATEGORY2,"
            strSql = strSql & "[BILL_PATIENT] = @BILL_PATIENT,[DX1] = @DX1,[DX2] = @DX2, [DX3] = @DX3, "
            strSql = strSql & "[DX4] = @DX4, [DX5] = @DX5, [DX6] = @DX6, [DX7] = @DX7, [DX8] = @DX8, [DX9] = @DX9, [DX10] = @DX10, [DX11] = @DX11, [DX12] = @DX12, [DATE_OF_SERVICE] = @DATE_OF_SERVICE, "
            strSql = strSql & "[CHARGES] = @CHARGES, [PATIENT_PAYMENTS] = @PATIENT_PAYMENTS, [PRIMARY_PAYMENTS] = @PRIMARY_PAYMENTS, [SECONDARY_PAYMENTS] = @SECONDARY_PAYMENTS, [TERTIARY_PAYMENTS] = @TERTIARY_PAYMENTS, "
            strSql = strSql & "[ADJUSTMENTS] = @ADJUSTMENTS, [BALANCE] = @BALANCE, [PATIENT_BALANCE] = @PATIENT_BALANCE ,[PRIMARY_BALANCE] = @PRIMARY_BALANCE, [SECONDARY_BALANCE]=@SECONDARY_BALANCE,[TERTIARY_BALANCE]=@TERTIARY_BALANCE"
            strSql = strSql & ",[PRIMARY_STATUS] = @PRIMARY_STATUS,[SECONDARY_STATUS] = @SECONDARY_STATUS,[TERTIARY_STATUS] = @TERTIARY_STATUS,[COPAY] = @COPAY,[PRI_INS] = @PRI_INS"
            strSql = strSql & ",[PRI_TYPE] = @PRI_TYPE,[PRIGRP] = @PRIGRP,[PRIGROUPNAME] = @PRIGROUPNAME,[PRIINSID] = @PRIINSID,[PRIINSCLAIM] = @PRIINSCLAIM,[PRIAUTH] = @PRIAUTH"
            strSql = strSql & ",[PRI_ISSUE_DATE] = @PRI_ISSUE_DATE,[PRI_EXP_DATE] = @PRI_EXP_DATE,[PRI_AUTO_BILL] = @PRI_AUTO_BILL"
            strSql = strSql & ",[PRI_ACCEPT_ASSIGNMENT] = @PRI_ACCEPT_ASSIGNMENT,[PRI_SUBSCRIBER_RELATIONSHIP] = @PRI_SUBSCRIBER_RELATIONSHIP,[PRI_SUBSCRIBER_IS] = @PRI_SUBSCRIBER_IS,[PRI_SUBSCRIBER_PATIENT] = @PRI_SUBSCRIBER_PATIENT"
            strSql = strSql & ",[PRI_SUBSCRIBER_GUARANTOR] = @PRI_SUBSCRIBER_GUARANTOR, [PRI_FREQUENCY]=@PRI_FREQUENCY, [PRIMARY_CCN]= @PRIMARY_CCN, [SEC_INS] = @SEC_INS,[SEC_TYPE] = @SEC_TYPE,[SECGRP] = @SECGRP"
            strSql = strSql & ",[SECINSID] = @SECINSID,[SECGROUPNAME] = @SECGROUPNAME,[SECINSCLAIM] = @SECINSCLAIM,[SECAUTH] = @SECAUTH"
            strSql = strSql & ",[SEC_ISSUE_DATE] = @SEC_ISSUE_DATE,[SEC_EXP_DATE] = @SEC_EXP_DATE,[SEC_AUTO_BILL] = @SEC_AUTO_BILL,[SEC_ACCEPT_ASSIGNMENT] = @SEC_ACCEPT_ASSIGNMENT"
            strSql = strSql & ",[SEC_SUBSCRIBER_IS] = @SEC_SUBSCRIBER_IS,[SEC_SUBSCRIBER_RELATIONSHIP] = @SEC_SUBSCRIBER_RELATIONSHIP,[SEC_SUBSCRIBER_PATIENT] = @SEC_SUBSCRIBER_PATIENT,[SEC_SUBSCRIBER_GUARANTOR] = @SEC_SUBSCRIBER_GUARANTOR, SEC_MEDICARE_REASON=@SEC_MEDICARE_REASON, [SEC_FREQUENCY]=@SEC_FREQUENCY"
            strSql = strSql & ",[SECONDARY_CCN]= @SECONDARY_CCN,[TER_INS] = @TER_INS,[TER_TYPE] = @TER_TYPE,[TERINSID] = @TERINSID,[TERGRP] = @TERGRP,[TERINSCLAIM] = @TERINSCLAIM,[TERGROUPNAME] = @TERGROUPNAME"
            strSql = strSql & ",[TER_ISSUE_DATE] = @TER_ISSUE_DATE,[TER_EXP_DATE] = @TER_EXP_DATE,[TERAUTH] = @TERAUTH,[TER_AUTO_BILL] = @TER_AUTO_BILL,[TER_ACCEPT_ASSIGNMENT] = @TER_ACCEPT_ASSIGNMENT"
            strSql = strSql & ",[TER_SUBSCRIBER_RELATIONSHIP] = @TER_SUBSCRIBER_RELATIONSHIP,[TER_SUBSCRIBER_IS] = @TER_SUBSCRIBER_IS,[TER_SUBSCRIBER_PATIENT] = @TER_SUBSCRIBER_PATIENT,[TER_SUBSCRIBER_GUARANTOR] = @TER_SUBSCRIBER_GUARANTOR, [TER_FREQUENCY]=@TER_FREQUENCY, [TERTIARY_CCN]= @TERTIARY_CCN "
            strSql = strSql & ",[REFERRING_PROVIDER] = @REFERRING_PROVIDER,[SUPERVISING_PROVIDER] = @SUPERVISING_PROVIDER,[PRIMARY_CARE_PROVIDER] = @PRIMARY_CARE_PROVIDER"
            strSql = strSql & ",[OPERATING_PROVIDER] = @OPERATING_PROVIDER,[PURCHASED_SVC_PROVIDER] = @PURCHASED_SVC_PROVIDER,[ORDERING_PROVIDER] = @ORDERING_PROVIDER,[EMPLOYER] = @EMPLOYER"
            strSql = strSql & ",[ATTORNEY] = @ATTORNEY,[ASSIGN_BENEFITS] = @ASSIGN_BENEFITS,[RELEASE_INFORMATION] = @RELEASE_INFORMATION,[EPSDT] = @EPSDT,[FAMILY_PLANNING] = @FAMILY_PLANNING"
            strSql = strSql & ",[EMPLOYMENT_STATUS] = @EMPLOYMENT_STATUS,[STUDENT_STATUS] = @STUDENT_STATUS,[ACCIDENT_TYPE] = @ACCIDENT_TYPE,[ACCIDENT_STATE] = @ACCIDENT_STATE,[SPECIAL_PROGRAM_CODE] = @SPECIAL_PROGRAM_CODE"
            strSql = strSql & ",[MONTHS_TREATED] = @MONTHS_TREATED,[RETURN_TO_WORK_TYPE] = @RETURN_TO_WORK_TYPE,[BIRTH_WEIGHT] = @BIRTH_WEIGHT,[BIRTH_WEIGHT_UNITS] = @BIRTH_WEIGHT_UNITS,[SPINAL_CONDITION_CODES] = @SPINAL_CONDITION_CODES"
            ' @BILLING is added only at the end of the parameter block, just before
            ' ExecuteNonQuery.
            strSql = strSql & " WHERE BILLING = @BILLING"
        End If

        ' One command serves both statements and gets the same parameter set. The branch points
        ' below test the first word of strSql to add the insert-only or update-only parameters.
        ' The Try catches only SqlException, so any other exception leaves the method.
        Using cmd As New SqlCommand(strSql, cnLocal)

            Try
                ' A lookup with no numeric selection is stored as -1 rather than NULL. The same
                ' rule repeats for case, provider, facility and location.
                If IsNumeric(lupPatient.EditValue) = True Then
                    cmd.Parameters.AddWithValue("@PTID", lupPatient.EditValue)
                Else
                    cmd.Parameters.AddWithValue("@PTID", -1)
                End If

                If IsNumeric(lupCase.EditValue) = True Then
                    cmd.Parameters.AddWithValue("@CASEID", lupCase.EditValue)
                Else
                    cmd.Parameters.AddWithValue("@CASEID", -1)
                End If

                If IsNumeric(lupProvider.EditValue) = True Then
                    cmd.Parameters.AddWithValue("@PROVIDER", lupProvider.EditValue)
                Else
                    cmd.Parameters.AddWithValue("@PROVIDER", -1)
                End If

                If IsNumeric(lupFacility.EditValue) = True Then
                    cmd.Parameters.AddWithValue("@FACILITY", lupFacility.EditValue)
                Else
                    cmd.Parameters.AddWithValue("@FACILITY", -1)
                End If

                If IsNumeric(lupLocation.EditValue) = True Then
                    cmd.Parameters.AddWithValue("@LOCATION", lupLocation.EditValue)
                Else
                    cmd.Parameters.AddWithValue("@LOCATION", -1)
                End If

                ' The header POS is the first two characters of row 0's POS after fill-down. For
                ' example, a cell "ABxyz" saves "AB".
                If viewDetails.RowCount > 0 Then
                    cmd.Parameters.AddWithValue("@POS", Convert.ToString(viewDetails.GetRowCellValue(0, "POS")).Substring(0, 2))
                Else
                    cmd.Parameters.AddWithValue("@POS", "")
                End If

                ' The category values go in exactly as the lookups hold them, with no -1 fallback.
                cmd.Parameters.AddWithValue("@CATEGORY1", lupBillingCat1.EditValue)
                cmd.Parameters.AddWithValue("@CATEGORY2", lupBillingCat2.EditValue)

                ' The check box is stored as 1 when checked and 0 otherwise.
                If ckBillPatient.Checked = False Then
                    cmd.Parameters.AddWithValue("@BILL_PATIENT", 0)
                Else
                    cmd.Parameters.AddWithValue("@BILL_PATIENT", 1)
                End If

                ' DX1 to DX12 take the selected diagnosis tokens in selection order, and missing
                ' slots get "". Example: with 3 tokens selected, DX1 to DX3 get their values and
                ' DX4 to DX12 get "". Tokens past the twelfth are not saved.
                For J = 1 To 12
                    If tknDxCodes.SelectedItems.Count >= J Then
                        cmd.Parameters.AddWithValue("@DX" & J, tknDxCodes.SelectedItems(J - 1).Value)
                    Else
                        cmd.Parameters.AddWithValue("@DX" & J, "")
                    End If
                Next

                ' Only the INSERT text refers to @CREATED, so this parameter is added only for a
                ' new bill.
                If strSql.StartsWith("INSERT") Then
                    cmd.Parameters.AddWithValue("@CREATED", Now)
                End If

                ' The header date of service comes from GetEarliestDOS, not from a header control.
                cmd.Parameters.AddWithValue("@DATE_OF_SERVICE", GetEarliestDOS())

                ' A numeric money box is converted with CDec, and anything else is stored as 0, so
                ' a blank box saves as zero rather than NULL. The same rule covers every payment,
                ' adjustment and balance box below.
                If IsNumeric(txtCharges.EditValue) = True Then
                    cmd.Parameters.AddWithValue("@CHARGES", CDec(txtCharges.EditValue))
                Else
                    cmd.Parameters.AddWithValue("@CHARGES", 0)
                End If

                If IsNumeric(txtPatientPayments.EditValue) = True Then
                    cmd.Parameters.AddWithValue("@PATIENT_PAYMENTS", CDec(txtPatientPayments.EditValue))
                Else
                    cmd.Parameters.AddWithValue("@PATIENT_PAYMENTS", 0)
                End If

                If IsNumeric(txtPrimaryPayments.EditValue) = True Then
                    cmd.Parameters.AddWithValue("@PRIMARY_PAYMENTS", CDec(txtPrimaryPayments.EditValue))
                Else
                    cmd.Parameters.AddWithValue("@PRIMARY_PAYMENTS", 0)
                End If

                If IsNumeric(txtSecondaryPayments.EditValue) = True Then
                    cmd.Parameters.AddWithValue("@SECONDARY_PAYMENTS", CDec(txtSecondaryPayments.EditValue))
                Else
                    cmd.Parameters.AddWithValue("@SECONDARY_PAYMENTS", 0)
                End If

                If IsNumeric(txtTertiaryPayments.EditValue) = True Then
                    cmd.Parameters.AddWithValue("@TERTIARY_PAYMENTS", CDec(txtTertiaryPayments.EditValue))
                Else
                    cmd.Parameters.AddWithValue("@TERTIARY_PAYMENTS", 0)
                End If

                If IsNumeric(txtAdjustments.EditValue) = True Then
                    cmd.Parameters.AddWithValue("@ADJUSTMENTS", CDec(txtAdjustments.EditValue))
                Else
                    cmd.Parameters.AddWithValue("@ADJUSTMENTS", 0)
                End If

                If IsNumeric(txtBillingBalance.EditValue) = True Then
                    cmd.Parameters.AddWithValue("@BALANCE", CDec(txtBillingBalance.EditValue))
                Else
                    cmd.Parameters.AddWithValue("@BALANCE", 0)
                End If

                If IsNumeric(txtPatientBalance.EditValue) = True Then
                    cmd.Parameters.AddWithValue("@PATIENT_BALANCE", CDec(txtPatientBalance.EditValue))
                Else
                    cmd.Parameters.AddWithValue("@PATIENT_BALANCE", 0)
                End If

                If IsNumeric(txtPrimaryBalance.EditValue) = True Then
                    cmd.Parameters.AddWithValue("@PRIMARY_BALANCE", CDec(txtPrimaryBalance.EditValue))
                Else
                    cmd.Parameters.AddWithValue("@PRIMARY_BALANCE", 0)
                End If

                If IsNumeric(txtSecondaryBalance.EditValue) = True Then
                    cmd.Parameters.AddWithValue("@SECONDARY_BALANCE", CDec(txtSecondaryBalance.EditValue))
                Else
                    cmd.Parameters.AddWithValue("@SECONDARY_BALANCE", 0)
                End If

                If IsNumeric(txtTertiaryBalance.EditValue) = True Then
                    cmd.Parameters.AddWithValue("@TERTIARY_BALANCE", CDec(txtTertiaryBalance.EditValue))
                Else
                    cmd.Parameters.AddWithValue("@TERTIARY_BALANCE", 0)
                End If

                ' Statuses are stored as strings. Convert.ToString turns a null EditValue into "",
                ' the same value the status checks above treat as no status.
                cmd.Parameters.AddWithValue("@PRIMARY_STATUS", Convert.ToString(cboPrimaryStatus.EditValue))
                cmd.Parameters.AddWithValue("@SECONDARY_STATUS", Convert.ToString(cboSecondaryStatus.EditValue))
                cmd.Parameters.AddWithValue("@TERTIARY_STATUS", Convert.ToString(cboTertiaryStatus.EditValue))

                ' Unlike the other money fields, copay is passed without CDec, so its parameter
                ' type follows whatever type EditValue holds.
                If IsNumeric(txtCoPay.EditValue) = True Then
                    cmd.Parameters.AddWithValue("@COPAY", txtCoPay.EditValue)
                Else
                    cmd.Parameters.AddWithValue("@COPAY", 0)
                End If

                If IsNumeric(lupPrimaryInsurance.EditValue) = True Then
                    ' From here on, parameter names drop the @ prefix. SqlClient adds the @ when
                    ' it is missing, so they still bind to the @ names in the SQL text.
                    cmd.Parameters.AddWithValue("PRI_INS", lupPrimaryInsurance.EditValue)
                Else
                    cmd.Parameters.AddWithValue("PRI_INS", -1)
                End If

                ' The insurance type, ID, group and claim-number fields go in exactly as the
                ' controls hold them, with no fallback.
                cmd.Parameters.AddWithValue("PRI_TYPE", lupPrimaryInsType.EditValue)
                cmd.Parameters.AddWithValue("PRIINSID", txtPrimaryID.Text)
                cmd.Parameters.AddWithValue("PRIGRP", txtPrimaryGroupID.Text)
                cmd.Parameters.AddWithValue("PRIINSCLAIM", txtPrimaryClaimNumber.Text)
                cmd.Parameters.AddWithValue("PRIGROUPNAME", txtPrimaryGroupName.Text)

                ' A date is passed as the picker's text when it parses as a date, and SQL Server
                ' converts the string to the column type. Anything else is stored as NULL. The
                ' secondary and tertiary dates follow the same rule.
                If IsDate(dtpPrimaryIssueDate.Text) Then
                    cmd.Parameters.AddWithValue("PRI_ISSUE_DATE", dtpPrimaryIssueDate.Text)
                Else
                    cmd.Parameters.AddWithValue("PRI_ISSUE_DATE", System.DBNull.Value)
                End If

                If IsDate(dtpPrimaryExpiration.Text) Then
                    cmd.Parameters.AddWithValue("PRI_EXP_DATE", dtpPrimaryExpiration.Text)
                Else
                    cmd.Parameters.AddWithValue("PRI_EXP_DATE", System.DBNull.Value)
                End If
                cmd.Parameters.AddWithValue("PRIAUTH", txtPrimaryAuth.Text)
                ' The auto-bill check box is stored as 1 or 0. The secondary and tertiary flags
                ' follow the same rule but read other check boxes.
                If ckPrimaryAutoReady.Checked Then
                    cmd.Parameters.AddWithValue("PRI_AUTO_BILL", 1)
                Else
                    cmd.Parameters.AddWithValue("PRI_AUTO_BILL", 0)
                End If
                ' Accept-assignment is stored as the combo's SelectedIndex, so the stored number
                ' depends on the order of items in the combo. It is -1 when nothing is selected.
                cmd.Parameters.AddWithValue("PRI_ACCEPT_ASSIGNMENT", cboPrimaryAcceptAssignment.SelectedIndex)

                ' A relationship index of 0 sets all subscriber fields to -1, whatever the other
                ' controls hold. Any other index saves the subscriber-is index and the chosen
                ' patient and guarantor, each -1 when not numeric. The secondary and tertiary
                ' blocks repeat this rule.
                If cboPrimarySubscriberRelationship.SelectedIndex = 0 Then
                    cmd.Parameters.AddWithValue("PRI_SUBSCRIBER_RELATIONSHIP", cboPrimarySubscriberRelationship.SelectedIndex)
                    cmd.Parameters.AddWithValue("PRI_SUBSCRIBER_IS", -1)
                    cmd.Parameters.AddWithValue("PRI_SUBSCRIBER_PATIENT", -1)
                    cmd.Parameters.AddWithValue("PRI_SUBSCRIBER_GUARANTOR", -1)
                Else
                    cmd.Parameters.AddWithValue("PRI_SUBSCRIBER_RELATIONSHIP", cboPrimarySubscriberRelationship.SelectedIndex)
                    cmd.Parameters.AddWithValue("PRI_SUBSCRIBER_IS", cboPrimarySubscriberIs.SelectedIndex)

                    If IsNumeric(lupPrimarySubscriberPatient.EditValue) = True Then
                        cmd.Parameters.AddWithValue("PRI_SUBSCRIBER_PATIENT", lupPrimarySubscriberPatient.EditValue)
                    Else
                        cmd.Parameters.AddWithValue("PRI_SUBSCRIBER_PATIENT", -1)
                    End If

                    If IsNumeric(lupPrimarySubscriberGuarantor.EditValue) = True Then
                        cmd.Parameters.AddWithValue("PRI_SUBSCRIBER_GUARANTOR", lupPrimarySubscriberGuarantor.EditValue)
                    Else
                        cmd.Parameters.AddWithValue("PRI_SUBSCRIBER_GUARANTOR", -1)
                    End If
                End If

                ' The combo position maps to a code string: index 2 gives "8", index 1 gives "7",
                ' and index 0, -1 (nothing selected) or any other index gives "1". Reordering the
                ' combo's items changes what is saved.
                Select Case cboPrimaryClaimFrequency.SelectedIndex
                    Case 2
                        cmd.Parameters.AddWithValue("PRI_FREQUENCY", "8")
                    Case 1
                        cmd.Parameters.AddWithValue("PRI_FREQUENCY", "7")
                    Case Else
                        cmd.Parameters.AddWithValue("PRI_FREQUENCY", "1")
                End Select
                ' Convert.ToString stores a null CCN as "".
                cmd.Parameters.AddWithValue("PRIMARY_CCN", Convert.ToString(txtPrimaryCCN.EditValue))

                ' Secondary insurance repeats the primary block, except that its auto-bill flag
                ' comes from chkCaseSecAutoBill and it also saves SEC_MEDICARE_REASON.
                If IsNumeric(lupSecondaryInsurance.EditValue) = True Then
                    cmd.Parameters.AddWithValue("SEC_INS", lupSecondaryInsurance.EditValue)
                Else
                    cmd.Parameters.AddWithValue("SEC_INS", -1)
                End If

                cmd.Parameters.AddWithValue("SEC_TYPE", lupSecondaryInsType.EditValue)
                cmd.Parameters.AddWithValue("SECINSID", txtSecondaryID.Text)
                cmd.Parameters.AddWithValue("SECGRP", txtSecondaryGroupID.Text)
                cmd.Parameters.AddWithValue("SECINSCLAIM", txtSecondaryClaimNumber.Text)
                cmd.Parameters.AddWithValue("SECGROUPNAME", txtSecondaryGroupName.Text)

                If IsDate(dtpSecondaryIssueDate.Text) Then
                    cmd.Parameters.AddWithValue("SEC_ISSUE_DATE", dtpSecondaryIssueDate.Text)
                Else
                    cmd.Parameters.AddWithValue("SEC_ISSUE_DATE", System.DBNull.Value)
                End If

                If IsDate(dtpSecondaryExpiration.Text) Then
                    cmd.Parameters.AddWithValue("SEC_EXP_DATE", dtpSecondaryExpiration.Text)
                Else
                    cmd.Parameters.AddWithValue("SEC_EXP_DATE", System.DBNull.Value)
                End If

                cmd.Parameters.AddWithValue("SECAUTH", txtSecondaryAuth.Text)

                If chkCaseSecAutoBill.Checked Then
                    cmd.Parameters.AddWithValue("SEC_AUTO_BILL", 1)
                Else
                    cmd.Parameters.AddWithValue("SEC_AUTO_BILL", 0)
                End If

                cmd.Parameters.AddWithValue("SEC_ACCEPT_ASSIGNMENT", cboSecondaryAcceptAssignment.SelectedIndex)

                If cboSecondarySubscriberRelationship.SelectedIndex = 0 Then
                    cmd.Parameters.AddWithValue("SEC_SUBSCRIBER_RELATIONSHIP", cboSecondarySubscriberRelationship.SelectedIndex)
                    cmd.Parameters.AddWithValue("SEC_SUBSCRIBER_IS", -1)
                    cmd.Parameters.AddWithValue("SEC_SUBSCRIBER_PATIENT", -1)
                    cmd.Parameters.AddWithValue("SEC_SUBSCRIBER_GUARANTOR", -1)
                Else
                    cmd.Parameters.AddWithValue("SEC_SUBSCRIBER_RELATIONSHIP", cboSecondarySubscriberRelationship.SelectedIndex)
                    cmd.Parameters.AddWithValue("SEC_SUBSCRIBER_IS", cboSecondarySubscriberIs.SelectedIndex)

                    If IsNumeric(lupSecondarySubscriberPatient.EditValue) = True Then
                        cmd.Parameters.AddWithValue("SEC_SUBSCRIBER_PATIENT", lupSecondarySubscriberPatient.EditValue)
                    Else
                        cmd.Parameters.AddWithValue("SEC_SUBSCRIBER_PATIENT", -1)
                    End If

                    If IsNumeric(lupSecondarySubscriberGuarantor.EditValue) = True Then
                        cmd.Parameters.AddWithValue("SEC_SUBSCRIBER_GUARANTOR", lupSecondarySubscriberGuarantor.EditValue)
                    Else
                        cmd.Parameters.AddWithValue("SEC_SUBSCRIBER_GUARANTOR", -1)
                    End If
                End If

                ' The reason lookup's EditValue is passed as it is, with no -1 default.
                cmd.Parameters.AddWithValue("SEC_MEDICARE_REASON", lupMSPReason.EditValue)

                ' Same index-to-code mapping as the primary frequency: 2 gives "8", 1 gives "7",
                ' and anything else gives "1".
                Select Case cboSecondaryClaimFrequency.SelectedIndex
                    Case 2
                        cmd.Parameters.AddWithValue("SEC_FREQUENCY", "8")
                    Case 1
                        cmd.Parameters.AddWithValue("SEC_FREQUENCY", "7")
                    Case Else
                        cmd.Parameters.AddWithValue("SEC_FREQUENCY", "1")
                End Select

                cmd.Parameters.AddWithValue("SECONDARY_CCN", Convert.ToString(txtSecondaryCCN.EditValue))

                ' Tertiary insurance repeats the secondary block without the reason field, and
                ' takes its auto-bill flag from chkCaseTerAutoBill.
                If IsNumeric(lupTertiaryInsurance.EditValue) = True Then
                    cmd.Parameters.AddWithValue("TER_INS", lupTertiaryInsurance.EditValue)
                Else
                    cmd.Parameters.AddWithValue("TER_INS", -1)
                End If

                cmd.Parameters.AddWithValue("TER_TYPE", lupTertiaryInsType.EditValue)
                cmd.Parameters.AddWithValue("TERINSID", txtTertiaryID.Text)
                cmd.Parameters.AddWithValue("TERGRP", txtTertiaryGroupID.Text)
                cmd.Parameters.AddWithValue("TERINSCLAIM", txtTertiaryClaimNumber.Text)
                cmd.Parameters.AddWithValue("TERGROUPNAME", txtTertiaryGroupName.Text)
                If IsDate(dtpTertiaryIssueDate.Text) = True Then
                    cmd.Parameters.AddWithValue("TER_ISSUE_DATE", dtpTertiaryIssueDate.Text)
                Else
                    cmd.Parameters.AddWithValue("TER_ISSUE_DATE", System.DBNull.Value)
                End If

                If IsDate(dtpTertiaryExpiration.Text) = True Then
                    cmd.Parameters.AddWithValue("TER_EXP_DATE", dtpTertiaryExpiration.Text)
                Else
                    cmd.Parameters.AddWithValue("TER_EXP_DATE", System.DBNull.Value)
                End If

                cmd.Parameters.AddWithValue("TERAUTH", txtTertiaryAuth.Text)

                If chkCaseTerAutoBill.Checked Then
                    cmd.Parameters.AddWithValue("TER_AUTO_BILL", 1)
                Else
                    cmd.Parameters.AddWithValue("TER_AUTO_BILL", 0)
                End If

                cmd.Parameters.AddWithValue("TER_ACCEPT_ASSIGNMENT", cboTertiaryAcceptAssignment.SelectedIndex)

                If cboTertiarySubscriberRelationship.SelectedIndex = 0 Then
                    cmd.Parameters.AddWithValue("TER_SUBSCRIBER_RELATIONSHIP", cboTertiarySubscriberRelationship.SelectedIndex)
                    cmd.Parameters.AddWithValue("TER_SUBSCRIBER_IS", -1)
                    cmd.Parameters.AddWithValue("TER_SUBSCRIBER_PATIENT", -1)
                    cmd.Parameters.AddWithValue("TER_SUBSCRIBER_GUARANTOR", -1)
                Else
                    cmd.Parameters.AddWithValue("TER_SUBSCRIBER_RELATIONSHIP", cboTertiarySubscriberRelationship.SelectedIndex)
                    cmd.Parameters.AddWithValue("TER_SUBSCRIBER_IS", cboTertiarySubscriberIs.SelectedIndex)

                    If IsNumeric(lupTertiarySubscriberPatient.EditValue) = True Then
                        cmd.Parameters.AddWithValue("TER_SUBSCRIBER_PATIENT", lupTertiarySubscriberPatient.EditValue)
                    Else
                        cmd.Parameters.AddWithValue("TER_SUBSCRIBER_PATIENT", -1)
                    End If

                    If IsNumeric(lupTertiarySubscriberGuarantor.EditValue) = True Then
                        cmd.Parameters.AddWithValue("TER_SUBSCRIBER_GUARANTOR", lupTertiarySubscriberGuarantor.EditValue)
                    Else
                        cmd.Parameters.AddWithValue("TER_SUBSCRIBER_GUARANTOR", -1)
                    End If
                End If

                Select Case cboTertiaryClaimFrequency.SelectedIndex
                    Case 2
                        cmd.Parameters.AddWithValue("TER_FREQUENCY", "8")
                    Case 1
                        cmd.Parameters.AddWithValue("TER_FREQUENCY", "7")
                    Case Else
                        cmd.Parameters.AddWithValue("TER_FREQUENCY", "1")
                End Select
                cmd.Parameters.AddWithValue("TERTIARY_CCN", Convert.ToString(txtTertiaryCCN.EditValue))

                ' Each provider, employer and attorney lookup stores -1 when no numeric value is
                ' selected.
                If IsNumeric(lupReferringProvider.EditValue) = True Then
                    cmd.Parameters.AddWithValue("REFERRING_PROVIDER", lupReferringProvider.EditValue)
                Else
                    cmd.Parameters.AddWithValue("REFERRING_PROVIDER", -1)
                End If

                If IsNumeric(lupSupervisingProvider.EditValue) = True Then
                    cmd.Parameters.AddWithValue("SUPERVISING_PROVIDER", lupSupervisingProvider.EditValue)
                Else
                    cmd.Parameters.AddWithValue("SUPERVISING_PROVIDER", -1)
                End If

                If IsNumeric(lupPCP.EditValue) = True Then
                    cmd.Parameters.AddWithValue("PRIMARY_CARE_PROVIDER", lupPCP.EditValue)
                Else
                    cmd.Parameters.AddWithValue("PRIMARY_CARE_PROVIDER", -1)
                End If

                If IsNumeric(lupOperatingProvider.EditValue) = True Then
                    cmd.Parameters.AddWithValue("OPERATING_PROVIDER", lupOperatingProvider.EditValue)
                Else
                    cmd.Parameters.AddWithValue("OPERATING_PROVIDER", -1)
                End If

                If IsNumeric(lupPurchasedServicesProvider.EditValue) = True Then
                    cmd.Parameters.AddWithValue("PURCHASED_SVC_PROVIDER", lupPurchasedServicesProvider.EditValue)
                Else
                    cmd.Parameters.AddWithValue("PURCHASED_SVC_PROVIDER", -1)
                End If

                If IsNumeric(lupOrderingProvider.EditValue) = True Then
                    cmd.Parameters.AddWithValue("ORDERING_PROVIDER", lupOrderingProvider.EditValue)
                Else
                    cmd.Parameters.AddWithValue("ORDERING_PROVIDER", -1)
                End If

                If IsNumeric(lupEmployer.EditValue) = True Then
                    cmd.Parameters.AddWithValue("EMPLOYER", lupEmployer.EditValue)
                Else
                    cmd.Parameters.AddWithValue("EMPLOYER", -1)
                End If

                If IsNumeric(lupAttorney.EditValue) = True Then
                    cmd.Parameters.AddWithValue("ATTORNEY", lupAttorney.EditValue)
                Else
                    cmd.Parameters.AddWithValue("ATTORNEY", -1)
                End If

                ' Benefits assignment and release of information keep only the first character of
                ' the combo text. Blank text stores "".
                If cboBenefitsAssignmentIndicator.Text.Length > 0 Then
                    cmd.Parameters.AddWithValue("ASSIGN_BENEFITS", cboBenefitsAssignmentIndicator.Text.Substring(0, 1))
                Else
                    cmd.Parameters.AddWithValue("ASSIGN_BENEFITS", "")
                End If

                If cboReleaseOfInformationAuthorized.Text.Length > 0 Then
                    cmd.Parameters.AddWithValue("RELEASE_INFORMATION", cboReleaseOfInformationAuthorized.Text.Substring(0, 1))
                Else
                    cmd.Parameters.AddWithValue("RELEASE_INFORMATION", "")
                End If

                ' EPSDT keeps the first two characters and needs at least two. A single character
                ' stores "", the same as blank text.
                If cboEPSDT.Text.Length > 1 Then
                    cmd.Parameters.AddWithValue("EPSDT", cboEPSDT.Text.Substring(0, 2))
                Else
                    cmd.Parameters.AddWithValue("EPSDT", "")
                End If

                If chkFamilyPlanning.Checked Then
                    cmd.Parameters.AddWithValue("FAMILY_PLANNING", 1)
                Else
                    cmd.Parameters.AddWithValue("FAMILY_PLANNING", 0)
                End If

                ' Employment status, student status and accident type are stored as combo indexes,
                ' -1 when nothing is selected.
                cmd.Parameters.AddWithValue("EMPLOYMENT_STATUS", cboEmploymentStatus.SelectedIndex)
                cmd.Parameters.AddWithValue("STUDENT_STATUS", cboStudentStatus.SelectedIndex)
                cmd.Parameters.AddWithValue("ACCIDENT_TYPE", cboAccidentType.SelectedIndex)

                ' The accident state keeps the first two characters in upper case, so "ny" or
                ' "nyc" gives "NY". A single character stores "".
                If txtAccidentState.Text.Length > 1 Then
                    cmd.Parameters.AddWithValue("ACCIDENT_STATE", txtAccidentState.Text.Substring(0, 2).ToUpper)
                Else
                    cmd.Parameters.AddWithValue("ACCIDENT_STATE", "")
                End If

                ' The special program code follows the same rule: two characters in upper case, or
                ' "" when shorter.
                If cboSpecialProgramCode.Text.Length > 1 Then
                    cmd.Parameters.AddWithValue("SPECIAL_PROGRAM_CODE", cboSpecialProgramCode.Text.Substring(0, 2).ToUpper)
                Else
                    cmd.Parameters.AddWithValue("SPECIAL_PROGRAM_CODE", "")
                End If

                ' Months treated falls back to 0 when the up-down value is not numeric.
                If IsNumeric(udMonthsTreated.Value) Then
                    cmd.Parameters.AddWithValue("MONTHS_TREATED", udMonthsTreated.Value)
                Else
                    cmd.Parameters.AddWithValue("MONTHS_TREATED", 0)
                End If

                cmd.Parameters.AddWithValue("RETURN_TO_WORK_TYPE", cboReturnToWorkType.SelectedIndex)

                ' Birth weight is passed as text when numeric and as NULL otherwise, so a blank
                ' box means no weight rather than 0.
                If IsNumeric(txtBirthWeight.Text) = True Then
                    cmd.Parameters.AddWithValue("BIRTH_WEIGHT", txtBirthWeight.Text)
                Else
                    cmd.Parameters.AddWithValue("BIRTH_WEIGHT", System.DBNull.Value)
                End If

                ' Birth weight units are stored as the combo index. The spinal condition codes are
                ' the token editor's EditValue, passed as it is.
                cmd.Parameters.AddWithValue("BIRTH_WEIGHT_UNITS", cboBirthWeightUnits.SelectedIndex)
                cmd.Parameters.AddWithValue("SPINAL_CONDITION_CODES", tknSpinalConditionCodes.EditValue)

                ' The update adds @BILLING last and runs without reading a result. The insert
                ' stores the returned identity in txtBilling, and every later step reads that as
                ' the bill's key.
                If strSql.StartsWith("UPDATE") Then
                    cmd.Parameters.AddWithValue("@BILLING", txtBilling.EditValue)
                    cmd.ExecuteNonQuery()
                Else
                    ' blnLoading is raised while the new key is written into txtBilling and
                    ' lowered right after. It is also lowered in the Catch, so a failed insert
                    ' does not leave it raised.
                    blnLoading = True
                    txtBilling.EditValue = cmd.ExecuteScalar
                    blnLoading = False
                End If

            Catch ex As SqlClient.SqlException
                ' A failed header insert ends the save with False, because the later steps need
                ' the new key. A failed update only shows the message, and the method goes on to
                ' save the lines.
                MsgBox(ex.Message)
                If strSql.StartsWith("INSERT") Then
                    blnLoading = False
                    Return False
                End If
            End Try

        End Using

        'the detail lines
        For I = 0 To viewDetails.RowCount - 1
            ' A line is saved when TRANSACTION_CODE holds any non-blank text, not only numeric
            ' text as in the validation. A numeric UID of 0 or more marks a line already in the
            ' database, and any other line is inserted. AndAlso keeps the comparison from running
            ' on a non-numeric UID.
            If Convert.ToString(viewDetails.GetRowCellValue(I, "TRANSACTION_CODE")) <> "" Then
                If IsNumeric(viewDetails.GetRowCellValue(I, "UID")) = True AndAlso viewDetails.GetRowCellValue(I, "UID") > -1 Then
                    strSql = "UPDATE [Billing_Detail] SET [Billing_Created_Date] = @Billing_Created_Date,[Item_Order] = @Item_Order,[Include_On_CMS] = @Include_On_CMS, [Include_On_UB04] = @Include_On_UB04, [DOS_From] = @DOS_From,[DOS_To] = @DOS_To,[DXPointers] = @DXPointers,[Provider] = @Provider"
                    strSql = strSql & ",[TRANSACTION_CODE] = @TRANSACTION_CODE,[CPT] = @CPT,[CPT_Description] = @CPT_Description,[Revenue_Code] = @Revenue_Code,[CPT_UB04] = @CPT_UB04,[M1] = @M1,[M2] = @M2,[M3] = @M3,[M4] = @M4"
                    strSql = strSql & ",[POS] = @POS,[Amount] = @Amount,[Units] = @Units,[Extended] = @Extended,[Expected] = @Expected,[Taxable] = @Taxable,[Anesthesia_Minutes] = @Anesthesia_Minutes,[Patient_Portion] = @Patient_Portion"
                    strSql = strSql & ",[Payment_Method] = @Payment_Method,[Check_Number] = @Check_Number,[Reason_Code] = @Reason_Code,[Note] = @Note,[Print_Note_Statement] = @Print_Note_Statement,[Print_Note_Claim] = @Print_Note_Claim"
                    strSql = strSql & ",[Patient_Payments] = @Patient_Payments,[Insurance_Payments] = @Insurance_Payments,[Adjustments] = @Adjustments,[Balance] = @Balance,[Charge_Patient_Only] = @Charge_Patient_Only,[RVU] = @RVU"
                    strSql = strSql & ",[NDC_Code] = @NDC_Code,[NDC_Units] = @NDC_Units,[NDC_Unit_Type] = @NDC_Unit_Type,[NDC_Unit_Price] = @NDC_Unit_Price,[NDC_Rx_Number] = @NDC_Rx_Number,[NDC_Rx_Date] = @NDC_Rx_Date,[NDC_Batch_Number] = @NDC_Batch_Number"
                    strSql = strSql & ",[NDC_Prescription_Type] = @NDC_Prescription_Type, [PAY_TYPE] = @PAY_TYPE, [Entered_By] = @Entered_By,[Entered_On] = @Entered_On,[System_Date] = @System_Date"
                    strSql = strSql & " WHERE UID = @UID"
                Else
                    ' Only the insert sets PTID, Chart and Billing, which tie the line to the
                    ' patient and this bill; an update leaves them as stored. CLOSED_BY starts as
                    ' an empty string. The trailing SELECT @@IDENTITY returns the new line's UID.
                    strSql = "INSERT INTO [Billing_Detail] ([PTID],[Chart],[Billing],[Billing_Created_Date],[Item_Order],[Include_On_CMS], [Include_On_UB04], [DOS_From],[DOS_To],[DXPointers],[Provider],[TRANSACTION_CODE],[CPT],[CPT_Description],[Revenue_Code]"
                    strSql = strSql & ",[CPT_UB04],[M1],[M2],[M3],[M4],[POS],[Amount],[Units],[Extended],[Expected],[Taxable],[Anesthesia_Minutes],[Patient_Portion],[Payment_Method],[Check_Number],[Reason_Code],[Note],[Print_Note_Statement],[Print_Note_Claim]"
                    strSql = strSql & ",[Patient_Payments],[Insurance_Payments],[Adjustments],[Balance],[Charge_Patient_Only],[RVU],[NDC_Code],[NDC_Units],[NDC_Unit_Type],[NDC_Unit_Price],[NDC_Rx_Number],[NDC_Rx_Date],[NDC_Batch_Number],[NDC_Prescription_Type]"
                    strSql = strSql & ",[PAY_TYPE],[CLOSED_BY],[Entered_By],[Entered_On],[System_Date]) VALUES "
                    strSql = strSql & "(@PTID, @Chart,@Billing,@Billing_Created_Date,@Item_Order,@Include_On_CMS,@Include_On_UB04,@DOS_From,@DOS_To,@DXPointers,@Provider,@TRANSACTION_CODE,@CPT,@CPT_Description,@Revenue_Code"
                    strSql = strSql & ",@CPT_UB04,@M1,@M2,@M3,@M4,@POS,@Amount,@Units,@Extended,@Expected,@Taxable,@Anesthesia_Minutes,@Patient_Portion,@Payment_Method,@Check_Number,@Reason_Code,@Note,@Print_Note_Statement,@Print_Note_Claim"
                    strSql = strSql & ",@Patient_Payments,@Insurance_Payments,@Adjustments,@Balance,@Charge_Patient_Only,@RVU,@NDC_Code,@NDC_Units,@NDC_Unit_Type,@NDC_Unit_Price,@NDC_Rx_Number,@NDC_Rx_Date,@NDC_Batch_Number,@NDC_Prescription_Type"
                    strSql = strSql & ",@PAY_TYPE,'',@Entered_By,@Entered_On,@System_Date); SELECT @@IDENTITY"
                End If

                Using cmd As New SqlCommand(strSql, cnLocal)
                    If strSql.StartsWith("INSERT") Then
                        cmd.Parameters.AddWithValue("@PTID", lupPatient.EditValue)
                        ' Chart is the patient lookup's display text, while PTID is its value.
                        ' @Billing is the header key, which for a new bill is the identity just
                        ' returned.
                        cmd.Parameters.AddWithValue("@Chart", lupPatient.Text)
                        cmd.Parameters.AddWithValue("@Billing", txtBilling.EditValue)
                    End If

                    ' Every line gets the bill-created picker's date, or the current time when the
                    ' picker holds no date.
                    If IsDate(dtpBillCreatedDate.EditValue) Then
                        cmd.Parameters.AddWithValue("@Billing_Created_Date", dtpBillCreatedDate.EditValue)
                    Else
                        cmd.Parameters.AddWithValue("@Billing_Created_Date", Now)
                    End If

                    ' Item order is the grid position plus one, so skipped rows leave gaps.
                    ' Example: if row 1 of rows 0 to 2 has no code, the saved orders are 1 and 3.
                    cmd.Parameters.AddWithValue("@Item_Order", I + 1)
                    cmd.Parameters.AddWithValue("@Include_On_CMS", viewDetails.GetRowCellValue(I, "Include_On_CMS"))
                    cmd.Parameters.AddWithValue("@Include_On_UB04", viewDetails.GetRowCellValue(I, "Include_On_UB04"))

                    ' Service dates that IsDate does not accept are stored as NULL.
                    If IsDate(viewDetails.GetRowCellValue(I, "DOS_From")) = True Then
                        cmd.Parameters.AddWithValue("@DOS_From", viewDetails.GetRowCellValue(I, "DOS_From"))
                    Else
                        cmd.Parameters.AddWithValue("@DOS_From", System.DBNull.Value)
                    End If

                    If IsDate(viewDetails.GetRowCellValue(I, "DOS_To")) = True Then
                        cmd.Parameters.AddWithValue("@DOS_To", viewDetails.GetRowCellValue(I, "DOS_To"))
                    Else
                        cmd.Parameters.AddWithValue("@DOS_To", System.DBNull.Value)
                    End If

                    cmd.Parameters.AddWithValue("@DXPointers", Convert.ToString(viewDetails.GetRowCellValue(I, "DXPointers")))
                    ' Provider and transaction code go in as the grid holds them. The code columns
                    ' use Convert.ToString, so a null cell saves as "".
                    cmd.Parameters.AddWithValue("@Provider", viewDetails.GetRowCellValue(I, "Provider"))
                    cmd.Parameters.AddWithValue("@TRANSACTION_CODE", viewDetails.GetRowCellValue(I, "TRANSACTION_CODE"))
                    cmd.Parameters.AddWithValue("@CPT", Convert.ToString(viewDetails.GetRowCellValue(I, "CPT")))
                    cmd.Parameters.AddWithValue("@CPT_Description", Convert.ToString(viewDetails.GetRowCellValue(I, "CPT_Description")))
                    cmd.Parameters.AddWithValue("@Revenue_Code", Convert.ToString(viewDetails.GetRowCellValue(I, "Revenue_Code")))
                    cmd.Parameters.AddWithValue("@CPT_UB04", Convert.ToString(viewDetails.GetRowCellValue(I, "CPT_UB04")))
                    cmd.Parameters.AddWithValue("@M1", Convert.ToString(viewDetails.GetRowCellValue(I, "M1")))
                    cmd.Parameters.AddWithValue("@M2", Convert.ToString(viewDetails.GetRowCellValue(I, "M2")))
                    cmd.Parameters.AddWithValue("@M3", Convert.ToString(viewDetails.GetRowCellValue(I, "M3")))
                    cmd.Parameters.AddWithValue("@M4", Convert.ToString(viewDetails.GetRowCellValue(I, "M4")))
                    cmd.Parameters.AddWithValue("@POS", Convert.ToString(viewDetails.GetRowCellValue(I, "POS")))

                    ' Amount falls back to 0 and Units to 1, so a line with no units counts as one
                    ' unit.
                    If IsNumeric(viewDetails.GetRowCellValue(I, "Amount")) = True Then
                        cmd.Parameters.AddWithValue("@Amount", viewDetails.GetRowCellValue(I, "Amount"))
                    Else
                        cmd.Parameters.AddWithValue("@Amount", 0)
                    End If

                    If IsNumeric(viewDetails.GetRowCellValue(I, "Units")) = True Then
                        cmd.Parameters.AddWithValue("@Units", viewDetails.GetRowCellValue(I, "Units"))
                    Else
                        cmd.Parameters.AddWithValue("@Units", 1)
                    End If

                    ' Extended falls back to the grid's Amount. Expected falls back to the grid's
                    ' Extended cell, not to the value chosen here. Example: Amount 50 with
                    ' Extended and Expected blank saves Extended 50 but Expected 0.
                    If IsNumeric(viewDetails.GetRowCellValue(I, "Extended")) = True Then
                        cmd.Parameters.AddWithValue("@Extended", viewDetails.GetRowCellValue(I, "Extended"))
                    ElseIf IsNumeric(viewDetails.GetRowCellValue(I, "Amount")) = True Then
                        cmd.Parameters.AddWithValue("@Extended", viewDetails.GetRowCellValue(I, "Amount"))
                    Else
                        cmd.Parameters.AddWithValue("@Extended", 0)
                    End If

                    If IsNumeric(viewDetails.GetRowCellValue(I, "Expected")) = True Then
                        cmd.Parameters.AddWithValue("@Expected", viewDetails.GetRowCellValue(I, "Expected"))
                    ElseIf IsNumeric(viewDetails.GetRowCellValue(I, "Extended")) = True Then
                        cmd.Parameters.AddWithValue("@Expected", viewDetails.GetRowCellValue(I, "Extended"))
                    Else
                        cmd.Parameters.AddWithValue("@Expected", 0)
                    End If

                    ' Taxable, Patient_Portion, Payment_Method, the print-note flags and
                    ' Charge_Patient_Only have no fallback and go in exactly as the grid holds
                    ' them.
                    cmd.Parameters.AddWithValue("@Taxable", viewDetails.GetRowCellValue(I, "Taxable"))

                    If IsNumeric(viewDetails.GetRowCellValue(I, "Anesthesia_Minutes")) = True Then
                        cmd.Parameters.AddWithValue("@Anesthesia_Minutes", viewDetails.GetRowCellValue(I, "Anesthesia_Minutes"))
                    Else
                        cmd.Parameters.AddWithValue("@Anesthesia_Minutes", 0)
                    End If

                    cmd.Parameters.AddWithValue("@Patient_Portion", viewDetails.GetRowCellValue(I, "Patient_Portion"))
                    cmd.Parameters.AddWithValue("@Payment_Method", viewDetails.GetRowCellValue(I, "Payment_Method"))
                    cmd.Parameters.AddWithValue("@Check_Number", Convert.ToString(viewDetails.GetRowCellValue(I, "Check_Number")))
                    cmd.Parameters.AddWithValue("@Reason_Code", Convert.ToString(viewDetails.GetRowCellValue(I, "Reason_Code")))
                    cmd.Parameters.AddWithValue("@Note", Convert.ToString(viewDetails.GetRowCellValue(I, "Note")))
                    cmd.Parameters.AddWithValue("@Print_Note_Statement", viewDetails.GetRowCellValue(I, "Print_Note_Statement"))
                    cmd.Parameters.AddWithValue("@Print_Note_Claim", viewDetails.GetRowCellValue(I, "Print_Note_Claim"))

                    ' Each payment, adjustment and balance column falls back to 0 when its cell is
                    ' not numeric.
                    If IsNumeric(viewDetails.GetRowCellValue(I, "Patient_Payments")) = True Then
                        cmd.Parameters.AddWithValue("@Patient_Payments", viewDetails.GetRowCellValue(I, "Patient_Payments"))
                    Else
                        cmd.Parameters.AddWithValue("@Patient_Payments", 0)
                    End If

                    If IsNumeric(viewDetails.GetRowCellValue(I, "Insurance_Payments")) = True Then
                        cmd.Parameters.AddWithValue("@Insurance_Payments", viewDetails.GetRowCellValue(I, "Insurance_Payments"))
                    Else
                        cmd.Parameters.AddWithValue("@Insurance_Payments", 0)
                    End If

                    If IsNumeric(viewDetails.GetRowCellValue(I, "Adjustments")) = True Then
                        cmd.Parameters.AddWithValue("@Adjustments", viewDetails.GetRowCellValue(I, "Adjustments"))
                    Else
                        cmd.Parameters.AddWithValue("@Adjustments", 0)
                    End If

                    If IsNumeric(viewDetails.GetRowCellValue(I, "Balance")) = True Then
                        cmd.Parameters.AddWithValue("@Balance", viewDetails.GetRowCellValue(I, "Balance"))
                    Else
                        cmd.Parameters.AddWithValue("@Balance", 0)
                    End If

                    cmd.Parameters.AddWithValue("@Charge_Patient_Only", viewDetails.GetRowCellValue(I, "Charge_Patient_Only"))

                    ' RVU, NDC units and NDC unit price fall back to 0. The NDC text fields use
                    ' Convert.ToString, so null cells save as "".
                    If IsNumeric(viewDetails.GetRowCellValue(I, "RVU")) = True Then
                        cmd.Parameters.AddWithValue("@RVU", viewDetails.GetRowCellValue(I, "RVU"))
                    Else
                        cmd.Parameters.AddWithValue("@RVU", 0)
                    End If

                    cmd.Parameters.AddWithValue("@NDC_Code", Convert.ToString(viewDetails.GetRowCellValue(I, "NDC_Code")))

                    If IsNumeric(viewDetails.GetRowCellValue(I, "NDC_Units")) = True Then
                        cmd.Parameters.AddWithValue("@NDC_Units", viewDetails.GetRowCellValue(I, "NDC_Units"))
                    Else
                        cmd.Parameters.AddWithValue("@NDC_Units", 0)
                    End If

                    cmd.Parameters.AddWithValue("@NDC_Unit_Type", Convert.ToString(viewDetails.GetRowCellValue(I, "NDC_Unit_Type")))

                    If IsNumeric(viewDetails.GetRowCellValue(I, "NDC_Unit_Price")) = True Then
                        cmd.Parameters.AddWithValue("@NDC_Unit_Price", viewDetails.GetRowCellValue(I, "NDC_Unit_Price"))
                    Else
                        cmd.Parameters.AddWithValue("@NDC_Unit_Price", 0)
                    End If

                    cmd.Parameters.AddWithValue("@NDC_Rx_Number", Convert.ToString(viewDetails.GetRowCellValue(I, "NDC_Rx_Number")))

                    ' An NDC prescription date that IsDate does not accept is stored as NULL.
                    If IsDate(viewDetails.GetRowCellValue(I, "NDC_Rx_Date")) = True Then
                        cmd.Parameters.AddWithValue("@NDC_Rx_Date", viewDetails.GetRowCellValue(I, "NDC_Rx_Date"))
                    Else
                        cmd.Parameters.AddWithValue("@NDC_Rx_Date", DBNull.Value)
                    End If

                    cmd.Parameters.AddWithValue("@NDC_Batch_Number", Convert.ToString(viewDetails.GetRowCellValue(I, "NDC_Batch_Number")))
                    cmd.Parameters.AddWithValue("@NDC_Prescription_Type", Convert.ToString(viewDetails.GetRowCellValue(I, "NDC_Prescription_Type")))
                    cmd.Parameters.AddWithValue("@PAY_TYPE", Convert.ToString(viewDetails.GetRowCellValue(I, "PAY_TYPE")))

                    ' An existing Entered_By and Entered_On are kept, so a later save does not
                    ' change who entered a line or when. New lines get the current user from
                    ' frmMain2 and the current time. System_Date is reset to now on every save.
                    If Convert.ToString(viewDetails.GetRowCellValue(I, "Entered_By")) <> "" Then
                        cmd.Parameters.AddWithValue("@Entered_By", Convert.ToString(viewDetails.GetRowCellValue(I, "Entered_By")))
                    Else
                        cmd.Parameters.AddWithValue("@Entered_By", frmMain2.lblCurrentUser.Text)
                    End If

                    If IsDate(viewDetails.GetRowCellValue(I, "Entered_On")) = True Then
                        cmd.Parameters.AddWithValue("@Entered_On", viewDetails.GetRowCellValue(I, "Entered_On"))
                    Else
                        cmd.Parameters.AddWithValue("@Entered_On", Now)
                    End If

                    cmd.Parameters.AddWithValue("@System_Date", Now)

                    ' An inserted line's new UID is written back into the grid. A later save then
                    ' updates that line instead of inserting it again, and the allocation step
                    ' below can look the UID up. @UID is added only for the update, because the
                    ' insert text does not use it.
                    Try
                        If strSql.StartsWith("INSERT") Then
                            viewDetails.SetRowCellValue(I, "UID", cmd.ExecuteScalar)
                        Else
                            cmd.Parameters.AddWithValue("@UID", viewDetails.GetRowCellValue(I, "UID"))
                            cmd.ExecuteNonQuery()
                        End If
                    Catch ex As SqlClient.SqlException
                        ' A failed line shows its message and the loop moves on to the next row,
                        ' so one bad line does not stop the others.
                        MsgBox(ex.Message)
                    End Try
                End Using

            End If
        Next

        'claim dates
        flxClaimDates.CommitEdit(DataGridViewDataErrorContexts.Commit)

        ' The CommitEdit call pushes any cell still being edited into its value, so these reads
        ' see what the user typed. A row with a numeric UID already exists and is updated. Other
        ' rows are inserted only when they have both a qualifier and a From date, so blank rows
        ' are skipped.
        For Each row As DataGridViewRow In flxClaimDates.Rows
            If IsNumeric(row.Cells(colDateUID.Index).Value) Then
                ' The update rewrites the type and both dates by UID. A From or To value that
                ' IsDate does not accept is stored as NULL.
                Using cmd As New SqlCommand("UPDATE [CLAIM_DATES] SET [DATE_TYPE] = @DATE_TYPE,[DATE_FROM] = @DATE_FROM,[DATE_TO] = @DATE_TO WHERE UID=@UID", cnLocal)
                    cmd.Parameters.AddWithValue("@DATE_TYPE", Convert.ToString(row.Cells(colDateQualifiers.Index).Value))

                    If IsDate(row.Cells(colDateFrom.Index).Value) = True Then
                        cmd.Parameters.AddWithValue("@DATE_FROM", row.Cells(colDateFrom.Index).Value)
                    Else
                        cmd.Parameters.AddWithValue("@DATE_FROM", DBNull.Value)
                    End If

                    If IsDate(row.Cells(colDateTo.Index).Value) = True Then
                        cmd.Parameters.AddWithValue("@DATE_TO", row.Cells(colDateTo.Index).Value)
                    Else
                        cmd.Parameters.AddWithValue("@DATE_TO", DBNull.Value)
                    End If

                    cmd.Parameters.AddWithValue("@UID", row.Cells(colDateUID.Index).Value)

                    Try
                        cmd.ExecuteNonQuery()
                    Catch ex As Exception
                        MsgBox(ex.Message)
                    End Try

                End Using
            Else
                If Convert.ToString(row.Cells(colDateQualifiers.Index).Value) <> "" And IsDate(row.Cells(colDateFrom.Index).Value) = True Then
                    ' The insert ties the date to the patient and case, not to the bill; the bill
                    ' link is the separate xref row written below. The returned identity goes back
                    ' into the UID cell, which the link step reads.
                    Using cmd As New SqlCommand("INSERT INTO [CLAIM_DATES] ([PTID],[CASEUID],[DATE_TYPE],[DATE_FROM],[DATE_TO]) VALUES (@PTID,@CASEUID,@DATE_TYPE,@DATE_FROM,@DATE_TO); SELECT @@IDENTITY", cnLocal)
                        cmd.Parameters.AddWithValue("@PTID", lupPatient.EditValue)
                        cmd.Parameters.AddWithValue("@CASEUID", lupCase.EditValue)
                        cmd.Parameters.AddWithValue("@DATE_TYPE", Convert.ToString(row.Cells(colDateQualifiers.Index).Value))

                        ' The condition above already requires a From date, so in this branch From
                        ' is always a date. To may still be NULL.
                        If IsDate(row.Cells(colDateFrom.Index).Value) = True Then
                            cmd.Parameters.AddWithValue("@DATE_FROM", row.Cells(colDateFrom.Index).Value)
                        Else
                            cmd.Parameters.AddWithValue("@DATE_FROM", DBNull.Value)
                        End If

                        If IsDate(row.Cells(colDateTo.Index).Value) = True Then
                            cmd.Parameters.AddWithValue("@DATE_TO", row.Cells(colDateTo.Index).Value)
                        Else
                            cmd.Parameters.AddWithValue("@DATE_TO", DBNull.Value)
                        End If

                        Try
                            row.Cells(colDateUID.Index).Value = cmd.ExecuteScalar
                        Catch ex As Exception
                            MsgBox(ex.Message)
                        End Try

                    End Using
                End If
            End If

            ' A ticked include box links the date to this bill. IF NOT EXISTS keeps a repeated
            ' save from adding a second link.
            If row.Cells(colDateInclude.Index).Value = True Then
                Using cmd As New SqlCommand("IF NOT EXISTS(SELECT UID FROM [CLAIM_DATES_XREF] WHERE DATE_UID=@UID AND BILLING=@BILLING) INSERT INTO [CLAIM_DATES_XREF] ([DATE_UID],[BILLING]) VALUES (@UID,@BILLING)", cnLocal)
                    cmd.Parameters.AddWithValue("@UID", row.Cells(colDateUID.Index).Value)
                    ' txtBilling.Text holds the header key here, whether the bill was just
                    ' inserted or already existed.
                    cmd.Parameters.AddWithValue("@BILLING", txtBilling.Text)

                    Try
                        cmd.ExecuteNonQuery()
                    Catch ex As Exception
                        MsgBox(ex.Message)
                    End Try
                End Using
            Else
                ' An unticked box removes this bill's link for a saved date. A row without a
                ' numeric UID was never stored, so it has no link to remove.
                If IsNumeric(row.Cells(colDateUID.Index).Value) Then
                    Using cmd As New SqlCommand("DELETE FROM [CLAIM_DATES_XREF] WHERE [DATE_UID]=@UID AND BILLING=@BILLING", cnLocal)
                        cmd.Parameters.AddWithValue("@UID", row.Cells(colDateUID.Index).Value)
                        cmd.Parameters.AddWithValue("@BILLING", txtBilling.Text)

                        Try
                            cmd.ExecuteNonQuery()
                        Catch ex As Exception
                            MsgBox(ex.Message)
                        End Try
                    End Using
                End If
            End If
        Next

        'payment application
        strSql = "DELETE FROM [dbo].[PAYMENT_APPLICATION] WHERE BILLING = @BILLING;" & vbCrLf
        ' The bill's allocations are rebuilt in one batch. The DELETE clears every stored row for
        ' the bill, then one INSERT is appended for each row of tblPaymentApplication. Example:
        ' two rows produce @CHG_UID0, @PMT_UID0 and @AMOUNT0, then @CHG_UID1, @PMT_UID1 and
        ' @AMOUNT1, sharing @PTID and @BILLING.
        Using cmd As New SqlCommand("", cnLocal)
            Dim intRow As Integer = 0
            For Each row As DataRow In tblPaymentApplication.Rows
                strSql = strSql & "INSERT INTO [PAYMENT_APPLICATION] ([PTID],[BILLING],[CHG_UID],[PMT_UID],[AMOUNT]) VALUES (@PTID,@BILLING,@CHG_UID" & intRow & ",@PMT_UID" & intRow & ",@AMOUNT" & intRow & ");" & vbCrLf
                ' CHARGE_ROW and PAYMENT_ROW hold grid row positions. The UIDs are read from the
                ' grid after the line step has written back the UIDs of newly inserted lines, so
                ' new lines resolve to real keys.
                cmd.Parameters.AddWithValue("@CHG_UID" & intRow, viewDetails.GetRowCellValue(row("CHARGE_ROW"), "UID"))
                cmd.Parameters.AddWithValue("@PMT_UID" & intRow, viewDetails.GetRowCellValue(row("PAYMENT_ROW"), "UID"))
                cmd.Parameters.AddWithValue("@AMOUNT" & intRow, row("AMOUNT"))
                intRow += 1
            Next
            ' Only the INSERT statements use @PTID, so it is added only when at least one was
            ' appended. With an empty table the batch just deletes the bill's existing
            ' allocations.
            If intRow > 0 Then
                cmd.Parameters.AddWithValue("@PTID", lupPatient.EditValue)
            End If
            ' @BILLING is always added because the DELETE uses it.
            cmd.Parameters.AddWithValue("@BILLING", txtBilling.Text)
            cmd.CommandText = strSql
            Try
                cmd.ExecuteNonQuery()
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Using

        'update the balances on the patient
        strSql = "UPDATE PATIENT Set PATIENT_BALANCE=(Select SUM(ISNULL(PATIENT_BALANCE, 0)) FROM BILLING_HEADER WHERE PTID=@PTID)"
        ' Each patient balance is the sum of that column over all the patient's bills, including
        ' the one just saved. ISNULL counts a NULL bill balance as 0.
        strSql = strSql & ",PRIMARY_BALANCE=(Select SUM(ISNULL(PRIMARY_BALANCE, 0)) FROM BILLING_HEADER WHERE PTID=@PTID)"
        strSql = strSql & ",SECONDARY_BALANCE=(Select SUM(ISNULL(SECONDARY_BALANCE, 0)) FROM BILLING_HEADER WHERE PTID=@PTID)"
        strSql = strSql & ",TERTIARY_BALANCE=(Select SUM(ISNULL(TERTIARY_BALANCE, 0)) FROM BILLING_HEADER WHERE PTID=@PTID) WHERE UID=@PTID"
        ' The patient lookup value both selects the patient's bills and matches the patient row by
        ' UID.
        Using cmd As New SqlCommand(strSql, cnLocal)
            Try
                cmd.Parameters.AddWithValue("@PTID", lupPatient.EditValue)
                cmd.ExecuteNonQuery()
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Using

        ' NEW_PATIENT_DATE is set only while it is NULL, to the earliest header date of service
        ' across the patient's bills. Once set, later saves leave it unchanged.
        strSql = "UPDATE PATIENT SET [NEW_PATIENT_DATE] = (SELECT MIN(DATE_OF_SERVICE) FROM BILLING_HEADER WHERE PTID=@PTID) WHERE UID=@PTID AND [NEW_PATIENT_DATE] IS NULL"
        Using cmd As New SqlCommand(strSql, cnLocal)
            Try
                cmd.Parameters.AddWithValue("@PTID", lupPatient.EditValue)
                cmd.ExecuteNonQuery()
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Using

        ' CInt needs txtBilling to hold a numeric key. The insert path sets one, and the update
        ' path was taken only because the key was already numeric.
        WriteBillingHx(CInt(txtBilling.Text), 0, strEventType, "", "", "", "")
        ' After a completed save the form returns to the charges and payments tab, focuses the
        ' patient lookup and disables the Save button.
        tabsDetails.SelectedTabPage = lcgChargesAndPayments
        lupPatient.Focus()
        cmdSave.Enabled = False
        Return True
    End Function

End Class
