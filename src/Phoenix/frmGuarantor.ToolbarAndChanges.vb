' Handles the guarantor form's toolbar, record navigation, delete, lookup, layout persistence and
' field-change tracking. Records live in tblGuarantor, and iCurrentRow indexes the one shown;
' every move changes that index and then calls FillFields to reload the editors. The enabled state
' of cmdSave doubles as the unsaved-changes flag. Edit handlers set it from blnCanSave, and each
' navigation handler asks to save while it is on, then treats it staying on after SaveFields as a
' failed save. Zip lookups fill city and state, and CreateQuickCode builds a unique code from the
' name when one is left blank.
Imports DevExpress.XtraEditors
Imports System.ComponentModel
Imports DevExpress.XtraLocalization
Imports DevExpress.Utils
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors.DXErrorProvider
Imports DevExpress.XtraEditors.Filtering
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Columns
Imports System.IO
Imports DevExpress.XtraLayout

Partial Public Class frmGuarantor
    Inherits System.Windows.Forms.Form

    'seting the movement buttons
    Private Sub cmdNext_Click(sender As Object, e As EventArgs) Handles cmdNext.Click
        ' cmdSave being enabled is the only dirty flag here. Yes saves, but stays on this record
        ' if cmdSave is still enabled afterward, since that means SaveFields did not finish. No
        ' falls through, so the move reloads the fields and the edits are dropped. Cancel aborts
        ' the move.
        If cmdSave.Enabled Then
            Select Case MsgBox("You have made changes to this record. Would you like to save first?", MsgBoxStyle.YesNoCancel + MsgBoxStyle.DefaultButton1, "Save changes?")
                Case MsgBoxResult.Yes
                    SaveFields()
                    If cmdSave.Enabled Then Exit Sub
                Case MsgBoxResult.Cancel
                    Exit Sub
            End Select
        End If
        ' Upper bound: with 10 rows, iCurrentRow stops at 9, so Next on the last record does
        ' nothing and FillFields is not called.
        If iCurrentRow < tblGuarantor.Rows.Count - 1 Then
            iCurrentRow += 1
            FillFields()
        End If
    End Sub

    Private Sub cmdPrevious_Click(sender As Object, e As EventArgs) Handles cmdPrevious.Click
        If cmdSave.Enabled Then
            Select Case MsgBox("You have made changes to this record. Would you like to save first?", MsgBoxStyle.YesNoCancel + MsgBoxStyle.DefaultButton1, "Save changes?")
                Case MsgBoxResult.Yes
                    SaveFields()
                    If cmdSave.Enabled Then Exit Sub
                Case MsgBoxResult.Cancel
                    Exit Sub
            End Select
        End If
        ' Lower bound mirrors Next: on row 0 nothing is reloaded.
        If iCurrentRow > 0 Then
            iCurrentRow -= 1
            FillFields()
        End If
    End Sub

    Private Sub cmdLast_Click(sender As Object, e As EventArgs) Handles cmdLast.Click
        If cmdSave.Enabled Then
            Select Case MsgBox("You have made changes to this record. Would you like to save first?", MsgBoxStyle.YesNoCancel + MsgBoxStyle.DefaultButton1, "Save changes?")
                Case MsgBoxResult.Yes
                    SaveFields()
                    If cmdSave.Enabled Then Exit Sub
                Case MsgBoxResult.Cancel
                    Exit Sub
            End Select
        End If
        If iCurrentRow < tblGuarantor.Rows.Count - 1 Then
            ' Jumps straight to the final index; the guard above skips the reload when that record
            ' is already shown.
            iCurrentRow = tblGuarantor.Rows.Count - 1
            FillFields()
        End If
    End Sub

    Private Sub cmdFirst_Click(sender As Object, e As EventArgs) Handles cmdFirst.Click
        If cmdSave.Enabled Then
            Select Case MsgBox("You have made changes to this record. Would you like to save first?", MsgBoxStyle.YesNoCancel + MsgBoxStyle.DefaultButton1, "Save changes?")
                Case MsgBoxResult.Yes
                    SaveFields()
                    If cmdSave.Enabled Then Exit Sub
                Case MsgBoxResult.Cancel
                    Exit Sub
            End Select
        End If
        If iCurrentRow > 0 Then
            ' Jumps to index 0; the guard skips the reload when the first record is already shown.
            iCurrentRow = 0
            FillFields()
        End If
    End Sub

    Private Sub cmdDelete_Click(sender As Object, e As EventArgs) Handles cmdDelete.Click
        'we do NOT want to just delete. we will check for any dependants, and if none, prompt the user, and create an audit trail record in that order.
        'write a query against the database to verify that patient records are not referencing the guarantor
        Dim iCount As Integer = 0

        'check to see if we are an unsaved guarantor
        If iGuarantorUID < 0 Then Exit Sub

        ' A guarantor counts as in use when its UID is the responsible party or a subscriber of a
        ' patient case.
        Using cmdDependant As New SqlCommand("SELECT COUNT(1) FROM PATIENT_CASE WHERE RESPONSIBLE_GUARANTOR=@UID OR PRI_SUBSCRIBER_GUARANTOR=@UID OR SEC_SUBSCRIBER_GUARANTOR=@UID OR TER_SUBSCRIBER_GUARANTOR=@UID", cnLocal)
            ' The single @UID parameter fills all four comparisons in the query.
            cmdDependant.Parameters.AddWithValue("@UID", iGuarantorUID)
            Try
                Using dReader As SqlDataReader = cmdDependant.ExecuteReader
                    If dReader.HasRows = True Then
                        While dReader.Read
                            ' COUNT returns one row, so the loop runs once and iCount gets the
                            ' number of patient cases that reference this guarantor.
                            iCount = dReader(0)
                        End While
                    End If
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Using
        If iCount > 0 Then
            MsgBox("This guarantor has been referenced in " & iCount & " patient cases, and thus cannot be deleted. You can make this guarantor inactive, but to maintain referential integrity we cannot delete them!")
        Else
            ' Only Yes deletes; No and Cancel both leave the record untouched.
            If MsgBox("Are you sure you wish to delete this patient: " & txtQCode.Text & "?", MsgBoxStyle.YesNoCancel, "Confirm Delete") = MsgBoxResult.Yes Then
                'create an audit trail
                AuditTrail("GUARANTOR", "E", "GUARANTOR", iGuarantorUID, "DELETED GUARANTOR " & txtLastName.Text & " with QCODE " & txtQCode.Text, "", "", "")
                'delete the data table record
                tblGuarantor.Rows(iCurrentRow).Delete()
                'commit it
                daGuarantor.Update(tblGuarantor)
                'go back a record
                cmdSave.Enabled = False
                ' After Update the deleted row is gone from Rows, so iCurrentRow now points at the
                ' row that followed it. cmdSave was disabled just above, so cmdPrevious_Click
                ' moves back one without asking to save. Deleting row 0 shows the new row 0, and
                ' deleting the only row clears the form.
                If iCurrentRow > 0 Then
                    cmdPrevious_Click(sender, e)
                ElseIf tblGuarantor.Rows.Count > 0 Then
                    FillFields()
                Else
                    ClearFields()
                End If
            End If
        End If
    End Sub

    Private Sub cmdAdd_Click(sender As Object, e As EventArgs) Handles cmdAdd.Click
        If cmdSave.Enabled Then
            Select Case MsgBox("You have made changes to this record. Would you like to save first?", MsgBoxStyle.YesNoCancel + MsgBoxStyle.DefaultButton1, "Save changes?")
                Case MsgBoxResult.Yes
                    SaveFields()
                    If cmdSave.Enabled Then Exit Sub
                Case MsgBoxResult.Cancel
                    Exit Sub
            End Select
        End If
        ' ClearFields starts a blank entry only after any pending save has succeeded or been
        ' declined.
        ClearFields()
    End Sub

    Private Sub cmdLookup_Click(sender As Object, e As EventArgs) Handles cmdLookup.Click
        Dim row As DataRow
        If cmdSave.Enabled Then
            Select Case MsgBox("You have made changes to this record. Would you like to save first?", MsgBoxStyle.YesNoCancel + MsgBoxStyle.DefaultButton1, "Save changes?")
                Case MsgBoxResult.Yes
                    SaveFields()
                    If cmdSave.Enabled Then Exit Sub
                Case MsgBoxResult.Cancel
                    Exit Sub
            End Select
        End If
        ' frmLookup2 lists every guarantor keyed on QCODE. The choice comes back through the
        ' gloLookupResult global rather than as a return value.
        frmLookup2.InitializeValues("SELECT [QCODE],[LNAME],[FNAME],[MIDDLE],[ADDRESS1],[CITY],[STATE],[ZIP],[DOB],[GENDER] FROM [GUARANTOR]", Me, "QCODE", "Please Select a Guarantor", "")
        If frmLookup2.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' Rows.Find searches tblGuarantor's primary key, so this relies on that key holding
            ' the QCODE value. A code not in the loaded table leaves the current record shown.
            row = tblGuarantor.Rows.Find(gloLookupResult.Trim)
            If IsNothing(row) = False Then
                iCurrentRow = tblGuarantor.Rows.IndexOf(row)
                FillFields()
            End If
        End If
    End Sub

    Private Sub mnuSaveLayout_Click(sender As Object, e As EventArgs) Handles mnuSaveLayout.Click
        ' The layout goes to a fixed file under the machine-wide common application data folder,
        ' so every user on the machine shares the same path.
        Dim sLayoutPath As String = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData)
        Dim sSELRABEX As String = EndingSlash(sLayoutPath) & "SELRABEX\Phoenix"
        Dim sFullFileName As String = sSELRABEX & "\Layout.xml"

        Dim sXML As String = ""

        If Not Directory.Exists(sSELRABEX) Then Directory.CreateDirectory(sSELRABEX)
        ' Any earlier file is removed first, so the text read back below holds only this layout.
        If File.Exists(sFullFileName) Then File.Delete(sFullFileName)
        layoutControlMain.SaveLayoutToXml(sFullFileName)

        ' The file only carries the layout. Its XML text is what frmLayouts receives, together
        ' with iCurrentLayoutUID, to store.
        sXML = File.ReadAllText(sFullFileName)

        frmLayouts.InitializeValues("Save", Me, iCurrentLayoutUID, sXML)
        frmLayouts.ShowDialog()
    End Sub

    Private Sub mnuLoadLayout_Click(sender As Object, e As EventArgs) Handles mnuLoadLayout.Click
        ' -1 stands for no layout chosen. It stays -1 unless the dialog returns OK and leaves a
        ' numeric value in Me.Tag, which is how frmLayouts passes the chosen UID back.
        Dim layoutUID As Integer = -1
        Dim sXML As String = ""

        frmLayouts.InitializeValues("Load", Me, -1, "")
        If frmLayouts.ShowDialog = Windows.Forms.DialogResult.OK Then
            If IsNumeric(Me.Tag) Then
                layoutUID = CInt(Me.Tag)
            End If
        End If

        If layoutUID > -1 Then
            ' Remembered so that a later Save Layout passes this UID to frmLayouts.
            iCurrentLayoutUID = layoutUID
            Using cmdLayoutRetrieve As New SqlCommand("SELECT XML FROM FORM_LAYOUTS WHERE UID = @UID;", cnLocal)
                cmdLayoutRetrieve.Parameters.AddWithValue("@UID", layoutUID)
                Try
                    Using dReader As SqlDataReader = cmdLayoutRetrieve.ExecuteReader
                        While dReader.Read
                            ' If several rows came back the last one wins. If none came back, sXML
                            ' stays empty and that empty string is still passed to
                            ' LoadThisXMLLayout.
                            sXML = dReader(0)
                        End While
                    End Using
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            End Using
            LoadThisXMLLayout(sXML)
        End If
    End Sub

    ''' <summary>
    ''' Handles both name boxes, so the title tracks "Last, First" as the user types; in quick-add
    ''' mode the title is left alone. txtFirstName also fires txtFirstName_TextChanged, and both
    ''' handlers set the same flag.
    ''' </summary>
    Private Sub txtName_TextChanged(sender As Object, e As EventArgs) Handles txtFirstName.TextChanged, txtLastName.TextChanged
        If IsQuickAddMode(iPassedInUID, ctrlCallingControlPassedIn) = False Then Me.Text = "Guarantor - " & txtLastName.Text & ", " & txtFirstName.Text
        ' Every edit handler copies blnCanSave instead of True, so an edit lights the save button
        ' only while that flag allows saving. The save prompts in the navigation handlers then key
        ' off this state.
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub txtAddress1_TextChanged(sender As Object, e As EventArgs) Handles txtAddress1.TextChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub txtAddress2_TextChanged(sender As Object, e As EventArgs) Handles txtAddress2.TextChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub chkInactive_CheckedChanged(sender As Object, e As EventArgs) Handles chkInactive.CheckedChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub txtZip_TextChanged(sender As Object, e As EventArgs) Handles txtZip.TextChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub txtCity_TextChanged(sender As Object, e As EventArgs) Handles txtCity.TextChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub txtState_TextChanged(sender As Object, e As EventArgs) Handles txtState.TextChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub txtFax_TextChanged(sender As Object, e As EventArgs) Handles txtFax.TextChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub txtEmail_TextChanged(sender As Object, e As EventArgs) Handles txtEmail.TextChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub txtFirstName_TextChanged(sender As Object, e As EventArgs) Handles txtFirstName.TextChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    ''' <summary>
    ''' Lets backspace and numeric characters through and swallows everything else by setting
    ''' Handled. Char.IsNumber accepts any Unicode numeric character, not only 0-9.
    ''' </summary>
    Private Sub txtTimelyFilingDays_KeyPress(sender As Object, e As KeyPressEventArgs)
        If e.KeyChar = Chr(Keys.Back) Then Exit Sub
        If Char.IsNumber(e.KeyChar) = True Then
            Exit Sub
        Else
            e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' Same digit-only filter as txtTimelyFilingDays_KeyPress.
    ''' </summary>
    Private Sub txtAppealDays_KeyPress(sender As Object, e As KeyPressEventArgs)
        If e.KeyChar = Chr(Keys.Back) Then Exit Sub
        If Char.IsNumber(e.KeyChar) = True Then
            Exit Sub
        Else
            e.Handled = True
        End If
    End Sub

    Private Sub txtZip_LostFocus(sender As Object, e As EventArgs) Handles txtZip.LostFocus
        Dim sCityState As String = ""
        Dim sValues() As String


        'if the city and state are empty, fill them in from the zip code, otherwise, let it go.
        If txtCity.Text.Length = 0 And txtState.Text.Length < 2 Then
            ' The fill runs only when city is empty and state has fewer than two characters, so
            ' values the user typed are not overwritten. It needs at least five characters and
            ' looks up only the first five, so 12345-6789 is looked up as 12345.
            If txtZip.Text.Length > 4 Then
                sCityState = GetCityStateFromZip(txtZip.Text.Substring(0, 5))
                ' An empty result sets blnUpdateZip instead of filling anything.
                If sCityState = "" Then
                    blnUpdateZip = True
                Else
                    ' The result holds city and then state, separated by Chr(30): index 0 goes to
                    ' city and index 1 to state.
                    sValues = Split(sCityState, Chr(30))
                    txtState.Text = sValues(1)
                    txtCity.Text = sValues(0)
                    ' Focus moves to the filled city with its text selected, so the user can
                    ' accept it or type over it.
                    txtCity.Focus()
                    txtCity.SelectAll()
                End If
            End If
        End If

    End Sub

    Private Sub mnuCustomizeLayout_Click(sender As Object, e As EventArgs) Handles mnuCustomizeLayout.Click
        layoutControlMain.ShowCustomizationForm()
    End Sub

    Private Sub cmdSave_Click(sender As Object, e As EventArgs) Handles cmdSave.Click
        SaveFields()
    End Sub

    Private Sub txtQCode_LostFocus(sender As Object, e As EventArgs) Handles txtQCode.LostFocus
        Dim row As DataRow

        ' An empty table leaves nothing to match, and this exit also keeps Rows(iCurrentRow) below
        ' from being read.
        If tblGuarantor.Rows.Count = 0 Then Exit Sub

        ' An iGuarantorUID of -1 marks a record not yet saved; only in that case is the user asked
        ' before jumping away.
        If txtQCode.Text <> "" And iGuarantorUID = -1 Then
            'this is a new row getting entered, ensure no duplicates
            If txtQCode.AutoCompleteCustomSource.Contains(txtQCode.Text) = True Then
                ' DefaultButton3 makes Cancel the default, so Enter keeps the new entry; only Yes
                ' jumps to the existing record.
                If MsgBox("An Insurance already Exists with this quick code. Would you like to go to this insurance now?", MsgBoxStyle.YesNoCancel + MsgBoxStyle.DefaultButton3, "Go to Existing Insurance?") = MsgBoxResult.Yes Then
                    row = tblGuarantor.Rows.Find(txtQCode.Text.Trim)
                    If IsNothing(row) = False Then
                        iCurrentRow = tblGuarantor.Rows.IndexOf(row)
                        FillFields()
                    End If
                End If
            End If
        ElseIf txtQCode.Text <> tblGuarantor.Rows(iCurrentRow).Item("QCODE").ToString() And txtQCode.AutoCompleteCustomSource.Contains(txtQCode.Text) = True Then
            ' On a saved record, typing another existing code jumps to that record with no prompt,
            ' and FillFields replaces whatever was in the editors. AutoCompleteCustomSource serves
            ' as the set of codes that already exist.
            row = tblGuarantor.Rows.Find(txtQCode.Text.Trim)
            If IsNothing(row) = False Then
                iCurrentRow = tblGuarantor.Rows.IndexOf(row)
                FillFields()
            End If
        End If
    End Sub

    Private Sub txtEmployerZip_LostFocus(sender As Object, e As EventArgs) Handles txtEmployerZip.LostFocus
        Dim sCityState As String = ""
        Dim sValues() As String

        'if the city and state are empty, fill them in from the zip code, otherwise, let it go.
        If txtEmployerCity.Text.Length = 0 And txtEmployerState.Text.Length < 2 Then
            ' Same zip-to-city/state fill as txtZip_LostFocus, applied to the employer address
            ' fields.
            If txtEmployerZip.Text.Length > 4 Then
                sCityState = GetCityStateFromZip(txtEmployerZip.Text.Substring(0, 5))
                If sCityState = "" Then
                    blnUpdateZip = True
                Else
                    sValues = Split(sCityState, Chr(30))
                    txtEmployerState.Text = sValues(1)
                    txtEmployerCity.Text = sValues(0)
                    txtEmployerCity.Focus()
                    txtEmployerCity.SelectAll()
                End If
            End If
        End If

    End Sub

    Private Sub txtMiddleName_TextChanged(sender As Object, e As EventArgs) Handles txtMiddleName.TextChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub txtSuffix_TextChanged(sender As Object, e As EventArgs) Handles txtSuffix.TextChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub txtSalutation_TextChanged(sender As Object, e As EventArgs) Handles txtSalutation.TextChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub txtNickname_TextChanged(sender As Object, e As EventArgs) Handles txtNickname.TextChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub dtpDOB_EditValueChanged(sender As Object, e As EventArgs) Handles dtpDOB.EditValueChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub cboGender_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboGender.SelectedIndexChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub txtSSN_TextChanged(sender As Object, e As EventArgs) Handles txtSSN.TextChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub txtHomePhone_TextChanged(sender As Object, e As EventArgs) Handles txtHomePhone.TextChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub txtMobilePhone_TextChanged(sender As Object, e As EventArgs) Handles txtMobilePhone.TextChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub txtWorkPhone_TextChanged(sender As Object, e As EventArgs) Handles txtWorkPhone.TextChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub txtWorkExt_TextChanged(sender As Object, e As EventArgs) Handles txtWorkExt.TextChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub cboEthnicity_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboEthnicity.SelectedIndexChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub tknRace_SelectedItemsChanged(sender As Object, e As ListChangedEventArgs) Handles tknRace.SelectedItemsChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub sluCaseEmployer_EditValueChanged(sender As Object, e As EventArgs) Handles sluCaseEmployer.EditValueChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub txtEmployerName_TextChanged(sender As Object, e As EventArgs) Handles txtEmployerName.TextChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub txtEmployerAddress1_TextChanged(sender As Object, e As EventArgs) Handles txtEmployerAddress1.TextChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub txtEmployerAddress2_TextChanged(sender As Object, e As EventArgs) Handles txtEmployerAddress2.TextChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub txtEmployerZip_TextChanged(sender As Object, e As EventArgs) Handles txtEmployerZip.TextChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub txtEmployerCity_TextChanged(sender As Object, e As EventArgs) Handles txtEmployerCity.TextChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub txtEmployerState_TextChanged(sender As Object, e As EventArgs) Handles txtEmployerState.TextChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub frmGuarantor_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' Escape closes the form, and F2 saves only while there are unsaved changes.
        Select Case e.KeyCode
            Case Keys.Escape
                Me.Close()
            Case Keys.F2
                If cmdSave.Enabled = True Then cmdSave_Click(sender, e)
            Case Keys.Insert
                If cmdAdd.Enabled = True Then
                End If
        End Select
    End Sub


    ''' <summary>
    ''' Builds a code from the first five letters of the last name (or all of it if shorter), the
    ''' first initial, and a five-digit counter.
    ''' </summary>
    Private Function CreateQuickCode(sLast As String, sFirst As String)
        'This function is ONLY used when someone leaves a code blank, so it auto-fills the code before save, before this, it is "new"

        Dim sQCodeBase As String
        Dim sCurrentQCode As String
        Dim lstCodes As New List(Of String)
        If sLast.Length > 5 Then
            sQCodeBase = sLast.Substring(0, 5)
        Else
            sQCodeBase = sLast
        End If

        ' sFirst must hold at least one character, or Substring throws.
        sQCodeBase = sQCodeBase & sFirst.Substring(0, 1)

        ' Taken codes are read from GUARANTOR. The trailing % pulls every code that
        ' starts with the base.
        Using cmdQcode As New SqlCommand("SELECT QCODE FROM GUARANTOR WHERE QCODE LIKE @QCODE ORDER BY QCODE", cnLocal)
            ' Fetching every code that begins with the base up front lets the loop below check
            ' candidates in memory instead of running one query each.
            cmdQcode.Parameters.AddWithValue("@QCODE", sQCodeBase & "%")
            Try
                Using dReader As SqlDataReader = cmdQcode.ExecuteReader
                    While dReader.Read
                        lstCodes.Add(dReader(0).ToString)
                    End While
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Using

        ' Takes the lowest unused counter. Example: last name Anderson and first name Mary give
        ' the base AnderM; with AnderM00000 and AnderM00001 taken it returns AnderM00002. Once all
        ' 100000 counters are used it returns an empty string.
        For i As Integer = 0 To 99999
            ' PadLeft keeps the counter at five digits, so 7 becomes 00007 and the codes sort in
            ' counter order.
            sCurrentQCode = i.ToString.PadLeft(5, "0")
            If Not lstCodes.Contains(sQCodeBase & sCurrentQCode) Then Return sQCodeBase & sCurrentQCode
        Next
        'no free code found? return empty
        Return ""

    End Function

End Class
