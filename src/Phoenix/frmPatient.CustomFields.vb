Imports System.IO
Imports System.Data.SqlClient
Imports DevExpress.Spreadsheet
Imports DevExpress.XtraEditors
Imports DevExpress.XtraLayout

Partial Public Class frmPatient
    Inherits System.Windows.Forms.Form

    Private Sub SavePlanNames()
        'if there is a plan name entered that we don't have in the master plan name list (INSURANCE_PLANS table) then add it to 
        'that table for the entered insurance company

        Dim sql As String = ""
        Dim params As New List(Of SqlParameter)
        If IsNumeric(lupCasePrimaryInsurance.EditValue) Then
            ' A value of -1 or less from the lookup means no company is selected. The plan name is
            ' only added together with a company.
            If lupCasePrimaryInsurance.EditValue > -1 And cboCasePrimaryPlan.EditValue <> "" Then
                ' Each insurance slot gets its own parameter names (@INS1..@INS3, @PLAN1..@PLAN3),
                ' so up to three existence-checked inserts can run together in one batch.
                sql &= "IF NOT EXISTS (SELECT 1 FROM INSURANCE_PLANS WHERE INSURANCE_UID = @INS1 And Name = @PLAN1) INSERT INTO [INSURANCE_PLANS] ([INSURANCE_UID],[NAME],[PARTICIPATING])" &
                       " VALUES (@INS1,@PLAN1,'')"
                params.Add(New SqlParameter("@INS1", lupCasePrimaryInsurance.EditValue))
                params.Add(New SqlParameter("@PLAN1", cboCasePrimaryPlan.EditValue))
            End If
        End If
        If IsNumeric(lupCaseSecondaryIns.EditValue) Then
            If lupCaseSecondaryIns.EditValue > -1 And cboCaseSecondaryPlan.EditValue <> "" Then
                sql &= "IF NOT EXISTS (SELECT 1 FROM INSURANCE_PLANS WHERE INSURANCE_UID = @INS2 And Name = @PLAN2) INSERT INTO [INSURANCE_PLANS] ([INSURANCE_UID],[NAME],[PARTICIPATING])" &
                       " VALUES (@INS2,@PLAN2,'')"
                params.Add(New SqlParameter("@INS2", lupCaseSecondaryIns.EditValue))
                params.Add(New SqlParameter("@PLAN2", cboCaseSecondaryPlan.EditValue))
            End If
        End If
        If IsNumeric(lupCaseTertiaryIns.EditValue) Then
            If lupCaseTertiaryIns.EditValue > -1 And cboCaseTertiaryPlan.EditValue <> "" Then
                sql &= "IF NOT EXISTS (SELECT 1 FROM INSURANCE_PLANS WHERE INSURANCE_UID = @INS3 And Name = @PLAN3) INSERT INTO [INSURANCE_PLANS] ([INSURANCE_UID],[NAME],[PARTICIPATING])" &
                       " VALUES (@INS3,@PLAN3,'')"
                params.Add(New SqlParameter("@INS3", lupCaseTertiaryIns.EditValue))
                params.Add(New SqlParameter("@PLAN3", cboCaseTertiaryPlan.EditValue))
            End If
        End If
        If sql <> "" Then
            Using cmd As New SqlCommand(sql, cnLocal)
                cmd.Parameters.AddRange(params.ToArray)
                Try
                    ' On failure the message is shown and the method returns.
                    cmd.ExecuteNonQuery()
                Catch ex As Exception
                    MsgBox(ex.Message)
                    Exit Sub
                End Try
            End Using
        End If
    End Sub
    Public Sub ExpandAll(blnExpanded As Boolean, Optional group As LayoutControlGroup = Nothing)
        ' This method runs through the whole LayoutControl
        ' hierarchy, and expands or collapses every LayoutControlGroup.

        ' If no starting group is passed, assume we start at the root.
        If group Is Nothing Then
            ' Starting at lcgPatientDemos covers every group below it, since the method recurses
            ' into each child group.
            group = lcgPatientDemos
        End If

        ' Iterate through the immediate children groups of this group.
        Dim walker As New DevExpress.XtraLayout.Customization.LayoutControlWalker(group)
        ' ArrangeElements returns the elements in focus order. Only the groups among them are
        ' acted on.
        Dim list As ArrayList = walker.ArrangeElements(New OptionsFocus(MoveFocusDirection.AcrossThenDown, False))
        If list.Count > 0 Then
            For i As Integer = 0 To list.Count - 1
                ' Check whether the child element is actually a group.
                Dim subGroup As LayoutControlGroup = TryCast(list(i), LayoutControlGroup)
                If subGroup IsNot Nothing Then
                    ' This child element is a group. Expand or collapse it.
                    subGroup.Expanded = blnExpanded
                    ' Recursively repeat this operation for every 
                    ' immediate child group of this group.
                    ExpandAll(blnExpanded, subGroup)
                End If
            Next
        End If
    End Sub
    Private Sub LoadCustomFields()
        ' The table is replaced on every load. If the query fails, the method returns before any
        ' control is built.
        tblCustomFields = New DataTable
        Using sqlCmd As New SqlClient.SqlCommand("SELECT * FROM CUSTOM_FIELDS WHERE FORM='PATIENT'", cnLocal)
            Try
                Using reader As SqlDataReader = sqlCmd.ExecuteReader
                    tblCustomFields.Load(reader)
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
                Exit Sub
            End Try
        End Using
        If tblCustomFields.Rows.Count > 0 Then
            For Each dr As DataRow In tblCustomFields.Rows
                Dim lci As New LayoutControlItem
                ' AddItem places the new item inside lcgPatientDemos and returns it.
                lci = lcgPatientDemos.AddItem
                ' Saved layouts are restored by item name, so this name has to match the one used
                ' in the stored layout XML.
                lci.Name = dr("LAYOUT_CONTROL_NAME").ToString
                lci.Text = dr("CAPTION").ToString

                Select Case dr("CONTROL_TYPE").ToString.ToLower
                    Case "txt"
                        Dim txt As New TextEdit
                        AddHandler txt.TextChanged, AddressOf CustomFieldChanged
                        ' This name is what FillCustomFields and SaveCustomFields look up with
                        ' GetControlByName, so it must be unique on the form.
                        txt.Name = dr("CONTROL_NAME").ToString
                        If IsNumeric(dr("MAXLENGTH")) Then
                            txt.Properties.MaxLength = dr("MAXLENGTH")
                        End If
                        lci.Control = txt
                    Case "cbo"
                        Dim cbo As New ComboBoxEdit
                        cbo.Name = dr("CONTROL_NAME").ToString
                        ' With the text editor disabled, the user can only pick one of the listed
                        ' items.
                        cbo.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
                        AddHandler cbo.SelectedIndexChanged, AddressOf CustomFieldChanged
                        If dr("ITEMS").ToString <> "" Then
                            Dim sItems As String = dr("ITEMS").ToString
                            sItems = sItems.Replace(vbLf, "")
                            ' ITEMS holds one entry per line. Line feeds are removed and the text
                            ' is split on carriage returns, so "A\r\nB\r\n" becomes "A\rB\r" and
                            ' gives {"A", "B", ""}. A trailing line break adds an empty item, and
                            ' line-feed-only breaks do not separate items.
                            Dim aItems() As String = sItems.Split(vbCr)
                            cbo.Properties.Items.AddRange(aItems)
                        End If
                        lci.Control = cbo
                End Select
            Next
        End If
    End Sub
    Private Sub CustomFieldChanged()
        ' An edit enables Save only when the user is allowed to save (blnCanSave).
        cmdSave.Enabled = blnCanSave
    End Sub
    Private Function GetSelectedCaseIndex() As Integer
        For i As Integer = 0 To tblCase.Rows.Count - 1
            If tblCase.Rows(i)("UID") = lupCaseQCode.EditValue Then Return i
        Next
        Return -1
    End Function
    Private Sub FillCustomFields()
        If tblCustomFields.Rows.Count > 0 Then
            Dim iCase As Integer = GetSelectedCaseIndex()
            For Each dr As DataRow In tblCustomFields.Rows
                Select Case dr("CONTROL_TYPE").ToString.ToLower
                    Case "txt"
                        'the field can be in the patient table or the patient_case table
                        'either way for reading we can get the control value using the layout item
                        Dim txt As DevExpress.XtraEditors.TextEdit = LayoutControlPatients.GetControlByName(dr("CONTROL_NAME").ToString)
                        If txt IsNot Nothing Then
                            ' Fields whose column is not in the loaded table are skipped instead
                            ' of raising an error. The patient table is read at row iCurrentRow
                            ' and the case table at the case selected in lupCaseQCode.
                            If dr("TABLENAME").ToString.ToUpper = "PATIENT" And tblPatient.Columns.Contains(dr("FIELD").ToString) Then
                                txt.Text = tblPatient.Rows(iCurrentRow).Item(dr("FIELD").ToString).ToString
                            ElseIf dr("TABLENAME").ToString.ToUpper = "PATIENT_CASE" And tblCase.Columns.Contains(dr("FIELD").ToString) And iCase > -1 Then
                                txt.Text = tblCase.Rows(iCase).Item(dr("FIELD").ToString).ToString
                            End If
                        End If
                    Case "cbo"
                        Dim cbo As DevExpress.XtraEditors.ComboBoxEdit = LayoutControlPatients.GetControlByName(dr("CONTROL_NAME").ToString)
                        'there are two types of combos:
                        '1. the number of items is constant and a text value is stored and is saved in an nvarchar column
                        '2. the number of items is constant and a index value is stored and is saved in a nint/numeric column
                        'Because of this we need to handle each scenario differently.
                        If cbo IsNot Nothing Then
                            If dr("TABLENAME").ToString.ToUpper = "PATIENT" And tblPatient.Columns.Contains(dr("FIELD").ToString) Then
                                ' nvarchar columns hold the item text, while any other data type
                                ' holds the item index.
                                If dr("DATATYPE").ToString.ToLower.StartsWith("nvar") Then
                                    cbo.SelectedText = tblPatient.Rows(iCurrentRow).Item(dr("FIELD").ToString).ToString
                                Else
                                    If IsNumeric(tblPatient.Rows(iCurrentRow).Item(dr("FIELD"))) Then
                                        ' The stored number is used as an item index only when it
                                        ' is below the item count. With 3 items a stored 2 selects
                                        ' the third item, while a stored 3 is skipped and the
                                        ' combo is left as it was.
                                        If cbo.Properties.Items.Count > tblPatient.Rows(iCurrentRow).Item(dr("FIELD")) Then
                                            cbo.SelectedIndex = tblPatient.Rows(iCurrentRow).Item(dr("FIELD"))
                                        End If
                                    End If
                                End If
                            ElseIf dr("TABLENAME").ToString.ToUpper = "PATIENT_CASE" And tblCase.Columns.Contains(dr("FIELD").ToString) And iCase > -1 Then
                                If dr("DATATYPE").ToString.ToLower.StartsWith("nvar") Then
                                    cbo.SelectedText = tblCase.Rows(iCase).Item(dr("FIELD").ToString).ToString
                                Else
                                    If IsNumeric(tblCase.Rows(iCase).Item(dr("FIELD"))) Then
                                        If cbo.Properties.Items.Count > tblCase.Rows(iCase).Item(dr("FIELD")) Then
                                            cbo.SelectedIndex = tblCase.Rows(iCase).Item(dr("FIELD"))
                                        End If
                                    End If
                                End If
                            End If
                        End If
                End Select
            Next
        End If
    End Sub
    Private Sub SaveCustomFields()
        'Save custom fields to either the PATIENT or the PATIENT_CASE table.
        'the problem is tht we can have more than one case. In this case the fields
        'need to be saved for the CURRENT case only. This code is only currently
        'written to save custom fields for the current case only.
        Dim iCaseUpdated As Integer = 0, iPatientUpdated As Integer = 0
        ' This stays -1 when no case row has the UID chosen in lupCaseQCode.
        Dim iCurrentCase = -1
        For i As Integer = 0 To tblCase.Rows.Count - 1
            ' The case row is located by UID, not by position, so the values go to the case
            ' selected on screen.
            If tblCase(i)("UID") = lupCaseQCode.EditValue Then
                iCurrentCase = i
                Exit For
            End If
        Next
        If iCurrentCase = -1 Then
            MsgBox("There is no case to save this to.")
        End If
        If tblCustomFields.Rows.Count > 0 Then
            For Each dr As DataRow In tblCustomFields.Rows
                Select Case dr("CONTROL_TYPE").ToString.ToLower
                    Case "txt"
                        'the field can be in the patient table or the patient_case table
                        'either way for reading we can get the control value using the layout item
                        Dim txt As DevExpress.XtraEditors.TextEdit = LayoutControlPatients.GetControlByName(dr("CONTROL_NAME").ToString)
                        If txt IsNot Nothing Then
                            If dr("TABLENAME").ToString.ToUpper = "PATIENT" And tblPatient.Columns.Contains(dr("FIELD").ToString) Then
                                UpdatePatientField(dr("FIELD").ToString, txt.Text)
                                iPatientUpdated += 1
                            ElseIf dr("TABLENAME").ToString.ToUpper = "PATIENT_CASE" And tblCase.Columns.Contains(dr("FIELD").ToString) Then
                                iCaseUpdated += 1
                                UpdatePatientCaseField(dr("FIELD").ToString, txt.Text, iCurrentCase)
                            End If
                        End If
                    Case "cbo"
                        Dim cbo As DevExpress.XtraEditors.ComboBoxEdit = LayoutControlPatients.GetControlByName(dr("CONTROL_NAME").ToString)
                        'there are two types of combos:
                        '1. the number of items is constant and a text value is stored and is saved in an nvarchar column
                        '2. the number of items is constant and a index value is stored and is saved in a numeric column
                        'Because of this we need to handle each scenario differently.
                        If cbo IsNot Nothing Then
                            If dr("TABLENAME").ToString.ToUpper = "PATIENT" And tblPatient.Columns.Contains(dr("FIELD").ToString) Then
                                If dr("DATATYPE").ToString.ToLower.StartsWith("nvar") Then
                                    UpdatePatientField(dr("FIELD").ToString, cbo.SelectedText)
                                Else
                                    ' Non-nvarchar combos store the item index, which is -1 when
                                    ' nothing is selected.
                                    UpdatePatientField(dr("FIELD").ToString, cbo.SelectedIndex)
                                End If
                                iPatientUpdated += 1
                            ElseIf dr("TABLENAME").ToString.ToUpper = "PATIENT_CASE" And tblCase.Columns.Contains(dr("FIELD").ToString) Then
                                If dr("DATATYPE").ToString.ToLower.StartsWith("nvar") Then
                                    UpdatePatientCaseField(dr("FIELD").ToString, cbo.SelectedText, iCurrentCase)
                                Else
                                    UpdatePatientCaseField(dr("FIELD").ToString, cbo.SelectedIndex, iCurrentCase)
                                End If
                                iCaseUpdated += 1
                            End If
                        End If
                End Select
            Next
            'Save the PATIENT and PATIENT_CASE tables if they have been updated
            If iPatientUpdated > 0 Then
                ' DataAdapter.Update writes every changed row in tblPatient, not only the
                ' custom-field columns. It is skipped when no patient field was counted.
                daPatient.Update(tblPatient)
            End If
            If iCaseUpdated > 0 Then
                ' The same applies to tblCase: all pending row changes are sent, and the call only
                ' happens when a case field was counted.
                daCase.Update(tblCase)
            End If
        End If
    End Sub
    Private Sub LoadCustomLayout()
        Dim sXML As String = ""
        'Load a custom layout if present
        Using cmd As New SqlCommand("SELECT UID, XML FROM [FORM_LAYOUTS] WHERE [Layout_Form]='Patient'" & " AND USERS_ASSIGNED LIKE '%|' + @USER + '|%'", cnLocal)
            cmd.Parameters.AddWithValue("@USER", frmMain2.lblCurrentUser.Text)
            Try
                Using dr As SqlDataReader = cmd.ExecuteReader
                    Do While dr.Read
                        ' If the query fails, the default layout stays in place.
                        iCurrentLayoutUID = dr(0)
                        sXML = dr(1).ToString
                    Loop
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Using
        ' With no matching layout row, the designed layout is kept.
        If sXML <> "" Then
            LoadThisXMLLayout(sXML)
        End If
    End Sub
    Private Sub LoadThisXMLLayout(sXML As String)
        Dim sPath = EndingSlash(Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData)) & "SELRABEX\Phoenix"
        Dim sFilePath = sPath & "\Layout.xml"
        If sXML.Length > 1 Then
            If Not Directory.Exists(sPath) Then Directory.CreateDirectory(sPath)
            ' Any leftover file from an earlier load is removed before writing.
            If File.Exists(sFilePath) Then File.Delete(sFilePath)
            If sXML <> "" Then
                File.WriteAllText(sFilePath, sXML)
                ' RestoreLayoutFromXml is given a file path here, so the XML goes through a file
                ' under CommonApplicationData that is deleted again right after the restore.
                LayoutControlPatients.RestoreLayoutFromXml(sFilePath)
                File.Delete(sFilePath)
            End If
            ' FillNavBar runs only after a layout has been restored.
            FillNavBar()
        End If
    End Sub

    Private Sub FillMedications()
        Dim frxRow As DataGridViewRow
        'Load meds
        Using sqlCmd As New SqlCommand("SELECT * FROM PATIENT_MEDS WHERE PTID=@PTID", cnLocal)
            ' Rows are appended, and the grid is not cleared here.
            sqlCmd.Parameters.AddWithValue("@PTID", iPtUID)
            Try
                Using dr As SqlDataReader = sqlCmd.ExecuteReader
                    If dr.HasRows Then
                        Do While dr.Read
                            frxRow = New DataGridViewRow
                            frxRow.CreateCells(flxMedications)
                            frxRow.Cells(colMedsMedication.Index).Value = dr("MEDICATION").ToString
                            frxRow.Cells(colMedsDosage.Index).Value = dr("DOSAGE").ToString
                            frxRow.Cells(colMedsNote.Index).Value = dr("NOTE").ToString
                            flxMedications.Rows.AddRange(frxRow)
                        Loop
                    End If
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Using
    End Sub
    Private Sub flxMedications_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles flxMedications.CellContentClick
        ' This local variable shadows the form's iCurrentRow and holds the clicked grid row.
        Dim iCurrentRow As Integer = e.RowIndex
        If e.ColumnIndex = colMedsLookupMedication.Index Then
            ' gloLookupFile selects which list frmLookup shows. Only a non-empty gloLookupResult
            ' is written to the cell.
            gloLookupFile = "PKMEDS"
            frmLookup.ShowDialog()
            ' Clicking the lookup on the grid's new-row placeholder first inserts a real row at
            ' that index, pushing the placeholder down, so the looked-up value lands in a row that
            ' is kept.
            If flxMedications.Rows(iCurrentRow).IsNewRow Then flxMedications.Rows.Insert(iCurrentRow)
            If gloLookupResult <> "" Then
                flxMedications.Rows(iCurrentRow).Cells(colMedsMedication.Index).Value = gloLookupResult
            End If
        ElseIf e.ColumnIndex = colMedsLookupDosage.Index Then
            gloLookupFile = "PKDOSAGE"
            frmLookup.ShowDialog()
            If gloLookupResult <> "" Then
                flxMedications.Rows(e.RowIndex).Cells(colMedsDosage.Index).Value = gloLookupResult
            End If
        End If
    End Sub
    Private Sub flxSupportingDocs_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles flxSupportingDocs.CellValueChanged
        ' While the grid is being filled, value changes must not be written back or enable Save.
        If blnLoadingValues = False Then
            ' A row index of -1 is the header row.
            If e.ColumnIndex = colDocumentCBOCase.Index And e.RowIndex > -1 Then
                ' Only rows that already carry a numeric document UID are updated. The case link
                ' is written to the database at once, independent of the Save button.
                If IsNumeric(flxSupportingDocs.Rows(e.RowIndex).Cells(colDocumentUID.Index).Value) Then
                    'save the current case selection
                    Using sqlCmd As New SqlCommand("UPDATE [PATIENT_DOCUMENTS] SET CASEID=@CASEID WHERE UID=@UID", cnLocal)
                        sqlCmd.Parameters.AddWithValue("@CASEID", flxSupportingDocs.Rows(e.RowIndex).Cells(colDocumentCBOCase.Index).Value)
                        sqlCmd.Parameters.AddWithValue("@UID", flxSupportingDocs.Rows(e.RowIndex).Cells(colDocumentUID.Index).Value)
                        Try
                            sqlCmd.ExecuteNonQuery()
                        Catch ex As Exception
                            MsgBox(ex.Message)
                        End Try
                    End Using
                End If
            End If
            ' Any cell change made outside loading enables Save if the user may save.
            cmdSave.Enabled = blnCanSave
        End If
    End Sub
End Class
