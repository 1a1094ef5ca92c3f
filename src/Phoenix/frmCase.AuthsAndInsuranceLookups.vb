' Manages the prior-authorization panel of the case form and binds the three case insurance
' lookups to one shared insurance table. The authorization header buttons do one of three things:
' open a blank detail panel (Add), fill the panel from one AUTHS row (Edit), or delete a row after
' checking BILLING_HEADER for visits that use its number. cmdAuthOK_Click writes the panel back as
' an UPDATE when iAuthUID holds a loaded UID, or as an INSERT when ClearAuthDetails left it at -1.
' It then rebuilds the grid through LoadAuths and swaps the split panels back. Every query runs on
' cnLocal, which must already be open, and iPTID and iUID scope the rows to the current patient
' and case.
Partial Public Class frmCase
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Dispatches on which header button was pressed by comparing references against items 0, 1 and
    ''' 2 of CustomHeaderButtons, so reordering those buttons changes which branch runs.
    ''' </summary>
    Private Sub lcgAuthorizations_CustomButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.Docking2010.BaseButtonEventArgs)
        If e.Button Is lcgAuthorizations.CustomHeaderButtons.Item(0) Then 'Add
            ' An iPTID of -1 marks an unsaved patient. Yes runs SaveFields, and both No and Cancel
            ' abandon the add.
            If iPTID = -1 Then
                Dim iResult = MsgBox("You must save this new patient before assigning a prior authorization number to them. Would you like to save now?", vbYesNoCancel, "Save patient now?")
                If iResult = MsgBoxResult.Yes Then
                    SaveFields()
                Else
                    Exit Sub
                End If
            End If
            ' This check runs after the save prompt, so an add still stops here after SaveFields
            ' when no case UID is set, because the insert needs a CASEID.
            If iUID <= -1 Then
                MsgBox("Cannot add an authorization when no case exists. Please add a patient case before proceeding")
                Exit Sub
            Else
                'start new asio record
                ClearAuthDetails()
                ' Collapsing Panel1 hides the grid and shows the detail editor, and
                ' cmdAuthOK_Click reverses this. ClearAuthDetails has set iAuthUID to -1, so OK
                ' will insert.
                splitAuths.Panel1Collapsed = True
                splitAuths.Panel2Collapsed = False
            End If
        ElseIf e.Button Is lcgAuthorizations.CustomHeaderButtons.Item(1) Then 'Edit
            ' Only the first selected row is loaded, and with no selection the button does
            ' nothing.
            If flxAuth.SelectedRows.Count > 0 Then
                Dim Amount As Decimal
                Dim Allowed As Decimal
                Dim Used As Decimal
                With flxAuth
                    ' Clearing first resets iAuthUID to -1, so if the query returns no row, the
                    ' panel still opens empty and OK would insert a new record instead of
                    ' updating.
                    ClearAuthDetails()
                    'select row from database
                    If IsNumeric(.SelectedRows(0).Cells(colAuthUID.Index).Value) Then
                        ' While r.Read fills the fields from each returned row, so if more than
                        ' one row matched, the last one would win.
                        Using cmdAsio As New SqlClient.SqlCommand("SELECT * FROM AUTHS WHERE UID=@UID", cnLocal)
                            cmdAsio.Parameters.AddWithValue("@UID", .SelectedRows(0).Cells(colAuthUID.Index).Value)
                            Try
                                Using r As SqlClient.SqlDataReader = cmdAsio.ExecuteReader
                                    While r.Read
                                        If IsNumeric(r.Item("Allowed_Amount")) Then
                                            ' The allowed amount is shown as stored, while the
                                            ' remaining amount is rounded to two decimals. For
                                            ' example, allowed 150.60 and used 40.25 show as 150.60,
                                            ' 40.25 and 110.35.
                                            Amount = CDec(r!Allowed_Amount)
                                            txtAuthAllowedAmount.Text = Amount.ToString
                                        Else
                                            txtAuthAllowedAmount.Text = 0
                                            Amount = 0
                                        End If
                                        If IsNumeric(r.Item("USED_AMOUNT")) Then
                                            txtAuthAmountUsed.Text = r.Item("USED_AMOUNT")
                                            ' The variable Used holds four counters in turn:
                                            ' amount, then appointments, bills and visits. Each is
                                            ' reassigned before its own remaining figure is
                                            ' computed.
                                            Used = r.Item("USED_AMOUNT")
                                        Else
                                            txtAuthAmountUsed.Text = 0
                                            Used = 0
                                        End If
                                        txtAuthAmountRemaining.Text = Math.Round(Amount - Used, 2)
                                        If IsNumeric(r.Item("ALLOWED")) Then
                                            Allowed = r.Item("ALLOWED")
                                        Else
                                            Allowed = 0
                                        End If
                                        ' ALLOWED is the single allowance that appointments, bills
                                        ' and visits are all measured against. With ALLOWED 12,
                                        ' USED_APPT 5, USED_BILLS 3 and USED 4, the remaining
                                        ' fields show 7, 9 and 8.
                                        udAuthVisitsAllowed.EditValue = Allowed
                                        If IsNumeric(r.Item("USED_APPT")) Then
                                            Used = r.Item("Used_Appt")
                                        Else
                                            Used = 0
                                        End If
                                        ' Math.Round with zero decimals on a Decimal rounds halves
                                        ' to even, so a stored 2.5 shows as 2 and 3.5 shows as 4.
                                        txtAuthApptsUsed.Text = Math.Round(Used, 0)
                                        txtAuthApptsRemaining.Text = Math.Round(Allowed - Used, 0)
                                        If IsNumeric(r.Item("USED_BILLS")) Then
                                            Used = r.Item("USED_BILLS")
                                        Else
                                            Used = 0
                                        End If
                                        txtAuthBillingsUsed.Text = Math.Round(Used, 0)
                                        txtAuthBillingsRemaining.Text = Math.Round(Allowed - Used, 0)
                                        If IsNumeric(r.Item("USED")) Then
                                            Used = r.Item("USED")
                                        Else
                                            Used = 0
                                        End If
                                        txtAuthVisitsUsed.Text = Math.Round(Used, 0)
                                        txtAuthVisitsRemaining.Text = Math.Round(Allowed - Used, 0)
                                        txtAuthNote.Text = r.Item("NOTE").ToString
                                        txtAuthNumber.Text = r.Item("AUTHNUM").ToString
                                        ' A null or non-date EXPIRES leaves the picker at the
                                        ' Nothing set by ClearAuthDetails.
                                        If IsDate(r.Item("EXPIRES")) Then
                                            dtpAuthExpires.EditValue = r.Item("EXPIRES")
                                        End If
                                        If IsNumeric(r.Item("INSTYPE")) Then
                                            ' INSTYPE is used directly as the combo index, so the
                                            ' combo's item order has to line up with the values
                                            ' LoadAuths shows as Primary (0), Secondary (1) and
                                            ' Tertiary (2).
                                            cboAuthInsurance.SelectedIndex = r.Item("INSTYPE")
                                        End If
                                        ' Holding the loaded UID here is what makes
                                        ' cmdAuthOK_Click take the UPDATE branch.
                                        iAuthUID = r.Item("UID")
                                    End While
                                End Using
                            Catch ex As Exception
                                ' A read failure is only reported, and the panel below still opens
                                ' with whatever fields were set before the error.
                                MsgBox(ex.Message)
                            End Try
                        End Using
                        cmdAuthOK.Enabled = False
                        splitAuths.Panel1Collapsed = True
                        splitAuths.Panel2Collapsed = False
                    End If
                End With
            End If
        ElseIf e.Button Is lcgAuthorizations.CustomHeaderButtons.Item(2) Then 'Delete
            ' Delete acts on CurrentRow rather than the selection, and does nothing when there is
            ' no current row.
            If flxAuth.CurrentRow Is Nothing Then Exit Sub
            Dim sMessage As String = ""
            ' Collects every visit of this patient whose billing header names this authorization
            ' number in any of its three payer slots.
            Using cmdGetBill As New SqlClient.SqlCommand("SELECT VISIT_ID FROM BILLING_HEADER WHERE (PRIAUTH=@AUTHNUM OR SECAUTH=@AUTHNUM OR TERAUTH =@AUTHNUM) AND PTID=@PTID", cnLocal)
                ' Cells(1) supplies the number matched here and shown in the prompt, while
                ' Cells(0) supplies the UID passed to the DELETE.
                cmdGetBill.Parameters.AddWithValue("@AUTHNUM", Convert.ToString(flxAuth.CurrentRow.Cells(1).Value))
                cmdGetBill.Parameters.AddWithValue("@PTID", iPTID)
                Try
                    Using r As SqlClient.SqlDataReader = cmdGetBill.ExecuteReader
                        While r.Read
                            ' Each visit ID gets a ", " prefix, so visits 101 and 102 give ", 101,
                            ' 102", and Substring(2) below drops the leading separator.
                            sMessage = sMessage & ", " & r(0).ToString
                        End While
                    End Using
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            End Using
            ' A length above 2 means at least one visit was found. A lookup error leaves the
            ' string empty, so the flow continues to the delete prompt.
            If sMessage.Length > 2 Then
                MsgBox("We cannot delete this authorization because it has been used the following visit(s): " & vbNewLine & sMessage.Substring(2), , "Unable to Delete this Authorization")
                Exit Sub
            End If
            With flxAuth
                Dim sSQL As String
                ' An empty UID cell skips the prompt entirely, so a row without a UID is neither
                ' deleted nor removed from the grid here.
                If Not Convert.ToString(.CurrentRow.Cells(0).Value) = "" Then
                    ' DefaultButton3 makes Cancel the default choice, so pressing Enter does not
                    ' delete.
                    Dim r As MsgBoxResult = MsgBox("Are you sure you wish to delete the authorization '" & Convert.ToString(.CurrentRow.Cells(1).Value) & "' from your authorizations table?", MsgBoxStyle.DefaultButton3 + MsgBoxStyle.YesNoCancel, "Delete Auth?")
                    If r = MsgBoxResult.Yes Then 'Remove from database
                        sSQL = "DELETE FROM AUTHS WHERE UID=@UID"
                        Using cmdDeleteAuth As New SqlClient.SqlCommand(sSQL, cnLocal)
                            cmdDeleteAuth.Parameters.AddWithValue("@UID", Convert.ToString(.CurrentRow.Cells(0).Value))
                            Try
                                cmdDeleteAuth.ExecuteNonQuery()
                            Catch ex As SqlClient.SqlException
                                MsgBox(ex.Message)
                                'If we can't, ignore it and remove from grid anyway
                            End Try
                        End Using
                        .Rows.RemoveAt(.CurrentRow.Index)
                    End If
                End If
            End With
        End If
    End Sub
    ''' <summary>
    ''' Resets every detail field and sets iAuthUID to -1, the marker cmdAuthOK_Click reads to
    ''' choose INSERT over UPDATE. The insurance combo goes back to index 0, which is Primary.
    ''' </summary>
    Private Sub ClearAuthDetails()
        txtAuthAllowedAmount.Text = ""
        txtAuthAmountRemaining.Text = ""
        txtAuthAmountUsed.Text = ""
        txtAuthApptsRemaining.Text = ""
        txtAuthApptsUsed.Text = ""
        txtAuthBillingsRemaining.Text = ""
        txtAuthBillingsUsed.Text = ""
        txtAuthNote.Text = ""
        txtAuthNumber.Text = ""
        txtAuthVisitsRemaining.Text = ""
        txtAuthVisitsUsed.Text = ""
        cboAuthInsurance.SelectedIndex = 0
        udAuthVisitsAllowed.EditValue = 0
        dtpAuthExpires.EditValue = Nothing
        iAuthUID = -1
    End Sub
    ''' <summary>
    ''' Saves the detail panel. Only INSTYPE, AUTHNUM, NOTE, EXPIRES, ALLOWED and ALLOWED_AMOUNT are
    ''' written from the form, and the usage counters are written only as zeros on insert.
    ''' </summary>
    Private Sub cmdAuthOK_Click(sender As Object, e As EventArgs) Handles cmdAuthOK.Click
        Dim strSQL As String
        If iAuthUID > -1 Then
            strSQL = "UPDATE [AUTHS] SET [INSTYPE] = @INSTYPE,[AUTHNUM] = @AUTHNUM,[NOTE] = @NOTE,[EXPIRES] = @EXPIRES,[ALLOWED] = @ALLOWED,[ALLOWED_AMOUNT] = @ALLOWED_AMOUNT WHERE UID=@UID"
            Using cmdUpdate As New SqlClient.SqlCommand(strSQL, cnLocal)
                cmdUpdate.Parameters.AddWithValue("@INSTYPE", cboAuthInsurance.SelectedIndex)
                cmdUpdate.Parameters.AddWithValue("@AUTHNUM", txtAuthNumber.Text)
                cmdUpdate.Parameters.AddWithValue("@NOTE", txtAuthNote.Text)
                ' A cleared picker holds Nothing, which IsDate rejects, so EXPIRES is stored as
                ' NULL.
                If IsDate(dtpAuthExpires.EditValue) Then
                    cmdUpdate.Parameters.AddWithValue("@EXPIRES", dtpAuthExpires.EditValue)
                Else
                    cmdUpdate.Parameters.AddWithValue("@EXPIRES", DBNull.Value)
                End If
                cmdUpdate.Parameters.AddWithValue("@ALLOWED", udAuthVisitsAllowed.Value)
                If IsNumeric(txtAuthAllowedAmount.Text) Then
                    ' The text is passed as a string once IsNumeric accepts it, leaving the
                    ' conversion to the server. Blank or non-numeric text stores NULL, which the
                    ' edit path later shows as 0.
                    cmdUpdate.Parameters.AddWithValue("@ALLOWED_AMOUNT", txtAuthAllowedAmount.Text)
                Else
                    cmdUpdate.Parameters.AddWithValue("@ALLOWED_AMOUNT", DBNull.Value)
                End If
                cmdUpdate.Parameters.AddWithValue("@UID", iAuthUID)
                Try
                    cmdUpdate.ExecuteNonQuery()
                Catch ex As Exception
                    ' A failed update is only reported. The grid is still reloaded and the detail
                    ' panel closed afterwards.
                    MsgBox(ex.Message)
                End Try
            End Using
        Else
            ' PATID and CASEID come from iPTID and iUID, which the Add branch required to be set
            ' before it opened the panel.
            strSQL = "INSERT INTO [AUTHS] ([PATID],[INSTYPE],[AUTHNUM],[NOTE],[EXPIRES],[ALLOWED],[ALLOWED_AMOUNT],[USED],[USED_APPT],[USED_BILLS],[USED_AMOUNT],[CASEID]) VALUES (@PATID,@INSTYPE,@AUTHNUM,@NOTE,@EXPIRES,@ALLOWED,@ALLOWED_AMOUNT,@USED,@USED_APPT,@USED_BILLS,@USED_AMOUNT,@CASEID)"
            Using cmdInsert As New SqlClient.SqlCommand(strSQL, cnLocal)
                cmdInsert.Parameters.AddWithValue("@PATID", iPTID)
                cmdInsert.Parameters.AddWithValue("@INSTYPE", cboAuthInsurance.SelectedIndex)
                cmdInsert.Parameters.AddWithValue("@AUTHNUM", txtAuthNumber.Text)
                cmdInsert.Parameters.AddWithValue("@NOTE", txtAuthNote.Text)
                If IsDate(dtpAuthExpires.EditValue) Then
                    cmdInsert.Parameters.AddWithValue("@EXPIRES", dtpAuthExpires.EditValue)
                Else
                    cmdInsert.Parameters.AddWithValue("@EXPIRES", DBNull.Value)
                End If
                cmdInsert.Parameters.AddWithValue("@ALLOWED", udAuthVisitsAllowed.Value)
                If IsNumeric(txtAuthAllowedAmount.Text) Then
                    cmdInsert.Parameters.AddWithValue("@ALLOWED_AMOUNT", txtAuthAllowedAmount.Text)
                Else
                    cmdInsert.Parameters.AddWithValue("@ALLOWED_AMOUNT", DBNull.Value)
                End If
                ' A new authorization starts with all four usage counters at zero, so its
                ' remaining figures equal its allowances.
                cmdInsert.Parameters.AddWithValue("@USED", 0)
                cmdInsert.Parameters.AddWithValue("@USED_APPT", 0)
                cmdInsert.Parameters.AddWithValue("@USED_BILLS", 0)
                cmdInsert.Parameters.AddWithValue("@USED_AMOUNT", 0)
                cmdInsert.Parameters.AddWithValue("@CASEID", iUID)
                Try
                    cmdInsert.ExecuteNonQuery()
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            End Using
        End If
        ' Runs after either branch, even a failed one, so the grid always reflects what AUTHS now
        ' holds before the editor is hidden.
        LoadAuths()
        splitAuths.Panel1Collapsed = False
        splitAuths.Panel2Collapsed = True
    End Sub
    ''' <summary>
    ''' Rebuilds the grid from the AUTHS rows for the current patient and case. When iUID is -1 the
    ''' grid is left as it was, not cleared.
    ''' </summary>
    Private Sub LoadAuths()
        With flxAuth ' on auth
            If iUID > -1 Then
                .Rows.Clear()
                Try
                    Dim rw As DataGridViewRow
                    ' The patient is matched on either PATID or PTID, while the insert in
                    ' cmdAuthOK_Click writes only PATID.
                    Using cmdAuths As New SqlClient.SqlCommand("SELECT * FROM AUTHS WHERE (PATID = @PTID OR PTID = @PTID) AND CASEID=@CASEID", cnLocal)
                        cmdAuths.Parameters.AddWithValue("@PTID", iPTID)
                        cmdAuths.Parameters.AddWithValue("@CASEID", iUID)
                        Try
                            Using r As SqlClient.SqlDataReader = cmdAuths.ExecuteReader
                                If r.HasRows Then
                                    While r.Read()
                                        ' Rows with a null INSTYPE are skipped, so they never
                                        ' appear in the grid and can't be edited or deleted from
                                        ' it.
                                        If Not IsDBNull(r.Item("INSTYPE")) Then
                                            rw = New DataGridViewRow
                                            rw.CreateCells(flxAuth)
                                            ' Values go into the cells as strings, so the expiry
                                            ' shows in the current culture's date format, and a
                                            ' null expiry shows as an empty cell.
                                            rw.Cells(colAuthExpires.Index).Value = r.Item("EXPIRES").ToString
                                            rw.Cells(colAuthNotes.Index).Value = r.Item("NOTE").ToString
                                            rw.Cells(colAuthNum.Index).Value = r.Item("AUTHNUM").ToString
                                            rw.Cells(colAuthUID.Index).Value = r.Item("UID").ToString
                                            rw.Cells(colAuthVisitsAllowed.Index).Value = r.Item("Allowed").ToString
                                            rw.Cells(colAuthVisitsUsed.Index).Value = r.Item("USED").ToString
                                            If IsNumeric(r.Item("INSTYPE")) Then
                                                ' Only 1 and 2 get their own labels. 0, any other
                                                ' number and non-numeric values all display as
                                                ' Primary.
                                                Select Case r.Item("INSTYPE")
                                                    Case Is = 2
                                                        rw.Cells(colAuthIns.Index).Value = "Tertiary"
                                                    Case Is = 1
                                                        rw.Cells(colAuthIns.Index).Value = "Secondary"
                                                    Case Else
                                                        rw.Cells(colAuthIns.Index).Value = "Primary"
                                                End Select
                                            Else
                                                rw.Cells(colAuthIns.Index).Value = "Primary"
                                            End If
                                            .Rows.AddRange(New DataGridViewRow() {rw})
                                        End If
                                    End While
                                End If
                                r.Close()
                            End Using
                        Catch sqlex As SqlClient.SqlException
                            ' Query errors are reported here, and the outer handler catches
                            ' anything else raised while building rows.
                            MsgBox(sqlex.Message)
                        End Try
                    End Using
                Catch ex As Exception
                    MsgBox(ex.Message)
                    Exit Sub
                End Try
            End If
        End With
    End Sub
    Private Sub lsvVisits_DoubleClick(sender As Object, e As EventArgs) Handles lsvVisits.DoubleClick

    End Sub
    ''' <summary>
    ''' Each call builds a new DataTable and binds that same instance to the primary, secondary and
    ''' tertiary lookups. Each lookup displays QCODE and stores the insurance UID as its value,
    ''' which the QuickEdit handlers rely on.
    ''' </summary>
    Public Sub LoadInsuranceLookups()
        ' The table is replaced before the query runs, so a failed load leaves all three lookups
        ' bound to an empty table.
        tblInsurance = New DataTable
        Using cmdInsurance As New SqlClient.SqlCommand("SELECT QCODE, NAME, ADDRESS, CITY, STATE, ZIP, PHONE, FAX, INSURANCE_TYPE, GROUP_NAME, UID FROM INSURANCE ORDER BY QCODE", cnLocal)
            Try
                Using r As SqlClient.SqlDataReader = cmdInsurance.ExecuteReader
                    tblInsurance.Load(r)
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Using

        lupCasePrimaryInsurance.Properties.DataSource = tblInsurance
        lupCasePrimaryInsurance.Properties.DisplayMember = "QCODE"
        lupCasePrimaryInsurance.Properties.ValueMember = "UID"
        lupCasePrimaryInsurance.SearchColumns = New String() {"QCODE", "NAME", "ADDRESS", "CITY", "STATE", "ZIP", "PHONE", "GROUP_NAME"}

        lupCaseSecondaryIns.Properties.DataSource = tblInsurance
        lupCaseSecondaryIns.Properties.DisplayMember = "QCODE"
        lupCaseSecondaryIns.Properties.ValueMember = "UID"
        lupCaseSecondaryIns.SearchColumns = New String() {"QCODE", "NAME", "ADDRESS", "CITY", "STATE", "ZIP", "PHONE", "GROUP_NAME"}

        lupCaseTertiaryIns.Properties.DataSource = tblInsurance
        lupCaseTertiaryIns.Properties.DisplayMember = "QCODE"
        lupCaseTertiaryIns.Properties.ValueMember = "UID"
        lupCaseTertiaryIns.SearchColumns = New String() {"QCODE", "NAME", "ADDRESS", "CITY", "STATE", "ZIP", "PHONE", "GROUP_NAME"}
    End Sub
    ''' <summary>
    ''' Opens frmInsurance with -1 and this lookup as a non-modal MDI child of frmMain2. Show
    ''' returns at once, so this handler does not wait for the new insurance.
    ''' </summary>
    Private Sub lupCasePrimaryInsurance_QuickAdd(sender As Object, e As DevExpress.XtraEditors.Controls.AddNewValueEventArgs) Handles lupCasePrimaryInsurance.QuickAdd
        Dim iIns As Integer = -1
        Dim frmIns As New frmInsurance(iIns, Me, lupCasePrimaryInsurance)
        frmIns.MdiParent = frmMain2
        frmIns.Show()
    End Sub
    ''' <summary>
    ''' Same as the primary quick-add, but passes the secondary lookup.
    ''' </summary>
    Private Sub lupCaseSecondaryInsurance_QuickAdd(sender As Object, e As DevExpress.XtraEditors.Controls.AddNewValueEventArgs) Handles lupCaseSecondaryIns.QuickAdd
        Dim iIns As Integer = -1
        Dim frmIns As New frmInsurance(iIns, Me, lupCaseSecondaryIns)
        frmIns.MdiParent = frmMain2
        frmIns.Show()
    End Sub
    ''' <summary>
    ''' Same as the primary quick-add, but passes the tertiary lookup.
    ''' </summary>
    Private Sub lupCaseTertiaryInsurance_QuickAdd(sender As Object, e As DevExpress.XtraEditors.Controls.AddNewValueEventArgs) Handles lupCaseTertiaryIns.QuickAdd
        Dim iIns As Integer = -1
        Dim frmIns As New frmInsurance(iIns, Me, lupCaseTertiaryIns)
        frmIns.MdiParent = frmMain2
        frmIns.Show()
    End Sub

    ''' <summary>
    ''' An empty or DBNull selection does nothing. Otherwise the edit value is the insurance UID,
    ''' because of the ValueMember set in LoadInsuranceLookups, and Nothing is passed in place of a
    ''' lookup.
    ''' </summary>
    Private Sub lupCasePrimaryInsurance_QuickEdit(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles lupCasePrimaryInsurance.QuickEdit
        If lupCasePrimaryInsurance.EditValue Is Nothing OrElse IsDBNull(lupCasePrimaryInsurance.EditValue) Then Exit Sub
        ' Assigning to an Integer converts the UID implicitly, so the value must be numeric.
        Dim iIns As Integer = lupCasePrimaryInsurance.EditValue
        Dim frmIns As New frmInsurance(iIns, Me, Nothing)
        frmIns.MdiParent = frmMain2
        frmIns.Show()
    End Sub
    ''' <summary>
    ''' Mirrors the primary quick-edit for the secondary lookup.
    ''' </summary>
    Private Sub lupCaseSecondaryIns_QuickEdit(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles lupCaseSecondaryIns.QuickEdit
        If lupCaseSecondaryIns.EditValue Is Nothing OrElse IsDBNull(lupCaseSecondaryIns.EditValue) Then Exit Sub
        Dim iIns As Integer = lupCaseSecondaryIns.EditValue
        Dim frmIns As New frmInsurance(iIns, Me, Nothing)
        frmIns.MdiParent = frmMain2
        frmIns.Show()
    End Sub
    ''' <summary>
    ''' Mirrors the primary quick-edit for the tertiary lookup.
    ''' </summary>
    Private Sub lupCaseTertiaryIns_QuickEdit(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles lupCaseTertiaryIns.QuickEdit
        If lupCaseTertiaryIns.EditValue Is Nothing OrElse IsDBNull(lupCaseTertiaryIns.EditValue) Then Exit Sub
        Dim iIns As Integer = lupCaseTertiaryIns.EditValue
        Dim frmIns As New frmInsurance(iIns, Me, Nothing)
        frmIns.MdiParent = frmMain2
        frmIns.Show()
    End Sub
End Class
