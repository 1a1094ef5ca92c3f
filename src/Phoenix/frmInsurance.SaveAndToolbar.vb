' Validates and saves the insurance record shown on the form, and drives the toolbar buttons that
' move between, add, delete and look up records. All of it works through the form's shared tblIns
' table, its daIns adapter, the cnLocal connection and the iCurrentRow/iInsUID pair, where a
' negative iInsUID marks an insurance not yet saved. SaveFields checks the input, then either
' inserts a new row or passes each control's value through UpdateInsuranceField, pushes the table
' with daIns.Update and writes an audit entry. The Save button's Enabled state acts as the
' unsaved-changes flag: the next, previous, first, last, add and lookup handlers offer to save
' first, and they stay on the current record if Save is still enabled afterwards.
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors
Partial Public Class frmInsurance
    Inherits System.Windows.Forms.Form

#Region "Saving/Updating Database"
    ''' <summary>
    ''' Every check below ends with Exit Sub before anything is written, and cmdSave is disabled
    ''' only on the last branch, so callers treat a still-enabled Save button as a failed or
    ''' abandoned save.
    ''' </summary>
    Private Sub SaveFields()
        If InStr(1, Me.txtQCode.Text, Chr(39)) > 0 Then
            'This is because apostrophes will screw up SQL statements and will be difficult to add to the database
            MsgBox("Quick-code cannot contain the character '", , "Invalid Character in Quick-Code")
            Exit Sub
        End If

        ' An empty quick code is rejected only for a new insurance, since iInsUID < 0 means
        ' nothing is saved yet; an existing record with an empty code still goes on to the
        ' uniqueness check.
        If Me.txtQCode.Text = "" And iInsUID < 0 Then
            MsgBox("Please enter a Chart'", , "Missing Quick Code")
            Exit Sub
        End If

        If Me.txtInsName.Text = "" Then
            MsgBox("We Cannot Save this Insurance without at least a name.", , "Save Failed")
            Exit Sub
        End If

        ' The commands below run on cnLocal as it is and never open it, so a closed connection has
        ' to stop the save here.
        If Not cnLocal.State = ConnectionState.Open Then
            MsgBox("The connection to the database has been lost. Please move to a better location or plug into a wired network to continue saving")
            Exit Sub
        End If

        ' The uniqueness check differs by mode: a new record may not match any existing quick
        ' code, while an existing record only has to differ from rows with another UID.
        If iInsUID < 0 Then
            'WE ARE ADDING AN INSURANCE
            'First, check that the QCODE is unique!
            Dim sSQL As String = "SELECT QCODE, NAME FROM INSURANCE WHERE QCODE=@QCODE"
            Using sqlCheck As New SqlCommand(sSQL, cnLocal)
                sqlCheck.Parameters.AddWithValue("@QCODE", Me.txtQCode.Text)
                Try
                    Using rs As SqlDataReader = sqlCheck.ExecuteReader()
                        ' The loop exits on the first matching row, so the message names the first
                        ' insurance that uses the code, even when several do.
                        If rs.HasRows Then
                            While rs.Read()
                                MsgBox("The Quick-Code '" & Me.txtQCode.Text & "' has already been used to describe Insurance '" & rs.Item("NAME").ToString & " . Please select a unique Quick-Code", , "Quick-Code must be Unique")
                                rs.Close()
                                Exit Sub
                            End While
                        End If
                        rs.Close()
                    End Using
                Catch Ex As SqlException
                    MsgBox(Ex.Message)
                    Exit Sub
                End Try
            End Using
        Else
            ' Excluding the record's own UID lets an edited insurance keep its current quick code
            ' without matching itself.
            Dim sSQL As String = "SELECT * FROM INSURANCE WHERE QCODE=@QCODE AND UID <> @UID"
            Using sqlCheck As New SqlCommand(sSQL, cnLocal)
                sqlCheck.Parameters.AddWithValue("@QCODE", Me.txtQCode.Text)
                sqlCheck.Parameters.AddWithValue("@UID", iInsUID)
                Try
                    Using rs = sqlCheck.ExecuteReader()
                        If rs.HasRows Then
                            While rs.Read()
                                MsgBox("The Quick-Code '" & Me.txtQCode.Text & "' has already been used to describe Insurance '" & rs.Item("NAME").ToString & " . Please select a unique Quick-Code", , "Quick-Code must be Unique")
                                rs.Close()
                                Exit Sub
                            End While
                        End If
                        rs.Close()
                    End Using
                Catch Ex As SqlException
                    MsgBox(Ex.Message)
                    Exit Sub
                End Try
            End Using
        End If

        If iInsUID < 0 Then
            'WE ARE ADDING AN INSURANCE
            Dim newrow As DataRow = tblIns.NewRow
            newrow.Item("QCode") = Me.txtQCode.Text
            newrow.Item("NAME") = Me.txtInsName.Text
            newrow.Item("ADDRESS") = Me.txtInsAddress1.Text
            newrow.Item("Address2") = Me.txtInsAddress2.Text
            newrow.Item("CITY") = Me.txtInsCity.Text
            newrow.Item("State") = Me.txtInsState.Text
            newrow.Item("Zip") = Me.txtInsZip.Text
            newrow.Item("PHONE") = Me.txtInsPhone.Text
            newrow.Item("FAX") = Me.txtInsFax.Text
            newrow.Item("EMAIL") = Me.txtInsEmail.Text

            'Dropdowns and Other Params
            newrow.Item("INSURANCE_TYPE") = Me.lupInsType.EditValue
            newrow.Item("GROUP_NAME") = Me.txtGroupName.Text
            newrow.Item("INACTIVE") = If(Me.chkInactive.Checked, 1, 0)
            ' Appeal, timely-filing and fee-schedule values are set only when numeric; otherwise
            ' the new row keeps whatever default the column has.
            If IsNumeric(Me.txtInsAppealDays.Text) Then newrow.Item("APPEAL_DAYS") = Me.txtInsAppealDays.Text
            If IsNumeric(Me.txtInsTimelyFilingDays.Text) Then newrow.Item("TIMELY_DAYS") = Me.txtInsTimelyFilingDays.Text
            If IsNumeric(Me.lupFeeSchedule.EditValue) Then newrow.Item("FEE_SCHEDULE") = Me.lupFeeSchedule.EditValue

            ' For the category, claim-form and transmit-form pickers, anything non-numeric,
            ' including an empty selection, is stored as -1.
            If IsNumeric(Me.lupInsCat1.EditValue) Then
                newrow.Item("CATEGORY1") = Me.lupInsCat1.EditValue
            Else
                newrow.Item("CATEGORY1") = -1
            End If
            If IsNumeric(Me.lupInsCat2.EditValue) Then
                newrow.Item("CATEGORY2") = Me.lupInsCat2.EditValue
            Else
                newrow.Item("CATEGORY2") = -1
            End If
            If IsNumeric(Me.lupInsCat3.EditValue) Then
                newrow.Item("CATEGORY3") = Me.lupInsCat3.EditValue
            Else
                newrow.Item("CATEGORY3") = -1
            End If

            If IsNumeric(Me.sluDefaultReport1.EditValue) Then
                newrow.Item("CLAIM_FORM1") = Me.sluDefaultReport1.EditValue
            Else
                newrow.Item("CLAIM_FORM1") = -1
            End If
            If IsNumeric(Me.sluDefaultReport2.EditValue) Then
                newrow.Item("CLAIM_FORM2") = Me.sluDefaultReport2.EditValue
            Else
                newrow.Item("CLAIM_FORM2") = -1
            End If
            If IsNumeric(Me.sluDefaultReport3.EditValue) Then
                newrow.Item("CLAIM_FORM3") = Me.sluDefaultReport3.EditValue
            Else
                newrow.Item("CLAIM_FORM3") = -1
            End If

            If IsNumeric(Me.sluXmit1.EditValue) Then
                newrow.Item("XMIT_FORM1") = Me.sluXmit1.EditValue
            Else
                newrow.Item("XMIT_FORM1") = -1
            End If
            If IsNumeric(Me.sluXmit2.EditValue) Then
                newrow.Item("XMIT_FORM2") = Me.sluXmit2.EditValue
            Else
                newrow.Item("XMIT_FORM2") = -1
            End If
            If IsNumeric(Me.sluXmit3.EditValue) Then
                newrow.Item("XMIT_FORM3") = Me.sluXmit3.EditValue
            Else
                newrow.Item("XMIT_FORM3") = -1
            End If
            ' The three connection lookups are assigned as they are here, with no numeric check,
            ' unlike the update branch further down.
            newrow.Item("CLAIM_EDI") = Me.lupClaimConnection.EditValue
            newrow.Item("BE_EDI") = Me.lupEligConnection.EditValue
            newrow.Item("RT_EDI") = Me.lupRTEligConnection.EditValue

            newrow.Item("REALTIME_PAYER_ID") = Me.txtRTPayerID.Text
            newrow.Item("CLAIM_PAYER_ID") = Me.txtPayerID.Text
            newrow.Item("ELIGIBILITY_PAYER_ID") = Me.txtEliPayerID.Text

            ' The row goes into the in-memory table first, and daIns.Update then sends it to the
            ' database as an insert.
            tblIns.Rows.Add(newrow)
            daIns.Update(tblIns)

            ' Rows.Find searches the table's primary key and is called with the quick code, so the
            ' new row is located by its code and its index becomes the current row.
            Dim foundrow As DataRow = tblIns.Rows.Find(Me.txtQCode.Text)
            If Not foundrow Is Nothing Then
                iCurrentRow = tblIns.Rows.IndexOf(foundrow)
                ' Setting iInsUID from the found row turns every later save of this record into an
                ' update; if no row is found, iInsUID stays negative and no audit entry is
                ' written.
                iInsUID = tblIns.Rows(iCurrentRow)("UID").ToString

                AuditTrail("INSURANCE", "A", "INSURANCE", iInsUID, "ADDED INSURANCE " & Me.txtInsName.Text, "", "", "")
            End If
        Else
            'WE ARE UPDATING THE EXISTING RECORD
            UpdateInsuranceField("QCode", Me.txtQCode.Text)
            UpdateInsuranceField("NAME", Me.txtInsName.Text)
            UpdateInsuranceField("ADDRESS", Me.txtInsAddress1.Text)
            UpdateInsuranceField("Address2", Me.txtInsAddress2.Text)
            UpdateInsuranceField("CITY", Me.txtInsCity.Text)
            UpdateInsuranceField("State", Me.txtInsState.Text)
            UpdateInsuranceField("Zip", Me.txtInsZip.Text)
            UpdateInsuranceField("PHONE", Me.txtInsPhone.Text)
            UpdateInsuranceField("FAX", Me.txtInsFax.Text)
            UpdateInsuranceField("EMAIL", Me.txtInsEmail.Text)

            UpdateInsuranceField("INSURANCE_TYPE", Me.lupInsType.EditValue)
            UpdateInsuranceField("GROUP_NAME", Me.txtGroupName.Text)
            ' The checkbox is passed as 1 or 0, which UpdateInsuranceField compares as text with
            ' the stored value.
            UpdateInsuranceField("INACTIVE", If(Me.chkInactive.Checked, 1, 0))

            UpdateInsuranceField("CLAIM_PAYER_ID", Me.txtPayerID.Text)
            UpdateInsuranceField("ELIGIBILITY_PAYER_ID", Me.txtEliPayerID.Text)
            UpdateInsuranceField("REALTIME_PAYER_ID", Me.txtRTPayerID.Text)
            ' As when adding, non-numeric day counts and fee schedules are skipped, so the stored
            ' value stays unchanged.
            If IsNumeric(Me.txtInsAppealDays.Text) Then UpdateInsuranceField("APPEAL_DAYS", Me.txtInsAppealDays.Text)
            If IsNumeric(Me.txtInsTimelyFilingDays.Text) Then UpdateInsuranceField("TIMELY_DAYS", Me.txtInsTimelyFilingDays.Text)
            If IsNumeric(Me.lupFeeSchedule.EditValue) Then UpdateInsuranceField("FEE_SCHEDULE", Me.lupFeeSchedule.EditValue)

            UpdateInsuranceField("CATEGORY1", Me.lupInsCat1.EditValue)
            UpdateInsuranceField("CATEGORY2", Me.lupInsCat2.EditValue)
            UpdateInsuranceField("CATEGORY3", Me.lupInsCat3.EditValue)

            UpdateInsuranceField("CLAIM_FORM1", Me.sluDefaultReport1.EditValue)
            UpdateInsuranceField("CLAIM_FORM2", Me.sluDefaultReport2.EditValue)
            UpdateInsuranceField("CLAIM_FORM3", Me.sluDefaultReport3.EditValue)

            UpdateInsuranceField("XMIT_FORM1", Me.sluXmit1.EditValue)
            UpdateInsuranceField("XMIT_FORM2", Me.sluXmit2.EditValue)
            UpdateInsuranceField("XMIT_FORM3", Me.sluXmit3.EditValue)
            ' Connection values are written only when numeric here, so clearing a connection
            ' picker leaves the stored connection unchanged.
            If IsNumeric(Me.lupClaimConnection.EditValue) Then UpdateInsuranceField("CLAIM_EDI", Me.lupClaimConnection.EditValue)
            If IsNumeric(Me.lupEligConnection.EditValue) Then UpdateInsuranceField("BE_EDI", Me.lupEligConnection.EditValue)
            If IsNumeric(Me.lupRTEligConnection.EditValue) Then UpdateInsuranceField("RT_EDI", Me.lupRTEligConnection.EditValue)

            ' One adapter update sends all the column changes made by the calls above.
            daIns.Update(tblIns)

            AuditTrail("INSURANCE", "E", "INSURANCE", iInsUID, "EDITED INSURANCE " & Me.txtInsName.Text, sAuditDetails, "", "")
        End If

        ' Custom fields and plans are saved after the main record in both branches, so a new
        ' insurance already has the UID assigned above by then.
        SaveCustomFields()
        SavePlans()

        ' When opened with a record id, the form closes after saving; in quick-add mode it returns
        ' the new UID to the calling control, then refreshes the insurance lookups of the other
        ' open billing and patient forms before closing.
        If iPassedInUID > -1 Then
            Me.Close()
        ElseIf modQuickAdd.IsQuickAddMode(Me.iPassedInUID, Me.ctrlCallingControlPassedIn) Then
            modQuickAdd.CompleteQuickAdd(Me.iInsUID, Me.ctrlCallingControlPassedIn, Nothing)
            ' The form named frmPassedIn is skipped, so only the other open billing and patient
            ' forms reload their insurance lists.
            For Each f As Form In Application.OpenForms
                If Not f Is frmPassedIn Then
                    Select Case f.Name
                        Case "frmBilling"
                            Dim frm2 As frmBilling = TryCast(f, frmBilling)
                            If Not frm2 Is Nothing Then
                                frm2.LoadInsuranceLookups()
                            End If
                        Case "frmPatient"
                            Dim frm As frmPatient = TryCast(f, frmPatient)
                            If Not frm Is Nothing Then
                                frm.LoadInsuranceLookups()
                            End If
                    End Select
                End If
            Next
            Me.Close()
        Else
            ' Disabling Save here marks the record as saved, which lets the toolbar handlers move
            ' on.
            Me.cmdSave.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' The value is compared and stored as text, so a control's EditValue is converted to a String
    ''' on the way in; the target column's DataType decides how the text is checked and written.
    ''' </summary>
    Private Sub UpdateInsuranceField(ByVal sFieldName As String, ByVal sValue As String)
        'add the new value to the dataset
        'First check that the value actually changed

        If tblIns.Columns.Contains(sFieldName) Then
            Dim sOldValue As String
            ' A null in the database counts as an empty string, so clearing a field that is
            ' already null records no change.
            If IsDBNull(tblIns.Rows(iCurrentRow).Item(sFieldName)) Then
                sOldValue = ""
            Else
                sOldValue = tblIns.Rows(iCurrentRow).Item(sFieldName)
            End If

            Select Case tblIns.Columns(sFieldName).DataType.ToString
                ' For numeric columns, "True"/"False" become "1"/"0" before the comparison, so a
                ' stored 1 and an incoming "True" count as equal and no change is recorded.
                Case "System.Byte", "System.Int32", "System.Int16", "System.Decimal"
                    If sValue = "True" Then
                        sValue = "1"
                    ElseIf sValue = "False" Then
                        sValue = "0"
                    End If
            End Select

            ' Values that are the same as text leave the row untouched and add nothing to the
            ' audit text, so daIns.Update only sends columns that really changed.
            If Not sOldValue = sValue Then
                Select Case tblIns.Columns(sFieldName).DataType.ToString
                    Case "System.DateTime"
                        ' Text that is not a date clears a DateTime column to null instead of
                        ' storing the text.
                        If IsDate(sValue) Then
                            tblIns.Rows(iCurrentRow).Item(sFieldName) = sValue
                        Else
                            tblIns.Rows(iCurrentRow).Item(sFieldName) = DBNull.Value
                        End If
                    Case "System.Byte", "System.Int32", "System.Int16", "System.Decimal"
                        If sValue = "True" Then
                            tblIns.Rows(iCurrentRow).Item(sFieldName) = 1
                        ElseIf sValue = "False" Then
                            tblIns.Rows(iCurrentRow).Item(sFieldName) = 0
                        ElseIf IsNumeric(sValue) Then
                            tblIns.Rows(iCurrentRow).Item(sFieldName) = sValue
                        Else
                            ' Any other text is rejected for a numeric column: the row keeps its
                            ' old value and no audit line is added.
                            MsgBox("Unexpected Value of " & sValue & " for " & sFieldName)
                            Exit Sub
                        End If
                    Case "System.String"
                        ' Text longer than the column's MaxLength is cut to fit, e.g. a
                        ' 12-character value in a 10-character column keeps its first 10
                        ' characters, while the audit line still shows the full text as entered.
                        If tblIns.Columns(sFieldName).MaxLength < sValue.Length Then
                            tblIns.Rows(iCurrentRow).Item(sFieldName) = sValue.Substring(0, tblIns.Columns(sFieldName).MaxLength)
                        Else
                            tblIns.Rows(iCurrentRow).Item(sFieldName) = sValue
                        End If
                    Case Else
                        MsgBox(tblIns.Columns(sFieldName).DataType.ToString & " was an unexpected data type")
                        tblIns.Rows(iCurrentRow).Item(sFieldName) = sValue
                End Select
                ' Changes build up as one line each in sAuditDetails, appended to whatever text it
                ' already holds.
                If sAuditDetails = "" Then
                    sAuditDetails = "Changed " & sFieldName & " from " & sOldValue & " to " & sValue
                Else
                    sAuditDetails = sAuditDetails & vbCrLf & "Changed " & sFieldName & " from " & sOldValue & " to " & sValue
                End If
            End If
        Else
            ' A column name that tblIns does not have is reported and skipped, with nothing
            ' written.
            MsgBox(sFieldName & " does not belong to the Insurance table")
            Exit Sub
        End If
    End Sub
#End Region

#Region "Toolbar Buttons"
    Private Sub cmdNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNext.Click
        ' Save being enabled means there are unsaved edits; Yes tries to save, No discards them
        ' and moves on, and Cancel stays on the record.
        If Me.cmdSave.Enabled Then
            ' Save Changes?
            Select Case MsgBox("You have made changes to this record. Would you like to save first?", vbYesNoCancel, "Save changes?")
                Case MsgBoxResult.Yes
                    SaveFields()
                    ' If Save is still enabled after SaveFields, the save stopped at a check, so
                    ' the move is abandoned to keep the user's edits.
                    If Me.cmdSave.Enabled Then
                        Exit Sub
                    End If

                Case MsgBoxResult.No

                Case MsgBoxResult.Cancel
                    Exit Sub

            End Select
        End If

        ' At the last row the button does nothing; otherwise the next row is shown.
        If iCurrentRow < tblIns.Rows.Count - 1 Then
            iCurrentRow += 1
            FillFields()
        End If
    End Sub

    Private Sub cmdPrevious_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrevious.Click
        If Me.cmdSave.Enabled Then
            ' Save Changes?
            Select Case MsgBox("You have made changes to this record. Would you like to save first?", vbYesNoCancel, "Save changes?")
                Case MsgBoxResult.Yes
                    SaveFields()

                    If Me.cmdSave.Enabled Then
                        Exit Sub
                    End If

                Case MsgBoxResult.No

                Case MsgBoxResult.Cancel
                    Exit Sub

            End Select
        End If

        ' At the first row the button does nothing; in the delete handler this guard is what moves
        ' back one row after a deletion.
        If iCurrentRow > 0 Then
            iCurrentRow -= 1
            FillFields()
        End If
    End Sub
    Private Sub cmdLast_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLast.Click
        If Me.cmdSave.Enabled Then
            ' Save Changes?
            Select Case MsgBox("You have made changes to this record. Would you like to save first?", vbYesNoCancel, "Save changes?")
                Case MsgBoxResult.Yes
                    SaveFields()
                    If Me.cmdSave.Enabled Then
                        Exit Sub
                    End If

                Case MsgBoxResult.No

                Case MsgBoxResult.Cancel
                    Exit Sub

            End Select
        End If

        ' When already on the last row, no reload happens.
        If iCurrentRow < tblIns.Rows.Count - 1 Then
            iCurrentRow = tblIns.Rows.Count - 1
            FillFields()
        End If
    End Sub

    Private Sub cmdFirst_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdFirst.Click
        If Me.cmdSave.Enabled Then
            ' Save Changes?
            Select Case MsgBox("You have made changes to this record. Would you like to save first?", vbYesNoCancel, "Save changes?")
                Case MsgBoxResult.Yes
                    SaveFields()
                    If Me.cmdSave.Enabled Then
                        Exit Sub
                    End If

                Case MsgBoxResult.No

                Case MsgBoxResult.Cancel
                    Exit Sub

            End Select
        End If

        ' When already on the first row, no reload happens.
        If iCurrentRow > 0 Then
            iCurrentRow = 0
            FillFields()
        End If
    End Sub

    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        ' The count stays 0 if the query returns no rows or fails; a failure only shows its
        ' message.
        Dim iCaseCount As Integer = 0
        ' A record that was never saved has nothing to delete.
        If iInsUID < 0 Then Exit Sub
        ' An insurance counts as used if any patient case has it as primary, secondary or tertiary
        ' insurance.
        Using aCmd As New SqlCommand("SELECT COUNT(1) FROM PATIENT_CASE WHERE PRI_INS=@UID OR SEC_INS=@UID OR TER_INS=@UID", cnLocal)
            aCmd.Parameters.AddWithValue("@UID", iInsUID)
            Try
                Using rs As SqlDataReader = aCmd.ExecuteReader()
                    If rs.HasRows() Then
                        While rs.Read
                            iCaseCount = rs(0)
                        End While
                    End If
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Using
        ' Any use in a patient case blocks deletion outright, and the user is sent to the inactive
        ' flag instead.
        If iCaseCount > 0 Then
            MsgBox("This insurance has been referenced in " & iCaseCount & " patient cases, and thus cannot be deleted. You can make this insurance inactive, but to maintain referential integrity we cannot delete them!")
            Exit Sub
        End If

        ' Only Yes deletes; No and Cancel both leave the record in place.
        If MsgBox("Are you sure you wish to delete this insurance: " & Me.txtQCode.Text & "?", vbYesNoCancel, "Confirm Delete") = MsgBoxResult.Yes Then
            ' The audit entry is written before the row is removed, while the name and quick code
            ' are still on screen.
            AuditTrail("INSURANCE", "E", "INSURANCE", iInsUID, "DELETED INSURANCE " & Me.txtInsName.Text & " with QCODE " & Me.txtQCode.Text, "", "", "")
            tblIns.Rows(iCurrentRow).Delete()
            daIns.Update(tblIns)
            ' This reuses the Previous handler, with Save turned off so that it offers no save of the
            ' deleted record, to show the record before the deleted one.
            cmdSave.Enabled = False
            ' After a deletion at index 0, whichever row now sits at index 0 is shown, and an
            ' empty table clears the form.
            If iCurrentRow > 0 Then
                cmdPrevious_Click(sender, e)
            ElseIf tblIns.Rows.Count > 0 Then
                FillFields()
            Else
                ClearFields()
            End If
        End If
    End Sub

    Private Sub cmdAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAdd.Click
        ' Edits are settled first so the clearing below cannot discard them without asking.
        If Me.cmdSave.Enabled Then
            ' Save Changes?
            Select Case MsgBox("You have made changes to this record. Would you like to save first?", vbYesNoCancel, "Save changes?")
                Case MsgBoxResult.Yes
                    SaveFields()
                    If Me.cmdSave.Enabled Then
                        Exit Sub
                    End If

                Case MsgBoxResult.No

                Case MsgBoxResult.Cancel
                    Exit Sub

            End Select
        End If

        ClearFields()
    End Sub

    Private Sub cmdLookup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLookup.Click
        ' This prompt has no case for No, so No falls through the Select and opens the lookup
        ' without saving.
        If Me.cmdSave.Enabled Then
            Select Case MsgBox("You have made changes to this record. Would you like to save first?", vbYesNoCancel, "Save changes?")
                Case MsgBoxResult.Yes
                    SaveFields()
                    If Me.cmdSave.Enabled Then
                        Exit Sub
                    End If

                Case MsgBoxResult.Cancel
                    Exit Sub

            End Select
        End If
        ' The lookup lists every insurance ordered by quick code and hands back the chosen QCODE
        ' through gloLookupResult.
        frmLookup2.InitializeValues("SELECT QCODE, NAME, ADDRESS, CITY, STATE, ZIP, PHONE, FAX, GROUP_NAME FROM INSURANCE ORDER BY QCODE", Me, "QCODE", "Please Select an Insurance", "")

        If frmLookup2.ShowDialog = Windows.Forms.DialogResult.OK Then
            'find the value and enter it
            Dim foundrow As DataRow = tblIns.Rows.Find(gloLookupResult.Trim)
            ' If the chosen code is not found in tblIns, the form stays on the current record.
            If Not IsNothing(foundrow) Then
                iCurrentRow = tblIns.Rows.IndexOf(foundrow)
                FillFields()
            End If

        End If
    End Sub
#End Region
End Class
