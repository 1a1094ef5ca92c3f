' Manages a patient's prior authorizations and eligibility checks on the patient form. The
' authorization header buttons do one of three things: clear the detail editor for a new entry,
' load it from the focused grid row, or delete that row after checking billing usage.
' cmdAuthOK_Click then inserts or updates AUTHS and reloads the grid through LoadAuths, which is
' limited to the current patient (iPtUID) and case (lupCaseQCode). iAuthUID is the state that ties
' these steps together: -1 means the editor holds a new authorization, and any other value is the
' UID being edited. FillEligibility lists eligibility rows newest first, and leaving the
' quick-code box may move the form to another patient who already uses the typed code.
Partial Public Class frmPatient
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Handles the three header buttons by position: index 0 prepares a new authorization, 1 loads
    ''' the focused one for editing and 2 deletes the focused one. Add and Edit both collapse Panel1
    ''' of splitAuths, and cmdAuthOK_Click collapses Panel2 after saving.
    ''' </summary>
    Private Sub lcgAuthorizations_CustomButtonClick(sender As Object, e As DevExpress.XtraBars.Docking2010.BaseButtonEventArgs) Handles lcgAuthorizations.CustomButtonClick
        'Add
        If e.Button Is lcgAuthorizations.CustomHeaderButtons.Item(0) Then 'Add here
            'Before we add an auth, lets make sure the person is created
            If iPtUID = -1 Then
                ' Only Yes saves and goes on; No and Cancel both leave without opening the editor.
                If MsgBox("You must save this new patient before assigning a prior authorization number to them. Would you like to save now?", MsgBoxStyle.YesNoCancel, "Save patient now?") = MsgBoxResult.Yes Then
                    SaveFields()
                Else
                    Exit Sub
                End If
            End If

            ' The insert stores lupCaseQCode.EditValue as CASEID, and LoadAuths shows nothing for
            ' a case of -1, so an authorization needs a real case first.
            If lupCaseQCode.EditValue = -1 Then
                MsgBox("Cannot add an authorization when no case exists. Please add a patient case before proceeding")
                Exit Sub
            End If
            ' Clearing resets iAuthUID to -1, which makes the next cmdAuthOK_Click insert rather
            ' than update.
            ClearAuthDetails()
            splitAuths.CollapsePanel = DevExpress.XtraEditors.SplitCollapsePanel.Panel1
            splitAuths.Collapsed = True
            'Edit
        ElseIf e.Button Is lcgAuthorizations.CustomHeaderButtons.Item(1) Then 'Edit here
            Dim drAuth As DataRow
            Dim decVisitAllowed As Decimal
            Dim decVisitUsed As Decimal
            ' A negative handle means no data row is focused, for example in an empty grid, so
            ' there is nothing to edit.
            If viewAuths.FocusedRowHandle < 0 Then Exit Sub
            'Things you need to enter - Ins Type, Auth #, Expires, Allowed Amount, Allowed Visits, Used Appts, Used Visits
            ClearAuthDetails()
            drAuth = viewAuths.GetDataRow(viewAuths.FocusedRowHandle)
            ' Holding the row's key in iAuthUID makes the next save an UPDATE of this row.
            iAuthUID = Convert.ToInt32(drAuth.Item("UID"))
            decVisitAllowed = Convert.ToDecimal(drAuth.Item("ALLOWED_AMOUNT"))
            ' The allowed amount is shown with its cents: 150.50 shows as 150.50. Saving writes
            ' this text back, so an edit keeps the stored amount.
            txtAuthAllowedAmount.Text = decVisitAllowed.ToString
            decVisitUsed = Convert.ToDecimal(drAuth.Item("USED_AMOUNT"))
            txtAuthAmountUsed.Text = decVisitUsed.ToString
            ' Money remaining is allowed minus used, rounded to cents: 200 allowed and 75.5 used
            ' gives 124.5.
            txtAuthAmountRemaining.Text = Math.Round((decVisitAllowed - decVisitUsed), 2).ToString
            ' From here on decVisitAllowed holds the visit count from ALLOWED, so this must come
            ' after the money fields. All three remaining counts below subtract from it: 12
            ' allowed with 5 appointments used shows 7 appointments remaining.
            decVisitAllowed = Convert.ToDecimal(drAuth.Item("ALLOWED"))
            udAuthVisitsAllowed.EditValue = decVisitAllowed
            decVisitUsed = Convert.ToDecimal(drAuth.Item("USED_APPT"))
            txtAuthApptsUsed.Text = Math.Round(decVisitUsed, 0).ToString
            txtAuthApptsRemaining.Text = Math.Round(decVisitAllowed - decVisitUsed, 0).ToString
            ' Billings and then visits reuse decVisitUsed for their own used counts against the
            ' same allowed count.
            decVisitUsed = Convert.ToDecimal(drAuth.Item("USED_BILLS"))
            txtAuthBillingsUsed.Text = Math.Round(decVisitUsed, 0).ToString
            txtAuthBillingsRemaining.Text = Math.Round(decVisitAllowed - decVisitUsed, 0).ToString
            decVisitUsed = Convert.ToDecimal(drAuth.Item("USED"))
            txtAuthVisitsUsed.Text = Math.Round(decVisitUsed, 0).ToString
            txtAuthVisitsRemaining.Text = Math.Round(decVisitAllowed - decVisitUsed, 0).ToString
            txtAuthNote.Text = drAuth.Item("NOTE").ToString
            txtAuthNumber.Text = drAuth.Item("AUTHNUM").ToString
            ' LoadAuths reads a NULL expiry as 1900-01-01 (ISNULL with ''), which is left blank so
            ' that saving keeps it NULL.
            If IsDate(drAuth.Item("EXPIRES")) AndAlso CDate(drAuth.Item("EXPIRES")) > CDate("01/01/1900") Then
                dtpAuthExpires.EditValue = drAuth.Item("EXPIRES")
            Else
                dtpAuthExpires.EditValue = Nothing
            End If
            ' The grid holds INS_TYPE as the label built in LoadAuths, but saving stores the
            ' combo's SelectedIndex, so the combo items must run Primary, Secondary, Tertiary to
            ' match indexes 0, 1 and 2.
            cboAuthInsurance.EditValue = drAuth.Item("INS_TYPE").ToString
            cmdAuthOK.Enabled = False
            splitAuths.CollapsePanel = DevExpress.XtraEditors.SplitCollapsePanel.Panel1
            splitAuths.Collapsed = True
            'Delete
        ElseIf e.Button Is lcgAuthorizations.CustomHeaderButtons.Item(2) Then 'delete here
            If viewAuths.FocusedRowHandle < 0 Then Exit Sub
            Dim dr As DataRow = viewAuths.GetDataRow(viewAuths.FocusedRowHandle)
            Dim iUID As Integer = Convert.ToInt32(dr.Item("UID"))
            Dim sAuth As String = dr.Item("AUTHNUM").ToString
            Dim sVisit As String = ""
            'We need to check if this auth has been used at all. Check against the local database.
            Using cmd As SqlClient.SqlCommand = New SqlClient.SqlCommand("SELECT VISIT_ID FROM BILLING_HEADER WHERE (PRIAUTH=@AUTHNUM OR SECAUTH=@AUTHNUM OR TERAUTH=@AUTHNUM) AND PTID=@PTID", cnLocal)
                cmd.Parameters.AddWithValue("@AUTHNUM", sAuth)
                cmd.Parameters.AddWithValue("@PTID", iPtUID)
                Try
                    Using dr1 As SqlClient.SqlDataReader = cmd.ExecuteReader
                        While dr1.Read
                            ' Each visit is prefixed with ", ", so visits 10 and 12 build ", 10,
                            ' 12". Below, a length over 2 means at least one visit was found, and
                            ' Substring(2) drops the leading separator to show "10, 12".
                            sVisit &= ", " & dr1.Item(0).ToString
                        End While
                    End Using
                Catch ex As Exception
                    MsgBox(ex.Message)
                    ' A failed usage check stops the delete instead of treating the authorization
                    ' as unused.
                    Exit Sub
                End Try
            End Using
            If sVisit.Length > 2 Then
                MsgBox("We cannot delete this authorization because it has been used the following visit(s): " & vbNewLine & sVisit.Substring(2), , "Unable to Delete this Authorization")
                Exit Sub
            End If
            ' DefaultButton3 makes Cancel the default, so pressing Enter does not delete.
            If MsgBox("Are you sure you wish to delete the authorization '" & sAuth & "' from your authorizations table?", MsgBoxStyle.YesNoCancel Or MsgBoxStyle.DefaultButton3, "Delete Auth?") = MsgBoxResult.Yes Then
                Using cmd As SqlClient.SqlCommand = New SqlClient.SqlCommand("DELETE FROM AUTHS WHERE UID=@UID", cnLocal)
                    cmd.Parameters.AddWithValue("@UID", iUID)
                    Try
                        cmd.ExecuteNonQuery()
                        ' The grid's row is marked deleted only after the database delete
                        ' succeeds, so the grid stays in step with AUTHS.
                        dr.Delete()
                    Catch ex As SqlClient.SqlException
                        MsgBox(ex.Message)
                    End Try
                End Using
            End If
        End If
    End Sub
    ''' <summary>
    ''' Blanks every editor field, puts insurance on the first combo item and visits allowed at 0,
    ''' and sets iAuthUID to -1 so that a following save inserts.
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
        iAuthUID = -1
    End Sub
    ''' <summary>
    ''' Saves the editor: an iAuthUID of -1 inserts and any other value updates that UID. Errors are
    ''' shown and not rethrown, and in every case the grid is reloaded and the editor panel
    ''' collapsed.
    ''' </summary>
    Private Sub cmdAuthOK_Click(sender As Object, e As EventArgs) Handles cmdAuthOK.Click
        Dim sSQL As String
        If iAuthUID > -1 Then
            'Update
            sSQL = "UPDATE [AUTHS] SET [INSTYPE] = @INSTYPE,[AUTHNUM] = @AUTHNUM,[NOTE] = @NOTE,[EXPIRES] = @EXPIRES,[ALLOWED] = @ALLOWED,[ALLOWED_AMOUNT] = @ALLOWED_AMOUNT WHERE UID=@UID"
            Using cmd As SqlClient.SqlCommand = New SqlClient.SqlCommand(sSQL, cnLocal)
                cmd.Parameters.AddWithValue("@INSTYPE", cboAuthInsurance.SelectedIndex)
                cmd.Parameters.AddWithValue("@AUTHNUM", txtAuthNumber.Text)
                cmd.Parameters.AddWithValue("@NOTE", txtAuthNote.Text)
                ' A blank expiry is stored as NULL, which fits the Edit path showing the 1900
                ' placeholder as blank.
                If IsDate(dtpAuthExpires.EditValue) Then
                    cmd.Parameters.AddWithValue("@EXPIRES", dtpAuthExpires.EditValue)
                Else
                    cmd.Parameters.AddWithValue("@EXPIRES", DBNull.Value)
                End If
                cmd.Parameters.AddWithValue("@ALLOWED", udAuthVisitsAllowed.Value)
                ' Empty or non-numeric amount text is stored as NULL, which LoadAuths reads back
                ' as 0; numeric text goes in as a string parameter.
                If IsNumeric(txtAuthAllowedAmount.Text) Then
                    cmd.Parameters.AddWithValue("@ALLOWED_AMOUNT", txtAuthAllowedAmount.Text)
                Else
                    cmd.Parameters.AddWithValue("@ALLOWED_AMOUNT", DBNull.Value)
                End If
                cmd.Parameters.AddWithValue("@UID", iAuthUID)
                Try
                    cmd.ExecuteNonQuery()
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            End Using
        Else
            'Insert
            sSQL = "INSERT INTO [AUTHS] ([PTID],[INSTYPE],[AUTHNUM],[NOTE],[EXPIRES],[ALLOWED],[ALLOWED_AMOUNT],[USED],[USED_APPT],[USED_BILLS],[USED_AMOUNT],[CASEID]) VALUES (@PTID,@INSTYPE,@AUTHNUM,@NOTE,@EXPIRES,@ALLOWED,@ALLOWED_AMOUNT,@USED,@USED_APPT,@USED_BILLS,@USED_AMOUNT,@CASEID)"
            Using cmd As SqlClient.SqlCommand = New SqlClient.SqlCommand(sSQL, cnLocal)
                cmd.Parameters.AddWithValue("@PTID", iPtUID)
                cmd.Parameters.AddWithValue("@INSTYPE", cboAuthInsurance.SelectedIndex)
                cmd.Parameters.AddWithValue("@AUTHNUM", txtAuthNumber.Text)
                cmd.Parameters.AddWithValue("@NOTE", txtAuthNote.Text)
                If IsDate(dtpAuthExpires.EditValue) Then
                    cmd.Parameters.AddWithValue("@EXPIRES", dtpAuthExpires.EditValue)
                Else
                    cmd.Parameters.AddWithValue("@EXPIRES", DBNull.Value)
                End If
                cmd.Parameters.AddWithValue("@ALLOWED", udAuthVisitsAllowed.Value)
                If IsNumeric(txtAuthAllowedAmount.Text) Then
                    cmd.Parameters.AddWithValue("@ALLOWED_AMOUNT", txtAuthAllowedAmount.Text)
                Else
                    cmd.Parameters.AddWithValue("@ALLOWED_AMOUNT", DBNull.Value)
                End If
                cmd.Parameters.AddWithValue("@USED", 0)
                cmd.Parameters.AddWithValue("@USED_APPT", 0)
                cmd.Parameters.AddWithValue("@USED_BILLS", 0)
                cmd.Parameters.AddWithValue("@USED_AMOUNT", 0)
                cmd.Parameters.AddWithValue("@CASEID", lupCaseQCode.EditValue)
                Try
                    cmd.ExecuteNonQuery()
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            End Using
        End If
        ' Reloading rebuilds tblAuths from the database, so the grid shows what was actually
        ' stored even when the save failed.
        LoadAuths()
        splitAuths.CollapsePanel = DevExpress.XtraEditors.SplitCollapsePanel.Panel2
        splitAuths.Collapsed = True
    End Sub
    ''' <summary>
    ''' Rebuilds tblAuths for the current patient and case and rebinds the grid to it. With no case
    ''' selected, or a case value of -1 or less, it returns at once and the grid keeps its previous
    ''' contents.
    ''' </summary>
    Private Sub LoadAuths()
        If lupCaseQCode.EditValue Is Nothing Then Exit Sub
        If Convert.ToInt32(lupCaseQCode.EditValue) <= -1 Then Exit Sub
        tblAuths = New DataTable("AUTHS")
        ' INSTYPE numbers become labels here: 2 is Tertiary, 1 is Secondary, and any other value,
        ' NULL included, is Primary.
        Dim sSQL As String = "SELECT [UID],[PTID],CASE [INSTYPE] WHEN 2 THEN 'Tertiary' WHEN 1 THEN 'Secondary' Else 'Primary' END AS INS_TYPE,"
        ' ISNULL turns missing notes into '' and missing numbers into 0, so the Edit handler's
        ' Convert.ToDecimal calls never receive DBNull.
        sSQL &= "[AUTHNUM],ISNULL([NOTE], '') AS NOTE,ISNULL([EXPIRES], '') AS EXPIRES,ISNULL([ALLOWED], 0) AS ALLOWED"
        sSQL &= ",ISNULL([ALLOWED_AMOUNT], 0) AS ALLOWED_AMOUNT,ISNULL([USED], 0) AS USED,ISNULL([USED_APPT], 0) AS USED_APPT"
        sSQL &= ",ISNULL([USED_BILLS], 0) AS USED_BILLS,ISNULL([USED_AMOUNT], 0) AS USED_AMOUNT,[CASEID] FROM [AUTHS] "
        sSQL &= "WHERE PTID=@PTID AND CASEID=@CASEID"
        Try
            Using cmd As SqlClient.SqlCommand = New SqlClient.SqlCommand(sSQL, cnLocal)
                cmd.Parameters.AddWithValue("@PTID", iPtUID)
                cmd.Parameters.AddWithValue("@CASEID", lupCaseQCode.EditValue)
                Using dr As SqlClient.SqlDataReader = cmd.ExecuteReader
                    tblAuths.Load(dr)
                End Using
            End Using
            ' A failure before the DataSource line leaves the grid bound to the previous table.
            tblAuths.PrimaryKey = New DataColumn() {tblAuths.Columns("UID")}
            'Set the data source to the table
            gridAuths.DataSource = tblAuths
            With viewAuths
                'Populate Columns will add columns to the view based on the
                'fields in the query used to fill the table.
                .PopulateColumns()

                'Show/Hide columns so only the ones you want appear
                .Columns("UID").Visible = False
                .Columns("PTID").Visible = False
                .Columns("CASEID").Visible = False
                ' The expiry and six count columns are fixed at width 100.
                .Columns("EXPIRES").OptionsColumn.FixedWidth = True
                .Columns("EXPIRES").Width = 100
                .Columns("ALLOWED").OptionsColumn.FixedWidth = True
                .Columns("ALLOWED").Width = 100
                .Columns("ALLOWED_AMOUNT").OptionsColumn.FixedWidth = True
                .Columns("ALLOWED_AMOUNT").Width = 100
                .Columns("USED").OptionsColumn.FixedWidth = True
                .Columns("USED").Width = 100
                .Columns("USED_APPT").OptionsColumn.FixedWidth = True
                .Columns("USED_APPT").Width = 100
                .Columns("USED_BILLS").OptionsColumn.FixedWidth = True
                .Columns("USED_BILLS").Width = 100
                .Columns("USED_AMOUNT").OptionsColumn.FixedWidth = True
                .Columns("USED_AMOUNT").Width = 100

                .BestFitColumns()
            End With
        Catch ex As SqlClient.SqlException
            MsgBox(ex.Message)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' Clears the eligibility grid and refills it row by row from ELIGIBILITY for the current
    ''' patient, newest check first. Because the rows are cleared first, a failed query leaves only
    ''' the rows read before the error.
    ''' </summary>
    Public Sub FillEligibility()
        flxEligibility.Rows.Clear()
        Dim dataRow As DataGridViewRow
        Using cmd As New SqlClient.SqlCommand("SELECT * FROM ELIGIBILITY WHERE PTID=@PTID ORDER BY CHECKED_ON DESC", cnLocal)
            cmd.Parameters.AddWithValue("@PTID", iPtUID)
            Try

                Using dr As SqlClient.SqlDataReader = cmd.ExecuteReader
                    Do While dr.Read
                        dataRow = New DataGridViewRow
                        dataRow.CreateCells(flxEligibility)
                        ' The status is trimmed before matching, so a padded "Y " still matches. E
                        ' and N both show the red X, Y shows the green check, and U or any other
                        ' value, empty included, shows the caution icon.
                        Select Case Convert.ToString(dr("ELIGIBLE")).Trim
                            Case "E"
                                dataRow.Cells(colEligibilityEligible.Index).Value = My.Resources.redx
                            Case "U"
                                dataRow.Cells(colEligibilityEligible.Index).Value = My.Resources.caution
                            Case "N"
                                dataRow.Cells(colEligibilityEligible.Index).Value = My.Resources.redx
                            Case "Y"
                                dataRow.Cells(colEligibilityEligible.Index).Value = My.Resources.green_check
                            Case Else
                                dataRow.Cells(colEligibilityEligible.Index).Value = My.Resources.caution
                        End Select
                        dataRow.Cells(colEligibilityCheckedBy.Index).Value = dr("CHECKED_BY").ToString
                        dataRow.Cells(colEligibilityCheckedOn.Index).Value = dr("CHECKED_ON")
                        dataRow.Cells(colEligibilityCoInsurance.Index).Value = dr("COINSURANCE").ToString
                        dataRow.Cells(colEligibilityCoPay.Index).Value = dr("COPAY").ToString
                        dataRow.Cells(colEligibilityDeductible.Index).Value = dr("DEDUCTIBLE").ToString
                        dataRow.Cells(colEligibilityHomePlan.Index).Value = dr("PLAN_NAME").ToString
                        dataRow.Cells(colEligibilityInsurance.Index).Value = dr("PAYER").ToString
                        ' The double-click handler reads this UID cell to open that eligibility
                        ' record.
                        dataRow.Cells(colEligibilityUID.Index).Value = dr("UID")
                        flxEligibility.Rows.AddRange(New DataGridViewRow() {dataRow})
                    Loop
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Using
    End Sub
    Private Sub lcgEligibility_CustomButtonClick(sender As Object, e As DevExpress.XtraBars.Docking2010.BaseButtonEventArgs)
        If e.Button Is lcgEligibility.CustomHeaderButtons.Item(0) Then
            ' Opens frmEligibility for this patient with -1 where the double-click handler passes
            ' a row's UID.
            Dim frmElig As frmEligibility = New frmEligibility(iPtUID, Me, -1)
            frmElig.MdiParent = frmMain2
            frmElig.Show()
        End If
    End Sub

    Private Sub flxEligibility_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles flxEligibility.CellContentClick

    End Sub

    Private Sub flxEligibility_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles flxEligibility.CellDoubleClick
        If e.RowIndex > -1 Then 'Column headers are non useful
            ' The IsNumeric check skips rows whose UID cell is empty.
            If IsNumeric(flxEligibility.Rows(e.RowIndex).Cells(colEligibilityUID.Index).Value) Then
                Dim frmElig As frmEligibility = New frmEligibility(iPtUID, Me, CInt(flxEligibility.Rows(e.RowIndex).Cells(colEligibilityUID.Index).Value))
                frmElig.MdiParent = frmMain2
                frmElig.Show()
            End If
        End If
    End Sub

    ''' <summary>
    ''' When the quick-code box loses focus, the form may move to another patient whose code matches
    ''' the typed text. Membership in AutoCompleteCustomSource decides whether a code exists, and
    ''' Rows.Find on tblPatient's primary key finds the row.
    ''' </summary>
    Private Sub txtQCode_LostFocus(sender As Object, e As EventArgs) Handles txtQCode.LostFocus
        'On Lost Focus

        'If Rows are empty, exit
        If tblPatient.Rows.Count = 0 Then Exit Sub

        'If this is a new patient
        Dim dataRow As DataRow
        ' For an unsaved patient (iPtUID -1), typing an existing code only offers to switch; No
        ' and Cancel keep the new patient as it is.
        If txtQCode.Text <> "" And iPtUID = -1 Then

            'Check to see if the new Quick code already exists
            If txtQCode.AutoCompleteCustomSource.Contains(txtQCode.Text) Then
                'We need to ask the user if they are hoping to go to this patient
                If MsgBox("A Patient already Exists with this quick code. Would you like to go to this patient now?", MsgBoxStyle.YesNoCancel Or MsgBoxStyle.DefaultButton3, "Go to Existing Patient?") = MsgBoxResult.Yes Then
                    ' Contains tests the untrimmed text while Find uses the trimmed text; if Find
                    ' matches nothing, the form stays as it is.
                    dataRow = tblPatient.Rows.Find(txtQCode.Text.Trim)
                    If IsNothing(dataRow) Then Exit Sub
                    iCurrentRow = tblPatient.Rows.IndexOf(dataRow)
                    FillFields()
                Else
                    Exit Sub
                End If
            End If
            'If this is not a new patient
        ElseIf txtQCode.Text <> tblPatient.Rows(iCurrentRow).Item("QCODE").ToString And txtQCode.AutoCompleteCustomSource.Contains(txtQCode.Text) Then
            'Basic stuff here. Lets just look for this new qcode. If it exists, fill fields. If it doesn't, we don't care.
            If cmdLookup.Enabled Then
                dataRow = tblPatient.Rows.Find(txtQCode.Text.Trim)
                If IsNothing(dataRow) Then Exit Sub
                iCurrentRow = tblPatient.Rows.IndexOf(dataRow)
                FillFields()
            End If
        End If
    End Sub
End Class
