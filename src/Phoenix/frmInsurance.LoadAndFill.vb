' Loads the insurance editor: the form's Load handler fills several lookup tables from cnLocal and
' binds them to the lookup editors. It then reads default EDI connection ids from PREFERENCES,
' builds the participating-providers grid, and fills tblIns through a SqlDataAdapter with commands
' from a SqlCommandBuilder. Next it picks one of three start modes. Quick add clears the fields
' and disables navigation. A passed-in UID shows only that record. Otherwise the first row by
' QCODE is shown. FillFields always calls ClearFields first and then copies the row at iCurrentRow
' into the controls, with blnLoading held True while it does so.
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Columns
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Views.BandedGrid

Partial Public Class frmInsurance
    Inherits System.Windows.Forms.Form

#Region " Control Events Handlers"
    Private Sub frmInsurance_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The zip mask box suggests and appends completions from acsZip as the user types.
        txtInsZip.MaskBox.AutoCompleteSource = AutoCompleteSource.CustomSource
        txtInsZip.MaskBox.AutoCompleteCustomSource = acsZip
        txtInsZip.MaskBox.AutoCompleteMode = AutoCompleteMode.SuggestAppend

        ' Populate Insurance Type (Filtered by PICKLIST_UID = 4), sort by QCODE
        tblInsTypes = New DataTable
        ' Each lookup query has its own Try, so a failed query only shows its message. The table
        ' stays empty, is still bound to its editor, and loading goes on to the next query.
        Using _cmd As New SqlCommand("SELECT QCODE, DESCRIPTION FROM PICKLIST_ITEMS WHERE PICKLIST_UID = 4 ORDER BY QCODE", cnLocal)
            Try
                Using _dtr As SqlDataReader = _cmd.ExecuteReader()
                    tblInsTypes.Load(_dtr)
                End Using
            Catch exSQL As Exception
                MsgBox(exSQL.Message)
            End Try
        End Using
        ' The type lookup shows DESCRIPTION but stores QCODE, so INSURANCE_TYPE holds a code
        ' string; ClearFields resets it to "" to match.
        lupInsType.Properties.DataSource = tblInsTypes
        lupInsType.Properties.DisplayMember = "DESCRIPTION"
        lupInsType.Properties.ValueMember = "QCODE"

        ' Populate Fee Schedule, sort by QCODE
        tblFeeSchedule = New DataTable
        ' Fee schedules show their QCODE but store the FEE_HEADER UID.
        Using _cmd As New SqlCommand("SELECT UID, QCODE, NAME FROM FEE_HEADER ORDER BY QCODE", cnLocal)
            Try
                Using _dtr As SqlDataReader = _cmd.ExecuteReader()
                    tblFeeSchedule.Load(_dtr)
                End Using
            Catch exSQL As Exception
                MsgBox(exSQL.Message)
            End Try
        End Using
        lupFeeSchedule.Properties.DataSource = tblFeeSchedule
        lupFeeSchedule.Properties.DisplayMember = "QCODE"
        lupFeeSchedule.Properties.ValueMember = "UID"

        ' Populate Insurance Category from PICKLIST_ITEMS relevant to INSCAT, sort by QCODE
        tblInsCat = New DataTable
        ' The picklist is found through the header whose QCODE is 'INSCAT'; if no header matches,
        ' the comparison with NULL yields no rows and the category lookups are empty.
        Using _cmd As New SqlCommand("SELECT UID, QCODE, DESCRIPTION FROM PICKLIST_ITEMS WHERE PICKLIST_UID = (SELECT UID FROM PICKLIST_HEADERS WHERE QCODE='INSCAT') ORDER BY QCODE", cnLocal)
            Try
                Using _dtr As SqlDataReader = _cmd.ExecuteReader()
                    tblInsCat.Load(_dtr)
                End Using
            Catch exSQL As Exception
                MsgBox(exSQL.Message)
            End Try
        End Using
        ' All three category editors share the single tblInsCat instance, each showing QCODE and
        ' storing UID.
        lupInsCat1.Properties.DataSource = tblInsCat
        lupInsCat1.Properties.DisplayMember = "QCODE"
        lupInsCat1.Properties.ValueMember = "UID"
        lupInsCat2.Properties.DataSource = tblInsCat
        lupInsCat2.Properties.DisplayMember = "QCODE"
        lupInsCat2.Properties.ValueMember = "UID"
        lupInsCat3.Properties.DataSource = tblInsCat
        lupInsCat3.Properties.DisplayMember = "QCODE"
        lupInsCat3.Properties.ValueMember = "UID"

        ' Populate form claim from REPORT_HEADER filtered by AVAILABILITY 'Claims', sort by MODIFIED_ON desc
        tblForms = New DataTable
        ' Claim forms are listed newest-modified first.
        Using _cmd As New SqlCommand("SELECT UID, NAME, CREATED_ON, CREATED_BY, MODIFIED_ON FROM REPORT_HEADER WHERE AVAILABILITY='Claims' ORDER BY MODIFIED_ON DESC", cnLocal)
            Try
                Using _dtr As SqlDataReader = _cmd.ExecuteReader()
                    tblForms.Load(_dtr)
                End Using
            Catch exSQL As Exception
                MsgBox(exSQL.Message)
            End Try
        End Using
        ' The three default claim-form editors share tblForms and store the REPORT_HEADER UID.
        sluDefaultReport1.Properties.DataSource = tblForms
        sluDefaultReport1.Properties.DisplayMember = "NAME"
        sluDefaultReport1.Properties.ValueMember = "UID"
        sluDefaultReport2.Properties.DataSource = tblForms
        sluDefaultReport2.Properties.DisplayMember = "NAME"
        sluDefaultReport2.Properties.ValueMember = "UID"
        sluDefaultReport3.Properties.DataSource = tblForms
        sluDefaultReport3.Properties.DisplayMember = "NAME"
        sluDefaultReport3.Properties.ValueMember = "UID"
        ' Populate transmit form from REPORT_HEADER filtered by AVAILABILITY 'Transmit Claims', sort by MODIFIED_ON desc
        tblXMitForms = New DataTable
        Using _cmd As New SqlCommand("SELECT UID, NAME, CREATED_ON, CREATED_BY, MODIFIED_ON FROM REPORT_HEADER WHERE AVAILABILITY='Transmit Claims' ORDER BY MODIFIED_ON DESC", cnLocal)
            Try
                Using _dtr As SqlDataReader = _cmd.ExecuteReader()
                    tblXMitForms.Load(_dtr)
                End Using
            Catch exSQL As Exception
                MsgBox(exSQL.Message)
            End Try
        End Using
        sluXmit1.Properties.DataSource = tblXMitForms
        sluXmit1.Properties.DisplayMember = "NAME"
        sluXmit1.Properties.ValueMember = "UID"
        sluXmit2.Properties.DataSource = tblXMitForms
        sluXmit2.Properties.DisplayMember = "NAME"
        sluXmit2.Properties.ValueMember = "UID"
        sluXmit3.Properties.DataSource = tblXMitForms
        sluXmit3.Properties.DisplayMember = "NAME"
        sluXmit3.Properties.ValueMember = "UID"

        ' Populate EDI Connections from EDI_HEADER
        tblEDIConnections = New DataTable
        ' The join yields one row per EDI_DETAIL, so a header with several details appears several
        ' times with the same QCODE; each row is told apart by the detail UID.
        Using _cmd As New SqlCommand("SELECT EDI_DETAIL.UID, EDI_HEADER.[QCODE],EDI_HEADER.[CX_NAME], EDI_DETAIL.TESTPROD, EDI_DETAIL.SUBMITTER_LAST, EDI_DETAIL.SUBMITTER_FIRST, EDI_DETAIL.ADDRESS, EDI_DETAIL.UPLOAD_PATH FROM EDI_DETAIL INNER JOIN EDI_HEADER ON EDI_DETAIL.EDI_UID = EDI_HEADER.UID ORDER BY EDI_HEADER.QCODE", cnLocal)
            Try
                Using _dtr As SqlDataReader = _cmd.ExecuteReader()
                    tblEDIConnections.Load(_dtr)
                End Using
            Catch exSQL As Exception
                MsgBox(exSQL.Message)
            End Try
        End Using
        ' All three connection editors store EDI_DETAIL.UID, the same kind of value read from
        ' PREFERENCES and from the INSURANCE row.
        lupClaimConnection.Properties.DataSource = tblEDIConnections
        lupClaimConnection.Properties.DisplayMember = "QCODE"
        lupClaimConnection.Properties.ValueMember = "UID"
        lupEligConnection.Properties.DataSource = tblEDIConnections
        lupEligConnection.Properties.DisplayMember = "QCODE"
        lupEligConnection.Properties.ValueMember = "UID"
        lupRTEligConnection.Properties.DataSource = tblEDIConnections
        lupRTEligConnection.Properties.DisplayMember = "QCODE"
        lupRTEligConnection.Properties.ValueMember = "UID"

        ' Get values for EDI connections Claims and Eligibility
        Using _cmd As New SqlCommand("SELECT [CLAIM_EDI],[BATCH_EDI],[RT_EDI] " &
                                                  "FROM [PREFERENCES]", cnLocal)
            Try
                Using _dtr As SqlDataReader = _cmd.ExecuteReader()
                    ' Every PREFERENCES row is read in turn, so with several rows the last one
                    ' wins; with none, the three defaults keep whatever values they already had. A
                    ' null column makes CInt throw, and later defaults in that row are then left
                    ' unset.
                    While _dtr.Read
                        iDefaultClaimConnection = CInt(_dtr(0))
                        iDefaultEligibilityConnection = CInt(_dtr(1))
                        iDefaultRealtimeConnection = CInt(_dtr(2))
                    End While
                End Using
            Catch exSQL As Exception
                MsgBox(exSQL.Message)
            End Try
        End Using

        ' Populate the plan participating providers grid
        blnLoading = True
        Using _cmd As New SqlCommand("SELECT UID, QCODE, FULL_NAME " &
                                     "FROM PROVIDER " &
                                     "WHERE (INACTIVE = 0 OR INACTIVE IS NULL) " &
                                     "ORDER BY QCODE", cnLocal)
            ' The grid is rebuilt from scratch on each load. Two fixed rows come first: UID -2
            ' "All", checked, and UID -1 "None", unchecked. After them come active providers
            ' (INACTIVE 0 or NULL) in QCODE order, all unchecked. With providers A and B the rows
            ' are -2, -1, A, B at indexes 0 to 3.
            flxPlanParticipatingProviders.Rows.Clear()
            With flxPlanParticipatingProviders
                Dim row As New DataGridViewRow()
                ' CreateCells gives the row one cell per grid column, so the colPPP*.Index
                ' positions are valid on it.
                row.CreateCells(flxPlanParticipatingProviders)
                row.Cells(colPPPUID.Index).Value = -2
                row.Cells(colPPPSelect.Index).Value = True
                row.Cells(colPPPQCode.Index).Value = "All"
                row.Cells(colPPPName.Index).Value = "All Are Participating"
                .Rows.AddRange(row)

                row = New DataGridViewRow()
                row.CreateCells(flxPlanParticipatingProviders)
                row.Cells(colPPPUID.Index).Value = -1
                row.Cells(colPPPSelect.Index).Value = False
                row.Cells(colPPPQCode.Index).Value = "None"
                row.Cells(colPPPName.Index).Value = "None Are Participating"
                .Rows.AddRange(row)

                Try
                    Using _dtr As SqlDataReader = _cmd.ExecuteReader()
                        While _dtr.Read
                            row = New DataGridViewRow()
                            row.CreateCells(flxPlanParticipatingProviders)

                            ' The provider UID is stored as the raw reader value, while QCODE and
                            ' name go in as strings.
                            row.Cells(colPPPUID.Index).Value = _dtr(0)
                            row.Cells(colPPPSelect.Index).Value = False
                            row.Cells(colPPPQCode.Index).Value = _dtr(1).ToString()
                            row.Cells(colPPPName.Index).Value = _dtr(2).ToString()
                            .Rows.AddRange(row)
                        End While
                    End Using
                Catch exSQL As Exception
                    MsgBox(exSQL.Message)
                End Try
            End With
        End Using
        ' blnLoading drops back to False only after every provider row has been added, or the
        ' query has failed.
        blnLoading = False

        tblIns = New DataTable
        ' MissingSchemaAction.AddWithKey brings the table's key information into tblIns; the
        ' SqlCommandBuilder below needs it to generate the update and delete commands.
        daIns = New SqlDataAdapter("SELECT * FROM INSURANCE " &
                                   "ORDER BY QCODE", cnLocal)
        tblIns.BeginLoadData()
        daIns.MissingSchemaAction = MissingSchemaAction.AddWithKey
        daIns.Fill(tblIns)
        tblIns.EndLoadData()
        ' The builder works from daIns's SELECT. Update and delete commands are fetched from it
        ' now, while the insert command comes from InsertReadingBack with the table name.
        cmbIns = New SqlCommandBuilder(daIns)
        daIns.UpdateCommand = cmbIns.GetUpdateCommand()
        daIns.DeleteCommand = cmbIns.GetDeleteCommand()
        daIns.InsertCommand = InsertReadingBack(cmbIns, "INSURANCE")
        ' This replaces the key loaded by AddWithKey with the column at position 1 of SELECT *.
        ' Which column that is depends on INSURANCE's column order, and Rows.Find and key
        ' constraints then use it.
        tblIns.PrimaryKey = New DataColumn() {tblIns.Columns(1)}

        ' Offers every loaded QCODE as an autocomplete suggestion in the code box.
        txtQCode.AutoCompleteCustomSource.AddRange((From row As DataRow In tblIns.Rows Select CStr(row.Item("QCODE"))).ToArray)

        LoadCustomFields()

        ' Quick add mode is decided by modQuickAdd from the passed-in UID and the calling control.
        ' It starts on a blank record, with navigation, lookup, add and delete turned off.
        If modQuickAdd.IsQuickAddMode(iPassedInUID, ctrlCallingControlPassedIn) Then
            ClearFields()

            cmdFirst.Enabled = False
            cmdPrevious.Enabled = False
            cmdNext.Enabled = False
            cmdLast.Enabled = False
            cmdLookup.Enabled = False
            cmdAdd.Enabled = False
            cmdDelete.Enabled = False
            Dim strFormText As String = "Quick Add Insurance"
            ' Builds the title. For example, FriendlyName "Carrier" gives "Quick Add Carrier".
            If Not String.IsNullOrEmpty(ctrlCallingControlPassedIn.FriendlyName) Then
                strFormText = "Quick Add " + ctrlCallingControlPassedIn.FriendlyName
            End If
            If frmPassedIn IsNot Nothing Then
                ' The calling form's title is used only when text follows its last dash. The part
                ' taken starts two characters after the first dash. For example, "Patient - Smith"
                ' has its dash at 8, giving "Smith" and the title "Quick Add Insurance for Smith".
                If frmPassedIn.Text.Contains("-") And frmPassedIn.Text.LastIndexOf("-") < frmPassedIn.Text.Length - 2 Then
                    strFormText = strFormText & " for " & frmPassedIn.Text.Substring(frmPassedIn.Text.IndexOf("-") + 2)
                End If
            End If

            Me.Text = strFormText
            txtInsName.Focus()

        ElseIf iPassedInUID > -1 Then
            ' When a specific UID is passed in, navigation, lookup, add and delete are disabled,
            ' so only that record can be viewed and edited.
            cmdAdd.Enabled = False

            cmdNext.Enabled = False
            cmdFirst.Enabled = False
            cmdLast.Enabled = False
            cmdPrevious.Enabled = False
            cmdLookup.Enabled = False
            cmdDelete.Enabled = False

            If tblIns.Rows.Count > 0 Then
                iCurrentRow = 0
                Dim dr() As DataRow
                ' Finds the row with a DataTable filter expression. If nothing matches, FillFields
                ' is never called, so the controls keep their designer values and iInsUID is not
                ' set here.
                dr = tblIns.Select("UID=" & iPassedInUID)
                If dr.Count > 0 Then
                    iCurrentRow = tblIns.Rows.IndexOf(dr(0))
                    FillFields()
                End If
            End If
        Else
            ' In the default mode the first row in QCODE order is shown.
            If tblIns.Rows.Count > 0 Then
                iCurrentRow = 0
                FillFields()
            End If
        End If
    End Sub
#End Region

#Region " Home Page"
    ''' <summary>
    ''' Resets the editor to a blank record. iInsUID -1 marks that no loaded row is shown. Text
    ''' boxes become empty, the category and fee lookups get -1, and the form lookups get "". The
    ''' three connection lookups get the PREFERENCES defaults rather than being emptied.
    ''' </summary>
    Private Sub ClearFields()
        iInsUID = -1

        txtPayerID.Text = ""
        txtEliPayerID.Text = ""
        txtRTPayerID.Text = ""
        txtInsAddress1.Text = ""
        txtInsAddress2.Text = ""
        txtInsAppealDays.Text = ""
        txtInsCity.Text = ""
        txtInsEmail.Text = ""
        txtInsFax.Text = ""
        txtInsName.Text = ""
        txtInsPhone.Text = ""
        txtInsState.Text = ""
        txtInsTimelyFilingDays.Text = ""
        txtInsZip.Text = ""
        txtQCode.Text = ""
        chkInactive.Checked = False

        lupFeeSchedule.EditValue = -1

        lupInsCat1.EditValue = -1
        lupInsCat2.EditValue = -1
        lupInsCat3.EditValue = -1

        sluDefaultReport1.EditValue = ""
        sluDefaultReport2.EditValue = ""
        sluDefaultReport3.EditValue = ""

        sluXmit1.EditValue = ""
        sluXmit2.EditValue = ""
        sluXmit3.EditValue = ""

        lupInsType.EditValue = ""

        lupClaimConnection.EditValue = iDefaultClaimConnection
        lupEligConnection.EditValue = iDefaultEligibilityConnection
        lupRTEligConnection.EditValue = iDefaultRealtimeConnection

        ' A freshly cleared record starts with Save disabled.
        cmdSave.Enabled = False
    End Sub

    ''' <summary>
    ''' Shows the row at iCurrentRow. Because ClearFields runs first, any column that is skipped for
    ''' being null or non-numeric keeps its cleared value. For example, if CATEGORY2 is DBNull,
    ''' IsNumeric is False and lupInsCat2 stays -1.
    ''' </summary>
    Private Sub FillFields()
        blnLoading = True

        ClearFields()

        Try
            ' CInt throws on a null UID; the Catch then shows the message and ends filling,
            ' leaving the fields set so far in place.
            iInsUID = CInt(tblIns.Rows(iCurrentRow).Item("UID"))
            txtInsAddress1.Text = tblIns.Rows(iCurrentRow).Item("ADDRESS").ToString()
            txtInsAddress2.Text = tblIns.Rows(iCurrentRow).Item("ADDRESS2").ToString()
            txtInsAppealDays.Text = tblIns.Rows(iCurrentRow).Item("APPEAL_DAYS").ToString()
            txtInsCity.Text = tblIns.Rows(iCurrentRow).Item("CITY").ToString()
            txtInsEmail.Text = tblIns.Rows(iCurrentRow).Item("EMAIL").ToString()
            txtInsFax.Text = tblIns.Rows(iCurrentRow).Item("FAX").ToString()
            txtInsName.Text = tblIns.Rows(iCurrentRow).Item("NAME").ToString()
            txtInsPhone.Text = tblIns.Rows(iCurrentRow).Item("PHONE").ToString()
            txtInsState.Text = tblIns.Rows(iCurrentRow).Item("STATE").ToString()
            ' A null TIMELY_DAYS fails IsNumeric, so the box keeps the "" set by ClearFields.
            If IsNumeric(tblIns.Rows(iCurrentRow).Item("TIMELY_DAYS")) Then
                txtInsTimelyFilingDays.Text = CStr(tblIns.Rows(iCurrentRow).Item("TIMELY_DAYS"))
            End If
            txtInsZip.Text = tblIns.Rows(iCurrentRow).Item("ZIP").ToString()
            txtQCode.Text = tblIns.Rows(iCurrentRow).Item("QCODE").ToString()

            ' IsDBNull is tested first and AndAlso short-circuits, so a null INACTIVE is never
            ' compared with 1 and just leaves the box unchecked.
            If Not IsDBNull(tblIns.Rows(iCurrentRow).Item("INACTIVE")) AndAlso tblIns.Rows(iCurrentRow).Item("INACTIVE") = 1 Then
                chkInactive.Checked = True
            Else
                chkInactive.Checked = False
            End If

            ' The fee schedule is assigned directly, so a null column passes DBNull to the editor
            ' instead of keeping -1.
            lupFeeSchedule.EditValue = tblIns.Rows(iCurrentRow).Item("FEE_SCHEDULE")

            If IsNumeric(tblIns.Rows(iCurrentRow).Item("CATEGORY1")) Then lupInsCat1.EditValue = tblIns.Rows(iCurrentRow).Item("CATEGORY1")
            If IsNumeric(tblIns.Rows(iCurrentRow).Item("CATEGORY2")) Then lupInsCat2.EditValue = tblIns.Rows(iCurrentRow).Item("CATEGORY2")
            If IsNumeric(tblIns.Rows(iCurrentRow).Item("CATEGORY3")) Then lupInsCat3.EditValue = tblIns.Rows(iCurrentRow).Item("CATEGORY3")

            If IsNumeric(tblIns.Rows(iCurrentRow).Item("CLAIM_FORM1")) Then sluDefaultReport1.EditValue = tblIns.Rows(iCurrentRow).Item("CLAIM_FORM1")
            If IsNumeric(tblIns.Rows(iCurrentRow).Item("CLAIM_FORM2")) Then sluDefaultReport2.EditValue = tblIns.Rows(iCurrentRow).Item("CLAIM_FORM2")
            If IsNumeric(tblIns.Rows(iCurrentRow).Item("CLAIM_FORM3")) Then sluDefaultReport3.EditValue = tblIns.Rows(iCurrentRow).Item("CLAIM_FORM3")

            If IsNumeric(tblIns.Rows(iCurrentRow).Item("XMIT_FORM1")) Then sluXmit1.EditValue = tblIns.Rows(iCurrentRow).Item("XMIT_FORM1")
            If IsNumeric(tblIns.Rows(iCurrentRow).Item("XMIT_FORM2")) Then sluXmit2.EditValue = tblIns.Rows(iCurrentRow).Item("XMIT_FORM2")
            If IsNumeric(tblIns.Rows(iCurrentRow).Item("XMIT_FORM3")) Then sluXmit3.EditValue = tblIns.Rows(iCurrentRow).Item("XMIT_FORM3")

            ' ToString turns a null type into "", the same value ClearFields uses.
            lupInsType.EditValue = tblIns.Rows(iCurrentRow).Item("INSURANCE_TYPE").ToString()

            ' The row's connection ids replace the preference defaults set by ClearFields, even
            ' when a column is DBNull.
            lupClaimConnection.EditValue = tblIns.Rows(iCurrentRow).Item("CLAIM_EDI")
            lupEligConnection.EditValue = tblIns.Rows(iCurrentRow).Item("BE_EDI")
            lupRTEligConnection.EditValue = tblIns.Rows(iCurrentRow).Item("RT_EDI")

            txtPayerID.Text = tblIns.Rows(iCurrentRow).Item("Claim_Payer_ID").ToString()
            txtEliPayerID.Text = tblIns.Rows(iCurrentRow).Item("Eligibility_Payer_ID").ToString()
            txtRTPayerID.Text = tblIns.Rows(iCurrentRow).Item("REALTIME_PAYER_ID").ToString()

            ' Custom fields and plans load only after the main fields are set and inside the same
            ' Try, so their exceptions also end filling through the Catch.
            FillCustomFields()
            FillPlans()

            ' A record that has just loaded starts with Save disabled.
            cmdSave.Enabled = False

        Catch ex As Exception
            ' Exit Sub here skips the reset of blnLoading below, so it is reset first.
            blnLoading = False
            ' Covers failures such as a missing column or a bad cast anywhere above; fields
            ' already filled keep their new values.
            MsgBox(ex.Message)
            Exit Sub
        End Try

        blnLoading = False
        ' Runs only on the success path, after blnLoading is cleared, leaving Save disabled.
        cmdSave.Enabled = False
    End Sub

#End Region

End Class
