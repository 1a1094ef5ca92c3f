' Loads and saves one EDI connection's settings on this form, keyed by iEDICxUID over the open
' cnLocal connection. FillEDIDetails copies the EDI_DETAIL row for that connection and a file type
' into the submitter, receiver, communications and file controls, either all groups or just one.
' LoadInsuranceCompanies fills the insurance grid with each insurer and the quick codes of the
' connections it uses for claims, eligibility and realtime. SaveFields validates the form and
' checks that the quick code is unique. It then inserts or updates the EDI_HEADER row through
' tblEDICx and daEDICx, writes an audit entry, and calls SaveEDIDetails and SaveFTPDownloadpaths,
' in that order.
Imports System.IO
Imports System.Net.Mail
Imports DevExpress.XtraReports
Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraRichEdit.Model
Imports Ionic.Zip
Imports Microsoft.Win32.TaskScheduler

Partial Public Class frmEDIConnection
    Inherits System.Windows.Forms.Form


#Region "Variable Declarations"



#End Region

#Region "Controls"

#End Region

#Region "EDI Connection Fields"

    ''' <summary>
    ''' sWhichFields picks the group to refill: "X" for all, or "S", "R", "C", "F" or "D" for
    ''' submitter, receiver, communications, file, or download paths only. ClearFields runs first
    ''' with the same selector, so a file type with no detail row leaves the controls cleared.
    ''' blnLoading stays True while the controls are set.
    ''' </summary>
    Private Sub FillEDIDetails(Optional sWhichFields As String = "X", Optional ByVal sFileType As String = "837P")
        blnLoading = True
        ClearFields(sWhichFields)
        Dim sSQL As String
        sSQL = "SELECT * FROM EDI_DETAIL WHERE EDI_UID=@UID AND FILE_TYPE=@FILE_TYPE"
        Using cmd As New SqlClient.SqlCommand(sSQL, cnLocal)
            cmd.Parameters.AddWithValue("@UID", iEDICxUID)
            cmd.Parameters.AddWithValue("@FILE_TYPE", sFileType)
            Try
                Using rdr As SqlClient.SqlDataReader = cmd.ExecuteReader()
                    ' Every matching row is copied in turn, so if more than one row exists, the
                    ' last one read wins.
                    While rdr.Read
                        ' sWhichFields will be "X" if All fields are to be filled, Otherwise will be the specific Detail to be filled
                        '(S)ubmitter (R)eceiver (C)ommunications or (F)ile

                        If sWhichFields = "X" Or sWhichFields = "S" Then
                            'Submitter fields
                            If rdr("TESTPROD") = "P" Then
                                ' A stored "P" selects the second entry; any other value selects
                                ' the first.
                                cboTestProd.SelectedIndex = 1
                            Else
                                cboTestProd.SelectedIndex = 0
                            End If
                            ' AndAlso skips the comparison for null or text values, so these fall
                            ' to index 0. Only a stored 2 gives index 1; for example, 1 or 3 both
                            ' give index 0.
                            If IsNumeric(rdr("SUBMITTER_TYPE")) AndAlso rdr("SUBMITTER_TYPE") = 2 Then
                                cboSubmitterType.SelectedIndex = 1
                            Else
                                cboSubmitterType.SelectedIndex = 0
                            End If
                            txtSubmitterLast.Text = rdr("SUBMITTER_LAST").ToString
                            txtSubmitterFIrst.Text = rdr("SUBMITTER_FIRST").ToString
                            txtContactName.Text = rdr("CONTACT_NAME").ToString
                            ' The phone control is set through EditValue, not Text.
                            txtContactPhone.EditValue = rdr("CONTACT_PHONE").ToString
                            txtContactEmail.Text = rdr("CONTACT_EMAIL").ToString
                            txtSubmitterID.Text = rdr("SUBMITTER_ID").ToString
                        End If

                        If sWhichFields = "X" Or sWhichFields = "R" Then
                            'Receiver fields
                            txtReceiverName.Text = rdr("RECEIVER_NAME").ToString
                            txtReceiverID.Text = rdr("RECEIVER_ID").ToString
                        End If

                        If sWhichFields = "X" Or sWhichFields = "C" Then
                            'Communications fields
                            If IsNumeric(rdr("COMM_METHOD")) Then cboCommMethod.SelectedIndex = rdr("COMM_METHOD")
                            If IsNumeric(rdr("PORT")) Then txtCommunicationsPort.Text = rdr("PORT")
                            If IsNumeric(rdr("KEY_ALGORITHM")) Then cboKeyAlgorithm.SelectedIndex = rdr("KEY_ALGORITHM")
                            txtCommunicationsAddress.Text = rdr("ADDRESS").ToString
                            txtUserName.Text = rdr("USER_NAME").ToString
                            txtPassword.Text = rdr("PASSWORD").ToString
                            txtUploadPath.Text = rdr("UPLOAD_PATH").ToString
                            txtToken.Text = rdr("TOKEN").ToString
                            txtServiceID.Text = rdr("SERVICE_ID").ToString
                        End If
                        If sWhichFields = "X" Or sWhichFields = "F" Then

                            ' As with the communications lists, a non-numeric stored value leaves
                            ' the cleared selection in place.
                            If IsNumeric(rdr("FILE_OPTIONS")) Then cboFileOptions.SelectedIndex = rdr("FILE_OPTIONS")
                            txtFilePath.EditValue = rdr("FILE_PATH").ToString
                            txtRename.Text = rdr("RENAME").ToString
                            txtCompress.Text = rdr("COMPRESS").ToString
                            txtEncryptionPassword.Text = rdr("ENCRYPTION_PASSWORD").ToString
                        End If
                    End While
                End Using
            Catch ex As Exception
                ' The error is only shown, so the rest of the method still runs, including the
                ' blnLoading reset.
                MsgBox(ex.Message)
            End Try
        End Using
        ' "D" has no reader fields and only triggers this call. Download paths are filled for the
        ' file type in lupFileType, not the sFileType argument.
        If sWhichFields = "X" Or sWhichFields = "D" Then FillFTPDownloadPaths(lupFileType.EditValue)
        blnLoading = False
    End Sub
    ''' <summary>
    ''' The query has no filter, so every insurance row is listed, ordered by QCODE. The LEFT OUTER
    ''' JOINs keep insurers that have no claim, eligibility or realtime header, and ToString turns
    ''' their missing quick codes into empty cells.
    ''' </summary>
    Private Sub LoadInsuranceCompanies()
        'Load the insurance companies linked to this connection in the subform
        Dim sSQL As String = "SELECT INSURANCE.UID, INSURANCE.QCODE, INSURANCE.NAME, INSURANCE.CLAIM_PAYER_ID, INSURANCE.ELIGIBILITY_PAYER_ID, INSURANCE.REALTIME_PAYER_ID, CLM_EDI_HEADER.QCODE AS CLM_QCODE, ELI_EDI_HEADER.QCODE AS ELIG_QCODE, REALTIME_EDI_HEADER.UID as RTUID, REALTIME_EDI_HEADER.QCODE as RTQCODE "
        sSQL &= "FROM INSURANCE LEFT OUTER JOIN "
        sSQL &= "EDI_HEADER AS REALTIME_EDI_HEADER ON INSURANCE.RT_EDI = REALTIME_EDI_HEADER.UID LEFT OUTER JOIN "
        sSQL &= " EDI_HEADER AS ELI_EDI_HEADER ON INSURANCE.BE_EDI = ELI_EDI_HEADER.UID LEFT OUTER JOIN "
        sSQL &= "EDI_HEADER AS CLM_EDI_HEADER ON INSURANCE.CLAIM_EDI = CLM_EDI_HEADER.UID ORDER BY INSURANCE.QCODE"

        Dim Row As DataGridViewRow
        ' The grid is emptied first so that a reload does not append duplicates.
        flxInsuranceCompanies.Rows.Clear()

        Using cmd As New SqlClient.SqlCommand(sSQL, cnLocal)
            Try
                Using rdr As SqlClient.SqlDataReader = cmd.ExecuteReader
                    While rdr.Read
                        Row = New DataGridViewRow()
                        ' CreateCells builds one cell per grid column, so each value lands in its
                        ' cell by that column's Index.
                        Row.CreateCells(flxInsuranceCompanies)
                        Row.Cells(colInsUID.Index).Value = rdr("UID")
                        Row.Cells(colINSQCode.Index).Value = rdr("QCODE").ToString
                        Row.Cells(colInsName.Index).Value = rdr("NAME").ToString
                        Row.Cells(colInsClmQCode.Index).Value = rdr("CLM_QCODE").ToString
                        Row.Cells(colInsClaimPayerID.Index).Value = rdr("CLAIM_PAYER_ID").ToString
                        Row.Cells(colInsEligQCode.Index).Value = rdr("ELIG_QCODE").ToString
                        Row.Cells(colInsEligPayerID.Index).Value = rdr("ELIGIBILITY_PAYER_ID").ToString
                        Row.Cells(colInsRTQCode.Index).Value = rdr("RTQCODE").ToString
                        Row.Cells(colInsRTPayerID.Index).Value = rdr("REALTIME_PAYER_ID").ToString

                        flxInsuranceCompanies.Rows.AddRange(New DataGridViewRow() {Row})

                    End While
                End Using
            Catch ex As Exception
                ' Rows added before the failure stay in the grid.
                MsgBox(ex.Message)
                Exit Sub
            End Try

        End Using
    End Sub
    ''' <summary>
    ''' The checks run in a fixed order and stop at the first failure: a quote in the quick code, a
    ''' missing quick code on a new connection, a missing name, a closed database, a bad web
    ''' address, then a missing folder. A negative iEDICxUID marks a connection not yet saved.
    ''' </summary>
    Private Sub SaveFields()
        'Now we can save everything
        If InStr(1, txtQCode.Text, "'") > 0 Then
            MsgBox("Quick-code cannot contain the character '", vbOKOnly, "Invalid Character in Quick-Code")
            Exit Sub
        End If

        ' A blank quick code is rejected only for a new connection.
        If txtQCode.Text = "" And iEDICxUID < 0 Then
            MsgBox("Please enter a Quick Code'", vbOKOnly, "Missing Quick Code")
            Exit Sub
        End If
        If txtConnectionName.Text = "" Then
            MsgBox("We Cannot Save this connection without at least a name.", vbOKOnly, "Save Failed")
            Exit Sub
        End If

        ' This check comes before any query below, because those queries all use cnLocal.
        If Not cnLocal.State = ConnectionState.Open Then
            MsgBox("The connection to the database has been lost. Please move to a better location or plug into a wired network to continue saving")
            Exit Sub
        End If
        'if an address is entered for an ftp connection it must be a well formedURL so we will test it here
        If cboCommMethod.SelectedIndex = 4 Then
            ' Absolute rejects relative strings, so an entered address needs a scheme such as
            ' HTTP or HTTPS. An empty address is left for later, as before.
            If txtCommunicationsAddress.Text <> "" AndAlso Not System.Uri.IsWellFormedUriString(txtCommunicationsAddress.Text, System.UriKind.Absolute) Then
                MsgBox("The address you have entered for Claim Communications does not appear correct", vbOKOnly, "Address Must start with HTTP or HTTPS")
                Exit Sub
            End If
        End If

        ' File option 0 needs no folder; any higher option needs txtFilePath to name an existing
        ' directory.
        If cboFileOptions.SelectedIndex > 0 And Not Directory.Exists(txtFilePath.EditValue) Then
            MsgBox("Please Select a Valid Folder for the ANSI Claim Files!")
            txtFilePath.Focus()
            Exit Sub
        Else ' the options and filepath are consistent so continue with save routine

            'Then test if the QCODE is unique
            Dim sSQL As String
            ' A new connection may match no row at all. An edit excludes its own UID, so keeping
            ' its current quick code passes.
            If iEDICxUID < 0 Then
                sSQL = "SELECT * FROM EDI_HEADER WHERE QCODE=@QCODE"
                Using cmd As New SqlClient.SqlCommand(sSQL, cnLocal)
                    cmd.Parameters.AddWithValue("@QCODE", txtQCode.Text)
                    Try
                        Using rdr As SqlClient.SqlDataReader = cmd.ExecuteReader
                            If rdr.HasRows Then
                                rdr.Read()
                                ' Only the first conflicting connection's name is reported.
                                MsgBox("The Quick-Code '" & txtQCode.Text & "' has already been used to describe connection '" & rdr("CX_NAME").ToString & " . Please select a unique Quick-Code", vbOKOnly, "Quick-Code must be Unique")
                                rdr.Close()
                                Exit Sub
                            End If
                            rdr.Close()
                        End Using
                    Catch ex As SqlClient.SqlException
                        ' Only SqlException is caught here; other errors are not handled in this
                        ' method.
                        MsgBox(ex.Message)
                        Exit Sub
                    End Try
                End Using
            Else
                sSQL = "SELECT * FROM EDI_HEADER WHERE QCODE=@QCODE AND UID <> @UID"
                Using cmd As New SqlClient.SqlCommand(sSQL, cnLocal)
                    cmd.Parameters.AddWithValue("@QCODE", txtQCode.Text)
                    cmd.Parameters.AddWithValue("@UID", iEDICxUID)
                    Try
                        Using rdr As SqlClient.SqlDataReader = cmd.ExecuteReader
                            If rdr.HasRows Then
                                rdr.Read()
                                MsgBox("The Quick-Code '" & txtQCode.Text & "' has already been used to describe connection '" & rdr("CX_NAME").ToString & " . Please select a unique Quick-Code", vbOKOnly, "Quick-Code must be Unique")
                                rdr.Close()
                                Exit Sub
                            End If
                            rdr.Close()
                        End Using
                    Catch ex As SqlClient.SqlException
                        MsgBox(ex.Message)
                        Exit Sub
                    End Try
                End Using
            End If

            'QCODE tests OK so continue
            If iEDICxUID < 0 Then
                ' The new header row is added locally and written by daEDICx.Update. It is then
                ' looked up again to get its position and UID.
                Dim work As DataRow
                work = tblEDICx.NewRow
                work("CX_NAME") = txtConnectionName.Text
                work("QCode") = txtQCode.Text
                work("PAYER_ID_SOURCE") = cboPayerIDSource.Text
                tblEDICx.Rows.Add(work)
                daEDICx.Update(tblEDICx)
                'find row and set iCurrentRow
                Dim foundRow As DataRow
                ' DataRowCollection.Find searches the table's primary key, so this lookup by quick
                ' code depends on tblEDICx having QCode as its key. If no row is found, no audit
                ' entry is written and no details are saved.
                foundRow = tblEDICx.Rows.Find(txtQCode.Text)
                If Not foundRow Is Nothing Then
                    iCurrentRow = tblEDICx.Rows.IndexOf(foundRow)
                    ' UID is read from the found row after Update and becomes the connection's id,
                    ' which the audit entry and the two save calls below rely on.
                    iEDICxUID = tblEDICx.Rows(iCurrentRow)("UID").ToString()
                    AuditTrail("EDI CONNECTIONS", "A", "EDI CONNECTIONS", iEDICxUID, "ADDED EDI CONNECTION " & txtConnectionName.Text, "", "", "")
                    SaveEDIDetails()
                    SaveFTPDownloadpaths()

                End If
            Else 'We are editing - save the main connection fields with the details if needed
                ' Each changed column goes through UpdateConnectionField. A single daEDICx.Update
                ' then writes them, and sAuditDetails is passed to the audit entry.
                UpdateConnectionField("QCode", txtQCode.Text)
                UpdateConnectionField("CX_NAME", txtConnectionName.Text)
                UpdateConnectionField("PAYER_ID_SOURCE", cboPayerIDSource.Text)
                daEDICx.Update(tblEDICx)
                AuditTrail("EDI CONNECTIONS", "E", "EDI CONNECTIONS", iEDICxUID, "EDITED EDI CONNECTION " & txtConnectionName.Text, sAuditDetails, "", "")
                SaveEDIDetails()
                SaveFTPDownloadpaths()
            End If
            ' The button is disabled only after a save gets past every check. Any early exit above
            ' leaves it enabled.
            cmdSave.Enabled = False ' disable the save button until there is a change to save

        End If
    End Sub

#End Region

End Class
