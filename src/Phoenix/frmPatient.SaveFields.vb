' Validates and saves the patient shown on the form, then saves its related grids and decides what
' the form does next. SaveFields checks the names, date of birth and quick code, fills in a
' generated quick code when none was typed, and rejects a code another patient already uses. It
' then adds a new row to tblPatient, or updates the current row, pushes it through daPatient and
' writes an audit entry. Cases, custom fields, medications, history, warnings and supporting
' documents are saved after that, all over the open cnLocal connection. SaveMeds and SavePMHX each
' rewrite their grid as a single delete-then-insert batch inside a transaction.
Imports System.Data.SqlClient
Imports System.Windows.Forms.ListBox
Imports System.ComponentModel
Partial Public Class frmPatient
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every check returns before anything is written, so a rejected save leaves tblPatient and the
    ''' database untouched. iPtUID below zero marks a patient that has not been stored yet, and it
    ''' is set from the new row once the insert succeeds.
    ''' </summary>
    Private Sub SaveFields()


        ' A quick code containing an apostrophe is refused outright, before any of the name or
        ' date checks.
        If InStr(1, txtQCode.Text, "'") > 0 Then
            MsgBox("Quick-code cannot contain the character '", MsgBoxStyle.OkOnly, "Invalid Character in Quick-Code")
            Exit Sub
        End If

        'check to make sure first and last names present
        If txtLastName.Text = "" Then
            MsgBox("We cannot save this patient record without without at least a last name.", MsgBoxStyle.OkOnly, "Save Failed")
            Me.txtLastName.Focus()
            Exit Sub
        End If

        If txtFirstName.Text = "" Then
            MsgBox("We cannot save this patient record without at least a first name.", MsgBoxStyle.OkOnly, "Save Failed")
            Me.txtFirstName.Focus()
            Exit Sub
        End If

        'ensure that at least a date of birth has been entered for this patient
        If IsDate(Me.dtpDOB.EditValue) = False And Me.txtQCode.Text = "" Then
            MsgBox("Please enter a patient date of birth.", MsgBoxStyle.OkOnly, "Save Failed")
            Me.dtpDOB.Focus()
            Exit Sub
        End If

        If txtLastName.Text = "" Then
            MsgBox("We cannot save this patient record without at least a last name.", MsgBoxStyle.OkOnly, "Save Failed")
            Me.txtLastName.Focus()
            Exit Sub
        End If

        ' When this line runs with an empty quick code, the check above has already confirmed that
        ' the date of birth is a valid date, so CDate cannot fail here. A patient born on 5 March
        ' 1980 passes "19800305" to AutoChart, together with the first name, last name and first
        ' address line.
        If txtQCode.Text = "" Then txtQCode.Text = AutoChart(txtFirstName.Text, txtLastName.Text, CDate(dtpDOB.EditValue).ToString("yyyyMMdd"), txtAddress1.Text) 'only generate a QCode if one wasn't entered manually

        ' AutoChart can still return an empty string, and a quick code is required to save.
        If txtQCode.Text = "" Then
            MsgBox("We cannot save this patient record without a Chart Number (aka Quick Code)!", MsgBoxStyle.OkOnly, "Save Failed")
            Me.txtQCode.Focus()
            Exit Sub
        End If

        'check the connection to make sure it's still good
        If cnLocal.State <> ConnectionState.Open Then
            ' Checked once, before any database work, so a dropped connection stops the save
            ' before the uniqueness query and the writes.
            MsgBox("The connection to the database has been lost. Please move to a better location or plug into a wired network to continue saving", MsgBoxStyle.OkOnly, Nothing)
            Exit Sub
        End If


        'check to make sure that this is a unique q-code         
        Dim sSQL As String
        ' For a new patient, any row with this quick code is a clash, and the first match is named
        ' in the message.
        If iPtUID < 0 Then
            sSQL = "SELECT QCODE, LNAME, FNAME FROM PATIENT WHERE QCODE=@QCODE"

            Using cmd As SqlCommand = New SqlCommand(sSQL, cnLocal)
                cmd.Parameters.AddWithValue("@QCODE", txtQCode.Text)
                Try
                    Using rdr As SqlDataReader = cmd.ExecuteReader()
                        If rdr.HasRows Then
                            rdr.Read()
                            MsgBox("The Quick-Code '" & txtQCode.Text & "' has already been used to describe Patient '" & rdr("FNAME").ToString & " " + rdr("LNAME").ToString + "'. Please select a unique Quick-Code", MsgBoxStyle.OkOnly, "Quick-Code must be Unique")
                            rdr.Close()
                            Exit Sub
                        End If
                        rdr.Close()
                    End Using
                Catch ex As SqlException
                    MsgBox(ex.Message)
                    Exit Sub
                End Try


            End Using

        Else
            ' When editing, the patient's own UID is excluded, so keeping the existing quick code
            ' does not count as a clash with itself.
            sSQL = "SELECT * FROM PATIENT WHERE QCODE=@QCODE AND UID <> @UID"


            Using cmd As SqlCommand = New SqlCommand(sSQL, cnLocal)
                cmd.Parameters.AddWithValue("@QCODE", txtQCode.Text)
                cmd.Parameters.AddWithValue("@UID", iPtUID)
                Try
                    Using rdr As SqlDataReader = cmd.ExecuteReader()
                        If rdr.HasRows Then
                            rdr.Read()
                            MsgBox("The Quick-Code '" & txtQCode.Text & "' has already been used to describe Patient '" & rdr("FNAME").ToString & " " + rdr("LNAME").ToString + "'. Please select a unique Quick-Code", MsgBoxStyle.OkOnly, "Quick-Code must be Unique")
                            rdr.Close()
                            Exit Sub
                        End If
                        rdr.Close()
                    End Using
                Catch ex As SqlException
                    ' On a query error the save stops, so uniqueness is never assumed when it
                    ' could not be checked.
                    MsgBox(ex.Message)
                    Exit Sub
                End Try
            End Using


        End If

        If iPtUID < 0 Then ' add patient

            Dim tblNew, temp_var As DataRow

            Dim iRow As Integer


            ' Each column of the new row is copied from its control. Combo values are stored as
            ' SelectedIndex, which is -1 when nothing is chosen.
            tblNew = tblPatient.NewRow()
            tblNew("QCode") = txtQCode.Text
            tblNew("LNAME") = txtLastName.Text
            tblNew("FName") = txtFirstName.Text
            tblNew("MIDDLE") = txtMiddleInitial.Text
            tblNew("NICKNAME") = txtNickname.Text
            tblNew("SALUTATION") = cboSalutation.Text
            tblNew("Address") = txtAddress1.Text
            tblNew("Address2") = txtAddress2.Text
            tblNew("CITY") = txtCity.Text
            tblNew("State") = txtState.Text
            tblNew("Zip") = txtZip.Text


            ' Date fields that do not parse as dates are stored as DBNull rather than as text.
            If IsDate(dtpDOB.Text) = True Then
                tblNew("DOB") = dtpDOB.Text
            Else
                tblNew("DOB") = DBNull.Value
            End If

            tblNew("SEX") = cboGender.SelectedIndex
            tblNew("IDENTITY_GENDER") = cboIdentityGender.SelectedIndex
            tblNew("CATEGORY1") = lupPatCat1.EditValue
            tblNew("CATEGORY2") = lupPatCat2.EditValue

            tblNew("HOME_PHONE") = txtHomePhone.Text
            tblNew("MOBILE_PHONE") = txtMobilePhone.Text
            tblNew("WORK_PHONE") = txtWorkPhone.Text
            tblNew("WORK_EXT") = txtWorkExt.Text
            tblNew("GUARDIAN") = txtGuardian.Text
            tblNew("DEFAULT_CASE_UID") = lupCaseQCode.EditValue

            'grab the picture from the 
            If Not picPatientImage.Image Is Nothing Then
                Dim ms As New IO.MemoryStream
                picPatientImage.Image.Save(ms, System.Drawing.Imaging.ImageFormat.Png)
                tblNew("PT_IMAGE") = ms.ToArray()
            End If

            If Me.chkInactive.Checked Then


                tblNew("Inactive") = 1
            Else
                tblNew("Inactive") = 0
            End If

            tblNew("ALTERNATE_PHONE1") = txtAlternatePhone1.Text
            tblNew("ALTERNATE_PHONE2") = txtAlternatePhone2.Text
            ' CREATED is stamped from the local clock and is set only when a patient is added, not
            ' when one is edited.
            tblNew("CREATED") = Now()

            If IsDate(dtpDateOfDeath.Text) = True Then
                tblNew("DEATH_DATE") = dtpDateOfDeath.Text
            Else
                tblNew("DEATH_DATE") = DBNull.Value
            End If

            tblNew("EMAIL") = txtEmail.Text
            tblNew("EMERGENCY_CONTACT") = txtEmergencyContactName.Text
            tblNew("EMERGENCY_CONTACT_NOTE") = txtEmergencyContactNote.Text
            tblNew("EMERGENCY_CONTACT_PHONE") = txtEmergencyContactPhone.Text
            tblNew("ETHNICITY") = cboEthnicity.SelectedIndex
            tblNew("FAX") = txtFax.Text
            tblNew("LANGUAGE") = cboLanguage.SelectedIndex
            If IsDate(dtpLastVisit.Text) = True Then
                tblNew("LAST_VISIT") = dtpLastVisit.Text
            Else
                tblNew("LAST_VISIT") = DBNull.Value
            End If
            tblNew("MARITAL_STATUS") = cboMarital.SelectedIndex
            If IsDate(dtpNewPatientDate.Text) = True Then
                tblNew("NEW_PATIENT_DATE") = dtpNewPatientDate.Text
            Else
                tblNew("NEW_PATIENT_DATE") = DBNull.Value
            End If


            tblNew("RACE") = tknRace.EditValue
            tblNew("SSN") = txtSSN.EditValue
            tblNew("WORK_EMAIL") = txtWorkEmail.Text


            ' The row is added to tblPatient first, and daPatient.Update then sends the insert to
            ' the database.
            tblPatient.Rows.Add(tblNew)
            'add a patient        
            daPatient.Update(tblPatient)

            'get newly assigned UID
            temp_var = tblPatient.Rows.Find(txtQCode.Text)
            'populate current row
            If Not temp_var Is Nothing Then
                ' The row is found again with Rows.Find, which searches on tblPatient's primary
                ' key using the quick code. Its position becomes iCurrentRow, which later edits
                ' rely on to locate this patient.
                iRow = tblPatient.Rows.IndexOf(temp_var)
                iCurrentRow = iRow

                ' Reading UID from the refreshed row gives iPtUID the database value, so the child
                ' saves that follow can link their rows to this patient.
                iPtUID = tblPatient.Rows(iCurrentRow)("UID").ToString()

                AuditTrail("PATIENT", "A", "PATIENT", iPtUID, "ADDED PATIENT " & txtLastName.Text & ", " & txtFirstName.Text, "", "", "")

                ' The audit entry and medication save run only when the new row was found again
                ' after the update.
                SaveMeds()

            End If
        Else
            'EDIT PATIENT
            sAuditDetails = String.Empty
            ' sAuditDetails is cleared before the field updates and passed to AuditTrail
            ' afterwards, so details from an earlier save do not carry over.
            UpdatePatientField("QCODE", txtQCode.Text)
            UpdatePatientField("LNAME", txtLastName.Text)
            UpdatePatientField("FName", txtFirstName.Text)
            UpdatePatientField("MIDDLE", txtMiddleInitial.Text)
            UpdatePatientField("NICKNAME", txtNickname.Text)
            UpdatePatientField("SALUTATION", cboSalutation.Text)
            UpdatePatientField("Address", txtAddress1.Text)
            UpdatePatientField("Address2", txtAddress2.Text)
            UpdatePatientField("CITY", txtCity.Text)
            UpdatePatientField("STATE", txtState.Text)
            UpdatePatientField("ZIP", txtZip.Text)
            UpdatePatientField("DOB", dtpDOB.Text)
            UpdatePatientField("SEX", cboGender.SelectedIndex)
            UpdatePatientField("IDENTITY_GENDER", cboIdentityGender.SelectedIndex)
            UpdatePatientField("CATEGORY1", lupPatCat1.EditValue)
            UpdatePatientField("CATEGORY2", lupPatCat2.EditValue)
            UpdatePatientField("HOME_PHONE", txtHomePhone.Text)
            UpdatePatientField("MOBILE_PHONE", txtMobilePhone.Text)
            UpdatePatientField("WORK_PHONE", txtWorkPhone.Text)
            UpdatePatientField("WORK_EXT", txtWorkExt.Text)
            UpdatePatientField("GUARDIAN", txtGuardian.Text)
            UpdatePatientField("DEFAULT_CASE_UID", lupCaseQCode.EditValue)

            If Not picPatientImage.Image Is Nothing Then
                Dim ms1 As New IO.MemoryStream
                picPatientImage.Image.Save(ms1, System.Drawing.Imaging.ImageFormat.Png)
                ' The image bypasses UpdatePatientField and is written straight into the row at
                ' iCurrentRow. With no picture, the stored image is kept.
                tblPatient.Rows(iCurrentRow)("PT_IMAGE") = ms1.ToArray()
            End If

            ' Inactive is passed as the text "True" or "False" here, whereas the add path stores 1
            ' or 0.
            UpdatePatientField("Inactive", chkInactive.Checked.ToString)
            UpdatePatientField("ALTERNATE_PHONE1", txtAlternatePhone1.Text)
            UpdatePatientField("ALTERNATE_PHONE2", txtAlternatePhone2.Text)
            UpdatePatientField("DEATH_DATE", dtpDateOfDeath.Text)
            UpdatePatientField("EMAIL", txtEmail.Text)
            UpdatePatientField("EMERGENCY_CONTACT", txtEmergencyContactName.Text)
            UpdatePatientField("EMERGENCY_CONTACT_NOTE", txtEmergencyContactNote.Text)
            UpdatePatientField("EMERGENCY_CONTACT_PHONE", txtEmergencyContactPhone.Text)
            UpdatePatientField("ETHNICITY", cboEthnicity.SelectedIndex)
            UpdatePatientField("FAX", txtFax.Text)
            UpdatePatientField("LANGUAGE", cboLanguage.SelectedIndex)
            UpdatePatientField("LAST_VISIT", dtpLastVisit.Text)
            UpdatePatientField("MARITAL_STATUS", cboMarital.SelectedIndex)
            UpdatePatientField("NEW_PATIENT_DATE", dtpNewPatientDate.Text)

            UpdatePatientField("RACE", tknRace.EditValue)
            UpdatePatientField("SSN", txtSSN.EditValue)
            UpdatePatientField("WORK_EMAIL", txtWorkEmail.Text)

            ' A single Update call sends all the field changes above for this patient.
            daPatient.Update(tblPatient)

            'REPORT EDITED PATIENT TO AUDITTRAIL
            AuditTrail("PATIENT", "E", "PATIENT", iPtUID, "EDITED PATIENT " & txtLastName.Text & ", " & txtFirstName.Text, sAuditDetails, "", "")

        End If

        'save cases
        SaveCase()

        'save custom fields
        SaveCustomFields()
        ' These helpers run for both added and edited patients, after iPtUID holds the patient's
        ' key.
        SaveMeds()
        SavePMHX()
        SaveWarnings()

        'save supporting documents
        Dim grid = flxSupportingDocs

        ' Only document rows that already have a UID are updated; rows without a UID are skipped
        ' here. A failure on one row is shown and the loop continues with the next row.
        If grid.RowCount > 0 Then
            Dim iRow As Integer = 0

            For iRow = 0 To grid.RowCount - 1
                If Convert.ToString(grid.Rows(iRow).Cells(colDocumentUID.Index).Value) <> "" Then
                    Using cmd As SqlCommand = New SqlCommand("UPDATE [PATIENT_DOCUMENTS] SET [FILENAME] = @FILENAME,[NAME] = @NAME,[DESCRIPTION] = @DESCRIPTION, CASEID=@CASEID WHERE UID = @UID", cnLocal)
                        cmd.Parameters.AddWithValue("@FILENAME", Convert.ToString(grid.Rows(iRow).Cells(colDocumentFile.Index).Value))
                        cmd.Parameters.AddWithValue("@NAME", Convert.ToString(grid.Rows(iRow).Cells(colDocumentName.Index).Value))
                        cmd.Parameters.AddWithValue("@DESCRIPTION", Convert.ToString(grid.Rows(iRow).Cells(colDocumentDescription.Index).Value))
                        ' A case cell that is not numeric, including an empty one, is saved as
                        ' CASEID -1.
                        If IsNumeric(grid.Rows(iRow).Cells(colDocumentCBOCase.Index).Value) = True Then
                            cmd.Parameters.AddWithValue("@CASEID", grid.Rows(iRow).Cells(colDocumentCBOCase.Index).Value)
                        Else
                            cmd.Parameters.AddWithValue("@CASEID", -1)
                        End If
                        cmd.Parameters.AddWithValue("@UID", grid.Rows(iRow).Cells(colDocumentUID.Index).Value)
                        Try
                            cmd.ExecuteNonQuery()
                        Catch ex As Exception
                            MsgBox(ex.Message)
                        End Try

                    End Using
                End If

            Next
        End If

        grid = Nothing

        'if updating ZIP code table is checked, then update
        If blnUpdateZip = True Then

            ' A ZIP entry is added only when the city is non-empty, the state is exactly two
            ' characters and the ZIP is at least five characters long. The flag is cleared either
            ' way, so a later save does not repeat it.
            If txtCity.Text.Length > 0 And txtState.Text.Length = 2 And txtZip.Text.Length > 4 Then
                AddZip(txtZip.Text, txtCity.Text, txtState.Text)
            End If
            blnUpdateZip = False
        End If

        ' A patient UID passed in by the caller means the form was opened for one patient, so it
        ' closes once the save is done.
        If iPassedInUID > -1 Then
            Me.Close()
        ElseIf IsQuickAddMode(iPassedInUID, ctrlCallingControlPassedIn) = True Then
            ' In quick-add mode, the calling control receives the new iPtUID. Every open billing
            ' form except frmPassedIn then reloads its patient lookups before this form closes.
            CompleteQuickAdd(iPtUID, ctrlCallingControlPassedIn, actRefreshCallingSourcePassedIn)

            For Each frm As Form In Application.OpenForms
                If frm Is frmPassedIn = False Then
                    Select Case frm.Name
                        Case "frmBilling"
                            TryCast(frm, frmBilling)?.LoadPatientLookups(-1, -1)
                    End Select

                End If
            Next

            Me.Close()
        Else
            ' When the form stays open, the save button is disabled, and the quick code is focused
            ' and selected so work can continue.
            txtQCode.Focus()
            If txtQCode.Text.Length > 0 Then txtQCode.SelectAll()
            cmdSave.Enabled = False

        End If


    End Sub

    Private Sub SaveMeds()
        Dim sSQL As String = "DELETE FROM PATIENT_MEDS WHERE PTID=@PTID;" & vbCrLf
        Dim iRow As Integer
        Using cmd As New SqlCommand

            cmd.Parameters.AddWithValue("@PTID", iPtUID)

            If flxMedications.RowCount > 0 Then
                With flxMedications
                    For iRow = 0 To .RowCount - 1
                        ' Grid rows with a blank medication are skipped. Each kept row uses
                        ' parameter names suffixed with its grid index, so rows 0 and 2 kept
                        ' produce @MEDICATION0 and @MEDICATION2, and the names never collide.
                        If Convert.ToString(.Rows(iRow).Cells(colMedsMedication.Index).Value) <> "" Then
                            sSQL = sSQL & "INSERT INTO PATIENT_MEDS ([PTID],[MEDICATION],[DOSAGE],[NOTE]) VALUES (@PTID,@MEDICATION" & iRow & ",@DOSAGE" & iRow & " ,@NOTE" & iRow & ");" & vbCrLf
                            cmd.Parameters.AddWithValue("@MEDICATION" & iRow, .Rows(iRow).Cells(colMedsMedication.Index).Value)
                            cmd.Parameters.AddWithValue("@DOSAGE" & iRow, Convert.ToString(.Rows(iRow).Cells(colMedsDosage.Index).Value))
                            cmd.Parameters.AddWithValue("@NOTE" & iRow, Convert.ToString(.Rows(iRow).Cells(colMedsNote.Index).Value))
                        End If

                    Next

                End With

            End If

            cmd.CommandText = sSQL
            cmd.Connection = cnLocal

            Try
                ' The command must be enlisted in the transaction because cnLocal has one pending.
                ' If ExecuteNonQuery throws, the transaction is disposed without Commit, so the
                ' delete is rolled back and the old medications stay.
                Using trnMeds As SqlTransaction = cnLocal.BeginTransaction
                    cmd.Transaction = trnMeds
                    cmd.ExecuteNonQuery()
                    trnMeds.Commit()
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try

        End Using


    End Sub

    ''' <summary>
    ''' Works the same way as SaveMeds, but for past medical history. The grid position is written
    ''' into ROW as a literal number, so the rows keep their on-screen order.
    ''' </summary>
    Private Sub SavePMHX()
        Dim sSQL As String = "DELETE FROM PATIENT_PMHX WHERE PTID=@PTID;" & vbCrLf
        Dim iRow As Integer
        Using cmd As New SqlCommand

            cmd.Parameters.AddWithValue("@PTID", iPtUID)

            If flxMedicalHistory.RowCount > 0 Then
                With flxMedicalHistory
                    For iRow = 0 To .RowCount - 1
                        ' Only rows with a condition are inserted. The suffix uses the grid index,
                        ' so the ROW values can have gaps where rows were skipped.
                        If Convert.ToString(.Rows(iRow).Cells(colHxCondition.Index).Value) <> "" Then
                            sSQL = sSQL & "INSERT INTO PATIENT_PMHX ([PTID],[CONDITION],[ONSET],[NOTE], [ROW]) VALUES (@PTID,@CONDITION" & iRow & ",@ONSET" & iRow & " ,@NOTE" & iRow & ", " & iRow & ");" & vbCrLf
                            cmd.Parameters.AddWithValue("@CONDITION" & iRow, .Rows(iRow).Cells(colHxCondition.Index).Value)
                            cmd.Parameters.AddWithValue("@ONSET" & iRow, Convert.ToString(.Rows(iRow).Cells(colHxOnset.Index).Value))
                            cmd.Parameters.AddWithValue("@NOTE" & iRow, Convert.ToString(.Rows(iRow).Cells(colHxNote.Index).Value))
                        End If

                    Next

                End With

            End If

            cmd.CommandText = sSQL
            cmd.Connection = cnLocal

            Try
                ' The delete and the inserts commit together. An error rolls both back and shows
                ' the message, without stopping the caller.
                Using trnPMHX As SqlTransaction = cnLocal.BeginTransaction
                    cmd.Transaction = trnPMHX
                    cmd.ExecuteNonQuery()
                    trnPMHX.Commit()
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try

        End Using


    End Sub


End Class
