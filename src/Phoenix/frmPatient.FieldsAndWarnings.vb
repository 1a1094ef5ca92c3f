' Copies values between a DataRow and the form's controls, and builds the save command from those
' controls. Each control whose name contains an underscore is matched to a field through
' GetFieldNameFromControlName, and the field's value is converted according to the control's type.
' Saving works through shared form state: the clause strings sFields and sValues and the
' parameters of cmdSQLSave. Whether the clauses take UPDATE or INSERT form depends on iPtUID. The
' warnings grid fills rows from lookups or from PKWARNINGS and marks edited rows in
' colWarningChanged, while blnLoading keeps its own cell writes from re-triggering the change
' handler. Other handlers validate email text, filter typed dates, rebuild the caption and enable
' cmdSave from blnCanSave.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Drawing
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports System.IO
Imports System.ComponentModel
Imports System.Text.RegularExpressions

Partial Public Class frmPatient
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Walks the control tree depth-first and writes each mapped field into its control, but only
    ''' when the field exists as a column of rowData's table. DateEdit and ComboBoxEdit descend from
    ''' TextEdit, so their branches must stay above the generic text branch or they would get raw
    ''' ToString text.
    ''' </summary>
    Private Sub FillFieldsRecursively(ByRef ctrlParent As System.Windows.Forms.Control, sTableName As String, rowData As DataRow)
        Dim sFieldName As String = ""
        For Each ctrlChild As System.Windows.Forms.Control In ctrlParent.Controls
            If ctrlChild.Name.Contains("_") Then
                sFieldName = GetFieldNameFromControlName(ctrlChild.Name, sTableName)
                If sFieldName <> "" Then
                    If rowData.Table.Columns.Contains(sFieldName) Then
                        If TypeOf ctrlChild Is DevExpress.XtraEditors.TokenEdit Then
                            Dim txtDate As DevExpress.XtraEditors.TokenEdit = ctrlChild
                            ' A TokenEdit is left unchanged for null or non-date values, and a
                            ' date is assigned as its string form.
                            If Not IsDBNull(rowData(sFieldName)) Then
                                If IsDate(rowData(sFieldName)) Then
                                txtDate.EditValue = rowData(sFieldName).ToString
                                End If
                            End If
                        ElseIf TypeOf ctrlChild Is DevExpress.XtraEditors.DateEdit Then
                            Dim txtDate As DevExpress.XtraEditors.DateEdit = ctrlChild
                            If Not IsDBNull(rowData(sFieldName)) Then
                                If IsDate(rowData(sFieldName)) Then
                                    ' Shows the value in short date form, so any time part stored
                                    ' in the field is dropped from the editor.
                                    txtDate.Text = FormatDateTime(rowData(sFieldName), DateFormat.ShortDate)
                                End If
                            End If
                        ElseIf TypeOf ctrlChild Is System.Windows.Forms.DateTimePicker Then
                            Dim dtpValue As System.Windows.Forms.DateTimePicker = ctrlChild
                            If Not IsDBNull(rowData(sFieldName)) Then
                                If IsDate(rowData(sFieldName)) Then
                                    ' The round trip through a short date string truncates to
                                    ' midnight; a stored 14:30 on a day becomes 00:00 of that day.
                                    dtpValue.Value = CDate(FormatDateTime(rowData(sFieldName).ToString, DateFormat.ShortDate))
                                End If
                            End If
                        ElseIf TypeOf ctrlChild Is System.Windows.Forms.CheckBox Then
                            Dim chk As System.Windows.Forms.CheckBox = ctrlChild
                            ' Only the exact text "1" checks the box; any other text, including
                            ' the empty string that DBNull gives, unchecks it.
                            If rowData(sFieldName).ToString = "1" Then
                                chk.Checked = True
                            Else
                                chk.Checked = False
                            End If
                        ElseIf TypeOf ctrlChild Is DevExpress.XtraEditors.CheckEdit Then
                            Dim chk As DevExpress.XtraEditors.CheckEdit = ctrlChild
                            If rowData(sFieldName).ToString = "1" Then
                                chk.Checked = True
                            Else
                                chk.Checked = False
                            End If
                        ElseIf TypeOf ctrlChild Is DevExpress.XtraEditors.ComboBoxEdit Then
                            Dim cbo As DevExpress.XtraEditors.ComboBoxEdit = ctrlChild
                            If Not IsDBNull(rowData(sFieldName)) Then
                                ' The stored integer is used as an item index, so a value of 2
                                ' with three items selects the third item, while 3 or more leaves
                                ' the selection as it was.
                                If cbo.Properties.Items.Count > CInt(rowData(sFieldName)) Then
                                    cbo.SelectedIndex = CInt(rowData(sFieldName))
                                End If
                            End If
                        ElseIf TypeOf ctrlChild Is DevExpress.XtraEditors.PictureEdit Then
                            ' The field holds image bytes. The MemoryStream is not disposed
                            ' because an image loaded with Image.FromStream needs its stream for
                            ' as long as the image is used.
                            If Not IsDBNull(rowData(sFieldName)) Then
                                Dim pic As DevExpress.XtraEditors.PictureEdit = ctrlChild
                                Dim bytes As Byte()
                                bytes = rowData(sFieldName)
                                Dim ms As New MemoryStream(bytes)
                                pic.Image = Image.FromStream(ms)
                            End If
                        ElseIf TypeOf ctrlChild Is System.Windows.Forms.TextBox _
                        Or TypeOf ctrlChild Is DevExpress.XtraEditors.TextEdit _
                        Or TypeOf ctrlChild Is DevExpress.XtraEditors.ButtonEdit Then
                            ' Plain and DevExpress text controls take the field's text; a DBNull
                            ' field becomes an empty string.
                            ctrlChild.Text = rowData(sFieldName).ToString
                        Else

                        End If
                    End If
                End If
            End If
            ' Recursion runs whether or not the control itself matched, so fields inside panels
            ' and groups are reached.
            If ctrlChild.HasChildren Then
                FillFieldsRecursively(ctrlChild, sTableName, rowData)
            End If
        Next
    End Sub
    Private Sub SaveFieldsRecursively(ByRef ctrlParent As System.Windows.Forms.Control, sTableName As String, lstFields As List(Of String))
        Dim sFieldName As String = ""
        For Each ctrlChild As System.Windows.Forms.Control In ctrlParent.Controls
            If ctrlChild.Name.Contains("_") Then
                sFieldName = GetFieldNameFromControlName(ctrlChild.Name, sTableName)
                ' Two controls that map to the same field would each append a clause and a
                ' parameter with the same name.
                If lstFields.Contains(sFieldName) Then
                    If iPtUID > -1 Then
                        sFields = sFields & ", [" & sFieldName & "] =@" & sFieldName
                    Else
                        sFields = sFields & ", [" & sFieldName & "]"
                        sValues = sValues & ", @" & sFieldName
                    End If
                    ' As in loading, the DateEdit and ComboBoxEdit checks come before the TextEdit
                    ' check so those controls are not saved as plain text.
                    If TypeOf ctrlChild Is DevExpress.XtraEditors.TokenEdit Then
                        Dim txtDate As DevExpress.XtraEditors.TokenEdit = ctrlChild
                        cmdSQLSave.Parameters.AddWithValue("@" & sFieldName, txtDate.EditValue)
                    ElseIf TypeOf ctrlChild Is System.Windows.Forms.CheckBox Then
                        Dim chk As System.Windows.Forms.CheckBox = ctrlChild
                        If chk.Checked = True Then
                            ' Checked state is stored as 1 or 0, matching the "1" test used when
                            ' loading.
                            cmdSQLSave.Parameters.AddWithValue("@" & sFieldName, 1)
                        Else
                            cmdSQLSave.Parameters.AddWithValue("@" & sFieldName, 0)
                        End If
                    ElseIf TypeOf ctrlChild Is DevExpress.XtraEditors.CheckEdit Then
                        Dim chk As DevExpress.XtraEditors.CheckEdit = ctrlChild
                        If chk.Checked = True Then
                            cmdSQLSave.Parameters.AddWithValue("@" & sFieldName, 1)
                        Else
                            cmdSQLSave.Parameters.AddWithValue("@" & sFieldName, 0)
                        End If
                    ElseIf TypeOf ctrlChild Is System.Windows.Forms.DateTimePicker Then
                        Dim dtpValue As System.Windows.Forms.DateTimePicker = ctrlChild
                        If IsDate(dtpValue.Value) Then
                            cmdSQLSave.Parameters.AddWithValue("@" & sFieldName, dtpValue.Value)
                        Else
                            cmdSQLSave.Parameters.AddWithValue("@" & sFieldName, System.DBNull.Value)
                        End If
                    ElseIf TypeOf ctrlChild Is DevExpress.XtraEditors.ComboBoxEdit Then
                        Dim cboValue As DevExpress.XtraEditors.ComboBoxEdit = ctrlChild
                        ' Stores the selected index, the same number the load branch uses as an
                        ' index; nothing selected gives -1.
                        cmdSQLSave.Parameters.AddWithValue("@" & sFieldName, cboValue.SelectedIndex)
                    ElseIf TypeOf ctrlChild Is DevExpress.XtraEditors.DateEdit Then
                        Dim dtpValue As DevExpress.XtraEditors.DateEdit = ctrlChild
                        ' The DateEdit text is sent as a string when it parses as a date; empty or
                        ' malformed text is saved as DBNull.
                        If IsDate(dtpValue.Text) Then
                            cmdSQLSave.Parameters.AddWithValue("@" & sFieldName, dtpValue.Text)
                        Else
                            cmdSQLSave.Parameters.AddWithValue("@" & sFieldName, System.DBNull.Value)
                        End If
                    ElseIf TypeOf ctrlChild Is DevExpress.XtraEditors.PictureEdit Then
                        Dim picValue As DevExpress.XtraEditors.PictureEdit = ctrlChild
                        ' The picture's EditValue goes to the parameter unchanged.
                        cmdSQLSave.Parameters.AddWithValue("@" & sFieldName, picValue.EditValue)

                    ElseIf TypeOf ctrlChild Is System.Windows.Forms.TextBox Or TypeOf ctrlChild Is DevExpress.XtraEditors.TextEdit Then
                        ' Text is saved as typed; an empty box sends an empty string, not DBNull.
                        cmdSQLSave.Parameters.AddWithValue("@" & sFieldName, ctrlChild.Text)
                    Else

                    End If
                End If
            End If
            If ctrlChild.HasChildren Then
                SaveFieldsRecursively(ctrlChild, sTableName, lstFields)
            End If
        Next
    End Sub

    Private Sub flxSupportingDocs_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles flxSupportingDocs.CellContentClick
    End Sub

    ''' <summary>
    ''' Handles the grid's two lookup button columns: picking a warning code fills a whole row, and
    ''' the expiry button opens the calendar.
    ''' </summary>
    Private Sub flxWarnings_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles flxWarnings.CellContentClick
        Select Case e.ColumnIndex
            Case Is = colWarningLookup.Index
                ' The query turns the numeric flag columns into the labels NOTES/IMAGES/ALWAYS and
                ' Yes/No that the branches below test.
                Dim sWarningsLookup As String = "SELECT [UID],[QCODE],[MESSAGE], Case [WARNING_TYPE] WHEN 2 then 'IMAGES' WHEN 1 THEN 'NOTES' ELSE 'ALWAYS' END AS WARN_ON,"
                sWarningsLookup = sWarningsLookup & "CASE [DISPLAY_ON_PATIENT] WHEN 1 THEN 'Yes' ELSE 'No' END AS PATIENT,"
                sWarningsLookup = sWarningsLookup & "CASE [DISPLAY_ON_NOTE] WHEN 1 THEN 'Yes' Else 'No' END AS NOTE, "
                sWarningsLookup = sWarningsLookup & "CASE [DISPLAY_ON_BILL] WHEN 1 THEN 'Yes' Else 'No' END AS BILL,"
                sWarningsLookup = sWarningsLookup & "CASE [DISPLAY_ON_APPT] WHEN 1 THEN 'Yes' Else 'No' END AS APPT FROM PKWARNINGS"
                ' The doubled quotes make the column list
                ' UID"QCODE"WARN_ON"PATIENT"NOTE"BILL"APPT. The split below reads gloLookupResult
                ' as seven fields in this order.
                frmLookup2.InitializeValues(sWarningsLookup, Me, "UID""QCODE""WARN_ON""PATIENT""NOTE""BILL""APPT", "Please Select a Warning Code", "")
                If frmLookup2.ShowDialog = Windows.Forms.DialogResult.OK Then
                    If gloLookupResult <> "" Then
                        Dim dgvRow As DataGridViewRow
                        ' The grid's new-row placeholder is not edited in place. A row is built
                        ' from the grid's cell template, filled, and inserted at the placeholder's
                        ' index at the end.
                        If flxWarnings.Rows(e.RowIndex).IsNewRow Then
                            dgvRow = New DataGridViewRow
                            dgvRow.CreateCells(flxWarnings)
                        Else
                            dgvRow = flxWarnings.Rows(e.RowIndex)
                        End If
                        'Must set this as a string even though its a number because we dont want the grid to reformat the UID as a date if it looks like one.
                        Dim aWarnInfo() As String = gloLookupResult.Split(CChar(""""))

                         ' Worked case: a result of 12"ABC"NOTES"Yes"No"No"Yes sets UID 12, code
                         ' ABC, type "If Notes Exist", patient True, note False, bill False and
                         ' appointment True.
                         dgvRow.Cells(colWarningCodeUID.Index).Value = aWarnInfo(0)

                        dgvRow.Cells(colWarningCode.Index).Value = aWarnInfo(1)

                        Select Case aWarnInfo(2)
                            Case "NOTES"
                                dgvRow.Cells(colWarningType.Index).Value = "If Notes Exist"
                            Case "IMAGES"
                                dgvRow.Cells(colWarningType.Index).Value = "If Documents Exist"
                            Case Else
                                dgvRow.Cells(colWarningType.Index).Value = "Always"
                        End Select

                        If aWarnInfo(3) = "Yes" Then
                            dgvRow.Cells(colWarningOnPatient.Index).Value = True
                        Else
                            dgvRow.Cells(colWarningOnPatient.Index).Value = False
                        End If

                        If aWarnInfo(4) = "Yes" Then
                            dgvRow.Cells(colWarningOnNote.Index).Value = True
                        Else
                            dgvRow.Cells(colWarningOnNote.Index).Value = False
                        End If

                        If aWarnInfo(5) = "Yes" Then
                            dgvRow.Cells(colWarningOnBill.Index).Value = True
                        Else
                            dgvRow.Cells(colWarningOnBill.Index).Value = False
                        End If

                        If aWarnInfo(6) = "Yes" Then
                            dgvRow.Cells(colWarningOnAppt.Index).Value = True
                        Else
                            dgvRow.Cells(colWarningOnAppt.Index).Value = False
                        End If
                        ' Flags the row for saving directly, because changes made to a row that is
                        ' not yet in the grid raise no CellValueChanged.
                        dgvRow.Cells(colWarningChanged.Index).Value = "Y"
                        If flxWarnings.Rows(e.RowIndex).IsNewRow Then
                            flxWarnings.Rows.Insert(e.RowIndex, dgvRow)
                        End If
                    Else
                    End If
                Else
                End If
            ' Seeds gloDate with the cell's current date, or Nothing when the cell holds no date,
            ' and the calendar returns the chosen date through the same variable.
            Case Is = Me.colWarningExpiresLookup.Index
                If IsDate(flxWarnings.Rows(e.RowIndex).Cells(colWarningExpires.Index).Value) Then
                    gloDate = CDate(flxWarnings.Rows(e.RowIndex).Cells(colWarningExpires.Index).Value)
                Else
                    gloDate = Nothing
                End If
                If frmCalendar.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    ' The chosen date is written as MM/dd/yyyy text, regardless of the culture
                    ' used elsewhere.
                    flxWarnings.Rows(e.RowIndex).Cells(colWarningExpires.Index).Value = Format(gloDate, "MM/dd/yyyy")
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Marks edited rows as changed and, when a new warning code is typed, fills that row's UID and
    ''' expiry from PKWARNINGS.
    ''' </summary>
    Private Sub flxWarnings_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles flxWarnings.CellValueChanged
        ' The change flag's own cell is skipped: writing it raises this event again, without end on Mono.
        If blnLoading = False And e.RowIndex > -1 And e.ColumnIndex <> colWarningChanged.Index Then
            flxWarnings.Rows(e.RowIndex).Cells(colWarningChanged.Index).Value = "Y"
            ' The lookup runs only when the typed code is non-empty and differs from the code held
            ' in colWarningCodeLoaded, so re-entering the loaded code does not reset the row's
            ' expiry.
            If e.ColumnIndex = colWarningCode.Index And flxWarnings.Rows(e.RowIndex).Cells(colWarningCode.Index).EditedFormattedValue <> "" And flxWarnings.Rows(e.RowIndex).Cells(colWarningCode.Index).EditedFormattedValue <> flxWarnings.Rows(e.RowIndex).Cells(colWarningCodeLoaded.Index).Value Then
                Using cmdWarn As SqlClient.SqlCommand = New SqlClient.SqlCommand("SELECT UID, EXPIRE, EXPIRE_DURATION FROM PKWARNINGS WHERE QCODE=@QCODE", cnLocal)
                    cmdWarn.Parameters.AddWithValue("@QCODE", flxWarnings.Rows(e.RowIndex).Cells(colWarningCode.Index).EditedFormattedValue)
                    Try
                        Using drWarn As SqlClient.SqlDataReader = cmdWarn.ExecuteReader
                            While drWarn.Read
                                ' Setting blnLoading around these cell writes makes the
                                ' CellValueChanged events they raise return at once. The Catch
                                ' clears the flag so a failed read cannot leave the grid deaf to
                                ' edits.
                                blnLoading = True
                                flxWarnings.Rows(e.RowIndex).Cells(colWarningCodeUID.Index).Value = drWarn.Item(0)
                                If IsNumeric(drWarn.Item("EXPIRE")) Then
                                    If drWarn.Item("EXPIRE") > 0 Then
                                        Dim dtDate As DateTime = Today
                                        ' EXPIRE_DURATION selects the unit: 3 years, 2 months, 1
                                        ' weeks, and anything else days. For example, EXPIRE 2
                                        ' with duration 1 gives today plus 14 days.
                                        Select Case drWarn.Item("EXPIRE_DURATION")
                                            Case 3
                                                dtDate = dtDate.AddYears(drWarn.Item("EXPIRE"))
                                            Case 2
                                                dtDate = dtDate.AddMonths(drWarn.Item("EXPIRE"))
                                            Case 1
                                                dtDate = dtDate.AddDays(drWarn.Item("EXPIRE") * 7)
                                            Case Else
                                                dtDate = dtDate.AddDays(drWarn.Item("EXPIRE"))
                                        End Select
                                        ' With several matching rows the last one read wins; with
                                        ' none the UID and expiry stay as they were.
                                        flxWarnings.Rows(e.RowIndex).Cells(colWarningExpires.Index).Value = dtDate.ToShortDateString
                                    End If
                                End If
                                flxWarnings.Rows(e.RowIndex).Cells(colWarningCase.Index).Value = 0
                                blnLoading = False
                            End While
                        End Using
                    Catch ex As Exception
                        blnLoading = False
                        MsgBox(ex.Message)
                    End Try
                End Using
            ElseIf e.ColumnIndex = colWarningCode.Index And flxWarnings.Rows(e.RowIndex).Cells(colWarningCode.Index).EditedFormattedValue = "" And IsNumeric(flxWarnings.Rows(e.RowIndex).Cells(colWarningUID.Index).Value) Then
                    'This is a delete
            Else
                ' A bad expiry only produces a message; the typed value stays in the cell.
                If e.ColumnIndex = colWarningExpires.Index Then
                    If Not IsDate(flxWarnings.Rows(e.RowIndex).Cells(colWarningExpires.Index).Value) Then
                        MsgBox("The expiration date value for the warning code " & flxWarnings.Rows(e.RowIndex).Cells(colWarningCode.Index).Value.ToString & " is not a valid date", MsgBoxStyle.OkOnly, "Invalid Warning Expiration Date")
                    End If
                End If
            End If
            ' Any accepted edit re-enables Save only as far as blnCanSave allows.
            cmdSave.Enabled = blnCanSave
        End If

    End Sub

    ''' <summary>
    ''' Configures the grid's TextBox editor for the column being edited. txtDate is reset first so
    ''' the digit filter in txtDate_KeyPress applies only while editing the expiry column.
    ''' </summary>
    Private Sub flxWarnings_EditingControlShowing(sender As Object, e As DataGridViewEditingControlShowingEventArgs) Handles flxWarnings.EditingControlShowing
        txtDate = Nothing
        If flxWarnings.CurrentCell.ColumnIndex = colWarningCode.Index Then
            Dim tb As TextBox = TryCast(e.Control, TextBox)
            If tb IsNot Nothing Then
                With tb
                    .AutoCompleteMode = AutoCompleteMode.Suggest
                    .AutoCompleteSource = AutoCompleteSource.CustomSource
                    .AutoCompleteCustomSource = acsWarningCodes
                    .CharacterCasing = CharacterCasing.Upper
                    ' Codes are forced to upper case, capped at 20 characters, and suggested from
                    ' acsWarningCodes as the user types.
                    .MaxLength = 20
                End With
            End If
        ElseIf flxWarnings.CurrentCell.ColumnIndex = colWarningExpires.Index Then
            txtDate = TryCast(e.Control, TextBox)
            If txtDate IsNot Nothing Then
                With txtDate
                    ' Ten characters is the length of an MM/dd/yyyy date.
                    .MaxLength = 10
                End With
            End If
        End If
    End Sub
    ''' <summary>
    ''' Accepts only digits, the slash and Backspace; every other key is marked handled and dropped,
    ''' so typing "a" does nothing.
    ''' </summary>
    Private Sub txtDate_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDate.KeyPress
        If Not (e.KeyChar = ChrW(Keys.Back)) Then
            ' Comparison binds tighter than Not, so this reads as "handled when the character is
            ' not found in the allowed set".
            e.Handled = Not "0123456789/".IndexOf(e.KeyChar) <> -1
        End If
    End Sub
    ''' <summary>
    ''' Removes the picture without other checks and lets the user save that change.
    ''' </summary>
    Private Sub cmdClearPicture_Click(sender As Object, e As EventArgs) Handles cmdClearPicture.Click
        Me.picPatientImage.Image = Nothing
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub cboCasePrimaryPlan_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboCasePrimaryPlan.SelectedIndexChanged
        EnableCaseSaveButton()
    End Sub
    ''' <summary>
    ''' Opens the picklist editor for CATEGORY1 as a child of frmMain2 so a new value can be added;
    ''' the typed text in e is not passed along.
    ''' </summary>
    Private Sub lupPatCat1_QuickAdd(sender As Object, e As DevExpress.XtraEditors.Controls.AddNewValueEventArgs) Handles lupPatCat1.QuickAdd
        Dim frmPicklist1 As frmPicklists = New frmPicklists("'CATEGORY1'", Me, -1)
        frmPicklist1.MdiParent = frmMain2
        frmPicklist1.Show()

    End Sub
    ''' <summary>
    ''' Same as the CATEGORY1 handler, for the CATEGORY2 picklist.
    ''' </summary>
    Private Sub lupPatCat2_QuickAdd(sender As Object, e As DevExpress.XtraEditors.Controls.AddNewValueEventArgs) Handles lupPatCat2.QuickAdd
        Dim frmPicklist2 As frmPicklists = New frmPicklists("'CATEGORY2'", Me, -1)
        frmPicklist2.MdiParent = frmMain2
        frmPicklist2.Show()

    End Sub

    Private Sub lupPatCat1_EditValueChanged(sender As Object, e As EventArgs) Handles lupPatCat1.EditValueChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    ''' <summary>
    ''' The caption is rebuilt from all three name boxes on each change, for example "Patients -
    ''' LAST, FIRST M".
    ''' </summary>
    Private Sub txtLastName_EditValueChanged(sender As Object, e As EventArgs) Handles txtLastName.EditValueChanged
        Me.Text = "Patients - " & Me.txtLastName.Text & ", " & Me.txtFirstName.Text & " " & Me.txtMiddleInitial.Text
        cmdSave.Enabled = blnCanSave
    End Sub
    Private Sub txtFirstName_EditValueChanged(sender As Object, e As EventArgs) Handles txtFirstName.EditValueChanged
        Me.Text = "Patients - " & Me.txtLastName.Text & ", " & Me.txtFirstName.Text & " " & Me.txtMiddleInitial.Text
        cmdSave.Enabled = blnCanSave
    End Sub
    Private Sub txtMiddleInitial_EditValueChanged(sender As Object, e As EventArgs) Handles txtMiddleInitial.EditValueChanged
        Me.Text = "Patients - " & Me.txtLastName.Text & ", " & Me.txtFirstName.Text & " " & Me.txtMiddleInitial.Text
        cmdSave.Enabled = blnCanSave
    End Sub

    ''' <summary>
    ''' F3 opens a lookup of the items in the BILLCAT1 picklist, and the chosen QCODE replaces the
    ''' box's text.
    ''' </summary>
    Private Sub txtCaseBillingCategoryCode_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCaseBillingCategoryCode.KeyDown
        If e.KeyValue = Keys.F3 Then
            frmLookup2.InitializeValues("SELECT [QCODE],[DESCRIPTION] FROM [PICKLIST_ITEMS] WHERE PICKLIST_UID IN (SELECT UID FROM PICKLIST_HEADERS WHERE QCODE= 'BILLCAT1') ORDER BY PICKLIST_ITEMS.QCODE", Me, "QCODE", "Please Select a Default Billing Category Code", "")
            If frmLookup2.ShowDialog = Windows.Forms.DialogResult.OK Then
                txtCaseBillingCategoryCode.Text = gloLookupResult
            Else

            End If
        End If
    End Sub

    ''' <summary>
    ''' Empty email is allowed. Otherwise a malformed address cancels validation, which keeps focus
    ''' in the box and selects its text for retyping.
    ''' </summary>
    Private Sub txtEmail_Validating(sender As Object, e As CancelEventArgs) Handles txtEmail.Validating
        If txtEmail.EditValue <> "" Then
            If Not IsValidEmailFormat(txtEmail.EditValue) Then
                MsgBox("Invalid Email Format")
                e.Cancel = True
                txtEmail.Select(0, txtEmail.Text.Length)
            End If
        End If


    End Sub

    Public Function IsValidEmailFormat(s As String) As Boolean

        Return Regex.IsMatch(s, "^([0-9a-zA-Z]([-\.\w]*[0-9a-zA-Z])*@([0-9a-zA-Z][-\w]*[0-9a-zA-Z]\.)+[a-zA-Z]{2,9})$")

    End Function

    ''' <summary>
    ''' Same rule as the personal email box, applied to the work email.
    ''' </summary>
    Private Sub txtWorkEmail_Validating(sender As Object, e As CancelEventArgs) Handles txtWorkEmail.Validating
        If txtWorkEmail.EditValue <> "" Then
            If Not IsValidEmailFormat(txtWorkEmail.EditValue) Then
                MsgBox("Invalid Email Format")
                e.Cancel = True
                txtWorkEmail.Select(0, txtWorkEmail.Text.Length)
            End If
        End If
    End Sub

    Private Sub txtQCode_Click(sender As Object, e As EventArgs) Handles txtQCode.Click

    End Sub

    ''' <summary>
    ''' Only a numeric key of 0 or more loads the case fields and retitles the case group; -1 or
    ''' non-numeric values are ignored.
    ''' </summary>
    Private Sub lupCaseQCode_EditValueChanged(sender As Object, e As EventArgs) Handles lupCaseQCode.EditValueChanged
        If IsNumeric(lupCaseQCode.EditValue) Then
            If lupCaseQCode.EditValue > -1 Then
                Me.FillCaseFields()
                lcgCase.Text = "Case - " & lupCaseQCode.Text
            End If
        End If
    End Sub

    ''' <summary>
    ''' Case code edits go through EnableCaseSaveButton rather than the patient Save button.
    ''' </summary>
    Private Sub txtCaseQCode_EditValueChanged(sender As Object, e As EventArgs) Handles txtCaseQCode.EditValueChanged
        EnableCaseSaveButton()
    End Sub

    Private Sub frmPatient_Enter(sender As Object, e As EventArgs) Handles Me.Enter

    End Sub
End Class
