' Shows one provider row of tblProvider, the row at iCurrentRow, in the form's editors, and writes
' the editors back to that table. FillFields fills the controls. SaveFields validates the
' quick-code and name, then either adds a new row or sends each field through UpdateField, which
' changes only differing values and gathers audit text in sAuditDetails; daProvider.Update then
' writes the table to the database. iProviderUID below zero marks a provider not yet saved, and a
' -1 value stands for an empty supervising provider, facility or location. An enabled cmdSave
' means unsaved edits: filling and a finished save disable it, and the navigation and delete
' handlers read it both to prompt and to tell whether a save stopped early.
Partial Public Class frmProvider
    Inherits System.Windows.Forms.Form

    ' vars to handle the form we were called from

    Private Sub FillFields()

        ' blnLoading is raised before the controls are cleared and lowered on both the error exit
        ' and the normal exit, so it is never left raised after a load that fails inside the Try.
        blnLoading = True
        ClearFields(True)

        Try
            ' The UID is read first because SaveFields uses iProviderUID to choose between adding
            ' and updating; a null UID makes CInt throw, which the Catch below reports.
            iProviderUID = CInt(tblProvider.Rows(iCurrentRow).Item("UID"))
            ' The quick-code lookup takes the UID as its value, while SaveFields later reads its
            ' Text as the QCODE to store.
            lupQCODE.EditValue = iProviderUID
            ' ToString turns a DBNull column into an empty string, so null text columns show as
            ' blank boxes rather than failing.
            txtAddress1.Text = tblProvider.Rows(iCurrentRow).Item("ADDRESS1").ToString
            txtAddress2.Text = tblProvider.Rows(iCurrentRow).Item("ADDRESS2").ToString
            txtCity.Text = tblProvider.Rows(iCurrentRow).Item("CITY").ToString
            txtExtension.Text = tblProvider.Rows(iCurrentRow).Item("EXT").ToString
            txtFax.Text = tblProvider.Rows(iCurrentRow).Item("FAX").ToString
            txtFirstName.Text = tblProvider.Rows(iCurrentRow).Item("FIRST_NAME").ToString
            txtFullName.Text = tblProvider.Rows(iCurrentRow).Item("FULL_NAME").ToString
            txtHomeEmail.Text = tblProvider.Rows(iCurrentRow).Item("HOME_EMAIL").ToString
            txtID1.Text = tblProvider.Rows(iCurrentRow).Item("ID1").ToString
            txtID2.Text = tblProvider.Rows(iCurrentRow).Item("ID2").ToString
            txtLastName.Text = tblProvider.Rows(iCurrentRow).Item("LAST_NAME").ToString
            txtMiddleName.Text = tblProvider.Rows(iCurrentRow).Item("MIDDLE").ToString
            txtMobile.Text = tblProvider.Rows(iCurrentRow).Item("MOBILE").ToString
            txtNPI.Text = tblProvider.Rows(iCurrentRow).Item("NPI").ToString
            txtPhone.Text = tblProvider.Rows(iCurrentRow).Item("PHONE").ToString
            lupQualifier1.EditValue = tblProvider.Rows(iCurrentRow).Item("QUALIFIER1").ToString
            lupQualifier2.EditValue = tblProvider.Rows(iCurrentRow).Item("QUALIFIER2").ToString
            txtState.Text = tblProvider.Rows(iCurrentRow).Item("STATE").ToString
            txtTaxonomy.Text = tblProvider.Rows(iCurrentRow).Item("TAXONOMY").ToString
            txtWorkEmail.Text = tblProvider.Rows(iCurrentRow).Item("WORK_EMAIL").ToString
            txtZip.Text = tblProvider.Rows(iCurrentRow).Item("ZIP").ToString

            ' IsNumeric is False for DBNull, so a null link becomes -1; for example a stored 42
            ' selects entry 42, and a null selects -1.
            If IsNumeric(tblProvider.Rows(iCurrentRow).Item("SUPERVISING_PROVIDER")) Then
                sluSupervisingProvider.EditValue = tblProvider.Rows(iCurrentRow).Item("SUPERVISING_PROVIDER")
            Else
                sluSupervisingProvider.EditValue = -1
            End If

            If IsNumeric(tblProvider.Rows(iCurrentRow).Item("FACILITY")) Then
                sluFacility.EditValue = tblProvider.Rows(iCurrentRow).Item("FACILITY")
            Else
                sluFacility.EditValue = -1
            End If

            If IsNumeric(tblProvider.Rows(iCurrentRow).Item("LOCATION")) Then
                sluLocation.EditValue = tblProvider.Rows(iCurrentRow).Item("LOCATION")
            Else
                sluLocation.EditValue = -1
            End If

            ' ENTITY_TYPE 2 selects index 1 and any other number selects index 0, which matches
            ' the save's SelectedIndex + 1 (index 0 saves 1, index 1 saves 2); a null leaves the
            ' combo as ClearFields set it.
            If IsNumeric(tblProvider.Rows(iCurrentRow).Item("ENTITY_TYPE")) Then
                If tblProvider.Rows(iCurrentRow).Item("ENTITY_TYPE") = 2 Then
                    cboGroupStatus.SelectedIndex = 1
                Else
                    cboGroupStatus.SelectedIndex = 0
                End If
            End If

            ' The stored number is used directly as the list index, so a value outside the combo's
            ' item range throws ArgumentOutOfRangeException and ends the fill in the Catch.
            If IsNumeric(tblProvider.Rows(iCurrentRow).Item("USE_TAX_ID")) Then
                cboUseTaxID.SelectedIndex = CInt(tblProvider.Rows(iCurrentRow).Item("USE_TAX_ID"))
            End If

            txtSSN.Text = tblProvider.Rows(iCurrentRow).Item("SSN").ToString
            txtTaxID.Text = tblProvider.Rows(iCurrentRow).Item("TAXID").ToString

            ' Only an exact "Y" ticks the box; "N", lower case or a null all leave it clear.
            Select Case tblProvider.Rows(iCurrentRow).Item("SIGNATURE_ON_FILE").ToString
                Case "Y"
                    ckSignatureOnFile.Checked = True
                Case Else
                    ckSignatureOnFile.Checked = False
            End Select

            ' AndAlso keeps the comparison with 1 from running on a null column, so a null
            ' INACTIVE reads as active.
            If Not IsDBNull(tblProvider.Rows(iCurrentRow).Item("INACTIVE")) AndAlso tblProvider.Rows(iCurrentRow).Item("INACTIVE") = 1 Then
                chkInactive.Checked = True
            Else
                chkInactive.Checked = False
            End If

            FillCustomFields()
            ' Save is disabled as soon as all controls are filled, and again at the end after
            ' LoadExceptions and the focus change.
            cmdSave.Enabled = False

        Catch ex As Exception
            ' On an error the caption and LoadExceptions are skipped and the controls may stay
            ' partly filled from the row.
            MsgBox(ex.Message)
            blnLoading = False
            Exit Sub
        End Try

        Text = "Providers - " + txtFullName.Text

        ' Runs only after a fill that raised no error.
        LoadExceptions()

        ' Set the focus on the QCODE
        lupQCODE.Focus()

        blnLoading = False
        ' A disabled Save tells the navigation handlers that the shown row has no unsaved edits.
        cmdSave.Enabled = False
    End Sub

    Private Sub SaveFields()

        Dim sSQL As String
        Dim drProvider As DataRow

        ' An apostrophe in the quick-code is refused before any other check or database access.
        If InStr(1, lupQCODE.Text, "'") > 0 Then
            MsgBox("Quick-code cannot contain the character '", , "Invalid Character in Quick-Code")
            Exit Sub
        End If

        ' first check that the QCODE entered is not null, or that this is not a new patient
        If lupQCODE.Text = "" And iProviderUID < 0 Then

            ' first let's try to autogen a qcode
            lupQCODE.Text = AutoCreateQCode()

            ' if it is still not filled, error out
            If lupQCODE.Text = "" Then
                ' Only new providers get an automatic quick-code; an existing provider with a
                ' blank quick-code goes on to the uniqueness check with the blank value.
                MsgBox("We tried, but could not automatically generate a QCODE for this provider. Please enter one youself that is unique!", , "Missing Quick Code")
                Exit Sub
            End If
        End If

        ' if the name is blank, don't save a patient
        If txtFullName.Text = "" Then
            ' The name rule holds for both new and existing providers.
            MsgBox("We Cannot Save this Provider without at least a name.", , "Save Failed")
            Exit Sub
        End If

        ' The open connection is checked before any query, so nothing is read or written when it
        ' is closed.
        If cnLocal.State <> ConnectionState.Open Then
            MsgBox("The connection to the database has been lost. Please move to a better location or plug into a wired network to continue saving")
            Exit Sub
        End If

        ' if this a new patient, then check that this QCODE doesn't already exist and belong to another patient
        If iProviderUID < 0 Then
            ' For a new provider, any existing row with the same QCODE blocks the save.
            sSQL = "SELECT QCODE, FULL_NAME FROM PROVIDER WHERE QCODE=@QCODE"
            Using cmdTest As New SqlClient.SqlCommand(sSQL, cnLocal)
                cmdTest.Parameters.AddWithValue("@QCODE", lupQCODE.Text)
                Try
                    Using drTest As SqlClient.SqlDataReader = cmdTest.ExecuteReader

                        ' Only the first matching row is read, so the message names one provider
                        ' even when several share the code.
                        If drTest.HasRows Then
                            drTest.Read()
                            MsgBox("The Quick-Code '" + lupQCODE.Text + "' has already been used to describe Address '" + drTest.Item("FULL_NAME").ToString + " . Please select a unique Quick-Code", , "Quick-Code must be Unique")
                            drTest.Close()
                            Exit Sub
                        Else
                            drTest.Close()
                        End If
                    End Using
                Catch ex As SqlClient.SqlException
                    ' A failed check shows the message and stops the save, which cannot go on
                    ' without a uniqueness result.
                    MsgBox(ex.Message)
                    ' Returning here leaves Save enabled, so a navigation handler that asked for
                    ' the save treats it as stopped early.
                    Exit Sub
                End Try
            End Using
        Else
            ' The provider's own UID is left out so that keeping its quick-code passes; for
            ' example UID 7 saving "ABC" finds no other row, but a UID 9 also holding "ABC" blocks
            ' it. iProviderUID is an Integer, so only digits are joined into the text.
            sSQL = "SELECT * FROM PROVIDER WHERE QCODE=@QCODE AND UID <> " & iProviderUID
            Using cmdTest As New SqlClient.SqlCommand(sSQL, cnLocal)
                cmdTest.Parameters.AddWithValue("@QCODE", lupQCODE.Text)

                Try
                    Using drTest As SqlClient.SqlDataReader = cmdTest.ExecuteReader

                        If drTest.HasRows Then
                            drTest.Read()
                            MsgBox("The Quick-Code '" + lupQCODE.Text + "' has already been used to describe Provider '" + drTest.Item("FULL_NAME").ToString + " . Please select a unique Quick-Code", , "Quick-Code must be Unique")
                            drTest.Close()
                            Exit Sub
                        Else
                            drTest.Close()
                        End If
                    End Using
                Catch sqlex As SqlClient.SqlException
                    MsgBox(sqlex.Message)
                    ' A query error stops the update path as well, before any field is changed.
                    Exit Sub
                End Try
            End Using

        End If

        ' A negative UID means the form shows no saved row, so a new DataRow is built from every
        ' control.
        If iProviderUID < 0 Then

            ' this is a new provider

            drProvider = tblProvider.NewRow

            drProvider.Item("QCODE") = lupQCODE.Text
            drProvider.Item("ADDRESS1") = txtAddress1.Text
            drProvider.Item("ADDRESS2") = txtAddress2.Text
            drProvider.Item("CITY") = txtCity.Text
            drProvider.Item("EXT") = txtExtension.Text
            drProvider.Item("FAX") = txtFax.Text
            drProvider.Item("FIRST_NAME") = txtFirstName.Text
            drProvider.Item("FULL_NAME") = txtFullName.Text
            drProvider.Item("HOME_EMAIL") = txtHomeEmail.Text
            drProvider.Item("ID1") = txtID1.Text
            drProvider.Item("ID2") = txtID2.Text
            drProvider.Item("LAST_NAME") = txtLastName.Text
            drProvider.Item("MIDDLE") = txtMiddleName.Text
            drProvider.Item("MOBILE") = txtMobile.Text
            drProvider.Item("NPI") = txtNPI.Text
            drProvider.Item("PHONE") = txtPhone.Text
            drProvider.Item("QUALIFIER1") = System.Convert.ToString(lupQualifier1.EditValue)
            drProvider.Item("QUALIFIER2") = System.Convert.ToString(lupQualifier2.EditValue)
            drProvider.Item("STATE") = txtState.Text
            ' The combo index is stored plus one, the reverse of FillFields' ENTITY_TYPE mapping.
            drProvider.Item("ENTITY_TYPE") = cboGroupStatus.SelectedIndex + 1
            ' USE_TAX_ID stores the combo index as it is, which FillFields reads straight back as
            ' the index.
            drProvider.Item("USE_TAX_ID") = cboUseTaxID.SelectedIndex
            drProvider.Item("SSN") = txtSSN.Text
            drProvider.Item("TAXID") = txtTaxID.Text
            drProvider.Item("TAXONOMY") = txtTaxonomy.Text
            drProvider.Item("WORK_EMAIL") = txtWorkEmail.Text
            drProvider.Item("ZIP") = txtZip.Text

            ' Any value that is not numeric, including an empty lookup, is stored as -1, the same
            ' value FillFields shows for a null link.
            If IsNumeric(sluSupervisingProvider.EditValue) Then
                drProvider.Item("SUPERVISING_PROVIDER") = sluSupervisingProvider.EditValue
            Else
                drProvider.Item("SUPERVISING_PROVIDER") = -1
            End If

            If IsNumeric(sluFacility.EditValue) Then
                drProvider.Item("FACILITY") = sluFacility.EditValue
            Else
                drProvider.Item("FACILITY") = -1
            End If

            If IsNumeric(sluLocation.EditValue) Then
                drProvider.Item("LOCATION") = sluLocation.EditValue
            Else
                drProvider.Item("LOCATION") = -1
            End If

            If ckSignatureOnFile.Checked Then
                drProvider.Item("SIGNATURE_ON_FILE") = "Y"
            Else
                drProvider.Item("SIGNATURE_ON_FILE") = "N"
            End If

            ' INACTIVE is stored as 1 or 0, the form FillFields compares with 1.
            If chkInactive.Checked Then
                drProvider.Item("INACTIVE") = 1
            Else
                drProvider.Item("INACTIVE") = 0
            End If

            ' The row is added before Update so the adapter sees it as an insert.
            tblProvider.Rows.Add(drProvider)
            daProvider.Update(tblProvider)
            ' The new UID is read from the row after Update, so this relies on the adapter's
            ' insert writing the generated key back into drProvider.
            iProviderUID = System.Convert.ToInt32(drProvider.Item("UID"))
            ' iCurrentRow is pointed at the new row so later saves go down the update path on this
            ' row and navigation moves from it.
            iCurrentRow = tblProvider.Rows.IndexOf(drProvider)
            AuditTrail("PROVIDER", "A", "PROVIDER", iProviderUID, "ADDED PROVIDER " + txtFullName.Text, "", "", "")

        Else
            ' Each call compares the control value with the current row and writes only when they
            ' differ, adding a line to sAuditDetails for each change.
            UpdateField("QCODE", lupQCODE.Text)
            UpdateField("ADDRESS1", txtAddress1.Text)
            UpdateField("ADDRESS2", txtAddress2.Text)
            UpdateField("CITY", txtCity.Text)
            UpdateField("EXT", txtExtension.Text)
            UpdateField("FAX", txtFax.Text)
            UpdateField("FIRST_NAME", txtFirstName.Text)
            UpdateField("FULL_NAME", txtFullName.Text)
            UpdateField("HOME_EMAIL", txtHomeEmail.Text)
            UpdateField("ID1", txtID1.Text)
            UpdateField("ID2", txtID2.Text)
            UpdateField("LAST_NAME", txtLastName.Text)
            UpdateField("MIDDLE", txtMiddleName.Text)
            UpdateField("MOBILE", txtMobile.Text)
            UpdateField("NPI", txtNPI.Text)
            UpdateField("PHONE", txtPhone.Text)
            UpdateField("QUALIFIER1", System.Convert.ToString(lupQualifier1.EditValue))
            UpdateField("QUALIFIER2", System.Convert.ToString(lupQualifier2.EditValue))
            UpdateField("STATE", txtState.Text)
            UpdateField("ENTITY_TYPE", cboGroupStatus.SelectedIndex + 1)
            UpdateField("USE_TAX_ID", cboUseTaxID.SelectedIndex)
            UpdateField("SSN", txtSSN.Text)
            UpdateField("TAXID", txtTaxID.Text)
            UpdateField("TAXONOMY", txtTaxonomy.Text)
            UpdateField("WORK_EMAIL", txtWorkEmail.Text)
            UpdateField("ZIP", txtZip.Text)

            ' Here the raw lookup values go to UpdateField with no -1 fallback, so they pass
            ' through its numeric checks for integer columns.
            UpdateField("SUPERVISING_PROVIDER", sluSupervisingProvider.EditValue)
            UpdateField("FACILITY", sluFacility.EditValue)
            UpdateField("LOCATION", sluLocation.EditValue)

            If ckSignatureOnFile.Checked Then
                UpdateField("SIGNATURE_ON_FILE", "Y")
            Else
                UpdateField("SIGNATURE_ON_FILE", "N")
            End If

            If chkInactive.Checked Then
                ' The numbers become "1" or "0" on the way into UpdateField's string parameter.
                UpdateField("INACTIVE", 1)
            Else
                UpdateField("INACTIVE", 0)
            End If


            ' One Update writes every column the UpdateField calls changed on the current row.
            daProvider.Update(tblProvider)
            ' sAuditDetails holds the change lines gathered by the UpdateField calls above.
            AuditTrail("PROVIDER", "A", "PROVIDER", iProviderUID, "EDITED Provider " + txtFullName.Text, sAuditDetails, "", "")
        End If

        ' Custom fields are saved after the main row, so a new provider already has its UID here.
        SaveCustomFields()

        ' if called from somewhere else, then close
        If iPassedInUID > -1 Then
            ' A passed-in UID greater than -1 means the form was opened for one provider, so it
            ' closes after a save.
            Me.Close()
        ElseIf IsQuickAddMode(iPassedInUID, ctrlCallingControlPassedIn) Then
            ' The quick-add finishes with the new UID for the calling control, and then the other
            ' open billing forms refresh their provider lookups.
            CompleteQuickAdd(iProviderUID, ctrlCallingControlPassedIn, Nothing)
            ' reload the default lookups on the billing form for the control that has been passed back in
            ' this is required as this is a new record that must be filtered
            For Each fm As Form In Application.OpenForms
                ' The calling form is skipped here; only other billing forms get the default
                ' reload with -1, -1.
                If fm IsNot frmPassedIn Then
                    Dim frmBilling As frmBilling = TryCast(fm, frmBilling)
                    If frmBilling IsNot Nothing Then frmBilling.LoadProviderLookups(-1, -1)
                End If
            Next
            Me.Close()

        ElseIf IsGridQuickAdd() Then
            ' there's a passed in form but no control - it's the billing grid
            For Each fm As Form In Application.OpenForms
                Dim frmBilling As frmBilling = TryCast(fm, frmBilling)
                If frmBilling IsNot Nothing Then
                    ' always reload the selected provider - this is a new record that must be filtered
                    If fm Is frmPassedIn Then
                        ' The calling billing form gets the new UID and the grid row handle it
                        ' passed in, so that grid row can pick up the new provider.
                        frmBilling.LoadProviderLookups(iProviderUID, iRowHandlePassedIn)
                        ' reload the default lookups on the billing form for the control that has been passed back in
                        ' this is required as this is a new record that must be filtered
                    Else
                        frmBilling.LoadProviderLookups(-1, -1)
                    End If
                End If
            Next
            Me.Close()
        End If

        ' Reached only when no check above returned, so a disabled Save marks a finished save.
        cmdSave.Enabled = False

    End Sub

    ''' <summary>
    ''' Takes every value as a string and compares it with the current row's value as text, so the
    ''' same value in a different type does not count as a change.
    ''' </summary>
    Private Sub UpdateField(ByVal sFieldName As String, ByVal sValue As String)

        If tblProvider.Columns.Contains(sFieldName) Then
            Dim sCurrent As String
            Dim sFieldType As String

            ' A null column reads as an empty string, so a null column and a blank control count
            ' as equal.
            If IsDBNull(tblProvider.Rows(iCurrentRow).Item(sFieldName)) Then
                sCurrent = ""
            Else
                sCurrent = tblProvider.Rows(iCurrentRow).Item(sFieldName)
            End If

            ' if the field is a bit field then translate TRUE TO 1 & FALSE to 0
            sFieldType = tblProvider.Columns(sFieldName).DataType.ToString
            ' True and False become 1 and 0 before the comparison for numeric columns, so a
            ' boolean that matches a stored 1 or 0 is not seen as a change.
            If sFieldType = "System.Byte" Or sFieldType = "System.Int32" Or sFieldType = "System.Int16" Or sFieldType = "System.Decimal" Then
                If sValue = "True" Then sValue = "1" Else If sValue = "False" Then sValue = "0"
            End If

            ' if the values are different, then update the table and the audit info
            If sCurrent <> sValue Then
                Select Case tblProvider.Columns(sFieldName).DataType.ToString
                    Case "System.DateTime"
                        ' Text that is not a date clears a DateTime column to null instead of
                        ' failing.
                        If IsDate(sValue) Then tblProvider.Rows(iCurrentRow).Item(sFieldName) = sValue Else tblProvider.Rows(iCurrentRow).Item(sFieldName) = DBNull.Value
                    Case "System.Byte", "System.Int32", "System.Int16", "System.Decimal"
                        If sValue = "True" Then
                            tblProvider.Rows(iCurrentRow).Item(sFieldName) = 1
                        ElseIf sValue = "False" Then
                            tblProvider.Rows(iCurrentRow).Item(sFieldName) = 0
                        ElseIf IsNumeric(sValue) Then
                            tblProvider.Rows(iCurrentRow).Item(sFieldName) = sValue
                        Else : MsgBox("Unexpected Value of " + sValue + " for " + sFieldName) : Exit Sub
                        End If
                    Case "System.String"
                        ' Text longer than the column's MaxLength is cut to fit; for example
                        ' MaxLength 10 and "ABCDEFGHIJKL" store "ABCDEFGHIJ", while the audit line
                        ' keeps sValue as passed.
                        If tblProvider.Columns(sFieldName).MaxLength < sValue.Length Then
                            tblProvider.Rows(iCurrentRow).Item(sFieldName) = sValue.Substring(0, tblProvider.Columns(sFieldName).MaxLength)
                        Else
                            tblProvider.Rows(iCurrentRow).Item(sFieldName) = sValue
                        End If
                    Case Else
                        ' A column type not listed is reported, but the value is still written.
                        MsgBox(tblProvider.Columns(sFieldName).DataType.ToString + " was an unexpected data type")
                        tblProvider.Rows(iCurrentRow).Item(sFieldName) = sValue
                End Select
                ' The first change starts the audit text and each later change is joined on a new
                ' line, for example "Changed CITY from A to B" then "Changed ZIP from 1 to 2".
                If sAuditDetails = "" Then
                    sAuditDetails = "Changed " & sFieldName & " from " & sCurrent & " to " & sValue
                Else
                    sAuditDetails = sAuditDetails & vbNewLine & "Changed " & sFieldName & " from " & sCurrent & " to " & sValue
                End If
            End If
        Else
            ' A column missing from the table shows a message and writes nothing.
            MsgBox(sFieldName & " does not belong to the patient table")
        End If
    End Sub

    Private Sub cmdNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' The prompt appears only when Save is enabled, meaning the row has unsaved edits.
        If cmdSave.Enabled Then
            Select Case MsgBox("You have made changes to this record. Would you like to save first?", MsgBoxStyle.YesNoCancel, "Save changes?")
                Case MsgBoxResult.Yes
                    SaveFields()
                    ' SaveFields leaves Save enabled when it returns early, so the handler stays
                    ' on the row after a failed save.
                    If cmdSave.Enabled Then Exit Sub ' if the save was abortted...
                Case MsgBoxResult.Cancel
                    ' if the user does not hit YES when asked if they want to save changes, then just keep the changes but 
                    ' allow the user to click to other pages of data, with a prompt on that page instead,
                    ' don't offload the current changes into the next patient record.
                    Exit Sub
            End Select
        End If
        ' Choosing No falls through to here, and loading the next row overwrites the unsaved edits
        ' in the controls; on the last row nothing moves.
        If iCurrentRow < tblProvider.Rows.Count - 1 Then
            iCurrentRow += 1
            FillFields()
        End If
    End Sub

    Private Sub cmdPrevious_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If cmdSave.Enabled Then
            Select Case MsgBox("You have made changes to this record. Would you like to save first?", MsgBoxStyle.YesNoCancel, "Save changes?")
                Case MsgBoxResult.Yes
                    ' Same save prompt as moving forward, with the same check for a stopped save.
                    SaveFields()
                    If cmdSave.Enabled Then Exit Sub ' if the save was abortted...
                Case MsgBoxResult.Cancel
                    Exit Sub
            End Select
        End If
        ' On the first row nothing moves and the controls keep their edits.
        If iCurrentRow > 0 Then
            iCurrentRow -= 1
            FillFields()
        End If
    End Sub

    Private Sub cmdLast_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If cmdSave.Enabled Then
            Select Case MsgBox("You have made changes to this record. Would you like to save first?", MsgBoxStyle.YesNoCancel, "Save changes?")
                Case MsgBoxResult.Yes
                    SaveFields()
                    If cmdSave.Enabled Then Exit Sub ' if the save was abortted...
                Case MsgBoxResult.Cancel
                    Exit Sub
            End Select
        End If
        ' Jumps to the last index only when not already there.
        If iCurrentRow < tblProvider.Rows.Count - 1 Then
            iCurrentRow = tblProvider.Rows.Count - 1
            FillFields()
        End If
    End Sub

    Private Sub cmdFirst_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If cmdSave.Enabled Then
            Select Case MsgBox("You have made changes to this record. Would you like to save first?", MsgBoxStyle.YesNoCancel, "Save changes?")
                Case MsgBoxResult.Yes
                    SaveFields()
                    If cmdSave.Enabled Then Exit Sub ' if the save was abortted...
                Case MsgBoxResult.Cancel
                    Exit Sub
            End Select
        End If
        ' Jumps to index 0 only when not already there.
        If iCurrentRow > 0 Then
            iCurrentRow = 0
            FillFields()
        End If
    End Sub

    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        ' A provider not yet saved has no row to delete, so the handler does nothing.
        If iProviderUID < 0 Then Exit Sub
        ' Only Yes deletes; No and Cancel both leave the row.
        If MsgBox("Are you sure you wish to delete this provider: " & lupQCODE.Text & "?", MsgBoxStyle.YesNoCancel, "Confirm Delete") = MsgBoxResult.Yes Then
            ' The audit entry is written before the row is removed, while the UID and name are
            ' still shown.
            AuditTrail("PROVIDER", "D", "PROVIDER", iProviderUID, "DELETED PROVIDER " + txtFullName.Text + " with QCODE " + lupQCODE.Text, "", "", "")
            ' Update accepts the delete and removes the row, so later rows shift down by one.
            ' Moving to the previous row then shows the row before the deleted one; a deleted first
            ' row shows the new first row.
            tblProvider.Rows(iCurrentRow).Delete()
            ' Update sends the delete to the database through the adapter.
            daProvider.Update(tblProvider)
            ' Save is disabled so moving to the previous row does not prompt to save the deleted
            ' provider.
            cmdSave.Enabled = False
            If iCurrentRow > 0 Then
                cmdPrevious_Click(sender, e)
            ElseIf tblProvider.Rows.Count > 0 Then
                ' With the first row deleted, index 0 now holds the next provider, so it is filled
                ' in place.
                FillFields()
            Else
                ' With no rows left, the controls are cleared instead of filled.
                ClearFields()
            End If
        End If
    End Sub

End Class
