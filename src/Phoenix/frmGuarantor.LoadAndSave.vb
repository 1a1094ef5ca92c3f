' Loads guarantor records into an in-memory table, shows one row at a time in the form's editors,
' and writes edits or new rows back through a data adapter. The Load handler builds the employer
' lookup, fills tblGuarantor with key and schema details, prepares the adapter's commands, then
' opens in one of three modes: quick add, a single record chosen by iPassedInUID, or browsing from
' the first row. FillFields copies the row at iCurrentRow into the controls and sets
' iGuarantorUID. SaveFields validates, checks the quick-code against the database, then either
' appends a new row or sends each control through UpdateField, which edits that same cached row
' and builds sAuditDetails before the adapter writes the changes. Because UpdateField writes to
' iCurrentRow, an edit can only be saved after FillFields has pointed iCurrentRow at the record
' being shown.
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraEditors.Mask
Partial Public Class frmGuarantor
    Inherits System.Windows.Forms.Form

    Private Sub frmGuarantor_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The zip box suggests and appends entries from acsZip as the user types.
        txtZip.MaskBox.AutoCompleteSource = AutoCompleteSource.CustomSource
        txtZip.MaskBox.AutoCompleteCustomSource = acsZip
        txtZip.MaskBox.AutoCompleteMode = AutoCompleteMode.SuggestAppend

        tblEmployer = New DataTable
        ' Employers are ADDRESS rows of type 'E', ordered by QCODE. If the query fails, the
        ' message is shown and tblEmployer stays empty, so the employer lookup offers nothing.
        Using cmdToExecute As SqlClient.SqlCommand = New SqlClient.SqlCommand("SELECT [QCODE],[FULL_NAME],[LAST_NAME],[FIRST_NAME],[NPI],[UID] FROM [ADDRESS] WHERE ADDRESS_TYPE='E' ORDER BY QCODE", cnLocal)
            Try
                Using drTemp = cmdToExecute.ExecuteReader()
                    tblEmployer.Load(drTemp)
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Using

        ' The lookup shows QCODE but its EditValue is the employer's UID, which is the value
        ' FillFields reads from and SaveFields writes to the EMPLOYER column.
        sluCaseEmployer.Properties.DataSource = tblEmployer
        sluCaseEmployer.Properties.DisplayMember = "QCODE"
        sluCaseEmployer.Properties.ValueMember = "UID"

        tblGuarantor = New DataTable
        daGuarantor = New SqlClient.SqlDataAdapter("SELECT * FROM GUARANTOR ORDER BY QCODE", cnLocal)
        ' BeginLoadData suspends notifications, index upkeep and constraints while Fill runs;
        ' EndLoadData restores them.
        tblGuarantor.BeginLoadData()
        ' AddWithKey brings in the key and column metadata, including the MaxLength that
        ' UpdateField uses to cut long strings.
        daGuarantor.MissingSchemaAction = MissingSchemaAction.AddWithKey
        daGuarantor.Fill(tblGuarantor)
        tblGuarantor.EndLoadData()
        ' The command builder derives the UPDATE and DELETE commands from the SELECT *, which only
        ' works when that select returns the table's key.
        cmbIns = New SqlClient.SqlCommandBuilder(daGuarantor)
        daGuarantor.UpdateCommand = cmbIns.GetUpdateCommand
        daGuarantor.DeleteCommand = cmbIns.GetDeleteCommand
        ' SaveFields reads UID from the new row right after Update, so this insert command has to
        ' leave UID populated on the inserted row.
        daGuarantor.InsertCommand = InsertReadingBack(cmbIns, "GUARANTOR", "*")
        ' The primary key becomes the second column returned by SELECT *. SaveFields finds a new
        ' row with Rows.Find(txtQCode.Text), so that column has to be QCODE. Duplicate values in
        ' it would make this assignment throw.
        tblGuarantor.PrimaryKey = {tblGuarantor.Columns(1)}

        ' Existing quick-codes become suggestions in the quick-code box.
        txtQCode.AutoCompleteCustomSource.AddRange((From row As DataRow In tblGuarantor.Rows Select CType(row("QCODE"), String)).ToArray)

        ' Custom fields are loaded before any record is filled, because FillFields calls
        ' FillCustomFields.
        LoadCustomFields()

        ' Quick add starts from a blank record with navigation, lookup, add and delete disabled.
        ' It is seeded with the address, zip and last name the caller passed in.
        If IsQuickAddMode(iPassedInUID, ctrlCallingControlPassedIn) Then
            ClearFields()
            cmdFirst.Enabled = False
            cmdPrevious.Enabled = False
            cmdNext.Enabled = False
            cmdLast.Enabled = False
            cmdLookup.Enabled = False
            cmdAdd.Enabled = False
            cmdDelete.Enabled = False
            Dim sCaption As String = "Quick Add Guarantor"
            ' A FriendlyName of "Employer Contact" gives the caption "Quick Add Employer Contact".
            If Not String.IsNullOrEmpty(ctrlCallingControlPassedIn.FriendlyName) Then
                sCaption = "Quick Add " & ctrlCallingControlPassedIn.FriendlyName
            End If
            If Not frmPassedIn Is Nothing Then
                ' The calling form's title is used after its first dash and the space that follows
                ' it. For "Patient - Smith, John" the dash sits at index 8, so the text from index
                ' 10, "Smith, John", is appended. The LastIndexOf test requires at least two
                ' characters after the last dash.
                If frmPassedIn.Text.Contains("-") And frmPassedIn.Text.LastIndexOf("-") < frmPassedIn.Text.Length - 2 Then
                    sCaption = sCaption & " for " & frmPassedIn.Text.Substring(frmPassedIn.Text.IndexOf("-") + 2)
                End If
            End If
            txtAddress1.EditValue = sAddressPassedIn
            txtZip.EditValue = sZipPassedIn
            txtLastName.EditValue = sLastNamePassedIn
            ' City and state are looked up only when city is empty, state is shorter than two
            ' characters and the zip has at least five characters. Only the first five characters
            ' are sent to the lookup.
            If txtCity.Text.Length = 0 And txtState.Text.Length < 2 Then
                If txtZip.Text.Length > 4 Then
                    Dim sTempState As String = GetCityStateFromZip(txtZip.Text.Substring(0, 5))
                    ' An empty result sets blnUpdateZip. Otherwise the result is split on
                    ' ChrW(30), with the city in element 0 and the state in element 1.
                    If sTempState = "" Then
                        blnUpdateZip = True
                    Else
                        Dim CityStateArray() As String = Split(sTempState, ChrW(30))
                        txtState.Text = CityStateArray(1)
                        txtCity.Text = CityStateArray(0)
                    End If
                End If
            End If
            Text = sCaption
            ' Focus goes to the first name when the caller already supplied a last name, or to the
            ' last name when it did not.
            If txtLastName.EditValue = "" Then
                txtLastName.Focus()
            Else
                txtFirstName.Focus()
            End If
        Else
            ' With a UID passed in, the form shows only that record and disables navigation, add,
            ' lookup and delete.
            If iPassedInUID > -1 Then
                cmdAdd.Enabled = False
                cmdNext.Enabled = False
                cmdFirst.Enabled = False
                cmdLast.Enabled = False
                cmdPrevious.Enabled = False
                cmdLookup.Enabled = False
                cmdDelete.Enabled = False
                If tblGuarantor.Rows.Count > 0 Then
                    iCurrentRow = 0
                    ' If no row has the given UID, nothing is filled rather than another guarantor.
                    Dim row = tblGuarantor.Select("UID=" & iPassedInUID)
                    ' Select returns an array of matching rows. Its first match is turned back
                    ' into a table index so that FillFields and UpdateField work on that row.
                    If row.Count > 0 Then
                        iCurrentRow = tblGuarantor.Rows.IndexOf(row(0))
                        FillFields()
                    End If
                End If
            Else
                ' In browse mode the form starts at the first row in QCODE order. An empty table
                ' fills nothing.
                If tblGuarantor.Rows.Count > 0 Then
                    iCurrentRow = 0
                    FillFields()
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Setting iGuarantorUID to -1 marks the form as holding a new record, which makes SaveFields
    ''' insert instead of update and makes it generate a quick-code when the box is blank.
    ''' </summary>
    Private Sub ClearFields()
        iGuarantorUID = -1
        txtLastName.Text = ""
        txtFirstName.Text = ""
        chkInactive.Checked = False
        txtMiddleName.Text = ""
        txtSuffix.Text = ""
        txtSalutation.Text = ""
        txtNickname.Text = ""
        txtAddress1.Text = ""
        txtAddress2.Text = ""
        txtZip.Text = ""
        txtCity.Text = ""
        txtState.Text = ""
        txtFax.Text = ""
        txtEmail.Text = ""
        dtpDOB.EditValue = ""
        cboGender.SelectedIndex = -1
        txtSSN.Text = ""
        txtHomePhone.Text = ""
        txtMobilePhone.Text = ""
        txtWorkPhone.Text = ""
        txtWorkExt.Text = ""
        cboEthnicity.SelectedIndex = -1
        tknRace.EditValue = ""
        ' -1 is used here as the "no employer" EditValue.
        sluCaseEmployer.EditValue = -1
        txtEmployerName.Text = ""
        txtEmployerAddress1.Text = ""
        txtEmployerAddress2.Text = ""
        txtEmployerZip.Text = ""
        txtEmployerCity.Text = ""
        txtEmployerState.Text = ""
        txtQCode.Text = ""

        cmdSave.Enabled = False
    End Sub
    ''' <summary>
    ''' Shows the row at iCurrentRow. ClearFields runs first, so a column that is not date-like or
    ''' numeric leaves its control at the cleared value instead of the previous record's value.
    ''' </summary>
    Private Sub FillFields()

        blnLoading = True
        ClearFields()
        Try
            ' UID is read first. If a later column read throws, the message is shown and the
            ' method exits with iGuarantorUID already set and the controls only partly filled.
            iGuarantorUID = tblGuarantor.Rows(iCurrentRow)("UID")
            txtLastName.Text = tblGuarantor.Rows(iCurrentRow)("LNAME").ToString
            txtFirstName.Text = tblGuarantor.Rows(iCurrentRow)("FNAME").ToString
            ' INACTIVE is checked only when the value is non-null and equals 1. Any other value,
            ' or a null, leaves the box unchecked.
            If Not IsDBNull(tblGuarantor.Rows(iCurrentRow)("INACTIVE")) AndAlso tblGuarantor.Rows(iCurrentRow)("INACTIVE") = 1 Then
                chkInactive.Checked = True
            Else
                chkInactive.Checked = False
            End If
            txtMiddleName.Text = tblGuarantor.Rows(iCurrentRow)("MIDDLE").ToString
            txtSuffix.Text = tblGuarantor.Rows(iCurrentRow)("SUFFIX").ToString
            txtSalutation.Text = tblGuarantor.Rows(iCurrentRow)("SALUTATION").ToString
            txtNickname.Text = tblGuarantor.Rows(iCurrentRow)("NICKNAME").ToString
            txtAddress1.Text = tblGuarantor.Rows(iCurrentRow)("ADDRESS1").ToString
            txtAddress2.Text = tblGuarantor.Rows(iCurrentRow)("ADDRESS2").ToString
            txtZip.Text = tblGuarantor.Rows(iCurrentRow)("ZIP").ToString
            txtCity.Text = tblGuarantor.Rows(iCurrentRow)("CITY").ToString
            txtState.Text = tblGuarantor.Rows(iCurrentRow)("STATE").ToString
            txtFax.Text = tblGuarantor.Rows(iCurrentRow)("FAX").ToString
            txtEmail.Text = tblGuarantor.Rows(iCurrentRow)("EMAIL").ToString
            ' DOB is copied only when it is date-like, so a null DOB leaves the cleared editor
            ' empty.
            If IsDate(tblGuarantor.Rows(iCurrentRow)("DOB")) Then dtpDOB.EditValue = tblGuarantor.Rows(iCurrentRow)("DOB")
            ' GENDER and ETHNICITY are stored as combo indexes, which matches SaveFields storing
            ' SelectedIndex. For example, a stored 2 selects the third item.
            If IsNumeric(tblGuarantor.Rows(iCurrentRow)("GENDER")) Then
                cboGender.SelectedIndex = tblGuarantor.Rows(iCurrentRow)("GENDER")
            End If
            txtSSN.Text = tblGuarantor.Rows(iCurrentRow)("SSN").ToString
            txtHomePhone.Text = tblGuarantor.Rows(iCurrentRow)("HOME_PHONE").ToString
            txtMobilePhone.Text = tblGuarantor.Rows(iCurrentRow)("MOBILE_PHONE").ToString
            txtWorkPhone.Text = tblGuarantor.Rows(iCurrentRow)("WORK_PHONE").ToString
            txtWorkExt.Text = tblGuarantor.Rows(iCurrentRow)("WORK_EXT").ToString
            If IsNumeric(tblGuarantor.Rows(iCurrentRow)("ETHNICITY")) Then
                cboEthnicity.SelectedIndex = tblGuarantor.Rows(iCurrentRow)("ETHNICITY")
            End If
            tknRace.EditValue = tblGuarantor.Rows(iCurrentRow)("RACE").ToString
            If IsNumeric(tblGuarantor.Rows(iCurrentRow)("EMPLOYER")) Then
                sluCaseEmployer.EditValue = tblGuarantor.Rows(iCurrentRow)("EMPLOYER")
            End If
            txtEmployerName.Text = tblGuarantor.Rows(iCurrentRow)("EMPLOYER_NAME").ToString
            txtEmployerAddress1.Text = tblGuarantor.Rows(iCurrentRow)("EMPLOYER_ADDRESS1").ToString
            txtEmployerAddress2.Text = tblGuarantor.Rows(iCurrentRow)("EMPLOYER_ADDRESS2").ToString
            txtEmployerZip.Text = tblGuarantor.Rows(iCurrentRow)("EMPLOYER_ZIP").ToString
            txtEmployerCity.Text = tblGuarantor.Rows(iCurrentRow)("EMPLOYER_CITY").ToString
            txtEmployerState.Text = tblGuarantor.Rows(iCurrentRow)("EMPLOYER_STATE").ToString
            txtQCode.Text = tblGuarantor.Rows(iCurrentRow)("QCODE").ToString

            ' Custom fields are filled after the standard columns, once iGuarantorUID holds this
            ' row's UID.
            FillCustomFields()

            cmdSave.Enabled = False

        Catch ex As Exception
            MsgBox(ex.Message)
            Exit Sub
        End Try
        cmdSave.Enabled = False
    End Sub
    Private Sub SaveFields()
        ' A quick-code containing an apostrophe is rejected before any other check runs.
        If InStr(1, txtQCode.Text, "'") > 0 Then
            MsgBox("Quick-code cannot contain the character '", , "Invalid Character in Quick-Code")
            Exit Sub
        End If
        If txtLastName.Text = "" Then
            MsgBox("We Cannot Save this Guarantor without at least a last name.", , "Save Failed")
            txtLastName.Focus()
            Exit Sub
        End If
        If txtFirstName.Text = "" Then
            MsgBox("We Cannot Save this Guarantor without at least a first name.", , "Save Failed")
            txtFirstName.Focus()
            Exit Sub
        End If
        ' A blank quick-code is generated from the names only for a new record. An existing record
        ' keeps a blank code and is still checked for uniqueness below.
        If txtQCode.Text = "" And iGuarantorUID < 0 Then txtQCode.Text = CreateQuickCode(txtLastName.Text, txtFirstName.Text)

        ' The method stops before any query when the connection is not open, so nothing is written
        ' and the form keeps the user's entries.
        If cnLocal.State <> ConnectionState.Open Then
            MsgBox("The connection to the database has been lost. Please move to a better location or plug into a wired network to continue saving")
            Exit Sub
        End If
        Dim sSQLString As String
        ' For a new record, any existing row with this quick-code is a conflict. The first match's
        ' name is reported and the save stops.
        If iGuarantorUID < 0 Then
            'Verify Quick_Code is unique for new entry
            sSQLString = "SELECT QCODE, LNAME, FNAME FROM GUARANTOR WHERE QCODE=@QCODE"
            Using cmdToExecute As SqlClient.SqlCommand = New SqlClient.SqlCommand(sSQLString, cnLocal)
                cmdToExecute.Parameters.AddWithValue("@QCODE", txtQCode.Text)
                Try
                    Using drTemp = cmdToExecute.ExecuteReader()
                        If drTemp.HasRows Then
                            drTemp.Read()
                            MsgBox("The Quick-Code '" & txtQCode.Text & "' has already been used to describe Guarantor '" & drTemp("LNAME").ToString & ", " & drTemp("FNAME").ToString & " . Please select a unique Quick-Code", , "Quick-Code must be Unique")
                            drTemp.Close()
                            Exit Sub
                        End If
                        drTemp.Close()
                    End Using
                Catch ex As SqlClient.SqlException
                    MsgBox(ex.Message)
                    Exit Sub
                End Try
            End Using
        Else
            'Verify Quick_Code is unique for a changed entry
            sSQLString = "SELECT * FROM GUARANTOR WHERE QCODE=@QCODE AND UID <> " & iGuarantorUID
            Using cmdToExecute As SqlClient.SqlCommand = New SqlClient.SqlCommand(sSQLString, cnLocal)
                cmdToExecute.Parameters.AddWithValue("@QCODE", txtQCode.Text)
                Try
                    Using drTemp = cmdToExecute.ExecuteReader()
                        If drTemp.HasRows Then
                            drTemp.Read()
                            MsgBox("The Quick-Code '" & txtQCode.Text & "' has already been used to describe Guarantor '" & drTemp("LNAME").ToString & ", " & drTemp("FNAME").ToString & " . Please select a unique Quick-Code", , "Quick-Code must be Unique")
                            drTemp.Close()
                            Exit Sub
                        End If
                        drTemp.Close()
                    End Using
                Catch ex As SqlClient.SqlException
                    MsgBox(ex.Message)
                    Exit Sub
                End Try
            End Using
        End If

        ' A new record is built as a full row and inserted through the adapter. UpdateField is not
        ' used, so no sAuditDetails are built for it.
        If iGuarantorUID < 0 Then 'Save New entry
            Dim drInsurance As DataRow = tblGuarantor.NewRow
            drInsurance("LNAME") = txtLastName.Text
            drInsurance("FNAME") = txtFirstName.Text
            ' The inactive flag is stored as 1 or 0, which is the form FillFields tests for.
            If chkInactive.Checked Then drInsurance("INACTIVE") = 1 Else drInsurance("INACTIVE") = 0
            drInsurance("MIDDLE") = txtMiddleName.Text
            drInsurance("SUFFIX") = txtSuffix.Text
            drInsurance("SALUTATION") = txtSalutation.Text
            drInsurance("NICKNAME") = txtNickname.Text
            drInsurance("ADDRESS1") = txtAddress1.Text
            drInsurance("ADDRESS2") = txtAddress2.Text
            drInsurance("ZIP") = txtZip.Text
            drInsurance("CITY") = txtCity.Text
            drInsurance("STATE") = txtState.Text
            drInsurance("FAX") = txtFax.Text
            drInsurance("EMAIL") = txtEmail.Text
            ' DOB is set only for a date-like value. Otherwise the column keeps the new row's
            ' default.
            If IsDate(dtpDOB.EditValue) Then drInsurance("DOB") = dtpDOB.EditValue
            ' SelectedIndex is stored as is, so an empty gender or ethnicity combo saves -1.
            drInsurance("GENDER") = cboGender.SelectedIndex
            drInsurance("SSN") = txtSSN.EditValue
            drInsurance("HOME_PHONE") = txtHomePhone.Text
            drInsurance("MOBILE_PHONE") = txtMobilePhone.Text
            drInsurance("WORK_PHONE") = txtWorkPhone.Text
            drInsurance("WORK_EXT") = txtWorkExt.Text
            drInsurance("ETHNICITY") = cboEthnicity.SelectedIndex
            drInsurance("RACE") = tknRace.EditValue
            drInsurance("EMPLOYER") = sluCaseEmployer.EditValue
            drInsurance("EMPLOYER_NAME") = txtEmployerName.Text
            drInsurance("EMPLOYER_ADDRESS1") = txtEmployerAddress1.Text
            drInsurance("EMPLOYER_ADDRESS2") = txtEmployerAddress2.Text
            drInsurance("EMPLOYER_ZIP") = txtEmployerZip.Text
            drInsurance("EMPLOYER_CITY") = txtEmployerCity.Text
            drInsurance("EMPLOYER_STATE") = txtEmployerState.Text
            drInsurance("QCODE") = txtQCode.Text

            tblGuarantor.Rows.Add(drInsurance)
            ' Update sends the inserted row through the InsertCommand and also any other rows in
            ' tblGuarantor that have pending changes.
            daGuarantor.Update(tblGuarantor)

            ' The new row is found again by its quick-code through the primary key set in the Load
            ' handler. If it is not found, iGuarantorUID stays -1, no audit entry is written and
            ' custom fields are saved without a UID.
            Dim row As DataRow = tblGuarantor.Rows.Find(txtQCode.Text)
            If Not row Is Nothing Then
                iCurrentRow = tblGuarantor.Rows.IndexOf(row)
                iGuarantorUID = tblGuarantor.Rows(iCurrentRow).Item("UID").ToString
                AuditTrail("GUARANTOR", "A", "GUARANTOR", iGuarantorUID, "ADDED GUARANTOR " & txtLastName.Text, "", "", "")
            End If
        Else
            ' Each value is passed to UpdateField as a String, so numbers are converted to text.
            ' For example, SelectedIndex 3 becomes "3" and INACTIVE 1 becomes "1". Only fields
            ' whose text differs from the cached row are changed and added to sAuditDetails.
            UpdateField("LNAME", txtLastName.Text)
            UpdateField("FNAME", txtFirstName.Text)
            If chkInactive.Checked Then UpdateField("INACTIVE", 1) Else UpdateField("INACTIVE", 0)
            UpdateField("MIDDLE", txtMiddleName.Text)
            UpdateField("SUFFIX", txtSuffix.Text)
            UpdateField("SALUTATION", txtSalutation.Text)
            UpdateField("NICKNAME", txtNickname.Text)
            UpdateField("ADDRESS1", txtAddress1.Text)
            UpdateField("ADDRESS2", txtAddress2.Text)
            UpdateField("ZIP", txtZip.Text)
            UpdateField("CITY", txtCity.Text)
            UpdateField("STATE", txtState.Text)
            UpdateField("FAX", txtFax.Text)
            UpdateField("EMAIL", txtEmail.Text)
            ' A DOB editor with no date produces text that is not date-like, which UpdateField
            ' stores as DBNull.
            UpdateField("DOB", dtpDOB.EditValue)
            UpdateField("GENDER", cboGender.SelectedIndex)
            UpdateField("SSN", txtSSN.Text)
            UpdateField("HOME_PHONE", txtHomePhone.Text)
            UpdateField("MOBILE_PHONE", txtMobilePhone.Text)
            UpdateField("WORK_PHONE", txtWorkPhone.Text)
            UpdateField("WORK_EXT", txtWorkExt.Text)
            UpdateField("ETHNICITY", cboEthnicity.SelectedIndex)
            UpdateField("RACE", tknRace.EditValue)
            UpdateField("EMPLOYER", sluCaseEmployer.EditValue)
            UpdateField("EMPLOYER_NAME", txtEmployerName.Text)
            UpdateField("EMPLOYER_ADDRESS1", txtEmployerAddress1.Text)
            UpdateField("EMPLOYER_ADDRESS2", txtEmployerAddress2.Text)
            UpdateField("EMPLOYER_ZIP", txtEmployerZip.Text)
            UpdateField("EMPLOYER_CITY", txtEmployerCity.Text)
            UpdateField("EMPLOYER_STATE", txtEmployerState.Text)
            UpdateField("QCODE", txtQCode.Text)

            ' The adapter writes only rows whose state is Modified, Added or Deleted. If no field
            ' differed, nothing is sent.
            daGuarantor.Update(tblGuarantor)

            ' The edit audit entry carries the per-field change lines that UpdateField accumulated
            ' in sAuditDetails.
            AuditTrail("GUARANTOR", "E", "GUARANTOR", iGuarantorUID, "EDITED GUARANTOR " & txtLastName.Text, sAuditDetails, "", "")
        End If

        ' Custom fields are saved after the main row, so a new record's UID is already known.
        SaveCustomFields()

        ' A record opened by UID closes on save. A quick add hands the new UID to the caller,
        ' refreshes other open forms and closes. A form in plain browse mode stays open with Save
        ' disabled.
        If iPassedInUID > -1 Then
            Me.Close()
        Else
            If IsQuickAddMode(iPassedInUID, ctrlCallingControlPassedIn) Then
                CompleteQuickAdd(iGuarantorUID, ctrlCallingControlPassedIn, Nothing)
                ' This is a case where we have JUST added a new GUARANTOR, so we need to make sure all maintenance screens are updated
                For Each frm As Form In Application.OpenForms
                    ' The calling form is skipped here; only the other billing and patient screens
                    ' reload their guarantor lookups.
                    If frm Is frmPassedIn Then Continue For
                    ' Forms are matched by Name, and TryCast guards against a form whose name
                    ' matches but whose type does not.
                    Select Case frm.Name
                        Case "frmBilling"
                            Dim frmToUpdate As frmBilling = TryCast(frm, frmBilling)
                            If Not frmToUpdate Is Nothing Then frmToUpdate.LoadGuarantorLookups()
                        Case "frmPatient"
                            Dim frmToUpdate As frmPatient = TryCast(frm, frmPatient)
                            If Not frmToUpdate Is Nothing Then frmToUpdate.LoadGuarantorLookups()
                    End Select
                Next
                Me.Close()
            End If
            cmdSave.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Changes one column of the row at iCurrentRow when the new text differs from the stored
    ''' value, and appends a "Changed X from A to B" line to sAuditDetails. A null stored value
    ''' compares as "".
    ''' </summary>
    Private Sub UpdateField(ByVal sFieldName As String, ByVal sValue As String)
        If tblGuarantor.Columns.Contains(sFieldName) Then
            Dim sOldValue As String
            If IsDBNull(tblGuarantor.Rows(iCurrentRow).Item(sFieldName)) Then
                sOldValue = ""
            Else
                sOldValue = tblGuarantor.Rows(iCurrentRow).Item(sFieldName)
            End If
            'Convert any bit values from "True" and "False" to "1" and "0"
            Select Case tblGuarantor.Columns(sFieldName).DataType.ToString
                ' For numeric columns, "True" and "False" are turned into "1" and "0" before the
                ' comparison. Without this, a boolean arriving as text would always differ from a
                ' stored 1 or 0.
                Case "System.Byte", "System.Int32", "System.Int16", "System.Decimal"
                    If sValue = "True" Then
                        sValue = "1"
                    ElseIf sValue = "False" Then
                        sValue = "0"
                    End If
            End Select
            ' Example: INACTIVE is stored as 0 and sValue is "1". The values differ, "1" is
            ' numeric, so the column becomes 1 and the audit line reads "Changed INACTIVE from 0
            ' to 1".
            If sOldValue <> sValue Then
                'Update Table
                Select Case tblGuarantor.Columns(sFieldName).DataType.ToString
                    Case "System.DateTime"
                        ' Text that is not date-like, including "", clears a date column to
                        ' DBNull.
                        If IsDate(sValue) Then
                            tblGuarantor.Rows(iCurrentRow).Item(sFieldName) = sValue
                        Else
                            tblGuarantor.Rows(iCurrentRow).Item(sFieldName) = DBNull.Value
                        End If

                    Case "System.Byte", "System.Int32", "System.Int16", "System.Decimal"
                        If sValue = "True" Then
                            tblGuarantor.Rows(iCurrentRow).Item(sFieldName) = 1
                        ElseIf sValue = "False" Then
                            tblGuarantor.Rows(iCurrentRow).Item(sFieldName) = 0
                        ElseIf IsNumeric(sValue) Then
                            tblGuarantor.Rows(iCurrentRow).Item(sFieldName) = sValue
                        Else
                            MsgBox("Unexpected Value of " & sValue & " for " & sFieldName)
                            Exit Sub
                        End If
                    Case "System.String"
                        ' Strings longer than the column's MaxLength are cut to that length. For
                        ' example, a 14-character value in a 10-character column keeps its first
                        ' 10 characters, while the audit line still shows all 14.
                        If tblGuarantor.Columns(sFieldName).MaxLength < sValue.Length Then
                            tblGuarantor.Rows(iCurrentRow).Item(sFieldName) = sValue.Substring(0, tblGuarantor.Columns(sFieldName).MaxLength)
                        Else
                            tblGuarantor.Rows(iCurrentRow).Item(sFieldName) = sValue
                        End If
                    Case Else
                        ' Any other column type is reported to the user and then assigned anyway.
                        MsgBox(tblGuarantor.Columns(sFieldName).DataType.ToString & " was an unexpected data type")
                        tblGuarantor.Rows(iCurrentRow).Item(sFieldName) = sValue
                End Select
                'Update Audit Details
                If sAuditDetails = "" Then
                    sAuditDetails = "Changed " & sFieldName & " from " & sOldValue & " to " & sValue
                Else
                    sAuditDetails = sAuditDetails & ControlChars.CrLf & "Changed " & sFieldName & " from " & sOldValue & " to " & sValue
                End If

            End If
        Else
            ' A field name that is not a column of tblGuarantor is reported, and nothing changes.
            MsgBox(sFieldName & " does not belong to the patient table")
        End If
    End Sub
End Class
