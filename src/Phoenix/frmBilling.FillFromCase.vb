' Fills the billing form's case-related controls from the database for one patient case. It reads
' the case row together with the default provider from PREFERENCES and the fee schedule of the
' case's primary insurance. It then loads up to twelve diagnosis codes that are active on the
' reference date, and finally the case's claim dates into the grid. blnLoading stays True for the
' whole load, so the form's other handlers can tell these changes apart from user edits. Each
' query catches its own errors and shows them in a message box, so a failure in one step does not
' stop the steps after it.
Imports DevExpress.Spreadsheet
Imports System.Data.SqlClient
Imports Rebex.Net
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.Utils
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Columns
Imports System.Drawing
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraReports.UI
Imports System.ComponentModel
Imports Microsoft.VisualBasic.FileIO.FileSystem

Partial Public Class frmBilling
    Inherits System.Windows.Forms.Form

#Region "Methods"

    ''' <summary>
    ''' iCaseUID is the Patient_Case UID, and every query runs on cnLocal. Many fields are only
    ''' assigned when the stored value is usable. Controls that are skipped keep whatever they held
    ''' before, including values left from a previously loaded case.
    ''' </summary>
    Private Sub FillFieldsFromCase(iCaseUID As Integer)
        ' Set before any control changes, so change handlers that check the flag ignore the values
        ' this method assigns.
        blnLoading = True
        ' The LEFT OUTER JOIN keeps the case row even when it has no matching primary insurance.
        ' In that case Fee_Schedule comes back NULL, which later sets iFeeSchedule to -1. The
        ' DEFAULT_PROVIDER subquery takes the first PREFERENCES row it finds.
        Using cmd As New SqlCommand("SELECT (SELECT TOP (1) DEFAULT_PROVIDER FROM PREFERENCES) AS DEFAULT_PROVIDER, " _
                                     & "Patient_Case.*, INSURANCE.Fee_Schedule " _
                                     & "FROM Patient_Case LEFT OUTER JOIN " _
                                     & "INSURANCE ON Patient_Case.PRI_INS = INSURANCE.UID " _
                                     & "WHERE Patient_Case.UID=@UID", cnLocal)
            cmd.Parameters.AddWithValue("@UID", iCaseUID)
            Try
                Using rdr As SqlDataReader = cmd.ExecuteReader
                    ' The reader only yields rows whose UID matches. If there are none, the loop
                    ' body never runs and every control keeps its current value. If any statement
                    ' in the loop throws, the fields after it are left unloaded and control jumps
                    ' to the Catch.
                    Do While rdr.Read
                        ' IsNumeric returns False for DBNull, so a NULL copay leaves the text box
                        ' unchanged.
                        If IsNumeric(rdr("COPAY")) Then txtCoPay.Text = rdr("COPAY")
                        ' A missing, non-numeric or negative provider falls back to the
                        ' preferences default. For example, PROVIDER = -1 selects
                        ' DEFAULT_PROVIDER.
                        If IsNumeric(rdr("PROVIDER")) AndAlso rdr("PROVIDER") > -1 Then
                            lupProvider.EditValue = rdr("PROVIDER")
                        Else
                            lupProvider.EditValue = rdr("DEFAULT_PROVIDER")
                        End If
                        If IsNumeric(rdr("PRI_INS")) Then lupPrimaryInsurance.EditValue = rdr("PRI_INS")
                        ' iFeeSchedule is form-level state, and -1 means the primary insurance has
                        ' no fee schedule.
                        If IsNumeric(rdr("FEE_SCHEDULE")) Then
                            iFeeSchedule = rdr("FEE_SCHEDULE")
                        Else
                            iFeeSchedule = -1
                        End If
                        ' Convert.ToString turns DBNull into an empty string, so this one test
                        ' skips both NULL and empty types.
                        If Not Convert.ToString(rdr("PRI_TYPE")) = "" Then lupPrimaryInsType.EditValue = rdr("PRI_TYPE")
                        txtPrimaryID.Text = Convert.ToString(rdr("PRIINSID"))
                        txtPrimaryGroupID.Text = Convert.ToString(rdr("PRIGRP"))
                        txtPrimaryClaimNumber.Text = Convert.ToString(rdr("PRIINSCLAIM"))
                        txtPrimaryGroupName.Text = Convert.ToString(rdr("PRIGROUPNAME"))
                        If IsDate(rdr("PRI_ISSUE_DATE")) Then dtpPrimaryIssueDate.Text = rdr("PRI_ISSUE_DATE")
                        If IsDate(rdr("PRI_EXP_DATE")) Then dtpPrimaryExpiration.Text = rdr("PRI_EXP_DATE")
                        txtPrimaryAuth.Text = Convert.ToString(rdr("PRIAUTH"))
                        ' The box is checked only when the stored value's text is exactly "1".
                        ' Anything else, including NULL, leaves it unchecked.
                        ckPrimaryAutoReady.Checked = (Convert.ToString(rdr("PRI_AUTO_BILL")) = "1")
                        ' The stored integer is used directly as the combo box index, so the order
                        ' of the combo items must match the stored codes.
                        If IsNumeric(rdr("PRI_ACCEPT_ASSIGNMENT")) Then cboPrimaryAcceptAssignment.SelectedIndex = rdr("PRI_ACCEPT_ASSIGNMENT")
                        If IsNumeric(rdr("PRI_SUBSCRIBER_RELATIONSHIP")) Then cboPrimarySubscriberRelationship.SelectedIndex = rdr("PRI_SUBSCRIBER_RELATIONSHIP")
                        If IsNumeric(rdr("PRI_SUBSCRIBER_IS")) Then cboPrimarySubscriberIs.SelectedIndex = rdr("PRI_SUBSCRIBER_IS")
                        ' A NULL subscriber resets the lookup to -1 rather than keeping a stale
                        ' value.
                        If Not IsDBNull(rdr("PRI_SUBSCRIBER_PATIENT")) Then
                            lupPrimarySubscriberPatient.EditValue = rdr("PRI_SUBSCRIBER_PATIENT")
                        Else
                            lupPrimarySubscriberPatient.EditValue = -1
                        End If
                        If Not IsDBNull(rdr("PRI_SUBSCRIBER_GUARANTOR")) Then
                            lupPrimarySubscriberGuarantor.EditValue = rdr("PRI_SUBSCRIBER_GUARANTOR")
                        Else
                            lupPrimarySubscriberGuarantor.EditValue = -1 ' Placeholder value for the Guarantor lookup.
                        End If
                        ' Unlike the primary insurance, the secondary insurance and type are
                        ' assigned as strings, and only when they are not empty.
                        If Not Convert.ToString(rdr("SEC_INS")) = "" Then lupSecondaryInsurance.EditValue = Convert.ToString(rdr("SEC_INS"))
                        If Not Convert.ToString(rdr("SEC_TYPE")) = "" Then lupSecondaryInsType.EditValue = Convert.ToString(rdr("SEC_TYPE"))
                        txtSecondaryID.Text = Convert.ToString(rdr("SECINSID"))
                        txtSecondaryGroupID.Text = Convert.ToString(rdr("SECGRP"))
                        txtSecondaryClaimNumber.Text = Convert.ToString(rdr("SECINSCLAIM"))
                        txtSecondaryGroupName.Text = Convert.ToString(rdr("SECGROUPNAME"))
                        ' The secondary issue date is written as a short-date string, whereas the
                        ' primary dates above are assigned as the raw value.
                        If IsDate(rdr("SEC_ISSUE_DATE")) Then dtpSecondaryIssueDate.Text = FormatDateTime(rdr("SEC_ISSUE_DATE"), DateFormat.ShortDate)
                        If IsDate(rdr("SEC_EXP_DATE")) Then dtpSecondaryExpiration.Text = Convert.ToString(rdr("SEC_EXP_DATE"))
                        txtSecondaryAuth.Text = Convert.ToString(rdr("SECAUTH"))
                        ckSecondaryAutoReady.Checked = (Convert.ToString(rdr("SEC_AUTO_BILL")) = "1")
                        If IsNumeric(rdr("SEC_ACCEPT_ASSIGNMENT")) Then cboSecondaryAcceptAssignment.SelectedIndex = rdr("SEC_ACCEPT_ASSIGNMENT")
                        If IsNumeric(rdr("SEC_SUBSCRIBER_RELATIONSHIP")) Then cboSecondarySubscriberRelationship.SelectedIndex = rdr("SEC_SUBSCRIBER_RELATIONSHIP")
                        If IsNumeric(rdr("SEC_SUBSCRIBER_IS")) Then cboSecondarySubscriberIs.SelectedIndex = rdr("SEC_SUBSCRIBER_IS")
                        If Not IsDBNull(rdr("SEC_SUBSCRIBER_PATIENT")) Then
                            lupSecondarySubscriberPatient.EditValue = rdr("SEC_SUBSCRIBER_PATIENT")
                        Else
                            lupSecondarySubscriberPatient.EditValue = -1
                        End If
                        If Not IsDBNull(rdr("SEC_SUBSCRIBER_GUARANTOR")) Then
                            lupSecondarySubscriberGuarantor.EditValue = rdr("SEC_SUBSCRIBER_GUARANTOR")
                        Else
                            lupSecondarySubscriberGuarantor.EditValue = -1 ' Placeholder value for the Guarantor lookup.
                        End If
                        ' Always assigned, so a NULL reason clears the lookup to an empty string.
                        lupMSPReason.EditValue = Convert.ToString(rdr("SEC_MEDICARE_REASON"))
                        ' Assigned only when the tertiary insurance is numeric, and then passed as
                        ' a string.
                        If IsNumeric(rdr("TER_INS")) Then lupTertiaryInsurance.EditValue = Convert.ToString(rdr("TER_INS"))
                        If Not Convert.ToString(rdr("TER_TYPE")) = "" Then lupTertiaryInsType.EditValue = Convert.ToString(rdr("TER_TYPE"))
                        txtTertiaryID.Text = Convert.ToString(rdr("TERINSID"))
                        txtTertiaryGroupID.Text = Convert.ToString(rdr("TERGRP"))
                        txtTertiaryClaimNumber.Text = Convert.ToString(rdr("TERINSCLAIM"))
                        txtTertiaryGroupName.Text = Convert.ToString(rdr("TERGROUPNAME"))
                        If IsDate(rdr("TER_ISSUE_DATE")) Then dtpTertiaryIssueDate.Text = FormatDateTime(rdr("TER_ISSUE_DATE"), DateFormat.ShortDate)
                        If IsDate(rdr("TER_EXP_DATE")) Then dtpTertiaryExpiration.Text = Convert.ToString(rdr("TER_EXP_DATE"))
                        txtTertiaryAuth.Text = Convert.ToString(rdr("TERAUTH"))
                        ckTertiaryAutoReady.Checked = (Convert.ToString(rdr("TER_AUTO_BILL")) = "1")
                        If IsNumeric(rdr("TER_ACCEPT_ASSIGNMENT")) Then cboTertiaryAcceptAssignment.SelectedIndex = rdr("TER_ACCEPT_ASSIGNMENT")
                        If IsNumeric(rdr("TER_SUBSCRIBER_RELATIONSHIP")) Then cboTertiarySubscriberRelationship.SelectedIndex = rdr("TER_SUBSCRIBER_RELATIONSHIP")
                        If IsNumeric(rdr("TER_SUBSCRIBER_IS")) Then cboTertiarySubscriberIs.SelectedIndex = rdr("TER_SUBSCRIBER_IS")
                        If Not IsDBNull(rdr("TER_SUBSCRIBER_PATIENT")) Then
                            lupTertiarySubscriberPatient.EditValue = rdr("TER_SUBSCRIBER_PATIENT")
                        Else
                            lupTertiarySubscriberPatient.EditValue = -1
                        End If
                        If Not IsDBNull(rdr("TER_SUBSCRIBER_GUARANTOR")) Then
                            lupTertiarySubscriberGuarantor.EditValue = rdr("TER_SUBSCRIBER_GUARANTOR")
                        Else
                            lupTertiarySubscriberGuarantor.EditValue = -1 ' Placeholder value for the Guarantor lookup.
                        End If
                        ' Each provider, employer and attorney lookup below is reset to -1 when
                        ' its value is missing. The insurance lookups above instead keep their
                        ' previous value.
                        If IsNumeric(rdr("REFERRING_PROVIDER")) Then
                            lupReferringProvider.EditValue = rdr("REFERRING_PROVIDER")
                        Else
                            lupReferringProvider.EditValue = -1
                        End If
                        If IsNumeric(rdr("SUPERVISING_PROVIDER")) Then
                            lupSupervisingProvider.EditValue = rdr("SUPERVISING_PROVIDER")
                        Else
                            lupSupervisingProvider.EditValue = -1
                        End If
                        If IsNumeric(rdr("PRIMARY_CARE_PROVIDER")) Then
                            lupPCP.EditValue = rdr("PRIMARY_CARE_PROVIDER")
                        Else
                            lupPCP.EditValue = -1
                        End If
                        If IsNumeric(rdr("OPERATING_PROVIDER")) Then
                            lupOperatingProvider.EditValue = rdr("OPERATING_PROVIDER")
                        Else
                            lupOperatingProvider.EditValue = -1
                        End If
                        If IsNumeric(rdr("PURCHASED_SVC_PROVIDER")) Then
                            lupPurchasedServicesProvider.EditValue = rdr("PURCHASED_SVC_PROVIDER")
                        Else
                            lupPurchasedServicesProvider.EditValue = -1
                        End If
                        If IsNumeric(rdr("ORDERING_PROVIDER")) Then
                            lupOrderingProvider.EditValue = rdr("ORDERING_PROVIDER")
                        Else
                            lupOrderingProvider.EditValue = -1
                        End If

                        If IsNumeric(rdr("EMPLOYER")) Then
                            lupEmployer.EditValue = rdr("EMPLOYER")
                        Else
                            lupEmployer.EditValue = -1
                        End If

                        If IsNumeric(rdr("ATTORNEY")) Then
                            lupAttorney.EditValue = rdr("ATTORNEY")
                        Else
                            lupAttorney.EditValue = -1
                        End If

                        ' Empty or NULL codes leave the previous selection in place.
                        If Not Convert.ToString(rdr("ASSIGN_BENEFITS")) = "" Then
                            With cboBenefitsAssignmentIndicator
                                For i = 0 To .Properties.Items.Count - 1
                                    ' Selects the first item whose text begins with the stored
                                    ' code. For instance, a stored "Y" picks the first item whose
                                    ' text starts with "Y". If no item matches, the selection is
                                    ' unchanged.
                                    If .Properties.Items(i).ToString.StartsWith(rdr("ASSIGN_BENEFITS")) Then
                                        .SelectedIndex = i
                                        Exit For
                                    End If
                                Next
                            End With
                        End If

                        If Not Convert.ToString(rdr("RELEASE_INFORMATION")) = "" Then
                            With cboReleaseOfInformationAuthorized
                                For i = 0 To .Properties.Items.Count - 1
                                    If .Properties.Items(i).ToString.StartsWith(rdr("RELEASE_INFORMATION")) Then
                                        .SelectedIndex = i
                                        Exit For
                                    End If
                                Next
                            End With
                        End If

                        ' Checked only when the stored value reads exactly "1".
                        chkFamilyPlanning.Checked = (Convert.ToString(rdr("FAMILY_PLANNING")) = "1")

                        If IsNumeric(rdr("EMPLOYMENT_STATUS")) Then cboEmploymentStatus.SelectedIndex = rdr("EMPLOYMENT_STATUS")

                        If IsNumeric(rdr("STUDENT_STATUS")) Then cboStudentStatus.SelectedIndex = rdr("STUDENT_STATUS")
                        If IsNumeric(rdr("ACCIDENT_TYPE")) Then cboAccidentType.SelectedIndex = rdr("ACCIDENT_TYPE")
                        txtAccidentState.Text = Convert.ToString(rdr("ACCIDENT_STATE"))
                        If IsNumeric(rdr("SPECIAL_PROGRAM_CODE")) Then cboSpecialProgramCode.SelectedIndex = rdr("SPECIAL_PROGRAM_CODE")
                        ' The stored value goes straight into the control's Value. If the control
                        ' rejects it, the exception reaches the Catch below and the fields after
                        ' it stay unloaded.
                        If IsNumeric(rdr("MONTHS_TREATED")) Then udMonthsTreated.Value = rdr("MONTHS_TREATED")
                        If IsNumeric(rdr("RETURN_TO_WORK_TYPE")) Then cboReturnToWorkType.SelectedIndex = rdr("RETURN_TO_WORK_TYPE")
                        txtBirthWeight.Text = Convert.ToString(rdr("BIRTH_WEIGHT"))
                        If IsNumeric(rdr("BIRTH_WEIGHT_UNITS")) Then cboBirthWeightUnits.SelectedIndex = rdr("BIRTH_WEIGHT_UNITS")

                        ' The whole stored string is handed to the token editor, and NULL becomes
                        ' an empty string.
                        tknSpinalConditionCodes.EditValue = Convert.ToString(rdr("SPINAL_CONDITION_CODES"))
                    Loop
                End Using
            Catch ex As Exception
                ' The error is only reported, and the method continues with the diagnosis and
                ' claim-date loads.
                MsgBox(ex.Message)
            End Try
        End Using

        ' The reference date is the earlier of today and the earliest date of service. For
        ' example, if the earliest service was last month, diagnoses active last month are loaded.
        ' A later earliest date falls back to today.
        Dim dt As Date = Today
        If GetEarliestDOS() < dt Then dt = GetEarliestDOS()
        ' The editor is cleared and given a new list before the query runs. Codes read below are
        ' added to that same list object, which is already the editor's value.
        tknDxCodes.EditValue = Nothing
        Dim bl As New BindingList(Of String)
        tknDxCodes.EditValue = bl
        ' A diagnosis counts when the reference date falls between ONSET and EXPIRATION. A NULL on
        ' either side means that side is open, and rows come out in SORT_ORDER order.
        Using cmd As New SqlCommand("SELECT CODE FROM [CASE_DX] " _
                          & "WHERE (ONSET<=@DATE OR ONSET IS NULL) AND (EXPIRATION >= @DATE OR EXPIRATION IS NULL) " _
                          & "AND CASEID=@CASEID " _
                          & "ORDER BY SORT_ORDER", cnLocal)
            cmd.Parameters.AddWithValue("@DATE", dt)
            cmd.Parameters.AddWithValue("@CASEID", iCaseUID)
            Try
                Using rdr As SqlDataReader = cmd.ExecuteReader
                    Do While rdr.Read()
                        bl.Add(rdr(0).ToString)
                        ' Each code is added before the count is checked, so the loop stops after
                        ' the twelfth code: at that point Count is 12, which exceeds 11.
                        If bl.Count > 11 Then
                            Exit Do
                        End If
                    Loop
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Using

        ' The grid is emptied first so that loading a case twice does not duplicate its rows.
        flxClaimDates.Rows.Clear()
        Using cmd As New SqlCommand("SELECT * FROM CLAIM_DATES WHERE CASEUID=@CASEUID", cnLocal)
            cmd.Parameters.AddWithValue("@CASEUID", iCaseUID)
            Try
                Using rdr As SqlDataReader = cmd.ExecuteReader
                    Do While rdr.Read()
                        Dim NewRow As New DataGridViewRow
                        NewRow.CreateCells(flxClaimDates)
                        ' Dates are stored in the cells as short-date strings, and NULL dates
                        ' leave the cell empty.
                        If Not IsDBNull(rdr("DATE_FROM")) Then NewRow.Cells(colDateFrom.Index).Value = FormatDateTime(rdr("DATE_FROM"), DateFormat.ShortDate)
                        If Not IsDBNull(rdr("DATE_TO")) Then NewRow.Cells(colDateTo.Index).Value = FormatDateTime(rdr("DATE_TO"), DateFormat.ShortDate)
                        NewRow.Cells(colDateQualifiers.Index).Value = rdr("DATE_TYPE").ToString
                        ' lstDateQualifers and lstDateTypes are used as parallel lists: the
                        ' qualifier's position gives the display text. An unknown qualifier leaves
                        ' the type cell empty and the To cell's editability unchanged.
                        If lstDateQualifers.Contains(rdr("DATE_TYPE").ToString) Then
                            NewRow.Cells(colDateType.Index).Value = lstDateTypes.Item(lstDateQualifers.IndexOf(rdr("DATE_TYPE").ToString))
                            ' Only types whose text contains "(Range)" let the user edit the To
                            ' date. Every other type makes that cell read-only and grey.
                            If NewRow.Cells(colDateType.Index).Value.ToString.Contains("(Range)") Then
                                NewRow.Cells(colDateTo.Index).ReadOnly = False
                                NewRow.Cells(colDateTo.Index).Style.BackColor = Color.White
                            Else
                                NewRow.Cells(colDateTo.Index).ReadOnly = True
                                NewRow.Cells(colDateTo.Index).Style.BackColor = Color.Gray
                            End If
                        End If
                        ' The row's UID is kept so the date can be matched back to its CLAIM_DATES
                        ' row.
                        NewRow.Cells(colDateUID.Index).Value = rdr("UID")
                        ' Every loaded date starts out included.
                        NewRow.Cells(colDateInclude.Index).Value = True
                        ' The inner Try reports a row that fails to add under its own caption, and
                        ' the loop goes on with the next row.
                        Try
                            flxClaimDates.Rows.AddRange(New DataGridViewRow() {NewRow})
                        Catch ex As Exception
                            MsgBox(ex.Message, , "Error Loading Claim Dates")
                        End Try
                    Loop
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Using
        ' Cleared only after all three loads have run, so the change handlers see the values from
        ' the whole load as one operation.
        blnLoading = False
    End Sub


#End Region

End Class
