' Edits EDI connection records held in the DataTable tblEDICx, one row at a time, with iCurrentRow
' as the shared position that FillFields shows. The navigation, add and lookup handlers share one
' guard: when cmdSave is enabled, meaning edits are pending, the user chooses Yes to save, No to
' go on without saving, or Cancel to stay. Most field-change handlers enable cmdSave from
' blnCanSave unless blnLoading is set. UpdateConnectionField writes a text value into the current
' row by column type and builds sAuditDetails. Further handlers check insurance references before
' a delete, save edits and bulk updates to INSURANCE, and save or load layouts through frmLayouts.
Partial Class frmEDIConnection
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Compares the stored value with the new text, both as strings, and writes and audits only
    ''' when they differ. Example: an Int16 column holds 1 and sValue is "True". The first Select
    ''' turns sValue into "1", the two match, and nothing is written or logged.
    ''' </summary>
    Private Sub UpdateConnectionField(sFieldName As String, sValue As String)
        Dim sCurrentValue As String
        If tblEDICx.Columns.Contains(sFieldName) Then
            ' A DBNull field reads as "", so setting a null field to "" is not treated as a
            ' change.
            If IsDBNull(tblEDICx.Rows(iCurrentRow)(sFieldName)) Then
                sCurrentValue = ""
            Else
                sCurrentValue = tblEDICx.Rows(iCurrentRow)(sFieldName)
            End If
            ' Boolean text is turned into 1 or 0 before the comparison, so a checked box over a
            ' stored 1 is not counted as an edit.
            Select Case tblEDICx.Columns(sFieldName).DataType.ToString
                Case "System.Byte", "System.Int32", "System.Int16", "System.Decimal"
                    If sValue = "True" Then
                        sValue = "1"
                    ElseIf sValue = "False" Then
                        sValue = "0"
                    End If
            End Select
            If sCurrentValue <> sValue Then
                Select Case tblEDICx.Columns(sFieldName).DataType.ToString
                    Case "System.DateTime"
                        ' Text that is not a date clears the column to DBNull instead of failing.
                        If IsDate(sValue) Then
                            tblEDICx.Rows(iCurrentRow)(sFieldName) = sValue
                        Else
                            tblEDICx.Rows(iCurrentRow)(sFieldName) = DBNull.Value
                        End If
                    ' Numeric text is stored as a string, and the DataRow converts it to the
                    ' column type. Any other text shows a message and leaves, so neither the row
                    ' nor sAuditDetails changes.
                    Case "System.Byte", "System.Int32", "System.Int16", "System.Decimal"
                        If sValue = "True" Then
                            tblEDICx.Rows(iCurrentRow)(sFieldName) = 1
                        ElseIf sValue = "False" Then
                            tblEDICx.Rows(iCurrentRow)(sFieldName) = 0
                        ElseIf IsNumeric(sValue) Then
                            tblEDICx.Rows(iCurrentRow)(sFieldName) = sValue
                        Else
                            MsgBox("Unexpected Value of " & sValue & " for " & sFieldName)
                            Exit Sub
                        End If
                    Case "System.String"
                        ' Text longer than the column's MaxLength is cut to fit. Example: with
                        ' MaxLength 10, "ABCDEFGHIJKL" is stored as "ABCDEFGHIJ".
                        If tblEDICx.Columns(sFieldName).MaxLength < sValue.Length Then
                            tblEDICx.Rows(iCurrentRow)(sFieldName) = sValue.Substring(0, tblEDICx.Columns(sFieldName).MaxLength)
                        Else
                            tblEDICx.Rows(iCurrentRow)(sFieldName) = sValue
                        End If
                    ' A column of any other type shows a message but is still given the raw text.
                    Case Else
                        MsgBox(tblEDICx.Columns(sFieldName).DataType.ToString & " was an unexpected data type")
                        tblEDICx.Rows(iCurrentRow)(sFieldName) = sValue
                End Select
                ' The first change starts the audit text, and later ones are joined with a line
                ' break. Example: two edits before a save give "Changed A from x to y" and
                ' "Changed B from p to q" on separate lines.
                If sAuditDetails = "" Then
                    sAuditDetails = "Changed " & sFieldName & " from " & sCurrentValue & " to " & sValue
                Else
                    sAuditDetails &= vbCrLf & "Changed " & sFieldName & " from " & sCurrentValue & " to " & sValue
                End If
            End If
        Else
            ' A column name that tblEDICx lacks only shows a message, and nothing is written.
            MsgBox(sFieldName & " does not belong to the patient table")
        End If
    End Sub

    Private Sub cmdNext_Click(sender As Object, e As EventArgs) Handles cmdNext.Click
        ' An enabled cmdSave means there are edits pending, so the user is asked before moving. No
        ' falls through and moves without saving.
        If cmdSave.Enabled Then
            Select Case MsgBox("You have made changes to this record. Would you like to save first?", MsgBoxStyle.YesNoCancel, "Save changes?")
                Case MsgBoxResult.Yes
                    SaveFields()
                    ' If cmdSave is still enabled after SaveFields, the save did not finish, so
                    ' the form stays on the current record.
                    If cmdSave.Enabled Then Return
                Case MsgBoxResult.Cancel
                    Return
            End Select
        End If
        ' On the last row the button does nothing, and FillFields is not called.
        If iCurrentRow < tblEDICx.Rows.Count - 1 Then
            iCurrentRow += 1
            FillFields()
        End If

    End Sub
    Private Sub cmdPrevious_Click(sender As Object, e As EventArgs) Handles cmdPrevious.Click
        If cmdSave.Enabled Then
            Select Case MsgBox("You have made changes to this record. Would you like to save first?", MsgBoxStyle.YesNoCancel, "Save changes?")
                Case MsgBoxResult.Yes
                    SaveFields()
                    If cmdSave.Enabled Then Return
                Case MsgBoxResult.Cancel
                    Return
            End Select
        End If

        ' On the first row the button does nothing.
        If iCurrentRow > 0 Then
            iCurrentRow -= 1
            FillFields()
        End If

    End Sub
    Private Sub cmdLast_Click(sender As Object, e As EventArgs) Handles cmdLast.Click
        If cmdSave.Enabled Then
            Select Case MsgBox("You have made changes to this record. Would you like to save first?", MsgBoxStyle.YesNoCancel, "Save changes?")
                Case MsgBoxResult.Yes
                    SaveFields()
                    If cmdSave.Enabled Then Return
                Case MsgBoxResult.Cancel
                    Return
            End Select
        End If

        ' Jumps to the last index (Count - 1) and refills only when the form is not already there.
        If iCurrentRow < tblEDICx.Rows.Count - 1 Then
            iCurrentRow = tblEDICx.Rows.Count - 1
            FillFields()
        End If
    End Sub

    Private Sub cmdFirst_Click(sender As Object, e As EventArgs) Handles cmdFirst.Click
        If cmdSave.Enabled Then
            Select Case MsgBox("You have made changes to this record. Would you like to save first?", MsgBoxStyle.YesNoCancel, "Save changes?")
                Case MsgBoxResult.Yes
                    SaveFields()
                    If cmdSave.Enabled Then Return
                Case MsgBoxResult.Cancel
                    Return
            End Select
        End If

        ' Jumps to row 0 and refills only when the form is not already there.
        If iCurrentRow > 0 Then
            iCurrentRow = 0
            FillFields()
        End If
    End Sub

    Private Sub cmdDelete_Click(sender As Object, e As EventArgs) Handles cmdDelete.Click
        Dim iRowsAffected As Integer = 0

        ' A negative iEDICxUID stops the handler before any query or prompt.
        If iEDICxUID < 0 Then Return

        'We need to see if this edi cx is referred in the insurance table
        Using cmdGetRowsAffected As New SqlClient.SqlCommand("SELECT COUNT(1) FROM INSURANCE WHERE CLAIM_EDI=@UID1 OR BE_EDI=@UID1 OR RT_EDI=@UID2 OR CAST(TERINS AS nvarchar(20))=@QCODE", cnLocal)
            ' The SQL uses @UID1 twice and @UID2 once, and both take the same UID.
            cmdGetRowsAffected.Parameters.AddWithValue("@UID1", iEDICxUID)
            cmdGetRowsAffected.Parameters.AddWithValue("@UID2", iEDICxUID)
            ' TERINS is cast to text and matched against the QCode box, so a reference by code
            ' also blocks the delete.
            cmdGetRowsAffected.Parameters.AddWithValue("@QCODE", txtQCode.Text)
            Try
                Using rdr As SqlClient.SqlDataReader = cmdGetRowsAffected.ExecuteReader
                    If rdr.HasRows Then
                        ' COUNT returns a single row, so this loop runs once and keeps the count.
                        While rdr.Read
                            iRowsAffected = rdr(0)
                        End While
                    End If
                End Using

            Catch ex As Exception
                ' If the query fails, iRowsAffected stays 0, and the handler goes on to the delete
                ' prompt.
                MsgBox(ex.Message)
            End Try
        End Using
        If iRowsAffected > 0 Then
            MsgBox("This edi connection has been referenced in " & iRowsAffected & " insurance companies, and thus cannot be deleted. To maintain referential integrity we cannot delete this!")
            Return
        End If

        ' Only Yes deletes; No and Cancel leave the record as it is.
        If MsgBox("Are you sure you wish to delete this patient: " & txtQCode.Text & "?", MsgBoxStyle.YesNoCancel, "Confirm Delete") = MsgBoxResult.Yes Then
            ' The audit entry is written first, while the connection name and QCode are still
            ' shown in the form.
            AuditTrail("EDI CONNECTION", "E", "EDI CONNECTION", iEDICxUID, "DELETED EDI CONNECTION " & txtConnectionName.Text & " with QCODE " & txtQCode.Text, "", "", "")
            tblEDICx.Rows(iCurrentRow).Delete()
            ' Delete only marks the row; the adapter's Update sends the DELETE and then drops the
            ' row from Rows. Example: with rows 0 to 4 and row 2 deleted, four rows remain and
            ' iCurrentRow becomes 1.
            daEDICx.Update(tblEDICx)
            ' Moves to the previous row. From the first row, the row that took its place is shown,
            ' and an empty table clears the fields.
            If iCurrentRow > 0 Then iCurrentRow -= 1
            If tblEDICx.Rows.Count > 0 Then
                FillFields()
            Else
                ClearFields("A")
            End If
        End If
    End Sub

    Private Sub cmdAdd_Click(sender As Object, e As EventArgs) Handles cmdAdd.Click

        If cmdSave.Enabled Then
            Select Case MsgBox("You have made changes to this record. Would you like to save first?", MsgBoxStyle.YesNoCancel, "Save changes?")
                Case MsgBoxResult.Yes
                    SaveFields()
                    If cmdSave.Enabled Then Return
                Case MsgBoxResult.Cancel
                    Return
            End Select
        End If

        ' After the save guard, the fields are cleared for a new entry.
        ClearFields("A")

    End Sub
    Private Sub cmdLookup_Click(sender As Object, e As EventArgs) Handles cmdLookup.Click
        If cmdSave.Enabled Then
            Select Case MsgBox("You have made changes to this record. Would you like to save first?", MsgBoxStyle.YesNoCancel, "Save changes?")
                Case MsgBoxResult.Yes
                    SaveFields()
                    If cmdSave.Enabled Then Return
                Case MsgBoxResult.Cancel
                    Return
            End Select
        End If

        ' Lists QCODE and CX_NAME from EDI_HEADER; the chosen value comes back in gloLookupResult.
        frmLookup2.InitializeValues("SELECT QCODE, CX_NAME FROM EDI_HEADER ORDER BY QCODE", Me, "QCODE", "Please Select an EDI Connection", "")
        If frmLookup2.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' Find matches the trimmed result against tblEDICx's primary key. If there is no
            ' match, the current row and fields stay as they were.
            Dim dr As DataRow = tblEDICx.Rows.Find(gloLookupResult.Trim)
            If Not IsNothing(dr) Then
                iCurrentRow = tblEDICx.Rows.IndexOf(dr)
                FillFields()
            End If
        End If

    End Sub

    Private Sub mnuSaveLayout_Click(sender As Object, e As EventArgs) Handles mnuSaveLayout.Click
        ' The layout file goes in a fixed folder under the machine-wide application data path, and
        ' the folder is created when missing.
        Dim sWorkingDir As String = EndingSlash(Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData)) & "SELRABEX\Phoenix"
        Dim sLayoutPath As String = sWorkingDir & "\Layout.xml"
        Dim sLayoutXML As String = ""

        If Not System.IO.Directory.Exists(sWorkingDir) Then System.IO.Directory.CreateDirectory(sWorkingDir)
        ' Any earlier Layout.xml is removed before the new layout is written.
        If System.IO.File.Exists(sLayoutPath) Then System.IO.File.Delete(sLayoutPath)

        layoutControlEDI.SaveLayoutToXml(sLayoutPath)

        ' The file is read back so that frmLayouts receives the layout as XML text, together with
        ' the current layout UID, in "Save" mode.
        sLayoutXML = System.IO.File.ReadAllText(sLayoutPath)
        frmLayouts.InitializeValues("Save", Me, iCurrentLayoutUID, sLayoutXML)

        frmLayouts.ShowDialog()
    End Sub

    Private Sub mnuLoadLayout_Click(sender As Object, e As EventArgs) Handles mnuLoadLayout.Click
        Dim iLayoutUID As Integer = -1
        Dim sXML As String = ""

        ' In "Load" mode frmLayouts returns the chosen layout UID through this form's Tag.
        frmLayouts.InitializeValues("Load", Me, -1, "")

        If frmLayouts.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' A dialog that is not OK, or a Tag that is not numeric, leaves -1, and no layout is
            ' loaded.
            If IsNumeric(Tag) Then iLayoutUID = Tag
        End If

        If iLayoutUID > -1 Then
            ' The loaded UID becomes iCurrentLayoutUID, which the next Save Layout passes to
            ' frmLayouts.
            iCurrentLayoutUID = iLayoutUID
            Using cmdGetLayout As New SqlClient.SqlCommand("SELECT XML FROM FORM_LAYOUTS WHERE UID = @UID;", cnLocal)
                cmdGetLayout.Parameters.AddWithValue("@UID", iLayoutUID)
                Try
                    Using rdr As SqlClient.SqlDataReader = cmdGetLayout.ExecuteReader
                        While rdr.Read
                            ' The last row read wins. With no row, sXML stays "" and is still
                            ' passed to LoadThisXMLLayout.
                            sXML = rdr(0)
                        End While
                    End Using
                Catch ex As Exception
                    ' After a query error sXML is still "", and the load below still runs.
                    MsgBox(ex.Message)
                End Try
            End Using

            LoadThisXMLLayout(sXML)
        End If
    End Sub

    Private Sub txtConnectionName_TextChanged(sender As Object, e As EventArgs) Handles txtConnectionName.TextChanged
        ' The window title follows the connection name on every change, including while fields are
        ' being loaded.
        Me.Text = "EDI Connections - " + Me.txtConnectionName.Text
        ' blnLoading keeps programmatic fills from marking the record dirty; blnCanSave decides
        ' whether a user edit may enable saving at all.
        If Not blnLoading Then cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub cboTestProd_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboTestProd.SelectedIndexChanged
        If Not blnLoading Then cmdSave.Enabled = blnCanSave
    End Sub


    Private Sub txtSubmitterLast_TextChanged(sender As Object, e As EventArgs) Handles txtSubmitterLast.TextChanged
        If Not blnLoading Then cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub txtSubmitterFirst_TextChanged(sender As Object, e As EventArgs) Handles txtSubmitterFIrst.TextChanged
        If Not blnLoading Then cmdSave.Enabled = blnCanSave
    End Sub
    ''' <summary>
    ''' Backspace and any character Char.IsNumber accepts get through. Every other key press is
    ''' marked handled and dropped, so a point or sign cannot be typed.
    ''' </summary>
    Private Sub txtCommunicationsPort_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCommunicationsPort.KeyPress
        'Lets make sure we only get decimal values entered
        If (e.KeyChar <> ChrW(Keys.Back)) AndAlso (Not Char.IsNumber(e.KeyChar)) Then
            e.Handled = True
        End If
    End Sub
    Private Sub mnuCustomizeLayout_Click(sender As Object, e As EventArgs) Handles mnuCustomizeLayout.Click
        layoutControlEDI.ShowCustomizationForm()
    End Sub
    Private Sub cmdSave_Click(sender As Object, e As EventArgs) Handles cmdSave.Click
        ' Saving is left to SaveFields, the same routine the save guards call.
        SaveFields()
    End Sub
    Private Sub txtContactName_EditValueChanged(sender As Object, e As EventArgs) Handles txtContactName.TextChanged
        If Not blnLoading Then cmdSave.Enabled = blnCanSave

    End Sub

    Private Sub txtContactPhone_TextChanged(sender As Object, e As EventArgs) Handles txtContactPhone.TextChanged
        If Not blnLoading Then cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub txtContactEmail_TextChanged(sender As Object, e As EventArgs) Handles txtContactEmail.TextChanged
        If Not blnLoading Then cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub txtSubmitterID_TextChanged(sender As Object, e As EventArgs) Handles txtSubmitterID.TextChanged
        If Not blnLoading Then cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub cboCommMethod_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboCommMethod.SelectedIndexChanged
        ' Indices 0 to 2 show the key algorithm, port, upload path and test path items, and 3 or 4
        ' hide them. Any other index, such as -1, leaves their visibility as it is.
        Select Case cboCommMethod.SelectedIndex
            Case 0, 1, 2
                lciKeyAlgorithm.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Always
                lciPort.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Always
                lciUploadPath.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Always
                lciTestPath.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Always

            Case 3, 4
                lciKeyAlgorithm.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
                lciPort.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
                lciUploadPath.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
                lciTestPath.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never

        End Select

        If Not blnLoading Then cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub cboKeyAlgorithm_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboKeyAlgorithm.SelectedIndexChanged
        If Not blnLoading Then cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub txtCommunicationsAddress_TextChanged(sender As Object, e As EventArgs) Handles txtCommunicationsAddress.TextChanged
        If Not blnLoading Then cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub txtUserName_TextChanged(sender As Object, e As EventArgs) Handles txtUserName.TextChanged
        If Not blnLoading Then cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub txtCommunicationsPort_TextChanged(sender As Object, e As EventArgs) Handles txtCommunicationsPort.TextChanged
        If Not blnLoading Then cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub txtPassword_TextChanged(sender As Object, e As EventArgs) Handles txtPassword.TextChanged
        If Not blnLoading Then cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub txtUploadPath_TextChanged(sender As Object, e As EventArgs) Handles txtUploadPath.TextChanged
        If Not blnLoading Then cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub lcgSubmitterInformation_CustomButtonClick(sender As Object, e As DevExpress.XtraBars.Docking2010.BaseButtonEventArgs) Handles lcgSubmitterInformation.CustomButtonClick
        ' Each section header button calls FillEDIDetails with its own letter code and "0". It
        ' then enables saving from blnCanSave without checking blnLoading.
        FillEDIDetails("S", CStr(0))
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub lcgReceiver_CustomButtonClick(sender As Object, e As DevExpress.XtraBars.Docking2010.BaseButtonEventArgs) Handles lcgReceiver.CustomButtonClick
        FillEDIDetails("R", CStr(0))
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub lcgCommunication_CustomButtonClick(sender As Object, e As DevExpress.XtraBars.Docking2010.BaseButtonEventArgs) Handles lcgCommunication.CustomButtonClick
        FillEDIDetails("C", CStr(0))
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub lcgFTPDownloads_CustomButtonClick(sender As Object, e As DevExpress.XtraBars.Docking2010.BaseButtonEventArgs) Handles lcgFTPDownloads.CustomButtonClick
        ' The downloads header fills its paths through FillFTPDownloadPaths with "0" rather than
        ' through FillEDIDetails.
        FillFTPDownloadPaths(CStr(0))
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub lcglNaming_CustomButtonClick(sender As Object, e As DevExpress.XtraBars.Docking2010.BaseButtonEventArgs) Handles lcglNaming.CustomButtonClick
        FillEDIDetails("F", CStr(0))
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub cmdBulkUpdateInsurance_Click(sender As Object, e As EventArgs)
        Dim sBulkSQL As String = ""

        ' With nothing selected the handler does nothing. Otherwise only Yes goes on, and the
        ' default button is the third one, Cancel.
        If cboBulkInsuranceUpdate.SelectedIndex > -1 Then
            If MsgBox("Are you sure you wish to update all of your insurance records? This cannot be undone!", MsgBoxStyle.ApplicationModal + MsgBoxStyle.YesNoCancel + MsgBoxStyle.DefaultButton3, "Confirm Update") <> MsgBoxResult.Yes Then Exit Sub

            Select Case cboBulkInsuranceUpdate.SelectedIndex
                Case 0 'Claim EDI to None
                    sBulkSQL = "UPDATE INSURANCE SET CLAIM_EDI=-1"
                Case 1 'Claim EDI Update all to this EDI Connection
                    ' Assigning this connection needs a saved UID. The "to None" cases set the
                    ' column to -1 and need no check.
                    If Me.iEDICxUID = -1 Then
                        MsgBox("We cannot update insurances with this EDI Connection until you save this EDI Connection")
                        Exit Sub
                    End If
                    ' The UID is an Integer field, so it is joined into the SQL as a number.
                    sBulkSQL = "UPDATE INSURANCE SET CLAIM_EDI=" & Me.iEDICxUID

                Case 2 'Benefit EDI to None
                    sBulkSQL = "UPDATE INSURANCE SET BE_EDI=-1"
                Case 3 'Benefit EDI Update all to this EDI Connection
                    If Me.iEDICxUID = -1 Then
                        MsgBox("We cannot update insurances with this EDI Connection until you save this EDI Connection")
                        Exit Sub
                    End If
                    sBulkSQL = "UPDATE INSURANCE SET BE_EDI=" & Me.iEDICxUID

                Case 4 'Realtime EDI to None
                    sBulkSQL = "UPDATE INSURANCE SET RT_EDI=-1"
                Case 5 'Realtime EDI Update all to this EDI Connection
                    If Me.iEDICxUID = -1 Then
                        MsgBox("We cannot update insurances with this EDI Connection until you save this EDI Connection")
                        Exit Sub
                    End If
                    sBulkSQL = "UPDATE INSURANCE SET RT_EDI=" & Me.iEDICxUID

            End Select

            ' An index past 5 leaves sBulkSQL empty, so nothing runs and the grid is not reloaded.
            If sBulkSQL <> "" Then
                Using cmdUpdateInsurance As New SqlClient.SqlCommand(sBulkSQL, cnLocal)
                    Try
                        cmdUpdateInsurance.ExecuteNonQuery()
                    Catch ex As Exception
                        MsgBox(ex.Message)
                    End Try
                End Using
                ' The grid is reloaded even when the update failed, so it shows what the database
                ' holds.
                LoadInsuranceCompanies()
            End If
        End If
    End Sub

    Private Sub flxInsuranceCompanies_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs)
        With flxInsuranceCompanies

            ' A change reported for the header row (index -1) is ignored.
            If e.RowIndex <= -1 Then Exit Sub
            Dim iColIndex As Integer = e.ColumnIndex
            ' Select Case True runs the first Case whose comparison holds. A payer ID or QCode
            ' edit sets that group's hidden flag to "Y" and enables the grid's save button.
            Select Case True
                Case iColIndex = colInsClaimPayerID.Index, iColIndex = colInsClmQCode.Index
                    .Rows(e.RowIndex).Cells(colInsClaimChanged.Index).Value = "Y"
                    lcgInsuranceCompanies.CustomHeaderButtons(0).Properties.Enabled = True

                Case iColIndex = colInsEligQCode.Index, iColIndex = colInsEligPayerID.Index
                    .Rows(e.RowIndex).Cells(colInsEligChanged.Index).Value = "Y"
                    lcgInsuranceCompanies.CustomHeaderButtons(0).Properties.Enabled = True

                Case iColIndex = colInsRTPayerID.Index, iColIndex = colInsRTQCode.Index
                    .Rows(e.RowIndex).Cells(colInsRTChanged.Index).Value = "Y"
                    lcgInsuranceCompanies.CustomHeaderButtons(0).Properties.Enabled = True

            End Select

        End With
    End Sub

    Private Sub lcgInsuranceCompanies_CustomButtonClick(sender As Object, e As DevExpress.XtraBars.Docking2010.BaseButtonEventArgs)
        Dim sQuery As String = ""
        Dim lstParams As New List(Of Object)

        ' Each changed row queues one UPDATE per flagged column group, all sent as one batch.
        ' Parameter names are taken from lstParams.Count before the values are added, so each
        ' statement uses three consecutive slots. Example: a row with claim and eligibility changes
        ' gets @P0-@P2, then @P3-@P5, and the next flagged row starts at @P6.
        If e.Button Is lcgInsuranceCompanies.CustomHeaderButtons(0) Then
            'Save Insurance Changes
            For Each drRow As DataGridViewRow In flxInsuranceCompanies.Rows
                ' A row with no flag set to "Y" adds neither SQL nor parameters.
                With drRow
                    If Convert.ToString(.Cells(colInsClaimChanged.Index).Value) = "Y" Then
                        ' The QCode is turned into the EDI_HEADER UID by a subquery. When no
                        ' header has that code, ISNULL supplies '' instead.
                        sQuery &= "UPDATE INSURANCE SET CLAIM_PAYER_ID=@P" & lstParams.Count & ", CLAIM_EDI=ISNULL((SELECT UID FROM [EDI_HEADER] WHERE QCODE=@P" & (lstParams.Count + 1) & "), '') WHERE UID=@P" & (lstParams.Count + 2) & ";" & vbCrLf
                        lstParams.Add(Convert.ToString(.Cells(colInsClaimPayerID.Index).Value))
                        lstParams.Add(Convert.ToString(.Cells(colInsClmQCode.Index).Value))
                        ' The insurance UID is added as the cell's own value, while payer ID and
                        ' QCode are added as strings.
                        lstParams.Add(.Cells(colInsUID.Index).Value)
                    End If
                    If Convert.ToString(.Cells(colInsEligChanged.Index).Value) = "Y" Then
                        sQuery &= "UPDATE INSURANCE SET ELIGIBILITY_PAYER_ID=@P" & lstParams.Count & ", BE_EDI=ISNULL((SELECT UID FROM [EDI_HEADER] WHERE QCODE=@P" & (lstParams.Count + 1) & "), '') WHERE UID=@P" & (lstParams.Count + 2) & ";" & vbCrLf
                        lstParams.Add(Convert.ToString(.Cells(colInsEligPayerID.Index).Value))
                        lstParams.Add(Convert.ToString(.Cells(colInsEligQCode.Index).Value))
                        lstParams.Add(.Cells(colInsUID.Index).Value)
                    End If
                    If Convert.ToString(.Cells(colInsRTChanged.Index).Value) = "Y" Then
                        sQuery &= "UPDATE INSURANCE SET REALTIME_PAYER_ID=@P" & lstParams.Count & ", RT_EDI=ISNULL((SELECT UID FROM [EDI_HEADER] WHERE QCODE=@P" & (lstParams.Count + 1) & "), '') WHERE UID=@P" & (lstParams.Count + 2) & ";" & vbCrLf
                        lstParams.Add(Convert.ToString(.Cells(colInsRTPayerID.Index).Value))
                        lstParams.Add(Convert.ToString(.Cells(colInsRTQCode.Index).Value))
                        lstParams.Add(.Cells(colInsUID.Index).Value)
                    End If

                End With

            Next

            ' With no flagged rows nothing is sent.
            If sQuery <> "" Then
                Using cmdUpdateInsurance As New SqlClient.SqlCommand(sQuery, cnLocal)
                    For iParam As Integer = 0 To lstParams.Count - 1
                        ' The parameters are added in list order, so @Pn takes the value at
                        ' position n that the query text was built with.
                        cmdUpdateInsurance.Parameters.AddWithValue("@P" & iParam, lstParams(iParam))
                    Next
                    Try
                        ' All updates go out as one batch, and a failure shows only the error
                        ' message.
                        cmdUpdateInsurance.ExecuteNonQuery()
                    Catch ex As Exception
                        MsgBox(ex.Message)
                    End Try
                End Using
            End If

        End If

    End Sub

    Private Sub cboSubmitterType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboSubmitterType.SelectedIndexChanged
        ' Index 1 hides the first-name item and relabels the last-name item as a company name. Any
        ' other index restores both.
        If cboSubmitterType.SelectedIndex = 1 Then
            lciSubmitterFirst.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
            lciSubmitterLastName.Text = "Submitter Company Name"
        Else
            lciSubmitterFirst.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Always
            lciSubmitterLastName.Text = "Submitter Last Name"
        End If

        If Not blnLoading Then cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub txtCommunicationsPort_EditValueChanged(sender As Object, e As EventArgs) Handles txtCommunicationsPort.EditValueChanged

    End Sub

    Private Sub flxInsuranceCompanies_EditingControlShowing(sender As Object, e As DataGridViewEditingControlShowingEventArgs)
        ' This event is handled so that we can get the edit control

        With flxInsuranceCompanies
            ' The event arguments carry no column, so the current cell gives the column of the
            ' editor being shown.
            Dim iColIndex As Integer = .CurrentCell.ColumnIndex

            Select Case iColIndex
                Case colInsClaimPayerID.Index, colInsEligPayerID.Index, colInsRTPayerID.Index
                    Dim tbEditTextControl As TextBox = CType(e.Control, TextBox)
                    ' Payer ID cells are limited to 10 characters as they are typed.
                    tbEditTextControl.MaxLength = 10

                Case colInsClmQCode.Index, colInsEligQCode.Index, colInsRTQCode.Index
                    Dim tbEditTextControl As TextBox = CType(e.Control, TextBox)
                    With tbEditTextControl
                        ' QCode cells take upper-case input, suggest from txtQCode's completion
                        ' list and are limited to 20 characters.
                        .CharacterCasing = CharacterCasing.Upper
                        .AutoCompleteMode = AutoCompleteMode.SuggestAppend
                        .AutoCompleteSource = AutoCompleteSource.CustomSource
                        .AutoCompleteCustomSource = txtQCode.AutoCompleteCustomSource

                        .MaxLength = 20
                    End With
            End Select

        End With

    End Sub
End Class
