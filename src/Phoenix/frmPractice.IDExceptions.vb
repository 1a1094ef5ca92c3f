' Manages the practice form's list of ID exceptions stored in the ID_EXCEPTIONS table. It also
' handles change tracking, ZIP key filtering and NPI lookup fill for the main practice fields. The
' header buttons of lcgIDExceptions add, duplicate, edit or delete an exception, and
' LoadExceptions rebuilds flxIDExceptions from the database. EditIDException or
' ClearExceptionsFields fill the detail editors and set iExceptionUID to the loaded UID or to -1,
' and both disable cmdExOK last because their own assignments fire handlers that enable it.
' Perform_MagicFill and cmdUseSelectedNPI_Click copy a row returned by SearchNPI into the main
' fields, and the splitNPISearch panel opens only when there is more than one match.
Imports DevExpress.XtraEditors.ButtonPanel
Imports DevExpress.XtraEditors
Imports DevExpress.XtraBars.Docking2010
Imports System.Data.SqlClient
Partial Public Class frmPractice
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Picks the action by the clicked button's position in CustomHeaderButtons: 0 adds, 1
    ''' duplicates, 2 edits, 3 deletes. The test compares references, so reordering the header
    ''' buttons in the designer changes what each position does.
    ''' </summary>
    Private Sub lcgIDExceptions_CustomButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.Docking2010.BaseButtonEventArgs) Handles lcgIDExceptions.CustomButtonClick
        If e.Button Is lcgIDExceptions.CustomHeaderButtons.Item(0) Then

            'This is our ADD button.
            'clear controls just in case
            ClearExceptionsFields()

            'Expand the panel
            If lcgIDExceptions.Expanded = False Then
                lcgIDExceptions.Expanded = True
            End If

            ' Shows the detail group for a blank entry, after ClearExceptionsFields has set
            ' iExceptionUID to -1 and seeded defaults from the main tab.
            lcgExceptionDetails.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Always
        ElseIf e.Button Is lcgIDExceptions.CustomHeaderButtons.Item(1) Then

            'This is our duplicate button
            If flxIDExceptions.SelectedRows.Count > 0 Then
                'Copy the exception with the selected UID
                Dim strSQL As String = "INSERT INTO [ID_EXCEPTIONS] ([ID_TYPE], [ADDRESS_UID],[PROVIDER_UID],[PRACTICE_UID],[INSURANCE],[INSURANCE_CATEGORY],[NPI],[TAXONOMY],[QUALIFIER1],[ID1],[QUALIFIER2],[ID2],[USE_TAX_ID],[SSN],[TAXID])"
                ' INSERT ... SELECT copies every listed column of the source row in one statement.
                ' UID appears in neither column list, so it is not copied from the source row.
                strSQL = strSQL & " SELECT [ID_TYPE], [ADDRESS_UID],[PROVIDER_UID],[PRACTICE_UID],[INSURANCE],[INSURANCE_CATEGORY],[NPI],[TAXONOMY],[QUALIFIER1],[ID1],[QUALIFIER2],[ID2],[USE_TAX_ID],[SSN],[TAXID] FROM ID_EXCEPTIONS WHERE UID=@UID"

                Using cmdExist As New SqlCommand(strSQL, cnLocal)
                    ' Only SelectedRows(0) is read, so with several rows selected just one
                    ' exception is copied. cnLocal is used as is and is not opened here, so it
                    ' must already be open for ExecuteNonQuery to run.
                    cmdExist.Parameters.AddWithValue("@UID", flxIDExceptions.SelectedRows(0).Cells(colUID.Index).Value)

                    cmdExist.ExecuteNonQuery()
                End Using

                ' Re-queries the whole grid so the copy appears with the UID and joined insurance
                ' codes the database now holds for it.
                Me.LoadExceptions()

            End If

        ElseIf e.Button Is lcgIDExceptions.CustomHeaderButtons.Item(2) Then

            'This is our edit button
            If flxIDExceptions.SelectedRows.Count > 0 Then
                ' CInt converts the hidden UID cell, and EditIDException then reads the record
                ' fresh from the database instead of from the grid cells.
                EditIDException(CInt(flxIDExceptions.SelectedRows(0).Cells(colUID.Index).Value))
            End If
        ElseIf e.Button Is lcgIDExceptions.CustomHeaderButtons.Item(3) Then
            If flxIDExceptions.SelectedRows.Count > 0 Then

                ' vbDefaultButton3 makes Cancel the default, so pressing Enter does not delete.
                ' Only an explicit Yes proceeds, while No and Cancel both leave the row in place.
                If MsgBox("Are you sure you wish to delete this ID exception? This cannot be undone!", vbYesNoCancel + vbDefaultButton3, "Confirm Delete") = vbYes Then
                    'Let's delete
                    Using cmdDelete As New SqlCommand("DELETE FROM ID_EXCEPTIONS WHERE UID=@UID", cnLocal)
                        cmdDelete.Parameters.AddWithValue("@UID", flxIDExceptions.SelectedRows(0).Cells(colUID.Index).Value)
                        ' After the DELETE, the grid row is removed directly instead of calling
                        ' LoadExceptions, so there is no re-query. The removal uses the same
                        ' SelectedRows(0) whose UID was just deleted.
                        cmdDelete.ExecuteNonQuery()
                    End Using

                    'Remove row from grid
                    flxIDExceptions.Rows.RemoveAt(flxIDExceptions.SelectedRows(0).Index)

                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Fills the detail editors from the ID_EXCEPTIONS row whose UID is iUID and then shows the
    ''' detail group. If no row matches, the editors keep their earlier contents and iExceptionUID
    ''' stays unchanged, yet the group is still shown. A read error is reported in a message box.
    ''' </summary>
    Private Sub EditIDException(iUID As Integer)
        'Get exception based on the selected UID
        Dim strSQL As String = "SELECT * FROM ID_EXCEPTIONS WHERE UID=@UID"
        Using cmdExist As New SqlCommand(strSQL, cnLocal)
            Try
                cmdExist.Parameters.AddWithValue("@UID", iUID)
                Using rdrExist As SqlDataReader = cmdExist.ExecuteReader
                    While rdrExist.Read
                        txtExID1.Text = rdrExist("ID1").ToString()
                        txtEXNPI.Text = rdrExist("NPI").ToString()

                        txtExID2.Text = rdrExist("ID2").ToString()
                        txtExTaxonomy.Text = rdrExist("TAXONOMY").ToString()
                        ' ToString turns a NULL qualifier into an empty string, the same value
                        ' ClearExceptionsFields puts into these lookups.
                        lupExQ1.EditValue = Convert.ToString(rdrExist("QUALIFIER1").ToString())
                        lupExQ2.EditValue = Convert.ToString(rdrExist("QUALIFIER2").ToString())
                        ' INSURANCE and INSURANCE_CATEGORY are assigned as raw column values, so a
                        ' NULL reaches the editors as DBNull rather than as an empty string.
                        sluExInsurance.EditValue = rdrExist("INSURANCE")
                        sluExInsuranceCategory.EditValue = rdrExist("INSURANCE_CATEGORY")
                        ' AndAlso keeps the = 1 comparison from running on DBNull or non-numeric
                        ' values. Those, and any number other than 1, select index 0. For example
                        ' 1 gives index 1, while 0 or NULL gives index 0, matching the Tax ID and
                        ' SSN labels LoadExceptions writes.
                        If IsNumeric(rdrExist("USE_TAX_ID")) AndAlso rdrExist("USE_TAX_ID") = 1 Then
                            cboExUseTaxID.SelectedIndex = 1
                        Else
                            cboExUseTaxID.SelectedIndex = 0
                        End If
                        txtExSSN.Text = rdrExist("SSN").ToString()
                        txtExTaxID.Text = rdrExist("TAXID").ToString()

                        ' Records which exception the editors now hold; ClearExceptionsFields sets
                        ' this back to -1.
                        iExceptionUID = iUID

                        ' Disabled after every assignment above, because each assignment raises a
                        ' change handler that enables cmdExOK. Done any earlier, the button would
                        ' end up enabled with nothing edited.
                        cmdExOK.Enabled = False
                    End While
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Using

        lcgExceptionDetails.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Always
    End Sub
    ''' <summary>
    ''' Rebuilds flxIDExceptions from the ID_EXCEPTIONS rows whose ID_TYPE is 'G', and expands
    ''' lcgIDExceptions when at least one row was loaded.
    ''' </summary>
    Private Sub LoadExceptions()
        ' The LEFT OUTER JOINs keep exceptions that have no matching Insurance or PICKLIST_ITEMS
        ' row. Those rows are still listed, with NULL in INSURANCE_CODE or
        ' INSURANCE_CATEGORY_CODE.
        Dim strSQL As String = "SELECT ID_EXCEPTIONS.*, Insurance.QCODE as INSURANCE_CODE, PICKLIST_ITEMS.QCODE AS INSURANCE_CATEGORY_CODE FROM ID_EXCEPTIONS LEFT OUTER JOIN Insurance ON ID_EXCEPTIONS.INSURANCE = Insurance.UID LEFT OUTER JOIN " &
                               " PICKLIST_ITEMS ON ID_EXCEPTIONS.INSURANCE_CATEGORY = PICKLIST_ITEMS.UID "

        strSQL = strSQL & " WHERE (ID_TYPE='G')"


        ' Cleared first so that a reload, such as the one after a duplicate, replaces the old rows
        ' instead of appending to them.
        flxIDExceptions.Rows.Clear()
        Using cmdExist As New SqlCommand(strSQL, cnLocal)
            Try
                Using rdrExist As SqlDataReader = cmdExist.ExecuteReader
                    While rdrExist.Read
                        Dim rwr As New DataGridViewRow

                        ' CreateCells builds one cell per grid column, so the colX.Index lookups
                        ' below address matching cells.
                        rwr.CreateCells(flxIDExceptions)

                        ' The UID is kept in the row so the duplicate, edit and delete actions can
                        ' read it back from colUID.
                        rwr.Cells(Me.colUID.Index).Value = rdrExist("UID")
                        rwr.Cells(Me.colID1.Index).Value = rdrExist("ID1").ToString()
                        rwr.Cells(Me.colID2.Index).Value = rdrExist("ID2").ToString()
                        rwr.Cells(Me.colInsCategory.Index).Value = rdrExist("INSURANCE_CATEGORY_CODE")
                        rwr.Cells(Me.colInsuranceCompany.Index).Value = rdrExist("INSURANCE_CODE")
                        rwr.Cells(Me.colQualifier1.Index).Value = rdrExist("QUALIFIER1")
                        rwr.Cells(Me.colQualifier2.Index).Value = rdrExist("QUALIFIER2")
                        rwr.Cells(Me.colNPI.Index).Value = rdrExist("NPI")
                        rwr.Cells(Me.colTaxonomy.Index).Value = rdrExist("TAXONOMY")

                        ' Same rule as EditIDException: only a numeric 1 shows 'Tax ID', while 0,
                        ' other numbers, NULL or non-numeric text show 'SSN'.
                        If IsNumeric(rdrExist("USE_TAX_ID")) Then
                            If rdrExist("USE_TAX_ID") = 1 Then
                                rwr.Cells(Me.colUseSSN.Index).Value = "Tax ID"
                            Else
                                rwr.Cells(Me.colUseSSN.Index).Value = "SSN"
                            End If
                        Else
                            rwr.Cells(Me.colUseSSN.Index).Value = "SSN"
                        End If


                        rwr.Cells(Me.colSSN.Index).Value = rdrExist("SSN").ToString()
                        rwr.Cells(Me.colTaxID.Index).Value = rdrExist("TAXID").ToString()

                        flxIDExceptions.Rows.AddRange(rwr)

                    End While
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Using
        ' The group is only ever expanded here, never collapsed, so an empty result leaves it
        ' however it was.
        If flxIDExceptions.RowCount > 0 And lcgIDExceptions.Expanded = False Then
            lcgIDExceptions.Expanded = True
        End If
    End Sub

    ''' <summary>
    ''' Resets the detail editors for a new exception. ID1, ID2, taxonomy, qualifiers and insurance
    ''' fields are blanked. NPI, the use-tax-ID choice, SSN and tax ID default to the main tab's
    ''' current values. cmdExOK is disabled last, for the same reason as in EditIDException.
    ''' </summary>
    Private Sub ClearExceptionsFields()
        'clean exceptions fields

        txtExID1.Text = ""
        txtEXNPI.Text = txtNPI.Text
        txtExID2.Text = ""
        txtExTaxonomy.Text = ""
        lupExQ1.EditValue = ""
        lupExQ2.EditValue = ""
        sluExInsurance.EditValue = ""
        sluExInsuranceCategory.EditValue = ""

        'Reset the UID
        iExceptionUID = -1

        'Rest all of the "master" tab/panel controls as a default
        cboExUseTaxID.SelectedIndex = cboUseTaxID.SelectedIndex

        txtExSSN.Text = txtSSN.Text
        txtExTaxID.Text = txtTaxID.Text

        'ID Exception Tab
        cmdExOK.Enabled = False
    End Sub

    ''' <summary>
    ''' Any edit in the exception detail enables cmdExOK. Both fill routines rely on these handlers
    ''' firing and switch the button off again afterwards.
    ''' </summary>
    Private Sub sluExInsurance_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles sluExInsurance.EditValueChanged
        cmdExOK.Enabled = True
    End Sub

    Private Sub sluExInsuranceCategory_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles sluExInsuranceCategory.EditValueChanged
        cmdExOK.Enabled = True
    End Sub

    Private Sub txtEXNPI_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtEXNPI.TextChanged
        cmdExOK.Enabled = True
    End Sub

    Private Sub txtExTaxonomy_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtExTaxonomy.TextChanged
        cmdExOK.Enabled = True
    End Sub

    Private Sub lupExQ1_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lupExQ1.EditValueChanged
        cmdExOK.Enabled = True
    End Sub

    Private Sub txtExID1_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtExID1.EditValueChanged

    End Sub

    Private Sub txtExID1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtExID1.TextChanged
        cmdExOK.Enabled = True
    End Sub

    Private Sub lupExQ2_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lupExQ2.EditValueChanged
        cmdExOK.Enabled = True
    End Sub

    Private Sub txtExID2_EditValueChanged(sender As Object, e As EventArgs) Handles txtExID2.EditValueChanged
        cmdExOK.Enabled = True
    End Sub

    ''' <summary>
    ''' Double-clicking cell content opens the same edit as header button 2, using the selected row
    ''' rather than e.RowIndex.
    ''' </summary>
    Private Sub flxIDExceptions_CellContentDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles flxIDExceptions.CellContentDoubleClick
        'This is our edit button
        If flxIDExceptions.SelectedRows.Count > 0 Then
            EditIDException(CInt(flxIDExceptions.SelectedRows(0).Cells(colUID.Index).Value))
        End If
    End Sub

    ''' <summary>
    ''' Main-tab edits set cmdSave from blnCanSave instead of simply enabling it, so while
    ''' blnCanSave is False the button stays off whatever is typed.
    ''' </summary>
    Private Sub txtSSN_EditValueChanged(sender As Object, e As EventArgs) Handles txtSSN.EditValueChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub txtTaxID_EditValueChanged(sender As Object, e As EventArgs) Handles txtTaxID.EditValueChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub cboExGroupStatus_SelectedIndexChanged(sender As Object, e As EventArgs)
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

    Private Sub cboGroupStatus_SelectedIndexChanged(sender As Object, e As EventArgs)
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub cboUseTaxID_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboUseTaxID.SelectedIndexChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    ''' <summary>
    ''' Close runs only after SaveFields returns; an exception thrown by SaveFields leaves the form
    ''' open.
    ''' </summary>
    Private Sub cmdSave_Click(sender As Object, e As EventArgs) Handles cmdSave.Click
        SaveFields()
        Me.Close()
    End Sub

    Private Sub txtZip_KeyDown(sender As Object, e As KeyEventArgs) Handles txtZip.KeyDown

    End Sub

    Private Sub txtZip_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtZip.KeyPress
        ' Backspace always passes. Any other key is swallowed unless it is a digit or a period, so
        ' typing 12345-6789 leaves 123456789 because the hyphen is dropped.
        If e.KeyChar <> ControlChars.Back Then
            e.Handled = Not (Char.IsDigit(e.KeyChar) Or e.KeyChar = ".")
        End If
    End Sub

    Private Sub txtNPI_EditValueChanged(sender As Object, e As EventArgs) Handles txtNPI.EditValueChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub txtNPI_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNPI.LostFocus
        ' The automatic lookup runs only while tblPractice has no rows, the NPI text is exactly 10
        ' characters and the full name is empty. For example 1234567890 with a blank name triggers
        ' Perform_MagicFill, while a 9-character NPI or an entered name does not.
        If tblPractice.Rows.Count = 0 Then

            If txtNPI.Text.Length = 10 And txtFullName.Text = "" Then
                Perform_MagicFill()
            End If
        End If

    End Sub

    Private Sub txtPhone_EditValueChanged(sender As Object, e As EventArgs) Handles txtPhone.EditValueChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub txtFullName_EditValueChanged(sender As Object, e As EventArgs) Handles txtFullName.EditValueChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub txtAddress1_EditValueChanged(sender As Object, e As EventArgs) Handles txtAddress1.EditValueChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub txtAddress2_EditValueChanged(sender As Object, e As EventArgs) Handles txtAddress2.EditValueChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub txtZip_EditValueChanged(sender As Object, e As EventArgs) Handles txtZip.EditValueChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub txtCity_EditValueChanged(sender As Object, e As EventArgs) Handles txtCity.EditValueChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub txtState_EditValueChanged(sender As Object, e As EventArgs) Handles txtState.EditValueChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub txtExtension_EditValueChanged(sender As Object, e As EventArgs) Handles txtExtension.EditValueChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub txtHomeEmail_EditValueChanged(sender As Object, e As EventArgs) Handles txtHomeEmail.EditValueChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub txtFax_EditValueChanged(sender As Object, e As EventArgs) Handles txtFax.EditValueChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub txtMobile_EditValueChanged(sender As Object, e As EventArgs) Handles txtMobile.EditValueChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub txtWorkEmail_EditValueChanged(sender As Object, e As EventArgs) Handles txtWorkEmail.EditValueChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub txtTaxonomy_EditValueChanged(sender As Object, e As EventArgs) Handles txtTaxonomy.EditValueChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub lupQualifier1_EditValueChanged(sender As Object, e As EventArgs) Handles lupQualifier1.EditValueChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub txtID1_EditValueChanged(sender As Object, e As EventArgs) Handles txtID1.EditValueChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub lupQualifier2_EditValueChanged(sender As Object, e As EventArgs) Handles lupQualifier2.EditValueChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub txtID2_EditValueChanged(sender As Object, e As EventArgs) Handles txtID2.EditValueChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub txtPayToAddress1_EditValueChanged(sender As Object, e As EventArgs) Handles txtPayToAddress1.EditValueChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub txtPayToAddress2_EditValueChanged(sender As Object, e As EventArgs) Handles txtPayToAddress2.EditValueChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub txtPayToZip_EditValueChanged(sender As Object, e As EventArgs) Handles txtPayToZip.EditValueChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub txtPayToCity_EditValueChanged(sender As Object, e As EventArgs) Handles txtPayToCity.EditValueChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub txtPayToState_EditValueChanged(sender As Object, e As EventArgs) Handles txtPayToState.EditValueChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub txtPayToPhone_EditValueChanged(sender As Object, e As EventArgs) Handles txtPayToPhone.EditValueChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub txtPayToFax_EditValueChanged(sender As Object, e As EventArgs) Handles txtPayToFax.EditValueChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub txtExtra1_EditValueChanged(sender As Object, e As EventArgs) Handles txtExtra1.EditValueChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub txtExtra2_EditValueChanged(sender As Object, e As EventArgs) Handles txtExtra2.EditValueChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub txtExtra3_EditValueChanged(sender As Object, e As EventArgs) Handles txtExtra3.EditValueChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub txtPayToName_EditValueChanged(sender As Object, e As EventArgs) Handles txtPayToName.EditValueChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    ''' <summary>
    ''' Calls SearchNPI with the entered NPI, full name, city, state and ZIP, passing empty strings
    ''' as its second and third arguments. What follows depends on the row count: one row is copied
    ''' into the main fields, several go into the splitNPISearch grid for cmdUseSelectedNPI_Click,
    ''' and zero rows change nothing.
    ''' </summary>
    Private Sub Perform_MagicFill()
        Dim tblMagic As New DataTable("RESULTS")
        tblMagic = SearchNPI(txtNPI.Text, "", "", txtFullName.Text, txtCity.Text, txtState.Text, txtZip.Text)
        If tblMagic.Rows.Count = 1 Then
            ' An empty OrganizationName selects the individual format FirstName LastName,
            ' Credential, so Ann, Lee and MD give Ann Lee, MD. Convert.ToString turns DBNull into
            ' an empty string, so a missing credential still leaves the trailing comma and space.
            If Convert.ToString(tblMagic.Rows(0).Item("OrganizationName")) = "" Then
                txtFullName.EditValue = Convert.ToString(tblMagic.Rows(0).Item("FirstName")) & " " & Convert.ToString(tblMagic.Rows(0).Item("LastName")) & ", " & Convert.ToString(tblMagic.Rows(0).Item("Credential"))
            Else
                txtFullName.EditValue = Convert.ToString(tblMagic.Rows(0).Item("OrganizationName"))
            End If
            ' Each assignment raises that field's EditValueChanged handler, so after a fill
            ' cmdSave follows blnCanSave.
            txtAddress1.EditValue = Convert.ToString(tblMagic.Rows(0).Item("Address1"))
            txtAddress2.EditValue = Convert.ToString(tblMagic.Rows(0).Item("Address2"))
            txtCity.EditValue = Convert.ToString(tblMagic.Rows(0).Item("City"))
            txtState.EditValue = Convert.ToString(tblMagic.Rows(0).Item("State"))
            txtZip.EditValue = Convert.ToString(tblMagic.Rows(0).Item("PostalCode"))
            txtNPI.EditValue = Convert.ToString(tblMagic.Rows(0).Item("NPI"))
            txtTaxonomy.EditValue = Convert.ToString(tblMagic.Rows(0).Item("PrimaryTaxonomy"))
            ' Phone and fax are passed through RemoveNonNumeric and set through Text rather than
            ' EditValue.
            txtPhone.Text = RemoveNonNumeric(Convert.ToString(tblMagic.Rows(0).Item("Phone")))
            txtFax.Text = RemoveNonNumeric(Convert.ToString(tblMagic.Rows(0).Item("Fax")))
            ' Collapsing hides any match list left over from an earlier multi-row search.
            Me.splitNPISearch.Collapsed = True
        ElseIf tblMagic.Rows.Count > 1 Then
            ' The whole result table becomes the grid's data source, and BestFitColumns sizes the
            ' columns to the returned values before the panel opens.
            GridNPISearch.DataSource = tblMagic
            Me.viewNPISearch.BestFitColumns()
            splitNPISearch.Collapsed = False
        End If
    End Sub

    ''' <summary>
    ''' Copies the chosen lookup row into the main fields with the same field mapping as
    ''' Perform_MagicFill. Each selected row overwrites the one before, so with several selected the
    ''' last one processed wins.
    ''' </summary>
    Private Sub cmdUseSelectedNPI_Click(sender As Object, e As EventArgs) Handles cmdUseSelectedNPI.Click
        If viewNPISearch.SelectedRowsCount > 0 Then
            Dim iRows() As Integer = viewNPISearch.GetSelectedRows
            For Each i As Integer In iRows
                ' Negative handles in a DevExpress grid view are not data rows, so they are
                ' skipped.
                If i >= 0 Then
                    Dim strTaxonomy = Me.viewNPISearch.GetRowCellValue(i, "")
                    If Convert.ToString(viewNPISearch.GetRowCellValue(i, "OrganizationName")) = "" Then
                        txtFullName.EditValue = Convert.ToString(viewNPISearch.GetRowCellValue(i, "FirstName")) & " " & Convert.ToString(viewNPISearch.GetRowCellValue(i, "LastName")) & ", " & Convert.ToString(viewNPISearch.GetRowCellValue(i, "Credential"))
                    Else
                        txtFullName.EditValue = Convert.ToString(viewNPISearch.GetRowCellValue(i, "OrganizationName"))
                    End If
                    txtAddress1.EditValue = Convert.ToString(viewNPISearch.GetRowCellValue(i, "Address1"))
                    txtAddress2.EditValue = Convert.ToString(viewNPISearch.GetRowCellValue(i, "Address2"))
                    txtCity.EditValue = Convert.ToString(viewNPISearch.GetRowCellValue(i, "City"))
                    txtState.EditValue = Convert.ToString(viewNPISearch.GetRowCellValue(i, "State"))
                    txtZip.EditValue = Convert.ToString(viewNPISearch.GetRowCellValue(i, "PostalCode"))
                    txtNPI.EditValue = Convert.ToString(viewNPISearch.GetRowCellValue(i, "NPI"))
                    txtTaxonomy.EditValue = Convert.ToString(viewNPISearch.GetRowCellValue(i, "PrimaryTaxonomy"))
                    txtPhone.Text = RemoveNonNumeric(Convert.ToString(viewNPISearch.GetRowCellValue(i, "Phone")))
                    Me.txtFax.Text = RemoveNonNumeric(Convert.ToString(viewNPISearch.GetRowCellValue(i, "Fax")))
                End If
            Next
            ' The panel collapses even when only non-data rows were selected and nothing was
            ' copied.
            splitNPISearch.Collapsed = True
        End If
    End Sub
    ''' <summary>
    ''' Enables cmdMagicFill when at least two of the seven main fields are non-blank, checked only
    ''' while tblPractice has no rows; otherwise the button keeps its state. Whitespace-only text
    ''' counts as blank. For example NPI plus ZIP gives iCount 2 and enables the button, while NPI
    ''' alone gives 1 and disables it.
    ''' </summary>
    Private Sub SeeIfWeShouldEnableMagicFill()
        If tblPractice.Rows.Count = 0 Then
            'Check To see if at least 2 out of the following 7 fields have something in them - give the option to magic fill
            Dim iCount As Integer = 0
            If String.IsNullOrWhiteSpace(txtAddress1.Text) = False Then
                iCount += 1
            End If
            If String.IsNullOrWhiteSpace(txtAddress2.Text) = False Then
                iCount += 1
            End If
            If String.IsNullOrWhiteSpace(txtCity.Text) = False Then
                iCount += 1
            End If
            If String.IsNullOrWhiteSpace(txtFullName.Text) = False Then
                iCount += 1
            End If
            If String.IsNullOrWhiteSpace(txtNPI.Text) = False Then
                iCount += 1
            End If
            If String.IsNullOrWhiteSpace(txtState.Text) = False Then
                iCount += 1
            End If
            If String.IsNullOrWhiteSpace(txtZip.Text) = False Then
                iCount += 1
            End If
            If iCount > 1 Then
                cmdMagicFill.Enabled = True
            Else
                cmdMagicFill.Enabled = False
            End If
        End If
    End Sub
    ''' <summary>
    ''' Cancelling the move while the panel is collapsed stops a splitter drag from revealing the
    ''' match grid. In this code the panel is opened by Perform_MagicFill when several matches come
    ''' back.
    ''' </summary>
    Private Sub splitNPISearch_SplitterMoving(sender As Object, e As DevExpress.XtraEditors.SplitMovingEventArgs) Handles splitNPISearch.SplitterMoving
        If Me.splitNPISearch.Collapsed = True Then
            e.Cancel = True
        End If
    End Sub
End Class
