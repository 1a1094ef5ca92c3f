' Code-behind for the practice form: it saves the single practice record, saves and loads the
' form's layout, autofills city and state from a ZIP code, and edits ID exception rows. SaveFields
' checks the name and the connection, then branches. When tblPractice is empty it inserts one new
' row. Otherwise it calls UpdateField once per column, and each call writes only a changed value
' and adds a line to sAuditDetails, which the edit audit entry then records. The change handlers
' and the exception editor set cmdSave.Enabled from blnCanSave, and a successful SaveFields
' disables it again.
Imports System.IO
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors
Imports DevExpress.XtraLayout

Partial Public Class frmPractice
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Saves the form to the PRACTICE table: a row count of zero in tblPractice means insert, and
    ''' any row means update. Both early exits show a message and leave cmdSave enabled, so the user
    ''' can retry.
    ''' </summary>
    Private Sub SaveFields()
        If txtFullName.Text = "" Then
            MsgBox("We Cannot Save this Practice without at least a name.", , "Save Failed")
            Exit Sub
        End If
        ' The connection is only checked here, not reopened, so nothing is written while it is
        ' closed or broken.
        If cnLocal.State <> ConnectionState.Open Then
            MsgBox("The connection to the database has been lost. Please move to a better location or plug into a wired network to continue saving")
        Else
            'Determine Adding vs. Update
            If tblPractice.Rows.Count = 0 Then
                ' The row is added to tblPractice before the INSERT runs, so a second save on this
                ' form takes the update branch and compares against these values.
                Dim rowPractice As DataRow
                'Build INSERT Statement
                rowPractice = tblPractice.NewRow
                rowPractice.Item("NAME") = txtFullName.Text
                rowPractice.Item("ADDRESS") = txtAddress1.Text
                rowPractice.Item("ADDRESS2") = txtAddress2.Text
                rowPractice.Item("CITY") = txtCity.Text
                rowPractice.Item("STATE") = txtState.Text
                rowPractice.Item("ZIP") = txtZip.Text
                rowPractice.Item("PHONE") = txtPhone.EditValue
                rowPractice.Item("EXT") = txtExtension.Text
                rowPractice.Item("HOME_EMAIL") = txtHomeEmail.Text
                rowPractice.Item("FAX") = txtFax.EditValue
                rowPractice.Item("MOBILE") = txtMobile.Text
                rowPractice.Item("WORK_EMAIL") = txtWorkEmail.Text
                rowPractice.Item("USE_TAX_ID") = cboUseTaxID.SelectedIndex
                rowPractice.Item("SSN") = txtSSN.Text
                rowPractice.Item("TAXID") = txtTaxID.Text
                rowPractice.Item("NPI") = txtNPI.Text
                rowPractice.Item("TAXONOMY") = txtTaxonomy.Text
                rowPractice.Item("QUALIFIER1") = lupQualifier1.EditValue
                rowPractice.Item("ID1") = txtID1.Text
                rowPractice.Item("QUALIFIER2") = lupQualifier2.EditValue
                rowPractice.Item("ID2") = txtID2.Text
                rowPractice.Item("PAY_TO_NAME") = txtPayToName.EditValue
                rowPractice.Item("PAY_TO_ADDRESS1") = txtPayToAddress1.Text
                rowPractice.Item("PAY_TO_ADDRESS2") = txtPayToAddress2.Text
                rowPractice.Item("PAY_TO_CITY") = txtPayToCity.Text
                rowPractice.Item("PAY_TO_STATE") = txtPayToState.Text
                rowPractice.Item("PAY_TO_ZIP") = txtPayToZip.Text
                rowPractice.Item("PAY_TO_PHONE") = txtPayToPhone.EditValue
                rowPractice.Item("PAY_TO_FAX") = txtPayToFax.EditValue
                rowPractice.Item("EXTRA1") = txtExtra1.Text
                rowPractice.Item("EXTRA2") = txtExtra2.Text
                rowPractice.Item("EXTRA3") = txtExtra3.Text
                ' If the INSERT fails, the catch below removes this row again, which keeps
                ' tblPractice at zero rows so the next save retries the insert.
                tblPractice.Rows.Add(rowPractice)
                Dim sSQL As String
                sSQL = "INSERT INTO [PRACTICE] ([NAME],[ADDRESS],[ADDRESS2],[CITY],[STATE],[ZIP],[PHONE],[EXT],[HOME_EMAIL],[FAX],[MOBILE],[WORK_EMAIL],[USE_TAX_ID],[SSN],[TAXID],[NPI],[TAXONOMY],"
    sSQL += "[QUALIFIER1],[ID1],[QUALIFIER2],[ID2],[PAY_TO_NAME], [PAY_TO_ADDRESS1],[PAY_TO_ADDRESS2],[PAY_TO_CITY],[PAY_TO_STATE],[PAY_TO_ZIP],[PAY_TO_PHONE],[PAY_TO_FAX],[EXTRA1],[EXTRA2],[EXTRA3])"
    sSQL += " VALUES (@NAME, @ADDRESS, @ADDRESS2, @CITY, @STATE, @ZIP, @PHONE, @EXT, @HOME_EMAIL, @FAX, @MOBILE, @WORK_EMAIL, @USE_TAX_ID, @SSN, @TAXID, @NPI, @TAXONOMY, "
    sSQL += "@QUALIFIER1, @ID1, @QUALIFIER2, @ID2, @PAY_TO_NAME, @PAY_TO_ADDRESS1, @PAY_TO_ADDRESS2, @PAY_TO_CITY, @PAY_TO_STATE, @PAY_TO_ZIP, @PAY_TO_PHONE, @PAY_TO_FAX, @EXTRA1, @EXTRA2, @EXTRA3)"
                Using cmd As New SqlClient.SqlCommand(sSQL, cnLocal)
                    cmd.Parameters.AddWithValue("@NAME", txtFullName.Text)
                    cmd.Parameters.AddWithValue("@ADDRESS", txtAddress1.Text)
                    cmd.Parameters.AddWithValue("@ADDRESS2", txtAddress2.Text)
                    cmd.Parameters.AddWithValue("@CITY", txtCity.Text)
                    cmd.Parameters.AddWithValue("@STATE", txtState.Text)
                    cmd.Parameters.AddWithValue("@ZIP", txtZip.Text)
                    cmd.Parameters.AddWithValue("@PHONE", txtPhone.EditValue)
                    cmd.Parameters.AddWithValue("@EXT", txtExtension.Text)
                    cmd.Parameters.AddWithValue("@HOME_EMAIL", txtHomeEmail.Text)
                    cmd.Parameters.AddWithValue("@FAX", txtFax.EditValue)
                    cmd.Parameters.AddWithValue("@MOBILE", txtMobile.Text)
                    cmd.Parameters.AddWithValue("@WORK_EMAIL", txtWorkEmail.Text)
                    cmd.Parameters.AddWithValue("@USE_TAX_ID", cboUseTaxID.SelectedIndex)
                    cmd.Parameters.AddWithValue("@SSN", txtSSN.Text)
                    cmd.Parameters.AddWithValue("@TAXID", txtTaxID.Text)
                    cmd.Parameters.AddWithValue("@NPI", txtNPI.Text)
                    cmd.Parameters.AddWithValue("@TAXONOMY", txtTaxonomy.Text)
                    ' Convert.ToString turns an empty lookup EditValue (Nothing) into an empty
                    ' string, so the parameter always carries a string value.
                    cmd.Parameters.AddWithValue("@QUALIFIER1", Convert.ToString(lupQualifier1.EditValue))
                    cmd.Parameters.AddWithValue("@ID1", txtID1.Text)
                    cmd.Parameters.AddWithValue("@QUALIFIER2", Convert.ToString(lupQualifier2.EditValue))
                    cmd.Parameters.AddWithValue("@ID2", txtID2.Text)
                    cmd.Parameters.AddWithValue("@PAY_TO_NAME", txtPayToName.Text)
                    cmd.Parameters.AddWithValue("@PAY_TO_ADDRESS1", txtPayToAddress1.Text)
                    cmd.Parameters.AddWithValue("@PAY_TO_ADDRESS2", txtPayToAddress2.Text)
                    cmd.Parameters.AddWithValue("@PAY_TO_CITY", txtPayToCity.Text)
                    cmd.Parameters.AddWithValue("@PAY_TO_STATE", txtPayToState.Text)
                    cmd.Parameters.AddWithValue("@PAY_TO_ZIP", txtPayToZip.Text)
                    cmd.Parameters.AddWithValue("@PAY_TO_PHONE", txtPayToPhone.EditValue)
                    cmd.Parameters.AddWithValue("@PAY_TO_FAX", txtPayToFax.EditValue)
                    cmd.Parameters.AddWithValue("@EXTRA1", txtExtra1.Text)
                    cmd.Parameters.AddWithValue("@EXTRA2", txtExtra2.Text)
                    cmd.Parameters.AddWithValue("@EXTRA3", txtExtra3.Text)
                    Try
                        cmd.ExecuteNonQuery()
                    Catch ex As Exception
                        ' Exit Sub skips both the audit entry and the cmdSave disable, so a failed
                        ' insert leaves the form ready to save again.
                        tblPractice.Rows.Remove(rowPractice)
                        MsgBox(ex.Message)
                        Exit Sub
                    End Try
                End Using
                ' The add audit entry carries no field details, unlike the edit branch, which
                ' passes sAuditDetails.
                AuditTrail("PRACTICE", "A", "PRACTICE", 0, "ADDED PRACTICE DATA FOR " & txtFullName.Text, "", "", "")
            Else
                'Build UPDATE Statement

                UpdateField("NAME", txtFullName.Text)
                UpdateField("ADDRESS", txtAddress1.Text)
                UpdateField("ADDRESS2", txtAddress2.Text)
                UpdateField("CITY", txtCity.Text)
                UpdateField("STATE", txtState.Text)
                UpdateField("ZIP", txtZip.Text)
                UpdateField("PHONE", txtPhone.EditValue)
                UpdateField("EXT", txtExtension.Text)
                UpdateField("HOME_EMAIL", txtHomeEmail.Text)
                UpdateField("FAX", txtFax.EditValue)
                UpdateField("MOBILE", txtMobile.Text)
                UpdateField("WORK_EMAIL", txtWorkEmail.Text)
                UpdateField("USE_TAX_ID", cboUseTaxID.SelectedIndex)
                UpdateField("SSN", txtSSN.EditValue)
                UpdateField("TAXID", txtTaxID.Text)
                UpdateField("NPI", txtNPI.Text)
                UpdateField("TAXONOMY", txtTaxonomy.Text)
                UpdateField("QUALIFIER1", Convert.ToString(lupQualifier1.EditValue))
                UpdateField("ID1", txtID1.Text)
                UpdateField("QUALIFIER2", Convert.ToString(lupQualifier2.EditValue))
                UpdateField("ID2", txtID2.Text)
                UpdateField("PAY_TO_NAME", txtPayToName.Text)
                UpdateField("PAY_TO_ADDRESS1", txtPayToAddress1.Text)
                UpdateField("PAY_TO_ADDRESS2", txtPayToAddress2.Text)
                UpdateField("PAY_TO_CITY", txtPayToCity.Text)
                UpdateField("PAY_TO_STATE", txtPayToState.Text)
                UpdateField("PAY_TO_ZIP", txtPayToZip.Text)
                UpdateField("PAY_TO_PHONE", txtPayToPhone.EditValue)
                UpdateField("PAY_TO_FAX", txtPayToFax.EditValue)
                UpdateField("EXTRA1", txtExtra1.Text)
                UpdateField("EXTRA2", txtExtra2.Text)
                UpdateField("EXTRA3", txtExtra3.Text)
                ' sAuditDetails holds one "Changed X from A to B" line for each field that
                ' UpdateField wrote, joined with newlines. A field whose update failed adds no
                ' line.
                AuditTrail("PRACTICE", "E", "PRACTICE", 0, "EDITED Practice " & txtFullName.Text, sAuditDetails, "", "")
            End If
            ' Reached on a successful insert, and on the update branch even if a single
            ' UpdateField call failed, because UpdateField's Exit Sub only leaves that call.
            cmdSave.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Compares one incoming value with row 0 of tblPractice as text. When they differ, it stores
    ''' the value in the row, converting it by the column type. It then sends a one-column UPDATE to
    ''' the database and appends an audit line. Callers may pass EditValue objects and integers,
    ''' which arrive here converted to strings; a SelectedIndex of 2, for example, arrives as "2".
    ''' </summary>
    Private Sub UpdateField(sFieldName As String, sValue As String)
        If tblPractice.Columns.Contains(sFieldName) Then
            Dim sOldValue As String
            ' A DBNull old value compares as "", so an empty text box against a NULL column counts
            ' as no change.
            If IsDBNull(tblPractice.Rows(0).Item(sFieldName)) Then
                sOldValue = ""
            Else
                sOldValue = tblPractice.Rows(0).Item(sFieldName)
            End If
            ' For numeric columns "True" becomes "1" and "False" becomes "0" before the
            ' comparison. Example: a stored 1 gives sOldValue "1", an incoming "True" becomes "1",
            ' and the field is skipped.
            Select Case tblPractice.Columns(sFieldName).DataType.ToString
                Case "System.Byte", "System.Int32", "System.Int16", "System.Decimal"
                    If sValue = "True" Then
                        sValue = "1"
                    ElseIf sValue = "False" Then
                        sValue = "0"
                    End If
            End Select
            If sOldValue <> sValue Then
                ' The original cell object is kept so a failed UPDATE can put the row back exactly
                ' as it was, including DBNull.
                Dim oOldItem As Object = tblPractice.Rows(0).Item(sFieldName)
                Select Case tblPractice.Columns(sFieldName).DataType.ToString
                    Case "System.DateTime"
                        ' A value that does not parse as a date is stored as DBNull in the row.
                        If IsDate(sValue) Then
                            tblPractice.Rows(0).Item(sFieldName) = sValue
                        Else
                            tblPractice.Rows(0).Item(sFieldName) = DBNull.Value
                        End If
                    Case "System.Byte", "System.Int32", "System.Int16", "System.Decimal"
                        If sValue = "True" Then
                            tblPractice.Rows(0).Item(sFieldName) = 1
                        ElseIf sValue = "False" Then
                            tblPractice.Rows(0).Item(sFieldName) = 0
                        ElseIf IsNumeric(sValue) Then
                            tblPractice.Rows(0).Item(sFieldName) = sValue
                        Else
                            MsgBox("Unexpected Value of " & sValue & " for " & sFieldName)
                        End If
                    Case "System.String"
                        ' Longer text is cut to the column's MaxLength in the row. Example: with
                        ' MaxLength 5, "Springfield" is stored as "Sprin".
                        If tblPractice.Columns(sFieldName).MaxLength < sValue.Length Then
                            tblPractice.Rows(0).Item(sFieldName) = sValue.Substring(0, tblPractice.Columns(sFieldName).MaxLength)
                        Else
                            tblPractice.Rows(0).Item(sFieldName) = sValue
                        End If
                    Case Else
                        MsgBox(tblPractice.Columns(sFieldName).DataType.ToString & " was an unexpected data type")
                        tblPractice.Rows(0).Item(sFieldName) = sValue
                End Select
                ' The statement has no WHERE clause, so it sets the column on every PRACTICE row,
                ' while this form only reads and compares row 0. The column name is placed in
                ' brackets from sFieldName, which passed the Columns.Contains check above.
                Using cmd As New SqlCommand("UPDATE PRACTICE SET [" & sFieldName & "] = @VALUE", cnLocal)
                    cmd.Parameters.AddWithValue("@VALUE", sValue)
                    Try
                        cmd.ExecuteNonQuery()
                    Catch ex As Exception
                        ' Rolling back the cell keeps row 0 equal to the database, so the next
                        ' save sees the field as changed again and retries it.
                        tblPractice.Rows(0).Item(sFieldName) = oOldItem
                        MsgBox(ex.Message, , "Error Updating Field " & sFieldName)
                        Exit Sub
                    End Try
                End Using
                ' The first change starts the text, and each later change is added on a new line.
                If sAuditDetails = "" Then
                    sAuditDetails = "Changed " & sFieldName & " from " & sOldValue & " to " & sValue
                Else
                    sAuditDetails &= vbNewLine & "Changed " & sFieldName & " from " & sOldValue & " to " & sValue
                End If
            End If
        Else
            MsgBox(sFieldName & " does not belong to the patient table")
        End If
    End Sub

    ''' <summary>
    ''' Writes the current layout to a fixed XML file under the common application data folder. It
    ''' then reads the file back as text and passes that text, with iCurrentLayoutUID, to frmLayouts
    ''' in "Save" mode.
    ''' </summary>
    Private Sub mnuSaveLayout_Click(sender As Object, e As EventArgs) Handles mnuSaveLayout.Click
        'Make sure that the folder structure exists
        Dim sFileFolder As String = System.Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData)
        Dim sPath As String = EndingSlash(sFileFolder) & "SELRABEX\Phoenix"
        Dim sFileName As String = sPath & "\Layout.xml"
        Dim sXML As String = ""
        ' The folder is created on first use. Deleting the old file means the text read back comes
        ' only from this save.
        If IO.Directory.Exists(sPath) = False Then IO.Directory.CreateDirectory(sPath)
        If IO.File.Exists(sFileName) = True Then IO.File.Delete(sFileName)
        LayoutControlProvider.SaveLayoutToXml(sFileName)
        sXML = File.ReadAllText(sFileName)
        frmLayouts.InitializeValues("Save", Me, iCurrentLayoutUID, sXML)
        frmLayouts.ShowDialog()
    End Sub

    Private Sub mnuLoadLayout_Click(sender As Object, e As EventArgs) Handles mnuLoadLayout.Click
        Dim iNewLayoutUID As Integer = -1
        Dim sLayoutXML As String = ""
        ' The chosen layout UID is read from this form's Tag after the dialog returns OK. A
        ' missing or non-numeric Tag leaves iNewLayoutUID at -1, and nothing loads.
        frmLayouts.InitializeValues("Load", Me, -1, "")
        If frmLayouts.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            If IsNumeric(Me.Tag) Then
                iNewLayoutUID = CType(Me.Tag, Integer)
            End If
        End If
        If iNewLayoutUID > -1 Then
            ' iCurrentLayoutUID is updated before the query runs, so a later save refers to this
            ' UID even if reading its XML fails.
            iCurrentLayoutUID = iNewLayoutUID
            Using cmdB As New SqlClient.SqlCommand("SELECT XML FROM FORM_LAYOUTS WHERE UID = @UID;", cnLocal)
                cmdB.Parameters.AddWithValue("@UID", iNewLayoutUID)
                Try
                    Using reader As SqlClient.SqlDataReader = cmdB.ExecuteReader
                        ' If several rows came back, the last one read would win. No row, or a
                        ' failed query, leaves sLayoutXML empty.
                        While reader.Read
                            sLayoutXML = reader.Item(0)
                        End While
                    End Using
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            End Using
            ' Called whenever a UID was chosen, including when the XML read above stayed empty.
            LoadThisXMLLayout(sLayoutXML)
        End If
    End Sub


    ''' <summary>
    ''' Each change handler re-enables Save only if blnCanSave allows it, so the button state
    ''' follows that flag rather than the edit alone.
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

    Private Sub chkInactive_CheckedChanged(sender As Object, e As EventArgs)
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
    ''' One handler serves both email boxes.
    ''' </summary>
    Private Sub txtHomeEmail_TextChanged(sender As Object, e As EventArgs) Handles txtWorkEmail.TextChanged, txtHomeEmail.TextChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    ''' <summary>
    ''' Autofill runs only when the city is empty, the state has fewer than two characters, and the
    ''' ZIP has at least five characters. Only the first five characters are looked up;
    ''' "12345-6789", for example, is looked up as "12345".
    ''' </summary>
    Private Sub txtZip_LostFocus(sender As Object, e As EventArgs) Handles txtZip.LostFocus
        'If the city and state are not filled in, but the zip is, we can auto-fill those
        If txtCity.Text.Length = 0 And txtState.Text.Length < 2 Then
            If txtZip.Text.Length > 4 Then
                Dim sCityState As String = GetCityStateFromZip(txtZip.Text.Substring(0, 5))
                ' An empty lookup result fills nothing and sets blnUpdateZip instead.
                If sCityState = "" Then
                    blnUpdateZip = True
                Else
                    ' The lookup result is split on Chr(30): element 0 is the city and element 1
                    ' is the state.
                    Dim sCityStateSplit As String() = Split(sCityState, Chr(30))
                    txtState.Text = sCityStateSplit(1)
                    txtCity.Text = sCityStateSplit(0)
                    ' Focusing the city with its text selected lets the user type over the
                    ' filled-in value at once.
                    txtCity.Focus()
                    txtCity.SelectAll()
                End If
            End If
        End If
    End Sub


    Private Sub mnuCustomizeLayout_Click(sender As Object, e As EventArgs) Handles mnuCustomizeLayout.Click
        LayoutControlProvider.ShowCustomizationForm()
    End Sub

    Private Sub cmdExCancel_Click(sender As Object, e As EventArgs) Handles cmdExCancel.Click
        ' Cancel only hides the exception details group. It writes nothing and does not change
        ' iExceptionUID.
        lcgExceptionDetails.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
    End Sub

    ''' <summary>
    ''' Saves the exception details: an iExceptionUID above -1 updates that row by UID, and -1
    ''' inserts a new row. On any database error it shows the message and returns with the details
    ''' group still visible.
    ''' </summary>
    Private Sub cmdExOK_Click(sender As Object, e As EventArgs) Handles cmdExOK.Click


        If iExceptionUID > -1 Then
            Using cmdU As New SqlClient.SqlCommand("UPDATE [ID_EXCEPTIONS] SET [INSURANCE] = @INSURANCEUID," &
                                                   "[INSURANCE_CATEGORY] = @INSURANCE_CATEGORY_UID,[NPI] = @NPI,[TAXONOMY] = @TAXONOMY,[QUALIFIER1] = @QUALIFIER1," &
                                                   "[ID1] = @ID1,[QUALIFIER2] = @QUALIFIER2,[ID2] = @ID2 WHERE UID=@UID", cnLocal)
                cmdU.Parameters.AddWithValue("@INSURANCEUID", sluExInsurance.EditValue)
                cmdU.Parameters.AddWithValue("@INSURANCE_CATEGORY_UID", sluExInsuranceCategory.EditValue)
                cmdU.Parameters.AddWithValue("@NPI", txtEXNPI.Text)
                cmdU.Parameters.AddWithValue("@TAXONOMY", txtExTaxonomy.Text)
                cmdU.Parameters.AddWithValue("@QUALIFIER1", lupExQ1.EditValue)
                cmdU.Parameters.AddWithValue("@ID1", txtExID1.Text)
                cmdU.Parameters.AddWithValue("@QUALIFIER2", lupExQ2.EditValue)
                cmdU.Parameters.AddWithValue("@ID2", txtExID2.Text)
                cmdU.Parameters.AddWithValue("@UID", iExceptionUID)
                Try
                    cmdU.ExecuteNonQuery()
                Catch ex As Exception
                    MsgBox(ex.Message)
                    Exit Sub
                End Try

            End Using
        Else
            ' New exception rows from this form always get the ID_TYPE 'G'.
            Dim sSQL As String = "INSERT INTO [ID_EXCEPTIONS] ([ID_TYPE], [INSURANCE],[INSURANCE_CATEGORY],[NPI],[TAXONOMY],[QUALIFIER1],[ID1],[QUALIFIER2],[ID2])"
            sSQL += " VALUES ('G', @INSURANCEUID,@INSURANCE_CATEGORY_UID,@NPI,@TAXONOMY,@QUALIFIER1,@ID1,@QUALIFIER2,@ID2)"
            Using cmdA As New SqlClient.SqlCommand(sSQL, cnLocal)
                cmdA.Parameters.AddWithValue("@INSURANCEUID", sluExInsurance.EditValue)
                cmdA.Parameters.AddWithValue("@INSURANCE_CATEGORY_UID", sluExInsuranceCategory.EditValue)
                cmdA.Parameters.AddWithValue("@NPI", txtEXNPI.Text)
                cmdA.Parameters.AddWithValue("@TAXONOMY", txtExTaxonomy.Text)
                cmdA.Parameters.AddWithValue("@QUALIFIER1", lupExQ1.EditValue)
                cmdA.Parameters.AddWithValue("@ID1", txtExID1.Text)
                cmdA.Parameters.AddWithValue("@QUALIFIER2", lupExQ2.EditValue)
                cmdA.Parameters.AddWithValue("@ID2", txtExID2.Text)
                Try
                    cmdA.ExecuteNonQuery()
                Catch ex As Exception
                    MsgBox(ex.Message)
                    Exit Sub
                End Try
            End Using

        End If
        ' Reached only after a successful write. It reloads the exception list so the change
        ' shows, then hides the editor.
        LoadExceptions()
        lcgExceptionDetails.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
        cmdSave.Enabled = blnCanSave
    End Sub
End Class
