' Fills the billing form from one stored bill. It reads the bill's header row, together with the
' primary insurance's fee schedule and the rendering provider's own supervising provider. Each
' header column is copied into its control, and then three more things are loaded: the detail
' lines into the shared tblDetails table, the case's claim dates into flxClaimDates, and the
' patient's balance on their other bills. The header has to be applied first, because later
' queries read lupCase and lupPatient after they are set. The blnLoading flag stays True for the
' whole fill and is cleared only just before the closing balance calculation.
Partial Public Class frmBilling
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Only row 0 of the header result is ever read. iBilling is an Integer, so the text placed
    ''' into the header and detail SQL is always a plain number.
    ''' </summary>
    Private Sub LoadBill(ByVal iBilling As Integer)
        Dim row As DataGridViewRow
        Dim tblHeader As New DataTable("BILLING_HEADER")

        blnLoading = True

        ' The LEFT OUTER JOINs keep the header row even when PRI_INS or PROVIDER matches nothing;
        ' Fee_Schedule and PROV_SUP_PROV are then DBNull. The provider's SUPERVISING_PROVIDER is
        ' aliased so it does not collide with the header's own SUPERVISING_PROVIDER column that
        ' BILLING_HEADER.* brings in.
        Using cmdLoadHeader As New SqlClient.SqlCommand("SELECT PROVIDER.SUPERVISING_PROVIDER AS PROV_SUP_PROV, INSURANCE.Fee_Schedule, BILLING_HEADER.* " &
                                                        "FROM BILLING_HEADER LEFT OUTER JOIN " &
                                                        "INSURANCE ON BILLING_HEADER.PRI_INS = INSURANCE.UID LEFT OUTER JOIN " &
                                                        "PROVIDER ON BILLING_HEADER.PROVIDER = PROVIDER.UID " &
                                                        "WHERE BILLING =" & iBilling, cnLocal)
            ' If the query fails, the message is shown and tblHeader stays empty, so the row-count
            ' check below also reports the bill as missing and stops.
            Try
                Using reader As SqlClient.SqlDataReader = cmdLoadHeader.ExecuteReader()
                    tblHeader.Load(reader)
                End Using
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Error Loading Billing Header")
            End Try
        End Using

        ' Returns before any control is touched, so an unknown bill number leaves the form showing
        ' whatever it showed before.
        If tblHeader.Rows.Count = 0 Then
            MsgBox("Billing Number " & iBilling & " does not exist")
            Exit Sub
        End If

        ' ToString turns a DBNull patient id into an empty string rather than throwing.
        lupPatient.EditValue = tblHeader.Rows(0).Item("PTID").ToString
        lupCase.EditValue = tblHeader.Rows(0).Item("CASEID")

        ' The bill number goes into both Text and Tag, so the number stays available in Tag even
        ' if the displayed text is edited.
        txtBilling.Text = iBilling
        txtBilling.Tag = iBilling
        lupProvider.EditValue = tblHeader.Rows(0).Item("PROVIDER")

        ' Any non-numeric value, DBNull included, becomes -1, the value this method uses
        ' throughout for "no selection" in lookups.
        If IsNumeric(tblHeader.Rows(0).Item("FACILITY")) Then
            lupFacility.EditValue = tblHeader.Rows(0).Item("FACILITY")
        Else
            lupFacility.EditValue = -1
        End If
        lupLocation.EditValue = tblHeader.Rows(0).Item("LOCATION")

        lupBillingCat1.EditValue = tblHeader.Rows(0).Item("CATEGORY1")
        lupBillingCat2.EditValue = tblHeader.Rows(0).Item("CATEGORY2")

        dtpBillCreatedDate.EditValue = tblHeader.Rows(0).Item("CREATED")

        If tblHeader.Rows(0).Item("BILL_PATIENT") = 1 Then
            ckBillPatient.Checked = True
        Else
            ckBillPatient.Checked = False
        End If

        ' ToString maps DBNull to "", so a status never set shows as blank instead of raising an
        ' error.
        cboPrimaryStatus.EditValue = tblHeader.Rows(0).Item("PRIMARY_STATUS").ToString
        cboSecondaryStatus.EditValue = tblHeader.Rows(0).Item("SECONDARY_STATUS").ToString
        cboTertiaryStatus.EditValue = tblHeader.Rows(0).Item("TERTIARY_STATUS").ToString

        ' Collects DX1 through DX12 in order, skipping null or empty slots, so gaps close up. For
        ' example, DX1 = "A", DX2 null and DX3 = "B" gives the list A, B.
        Dim bldDxCodes As System.ComponentModel.BindingList(Of String) = New System.ComponentModel.BindingList(Of String)()
        For j As Integer = 1 To 12
            If Convert.ToString(tblHeader.Rows(0).Item("DX" & j)) <> "" Then
                bldDxCodes.Add(tblHeader.Rows(0).Item("DX" & j).ToString)
            End If
        Next j
        tknDxCodes.EditValue = bldDxCodes
        ' The diagnosis group opens only when the token editor reports no value after the list is
        ' assigned; otherwise it is collapsed.
        If tknDxCodes.EditValue Is Nothing Then
            lcgDiagnosisCodes.Expanded = True
        Else
            lcgDiagnosisCodes.Expanded = False
        End If

        ' When COPAY is null or non-numeric, txtCoPay is not written, so it keeps whatever text it
        ' already had.
        If IsNumeric(tblHeader.Rows(0).Item("COPAY")) Then
            txtCoPay.Text = tblHeader.Rows(0).Item("COPAY")
        End If

        ' iFeeSchedule comes from the joined INSURANCE row and is updated only when PRI_INS is
        ' set. With no primary insurance it keeps its previous value. "FEE_SCHEDULE" still finds
        ' the "Fee_Schedule" column, because DataTable column lookup falls back to a
        ' case-insensitive match.
        If Convert.ToString(tblHeader.Rows(0).Item("PRI_INS")) <> "" Then
            lupPrimaryInsurance.EditValue = tblHeader.Rows(0).Item("PRI_INS")
            If IsNumeric(tblHeader.Rows(0).Item("FEE_SCHEDULE")) Then
                iFeeSchedule = tblHeader.Rows(0).Item("FEE_SCHEDULE")
            Else
                iFeeSchedule = -1
            End If
        End If
        If Convert.ToString(tblHeader.Rows(0).Item("PRI_TYPE")) <> "" Then
            lupPrimaryInsType.EditValue = tblHeader.Rows(0).Item("PRI_TYPE")
        End If

        txtPrimaryID.Text = Convert.ToString(tblHeader.Rows(0).Item("PRIINSID"))
        txtPrimaryGroupID.Text = Convert.ToString(tblHeader.Rows(0).Item("PRIGRP"))
        txtPrimaryClaimNumber.Text = Convert.ToString(tblHeader.Rows(0).Item("PRIINSCLAIM"))
        txtPrimaryGroupName.Text = Convert.ToString(tblHeader.Rows(0).Item("PRIGROUPNAME"))

        ' Each date goes into its picker only when IsDate accepts it; a null date leaves the
        ' picker unchanged.
        If IsDate(tblHeader.Rows(0).Item("PRI_ISSUE_DATE")) Then dtpPrimaryIssueDate.Text = tblHeader.Rows(0).Item("PRI_ISSUE_DATE")
        If IsDate(tblHeader.Rows(0).Item("PRI_EXP_DATE")) Then dtpPrimaryExpiration.Text = tblHeader.Rows(0).Item("PRI_EXP_DATE")
        txtPrimaryAuth.Text = Convert.ToString(tblHeader.Rows(0).Item("PRIAUTH"))
        ' Comparing the text to "1" treats null, 0 and any other value as not set.
        ckPrimaryAutoReady.Checked = (Convert.ToString(tblHeader.Rows(0).Item("PRI_AUTO_BILL")) = "1")

        ' The stored number is used directly as a list position, so the order of items in each of
        ' these combos must match the codes saved to the database.
        If IsNumeric(tblHeader.Rows(0).Item("PRI_ACCEPT_ASSIGNMENT")) Then
            cboPrimaryAcceptAssignment.SelectedIndex = tblHeader.Rows(0).Item("PRI_ACCEPT_ASSIGNMENT")
        End If
        If IsNumeric(tblHeader.Rows(0).Item("PRI_SUBSCRIBER_RELATIONSHIP")) Then
            cboPrimarySubscriberRelationship.SelectedIndex = tblHeader.Rows(0).Item("PRI_SUBSCRIBER_RELATIONSHIP")
        End If
        If IsNumeric(tblHeader.Rows(0).Item("PRI_SUBSCRIBER_IS")) Then
            cboPrimarySubscriberIs.SelectedIndex = tblHeader.Rows(0).Item("PRI_SUBSCRIBER_IS")
        End If

        ' Unlike the IsNumeric checks, any non-null value is passed to the lookup here; only
        ' DBNull maps to -1.
        If Not IsDBNull(tblHeader.Rows(0).Item("PRI_SUBSCRIBER_PATIENT")) Then
            lupPrimarySubscriberPatient.EditValue = tblHeader.Rows(0).Item("PRI_SUBSCRIBER_PATIENT")
        Else
            lupPrimarySubscriberPatient.EditValue = -1
        End If

        If Not IsDBNull(tblHeader.Rows(0).Item("PRI_SUBSCRIBER_GUARANTOR")) Then
            lupPrimarySubscriberGuarantor.EditValue = tblHeader.Rows(0).Item("PRI_SUBSCRIBER_GUARANTOR")
        Else
            lupPrimarySubscriberGuarantor.EditValue = -1
        End If

        txtPrimaryCCN.EditValue = Convert.ToString(tblHeader.Rows(0).Item("PRIMARY_CCN"))

        ' The secondary insurance and type are given to the lookups as strings, whereas the
        ' primary ones receive the raw column value.
        If Convert.ToString(tblHeader.Rows(0).Item("SEC_INS")) <> "" Then
            lupSecondaryInsurance.EditValue = Convert.ToString(tblHeader.Rows(0).Item("SEC_INS"))
        End If
        If Convert.ToString(tblHeader.Rows(0).Item("SEC_TYPE")) <> "" Then
            lupSecondaryInsType.EditValue = Convert.ToString(tblHeader.Rows(0).Item("SEC_TYPE"))
        End If
        txtSecondaryID.Text = Convert.ToString(tblHeader.Rows(0).Item("SECINSID"))
        txtSecondaryGroupID.Text = Convert.ToString(tblHeader.Rows(0).Item("SECGRP"))
        txtSecondaryClaimNumber.Text = Convert.ToString(tblHeader.Rows(0).Item("SECINSCLAIM"))
        txtSecondaryGroupName.Text = Convert.ToString(tblHeader.Rows(0).Item("SECGROUPNAME"))

        ' The secondary issue date is shown as a short date, while the expiration date is written
        ' as the full converted text.
        If IsDate(tblHeader.Rows(0).Item("SEC_ISSUE_DATE")) Then dtpSecondaryIssueDate.Text = FormatDateTime(tblHeader.Rows(0).Item("SEC_ISSUE_DATE"), DateFormat.ShortDate)
        If IsDate(tblHeader.Rows(0).Item("SEC_EXP_DATE")) Then dtpSecondaryExpiration.Text = Convert.ToString(tblHeader.Rows(0).Item("SEC_EXP_DATE"))
        txtSecondaryAuth.Text = Convert.ToString(tblHeader.Rows(0).Item("SECAUTH"))
        ckSecondaryAutoReady.Checked = (Convert.ToString(tblHeader.Rows(0).Item("SEC_AUTO_BILL")) = "1")

        If IsNumeric(tblHeader.Rows(0).Item("SEC_ACCEPT_ASSIGNMENT")) Then
            cboSecondaryAcceptAssignment.SelectedIndex = tblHeader.Rows(0).Item("SEC_ACCEPT_ASSIGNMENT")
        End If
        If IsNumeric(tblHeader.Rows(0).Item("SEC_SUBSCRIBER_RELATIONSHIP")) Then
            cboSecondarySubscriberRelationship.SelectedIndex = tblHeader.Rows(0).Item("SEC_SUBSCRIBER_RELATIONSHIP")
        End If
        If IsNumeric(tblHeader.Rows(0).Item("SEC_SUBSCRIBER_IS")) Then
            cboSecondarySubscriberIs.SelectedIndex = tblHeader.Rows(0).Item("SEC_SUBSCRIBER_IS")
        End If

        If Not IsDBNull(tblHeader.Rows(0).Item("SEC_SUBSCRIBER_PATIENT")) Then
            lupSecondarySubscriberPatient.EditValue = tblHeader.Rows(0).Item("SEC_SUBSCRIBER_PATIENT")
        Else
            lupSecondarySubscriberPatient.EditValue = -1
        End If

        If Not IsDBNull(tblHeader.Rows(0).Item("SEC_SUBSCRIBER_GUARANTOR")) Then
            lupSecondarySubscriberGuarantor.EditValue = tblHeader.Rows(0).Item("SEC_SUBSCRIBER_GUARANTOR")
        Else
            lupSecondarySubscriberGuarantor.EditValue = -1
        End If
        ' A null Medicare reason becomes "", clearing the lookup rather than leaving an earlier
        ' value.
        lupMSPReason.EditValue = Convert.ToString(tblHeader.Rows(0).Item("SEC_MEDICARE_REASON"))

        txtSecondaryCCN.EditValue = Convert.ToString(tblHeader.Rows(0).Item("SECONDARY_CCN"))

        ' Tertiary insurance is only applied when numeric, so an empty column leaves the lookup as
        ' it was.
        If IsNumeric(tblHeader.Rows(0).Item("TER_INS")) Then
            lupTertiaryInsurance.EditValue = Convert.ToString(tblHeader.Rows(0).Item("TER_INS"))
        End If
        If Convert.ToString(tblHeader.Rows(0).Item("TER_TYPE")) <> "" Then
            lupTertiaryInsType.EditValue = Convert.ToString(tblHeader.Rows(0).Item("TER_TYPE"))
        End If
        txtTertiaryID.Text = Convert.ToString(tblHeader.Rows(0).Item("TERINSID"))
        txtTertiaryGroupID.Text = Convert.ToString(tblHeader.Rows(0).Item("TERGRP"))
        txtTertiaryClaimNumber.Text = Convert.ToString(tblHeader.Rows(0).Item("TERINSCLAIM"))
        txtTertiaryGroupName.Text = Convert.ToString(tblHeader.Rows(0).Item("TERGROUPNAME"))

        If IsDate(tblHeader.Rows(0).Item("TER_ISSUE_DATE")) Then dtpTertiaryIssueDate.Text = FormatDateTime(tblHeader.Rows(0).Item("TER_ISSUE_DATE"), DateFormat.ShortDate)
        If IsDate(tblHeader.Rows(0).Item("TER_EXP_DATE")) Then dtpTertiaryExpiration.Text = Convert.ToString(tblHeader.Rows(0).Item("TER_EXP_DATE"))
        txtTertiaryAuth.Text = Convert.ToString(tblHeader.Rows(0).Item("TERAUTH"))
        ckTertiaryAutoReady.Checked = (Convert.ToString(tblHeader.Rows(0).Item("TER_AUTO_BILL")) = "1")

        If IsNumeric(tblHeader.Rows(0).Item("TER_ACCEPT_ASSIGNMENT")) Then
            cboTertiaryAcceptAssignment.SelectedIndex = tblHeader.Rows(0).Item("TER_ACCEPT_ASSIGNMENT")
        End If
        If IsNumeric(tblHeader.Rows(0).Item("TER_SUBSCRIBER_RELATIONSHIP")) Then
            cboTertiarySubscriberRelationship.SelectedIndex = tblHeader.Rows(0).Item("TER_SUBSCRIBER_RELATIONSHIP")
        End If
        If IsNumeric(tblHeader.Rows(0).Item("TER_SUBSCRIBER_IS")) Then
            cboTertiarySubscriberIs.SelectedIndex = tblHeader.Rows(0).Item("TER_SUBSCRIBER_IS")
        End If

        If Not IsDBNull(tblHeader.Rows(0).Item("TER_SUBSCRIBER_PATIENT")) Then
            lupTertiarySubscriberPatient.EditValue = tblHeader.Rows(0).Item("TER_SUBSCRIBER_PATIENT")
        Else
            lupTertiarySubscriberPatient.EditValue = -1
        End If

        If Not IsDBNull(tblHeader.Rows(0).Item("TER_SUBSCRIBER_GUARANTOR")) Then
            lupTertiarySubscriberGuarantor.EditValue = tblHeader.Rows(0).Item("TER_SUBSCRIBER_GUARANTOR")
        Else
            lupTertiarySubscriberGuarantor.EditValue = -1
        End If

        txtTertiaryCCN.EditValue = Convert.ToString(tblHeader.Rows(0).Item("TERTIARY_CCN"))

        ' Each provider-type lookup, plus employer and attorney, gets -1 when the column is null
        ' or not a number.
        If IsNumeric(tblHeader.Rows(0).Item("REFERRING_PROVIDER")) Then
            lupReferringProvider.EditValue = tblHeader.Rows(0).Item("REFERRING_PROVIDER")
        Else
            lupReferringProvider.EditValue = -1
        End If

        ' The supervising provider uses the bill's own value first, then the rendering provider's
        ' default from the join, then -1. For example, a bill with a null SUPERVISING_PROVIDER
        ' whose provider row has 7 shows 7.
        If IsNumeric(tblHeader.Rows(0).Item("SUPERVISING_PROVIDER")) Then
            lupSupervisingProvider.EditValue = tblHeader.Rows(0).Item("SUPERVISING_PROVIDER")
        ElseIf IsNumeric(tblHeader.Rows(0).Item("PROV_SUP_PROV")) Then
            lupSupervisingProvider.EditValue = tblHeader.Rows(0).Item("PROV_SUP_PROV")
        Else
            lupSupervisingProvider.EditValue = -1
        End If

        If IsNumeric(tblHeader.Rows(0).Item("PRIMARY_CARE_PROVIDER")) Then
            lupPCP.EditValue = tblHeader.Rows(0).Item("PRIMARY_CARE_PROVIDER")
        Else
            lupPCP.EditValue = -1
        End If

        If IsNumeric(tblHeader.Rows(0).Item("OPERATING_PROVIDER")) Then
            lupOperatingProvider.EditValue = tblHeader.Rows(0).Item("OPERATING_PROVIDER")
        Else
            lupOperatingProvider.EditValue = -1
        End If

        If IsNumeric(tblHeader.Rows(0).Item("PURCHASED_SVC_PROVIDER")) Then
            lupPurchasedServicesProvider.EditValue = tblHeader.Rows(0).Item("PURCHASED_SVC_PROVIDER")
        Else
            lupPurchasedServicesProvider.EditValue = -1
        End If

        If IsNumeric(tblHeader.Rows(0).Item("ORDERING_PROVIDER")) Then
            lupOrderingProvider.EditValue = tblHeader.Rows(0).Item("ORDERING_PROVIDER")
        Else
            lupOrderingProvider.EditValue = -1
        End If

        If IsNumeric(tblHeader.Rows(0).Item("EMPLOYER")) Then
            lupEmployer.EditValue = tblHeader.Rows(0).Item("EMPLOYER")
        Else
            lupEmployer.EditValue = -1
        End If

        If IsNumeric(tblHeader.Rows(0).Item("ATTORNEY")) Then
            lupAttorney.EditValue = tblHeader.Rows(0).Item("ATTORNEY")
        Else
            lupAttorney.EditValue = -1
        End If

        ' Selects the first combo item whose text begins with the stored code; for example, a
        ' stored "Y" picks the first item starting with "Y". When nothing matches, SelectedIndex
        ' is left unchanged.
        If Convert.ToString(tblHeader.Rows(0).Item("ASSIGN_BENEFITS")) <> "" Then
            With cboBenefitsAssignmentIndicator
                For i = 0 To .Properties.Items.Count - 1
                    If .Properties.Items(i).ToString.StartsWith(tblHeader.Rows(0).Item("ASSIGN_BENEFITS")) Then
                        .SelectedIndex = i
                        Exit For
                    End If
                Next
            End With
        End If

        If Convert.ToString(tblHeader.Rows(0).Item("RELEASE_INFORMATION")) <> "" Then
            With cboReleaseOfInformationAuthorized
                For i = 0 To .Properties.Items.Count - 1
                    If .Properties.Items(i).ToString.StartsWith(tblHeader.Rows(0).Item("RELEASE_INFORMATION")) Then
                        .SelectedIndex = i
                        Exit For
                    End If
                Next
            End With
        End If
        ' As with the auto-bill flags, only the text "1" checks the box.
        chkFamilyPlanning.Checked = (Convert.ToString(tblHeader.Rows(0).Item("FAMILY_PLANNING")) = "1")

        If IsNumeric(tblHeader.Rows(0).Item("EMPLOYMENT_STATUS")) Then
            cboEmploymentStatus.SelectedIndex = tblHeader.Rows(0).Item("EMPLOYMENT_STATUS")
        End If
        If IsNumeric(tblHeader.Rows(0).Item("STUDENT_STATUS")) Then
            cboStudentStatus.SelectedIndex = tblHeader.Rows(0).Item("STUDENT_STATUS")
        End If
        If IsNumeric(tblHeader.Rows(0).Item("ACCIDENT_TYPE")) Then
            cboAccidentType.SelectedIndex = tblHeader.Rows(0).Item("ACCIDENT_TYPE")
        End If
        txtAccidentState.Text = Convert.ToString(tblHeader.Rows(0).Item("ACCIDENT_STATE"))
        If IsNumeric(tblHeader.Rows(0).Item("SPECIAL_PROGRAM_CODE")) Then
            cboSpecialProgramCode.SelectedIndex = tblHeader.Rows(0).Item("SPECIAL_PROGRAM_CODE")
        End If
        ' The numeric value is assigned to the up-down control as stored, with no clamping to its
        ' range here.
        If IsNumeric(tblHeader.Rows(0).Item("MONTHS_TREATED")) Then
            udMonthsTreated.Value = tblHeader.Rows(0).Item("MONTHS_TREATED")
        End If
        If IsNumeric(tblHeader.Rows(0).Item("RETURN_TO_WORK_TYPE")) Then
            cboReturnToWorkType.SelectedIndex = tblHeader.Rows(0).Item("RETURN_TO_WORK_TYPE")
        End If
        txtBirthWeight.Text = Convert.ToString(tblHeader.Rows(0).Item("BIRTH_WEIGHT"))
        If IsNumeric(tblHeader.Rows(0).Item("BIRTH_WEIGHT_UNITS")) Then
            cboBirthWeightUnits.SelectedIndex = tblHeader.Rows(0).Item("BIRTH_WEIGHT_UNITS")
        End If
        ' The spinal condition codes are passed to the token editor as one string, not as a list
        ' like the diagnosis codes.
        tknSpinalConditionCodes.EditValue = Convert.ToString(tblHeader.Rows(0).Item("SPINAL_CONDITION_CODES"))

        ' Each amount is formatted as currency text with two decimals in the current culture. For
        ' example, 125.5 shows as 125.50 with the culture's currency symbol.
        txtCharges.EditValue = FormatCurrency(tblHeader.Rows(0).Item("CHARGES"), 2)
        txtPatientPayments.EditValue = FormatCurrency(tblHeader.Rows(0).Item("PATIENT_PAYMENTS"), 2)
        txtPrimaryPayments.EditValue = FormatCurrency(tblHeader.Rows(0).Item("PRIMARY_PAYMENTS"), 2)
        txtSecondaryPayments.EditValue = FormatCurrency(tblHeader.Rows(0).Item("SECONDARY_PAYMENTS"), 2)
        txtTertiaryPayments.EditValue = FormatCurrency(tblHeader.Rows(0).Item("TERTIARY_PAYMENTS"), 2)
        txtAdjustments.EditValue = FormatCurrency(tblHeader.Rows(0).Item("ADJUSTMENTS"), 2)
        txtBillingBalance.EditValue = FormatCurrency(tblHeader.Rows(0).Item("BALANCE"), 2)

        'Load bill detail
        tblDetails = New DataTable
        ' sSQLDetail is a form-level SELECT that this method appends a WHERE and ORDER BY to, so
        ' it must not already end in either clause. tblDetails is replaced before loading, and the
        ' grid is rebound to the new table below.
        Using cmdLoadDetail As New SqlClient.SqlCommand(sSQLDetail & " WHERE (Billing_Detail.Billing =" & iBilling & ") ORDER BY Billing_Detail.Item_Order", cnLocal)
            Try
                Using reader As SqlClient.SqlDataReader = cmdLoadDetail.ExecuteReader()
                    tblDetails.Load(reader)
                End Using
            Catch ex As Exception
                ' Reports the full exception text, including the stack, unlike the header load,
                ' which shows only the message.
                MsgBox(ex.ToString, MsgBoxStyle.Exclamation, "Error Loading Billing Detail")
            End Try
        End Using

        ' With auto-increment, read-only and the primary key removed from UID, the grid can add or
        ' edit lines without the table generating or enforcing unique UID values.
        With tblDetails
            .Columns("UID").AutoIncrement = False
            .Columns("UID").ReadOnly = False
            .PrimaryKey = Nothing
        End With
        gridDetails.DataSource = tblDetails
        ' Keeps the grid sorted by ITEM_ORDER, the same order the query returned, so lines added
        ' later fall into item order too.
        viewDetails.Columns("ITEM_ORDER").SortOrder = DevExpress.Data.ColumnSortOrder.Ascending

        'claim dates
        flxClaimDates.Rows.Clear()
        ' Claim dates are picked by the case shown in lupCase, which was set from the header
        ' above, not by the bill number. Because of the left join, a date with several
        ' cross-reference rows appears once for each of them.
        Using cmdClaimDates As New SqlClient.SqlCommand("SELECT * FROM CLAIM_DATES LEFT OUTER JOIN CLAIM_DATES_XREF ON CLAIM_DATES.UID = CLAIM_DATES_XREF.DATE_UID WHERE CASEUID=@CASEUID", cnLocal)
            ' AddWithValue takes the type from lupCase.EditValue, the raw CASEID value assigned
            ' earlier.
            cmdClaimDates.Parameters.AddWithValue("@CASEUID", lupCase.EditValue)
            Try
                Using reader As SqlClient.SqlDataReader = cmdClaimDates.ExecuteReader
                    Do While reader.Read
                        ' CreateCells builds the row's cells from flxClaimDates's own columns, so
                        ' the col*.Index positions used below line up with them.
                        row = New DataGridViewRow
                        row.CreateCells(flxClaimDates)
                        If Not IsDBNull(reader("DATE_FROM")) Then row.Cells(colDateFrom.Index).Value = FormatDateTime(reader("DATE_FROM"), DateFormat.ShortDate)
                        If Not IsDBNull(reader("DATE_TO")) Then row.Cells(colDateTo.Index).Value = FormatDateTime(reader("DATE_TO"), DateFormat.ShortDate)
                        row.Cells(colDateQualifiers.Index).Value = reader("DATE_TYPE").ToString
                        ' lstDateQualifers and lstDateTypes are parallel lists: a qualifier's
                        ' position in the first gives its display name in the second. An unknown
                        ' qualifier leaves the type cell blank and does not change the To cell's
                        ' read-only state.
                        If lstDateQualifers.Contains(reader("DATE_TYPE").ToString) Then
                            row.Cells(colDateType.Index).Value = lstDateTypes.Item(lstDateQualifers.IndexOf(reader("DATE_TYPE").ToString))
                            ' Only types whose name contains "(Range)" keep an editable white To
                            ' date; all other known types make it read-only and gray.
                            If row.Cells(colDateType.Index).Value.ToString.Contains("(Range)") Then
                                row.Cells(colDateTo.Index).ReadOnly = False
                                row.Cells(colDateTo.Index).Style.BackColor = Color.White
                            Else
                                row.Cells(colDateTo.Index).ReadOnly = True
                                row.Cells(colDateTo.Index).Style.BackColor = Color.Gray
                            End If
                        End If
                        row.Cells(colDateUID.Index).Value = reader("UID")
                        ' A date is marked as included whenever its joined cross-reference row has
                        ' a numeric BILLING. With no cross-reference row, BILLING is DBNull and
                        ' the box is left unticked.
                        If IsNumeric(reader("BILLING")) Then
                            row.Cells(colDateInclude.Index).Value = True
                        Else
                            row.Cells(colDateInclude.Index).Value = False
                        End If
                        ' The inner Try lets one row that fails to add report its error while the
                        ' loop moves on to the next date.
                        Try
                            flxClaimDates.Rows.AddRange({row})
                        Catch ex As Exception
                            MsgBox(ex.Message, , "Error Loading Claim Dates")
                        End Try
                    Loop
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Using

        'Get balance for other bills
        If lupPatient.EditValue > -1 Then
            ' ISNULL(SUM(...), 0) returns 0 when the patient has no other bills, so the query
            ' always yields one value. The current bill is excluded so it can be added separately.
            Using cmdAccountBalance As New SqlClient.SqlCommand("SELECT ISNULL(SUM(BALANCE), 0) FROM [Billing_Header] WHERE PTID = @PTID AND BILLING <> @BILLING", cnLocal)
                cmdAccountBalance.Parameters.AddWithValue("@PTID", lupPatient.EditValue)
                cmdAccountBalance.Parameters.AddWithValue("@BILLING", iBilling)
                Try
                    Using reader As SqlClient.SqlDataReader = cmdAccountBalance.ExecuteReader()
                        Do While reader.Read
                            ' The balance of other bills is kept in Tag, not Text, for other code
                            ' on the form to combine with this bill's balance.
                            txtAccountBalance.Tag = reader(0)
                        Loop
                    End Using
                Catch ex As Exception
                    MsgBox(ex.ToString, MsgBoxStyle.Exclamation, "Error Loading Practice Names")
                End Try
            End Using
        End If

        'Load billing history
        LoadBillingHistory()

        'Expand the first tab
        tabsDetails.SelectedTabPage = lcgChargesAndPayments

        'Calculate the new balance
        blnLoading = False
        ' blnLoading is cleared first, so this calculation runs as a normal recalculation; the
        ' "Load Bill" argument tells it where the call came from.
        CalculateLineItemBalances("Load Bill")
        ' Save is disabled after the calculation, so a freshly loaded bill starts with nothing to
        ' save even if the fill and calculation changed controls.
        cmdSave.Enabled = False
    End Sub

End Class
