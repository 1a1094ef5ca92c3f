' Handles the provider form's events for starting a new record, finding a record, saving and
' restoring the layout, and maintaining the provider's ID exceptions stored in ID_EXCEPTIONS.
' cmdSave.Enabled acts as the unsaved-changes flag. Edit handlers set it to blnCanSave,
' cmdAdd_Click checks it before clearing the form, and it is tested again after SaveFields to
' detect a save that did not finish. Exceptions follow one path: a header button or a double-click
' calls ClearExceptionsFields or EditIDException, the user edits the detail group, cmdExOK_Click
' inserts or updates, and LoadExceptions rebuilds flxIDExceptions. iExceptionUID links these
' steps, with -1 meaning a new row, and iProviderUID scopes every exception query and insert to
' the current provider.
Imports DevExpress.XtraBars.Docking2010
Imports DevExpress.XtraLayout.Utils
Imports System.IO

Partial Public Class frmProvider
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Starts a blank provider record after offering to save pending edits, then pre-fills the
    ''' address and tax fields from the PRACTICE table.
    ''' </summary>
    Private Sub cmdAdd_Click(sender As Object, e As EventArgs) Handles cmdAdd.Click

        If cmdSave.Enabled = True Then
            ' An enabled cmdSave means there are unsaved edits. Yes saves, then stops if cmdSave
            ' is still enabled, which means the save did not go through. No discards the edits and
            ' carries on. Cancel leaves the current record untouched.
            Select Case MsgBox("You have made changes to this record. Would you like to save first?", vbYesNoCancel, "Save changes?")
                Case = vbYes
                    SaveFields()
                    If cmdSave.Enabled = True Then Exit Sub
                Case vbCancel
                    Exit Sub
            End Select
        End If
        ' ClearFields has to run before the practice defaults are copied in, otherwise it would
        ' wipe them.
        ClearFields(True)

        'Fill default clinic address
        Using daClinic As New SqlClient.SqlCommand("SELECT * FROM PRACTICE", cnLocal)
            Try
                Using drClinic As SqlClient.SqlDataReader = daClinic.ExecuteReader
                    ' Each row read overwrites the fields, so if PRACTICE holds several rows the
                    ' last one wins. With no rows, the fields stay as ClearFields left them.
                    While drClinic.Read
                        txtAddress1.EditValue = drClinic("ADDRESS").ToString
                        txtAddress2.EditValue = drClinic("ADDRESS2").ToString
                        txtCity.EditValue = drClinic("CITY").ToString
                        txtState.EditValue = drClinic("STATE").ToString
                        txtZip.EditValue = drClinic("ZIP").ToString
                        txtSSN.EditValue = drClinic("SSN").ToString
                        txtTaxID.EditValue = drClinic("TAXID").ToString
                        ' A USE_TAX_ID of "1" selects the second item of cboUseTaxID. Any other
                        ' value selects the first, including NULL, which Convert.ToString turns
                        ' into an empty string.
                        If Convert.ToString(drClinic("USE_TAX_ID")) = "1" Then
                            cboUseTaxID.SelectedIndex = 1
                        Else
                            cboUseTaxID.SelectedIndex = 0
                        End If
                    End While
                End Using
            Catch ex As Exception
                ' Errors are only shown. The record stays cleared, keeping whatever defaults were
                ' read before the failure.
                MsgBox(ex.Message)
            End Try
        End Using
    End Sub

    ''' <summary>
    ''' Lets the user pick a provider from a lookup grid keyed by QCODE, and the dialog returns the
    ''' choice through the global gloLookupResult.
    ''' </summary>
    Private Sub cmdLookup_Click(sender As Object, e As EventArgs)
        frmLookup2.InitializeValues("SELECT QCODE, FULL_NAME, ADDRESS1, CITY, STATE, ZIP, PHONE, FAX, NPI FROM PROVIDER ORDER BY QCODE", Me, "QCODE", "Please Select an Address", "")
        If frmLookup2.ShowDialog() = DialogResult.OK Then
            ' Rows.Find matches against tblProvider's primary key, so this call relies on that key
            ' holding the trimmed QCODE. When nothing matches, the current record stays displayed.
            Dim drResult As DataRow = tblProvider.Rows.Find(gloLookupResult.Trim)
            If Not IsNothing(drResult) Then
                iCurrentRow = tblProvider.Rows.IndexOf(drResult)
                FillFields()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Writes the current layout to an XML file under the common application data folder, reads it
    ''' back as text, and hands it to frmLayouts in "Save" mode together with iCurrentLayoutUID.
    ''' </summary>
    Private Sub mnuSaveLayout_Click(sender As Object, e As EventArgs) Handles cmdSaveLayout.ItemClick
        Dim sLayoutFolder As String = EndingSlash(Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData)) & "SELRABEX\Phoenix"
        Dim sLayoutFile As String = sLayoutFolder & "\Layout.xml"
        Dim sXML As String = ""
        If Not Directory.Exists(sLayoutFolder) Then
            Directory.CreateDirectory(sLayoutFolder)
        End If
        ' The old file is deleted first so the text read back afterwards comes only from this
        ' save.
        If File.Exists(sLayoutFile) Then
            File.Delete(sLayoutFile)
        End If
        LayoutControlProvider.SaveLayoutToXml(sLayoutFile)
        ' The file stays on disk; only its text is passed on to frmLayouts.
        sXML = File.ReadAllText(sLayoutFile)
        'Save to DB
        'Show popup asking if you want to over write or save as new
        frmLayouts.InitializeValues("Save", Me, iCurrentLayoutUID, sXML)
        frmLayouts.ShowDialog()
    End Sub

    ''' <summary>
    ''' Lets the user choose a saved layout in frmLayouts, then reads its XML from FORM_LAYOUTS by
    ''' UID and applies it.
    ''' </summary>
    Private Sub mnuLoadLayout_Click(sender As Object, e As EventArgs) Handles cmdLoadLayout.ItemClick
        Dim iNewUID As Integer = -1
        Dim sNewXML As String = ""

        frmLayouts.InitializeValues("Load", Me, -1, "")
        If frmLayouts.ShowDialog = DialogResult.OK Then
            'Ask which layout to load
            If IsNumeric(Me.Tag) = True Then
                iNewUID = Me.Tag
            End If
        End If
        If iNewUID > -1 Then
            ' iCurrentLayoutUID changes before the XML is read, so a later save targets this UID
            ' even if the read below fails or finds nothing.
            iCurrentLayoutUID = iNewUID

            Using daLoadLayout As New SqlClient.SqlCommand("SELECT XML FROM FORM_LAYOUTS WHERE UID = @UID;", cnLocal)
                daLoadLayout.Parameters.AddWithValue("@UID", iNewUID)
                Try
                    Using drLoadLayout As SqlClient.SqlDataReader = daLoadLayout.ExecuteReader
                        ' With no matching row, sNewXML stays empty and is still passed to
                        ' LoadThisXMLLayout. A NULL XML value fails the string assignment and is
                        ' reported by the Catch.
                        While drLoadLayout.Read
                            sNewXML = drLoadLayout.Item(0)
                        End While
                    End Using
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            End Using
            LoadThisXMLLayout(sNewXML)
        End If
    End Sub

    ''' <summary>
    ''' Shows the provider name in the caption unless the form is in a quick-add mode, then marks
    ''' the record as changed.
    ''' </summary>
    Private Sub txtFullName_TextChanged(sender As Object, e As EventArgs) Handles txtFullName.TextChanged
        If IsQuickAddMode(iPassedInUID, ctrlCallingControlPassedIn) = False AndAlso IsGridQuickAdd() = False Then
            ' A disabled first button on lupQCODE selects the "Quick Edit Provider" caption
            ' instead of "Providers".
            If lupQCODE.Properties.Buttons(0).Enabled = False Then
                Me.Text = "Quick Edit Provider - " & txtFullName.Text
            Else
                Me.Text = "Providers - " & txtFullName.Text
            End If
        End If
        ' Setting cmdSave.Enabled to blnCanSave is how every edit handler here marks unsaved
        ' changes. When blnCanSave is False, edits never enable saving.
        cmdSave.Enabled = blnCanSave
    End Sub

    ''' <summary>
    ''' Uses the same dirty-marking as the name field; despite its name, this handler is attached to
    ''' txtAddress1.
    ''' </summary>
    Private Sub txtInsAddress1_TextChanged(sender As Object, e As EventArgs) Handles txtAddress1.TextChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub txtInsAddress2_TextChanged(sender As Object, e As EventArgs) Handles txtAddress2.TextChanged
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

    Private Sub txtPhone_TextChanged(sender As Object, e As EventArgs) Handles txtPhone.TextChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub txtFax_TextChanged(sender As Object, e As EventArgs) Handles txtFax.TextChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    ''' <summary>
    ''' One handler serves both email editors.
    ''' </summary>
    Private Sub txtHomeEmail_TextChanged(sender As Object, e As EventArgs) Handles txtWorkEmail.TextChanged, txtHomeEmail.TextChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    ''' <summary>
    ''' Fills in city and state from the ZIP only when the city is empty, the state has fewer than
    ''' two characters and the ZIP has at least five, so typed values are never overwritten.
    ''' </summary>
    Private Sub txtZip_LostFocus(sender As Object, e As EventArgs) Handles txtZip.LostFocus
        If txtCity.Text.Length = 0 And txtState.Text.Length < 2 Then
            If txtZip.Text.Length > 4 Then
                Dim sCityState As String = ""
                sCityState = GetCityStateFromZip(txtZip.Text)
                If sCityState = "" Then
                    ' An empty lookup result only sets blnUpdateZip and leaves city and state for
                    ' the user to type.
                    blnUpdateZip = True
                Else
                    ' GetCityStateFromZip returns the city and state joined by Chr(30). For
                    ' example, "Austin" & Chr(30) & "TX" splits into sArray(0) = "Austin" for the
                    ' city and sArray(1) = "TX" for the state.
                    Dim sArray() As String = Split(sCityState, Chr(30))
                    txtState.Text = sArray(1)
                    txtCity.Text = sArray(0)
                    ' Focus moves to the filled-in city so the user can accept it or type over it.
                    txtCity.Focus()
                    txtCity.SelectAll()
                End If
            End If
        End If
    End Sub


    Private Sub mnuCustomizeLayout_Click(sender As Object, e As EventArgs) Handles cmdCustomizeLayout.ItemClick
        LayoutControlProvider.ShowCustomizationForm()
    End Sub

    Private Sub cmdExCancel_Click(sender As Object, e As EventArgs) Handles cmdExCancel.Click
        ' Only hides the detail group. The editors and iExceptionUID keep their values until
        ' ClearExceptionsFields or EditIDException runs next.
        lcgExceptionDetails.Visibility = LayoutVisibility.Never
    End Sub

    ''' <summary>
    ''' Writes the detail group back to ID_EXCEPTIONS. It runs an UPDATE when iExceptionUID points
    ''' at an existing row, otherwise an INSERT for the current provider.
    ''' </summary>
    Private Sub cmdExOK_Click(sender As Object, e As EventArgs) Handles cmdExOK.Click
        If iExceptionUID > -1 Then
            Using daEx As New SqlClient.SqlCommand("UPDATE [ID_EXCEPTIONS] SET [INSURANCE] = @INSURANCEUID,[INSURANCE_CATEGORY] = @INSURANCE_CATEGORY_UID, [Entity_Type]=@Entity_Type, [USE_TAX_ID]=@USE_TAX_ID, [NPI] = @NPI,[TAXONOMY] = @TAXONOMY, [SSN]=@SSN, [TAXID]=@TAXID, [QUALIFIER1] = @QUALIFIER1,[ID1] = @ID1,[QUALIFIER2] = @QUALIFIER2,[ID2] = @ID2 WHERE UID=@UID", cnLocal)
                daEx.Parameters.AddWithValue("@INSURANCEUID", sluExInsurance.EditValue)
                daEx.Parameters.AddWithValue("@INSURANCE_CATEGORY_UID", sluExInsuranceCategory.EditValue)
                ' Entity type is stored one-based: group-status index 0 is saved as 1 and index 1
                ' as 2. EditIDException and LoadExceptions read it back with 2 meaning Group.
                daEx.Parameters.AddWithValue("@ENTITY_TYPE", cboExGroupStatus.SelectedIndex + 1)
                ' USE_TAX_ID stores the combo index itself, 0 for SSN and 1 for Tax ID, matching
                ' how it is read back.
                daEx.Parameters.AddWithValue("@USE_TAX_ID", cboExUseTaxID.SelectedIndex)
                daEx.Parameters.AddWithValue("@NPI", txtEXNPI.Text)
                daEx.Parameters.AddWithValue("@TAXONOMY", txtExTaxonomy.Text)
                daEx.Parameters.AddWithValue("@SSN", txtExSSN.Text)
                daEx.Parameters.AddWithValue("@TAXID", txtExTaxID.Text)
                daEx.Parameters.AddWithValue("@QUALIFIER1", lupExQ1.EditValue)
                daEx.Parameters.AddWithValue("@ID1", txtExID1.Text)
                daEx.Parameters.AddWithValue("@QUALIFIER2", lupExQ2.EditValue)
                daEx.Parameters.AddWithValue("@ID2", txtExID2.Text)
                daEx.Parameters.AddWithValue("@UID", iExceptionUID)
                Try
                    daEx.ExecuteNonQuery()
                Catch ex As Exception
                    MsgBox(ex.Message)
                    ' On failure the panel stays open with the user's input, so it can be
                    ' corrected and submitted again.
                    Exit Sub
                End Try
            End Using
        Else
            ' New rows get ID_TYPE 'P' and PROVIDER_UID from iProviderUID. These are the two
            ' values LoadExceptions filters on, so the new row appears after the reload.
            Dim sCmd As String = "INSERT INTO [ID_EXCEPTIONS] ([ID_TYPE], [Entity_Type], [USE_TAX_ID], [PROVIDER_UID],[INSURANCE],[INSURANCE_CATEGORY],[NPI],[TAXONOMY],[SSN],[TAXID],[QUALIFIER1],[ID1],[QUALIFIER2],[ID2])"
            sCmd = sCmd & " VALUES ('P', @Entity_Type, @USE_TAX_ID, @PROVIDER_UID,@INSURANCEUID,@INSURANCE_CATEGORY_UID,@NPI,@TAXONOMY,@SSN,@TAXID,@QUALIFIER1,@ID1,@QUALIFIER2,@ID2)"
            Using daEx As New SqlClient.SqlCommand(sCmd, cnLocal)
                daEx.Parameters.AddWithValue("@PROVIDER_UID", iProviderUID)
                daEx.Parameters.AddWithValue("@INSURANCEUID", sluExInsurance.EditValue)
                daEx.Parameters.AddWithValue("@INSURANCE_CATEGORY_UID", sluExInsuranceCategory.EditValue)
                daEx.Parameters.AddWithValue("@ENTITY_TYPE", cboExGroupStatus.SelectedIndex + 1)
                daEx.Parameters.AddWithValue("@USE_TAX_ID", cboExUseTaxID.SelectedIndex)
                daEx.Parameters.AddWithValue("@NPI", txtEXNPI.Text)
                daEx.Parameters.AddWithValue("@TAXONOMY", txtExTaxonomy.Text)
                daEx.Parameters.AddWithValue("@SSN", txtExSSN.Text)
                daEx.Parameters.AddWithValue("@TAXID", txtExTaxID.Text)
                daEx.Parameters.AddWithValue("@QUALIFIER1", lupExQ1.EditValue)
                daEx.Parameters.AddWithValue("@ID1", txtExID1.Text)
                daEx.Parameters.AddWithValue("@QUALIFIER2", lupExQ2.EditValue)
                daEx.Parameters.AddWithValue("@ID2", txtExID2.Text)
                Try
                    daEx.ExecuteNonQuery()
                Catch ex As Exception
                    MsgBox(ex.Message)
                    Exit Sub
                End Try
            End Using
        End If
        ' After either write, the grid is rebuilt from the database, the panel closes, and the
        ' provider is marked changed through cmdSave.
        LoadExceptions()
        lcgExceptionDetails.Visibility = LayoutVisibility.Never
        cmdSave.Enabled = blnCanSave
    End Sub

    ''' <summary>
    ''' Dispatches the exceptions group's header buttons by position: 0 adds, 1 duplicates, 2 edits
    ''' and 3 deletes. Duplicate, edit and delete act on the first selected grid row and do nothing
    ''' when no row is selected.
    ''' </summary>
    Private Sub lcgIDExceptions_CustomButtonClick(sender As Object, e As BaseButtonEventArgs) Handles lcgIDExceptions.CustomButtonClick
        If e.Button Is lcgIDExceptions.CustomHeaderButtons(0) Then
            ' Clearing sets iExceptionUID to -1, so the following OK inserts a new row.
            ClearExceptionsFields()
            If lcgIDExceptions.Expanded = False Then
                lcgIDExceptions.Expanded = True
            End If
            lcgExceptionDetails.Visibility = LayoutVisibility.Always
        ElseIf e.Button Is lcgIDExceptions.CustomHeaderButtons(1) Then 'this is the Duplicate button
            'button 2 clicks
            If flxIDExceptions.SelectedRows.Count > 0 Then
                ' INSERT ... SELECT copies the selected row inside the database. UID is not in the
                ' column list, so the copy does not take the source's UID. The grid is then
                ' reloaded to show the copy.
                Dim sCmd As String = "INSERT INTO [ID_EXCEPTIONS] ([ID_TYPE],[ADDRESS_UID],[PROVIDER_UID],[INSURANCE],[INSURANCE_CATEGORY],[ENTITY_TYPE],[USE_TAX_ID],[SSN],[TAXID],[NPI],[TAXONOMY],[QUALIFIER1],[ID1],[QUALIFIER2],[ID2])"
                sCmd = sCmd & " SELECT [ID_TYPE], [ADDRESS_UID],[PROVIDER_UID],[INSURANCE],[INSURANCE_CATEGORY],[ENTITY_TYPE],[USE_TAX_ID],[SSN],[TAXID],[NPI],[TAXONOMY],[QUALIFIER1],[ID1],[QUALIFIER2],[ID2] FROM ID_EXCEPTIONS WHERE UID=@UID"
                Using daDup As New SqlClient.SqlCommand(sCmd, cnLocal)
                    daDup.Parameters.AddWithValue("@UID", flxIDExceptions.SelectedRows(0).Cells(colUID.Index).Value)
                    daDup.ExecuteNonQuery()
                End Using

                LoadExceptions()

            End If
        ElseIf e.Button Is lcgIDExceptions.CustomHeaderButtons(2) Then 'edit
            If flxIDExceptions.SelectedRows.Count > 0 Then
                EditIDException(flxIDExceptions.SelectedRows(0).Cells(colUID.Index).Value)

            End If
        ElseIf e.Button Is lcgIDExceptions.CustomHeaderButtons(3) Then 'delete
            If flxIDExceptions.SelectedRows.Count > 0 Then
                ' vbDefaultButton3 makes Cancel the default, so pressing Enter does not delete;
                ' only Yes goes ahead.
                If MsgBox("Are you sure you wish to delete this ID exception? This cannot be undone!", vbYesNoCancel + vbDefaultButton3, "Confirm Delete") = vbYes Then
                    Using daDelId As New SqlClient.SqlCommand("DELETE FROM ID_EXCEPTIONS WHERE UID=@UID", cnLocal)
                        daDelId.Parameters.AddWithValue("@UID", flxIDExceptions.SelectedRows(0).Cells(colUID.Index).Value)
                        daDelId.ExecuteNonQuery()
                    End Using
                    ' After the database delete, the grid row is removed directly instead of
                    ' reloading the whole list.
                    flxIDExceptions.Rows.RemoveAt(flxIDExceptions.SelectedRows(0).Index)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Loads one ID_EXCEPTIONS row into the detail editors and shows the group for editing. Setting
    ''' iExceptionUID makes cmdExOK_Click update that row.
    ''' </summary>
    Private Sub EditIDException(iUID As Integer)
        Dim sCmd As String = "SELECT * FROM ID_EXCEPTIONS WHERE UID=@UID"
        Using daGetID As New SqlClient.SqlCommand(sCmd, cnLocal)
            Try
                daGetID.Parameters.AddWithValue("@UID", iUID)
                Using drGetID As SqlClient.SqlDataReader = daGetID.ExecuteReader
                    While drGetID.Read
                        txtExID1.Text = drGetID("ID1").ToString
                        txtEXNPI.Text = drGetID("NPI").ToString
                        txtExID2.Text = drGetID("ID2").ToString

                        txtExTaxonomy.Text = drGetID("TAXONOMY").ToString
                        lupExQ1.EditValue = drGetID("QUALIFIER1").ToString
                        lupExQ2.EditValue = drGetID("QUALIFIER2").ToString
                        sluExInsurance.EditValue = drGetID("INSURANCE")
                        sluExInsuranceCategory.EditValue = drGetID("INSURANCE_CATEGORY")
                        txtExSSN.Text = drGetID("SSN").ToString
                        txtExTaxID.Text = drGetID("TAXID").ToString
                        ' IsNumeric rules out NULL, and AndAlso stops the comparison from running
                        ' on a non-numeric value. A value of 2 selects the second group-status
                        ' item; anything else selects the first.
                        If IsNumeric(drGetID("ENTITY_TYPE")) = True AndAlso drGetID("ENTITY_TYPE") = 2 Then
                            cboExGroupStatus.SelectedIndex = 1
                        Else
                            cboExGroupStatus.SelectedIndex = 0
                        End If
                        If IsNumeric(drGetID("USE_TAX_ID")) = True AndAlso drGetID("USE_TAX_ID") = 1 Then
                            cboExUseTaxID.SelectedIndex = 1
                        Else
                            cboExUseTaxID.SelectedIndex = 0
                        End If

                        iExceptionUID = iUID
                        ' Filling the editors raises their change handlers, which enable cmdExOK.
                        ' Disabling it afterwards means OK becomes available only once the user
                        ' changes something.
                        cmdExOK.Enabled = False
                    End While
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Using
        ' The group is shown even if no row matched. In that case the editors and iExceptionUID
        ' keep their earlier values.
        lcgExceptionDetails.Visibility = LayoutVisibility.Always

    End Sub

    ''' <summary>
    ''' Rebuilds flxIDExceptions with the current provider's exceptions, showing insurance and
    ''' category codes instead of their UIDs.
    ''' </summary>
    Private Sub LoadExceptions()
        ' Left joins keep exceptions with no matching insurance or picklist item, such as rows
        ' saved while a lookup still held -1. Their code cells are left empty.
        Dim sCmd As String = "SELECT ID_EXCEPTIONS.*, Insurance.QCODE as INSURANCE_CODE, PICKLIST_ITEMS.QCODE AS INSURANCE_CATEGORY_CODE FROM ID_EXCEPTIONS LEFT OUTER JOIN Insurance ON ID_EXCEPTIONS.INSURANCE = Insurance.UID LEFT OUTER JOIN  PICKLIST_ITEMS ON ID_EXCEPTIONS.INSURANCE_CATEGORY = PICKLIST_ITEMS.UID "
        sCmd &= " WHERE (ID_EXCEPTIONS.PROVIDER_UID = @UID AND ID_TYPE = 'P')"
        ' Rows are cleared before the query, so a failed read leaves an empty grid rather than
        ' stale rows.
        flxIDExceptions.Rows.Clear()
        Using daEx As New SqlClient.SqlCommand(sCmd, cnLocal)
            Try
                daEx.Parameters.AddWithValue("@UID", iProviderUID)
                Using drEx As SqlClient.SqlDataReader = daEx.ExecuteReader
                    While drEx.Read 'add rows to flxIDExceptions
                        Dim rowEx As New DataGridViewRow
                        ' CreateCells sizes the row to the grid's columns, so cells can be
                        ' addressed by each column's Index.
                        rowEx.CreateCells(flxIDExceptions)
                        rowEx.Cells(colUID.Index).Value = drEx("UID")
                        rowEx.Cells(colID1.Index).Value = drEx("ID1").ToString
                        rowEx.Cells(colID2.Index).Value = drEx("ID2").ToString
                        rowEx.Cells(colInsCategory.Index).Value = drEx("INSURANCE_CATEGORY_CODE")
                        rowEx.Cells(colInsuranceCompany.Index).Value = drEx("INSURANCE_CODE")
                        rowEx.Cells(colQualifier1.Index).Value = drEx("QUALIFIER1")
                        rowEx.Cells(colQualifier2.Index).Value = drEx("QUALIFIER2")
                        rowEx.Cells(colNPI.Index).Value = drEx("NPI")
                        rowEx.Cells(colTaxonomy.Index).Value = drEx("TAXONOMY")
                        ' Entity type 2 shows as "Group" and USE_TAX_ID 1 shows as "Tax ID". NULL
                        ' or any other value falls back to "Individual" or "SSN".
                        If IsNumeric(drEx("ENTITY_TYPE")) = True AndAlso drEx("ENTITY_TYPE") = 2 Then
                            rowEx.Cells(colGroupStatus.Index).Value = "Group"
                        Else
                            rowEx.Cells(colGroupStatus.Index).Value = "Individual"
                        End If
                        If IsNumeric(drEx("USE_TAX_ID")) = True AndAlso drEx("USE_TAX_ID") = 1 Then
                            rowEx.Cells(colUseSSN.Index).Value = "Tax ID"
                        Else
                            rowEx.Cells(colUseSSN.Index).Value = "SSN"
                        End If
                        rowEx.Cells(colSSN.Index).Value = drEx("SSN").ToString
                        rowEx.Cells(colTaxID.Index).Value = drEx("TAXID").ToString
                        flxIDExceptions.Rows.AddRange(New DataGridViewRow() {rowEx})
                    End While
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Using
        ' The group expands automatically when the provider has at least one exception.
        If flxIDExceptions.RowCount > 0 And lcgIDExceptions.Expanded = False Then
            lcgIDExceptions.Expanded = True
        End If
    End Sub

    ''' <summary>
    ''' Resets the detail editors for a new exception, taking the NPI, the use-tax-ID choice and the
    ''' group status from the provider's main fields.
    ''' </summary>
    Private Sub ClearExceptionsFields()
        txtExID1.Text = ""
        txtEXNPI.Text = txtNPI.Text
        txtExID2.Text = ""
        txtExSSN.Text = txtSSN.Text
        txtExTaxID.Text = txtTaxID.Text
        txtExTaxonomy.Text = ""
        lupExQ1.EditValue = ""
        lupExQ2.EditValue = ""
        ' -1 leaves both insurance lookups with no selection.
        sluExInsurance.EditValue = -1
        sluExInsuranceCategory.EditValue = -1
        ' -1 makes the next cmdExOK_Click insert rather than update.
        iExceptionUID = -1
        cboExUseTaxID.SelectedIndex = cboUseTaxID.SelectedIndex
        cboExGroupStatus.SelectedIndex = cboGroupStatus.SelectedIndex
        ' The SSN and tax ID copied from the provider above are blanked again here, so a new
        ' exception starts with both empty.
        txtExSSN.Text = ""
        txtExTaxID.Text = ""
        ' OK is disabled last, after every assignment above has fired its change handler and
        ' enabled it.
        cmdExOK.Enabled = False
    End Sub

    ''' <summary>
    ''' This and the following cmdExOK handlers enable OK whenever a detail editor changes, which is
    ''' how the panel tracks unsaved input.
    ''' </summary>
    Private Sub sluExInsurance_EditValueChanged(sender As Object, e As EventArgs) Handles sluExInsurance.EditValueChanged
        cmdExOK.Enabled = True
    End Sub

    Private Sub sluExInsuranceCategory_EditValueChanged(sender As Object, e As EventArgs) Handles sluExInsuranceCategory.EditValueChanged
        cmdExOK.Enabled = True
    End Sub

    Private Sub txtEXNPI_TextChanged(sender As Object, e As EventArgs) Handles txtEXNPI.TextChanged
        cmdExOK.Enabled = True
    End Sub

    Private Sub txtEXTaxID_TextChanged(sender As Object, e As EventArgs) Handles txtExTaxID.TextChanged
        cmdExOK.Enabled = True
    End Sub

    Private Sub txtEXSSN_TextChanged(sender As Object, e As EventArgs) Handles txtExSSN.TextChanged
        cmdExOK.Enabled = True
    End Sub

    Private Sub txtExTaxonomy_TextChanged(sender As Object, e As EventArgs) Handles txtExTaxonomy.TextChanged
        cmdExOK.Enabled = True
    End Sub

    Private Sub lupExQ1_EditValueChanged(sender As Object, e As EventArgs) Handles lupExQ1.EditValueChanged
        cmdExOK.Enabled = True
    End Sub

    ''' <summary>
    ''' txtExID1 has both an EditValueChanged and a TextChanged handler, and either one enables OK.
    ''' </summary>
    Private Sub txtExID1_EditValueChanged(sender As Object, e As EventArgs) Handles txtExID1.EditValueChanged
        cmdExOK.Enabled = True
    End Sub

    Private Sub txtExID1_TextChanged(sender As Object, e As EventArgs) Handles txtExID1.TextChanged
        cmdExOK.Enabled = True
    End Sub

    Private Sub lupExQ2_EditValueChanged(sender As Object, e As EventArgs) Handles lupExQ2.EditValueChanged
        cmdExOK.Enabled = True
    End Sub

    Private Sub txtExID2_EditValueChanged(sender As Object, e As EventArgs) Handles txtExID2.EditValueChanged
        cmdExOK.Enabled = True
    End Sub

    ''' <summary>
    ''' Opens the first selected row, not the row given by e.RowIndex, and does nothing when no row
    ''' is selected.
    ''' </summary>
    Private Sub flxIDExceptions_CellContentDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles flxIDExceptions.CellContentDoubleClick
        If flxIDExceptions.SelectedRows.Count > 0 Then
            EditIDException(flxIDExceptions.SelectedRows(0).Cells(colUID.Index).Value)
        End If
    End Sub


    ''' <summary>
    ''' Changes to the provider's SSN and tax ID mark the record unsaved, like the other fields.
    ''' </summary>
    Private Sub txtSSN_EditValueChanged(sender As Object, e As EventArgs) Handles txtSSN.EditValueChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub txtTaxID_EditValueChanged(sender As Object, e As EventArgs) Handles txtTaxID.EditValueChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub cboExGroupStatus_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboExGroupStatus.SelectedIndexChanged
        cmdExOK.Enabled = True
    End Sub

    Private Sub cboExUseTaxID_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboExUseTaxID.SelectedIndexChanged
        cmdExOK.Enabled = True
    End Sub

    Private Sub txtExSSN_EditValueChanged(sender As Object, e As EventArgs) Handles txtExSSN.EditValueChanged
        cmdExOK.Enabled = True
    End Sub

    Private Sub txtExTaxID_EditValueChanged(sender As Object, e As EventArgs) Handles txtExTaxID.EditValueChanged
        cmdExOK.Enabled = True
    End Sub

    ''' <summary>
    ''' Changing the group status or the use-tax-ID choice also marks the record unsaved.
    ''' </summary>
    Private Sub cboGroupStatus_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboGroupStatus.SelectedIndexChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub cboUseTaxID_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboUseTaxID.SelectedIndexChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    ''' <summary>
    ''' cmdAdd_Click relies on SaveFields leaving cmdSave enabled when a save does not complete.
    ''' </summary>
    Private Sub cmdSave_Click(sender As Object, e As EventArgs) Handles cmdSave.Click
        SaveFields()
    End Sub

End Class
