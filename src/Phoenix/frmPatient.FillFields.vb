' Loads the patient at row iCurrentRow of tblPatient into the form's controls, then fills the
' patient's cases and warnings. FillFields is the entry point: it copies each column into its
' control, then calls LoadCases, the other fill routines and LoadWarnings in a fixed order.
' LoadCases builds tblCase (with generated insert, update and delete commands) and
' tblCaseForDocuments. LoadWarnings then binds tblCaseForDocuments as the warnings grid's case
' list, so it must run after LoadCases. The flags blnLoading and blnLoadingValues are raised while
' controls are filled. If tblPatient lacks an expected column, FillFields makes a single attempt
' to restructure the PATIENT table.
Imports DevExpress.XtraSchedule
Imports DevExpress.XtraRichEdit.Model
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraPrinting
Imports Newtonsoft.Json.Linq

Partial Public Class frmPatient
    Inherits System.Windows.Forms.Form

#Region " Variables "

#End Region

#Region " Fill the Fields "

	''' <summary>
	''' Reads everything from tblPatient.Rows(iCurrentRow), so iCurrentRow must be a valid index
	''' before the call. Any exception other than the missing-column case is shown to the user and
	''' ends the method before cases, warnings or the title are loaded.
	''' </summary>
	Private Sub FillFields()
		ClearFields("ALL")
		Dim iMainIndex As Integer = -1
        ' Raised for the whole fill and cleared on every exit path, including both early exits
        ' from the Catch block.
        blnLoading = True
		Try
            iPtUID = CInt(tblPatient.Rows(iCurrentRow)("UID"))
			txtQCode.Text = tblPatient.Rows(iCurrentRow)("QCODE").ToString
			gloRecentPatientQCode = txtQCode.Text
            txtLastName.Text = tblPatient.Rows(iCurrentRow)("LNAME").ToString
            txtFirstName.Text = tblPatient.Rows(iCurrentRow)("FNAME").ToString
            txtMiddleInitial.Text = tblPatient.Rows(iCurrentRow)("MIDDLE").ToString
            txtNickname.Text = tblPatient.Rows(iCurrentRow)("NICKNAME").ToString
            txtAddress1.Text = tblPatient.Rows(iCurrentRow)("ADDRESS").ToString
            txtAddress2.Text = tblPatient.Rows(iCurrentRow)("ADDRESS2").ToString
            txtZip.Text = tblPatient.Rows(iCurrentRow)("ZIP").ToString
            txtCity.Text = tblPatient.Rows(iCurrentRow)("CITY").ToString
            txtState.Text = tblPatient.Rows(iCurrentRow)("STATE").ToString
            ' The stored integer is used directly as the list position, so the SEX codes must
            ' match the order of cboGender's items. A NULL leaves the combo as ClearFields left
            ' it. The same holds for identity gender, marital status, ethnicity and language
            ' below.
            If Not IsDBNull(tblPatient.Rows(iCurrentRow)("SEX")) Then cboGender.SelectedIndex = CInt(tblPatient.Rows(iCurrentRow)("SEX"))
            If Not IsDBNull(tblPatient.Rows(iCurrentRow)("IDENTITY_GENDER")) Then cboIdentityGender.SelectedIndex = CInt(tblPatient.Rows(iCurrentRow)("IDENTITY_GENDER"))
            If Not IsDBNull(tblPatient.Rows(iCurrentRow)("MARITAL_STATUS")) Then cboMarital.SelectedIndex = CInt(tblPatient.Rows(iCurrentRow)("MARITAL_STATUS"))
            txtHomePhone.Text = tblPatient.Rows(iCurrentRow)("HOME_PHONE").ToString
            txtMobilePhone.Text = tblPatient.Rows(iCurrentRow)("MOBILE_PHONE").ToString
            txtWorkPhone.Text = tblPatient.Rows(iCurrentRow)("WORK_PHONE").ToString
            txtWorkExt.Text = tblPatient.Rows(iCurrentRow)("WORK_EXT").ToString
            If Not IsDBNull(tblPatient.Rows(iCurrentRow)("PT_IMAGE")) Then
                ' The image column holds raw image bytes; Image.FromStream throws if they are not
                ' a readable image format, and that lands in the Catch block.
                Dim pictureData() As Byte = CType(tblPatient.Rows(iCurrentRow)("PT_IMAGE"), Byte())
                Dim pictureStream As System.IO.MemoryStream = New System.IO.MemoryStream(pictureData)
                picPatientImage.Image = System.Drawing.Image.FromStream(pictureStream)
            End If
            ' The date is converted to text in the current culture's format and assigned as text,
            ' so the date picker must be able to parse that format back.
            If Not IsDBNull(tblPatient.Rows(iCurrentRow)("DOB")) Then dtpDOB.Text = Convert.ToString(tblPatient.Rows(iCurrentRow)("DOB"))
            txtSSN.EditValue = tblPatient.Rows(iCurrentRow)("SSN").ToString()
            tknRace.EditValue = tblPatient.Rows(iCurrentRow)("RACE").ToString()
            If Not IsDBNull(tblPatient.Rows(iCurrentRow)("ETHNICITY")) Then cboEthnicity.SelectedIndex = CInt(tblPatient.Rows(iCurrentRow)("ETHNICITY"))
            If Not IsDBNull(tblPatient.Rows(iCurrentRow)("LANGUAGE")) Then cboLanguage.SelectedIndex = CInt(tblPatient.Rows(iCurrentRow)("LANGUAGE"))
            lupPatCat1.EditValue = tblPatient.Rows(iCurrentRow)("CATEGORY1").ToString()
            lupPatCat2.EditValue = tblPatient.Rows(iCurrentRow)("CATEGORY2").ToString()
            If Not IsDBNull(tblPatient.Rows(iCurrentRow)("NEW_PATIENT_DATE")) Then dtpNewPatientDate.Text = Convert.ToString(tblPatient.Rows(iCurrentRow)("NEW_PATIENT_DATE"))
            If Not IsDBNull(tblPatient.Rows(iCurrentRow)("LAST_VISIT")) Then dtpLastVisit.Text = Convert.ToString(tblPatient.Rows(iCurrentRow)("LAST_VISIT"))
			txtEmail.Text = tblPatient.Rows(iCurrentRow)("EMAIL").ToString
            txtEmergencyContactName.Text = tblPatient.Rows(iCurrentRow)("EMERGENCY_CONTACT").ToString
			txtEmergencyContactNote.Text = tblPatient.Rows(iCurrentRow)("EMERGENCY_CONTACT_NOTE").ToString
			txtEmergencyContactPhone.Text = tblPatient.Rows(iCurrentRow)("EMERGENCY_CONTACT_PHONE").ToString
            txtAlternatePhone1.Text = tblPatient.Rows(iCurrentRow)("ALTERNATE_PHONE1").ToString
            txtFax.Text = tblPatient.Rows(iCurrentRow)("FAX").ToString
            txtAlternatePhone2.Text = tblPatient.Rows(iCurrentRow)("ALTERNATE_PHONE2").ToString
            txtWorkEmail.Text = tblPatient.Rows(iCurrentRow)("WORK_EMAIL").ToString
            If Not IsDBNull(tblPatient.Rows(iCurrentRow)("DEATH_DATE")) Then dtpDateOfDeath.Text = tblPatient.Rows(iCurrentRow)("DEATH_DATE").ToString
            txtGuardian.Text = tblPatient.Rows(iCurrentRow)("GUARDIAN").ToString
            ' Only a value whose text is exactly "1" sets the box. Any other value leaves
            ' chkInactive as it was after ClearFields("ALL").
            If Convert.ToString(tblPatient.Rows(iCurrentRow)("INACTIVE")) = "1" Then chkInactive.Checked = True
            cboSalutation.Text = tblPatient.Rows(iCurrentRow)("SALUTATION").ToString
        Catch ex As Exception
            ' A message containing "does not belong to table" means a column named above is
            ' missing from tblPatient. blnDontUpdateAgain limits this to one upgrade attempt; a
            ' second failure falls through to the plain message box.
            If InStr(ex.Message, "does not belong to table") > 0 And Not blnDontUpdateAgain Then
                blnDontUpdateAgain = True
                ' The current table and adapter were built on the old structure, so both are
                ' discarded before UpdateTable changes it.
                tblPatient.Dispose()
                daPatient.Dispose()
                Dim iUpdateResult As Integer = UpdateTable("PATIENT")
                Select Case iUpdateResult
                    Case 0
                        ' Result 0 means the upgrade succeeded. Enabling tmrGo is the only
                        ' follow-up here; this method still exits below without loading the rest
                        ' of the patient.
                        tmrGo.Enabled = True
                    Case 250
                        MsgBox("We attempted to update the table structure for the table called 'PATIENT' but the definition for the table could not be found in the data definitions file. This can be caused by not having the most current version of TRXDATADEF.dat. Please contact support for an update", MsgBoxStyle.OkOnly, "Error:" & iUpdateResult)
                    Case 550
                        MsgBox("We attempted to update the table structure for the table called 'PATIENT' but the update has been attempted before, with no success. We cannot continue lest we risk losing data. Please contact support to resolve your data problem.", MsgBoxStyle.OkOnly, "Error:" & iUpdateResult)
                    Case Else
                        MsgBox("We attempted to update the table structure for the table called 'PATIENT' but the update was not successful. Please contact your support representative for a fix.", MsgBoxStyle.OkOnly, "Error:" & iUpdateResult)
                End Select
                blnLoading = False
                Exit Sub
            End If
            MsgBox(ex.Message)
            blnLoading = False
            Exit Sub
        End Try
        ' In quick-add mode the caption is left unchanged; otherwise it shows "Last, First M".
        If Not IsQuickAddMode(iPassedInUID, ctrlCallingControlPassedIn) Then
            Me.Text = "Patients - " & txtLastName.Text & ", " & txtFirstName.Text & " " & txtMiddleInitial.Text
        End If
		' Order matters: LoadCases sets tblCaseForDocuments, which LoadWarnings uses as its combo
		' source. It also sets lupCaseQCode.EditValue, which the warning check below reads.
		LoadCases()
		FillNavBar()
		FillCustomFields()
		FillEligibility()
		LoadPatientNotes()
        LoadWarnings()
		blnUpdateZip = False
		blnLoading = False
		txtQCode.Focus()
		If txtQCode.Text.Length > 0 Then txtQCode.SelectAll()
        ' The warning check uses the case selected by LoadCases, which is the first row that query
        ' returns.
        If CheckWarnings(iPtUID, "P", CInt(lupCaseQCode.EditValue)) Then
            Dim frm As New frmDisplayWarning(iPtUID, "P", CInt(lupCaseQCode.EditValue))
            frm.ShowDialog()
        End If
		' Filling the controls is not an edit, so Save starts disabled.
		cmdSave.Enabled = False
	End Sub

	''' <summary>
	''' Builds three things from the patient's cases. tblCase feeds the case lookup.
	''' tblCaseForDocuments lists UID and description pairs for document and warning assignment.
	''' lstPtCaseUIDs holds every case UID.
	''' </summary>
	Private Sub LoadCases()
        ' DISPLAY joins QCODE and description with a dash, with NULLs treated as empty: code "C1"
        ' with no description gives "C1-". The subqueries add the primary and secondary insurance
        ' code and name, or '' when the case has none.
        Dim strSQL As String = "SELECT CONCAT(ISNULL(QCODE, ''), '-', ISNULL(CASE_DESCRIPTION, '')) AS DISPLAY, Patient_Case.*, ISNULL((SELECT QCODE FROM INSURANCE WHERE UID = PATIENT_CASE.PRI_INS), '') AS PRIMARY_QCODE, ISNULL((SELECT NAME FROM INSURANCE WHERE UID = PATIENT_CASE.PRI_INS), '') AS PRIMARY_NAME "
        ' ACTIVE DESC puts active cases first, which decides the default case chosen below.
        strSQL &= ",ISNULL((SELECT QCODE FROM INSURANCE WHERE UID = PATIENT_CASE.SEC_INS), '') AS SECONDARY_QCODE, ISNULL((SELECT NAME FROM INSURANCE WHERE UID = PATIENT_CASE.SEC_INS), '') AS SECONDARY_NAME FROM Patient_Case WHERE (Patient_Case.PTID = " & iPtUID & ") ORDER BY Patient_Case.ACTIVE DESC"
        daCase = New SqlClient.SqlDataAdapter(strSQL, cnLocal)
        tblCase = New DataTable
        tblCaseForLookup = New DataTable
        tblCase.BeginLoadData()
        ' AddWithKey loads the table's key information, which SqlCommandBuilder needs to generate
        ' the update and delete commands.
        daCase.MissingSchemaAction = MissingSchemaAction.AddWithKey
        daCase.Fill(tblCase)
        tblCase.EndLoadData()
        cmbCase = New SqlClient.SqlCommandBuilder(daCase)
        daCase.UpdateCommand = cmbCase.GetUpdateCommand()
        daCase.DeleteCommand = cmbCase.GetDeleteCommand()
        daCase.InsertCommand = cmbCase.GetInsertCommand()
        lstPtCaseUIDs = New List(Of Integer)
        tblCaseForDocuments = New DataTable("Document_Cases")
        tblCaseForDocuments.Columns.Add("UID", GetType(Integer))
        tblCaseForDocuments.Columns.Add("Description", GetType(String))
        ' Two fixed entries come before the real cases: -1 for "Private" and 0 for "All Cases".
        tblCaseForDocuments.Rows.Add({-1, "Private"})
        tblCaseForDocuments.Rows.Add({0, "All Cases"})
        blnLoading = True
        Dim strDisplay As String
		Dim iMainIndex As Integer = -1
		If tblCase.Rows.Count > 0 Then
			For Each ROW As DataRow In tblCase.Rows
                ' Only the first row sets iMainIndex, so the default case is the first one
                ' returned by the query.
                If iMainIndex < 0 Then iMainIndex = CInt(ROW("UID"))
                lstPtCaseUIDs.Add(CInt(ROW("UID")))
                tblCaseForDocuments.Rows.Add({ROW("UID"), ROW("QCODE").ToString})
                If IsDate(ROW("CASE_DATE")) Then
                    ' The visit list entry is "QCODE: <short date>", then the chief complaint,
                    ' then " Primary: Name (Code)" and " Secondary: Name (Code)" when those codes
                    ' are non-empty. A case with an unreadable date gets just "QCODE: ".
                    strDisplay = ROW("QCODE") & ": " & FormatDateTime(CDate(ROW("CASE_DATE")), DateFormat.ShortDate)
                Else
                    strDisplay = ROW("QCODE") & ": "
                End If
                If ROW("CASE_CHIEF").ToString <> "" Then strDisplay &= " " & ROW("CASE_CHIEF").ToString
                If ROW("PRIMARY_QCODE").ToString() <> "" Then strDisplay &= " Primary: " & ROW("PRIMARY_NAME").ToString() & " (" & ROW("PRIMARY_QCODE").ToString() & ")"
                If ROW("SECONDARY_QCODE").ToString() <> "" Then strDisplay &= " Secondary: " & ROW("SECONDARY_NAME").ToString() & " (" & ROW("SECONDARY_QCODE").ToString() & ")"
                cboShowVisits.Items.Add(strDisplay)
            Next
            ' With no cases this block is skipped, so the lookup keeps its previous data source
            ' and value.
            lupCaseQCode.Properties.DataSource = tblCase
            lupCaseQCode.Properties.ValueMember = "UID"
            lupCaseQCode.Properties.DisplayMember = "DISPLAY"
            lupCaseQCode.Properties.Columns.Clear()
            lupCaseQCode.Properties.Columns.Add(New LookUpColumnInfo("QCODE", "Code", 50))
            lupCaseQCode.Properties.Columns.Add(New LookUpColumnInfo("CASE_DESCRIPTION", "Description", 200))
            lupCaseQCode.Properties.Columns.Add(New LookUpColumnInfo("PRIMARY_NAME", "Primary Insurance", 100))
            lupCaseQCode.Properties.Columns.Add(New LookUpColumnInfo("SECONDARY_NAME", "Secondary Insurance", 100))
            lupCaseQCode.Properties.Columns.Add(New LookUpColumnInfo("CASE_DATE", "Date", 50))
            lupCaseQCode.Properties.Columns.Add(New LookUpColumnInfo("PRIINSID", "Primary ID", 150))
            lupCaseQCode.Properties.Columns.Add(New LookUpColumnInfo("PRIINSCLAIM", "Primary Claim", 150))
            lupCaseQCode.Properties.BestFitMode = DevExpress.XtraEditors.Controls.BestFitMode.BestFitResizePopup
            ' Selects the default case by UID, matching ValueMember.
            lupCaseQCode.EditValue = iMainIndex
        End If
        blnLoading = False
    End Sub

    ''' <summary>
    ''' Fills flxWarnings with the patient's warnings joined to their warning definitions, ordered
    ''' by expiry date.
    ''' </summary>
    Private Sub LoadWarnings()
        ' fill in the grid 
        Dim C As DataGridViewComboBoxCell
        ' The case column's template becomes a combo whose list is tblCaseForDocuments. Every case
        ' value put in a cell must therefore be -1, 0 or a case UID loaded by LoadCases.
        C = CType(Me.flxWarnings.Columns(colWarningCase.Index).CellTemplate, DataGridViewComboBoxCell)
        C.DataSource = Me.tblCaseForDocuments
        C.DisplayMember = "Description"
        C.ValueMember = "UID"

        blnLoadingValues = True
        flxWarnings.Columns(colWarningCase.Index).CellTemplate = C
        flxWarnings.Rows.Clear()
        Dim ROW As DataGridViewRow
        ' The patient UID is passed as a parameter rather than concatenated into the SQL.
        Using cmd As New SqlClient.SqlCommand("SELECT PATIENT_WARNINGS.*, PKWARNINGS.QCODE, PKWARNINGS.WARNING_TYPE, PKWARNINGS.DISPLAY_ON_APPT, PKWARNINGS.DISPLAY_ON_BILL, PKWARNINGS.DISPLAY_ON_NOTE, PKWARNINGS.DISPLAY_ON_PATIENT FROM PATIENT_WARNINGS INNER JOIN PKWARNINGS ON PATIENT_WARNINGS.WARNING_UID = PKWARNINGS.UID WHERE PTID=@PTID ORDER BY EXPIRES", cnLocal)
            cmd.Parameters.AddWithValue("@PTID", iPtUID)
            Try
                ' Any read error is shown in a message box, and the rows added before it stay in
                ' the grid.
                Using rdrW As SqlClient.SqlDataReader = cmd.ExecuteReader()
                    Do While rdrW.Read
                        ROW = New DataGridViewRow
                        ROW.CreateCells(Me.flxWarnings)
                        ROW.Cells(colWarningUID.Index).Value = rdrW("UID")
                        ' A NULL CASE_UID and -1 are both stored as -1, the value of the "Private"
                        ' entry. The hidden UID column always mirrors the combo value.
                        If IsDBNull(rdrW("CASE_UID")) Then
                            ' if this is the default case then nothing is displayed
                            ROW.Cells(colWarningCaseUID.Index).Value = -1
                            ROW.Cells(colWarningCase.Index).Value = -1
                        ElseIf rdrW("CASE_UID") = -1 Then
                            ' if this is the default case then nothing is displayed
                            ROW.Cells(colWarningCaseUID.Index).Value = -1
                            ROW.Cells(colWarningCase.Index).Value = -1
                        Else
                            ROW.Cells(colWarningCaseUID.Index).Value = rdrW("CASE_UID")
                            ROW.Cells(colWarningCase.Index).Value = rdrW("CASE_UID")
                        End If
                        ROW.Cells(colWarningCode.Index).Value = rdrW("QCODE").ToString
                        ' The code is stored twice, so the editable column and
                        ' colWarningCodeLoaded start out equal.
                        ROW.Cells(colWarningCodeLoaded.Index).Value = rdrW("QCODE").ToString
                        ROW.Cells(colWarningOnAppt.Index).Value = False
                        ' Each display flag is True only for a numeric value equal to 1. NULL,
                        ' non-numeric and any other number all give False.
                        If IsNumeric(rdrW("DISPLAY_ON_APPT")) Then
                            If rdrW("DISPLAY_ON_APPT") = 1 Then ROW.Cells(colWarningOnAppt.Index).Value = True
                        End If
                        ROW.Cells(colWarningOnBill.Index).Value = False
                        If IsNumeric(rdrW("DISPLAY_ON_BILL")) Then
                            If rdrW("DISPLAY_ON_BILL") = 1 Then ROW.Cells(colWarningOnBill.Index).Value = True
                        End If
                        ROW.Cells(colWarningOnNote.Index).Value = False
                        If IsNumeric(rdrW("DISPLAY_ON_NOTE")) Then
                            If rdrW("DISPLAY_ON_NOTE") = 1 Then ROW.Cells(colWarningOnNote.Index).Value = True
                        End If
                        ROW.Cells(colWarningOnPatient.Index).Value = False
                        If IsNumeric(rdrW("DISPLAY_ON_PATIENT")) Then
                            If rdrW("DISPLAY_ON_PATIENT") = 1 Then ROW.Cells(colWarningOnPatient.Index).Value = True
                        End If
                        If IsNumeric(rdrW("WARNING_TYPE")) Then
                            ' WARNING_TYPE 2 shows "If Images Exist", 1 shows "If Notes Exist",
                            ' and anything else, including a non-numeric value, shows "Always".
                            Select Case rdrW("WARNING_TYPE")
                                Case 2
                                    ROW.Cells(colWarningType.Index).Value = "If Images Exist"
                                Case 1
                                    ROW.Cells(colWarningType.Index).Value = "If Notes Exist"
                                Case Else
                                    ROW.Cells(colWarningType.Index).Value = "Always"
                            End Select
                        Else
                            ROW.Cells(colWarningType.Index).Value = "Always"
                        End If
                        If IsDate(rdrW("EXPIRES")) Then
                            ' A warning with no valid expiry date gets an empty cell rather than a
                            ' date.
                            ROW.Cells(colWarningExpires.Index).Value = FormatDateTime(CDate(rdrW("EXPIRES")), DateFormat.ShortDate)
                        Else
                            ROW.Cells(colWarningExpires.Index).Value = ""
                        End If
                        flxWarnings.Rows.AddRange(New DataGridViewRow() {ROW})
                    Loop
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Using
        ' Cleared even after a read error, since the Try block is inside the Using.
        blnLoadingValues = False
    End Sub


#End Region

End Class
