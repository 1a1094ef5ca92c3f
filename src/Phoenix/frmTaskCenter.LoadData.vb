' Fills the task center's filter and task-detail pickers from the database through cnLocal, then
' resets the task editor to a blank state. LoadSearchLookups loads active insurance and patient
' rows, picklist items and users into form-level DataTables and lists, binds them to paired
' From/To search lookups, and ends by calling LoadTaskGroup. ClearTaskDetailFields depends on
' lstUserUIDs and iCurrentUserUID from LoadSearchLookups, so it must run after that method. Each
' query catches its own exception and shows a message box, so one failed query does not stop the
' lookups after it from loading.
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors.Controls

Partial Public Class frmTaskCenter
    Inherits System.Windows.Forms.Form

#Region "Load Data"

    Private Sub LoadSearchLookups()

        ' ========== INSURANCE ID ==========
        tblIns = New DataTable("Insurance")
        ' Only active insurances are loaded, where INACTIVE is NULL or 0. If the query throws, the
        ' message is shown and tblIns keeps whatever rows it loaded, possibly none. The lookups
        ' below are still bound to it.
        Using cms = New SqlCommand($"SELECT [QCODE],[NAME],[ADDRESS],[CITY],[STATE],[ZIP],[PHONE],[CLAIM_PAYER_ID],[ELIGIBILITY_PAYER_ID] FROM [INSURANCE] WHERE INACTIVE IS NULL OR INACTIVE = 0 ORDER BY QCODE", cnLocal)
            Try
                Using mrd = cms.ExecuteReader
                    tblIns.Load(mrd)
                End Using 'mrd
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Using 'cms

        ' All six insurance From/To lookups share the one tblIns instance. QCODE is both the
        ' display and the value member, so each lookup's EditValue is the insurance code string.
        With sluIns1From.Properties
            .DataSource = tblIns
            .DisplayMember = "QCODE"
            .ValueMember = "QCODE"
        End With

        With sluIns1To.Properties
            .DataSource = tblIns
            .DisplayMember = "QCODE"
            .ValueMember = "QCODE"
        End With

        With sluIns2From.Properties
            .DataSource = tblIns
            .DisplayMember = "QCODE"
            .ValueMember = "QCODE"
        End With

        With sluIns2To.Properties
            .DataSource = tblIns
            .DisplayMember = "QCODE"
            .ValueMember = "QCODE"
        End With

        With sluIns3From.Properties
            .DataSource = tblIns
            .DisplayMember = "QCODE"
            .ValueMember = "QCODE"
        End With

        With sluIns3To.Properties
            .DataSource = tblIns
            .DisplayMember = "QCODE"
            .ValueMember = "QCODE"
        End With

        ' The check payer lookups reuse tblIns but bind to CLAIM_PAYER_ID. Because the table is
        ' not made distinct on that column, a payer ID shared by several insurance rows is listed
        ' once per row.
        With sluCheckPayerIDFrom.Properties
            .DataSource = tblIns
            .DisplayMember = "CLAIM_PAYER_ID"
            .ValueMember = "CLAIM_PAYER_ID"
        End With

        With sluCheckPayerIDTo.Properties
            .DataSource = tblIns
            .DisplayMember = "CLAIM_PAYER_ID"
            .ValueMember = "CLAIM_PAYER_ID"
        End With

        ' ========== INSURANCE CATEGORY ==========
        tblInsCategory = New DataTable("Insurance_Category")
        ' Picklist items with PICKLIST_UID 6 populate tblInsCategory, which all six insurance
        ' category lookups share.
        Using cms = New SqlCommand($"SELECT QCODE, DESCRIPTION FROM PICKLIST_ITEMS WHERE PICKLIST_UID = 6 ORDER BY QCODE", cnLocal)
            Try
                Using mrd = cms.ExecuteReader
                    tblInsCategory.Load(mrd)
                End Using 'mrd
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Using 'cms

        With sluInsuranceCategory1From.Properties
            .DataSource = tblInsCategory
            .DisplayMember = "QCODE"
            .ValueMember = "QCODE"
        End With

        With sluInsuranceCategory1To.Properties
            .DataSource = tblInsCategory
            .DisplayMember = "QCODE"
            .ValueMember = "QCODE"
        End With

        With sluInsuranceCategory2From.Properties
            .DataSource = tblInsCategory
            .DisplayMember = "QCODE"
            .ValueMember = "QCODE"
        End With

        With sluInsuranceCategory2To.Properties
            .DataSource = tblInsCategory
            .DisplayMember = "QCODE"
            .ValueMember = "QCODE"
        End With

        With sluInsuranceCategory3From.Properties
            .DataSource = tblInsCategory
            .DisplayMember = "QCODE"
            .ValueMember = "QCODE"
        End With

        With sluInsuranceCategory3To.Properties
            .DataSource = tblInsCategory
            .DisplayMember = "QCODE"
            .ValueMember = "QCODE"
        End With

        ' ========== PATIENT ==========
        tblPatient = New DataTable("Patient")
        ' Only active patients are loaded, using the same INACTIVE rule as the insurance query.
        Using cms = New SqlCommand($"SELECT [QCODE],[LNAME],[FNAME],[MIDDLE],[ADDRESS],[ADDRESS2],[CITY],[STATE],[ZIP],[DOB] FROM [PATIENT] WHERE INACTIVE IS NULL OR INACTIVE = 0 ORDER BY QCODE", cnLocal)
            Try
                Using mrd = cms.ExecuteReader
                    tblPatient.Load(mrd)
                End Using 'mrd
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Using 'cms

        With sluPatientFrom.Properties
            .DataSource = tblPatient
            .DisplayMember = "QCODE"
            .ValueMember = "QCODE"
        End With

        With sluPatientTo.Properties
            .DataSource = tblPatient
            .DisplayMember = "QCODE"
            .ValueMember = "QCODE"
        End With

        ' ========== PATIENT CATEGORY 1 ==========
        tblPatientCat1 = New DataTable("PATCAT1")
        ' The two patient category tables are filled the same way from PICKLIST_ITEMS, with UIDs 1
        ' and 7.
        Using cms = New SqlCommand($"SELECT QCODE, DESCRIPTION FROM PICKLIST_ITEMS WHERE PICKLIST_UID = 1 ORDER BY QCODE", cnLocal)
            Try
                Using mrd = cms.ExecuteReader
                    tblPatientCat1.Load(mrd)
                End Using 'mrd
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Using 'cms

        With sluPatCat1From.Properties
            .DataSource = tblPatientCat1
            .DisplayMember = "QCODE"
            .ValueMember = "QCODE"
        End With

        With sluPatCat1To.Properties
            .DataSource = tblPatientCat1
            .DisplayMember = "QCODE"
            .ValueMember = "QCODE"
        End With

        ' ========== PATIENT CATEGORY 2 ==========
        tblPatientCat2 = New DataTable("PATCAT2")
        Using cms = New SqlCommand($"SELECT QCODE, DESCRIPTION FROM PICKLIST_ITEMS WHERE PICKLIST_UID = 7 ORDER BY QCODE", cnLocal)
            Try
                Using mrd = cms.ExecuteReader
                    tblPatientCat2.Load(mrd)
                End Using 'mrd
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Using 'cms

        With sluPatCat2From.Properties
            .DataSource = tblPatientCat2
            .DisplayMember = "QCODE"
            .ValueMember = "QCODE"
        End With

        With sluPatCat2To.Properties
            .DataSource = tblPatientCat2
            .DisplayMember = "QCODE"
            .ValueMember = "QCODE"
        End With

        ' ========== BILLING CATEGORY 1 ==========
        tblBillCat1 = New DataTable()
        ' The billing category tables come from picklist UIDs 8 and 9. Their lookups differ from
        ' the others only by the BestFitMode setting.
        Using cms = New SqlCommand($"SELECT QCODE, DESCRIPTION FROM PICKLIST_ITEMS WHERE PICKLIST_UID = 8 ORDER BY QCODE", cnLocal)
            Try
                Using mrd = cms.ExecuteReader
                    tblBillCat1.Load(mrd)
                End Using 'mrd
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Using 'cms

        With sluBillingCat1From.Properties
            .DataSource = tblBillCat1
            .DisplayMember = "QCODE"
            .ValueMember = "QCODE"
            ' BestFitResizePopup fits the popup's columns to their contents and resizes the popup
            ' to match.
            .BestFitMode = BestFitMode.BestFitResizePopup
        End With

        With sluBillingCat1To.Properties
            .DataSource = tblBillCat1
            .DisplayMember = "QCODE"
            .ValueMember = "QCODE"
            .BestFitMode = BestFitMode.BestFitResizePopup
        End With

        ' ========== BILLING CATEGORY 2 ==========
        tblBillCat2 = New DataTable()
        Using cms = New SqlCommand($"SELECT QCODE, DESCRIPTION FROM PICKLIST_ITEMS WHERE PICKLIST_UID = 9 ORDER BY QCODE", cnLocal)
            Try
                Using mrd = cms.ExecuteReader
                    tblBillCat2.Load(mrd)
                End Using 'mrd
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Using 'cms

        With sluBillingCat2From.Properties
            .DataSource = tblBillCat2
            .DisplayMember = "QCODE"
            .ValueMember = "QCODE"
            .BestFitMode = BestFitMode.BestFitResizePopup
        End With

        With sluBillingCat2To.Properties
            .DataSource = tblBillCat2
            .DisplayMember = "QCODE"
            .ValueMember = "QCODE"
            .BestFitMode = BestFitMode.BestFitResizePopup
        End With

        '============ User combobox =============
        lstUserUIDs = New List(Of Integer)
        ' Both user combos begin with an "All" item paired with the sentinel -1 in lstUserUIDs.
        ' This keeps item index i in either combo matched to lstUserUIDs(i). For example, if the
        ' query returns UIDs 12 and 30, the items are All, then the two users, and the list is -1,
        ' 12, 30, so index 2 maps to UID 30.
        cboShowTasksAssignedTo.Properties.Items.Clear()
        cboShowTasksAssignedTo.Properties.Items.Add("All")
        cboAssignTo.Properties.Items.Clear()
        cboAssignTo.Properties.Items.Add("All")
        lstUserUIDs.Add(-1)
        ' Users come from the PHX_SHARED database and are kept only if they have a USER_SECURITY
        ' row. Each user is shown as "QCODE - FULL_NAME".
        Using cms = New SqlCommand($"SELECT UID, QCODE, FULL_NAME FROM PHX_SHARED.DBO.USERS WHERE UID IN (SELECT UID FROM USER_SECURITY) ORDER BY QCODE", cnLocal)
            Try
                Using mrd = cms.ExecuteReader
                    While mrd.Read
                        ' The UID and both combo items are added in the same pass, which preserves
                        ' the index pairing with lstUserUIDs.
                        lstUserUIDs.Add(CInt(mrd(0)))
                        cboShowTasksAssignedTo.Properties.Items.Add(mrd(1).ToString & " - " & mrd(2).ToString)
                        cboAssignTo.Properties.Items.Add(mrd(1).ToString & " - " & mrd(2).ToString)
                        ' The signed-in user is found by matching the main form's current-user
                        ' label to QCODE. If no row matches, iCurrentUserUID keeps the value it
                        ' had before.
                        If frmMain2.lblCurrentUser.Text = mrd(1).ToString Then iCurrentUserUID = CInt(mrd(0))
                    End While
                End Using 'mrd
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Using 'cms

        ' Because the combos and the list were filled in lockstep, the same IndexOf result selects
        ' the current user in both. The sentinel -1 is excluded here, so "All" is not preselected
        ' by this check.
        If iCurrentUserUID > -1 And lstUserUIDs.Contains(iCurrentUserUID) Then
            cboShowTasksAssignedTo.SelectedIndex = lstUserUIDs.IndexOf(iCurrentUserUID)
            cboAssignTo.SelectedIndex = lstUserUIDs.IndexOf(iCurrentUserUID)
        End If

        ' ========== LOAD TASK GROUP ==========
        LoadTaskGroup()

    End Sub

    ''' <summary>
    ''' Rebuilds both task group combos from the distinct groups already used in TASKS. Only the
    ''' filter combo gets a leading "All", since a task's own group must be a real value.
    ''' </summary>
    Private Sub LoadTaskGroup()

        'Task Center - Task Group Combo Box
        cboShowTaskGroup.Properties.Items.Clear()
        cboShowTaskGroup.Properties.Items.Add("All")
        cboTaskGroup.Properties.Items.Clear()
        ' The <> '' filter drops empty groups. NULL groups are also dropped, because comparing
        ' NULL fails in SQL.
        Using cms = New SqlCommand($"SELECT DISTINCT(TASK_GROUP) FROM TASKS WHERE TASK_GROUP <> '' ORDER BY TASK_GROUP", cnLocal)
            Try
                Using mrd = cms.ExecuteReader

                    While mrd.Read

                        cboShowTaskGroup.Properties.Items.Add(mrd(0).ToString)
                        cboTaskGroup.Properties.Items.Add(mrd(0).ToString)

                    End While

                End Using 'mrd
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Using 'cms
        ' HideTextEditor stops typing in cboTaskGroup, so a group can only be picked from the
        ' loaded list.
        cboTaskGroup.Properties.TextEditStyle = TextEditStyles.HideTextEditor

    End Sub

    ''' <summary>
    ''' Returns every field of the task editor to its default before a new task is entered.
    ''' blnLoading is raised for the whole reset so that code checking the flag can treat these
    ''' changes as programmatic rather than user edits.
    ''' </summary>
    Private Sub ClearTaskDetailFields()
        blnLoading = True

        'General Tab
        cboTaskType.EditValue = "Claims"
        ' Whatever EditValue set just above, the selection ends on the first item.
        cboTaskType.SelectedIndex = 0
        ' This line relies on LoadSearchLookups having filled lstUserUIDs. If iCurrentUserUID is
        ' -1, IndexOf finds the sentinel at index 0 and "All" is selected. A UID missing from the
        ' list gives -1, which leaves no selection.
        cboAssignTo.SelectedIndex = lstUserUIDs.IndexOf(iCurrentUserUID)
        cboTaskGroup.EditValue = ""
        cboTaskGroup.Properties.TextEditStyle = TextEditStyles.HideTextEditor
        txtTaskDescription.EditValue = ""
        txtTaskNote.EditValue = ""

        'SQL Tab
        txtAutoSQL.Text = ""
        txtCustomSQL.Text = ""
        ' Auto SQL is the default. Both SQL boxes are disabled further down, so neither can be
        ' edited straight after a reset.
        ckUseAutoSQL.Checked = True

        'Advanced Tab
        'Patient Info
        sluPatientFrom.EditValue = ""
        sluPatientTo.EditValue = ""
        sluPatCat1From.EditValue = ""
        sluPatCat1To.EditValue = ""
        sluPatCat2From.EditValue = ""
        sluPatCat2To.EditValue = ""
        'Claim Info
        dtpCreatedFrom.EditValue = ""
        dtpCreatedTo.EditValue = ""
        dtpDOSFrom.EditValue = ""
        dtpDOSTo.EditValue = ""
        dtpLastBilledFrom.EditValue = ""
        dtpLastBilledTo.EditValue = ""
        dtpFirstBilledFrom.EditValue = ""
        dtpFirstBilledTo.EditValue = ""
        cboPriClaimStatus.EditValue = ""
        cboSecClaimStatus.EditValue = ""
        cboTerClaimStatus.EditValue = ""
        txtClaimBalanceFrom.EditValue = ""
        txtClaimBalanceTo.EditValue = ""
        sluBillingCat1From.EditValue = ""
        sluBillingCat1To.EditValue = ""
        sluBillingCat2From.EditValue = ""
        sluBillingCat2To.EditValue = ""
        txtAgeFrom.EditValue = ""
        txtAgeTo.EditValue = ""
        cboAgeBy.EditValue = "Service Date"
        'Insurance Info
        cboInsType1.SelectedIndex = 0
        cboInsType2.SelectedIndex = 1
        cboInsType3.SelectedIndex = 2
        cboInsCatType1.EditValue = ""
        cboInsCatType2.EditValue = ""
        cboInsCatType3.EditValue = ""

        sluInsuranceCategory1From.EditValue = ""
        sluInsuranceCategory1To.EditValue = ""
        sluInsuranceCategory2From.EditValue = ""
        sluInsuranceCategory2To.EditValue = ""
        sluInsuranceCategory3From.EditValue = ""
        sluInsuranceCategory3To.EditValue = ""

        sluIns1From.EditValue = ""
        sluIns1To.EditValue = ""
        sluIns2From.EditValue = ""
        sluIns2To.EditValue = ""
        sluIns3From.EditValue = ""
        sluIns3To.EditValue = ""
        'Check/PAT Pmt Info
        txtCheckNumberFrom.EditValue = ""
        txtCheckNumberTo.EditValue = ""
        txtCheckAmountFrom.EditValue = ""
        txtCheckAmountTo.EditValue = ""
        dtpCheckDateFrom.EditValue = ""
        dtpCheckDateTo.EditValue = ""
        txtCheckAgeFrom.EditValue = ""
        txtCheckAgeTo.EditValue = ""
        cboCheckAgeBy.SelectedIndex = 0
        sluCheckPayerIDFrom.EditValue = ""
        sluCheckPayerIDTo.EditValue = ""
        cboCheckPosted.SelectedIndex = 0
        cboCheckPaymentMethod.EditValue = ""
        'Bal/Paid Info
        txtPatientBalanceFrom.EditValue = ""
        txtPatientBalanceTo.EditValue = ""
        ' An index of -1 leaves the paid-billings choice unselected rather than picking the first
        ' option.
        cboIncludePaidBillings.SelectedIndex = -1
        ckAfterInsurancePayment.Checked = False
        txtPaidInXDays.EditValue = ""
        'Statement/visit Info
        txtStatementInXDays.EditValue = ""
        txtStatementsSent.EditValue = ""
        txtVisitsInXDays.EditValue = ""
        'Field List
        flxFields.Rows.Clear()

        txtAutoSQL.Enabled = False
        txtCustomSQL.Enabled = False

        ' The advanced criteria group is collapsed, so a reset task opens showing only the general
        ' settings.
        lcgAdvanced.Expanded = False

        ' The flag is lowered before the ribbon change, so only the field resets above are covered
        ' by it.
        blnLoading = False

        'Ribbon
        cmdSaveTask.Enabled = False
    End Sub

#End Region

End Class
