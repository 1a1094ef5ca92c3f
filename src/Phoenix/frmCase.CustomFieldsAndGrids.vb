' Loads, edits and saves the case form's extra data: insurance plan names, patient custom fields,
' a per-user saved layout, and the medications, medical history and claim-date grids. All SQL runs
' on the shared connection cnLocal, and the grids are keyed by the form's iPTID (patient) and iUID
' (case). Lookup cells talk to frmLookup and frmCalendar only through the globals gloLookupFile,
' gloLookupResult and gloDate, set before each dialog and read after it. Database errors are shown
' in a MsgBox and swallowed, so callers carry on with whatever was loaded. Several handlers reset
' cmdSave.Enabled from blnCanSave after the user changes something.
Imports System.IO
Imports System.Data.SqlClient
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraLayout
Imports DevExpress.XtraLayout.Utils
Imports System.Linq
Imports DevExpress.XtraRichEdit.Mappings
Imports System.DateTime

Partial Public Class frmCase
    Inherits System.Windows.Forms.Form

    Private Sub SavePlanNames()
        Dim sSQL As String = ""
        Dim lstParams As New List(Of SqlParameter)


        ' AndAlso makes the numeric comparison run only on a numeric carrier value, so negative
        ' values and non-numeric values are skipped. A blank plan name also skips the tier.
        If IsNumeric(lupCasePrimaryInsurance.EditValue) AndAlso (lupCasePrimaryInsurance.EditValue > -1 _
        And cboCasePrimaryPlan.EditValue <> "") Then
            ' The statements are appended with no separator, which T-SQL accepts. New plans get an
            ' empty PARTICIPATING value.
            sSQL &= "IF NOT EXISTS (SELECT 1 FROM INSURANCE_PLANS WHERE INSURANCE_UID = @PriIns And Name = @PriPlan) " &
                "INSERT INTO [INSURANCE_PLANS] ([INSURANCE_UID],[NAME],[PARTICIPATING]) " &
                "VALUES (@PriIns,@PriPlan,'')"
            lstParams.Add(New SqlParameter("@PriIns", lupCasePrimaryInsurance.EditValue))
            lstParams.Add(New SqlParameter("@PriPlan", cboCasePrimaryPlan.EditValue))
        End If
        If IsNumeric(lupCaseSecondaryIns.EditValue) AndAlso (lupCaseSecondaryIns.EditValue > -1 _
        And cboCaseSecondaryPlan.EditValue <> "") Then
            sSQL &= "IF NOT EXISTS (SELECT 1 FROM INSURANCE_PLANS WHERE INSURANCE_UID = @SecIns And Name = @SecPlan) " &
               "INSERT INTO [INSURANCE_PLANS] ([INSURANCE_UID],[NAME],[PARTICIPATING]) " &
               "VALUES (@SecIns,@SecPlan,'')"
            lstParams.Add(New SqlParameter("@SecIns", lupCaseSecondaryIns.EditValue))
            lstParams.Add(New SqlParameter("@SecPlan", cboCaseSecondaryPlan.EditValue))
        End If
        If IsNumeric(lupCaseTertiaryIns.EditValue) AndAlso (lupCaseTertiaryIns.EditValue > -1 _
        And cboCaseTertiaryPlan.EditValue <> "") Then
            sSQL &= "IF NOT EXISTS (SELECT 1 FROM INSURANCE_PLANS WHERE INSURANCE_UID = @TerIns And Name = @TerPlan) " &
               "INSERT INTO [INSURANCE_PLANS] ([INSURANCE_UID],[NAME],[PARTICIPATING]) " &
               "VALUES (@TerIns,@TerPlan,'')"
            lstParams.Add(New SqlParameter("@TerIns", lupCaseTertiaryIns.EditValue))
            lstParams.Add(New SqlParameter("@TerPlan", cboCaseTertiaryPlan.EditValue))
        End If

        ' No tier qualified, so there is nothing to send.
        If sSQL = "" Then Exit Sub
        Using cmdSaveDemos As New SqlClient.SqlCommand(sSQL, cnLocal)
            cmdSaveDemos.Parameters.AddRange(lstParams.ToArray())
            Try
                ' A failure is only reported, not rethrown, so the caller's save continues.
                cmdSaveDemos.ExecuteNonQuery()
            Catch ex As Exception
                MsgBox(ex.Message)
                Exit Sub
            End Try


        End Using

    End Sub
    ''' <summary>
    ''' Sets the expanded state of every group the walker returns and recurses into each one, so
    ''' groups nested inside groups follow as well. With no group passed, it starts at
    ''' lcgPatientDemos.
    ''' </summary>
    Public Sub ExpandAll(ByVal blnExpanded As Boolean, Optional ByVal group As LayoutControlGroup = Nothing)
        If group Is Nothing Then group = lcgPatientDemos
        Dim walker As New DevExpress.XtraLayout.Customization.LayoutControlWalker(group)
        Dim ar As ArrayList = walker.ArrangeElements(New DevExpress.XtraLayout.OptionsFocus())
        If ar.Count > 0 Then
            For i As Integer = 0 To ar.Count - 1
                Dim g As LayoutControlGroup = TryCast(ar(i), LayoutControlGroup)
                If g IsNot Nothing Then
                    g.Expanded = blnExpanded
                    ExpandAll(blnExpanded, g)
                End If
            Next
        End If
    End Sub
    ''' <summary>
    ''' Reads the CUSTOM_FIELDS rows for FORM 'PATIENT' into tblCustomFields and adds one layout
    ''' item per row to lcgPatientDemos. CONTROL_TYPE picks the editor: "txt" gives a TextEdit and
    ''' "cbo" a pick-only ComboBoxEdit. A row with any other type still adds an item, but that item
    ''' has no control. If the query fails, the table stays empty and no items are added.
    ''' </summary>
    Private Sub LoadCustomFields()
        'cycle thru each custom field and add to the demo group
        tblCustomFields = New DataTable
        Using cmdLoad As New SqlCommand("SELECT * FROM CUSTOM_FIELDS WHERE FORM='PATIENT'", cnLocal)
            Try
                Using drCasesLoad As SqlDataReader = cmdLoad.ExecuteReader
                    tblCustomFields.Load(drCasesLoad)

                End Using

            Catch ex As Exception
                MsgBox(ex.Message)
                Return
            End Try

        End Using

        If tblCustomFields.Rows.Count > 0 Then


            For Each r As DataRow In tblCustomFields.Rows
                'add new layout control
                Dim newItem As New LayoutControlItem()

                ' The item created by the group replaces the one constructed above, so the group
                ' owns the item that is configured here.
                newItem = lcgPatientDemos.AddItem

                newItem.Name = r.Item("LAYOUT_CONTROL_NAME").ToString
                newItem.Text = r.Item("CAPTION").ToString

                ' Lowercased so that "TXT" and "txt" choose the same editor.
                Dim ctltype As String = r.Item("CONTROL_TYPE").ToString.ToLower
                Dim sNamedControl As String
                Select Case ctltype
                    Case "txt"

                        Dim newCustomText As New DevExpress.XtraEditors.TextEdit
                        AddHandler newCustomText.TextChanged, AddressOf CustomFieldChanged
                        newCustomText.Name = r.Item("CONTROL_NAME").ToString
                        ' A null or non-numeric MAXLENGTH leaves the editor's default length.
                        If IsNumeric(r.Item("MAXLENGTH")) Then
                            newCustomText.Properties.MaxLength = CInt(r.Item("MAXLENGTH"))
                        End If
                        newItem.Control = newCustomText

                    Case "cbo"
                        'ad handler for the changed event for all custom controls to disable / enable the save command accordingly
                        Dim newCustomCombo As New DevExpress.XtraEditors.ComboBoxEdit
                        newCustomCombo.Name = r.Item("CONTROL_NAME").ToString
                        ' With the text editor disabled, the user can only choose one of the
                        ' listed items.
                        newCustomCombo.Properties.TextEditStyle = TextEditStyles.DisableTextEditor
                        AddHandler newCustomCombo.SelectedIndexChanged, AddressOf CustomFieldChanged

                        'add items
                        If r.Item("ITEMS").ToString <> "" Then
                            ' ITEMS holds one option per line. Line feeds are removed and the text
                            ' is split on carriage returns, so "A" CR LF "B" gives {"A","B"}. Text
                            ' separated only by LF would become the single item "AB", and a
                            ' trailing CR adds an empty item.
                            sNamedControl = r.Item("ITEMS").ToString
                            sNamedControl = sNamedControl.Replace(vbLf, "")
                            Dim sItems() As String = sNamedControl.Split(vbCr)
                            newCustomCombo.Properties.Items.AddRange(sItems)
                        End If

                        newItem.Control = newCustomCombo

                End Select
            Next
        End If

    End Sub
    ''' <summary>
    ''' The shared change handler for every custom editor. It re-applies blnCanSave rather than
    ''' simply enabling Save.
    ''' </summary>
    Private Sub CustomFieldChanged()
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub FillCustomFields()

    End Sub
    ''' <summary>
    ''' The LIKE pattern matches the current user inside a pipe-delimited USERS_ASSIGNED list; for
    ''' example, "|u1|u2|" matches u2 but not u. When several layouts match, each row read
    ''' overwrites the last, so the final row returned supplies both iCurrentLayoutUID and the XML.
    ''' </summary>
    Private Sub LoadCustomLayout()
        Dim sXML As String

        sXML = ""
        Using cmdSavedLayouts As New SqlCommand("SELECT UID, XML FROM [FORM_LAYOUTS] WHERE [Layout_Form]='CASE' AND USERS_ASSIGNED LIKE '%|' + @USER + '|%'", cnLocal)
            cmdSavedLayouts.Parameters.AddWithValue("@USER", frmMain2.lblCurrentUser.Text)
            Try
                Using drLayouts As SqlDataReader = cmdSavedLayouts.ExecuteReader
                    While drLayouts.Read
                        iCurrentLayoutUID = CInt(drLayouts(0))
                        sXML = drLayouts(1).ToString
                    End While
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Using
        ' If nothing matched or the read failed, sXML is still empty and the current layout is
        ' kept.
        If sXML <> "" Then LoadThisXMLLayout(sXML)

    End Sub
    ''' <summary>
    ''' Writes the XML to Layout.xml under the common application data folder and restores the
    ''' layout from that file, creating the folder if needed. Any leftover file is deleted first.
    ''' Strings of one character or fewer are ignored.
    ''' </summary>
    Private Sub LoadThisXMLLayout(ByVal sXML As String)

        Dim folder As String = EndingSlash(Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData)) & "SELRABEX\Phoenix"
        Dim sXMLFile As String = folder & "\Layout.xml"

        If sXML.Length > 1 Then
            If Not Directory.Exists(folder) Then Directory.CreateDirectory(folder)
            If File.Exists(sXMLFile) Then File.Delete(sXMLFile)
            If sXML <> "" Then
                File.WriteAllText(sXMLFile, sXML)
                ' If the restore throws, the delete below does not run, and the file is left
                ' behind until the next call removes it before writing.
                LayoutControlCase.RestoreLayoutFromXml(sXMLFile)
                File.Delete(sXMLFile)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Appends one grid row per PATIENT_MEDS row for iPTID. The grid is not cleared here, so the
    ''' rows are added after any already present.
    ''' </summary>
    Private Sub FillMedications()
        Dim r As DataGridViewRow
        Using cmdPMHX As New SqlCommand("SELECT * FROM PATIENT_MEDS WHERE PTID=@PTID", cnLocal)
            cmdPMHX.Parameters.AddWithValue("@PTID", iPTID)
            Try
                Using drPMHX As SqlDataReader = cmdPMHX.ExecuteReader
                    If drPMHX.HasRows Then
                        While drPMHX.Read
                            r = New DataGridViewRow()
                            ' CreateCells builds cells from the grid's columns, so each column's
                            ' Index can address the matching cell.
                            r.CreateCells(flxMedications)
                            r.Cells(colMedsMedication.Index).Value = drPMHX("MEDICATION").ToString
                            r.Cells(colMedsDosage.Index).Value = drPMHX("DOSAGE").ToString
                            r.Cells(colMedsNote.Index).Value = drPMHX("NOTE").ToString
                            flxMedications.Rows.AddRange(r)
                        End While
                    End If
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Using
    End Sub
    ''' <summary>
    ''' The lookup columns set gloLookupFile, show frmLookup modally, and copy back gloLookupResult
    ''' when it is not empty.
    ''' </summary>
    Private Sub flxMedications_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles flxMedications.CellContentClick
        Dim iRow As Integer = e.RowIndex
        If e.ColumnIndex = colMedsLookupMedication.Index Then
            gloLookupFile = "PKMEDS"
            frmLookup.ShowDialog()
            ' Clicking on the new-row placeholder inserts a real empty row at that index, which
            ' pushes the placeholder down, so Rows(iRow) then refers to the inserted row that
            ' receives the result. This happens only in the medication branch.
            If flxMedications.Rows(iRow).IsNewRow Then flxMedications.Rows.Insert(iRow, New Object() {})
            If gloLookupResult <> "" Then flxMedications.Rows(iRow).Cells(colMedsMedication.Index).Value = gloLookupResult
        ElseIf e.ColumnIndex = colMedsLookupDosage.Index Then
            gloLookupFile = "PKDOSAGE"
            frmLookup.ShowDialog()
            If gloLookupResult <> "" Then flxMedications.Rows(e.RowIndex).Cells(colMedsDosage.Index).Value = gloLookupResult
        End If
    End Sub
    ''' <summary>
    ''' The onset lookup seeds gloDate with the cell's date, or with DateTime.MinValue when the cell
    ''' holds no valid date. It then shows frmCalendar and writes the chosen gloDate back only when
    ''' the dialog returns OK.
    ''' </summary>
    Private Sub flxMedicalHistory_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles flxMedicalHistory.CellContentClick
        Dim dr As DialogResult
        If e.ColumnIndex = colLookupCondition.Index Then
            gloLookupFile = "PKPMHX"
            frmLookup.ShowDialog()
            If gloLookupResult <> "" Then flxMedicalHistory.Rows(e.RowIndex).Cells(colHxCondition.Index).Value = gloLookupResult
        ElseIf e.ColumnIndex = colLookupOnset.Index Then
            If IsDate(flxMedicalHistory.Rows(e.RowIndex).Cells(colHxOnset.Index).Value) Then
                gloDate = flxMedicalHistory.Rows(e.RowIndex).Cells(colHxOnset.Index).Value
            Else
                gloDate = DateTime.MinValue
            End If
            dr = frmCalendar.ShowDialog()
            If dr = Windows.Forms.DialogResult.OK Then
                ' Written with the fixed MM/dd/yyyy pattern, whereas FillMedicalHx shows loaded
                ' onsets in the culture's short date format.
                flxMedicalHistory.Rows(e.RowIndex).Cells(colHxOnset.Index).Value = Format(gloDate, "MM/dd/yyyy")
            End If
        End If
    End Sub
    ''' <summary>
    ''' Rows come back ordered by the ROW column, so the saved order of the history is kept. The
    ''' grid is not cleared first.
    ''' </summary>
    Private Sub FillMedicalHx()
        Dim r As DataGridViewRow
        Using cmdPMHX As New SqlCommand("SELECT * FROM PATIENT_PMHX WHERE PTID=@PTID ORDER BY ROW", cnLocal)
            cmdPMHX.Parameters.AddWithValue("@PTID", iPTID)
            Try
                Using drPMHX As SqlDataReader = cmdPMHX.ExecuteReader
                    If drPMHX.HasRows Then
                        While drPMHX.Read
                            r = New DataGridViewRow()
                            r.CreateCells(flxMedicalHistory)
                            r.Cells(colHxCondition.Index).Value = drPMHX("CONDITION").ToString
                            ' An onset that parses as a date is shown as a short date. Any other
                            ' value, such as free text, is shown exactly as stored.
                            If IsDate(drPMHX("ONSET")) Then
                                r.Cells(colHxOnset.Index).Value = FormatDateTime(drPMHX("ONSET"), DateFormat.ShortDate)
                            Else
                                r.Cells(colHxOnset.Index).Value = drPMHX("ONSET").ToString

                            End If
                            r.Cells(colHxNote.Index).Value = drPMHX("NOTE").ToString
                            flxMedicalHistory.Rows.AddRange(r)
                        End While
                    End If
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Using
    End Sub

    ''' <summary>
    ''' Always clears the grid, and reloads it only when both the patient id and the case id are set
    ''' (greater than -1).
    ''' </summary>
    Private Sub FillClaimDates()
        flxCaseClaimDates.Rows.Clear()
        If iPTID > -1 And iUID > -1 Then
            Using cmdClaimDates As New SqlCommand("SELECT * FROM CLAIM_DATES WHERE PTID=" & iPTID & " AND CASEUID=" & iUID, cnLocal)
                Try
                    Using drClaimDates As SqlDataReader = cmdClaimDates.ExecuteReader
                        While drClaimDates.Read
                            Dim r As New DataGridViewRow
                            r.CreateCells(flxCaseClaimDates)
                            ' A null DATE_FROM or DATE_TO leaves that cell blank.
                            If Not IsDBNull(drClaimDates("DATE_FROM")) Then r.Cells(colDateFrom.Index).Value = FormatDateTime(drClaimDates("DATE_FROM"), DateFormat.ShortDate)
                            If Not IsDBNull(drClaimDates("DATE_TO")) Then r.Cells(colDateTo.Index).Value = FormatDateTime(drClaimDates("DATE_TO"), DateFormat.ShortDate)
                            r.Cells(colDateQualifiers.Index).Value = drClaimDates("DATE_TYPE").ToString

                            ' lstDateQualifers and lstDateTypes are parallel lists, so a qualifier
                            ' found at index 2 is shown with the text at lstDateTypes(2). A
                            ' qualifier that is not in the list leaves the type cell blank and the
                            ' To cell's state unchanged.
                            If lstDateQualifers.Contains(drClaimDates("DATE_TYPE").ToString) Then
                                r.Cells(colDateType.Index).Value = lstDateTypes.Item(lstDateQualifers.IndexOf(drClaimDates("DATE_TYPE").ToString))
                                'disable 'To' column if qualifer is not a range
                                If r.Cells(colDateType.Index).Value.ToString.Contains("(Range)") Then
                                    r.Cells(colDateTo.Index).ReadOnly = False
                                    r.Cells(colDateTo.Index).Style.BackColor = Color.White
                                Else
                                    r.Cells(colDateTo.Index).ReadOnly = True
                                    r.Cells(colDateTo.Index).Style.BackColor = Color.Gray
                                End If
                            End If
                            r.Cells(colDateUID.Index).Value = drClaimDates("UID")
                            r.Cells(colDateUID.Index).Value = drClaimDates("UID")
                            ' This inner Try reports a row that fails to add under its own title,
                            ' and the loop goes on to the next row.
                            Try
                                flxCaseClaimDates.Rows.AddRange(r)
                            Catch ex As Exception
                                MsgBox(ex.Message, MsgBoxStyle.OkOnly, ("Error Loading Claim Dates"))
                            End Try
                        End While
                    End Using
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            End Using
        End If
    End Sub

    ''' <summary>
    ''' A relationship index below 1 (nothing selected, or the first entry) hides all three
    ''' subscriber items. Otherwise the "subscriber is" item is placed to the right of the
    ''' relationship item, and subscriber-is index 0 shows the patient item while any other index
    ''' shows the guarantor item.
    ''' </summary>
    Private Sub cboCasePrimarySubscriberRelationship_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboCasePrimarySubscriberRelationship.SelectedIndexChanged


        If cboCasePrimarySubscriberRelationship.SelectedIndex < 1 Then
            lciCasePriSubscriberIs.HideToCustomization()
            lciCasePriSubscriberPatient.HideToCustomization()
            lciCasePriSubscriberGuarantor.HideToCustomization()
        Else
            lciCasePriSubscriberIs.RestoreFromCustomization(lciCaseSubscriberRelationship, InsertType.Right)
            If cboCasePrimarySubscriberIs.SelectedIndex = 0 Then
                lciCasePriSubscriberPatient.RestoreFromCustomization(lciCasePriSubscriberIs, DevExpress.XtraLayout.Utils.InsertType.Right)
                lciCasePriSubscriberGuarantor.HideToCustomization()
            Else
                lciCasePriSubscriberPatient.HideToCustomization()
                lciCasePriSubscriberGuarantor.RestoreFromCustomization(lciCasePriSubscriberIs, DevExpress.XtraLayout.Utils.InsertType.Right)

            End If

        End If
        cmdSave.Enabled = blnCanSave
    End Sub

    ''' <summary>
    ''' Repeats the relationship handler's logic, so a change in either combo re-applies the same
    ''' primary-subscriber layout.
    ''' </summary>
    Private Sub cboCasePriSubscriberIs_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboCasePrimarySubscriberIs.SelectedIndexChanged


        If cboCasePrimarySubscriberRelationship.SelectedIndex < 1 Then
            lciCasePriSubscriberIs.HideToCustomization()
            lciCasePriSubscriberPatient.HideToCustomization()
            lciCasePriSubscriberGuarantor.HideToCustomization()
        Else
            lciCasePriSubscriberIs.RestoreFromCustomization(lciCaseSubscriberRelationship, InsertType.Right)
            If cboCasePrimarySubscriberIs.SelectedIndex = 0 Then
                lciCasePriSubscriberPatient.RestoreFromCustomization(lciCasePriSubscriberIs, DevExpress.XtraLayout.Utils.InsertType.Right)
                lciCasePriSubscriberGuarantor.HideToCustomization()
            Else
                lciCasePriSubscriberPatient.HideToCustomization()
                lciCasePriSubscriberGuarantor.RestoreFromCustomization(lciCasePriSubscriberIs, DevExpress.XtraLayout.Utils.InsertType.Right)

            End If

        End If
        cmdSave.Enabled = blnCanSave
    End Sub

    ''' <summary>
    ''' Applies the same show and hide rules to the secondary-insurance items, anchored on
    ''' lciCaseSecSubscriberRelationship.
    ''' </summary>
    Private Sub cboCaseSecSubscriberRelationship_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboCaseSecondarySubscriberRelationship.SelectedIndexChanged
        If cboCaseSecondarySubscriberRelationship.SelectedIndex < 1 Then
            lciCaseSecSubscriberIs.HideToCustomization()
            lciCaseSecSubscriberPatient.HideToCustomization()
            lciCaseSecSubscriberGuarantor.HideToCustomization()
        Else
            lciCaseSecSubscriberIs.RestoreFromCustomization(lciCaseSecSubscriberRelationship, InsertType.Right)
            If cboCaseSecondarySubscriberIs.SelectedIndex = 0 Then
                lciCaseSecSubscriberPatient.RestoreFromCustomization(lciCaseSecSubscriberIs, DevExpress.XtraLayout.Utils.InsertType.Right)
                lciCaseSecSubscriberGuarantor.HideToCustomization()
            Else
                lciCaseSecSubscriberPatient.HideToCustomization()
                lciCaseSecSubscriberGuarantor.RestoreFromCustomization(lciCaseSecSubscriberIs, DevExpress.XtraLayout.Utils.InsertType.Right)

            End If

        End If

        cmdSave.Enabled = blnCanSave
    End Sub


End Class
