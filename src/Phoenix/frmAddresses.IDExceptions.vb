' Event handlers for the address form: moving to a record through a lookup dialog, saving and
' loading the layout as XML, tracking unsaved edits, filling city and state from a ZIP code,
' building a QCODE not yet used in ADDRESS, and maintaining the ID_EXCEPTIONS rows tied to the
' current address. The Save button's Enabled state serves as the dirty flag. Most field-change
' handlers set it from blnCanSave, and the lookup handler reads it. Exception editing runs in a
' fixed order: ClearExceptionsFields or EditIDException sets iExceptionUID, cmdExOK_Click uses it
' to choose INSERT or UPDATE, and LoadExceptions then rebuilds the grid. All SQL goes through the
' shared connection cnLocal.
Imports System.Data.SqlClient
Imports System.IO
Imports DevExpress.XtraBars.Docking2010
Imports DevExpress.XtraEditors.ButtonPanel
Imports DevExpress.XtraLayout
Imports DevExpress.XtraLayout.Utils

Partial Public Class frmAddresses
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Moves to another ADDRESS row of the current type. An enabled Save button means there are
    ''' unsaved edits, so the user can save first (Yes), discard them (No) or stay on the record
    ''' (Cancel).
    ''' </summary>
    Private Sub cmdLookup_Click(sender As Object, e As EventArgs) Handles cmdLookup.Click
        If cmdSave.Enabled = True Then
            Select Case MsgBox("You have made changes to this record. Would you like to save first?", MsgBoxStyle.YesNoCancel, "Save changes?")
                Case MsgBoxResult.Yes
                    Call SaveFields()
                    ' Save still being enabled after SaveFields means the save did not go through,
                    ' so the lookup is abandoned and the edits are kept.
                    If cmdSave.Enabled = True Then Exit Sub
                Case MsgBoxResult.Cancel
                    Exit Sub
            End Select
        End If

        ' Single quotes in sAddressType are doubled so the value stays a valid string literal
        ' inside the query. QCODE is the column handed back as the lookup result.
        frmLookup2.InitializeValues("SELECT QCODE, FULL_NAME, ADDRESS1, CITY, STATE, ZIP, PHONE, FAX, NPI FROM ADDRESS WHERE ADDRESS_TYPE='" & Replace(sAddressType, "'", "''") & "' ORDER BY QCODE", Me, "QCODE", "Please Select an Address", "")

        Dim oRow As DataRow

        If frmLookup2.ShowDialog = DialogResult.OK Then
            ' The chosen QCODE comes back through gloLookupResult. Rows.Find matches against
            ' tblAddress's primary key, so the trimmed value must be that key's value. When no row
            ' matches, the form stays on the current record.
            oRow = tblAddress.Rows.Find(gloLookupResult.ToString.Trim)
            If IsNothing(oRow) = False Then
                ' The form tracks its current record by position in tblAddress, not by holding the
                ' row itself.
                iCurrentRow = tblAddress.Rows.IndexOf(oRow)
                FillFields()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Captures the current layout as an XML string and hands it, with iCurrentLayoutUID, to
    ''' frmLayouts in Save mode. The file in the shared application-data folder is only a staging
    ''' point for turning the layout into text.
    ''' </summary>
    Private Sub mnuSaveLayout_Click(sender As Object, e As EventArgs) Handles mnuSaveLayout.Click
        Dim sPhoenix, sPath As String


        sPhoenix = EndingSlash(Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData)) & "SELRABEX\Phoenix"

        sPath = sPhoenix & "\Layout.xml"

        Dim sXML As String = ""

        If Directory.Exists(sPhoenix) = False Then
            Directory.CreateDirectory(sPhoenix)
        End If

        ' Any earlier file is deleted first, so the text read back below comes only from this
        ' save.
        If System.IO.File.Exists(sPath) = True Then
            System.IO.File.Delete(sPath)
        End If

        LayoutControlAddresses.SaveLayoutToXml(sPath)
        sXML = System.IO.File.ReadAllText(sPath)

        ' frmLayouts receives the XML text itself, not the file path.
        frmLayouts.InitializeValues("Save", Me, iCurrentLayoutUID, sXML)
        frmLayouts.ShowDialog()

    End Sub

    ''' <summary>
    ''' In Load mode, frmLayouts reports the chosen layout's UID by writing it into this form's Tag.
    ''' A cancelled dialog or a non-numeric Tag leaves iLayoutUID at -1, and nothing is loaded.
    ''' </summary>
    Private Sub mnuLoadLayout_Click(sender As Object, e As EventArgs) Handles mnuLoadLayout.Click
        Dim iLayoutUID As Integer = -1
        Dim sXML As String = ""

        frmLayouts.InitializeValues("Load", Me, -1, "")
        If frmLayouts.ShowDialog = DialogResult.OK Then
            If IsNumeric(Me.Tag) Then iLayoutUID = CType(Me.Tag, Integer)
        End If
        If iLayoutUID > -1 Then
            ' Remembered so that a later Save passes the same UID to frmLayouts.
            iCurrentLayoutUID = iLayoutUID
            Using myCommand As New SqlCommand("SELECT XML FROM FORM_LAYOUTS WHERE UID = @UID;", cnLocal)
                myCommand.Parameters.AddWithValue("@UID", iLayoutUID)
                Try
                    Using MyReader As SqlDataReader = myCommand.ExecuteReader
                        ' When no row matches, sXML stays empty. When the query fails, the message
                        ' is shown and the empty string is still passed to LoadThisXMLLayout.
                        While MyReader.Read
                            sXML = MyReader(0)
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
    ''' This handler and the similar ones below set Save's enabled state to blnCanSave. An edit
    ''' therefore marks the record dirty only when blnCanSave is True, and cmdLookup_Click checks
    ''' that state before leaving the record.
    ''' </summary>
    Private Sub txtFullName_TextChanged(sender As Object, e As EventArgs) Handles txtFullName.TextChanged
        cmdSave.Enabled = blnCanSave
    End Sub



    Private Sub txtInsAddress1_TextChanged(sender As Object, e As EventArgs) Handles txtAddress1.TextChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub txtInsAddress2_TextChanged(sender As Object, e As EventArgs) Handles txtAddress2.TextChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub chkInactive_CheckedChanged(sender As Object, e As EventArgs) Handles chkInactive.CheckedChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub txtInsZip_TextChanged(sender As Object, e As EventArgs) Handles txtZip.TextChanged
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
    ''' One handler serves both the home and work email boxes.
    ''' </summary>
    Private Sub txtHomeEmail_TextChanged(sender As Object, e As EventArgs) Handles txtHomeEmail.TextChanged, txtWorkEmail.TextChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub txtLastName_TextChanged(sender As Object, e As EventArgs) Handles txtLastName.TextChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub txtFirstName_TextChanged(sender As Object, e As EventArgs) Handles txtFirstName.TextChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub txtMiddleName_TextChanged(sender As Object, e As EventArgs) Handles txtMiddleName.TextChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub txtExtension_TextChanged(sender As Object, e As EventArgs) Handles txtExtension.TextChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub txtID1_TextChanged(sender As Object, e As EventArgs) Handles txtID1.TextChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub txtID2_TextChanged(sender As Object, e As EventArgs) Handles txtID2.TextChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub txtMobile_TextChanged(sender As Object, e As EventArgs) Handles txtMobile.TextChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub txtNPI_TextChanged(sender As Object, e As EventArgs) Handles txtNPI.TextChanged
        cmdSave.Enabled = blnCanSave
    End Sub


    Private Sub txtQCode_TextChanged(sender As Object, e As EventArgs) Handles txtQCode.TextChanged
        cmdSave.Enabled = blnCanSave
    End Sub
    Private Sub txtTaxonomy_TextChanged(sender As Object, e As EventArgs) Handles txtTaxonomy.TextChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    ''' <summary>
    ''' City and state are filled from the ZIP only when both are still blank (a state shorter than
    ''' two characters counts as blank) and at least five characters were typed. Only the first five
    ''' are looked up, so "12345-6789" is sent as "12345".
    ''' </summary>
    Private Sub txtZip_LostFocus(sender As Object, e As EventArgs) Handles txtZip.LostFocus

        If txtCity.Text.Length = 0 And txtState.Text.Length < 2 Then
            If txtZip.Text.Length > 4 Then
                Dim sReturn As String
                Dim sParts() As String

                sReturn = GetCityStateFromZip(txtZip.Text.Substring(0, 5))

                ' An empty reply means the lookup found nothing. blnUpdateZip records that for
                ' code elsewhere in the form.
                If sReturn = "" Then
                    blnUpdateZip = True
                Else
                    ' The reply is the city and state separated by Chr(30), so Split gives
                    ' sParts(0) = city and sParts(1) = state.
                    sParts = Split(sReturn, Chr(30))
                    txtState.Text = sParts(1)
                    txtCity.Text = sParts(0)
                    ' Focus moves to the filled city with its text selected, so typing immediately
                    ' replaces it.
                    txtCity.Focus()
                    txtCity.SelectAll()
                End If
            End If
        End If
    End Sub

    Private Sub mnuCustomizeLayout_Click(sender As Object, e As EventArgs) Handles mnuCustomizeLayout.Click
        LayoutControlAddresses.ShowCustomizationForm()
    End Sub
    ''' <summary>
    ''' Hides the detail panel without writing anything. The fields keep their values until the next
    ''' Add or Edit resets them.
    ''' </summary>
    Private Sub cmdExCancel_Click(sender As Object, e As EventArgs) Handles cmdExCancel.Click
        lcgExceptionDetails.Visibility = LayoutVisibility.Never
    End Sub

    ''' <summary>
    ''' Writes the detail panel to ID_EXCEPTIONS. An iExceptionUID above -1 means EditIDException
    ''' loaded an existing row, which is updated. A value of -1, set by ClearExceptionsFields, means
    ''' a new row is inserted.
    ''' </summary>
    Private Sub cmdExOK_Click(sender As Object, e As EventArgs) Handles cmdExOK.Click
        If iExceptionUID > -1 Then
            'UPDATE
            Using myCommand As New SqlCommand("UPDATE [ID_EXCEPTIONS] SET [INSURANCE] = @INSURANCEUID,[INSURANCE_CATEGORY] = @INSURANCE_CATEGORY_UID,[NPI] = @NPI,[TAXONOMY] = @TAXONOMY,[QUALIFIER1] = @QUALIFIER1,[ID1] = @ID1,[QUALIFIER2] = @QUALIFIER2,[ID2] = @ID2 WHERE UID=@UID", cnLocal)
                ' Lookup EditValues are passed as they stand, so a lookup left at the empty string
                ' set by ClearExceptionsFields is sent as an empty string.
                myCommand.Parameters.AddWithValue("@INSURANCEUID", sluExInsurance.EditValue)
                myCommand.Parameters.AddWithValue("@INSURANCE_CATEGORY_UID", sluExInsuranceCategory.EditValue)
                myCommand.Parameters.AddWithValue("@NPI", txtEXNPI.Text)
                myCommand.Parameters.AddWithValue("@TAXONOMY", txtExTaxonomy.Text)
                myCommand.Parameters.AddWithValue("@QUALIFIER1", lupExQ1.EditValue)
                myCommand.Parameters.AddWithValue("@ID1", txtExID1.Text)
                myCommand.Parameters.AddWithValue("@QUALIFIER2", lupExQ2.EditValue)
                myCommand.Parameters.AddWithValue("@ID2", txtExID2.Text)
                myCommand.Parameters.AddWithValue("@UID", iExceptionUID)
                Try
                    myCommand.ExecuteNonQuery()
                Catch ex As Exception
                    MsgBox(ex.Message)
                    ' On failure the panel stays open with the user's input, so the entry can be
                    ' corrected and OK pressed again.
                    Exit Sub
                End Try
            End Using
        Else
            'INSERT 
            Dim sSQL As String = "INSERT INTO [ID_EXCEPTIONS] ([ID_TYPE], [ADDRESS_UID],[INSURANCE],[INSURANCE_CATEGORY],[NPI],[TAXONOMY],[QUALIFIER1],[ID1],[QUALIFIER2],[ID2])"
            sSQL = sSQL & " VALUES (@IDTYPE, @ADDRESS_UID,@INSURANCEUID,@INSURANCE_CATEGORY_UID,@NPI,@TAXONOMY,@QUALIFIER1,@ID1,@QUALIFIER2,@ID2)"

            Using myCommand As New SqlCommand(sSQL, cnLocal)
                ' A new exception is tied to the current record by iAddressUID and to the address
                ' type through ID_TYPE. LoadExceptions filters on the same pair.
                myCommand.Parameters.AddWithValue("@IDTYPE", sAddressType)
                myCommand.Parameters.AddWithValue("@ADDRESS_UID", iAddressUID)
                myCommand.Parameters.AddWithValue("@INSURANCEUID", sluExInsurance.EditValue)
                myCommand.Parameters.AddWithValue("@INSURANCE_CATEGORY_UID", sluExInsuranceCategory.EditValue)
                myCommand.Parameters.AddWithValue("@NPI", txtEXNPI.Text)
                myCommand.Parameters.AddWithValue("@TAXONOMY", txtExTaxonomy.Text)
                myCommand.Parameters.AddWithValue("@QUALIFIER1", lupExQ1.EditValue)
                myCommand.Parameters.AddWithValue("@ID1", txtExID1.Text)
                myCommand.Parameters.AddWithValue("@QUALIFIER2", lupExQ2.EditValue)
                myCommand.Parameters.AddWithValue("@ID2", txtExID2.Text)
                Try
                    myCommand.ExecuteNonQuery()
                Catch ex As Exception
                    MsgBox(ex.Message)
                    Exit Sub
                End Try
            End Using
        End If
        ' Reached only after a successful write. The grid is then rebuilt from the database and
        ' the panel is closed.
        cmdSave.Enabled = blnCanSave
        LoadExceptions()
        lcgExceptionDetails.Visibility = LayoutVisibility.Never
    End Sub

    ''' <summary>
    ''' Dispatches the group header's four custom buttons by position: 0 Add, 1 Duplicate, 2 Edit, 3
    ''' Delete. Duplicate, Edit and Delete act on the first selected grid row and do nothing when no
    ''' row is selected.
    ''' </summary>
    Private Sub lcgIDExceptions_CustomButtonClick(sender As Object, e As BaseButtonEventArgs) Handles lcgIDExceptions.CustomButtonClick
        If e.Button Is lcgIDExceptions.CustomHeaderButtons(0) Then
            'Header Add
            ClearExceptionsFields()
            ' Clearing the fields sets iExceptionUID to -1, so the next OK inserts. The group is
            ' expanded before the detail panel is shown.
            If lcgIDExceptions.Expanded = False Then
                lcgIDExceptions.Expanded = True
            End If
            lcgExceptionDetails.Visibility = LayoutVisibility.Always
        ElseIf e.Button Is lcgIDExceptions.CustomHeaderButtons(1) Then
            'Header duplicate
            If flxIDExceptions.SelectedRows.Count > 0 Then
                Dim iReturn As Integer

                ' The copy is made in one server-side INSERT ... SELECT keyed on the selected
                ' row's UID. It also carries over PROVIDER_UID and PRACTICE_UID, which the detail
                ' panel never edits.
                Dim sSQL As String = "INSERT INTO [ID_EXCEPTIONS] ([ID_TYPE],[ADDRESS_UID],[PROVIDER_UID],[PRACTICE_UID],[INSURANCE],[INSURANCE_CATEGORY],[NPI],[TAXONOMY],[QUALIFIER1],[ID1],[QUALIFIER2],[ID2])"
                sSQL = sSQL & " SELECT [ID_TYPE],[ADDRESS_UID],[PROVIDER_UID],[PRACTICE_UID],[INSURANCE],[INSURANCE_CATEGORY],[NPI],[TAXONOMY],[QUALIFIER1],[ID1],[QUALIFIER2],[ID2] FROM ID_EXCEPTIONS WHERE UID=@UID"

                Using myCommand As New SqlCommand(sSQL, cnLocal)
                    myCommand.Parameters.AddWithValue("@UID", flxIDExceptions.SelectedRows(0).Cells(colUID.Index).Value)
                    iReturn = myCommand.ExecuteNonQuery
                End Using

                LoadExceptions()
            End If

        ElseIf e.Button Is lcgIDExceptions.CustomHeaderButtons(2) Then
            'Header Edit
            If flxIDExceptions.SelectedRows.Count > 0 Then
                EditIDException(CType(flxIDExceptions.SelectedRows(0).Cells(colUID.Index).Value, Integer))
            End If
        ElseIf e.Button Is lcgIDExceptions.CustomHeaderButtons(3) Then
            'Header Delete
            If flxIDExceptions.SelectedRows.Count > 0 Then
                ' The style flags add up to the Yes/No/Cancel button set (AbortRetryIgnore 2 +
                ' OkCancel 1 = YesNoCancel 3). The third button, Cancel, is the default, and only
                ' an explicit Yes deletes.
                If MsgBox("Are you sure you wish to delete this ID exception? This cannot be undone!", MsgBoxStyle.AbortRetryIgnore + MsgBoxStyle.DefaultButton3 + MsgBoxStyle.OkCancel, "Confirm Delete") = MsgBoxResult.Yes Then

                    Using myCommand As New SqlCommand("DELETE FROM ID_EXCEPTIONS WHERE UID=@UID", cnLocal)
                        myCommand.Parameters.AddWithValue("@UID", flxIDExceptions.SelectedRows(0).Cells(colUID.Index).Value)
                        myCommand.ExecuteNonQuery()
                    End Using
                    ' The row is removed from the grid directly instead of reloading from the
                    ' database.
                    flxIDExceptions.Rows.RemoveAt(flxIDExceptions.SelectedRows(0).Index)
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Loads one ID_EXCEPTIONS row into the detail panel and opens it. iExceptionUID is set only
    ''' when the row is actually read, which makes the next OK in cmdExOK_Click an UPDATE of that
    ''' row.
    ''' </summary>
    Private Sub EditIDException(iUID As Integer)
        Dim sSQL As String = "SELECT * FROM ID_EXCEPTIONS WHERE UID=@UID"
        Using myCommand As New SqlCommand(sSQL, cnLocal)
            Try
                myCommand.Parameters.AddWithValue("@UID", iUID)
                Using oSQLReader As SqlDataReader = myCommand.ExecuteReader
                    While oSQLReader.Read
                        txtExID1.Text = oSQLReader.Item("ID1").ToString
                        txtEXNPI.Text = oSQLReader.Item("NPI").ToString
                        txtExID2.Text = oSQLReader.Item("ID2").ToString
                        txtExTaxonomy.Text = oSQLReader.Item("TAXONOMY").ToString
                        ' Qualifiers are loaded as strings, so a NULL qualifier becomes an empty
                        ' string.
                        lupExQ1.EditValue = Convert.ToString(oSQLReader.Item("QUALIFIER1").ToString)
                        lupExQ2.EditValue = Convert.ToString(oSQLReader.Item("QUALIFIER2").ToString)
                        sluExInsurance.EditValue = oSQLReader.Item("INSURANCE")
                        sluExInsuranceCategory.EditValue = oSQLReader.Item("INSURANCE_CATEGORY")
                        iExceptionUID = iUID
                        ' Filling the controls fires their change handlers, which enable OK.
                        ' Disabling it last leaves OK off until the user really edits something.
                        cmdExOK.Enabled = False
                    End While
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Using
        ' The panel is shown even when the read failed or found no row.
        lcgExceptionDetails.Visibility = LayoutVisibility.Always
    End Sub

    Private Sub LoadExceptions()

        ' LEFT OUTER JOINs keep exceptions whose insurance or category is unset. Such rows show a
        ' blank code instead of being dropped.
        Dim sSQL As String = "SELECT ID_EXCEPTIONS.*, Insurance.QCODE as INSURANCE_CODE, PICKLIST_ITEMS.QCODE AS INSURANCE_CATEGORY_CODE FROM ID_EXCEPTIONS LEFT OUTER JOIN Insurance ON ID_EXCEPTIONS.INSURANCE = Insurance.UID LEFT OUTER JOIN  PICKLIST_ITEMS ON ID_EXCEPTIONS.INSURANCE_CATEGORY = PICKLIST_ITEMS.UID "
        sSQL = sSQL & " WHERE (ID_EXCEPTIONS.ADDRESS_UID = @UID AND ID_TYPE = @IDTYPE)"

        ' Clearing first means rows from a previous address or an earlier load never mix with the
        ' new ones.
        flxIDExceptions.Rows.Clear()

        Dim oNewRowe As DataGridViewRow

        Using myCommand As New SqlCommand(sSQL, cnLocal)
            myCommand.Parameters.AddWithValue("@IDTYPE", sAddressType)
            Try

                myCommand.Parameters.AddWithValue("@UID", iAddressUID)
                Using oSQLReader As SqlDataReader = myCommand.ExecuteReader
                    While oSQLReader.Read
                        oNewRowe = New DataGridViewRow

                        ' CreateCells gives the new row one cell per grid column, so each cell can
                        ' be addressed by its column's Index.
                        oNewRowe.CreateCells(flxIDExceptions)

                        oNewRowe.Cells(colUID.Index).Value = oSQLReader.Item("UID")
                        oNewRowe.Cells(colID1.Index).Value = oSQLReader.Item("ID1").ToString
                        oNewRowe.Cells(colID2.Index).Value = oSQLReader.Item("ID2").ToString
                        oNewRowe.Cells(colInsCategory.Index).Value = oSQLReader.Item("INSURANCE_CATEGORY_CODE")
                        oNewRowe.Cells(colInsuranceCompany.Index).Value = oSQLReader.Item("INSURANCE_CODE")
                        oNewRowe.Cells(colQualifier1.Index).Value = oSQLReader.Item("QUALIFIER1")
                        oNewRowe.Cells(colQualifier2.Index).Value = oSQLReader.Item("QUALIFIER2")
                        oNewRowe.Cells(colNPI.Index).Value = oSQLReader.Item("NPI")
                        oNewRowe.Cells(colTaxonomy.Index).Value = oSQLReader.Item("TAXONOMY")

                        flxIDExceptions.Rows.AddRange(New DataGridViewRow() {oNewRowe})
                    End While
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Using
        ' The group is expanded when exceptions exist, but it is never collapsed here when there
        ' are none.
        If flxIDExceptions.RowCount > 0 Then
            lcgIDExceptions.Expanded = True
        End If

    End Sub

    ''' <summary>
    ''' Resets the detail panel for a new exception. An iExceptionUID of -1 makes the next OK an
    ''' INSERT. OK is disabled last because the assignments above fire handlers that enable it.
    ''' </summary>
    Private Sub ClearExceptionsFields()
        txtExID1.Text = ""
        txtEXNPI.Text = ""
        txtExID2.Text = ""
        txtExTaxonomy.Text = ""
        lupExQ1.EditValue = ""
        lupExQ2.EditValue = ""
        sluExInsurance.EditValue = ""
        sluExInsuranceCategory.EditValue = ""
        iExceptionUID = -1
        cmdExOK.Enabled = False
    End Sub

    ''' <summary>
    ''' Any change in the detail panel enables OK. EditIDException and ClearExceptionsFields switch
    ''' it off again after filling the fields.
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

    Private Sub txtExTaxonomy_TextChanged(sender As Object, e As EventArgs) Handles txtExTaxonomy.TextChanged
        cmdExOK.Enabled = True
    End Sub

    Private Sub lupExQ1_EditValueChanged(sender As Object, e As EventArgs) Handles lupExQ1.EditValueChanged
        cmdExOK.Enabled = True
    End Sub

    Private Sub txtExID1_TextChanged(sender As Object, e As EventArgs) Handles txtExID1.TextChanged
        cmdExOK.Enabled = True
    End Sub

    Private Sub txtExID2_TextChanged(sender As Object, e As EventArgs) Handles txtExID2.TextChanged
        cmdExOK.Enabled = True
    End Sub

    Private Sub lupExQ2_EditValueChanged(sender As Object, e As EventArgs) Handles lupExQ2.EditValueChanged
        cmdExOK.Enabled = True
    End Sub

    ''' <summary>
    ''' txtExID2 has both its TextChanged and EditValueChanged events wired to enable OK.
    ''' </summary>
    Private Sub txtExID2_EditValueChanged(sender As Object, e As EventArgs) Handles txtExID2.EditValueChanged
        cmdExOK.Enabled = True
    End Sub

    ''' <summary>
    ''' Acts on the selected row rather than on the row index of the clicked cell.
    ''' </summary>
    Private Sub flxIDExceptions_CellContentDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles flxIDExceptions.CellContentDoubleClick
        'EXCEPTION DOUBLE CLICKED
        If flxIDExceptions.SelectedRows.Count > 0 Then
            EditIDException(CType(flxIDExceptions.SelectedRows(0).Cells(colUID.Index).Value, Integer))
        End If
    End Sub

    Private Sub cmdSave_Click(sender As Object, e As EventArgs) Handles cmdSave.Click
        SaveFields()
    End Sub

    Private Sub txtNPI_LostFocus(sender As Object, e As EventArgs) Handles txtNPI.LostFocus
        ' Only for a new record (iAddressUID = -1): leaving the box with a ten-character NPI while
        ' no full name has been entered yet calls Perform_MagicFill.
        If iAddressUID = -1 Then
            If txtNPI.Text.Length = 10 And txtFullName.Text = "" Then Perform_MagicFill()
        End If
    End Sub

    ''' <summary>
    ''' Builds the initials of the first, optional middle and last names. John Q Smith gives "JQS",
    ''' and Jane Smith gives "JS". First and last names must be non-empty, or Substring throws.
    ''' </summary>
    Private Function AutoCreateQCode() As String
        Dim sQCode As String = ""
        Dim sList As New List(Of String)
        'Take first letter of first and last, 
        If txtMiddleName.Text <> "" Then
            sQCode = txtFirstName.Text.Substring(0, 1) & txtMiddleName.Text.Substring(0, 1) & txtLastName.Text.Substring(0, 1)
        Else
            sQCode = txtFirstName.Text.Substring(0, 1) & txtLastName.Text.Substring(0, 1)
        End If


        ' Uniqueness is checked against ADDRESS only.
        Using myCommand As New SqlCommand("SELECT QCODE FROM ADDRESS ORDER BY QCODE", cnLocal)
            myCommand.Parameters.AddWithValue("@ZIP", txtZip.Text)
            Try
                ' QCODEs from every ADDRESS row, of all types, are read into memory. A read error
                ' shows the message and returns an empty string.
                Using MyReader As SqlDataReader = myCommand.ExecuteReader
                    While MyReader.Read

                        sList.Add(MyReader.Item(0).ToString)

                    End While

                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
                Return ""
            End Try
        End Using

        If sList.Contains(sQCode) = False Then
            AutoCreateQCode = sQCode
        Else

            ' When the initials are taken, the lowest free numeric suffix is appended: with "JS"
            ' and "JS0" taken, the result is "JS1". If every suffix from 0 through 9999 is taken,
            ' the loop ends without a match and the bare initials are returned.
            For i = 0 To 9999

                If sList.Contains(sQCode & CStr(i)) Then
                Else
                    sQCode = sQCode & CStr(i)
                    Exit For
                End If
            Next


            AutoCreateQCode = sQCode
        End If
    End Function

    Private Sub chkInactive_EditValueChanged(sender As Object, e As EventArgs) Handles chkInactive.EditValueChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub lupQualifier1_EditValueChanged(sender As Object, e As EventArgs) Handles lupQualifier1.EditValueChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub lupQualifier2_EditValueChanged(sender As Object, e As EventArgs) Handles lupQualifier2.EditValueChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub txtNPI_EditValueChanged(sender As Object, e As EventArgs) Handles txtNPI.EditValueChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    ''' <summary>
    ''' Keeps the window title as the address type's label plus the full name. An address type other
    ''' than R, F, A, E or O leaves the title unchanged.
    ''' </summary>
    Private Sub txtFullName_EditValueChanged(sender As Object, e As EventArgs) Handles txtFullName.EditValueChanged

        Select Case sAddressType
            Case "R" 'providing
                Me.Text = "Referring Providers - " & txtFullName.Text
            Case "F" 'Facility
                Me.Text = "Facilities - " & txtFullName.Text
            Case "A" 'Attorney
                Me.Text = "Attorneys - " & txtFullName.Text
            Case "E" 'Employer
                Me.Text = "Employers - " & txtFullName.Text
            Case "O" 'ORF
                Me.Text = "Other Address - " & txtFullName.Text
        End Select

        ' The name and address handlers also call SeeIfWeShouldEnableMagicFill before setting
        ' Save's state.
        SeeIfWeShouldEnableMagicFill()

        cmdSave.Enabled = blnCanSave
    End Sub

    ''' <summary>
    ''' Just clicking the QCODE box sets Save's state from blnCanSave, even when nothing is typed.
    ''' </summary>
    Private Sub txtQCode_Click(sender As Object, e As EventArgs) Handles txtQCode.Click
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub txtLastName_EditValueChanged(sender As Object, e As EventArgs) Handles txtLastName.EditValueChanged
        SeeIfWeShouldEnableMagicFill()


        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub txtFirstName_EditValueChanged(sender As Object, e As EventArgs) Handles txtFirstName.EditValueChanged
        SeeIfWeShouldEnableMagicFill()

        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub txtMiddleName_EditValueChanged(sender As Object, e As EventArgs) Handles txtMiddleName.EditValueChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub txtAddress1_EditValueChanged(sender As Object, e As EventArgs) Handles txtAddress1.EditValueChanged
        SeeIfWeShouldEnableMagicFill()
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub txtAddress2_EditValueChanged(sender As Object, e As EventArgs) Handles txtAddress2.EditValueChanged
        SeeIfWeShouldEnableMagicFill()
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub txtZip_EditValueChanged(sender As Object, e As EventArgs) Handles txtZip.EditValueChanged
        SeeIfWeShouldEnableMagicFill()
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub txtCity_EditValueChanged(sender As Object, e As EventArgs) Handles txtCity.EditValueChanged
        SeeIfWeShouldEnableMagicFill()
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub txtState_EditValueChanged(sender As Object, e As EventArgs) Handles txtState.EditValueChanged
        SeeIfWeShouldEnableMagicFill()
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub txtPhone_EditValueChanged(sender As Object, e As EventArgs) Handles txtPhone.EditValueChanged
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

    Private Sub txtID1_EditValueChanged(sender As Object, e As EventArgs) Handles txtID1.EditValueChanged
        cmdSave.Enabled = blnCanSave
    End Sub
End Class
