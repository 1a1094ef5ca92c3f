' Loads, edits, saves and deletes address records held in tblAddress, showing one row at a time at
' index iCurrentRow. FillFields copies that row into the controls, and ClearFields empties them
' and sets iAddressUID to -1, which SaveFields reads to choose between inserting and updating.
' cmdSave.Enabled works as the unsaved-changes flag: loading, clearing and a successful save turn
' it off, while every early return in SaveFields leaves it on. The navigation and add handlers
' read it after saving to decide whether to move. Updates go through UpdateAddressField, which
' writes only changed columns and collects change text for AuditTrail, and both save paths push
' through daAddress.Update.
Imports DevExpress.XtraGrid.Views.Grid
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraEditors.Controls

Partial Public Class frmAddresses
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Puts the form into its blank, new-record state. iAddressUID of -1 is the marker for "no
    ''' stored record": SaveFields then inserts a new row instead of updating, and cmdDelete does
    ''' nothing. FillFields calls this first, so the UID and the exceptions grid start blank before
    ''' a row is read.
    ''' </summary>
    Private Sub ClearFields()
        '****************************************
        'this sub should zero-out all the fields
        '****************************************
        iAddressUID = -1    'resetting this here is very important
        txtAddress1.Text = ""
        txtAddress2.Text = ""
        txtCity.Text = ""
        txtExtension.Text = ""
        txtFax.Text = ""
        txtFirstName.Text = ""
        txtFullName.Text = ""
        txtHomeEmail.Text = ""
        txtID1.Text = ""
        txtID2.Text = ""
        txtLastName.Text = ""
        txtMiddleName.Text = ""
        txtMobile.Text = ""
        txtNPI.Text = ""
        txtPhone.Text = ""
        txtQCode.Text = ""
        lupQualifier1.EditValue = ""
        lupQualifier2.EditValue = ""
        txtState.Text = ""
        txtTaxonomy.Text = ""
        txtWorkEmail.Text = ""
        txtZip.Text = ""
        chkInactive.Checked = False
        flxIDExceptions.Rows.Clear()

        ' A blank form counts as unchanged, so the navigation and add handlers will not ask to
        ' save it.
        cmdSave.Enabled = False


    End Sub

    ''' <summary>
    ''' Shows row iCurrentRow of tblAddress, so callers must set iCurrentRow to a valid index first.
    ''' ToString turns DBNull columns into empty text.
    ''' </summary>
    Private Sub FillFields()
        '******************************************
        'this sub should fill the form with data
        '******************************************
        blnLoading = True

        ClearFields()

        Try

            ' The UID is read before any other column. If a later column fails to read,
            ' iAddressUID already points at this row.
            iAddressUID = tblAddress.Rows(iCurrentRow).Item("UID")
            txtAddress1.Text = tblAddress.Rows(iCurrentRow).Item("ADDRESS1").ToString
            txtAddress2.Text = tblAddress.Rows(iCurrentRow).Item("ADDRESS2").ToString
            txtCity.Text = tblAddress.Rows(iCurrentRow).Item("CITY").ToString
            txtExtension.Text = tblAddress.Rows(iCurrentRow).Item("EXT").ToString
            txtFax.Text = tblAddress.Rows(iCurrentRow).Item("FAX").ToString
            txtFirstName.Text = tblAddress.Rows(iCurrentRow).Item("FIRST_NAME").ToString
            txtFullName.Text = tblAddress.Rows(iCurrentRow).Item("FULL_NAME").ToString
            txtHomeEmail.Text = tblAddress.Rows(iCurrentRow).Item("HOME_EMAIL").ToString
            txtID1.Text = tblAddress.Rows(iCurrentRow).Item("ID1").ToString
            txtID2.Text = tblAddress.Rows(iCurrentRow).Item("ID2").ToString
            txtLastName.Text = tblAddress.Rows(iCurrentRow).Item("LAST_NAME").ToString
            txtMiddleName.Text = tblAddress.Rows(iCurrentRow).Item("MIDDLE").ToString
            ' Mobile and phone are shown as digits only, and the save paths strip non-digits again
            ' before writing.
            txtMobile.Text = RemoveNonNumeric(tblAddress.Rows(iCurrentRow).Item("MOBILE").ToString)
            txtNPI.Text = tblAddress.Rows(iCurrentRow).Item("NPI").ToString
            txtPhone.EditValue = RemoveNonNumeric(tblAddress.Rows(iCurrentRow).Item("PHONE").ToString)
            txtQCode.Text = tblAddress.Rows(iCurrentRow).Item("QCODE").ToString
            lupQualifier1.EditValue = tblAddress.Rows(iCurrentRow).Item("QUALIFIER1").ToString
            lupQualifier2.EditValue = tblAddress.Rows(iCurrentRow).Item("QUALIFIER2").ToString
            txtState.Text = tblAddress.Rows(iCurrentRow).Item("STATE").ToString
            txtTaxonomy.Text = tblAddress.Rows(iCurrentRow).Item("TAXONOMY").ToString
            txtWorkEmail.Text = tblAddress.Rows(iCurrentRow).Item("WORK_EMAIL").ToString
            txtZip.Text = tblAddress.Rows(iCurrentRow).Item("ZIP").ToString

            ' AndAlso stops before the DBNull value is compared. A null or any value other than 1
            ' leaves the box unchecked.
            If Not IsDBNull(tblAddress.Rows(iCurrentRow).Item("INACTIVE")) AndAlso _
                tblAddress.Rows(iCurrentRow).Item("INACTIVE") = 1 Then
                chkInactive.Checked = True
            Else
                chkInactive.Checked = False
            End If

            cmdSave.Enabled = False

        Catch ex As Exception
            ' On a failed read the method returns with a partly filled form. Custom fields and
            ' exceptions are not loaded, and Save stays off from ClearFields.
            MsgBox(ex.Message)
            Exit Sub
        End Try

        ' The custom fields and exceptions are loaded only once the main row has been read without
        ' error.
        FillCustomFields()
        LoadExceptions()
        ' Save is turned off again after these loads, so the record just shown starts with no
        ' pending changes for the handlers' dirty check.
        cmdSave.Enabled = False

    End Sub

    ''' <summary>
    ''' Runs the checks in order: quote character, missing quick code, missing name, closed
    ''' connection, duplicate quick code. Each failing check returns with Save still enabled, and
    ''' callers take that as "not saved".
    ''' </summary>
    Private Sub SaveFields()
        '******************************************
        'this sub should save the form with data
        '******************************************

        Dim sSQL As String

        ' A single quote anywhere in the quick code rejects the save.
        If InStr(1, txtQCode.Text, "'") > 0 Then
            MsgBox("Quick-code cannot contain the character '", MsgBoxStyle.OkOnly, "Invalid Character in Quick-Code")
            Exit Sub
        End If

        ' For a new record with no quick code, a generated code is put into the box and the save
        ' stops. The next save goes ahead with that code, still subject to the duplicate check
        ' below.
        If txtQCode.Text = "" And iAddressUID < 0 Then  'auto-fill if both ucode and quickcode are new
            txtQCode.Text = AutoCreateQCode()
            MsgBox("Please enter a Chart'", MsgBoxStyle.OkOnly, "Missing Quick Code")
            Exit Sub
        End If

        If txtFullName.Text = "" Then
            MsgBox("We Cannot Save this Address without at least a name.", MsgBoxStyle.OkOnly, "Save Failed")
            Exit Sub
        End If

        ' The connection must already be open, because the checks and the adapter below use
        ' cnLocal without opening it.
        If cnLocal.State <> ConnectionState.Open Then
            MsgBox("The connection to the database has been lost. Please move to a better location or plug into a wired network to continue saving")
            Exit Sub
        End If

        ' For a new record, any existing row with the same quick code blocks the save, and the
        ' message names that row's FULL_NAME.
        If iAddressUID < 0 Then 'new record
            sSQL = "SELECT QCODE, FULL_NAME FROM ADDRESS WHERE QCODE=@QCODE"

            Using cmdCheckQCodeDupes As New SqlCommand(sSQL, cnLocal)
                cmdCheckQCodeDupes.Parameters.AddWithValue("@QCODE", txtQCode.Text)
                Try
                    ' Only the first matching row is read for the message. A SqlException is shown
                    ' and ends the save.
                    Using readCheckQCodeDupes As SqlDataReader = cmdCheckQCodeDupes.ExecuteReader()
                        If readCheckQCodeDupes.HasRows Then
                            readCheckQCodeDupes.Read()
                            MsgBox("The Quick-Code '" & txtQCode.Text & "' has already been used to describe Address '" & readCheckQCodeDupes("FULL_NAME").ToString & " . Please select a unique Quick-Code", MsgBoxStyle.OkOnly, "Quick-Code must be Unique")
                            readCheckQCodeDupes.Close()
                            Exit Sub
                        End If
                        readCheckQCodeDupes.Close()
                    End Using
                Catch ex As SqlException
                    MsgBox(ex.Message)
                    Exit Sub
                End Try
            End Using
        Else    'existing record
            'make sure the qcode is unique
            sSQL = "SELECT * FROM ADDRESS WHERE QCODE=@QCODE AND UID <> " & CStr(iAddressUID)

            ' An existing record excludes its own UID from the check. Re-saving record UID 42 with
            ' an unchanged code therefore does not match itself.
            Using cmdCheckQCodeDupes As New SqlCommand(sSQL, cnLocal)
                cmdCheckQCodeDupes.Parameters.AddWithValue("@QCODE", txtQCode.Text)
                Try
                    Using readCheckQCodeDupes As SqlDataReader = cmdCheckQCodeDupes.ExecuteReader()
                        If readCheckQCodeDupes.HasRows Then
                            readCheckQCodeDupes.Read()
                            MsgBox("The Quick-Code '" & txtQCode.Text & "' has already been used to describe Address '" & readCheckQCodeDupes("FULL_NAME").ToString & " . Please select a unique Quick-Code", MsgBoxStyle.OkOnly, "Quick-Code must be Unique")
                            readCheckQCodeDupes.Close()
                            Exit Sub
                        End If
                        readCheckQCodeDupes.Close()
                    End Using
                Catch ex As SqlException
                    MsgBox(ex.Message)
                    Exit Sub
                End Try
            End Using
        End If

        ' Insert path: one new DataRow is built from the controls.
        If iAddressUID < 0 Then

            Dim newRow As DataRow
            newRow = tblAddress.NewRow
            newRow.Item("ADDRESS1") = txtAddress1.Text
            newRow.Item("ADDRESS2") = txtAddress2.Text
            newRow.Item("CITY") = txtCity.Text
            newRow.Item("EXT") = txtExtension.Text
            ' Fax, mobile and phone are stored as digits only. Phone is read from EditValue
            ' through CStr.
            newRow.Item("FAX") = RemoveNonNumeric(txtFax.Text)
            newRow.Item("FIRST_NAME") = txtFirstName.Text
            newRow.Item("FULL_NAME") = txtFullName.Text
            newRow.Item("HOME_EMAIL") = txtHomeEmail.Text
            newRow.Item("ID1") = txtID1.Text
            newRow.Item("ID2") = txtID2.Text
            newRow.Item("LAST_NAME") = txtLastName.Text
            newRow.Item("MIDDLE") = txtMiddleName.Text
            newRow.Item("MOBILE") = RemoveNonNumeric(txtMobile.Text)
            newRow.Item("NPI") = txtNPI.Text
            newRow.Item("PHONE") = RemoveNonNumeric(CStr(txtPhone.EditValue))
            newRow.Item("QCODE") = txtQCode.Text
            newRow.Item("QUALIFIER1") = Convert.ToString(lupQualifier1.EditValue)
            newRow.Item("QUALIFIER2") = Convert.ToString(lupQualifier2.EditValue)
            newRow.Item("STATE") = txtState.Text
            ' ADDRESS_TYPE comes from sAddressType, the same code that picks the audit label
            ' below.
            newRow.Item("ADDRESS_TYPE") = sAddressType
            newRow.Item("TAXONOMY") = txtTaxonomy.Text
            newRow.Item("WORK_EMAIL") = txtWorkEmail.Text
            newRow.Item("ZIP") = txtZip.Text
            If chkInactive.Checked Then
                newRow.Item("INACTIVE") = 1
            Else
                newRow.Item("INACTIVE") = 0
            End If
            ' The row is added to the in-memory table, and Update then sends the insert to the
            ' database.
            tblAddress.Rows.Add(newRow)

            daAddress.Update(tblAddress)

            Dim c As DataRow
            ' Rows.Find searches by the table's primary key. This lookup finds the new row only if
            ' that key is the single QCODE column, which the duplicate check keeps unique.
            c = tblAddress.Rows.Find(txtQCode.Text)

            If Not c Is Nothing Then 'we've just added the record
                ' iCurrentRow and iAddressUID now point at the new row, so later saves update it.
                ' If the row is not found, iAddressUID stays -1 and no audit entry is written.
                iCurrentRow = tblAddress.Rows.IndexOf(c)
                iAddressUID = tblAddress.Rows(iCurrentRow).Item("UID").ToString
                ' Codes A, R, F, O and E pick their own audit label, and any other code is logged
                ' as INSURANCE. Adds send no detail text.
                Select Case sAddressType
                    Case "A"
                        AuditTrail("ADDRESS", "A", "ATTORNEY", iAddressUID, "ADDED INSURANCE " & txtFullName.Text, "", "", "")
                    Case "R"
                        AuditTrail("ADDRESS", "A", "REFERRING PROVIDER", iAddressUID, "ADDED INSURANCE " & txtFullName.Text, "", "", "")
                    Case "F"
                        AuditTrail("ADDRESS", "A", "FACILITY", iAddressUID, "ADDED INSURANCE " & txtFullName.Text, "", "", "")
                    Case "O"
                        AuditTrail("ADDRESS", "A", "OTHER", iAddressUID, "ADDED INSURANCE " & txtFullName.Text, "", "", "")
                    Case "E"
                        AuditTrail("ADDRESS", "A", "EMPLOYER", iAddressUID, "ADDED INSURANCE " & txtFullName.Text, "", "", "")
                    Case Else
                        AuditTrail("ADDRESS", "A", "INSURANCE", iAddressUID, "ADDED INSURANCE " & txtFullName.Text, "", "", "")
                End Select
            End If

        Else
            'update the existing record
            UpdateAddressField("ADDRESS1", txtAddress1.Text)
            ' Each UpdateAddressField call writes a column only when its value differs from the
            ' stored one. It also appends a line to sAuditDetails, so an unchanged record produces
            ' no detail text.
            UpdateAddressField("ADDRESS2", txtAddress2.Text)
            UpdateAddressField("CITY", txtCity.Text)
            UpdateAddressField("EXT", txtExtension.Text)
            UpdateAddressField("FAX", txtFax.Text)
            UpdateAddressField("FIRST_NAME", txtFirstName.Text)
            UpdateAddressField("FULL_NAME", txtFullName.Text)
            UpdateAddressField("HOME_EMAIL", txtHomeEmail.Text)
            UpdateAddressField("ID1", txtID1.Text)
            UpdateAddressField("ID2", txtID2.Text)
            UpdateAddressField("LAST_NAME", txtLastName.Text)
            UpdateAddressField("MIDDLE", txtMiddleName.Text)
            UpdateAddressField("MOBILE", RemoveNonNumeric(txtMobile.Text))
            UpdateAddressField("NPI", txtNPI.Text)
            UpdateAddressField("PHONE", RemoveNonNumeric(txtPhone.Text))
            UpdateAddressField("QCODE", txtQCode.Text)
            UpdateAddressField("QUALIFIER1", (Convert.ToString(lupQualifier1.EditValue)))
            UpdateAddressField("QUALIFIER2", (Convert.ToString(lupQualifier2.EditValue)))
            UpdateAddressField("STATE", txtState.Text)
            UpdateAddressField("ADDRESS_TYPE", sAddressType)
            UpdateAddressField("TAXONOMY", txtTaxonomy.Text)
            UpdateAddressField("WORK_EMAIL", txtWorkEmail.Text)
            UpdateAddressField("ZIP", txtZip.Text)

            If chkInactive.Checked Then
                ' 1 and 0 are passed as the text "1" and "0" and compared with the stored INACTIVE
                ' value as text.
                UpdateAddressField("INACTIVE", 1)
            Else
                UpdateAddressField("INACTIVE", 0)
            End If

            'Save changes
            daAddress.Update(tblAddress)

            ' The edit audit carries sAuditDetails, the change lines built by the
            ' UpdateAddressField calls above.
            Select Case sAddressType
                Case "A"
                    AuditTrail("ADDRESS", "A", "ATTORNEY", iAddressUID, "EDITED Attorney " & txtFullName.Text, sAuditDetails, "", "")
                Case "R"
                    AuditTrail("ADDRESS", "A", "REFERRING PROVIDER", iAddressUID, "EDITED Referring Provider " & txtFullName.Text, sAuditDetails, "", "")
                Case "F"
                    AuditTrail("ADDRESS", "A", "FACILITY", iAddressUID, "EDITED Facility " & txtFullName.Text, sAuditDetails, "", "")
                Case "O"
                    AuditTrail("ADDRESS", "A", "OTHER", iAddressUID, "EDITED Other Address " & txtFullName.Text, sAuditDetails, "", "")
                Case "E"
                    AuditTrail("ADDRESS", "A", "EMPLOYER", iAddressUID, "EDITED Employer " & txtFullName.Text, sAuditDetails, "", "")
                Case Else
                    AuditTrail("ADDRESS", "A", "ADDRESS", iAddressUID, "EDITED Address " & txtFullName.Text, sAuditDetails, "", "")
            End Select
        End If

        ' Custom fields are saved after either path, once iAddressUID holds the record's UID.
        SaveCustomFields()

        ' A passed-in UID means another form opened this one to get an answer, so a successful
        ' save simply closes it.
        If iPassedInUID > -1 Then
            'This was opened in a subform, do not kill the program
            Me.Close()  'this will return the flow to the parent form (where the answer is needed).
        ElseIf IsQuickAddMode(iPassedInUID, ctrlCallingControlPassedIn) Then
            'this was opened in quick-add mode, do not kill the program
            CompleteQuickAdd(iAddressUID, ctrlCallingControlPassedIn, Nothing)

            Dim frmParentForm As frmPatient = Nothing

            For Each f As Form In Application.OpenForms

                ' frmPassedIn is skipped because its caller handles it.
                If f Is frmPassedIn Then
                    'do nothing - this should already be getting closed by the caller
                Else

                    ' Open billing and patient forms reload their address lookups, so the saved
                    ' address appears in their lists.
                    Select Case f.Name
                        Case "frmBilling"
                            'update quickadd address control
                            Dim frmBillingBeingUsed As frmBilling = TryCast(f, frmBilling)
                            If frmBillingBeingUsed IsNot Nothing Then Call frmBillingBeingUsed.LoadAddressLookups()
                        Case "frmPatient"
                            frmParentForm = TryCast(f, frmPatient)    'there will only be one patient added per patient form open. If two opened, QA mode is turned off
                            If frmParentForm IsNot Nothing Then Call frmParentForm.LoadAddressLookups()
                    End Select
                End If
            Next
            Me.Close()  'end this calling form
        End If

        ' Reached only after a full save. Turning Save off is the signal the navigation and add
        ' handlers check to go ahead.
        cmdSave.Enabled = False

    End Sub

    ''' <summary>
    ''' Writes one column of row iCurrentRow only if it changed, converting the text to the column's
    ''' type. It records "Changed &lt;field&gt; from &lt;old&gt; to &lt;new&gt;" in sAuditDetails
    ''' for SaveFields to pass to AuditTrail.
    ''' </summary>
    Private Sub UpdateAddressField(ByVal sFieldName As String, ByVal sValue As String)
        Dim sOldValue As String

        If tblAddress.Columns.Contains(sFieldName) Then

            ' A DBNull stored value counts as empty text, so an empty control over a null column
            ' is not a change.
            If IsDBNull(tblAddress.Rows(iCurrentRow).Item(sFieldName)) Then
                sOldValue = ""
            Else
                sOldValue = tblAddress.Rows(iCurrentRow).Item(sFieldName)
            End If

            ' For numeric columns, "True" and "False" become "1" and "0" before comparing. A
            ' stored INACTIVE of 1 against a checked box then compares "1" with "1" and writes
            ' nothing.
            Select Case tblAddress.Columns(sFieldName).DataType.ToString
                Case "System.Byte", "System.Int32", "System.Int16", "System.Decimal"
                    If sValue = "True" Then
                        sValue = "1"
                    ElseIf sValue = "False" Then
                        sValue = "0"
                    End If
            End Select

            If sOldValue <> sValue Then
                Select Case tblAddress.Columns(sFieldName).DataType.ToString
                    Case "System.DateTime"
                        ' Text that is not a date is stored as DBNull.
                        If IsDate(sValue) Then
                            tblAddress.Rows(iCurrentRow).Item(sFieldName) = sValue
                        Else
                            tblAddress.Rows(iCurrentRow).Item(sFieldName) = DBNull.Value
                        End If
                    Case "System.Byte", "System.Int32", "System.Int16", "System.Decimal"
                        If sValue = "True" Then
                            tblAddress.Rows(iCurrentRow).Item(sFieldName) = 1
                        ElseIf sValue = "False" Then
                            tblAddress.Rows(iCurrentRow).Item(sFieldName) = 0
                        ElseIf IsNumeric(sValue) Then
                            tblAddress.Rows(iCurrentRow).Item(sFieldName) = sValue
                        Else
                            ' A non-numeric value for a numeric column is reported and skipped.
                            ' The column keeps its old value and no audit line is added.
                            MsgBox("Unexpected Value of " & sValue & " for " & sFieldName)
                            Exit Sub
                        End If

                    Case "System.String"
                        ' Text longer than the column's MaxLength is cut to fit. With MaxLength
                        ' 10, a 14-character value keeps its first 10 characters, while the audit
                        ' line shows the full text.
                        If tblAddress.Columns(sFieldName).MaxLength < sValue.Length Then
                            tblAddress.Rows(iCurrentRow).Item(sFieldName) = sValue.Substring(0, tblAddress.Columns(sFieldName).MaxLength)
                        Else
                            tblAddress.Rows(iCurrentRow).Item(sFieldName) = sValue
                        End If
                    Case Else
                        ' Columns of any other type are reported but still written with the text
                        ' value.
                        MsgBox(tblAddress.Columns(sFieldName).DataType.ToString & " was an unexpected data type")
                        tblAddress.Rows(iCurrentRow).Item(sFieldName) = sValue
                End Select
                ' Changes are joined with new lines. Two changes give, for example, "Changed ZIP
                ' from 12345 to 54321" followed by a line for the second field.
                If sAuditDetails = "" Then
                    sAuditDetails = "Changed " & sFieldName & " from " & sOldValue & " to " & sValue
                Else
                    sAuditDetails = sAuditDetails & vbNewLine & "Changed " & sFieldName & " from " & sOldValue & " to " & sValue
                End If
            End If
        Else
            ' Names not found among tblAddress's columns are reported and nothing is written.
            MsgBox(sFieldName & " does not belong to the patient table")
        End If
    End Sub

    ''' <summary>
    ''' With unsaved changes, Yes saves first, No moves on and FillFields overwrites the edits, and
    ''' Cancel stays on the record.
    ''' </summary>
    Private Sub cmdNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNext.Click
        If cmdSave.Enabled = True Then
            Select Case MsgBox("You have made changes to this record. Would you like to save first?", MsgBoxStyle.YesNoCancel, "Save changes?")
                Case MsgBoxResult.Yes
                    Call SaveFields()
                    ' If Save is still enabled, SaveFields returned early, so the move is
                    ' abandoned and the edits remain on screen.
                    If cmdSave.Enabled = True Then Exit Sub
                Case MsgBoxResult.Cancel
                    Exit Sub
            End Select
        End If
        ' Does nothing on the last row.
        If iCurrentRow < tblAddress.Rows.Count - 1 Then
            iCurrentRow = iCurrentRow + 1
            FillFields()
        End If
    End Sub

    ''' <summary>
    ''' Works like cmdNext_Click, but steps back one row and does nothing on row 0.
    ''' </summary>
    Private Sub cmdPrevious_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrevious.Click
        If cmdSave.Enabled = True Then
            Select Case MsgBox("You have made changes to this record. Would you like to save first?", MsgBoxStyle.YesNoCancel, "Save changes?")
                Case MsgBoxResult.Yes
                    Call SaveFields()
                    If cmdSave.Enabled = True Then Exit Sub
                Case MsgBoxResult.Cancel
                    Exit Sub
            End Select
        End If
        If iCurrentRow > 0 Then
            iCurrentRow = iCurrentRow - 1
            FillFields()
        End If
    End Sub

    Private Sub cmdLast_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLast.Click
        If cmdSave.Enabled = True Then
            Select Case MsgBox("You have made changes to this record. Would you like to save first?", MsgBoxStyle.YesNoCancel, "Save changes?")
                Case MsgBoxResult.Yes
                    Call SaveFields()
                    If cmdSave.Enabled = True Then Exit Sub
                Case MsgBoxResult.Cancel
                    Exit Sub
            End Select
        End If
        If iCurrentRow < tblAddress.Rows.Count - 1 Then
            ' Jumps straight to the last index, Count - 1.
            iCurrentRow = tblAddress.Rows.Count - 1
            FillFields()
        End If
    End Sub

    Private Sub cmdFirst_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdFirst.Click
        If cmdSave.Enabled = True Then
            Select Case MsgBox("You have made changes to this record. Would you like to save first?", MsgBoxStyle.YesNoCancel, "Save changes?")
                Case MsgBoxResult.Yes
                    Call SaveFields()
                    If cmdSave.Enabled = True Then Exit Sub
                Case MsgBoxResult.Cancel
                    Exit Sub
            End Select
        End If
        If iCurrentRow > 0 Then
            ' Jumps straight to row 0.
            iCurrentRow = 0
            FillFields()
        End If
    End Sub

    ''' <summary>
    ''' Deletes the shown address only if no patient case refers to it, after a confirmation prompt.
    ''' </summary>
    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click

        Dim iNumberFound As Integer = 0


        ' A blank or unsaved form has no stored record to delete.
        If iAddressUID < 0 Then Exit Sub


        'Check to see if the patient is using it
        Using cmdCheckPatientBeforeDelete As New SqlCommand("SELECT COUNT(1) FROM PATIENT_CASE WHERE EMPLOYER=" & iAddressUID & " OR FACILITY =" & iAddressUID & " OR SUPERVISING_PROVIDER=" & iAddressUID & _
                                                        " OR ATTORNEY=" & iAddressUID & " OR REFPROV=" & iAddressUID & " OR PCP=" & iAddressUID, _
                                                        cnLocal)
            ' COUNT returns one row holding the number of PATIENT_CASE rows that use this UID in
            ' any of the six address columns.
            Try
                Using readCheckPatientBeforeDelete As SqlDataReader = cmdCheckPatientBeforeDelete.ExecuteReader()
                    If readCheckPatientBeforeDelete.HasRows Then

                        While readCheckPatientBeforeDelete.Read

                            iNumberFound = CInt(readCheckPatientBeforeDelete.Item(0))

                        End While

                    End If
                End Using
            Catch ex As Exception
                ' If the query fails, the message is shown and iNumberFound stays 0, so the delete
                ' prompt still follows.
                MsgBox(ex.Message)
            End Try
        End Using


        If iNumberFound > 0 Then
            MsgBox("This address has been referenced in " & iNumberFound & " patient cases, and thus cannot be deleted. You can make this insurance inactive, but to maintain referential integrity we cannot delete them!")
        Else
            If MsgBox("Are you sure you wish to delete this patient: " & txtQCode.Text & "?", MsgBoxStyle.YesNoCancel, "Confirm Delete") = MsgBoxResult.Yes Then
                ' The audit entry is written before the row is removed, while the name and quick
                ' code are still on screen.
                AuditTrail("ADDRESS", "E", "ADDRESS", iAddressUID, "DELETED ADDRESS " & txtFullName.Text & " with QCODE " & txtQCode.Text, "", "", "")
                tblAddress.Rows(iCurrentRow).Delete()
                ' Update sends the delete to the database and takes the row out of
                ' tblAddress.Rows, so later rows move down one index.
                daAddress.Update(tblAddress)
                ' After the delete the form moves to the previous row, or shows the new first row.
                cmdSave.Enabled = False
                ' Save was turned off first so cmdPrevious_Click moves back without asking to save
                ' the deleted record. Deleting row 0 of 3 leaves 2 rows, and FillFields then shows
                ' the former second row at index 0.
                If iCurrentRow > 0 Then
                    cmdPrevious_Click(sender, e)
                ElseIf tblAddress.Rows.Count > 0 Then
                    FillFields()
                Else
                    ClearFields()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Uses the same save prompt as the navigation buttons, then clears the form. The cleared
    ''' iAddressUID of -1 makes the next save insert a new record.
    ''' </summary>
    Private Sub cmdAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAdd.Click
        If cmdSave.Enabled = True Then
            Select Case MsgBox("You have made changes to this record. Would you like to save first?", MsgBoxStyle.YesNoCancel, "Save changes?")
                Case MsgBoxResult.Yes
                    Call SaveFields()
                    If cmdSave.Enabled = True Then Exit Sub
                Case MsgBoxResult.Cancel
                    Exit Sub
            End Select
        End If

        Call ClearFields()

    End Sub


End Class
