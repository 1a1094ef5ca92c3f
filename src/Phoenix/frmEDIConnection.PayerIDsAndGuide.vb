' Manages the payer ID lists, companion guide matrix rows and FTP download paths shown on the EDI
' connection form, and reads and writes each of them through the shared connection cnLocal. Payer
' IDs are grouped by a source code: LoadPayerIDSources fills the source combo, and changing the
' selection runs LoadPayerIDs, which binds an adapter-backed DataSet that is written back each
' time a grid row is updated. The CSV import adds rows for one source, then reloads the sources
' and selects that source so its rows appear. Companion guide rows are read from one of three
' matrix tables chosen by cboCompanionGuideType, and the add, edit and delete actions reload the
' grid afterwards. Most editor change handlers only set cmdSave.Enabled to blnCanSave, and they
' skip this while blnLoading is set.
Imports System.Data.SqlClient
Imports System.IO
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGrid.Views.Base
Imports Microsoft.VisualBasic.FileIO
Imports Phoenix.modMain
Imports Phoenix.modAuthentication
Imports Phoenix.modNotepad

Partial Public Class frmEDIConnection
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Clears the grid first, so with no source selected the grid stays empty rather than showing
    ''' the previous source's rows.
    ''' </summary>
    Private Sub LoadPayerIDs()
        gridPayerIDs.DataSource = Nothing
        If cboPayerIDSource.SelectedIndex > -1 Then
            ' The adapter, DataSet and command builder are rebuilt on each call, so later updates
            ' always go to the source that is currently selected.
            Dim cmdSelect As New SqlCommand("SELECT [UID],[PAYER_ID],[PAYER_NAME],[STATE],[CLAIM_TYPE],[CLAIM_FORMAT],[PAYER_TYPE] FROM [PAYER_IDS] WHERE ID_SOURCE=@SOURCE", cnLocal)
            cmdSelect.Parameters.AddWithValue("@SOURCE", cboPayerIDSource.Items(cboPayerIDSource.SelectedIndex).ToString)
            daPayerIDs = New SqlDataAdapter(cmdSelect)
            dsPayerIDs = New DataSet
            daPayerIDs.Fill(dsPayerIDs)
            cmbPayerIDs = New SqlCommandBuilder(daPayerIDs)

            ' The command builder derives these commands from the SELECT above, so only the
            ' columns it lists can be written back by daPayerIDs.Update.
            daPayerIDs.UpdateCommand = cmbPayerIDs.GetUpdateCommand
            daPayerIDs.DeleteCommand = cmbPayerIDs.GetDeleteCommand
            daPayerIDs.InsertCommand = cmbPayerIDs.GetInsertCommand

            tblPayerIDs = New Data.DataTable
            ' Column positions follow the SELECT order: 0 is UID (hidden), 1 is PAYER_ID, 2 is
            ' PAYER_NAME and 3 is STATE.
            gridPayerIDs.DataSource = dsPayerIDs.Tables(0)
            viewPayerIDs.Columns(0).Visible = False
            viewPayerIDs.Columns(3).Width = 50
            viewPayerIDs.Columns(1).Width = 70
            viewPayerIDs.Columns(2).Width = viewPayerIDs.Columns(2).GetBestWidth
        End If
    End Sub
    ''' <summary>
    ''' Lists each distinct ID_SOURCE in alphabetical order, and a read error is shown in a message
    ''' box, which leaves the combo empty or partly filled.
    ''' </summary>
    Private Sub LoadPayerIDSources()
        cboPayerIDSource.Items.Clear()
        Using cmdGet As New SqlCommand("SELECT DISTINCT(ID_SOURCE) FROM PAYER_IDS ORDER BY ID_SOURCE", cnLocal)
            Try
                Using dtr As SqlDataReader = cmdGet.ExecuteReader()
                    While dtr.Read
                        cboPayerIDSource.Items.Add(dtr(0).ToString)
                    End While
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Using
    End Sub
    ''' <summary>
    ''' LoadPayerIDs runs even while the form is loading, but the save button is only touched after
    ''' loading has finished.
    ''' </summary>
    Private Sub cboPayerIDSource_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboPayerIDSource.SelectedIndexChanged
        LoadPayerIDs()
        If blnLoading = False Then
            cmdSave.Enabled = blnCanSave
        End If
    End Sub
    ''' <summary>
    ''' Each committed row edit is pushed at once through the adapter that LoadPayerIDs built, so
    ''' nothing is held back for cmdSave.
    ''' </summary>
    Private Sub viewPayerIDs_RowUpdated(sender As Object, e As RowObjectEventArgs) Handles viewPayerIDs.RowUpdated
        daPayerIDs.Update(dsPayerIDs)
    End Sub

    ''' <summary>
    ''' Index 1 selects MATRIX_5010I, index 2 selects MATRIX_270, and any other index, including -1
    ''' for no selection, falls back to MATRIX_5010P. The add, edit and delete handlers use the same
    ''' mapping.
    ''' </summary>
    Private Sub LoadCompanionGuide()
        Dim tbl As String = ""
        If cboCompanionGuideType.SelectedIndex = 1 Then
            tbl = "MATRIX_5010I"
        ElseIf cboCompanionGuideType.SelectedIndex = 2 Then
            tbl = "MATRIX_270"
        Else
            tbl = "MATRIX_5010P"
        End If
        ' The grid is cleared before the QCode check, so a connection with no QCode always shows
        ' an empty guide.
        flxCompanionGuideP.Rows.Clear()

        If Not txtQCode.Text = "" Then
            ' The table name is joined into the SQL because parameters cannot supply identifiers,
            ' and it can only be one of the three fixed names chosen above.
            Dim cmdGet As New SqlCommand("SELECT * FROM " & tbl & " WHERE EDI_UID=@ICxUID ORDER BY SEGINDEX, ELEMENT, SUBELEMENT", cnLocal)
            Using cmdGet
                cmdGet.Parameters.AddWithValue("@ICxUID", iEDICxUID)
                Try
                    Using dtr As SqlDataReader = cmdGet.ExecuteReader
                        While dtr.Read
                            Dim row As New DataGridViewRow
                            row.CreateCells(flxCompanionGuideP)
                            row.Cells(colElement.Index).Value = dtr!ELEMENT_ID.ToString
                            row.Cells(colFormat.Index).Value = dtr!FORMAT.ToString
                            row.Cells(colLoop.Index).Value = dtr!LOOP.ToString
                            row.Cells(colSegmentIndex.Index).Value = dtr!SEGINDEX.ToString
                            row.Cells(colType.Index).Value = dtr!TYPE.ToString
                            row.Cells(colUID.Index).Value = dtr!UID.ToString
                            flxCompanionGuideP.Rows.AddRange(row)
                        End While
                    End Using
                Catch ex As Exception
                    MsgBox(ex.Message)
                    ' On a read error the grid keeps whatever rows were added before the failure.
                    Return
                End Try
            End Using
        End If
    End Sub
    Private Sub cboCompanionGuideType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboCompanionGuideType.SelectedIndexChanged
        LoadCompanionGuide()
    End Sub
    ''' <summary>
    ''' Passing -1 as the UID opens the editor for a new row in the matrix table chosen by the guide
    ''' type. The grid is reloaded only when the dialog returns OK.
    ''' </summary>
    Private Sub cmdAddMatrix_Click(sender As Object, e As EventArgs) Handles cmdAddMatrix.Click

        Select Case cboCompanionGuideType.SelectedIndex
            Case Is = 2
                frmEditMatrix.InitializeValues("MATRIX_270", iEDICxUID, -1)
            Case Is = 1
                frmEditMatrix.InitializeValues("MATRIX_5010I", iEDICxUID, -1)
            Case Else
                frmEditMatrix.InitializeValues("MATRIX_5010P", iEDICxUID, -1)
        End Select


        If frmEditMatrix.ShowDialog = DialogResult.OK Then
            LoadCompanionGuide()
        End If
    End Sub
    ''' <summary>
    ''' Only the first selected row is edited, and its UID is read from the hidden colUID cell. With
    ''' nothing selected the click does nothing.
    ''' </summary>
    Private Sub cmdEditMatrix_Click(sender As Object, e As EventArgs) Handles cmdEditMatrix.Click
        If flxCompanionGuideP.SelectedRows.Count > 0 Then

            Select Case cboCompanionGuideType.SelectedIndex
                Case Is = 2
                    frmEditMatrix.InitializeValues("MATRIX_270", iEDICxUID, CInt(flxCompanionGuideP.SelectedRows(0).Cells(colUID.Index).Value))
                Case Is = 1
                    frmEditMatrix.InitializeValues("MATRIX_5010I", iEDICxUID, CInt(flxCompanionGuideP.SelectedRows(0).Cells(colUID.Index).Value))
                Case Else
                    frmEditMatrix.InitializeValues("MATRIX_5010P", iEDICxUID, CInt(flxCompanionGuideP.SelectedRows(0).Cells(colUID.Index).Value))
            End Select

            If frmEditMatrix.ShowDialog = DialogResult.OK Then
                LoadCompanionGuide()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Asks for confirmation, naming the row by its element value and defaulting to No, then
    ''' deletes by UID from the matrix table that matches the current guide type.
    ''' </summary>
    Private Sub cmdDeleteMatrix_Click(sender As Object, e As EventArgs) Handles cmdDeleteMatrix.Click
        If flxCompanionGuideP.SelectedRows.Count > 0 Then
            Dim tbl As String = ""
            If cboCompanionGuideType.SelectedIndex = 1 Then
                tbl = "MATRIX_5010I"
            ElseIf cboCompanionGuideType.SelectedIndex = 2 Then
                tbl = "MATRIX_270"
            Else
                tbl = "MATRIX_5010P"
            End If


            If MsgBox("Are you sure you wish to PERMANENTLY DELETE this record: " & flxCompanionGuideP.SelectedRows(0).Cells(colElement.Index).Value.ToString & "?", MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "Confirm Delete") = MsgBoxResult.Yes Then
                Using cmdDelete As New SqlCommand("DELETE FROM " & tbl & " WHERE UID=@UID", cnLocal)
                    cmdDelete.Parameters.AddWithValue("@UID", flxCompanionGuideP.SelectedRows(0).Cells(colUID.Index).Value.ToString)
                    Try
                        cmdDelete.ExecuteNonQuery()
                    Catch ex As Exception
                        MsgBox(ex.Message)
                        ' Returning here skips the reload, so after a failed delete the grid still
                        ' shows the row.
                        Return
                    End Try
                End Using
                LoadCompanionGuide()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Imports a CSV of payer IDs under a source code from 1 to 10 characters long. A cancelled
    ''' InputBox returns an empty string, which fails the length check.
    ''' </summary>
    Private Sub cmdImport_Click(sender As Object, e As EventArgs) Handles cmdImport.Click
        'Basic Algorithm:
        'Check to see if records already exist from this ID:
        'Get source ID
        Dim sourceID As String = InputBox("Please specify up to 10 digits to describe the source of these payer IDs", "Payer ID Source")
        If sourceID.Length > 10 Or sourceID.Length < 1 Then
            MsgBox("Invalid Source ID Selected")
            Return
        End If
        Dim iRecs As Integer
        ' Counts the existing rows for this source so the user can choose to replace them, append
        ' to them, or stop.
        Using cmdGet As New SqlCommand("SELECT COUNT(1) FROM PAYER_IDS WHERE ID_SOURCE=@SOURCE", cnLocal)
            cmdGet.Parameters.AddWithValue("@SOURCE", sourceID)
            Try
                Using dtr As SqlDataReader = cmdGet.ExecuteReader
                    While dtr.Read
                        iRecs = dtr(0)
                    End While
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Using
        If iRecs > 0 Then
            Select Case MsgBox("There already exists payer IDs from this source. Would you like to clear this list before importing?", MsgBoxStyle.YesNoCancel + MsgBoxStyle.DefaultButton3, "Confirm overwirte or add")
                Case Is = MsgBoxResult.Cancel
                    Return
                ' Yes deletes every row for the source before any file is chosen, so the delete
                ' stands even if the file dialog or the field mapper is then cancelled. No falls
                ' through and the imported rows are added beside the existing ones.
                Case Is = MsgBoxResult.Yes
                    Using cmdDelete As New SqlCommand("DELETE FROM PAYER_IDS WHERE ID_SOURCE=@SOURCE", cnLocal)
                        cmdDelete.Parameters.AddWithValue("@SOURCE", sourceID)
                        Try
                            cmdDelete.ExecuteNonQuery()
                        Catch ex As Exception
                            MsgBox(ex.Message)
                        End Try
                    End Using

            End Select
        End If
        'Open file
        With cdlImportPayerIDs
            If Not (.ShowDialog = DialogResult.Cancel) Then
                If File.Exists(.FileName) Then

                    'Get column indexes based on matched fields
                    frmCSVFieldMapper.InitializeValues(.FileName, "PAYER_IDS")
                    ' The mapper returns its result in gloLookupResult as comma-separated
                    ' "column|FIELD" pairs. For example "0|PAYER_ID,3|STATE" sets iPayerIDIndex to
                    ' 0 and iStateIndex to 3.
                    If frmCSVFieldMapper.ShowDialog = DialogResult.Cancel Or gloLookupResult = "" Then Return
                    Dim aFields() As String = gloLookupResult.Split(",")
                    Dim sTempField() As String
                    Dim iPayerIDIndex As Integer = -1
                    Dim iPayerNameIndex As Integer = -1
                    Dim iStateIndex As Integer = -1
                    Dim iClaimTypeIndex As Integer = -1
                    Dim iClaimFormatIndex As Integer = -1
                    ' A field left at -1 has no CSV column mapped to it and is inserted as an
                    ' empty string.
                    Dim iPayerTypeIndex As Integer = -1

                    For i As Integer = 0 To UBound(aFields) - 1
                        If aFields(i).EndsWith("|PAYER_ID") Then
                            sTempField = aFields(i).Split("|")
                            ' A pair whose part before the bar is not numeric is ignored, which
                            ' leaves that field unmapped.
                            If IsNumeric(sTempField(0)) Then
                                iPayerIDIndex = CInt(sTempField(0))
                            End If
                        ElseIf aFields(i).EndsWith("|PAYER_NAME") Then
                            sTempField = aFields(i).Split("|")
                            If IsNumeric(sTempField(0)) Then
                                iPayerNameIndex = CInt(sTempField(0))
                            End If
                        ElseIf aFields(i).EndsWith("|STATE") Then
                            sTempField = aFields(i).Split("|")
                            If IsNumeric(sTempField(0)) Then
                                iStateIndex = CInt(sTempField(0))
                            End If
                        ElseIf aFields(i).EndsWith("|CLAIM_TYPE") Then
                            sTempField = aFields(i).Split("|")
                            If IsNumeric(sTempField(0)) Then
                                iClaimTypeIndex = CInt(sTempField(0))
                            End If
                        ElseIf aFields(i).EndsWith("|CLAIM_FORMAT") Then
                            sTempField = aFields(i).Split("|")
                            If IsNumeric(sTempField(0)) Then
                                iClaimFormatIndex = CInt(sTempField(0))
                            End If
                        ElseIf aFields(i).EndsWith("|PAYER_TYPE") Then
                            sTempField = aFields(i).Split("|")
                            If IsNumeric(sTempField(0)) Then
                                iPayerTypeIndex = CInt(sTempField(0))
                            End If
                        End If
                    Next

                    ' The grid is detached while rows are inserted, and it is rebound at the end
                    ' through LoadPayerIDs.
                    gridPayerIDs.DataSource = Nothing
                    Dim sCmd As String = "INSERT INTO [PAYER_IDS] ([ID_SOURCE],[PAYER_ID],[PAYER_NAME],[STATE],[CLAIM_TYPE],[CLAIM_FORMAT],[PAYER_TYPE]) VALUES (@ID_SOURCE,@PAYER_ID,@PAYER_NAME,@STATE,@CLAIM_TYPE,@CLAIM_FORMAT,@PAYER_TYPE)"
                    Dim importedRow() As String
                    Dim lLineBefore As Long
                    ' The progress maximum is the count of physical lines. A quoted field that
                    ' spans lines makes fewer reads than lines, so the bar may not reach its
                    ' maximum.
                    Dim iLines As Integer = File.ReadAllLines(.FileName).Length()
                    prgBarImport.Value = 0
                    prgBarImport.Maximum = iLines

                    Using MyReader As New Microsoft.VisualBasic.FileIO.TextFieldParser(.FileName)

                        MyReader.TextFieldType = FieldType.Delimited
                        MyReader.SetDelimiters(",")
                        ' With quoted fields enabled, commas inside quotes stay part of a value
                        ' and do not split it.
                        MyReader.HasFieldsEnclosedInQuotes = True

                        While Not MyReader.EndOfData
                            Try
                                ' LineNumber is taken before the read because after the last
                                ' record the parser reports -1, and the earlier value is then the
                                ' only way to know where the record was.
                                lLineBefore = MyReader.LineNumber
                                importedRow = MyReader.ReadFields()
                                ' Records with fewer than three fields are skipped but still
                                ' advance the progress bar.
                                If UBound(importedRow) > 1 Then
                                    If Not MyReader.LineNumber <= 2 Or (MyReader.LineNumber = -1 And lLineBefore > 1) Then

                                        ' Each record gets its own command and its own try block,
                                        ' so a failed insert is reported and the loop moves on to
                                        ' the next record.
                                        Using cmdImport As New SqlCommand(sCmd, cnLocal)
                                            cmdImport.Parameters.AddWithValue("@ID_SOURCE", sourceID)
                                            If iPayerIDIndex > -1 Then
                                                cmdImport.Parameters.AddWithValue("@PAYER_ID", importedRow(iPayerIDIndex).ToString)
                                            Else
                                                cmdImport.Parameters.AddWithValue("@PAYER_ID", "")
                                            End If
                                            If iPayerNameIndex > -1 Then
                                                cmdImport.Parameters.AddWithValue("@PAYER_NAME", importedRow(iPayerNameIndex).ToString)
                                            Else
                                                cmdImport.Parameters.AddWithValue("@PAYER_NAME", "")
                                            End If
                                            If iStateIndex > -1 Then
                                                cmdImport.Parameters.AddWithValue("@STATE", importedRow(iStateIndex).ToString)
                                            Else
                                                cmdImport.Parameters.AddWithValue("@STATE", "")
                                            End If
                                            If iClaimTypeIndex > -1 Then
                                                cmdImport.Parameters.AddWithValue("@CLAIM_TYPE", importedRow(iClaimTypeIndex).ToString)
                                            Else
                                                cmdImport.Parameters.AddWithValue("@CLAIM_TYPE", "")
                                            End If
                                            If iClaimFormatIndex > -1 Then
                                                cmdImport.Parameters.AddWithValue("@CLAIM_FORMAT", importedRow(iClaimFormatIndex).ToString)
                                            Else
                                                cmdImport.Parameters.AddWithValue("@CLAIM_FORMAT", "")
                                            End If
                                            If iPayerTypeIndex > -1 Then
                                                cmdImport.Parameters.AddWithValue("@PAYER_TYPE", importedRow(iPayerTypeIndex).ToString)
                                            Else
                                                cmdImport.Parameters.AddWithValue("@PAYER_TYPE", "")
                                            End If
                                            Try
                                                cmdImport.ExecuteNonQuery()
                                            Catch ex As Exception
                                                MsgBox(ex.Message)
                                            End Try
                                        End Using


                                    End If
                                End If
                                ' The cap keeps the bar from going past Maximum when there are
                                ' more reads than counted lines.
                                If prgBarImport.Value < prgBarImport.Maximum Then
                                    prgBarImport.Value = prgBarImport.Value + 1
                                End If

                            Catch ex As MalformedLineException
                                MsgBox("Line " & ex.Message & "is not valid and will be skipped.")
                            Catch ex As IndexOutOfRangeException
                                MsgBox("A record has fewer fields than the mapped columns and will be skipped.")
                            End Try
                        End While

                    End Using
                    prgBarImport.Value = 0
                    ' Reloading the sources makes a new source code appear in the combo.
                    LoadPayerIDSources()
                    ' Setting a different index raises SelectedIndexChanged, which calls
                    ' LoadPayerIDs itself. If the source was already selected, no event fires, so
                    ' the grid is reloaded here. IndexOf gives -1 if the source is missing.
                    If Not cboPayerIDSource.SelectedIndex = cboPayerIDSource.Items.IndexOf(sourceID) Then
                        cboPayerIDSource.SelectedIndex = cboPayerIDSource.Items.IndexOf(sourceID)
                    Else
                        If cboPayerIDSource.SelectedIndex > -1 Then
                            LoadPayerIDs()
                        End If
                    End If

                End If
            End If
        End With
    End Sub
    ''' <summary>
    ''' This handler and the similar EditValueChanged and CellEndEdit handlers below mark the form
    ''' as changed by enabling Save when the user has rights, and they do nothing while the form is
    ''' being loaded.
    ''' </summary>
    Private Sub txtToken_EditValueChanged(sender As Object, e As EventArgs) Handles txtToken.EditValueChanged
        If blnLoading = False Then
            cmdSave.Enabled = blnCanSave
        End If
    End Sub
    Private Sub txtServiceID_EditValueChanged(sender As Object, e As EventArgs) Handles txtServiceID.EditValueChanged
        If blnLoading = False Then
            cmdSave.Enabled = blnCanSave
        End If
    End Sub
    ''' <summary>
    ''' Copies another connection's settings: the lookup returns the chosen QCODE, which is found by
    ''' key in tblEDICx and loaded with FillFields. The UID is then set to -1 and QCode is cleared,
    ''' so the copy has no identity until a new code is typed.
    ''' </summary>
    Private Sub cmdCopyConnection_Click(sender As Object, e As EventArgs) Handles cmdCopyConnection.Click
        Dim row As DataRow
        Dim iRow As Integer = -1
        frmLookup2.InitializeValues("SELECT [UID],[QCODE],[CX_NAME] as Connection_Name FROM [EDI_HEADER] ORDER BY QCODE", Me, "QCODE", "", "")
        If frmLookup2.ShowDialog = DialogResult.OK Then
            ' Rows.Find searches on the table's primary key, and a QCODE that is not found leaves
            ' the form unchanged.
            row = tblEDICx.Rows.Find(gloLookupResult.Trim)
            If Not IsNothing(row) Then
                iCurrentRow = tblEDICx.Rows.IndexOf(row)
                FillFields()
                iEDICxUID = -1
                txtQCode.Text = ""
                txtQCode.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns the first free code made of a base plus a number. The base is cut to 17 characters,
    ''' then the numbers 0 to 999 are tried in order. For example, with "ABC0" and "ABC1" already in
    ''' EDI_HEADER, "ABC" gives "ABC2".
    ''' </summary>
    Private Function GetUniqueQCode(ByVal sOriginalQCode As String) As String
        Dim lstQCodes As New List(Of String)

        If sOriginalQCode.Length > 17 Then
            sOriginalQCode = sOriginalQCode.Substring(0, 17)
        End If
        Using cmdGet As New SqlCommand("SELECT QCODE FROM EDI_HEADER WHERE QCODE LIKE @QCODE", cnLocal)
            ' The LIKE prefix fetches every code that starts with the base, so the uniqueness test
            ' runs in memory on that list.
            cmdGet.Parameters.AddWithValue("@QCODE", sOriginalQCode & "%")
            Try
                Using dtr As SqlDataReader = cmdGet.ExecuteReader
                    While dtr.Read
                        lstQCodes.Add(dtr(0).ToString)
                    End While
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Using
        i = 0
        Do
            If lstQCodes.Contains(sOriginalQCode & i) Then
                i = i + 1
            Else
                Exit Do
            End If
        Loop While i < 1000
        Return sOriginalQCode & i
    End Function
    Private Sub txtReceiverName_EditValueChanged(sender As Object, e As EventArgs) Handles txtReceiverName.EditValueChanged
        If blnLoading = False Then
            cmdSave.Enabled = blnCanSave
        End If
    End Sub
    Private Sub txtReceiverID_EditValueChanged(sender As Object, e As EventArgs) Handles txtReceiverID.EditValueChanged
        If blnLoading = False Then
            cmdSave.Enabled = blnCanSave
        End If
    End Sub
    Private Sub cboTestProd_EditValueChanged(sender As Object, e As EventArgs) Handles cboTestProd.EditValueChanged
        If blnLoading = False Then
            cmdSave.Enabled = blnCanSave
        End If
    End Sub
    Private Sub txtContactPhone_EditValueChanged(sender As Object, e As EventArgs) Handles txtContactPhone.EditValueChanged
        If blnLoading = False Then
            cmdSave.Enabled = blnCanSave
        End If
    End Sub
    Private Sub txtFilePath_EditValueChanged(sender As Object, e As EventArgs) Handles txtFilePath.EditValueChanged
        If blnLoading = False Then
            cmdSave.Enabled = blnCanSave
        End If
    End Sub
    ''' <summary>
    ''' Starts the folder browser at the current path when that folder exists. Cancelling leaves the
    ''' path as it was.
    ''' </summary>
    Private Sub txtFilePath_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles txtFilePath.ButtonClick
        With FolderBrowser
            If Directory.Exists(txtFilePath.EditValue) Then
                .SelectedPath = txtFilePath.EditValue
            End If
            If Not (.ShowDialog = DialogResult.Cancel) Then
                txtFilePath.EditValue = .SelectedPath
            End If
        End With
    End Sub
    ''' <summary>
    ''' Option 0 disables the file path editor, and every other option enables it.
    ''' </summary>
    Private Sub cboFileOptions_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboFileOptions.SelectedIndexChanged
        Select Case cboFileOptions.SelectedIndex
            Case Is = 0
                txtFilePath.Enabled = False
            Case Else
                txtFilePath.Enabled = True
        End Select
        If blnLoading = False Then
            cmdSave.Enabled = blnCanSave
        End If
    End Sub
    ''' <summary>
    ''' Lists the download paths for the current connection and one file type, by default 837P, in
    ''' SEQUENCE order. The grid columns are, in order, sequence, remote path, pattern and a
    ''' delete-after-download check box.
    ''' </summary>
    Private Sub FillFTPDownloadPaths(Optional ByVal sFileType As String = "837P")
        flxFTPDownloadPaths.Rows.Clear()
        Dim row As DataGridViewRow
        Dim cmdFTPGet As New SqlCommand("SELECT * FROM EDI_DOWNLOAD_PATHS WHERE EDI_UID=@UID AND FILE_TYPE=@FILETYPE ORDER BY SEQUENCE", cnLocal)
        Using cmdFTPGet
            cmdFTPGet.Parameters.AddWithValue("@UID", iEDICxUID)
            cmdFTPGet.Parameters.AddWithValue("@FILETYPE", sFileType)
            Try
                Using dtr As SqlDataReader = cmdFTPGet.ExecuteReader
                    If dtr.HasRows Then
                        While dtr.Read
                            row = New DataGridViewRow
                            row.CreateCells(flxFTPDownloadPaths)
                            row.Cells(0).Value = dtr!SEQUENCE.ToString
                            row.Cells(1).Value = dtr!REMOTE_PATH.ToString
                            row.Cells(2).Value = dtr!REMOTE_PATTERN.ToString
                            ' Only the text "1" counts as true, so a null or any other value
                            ' leaves the box unchecked.
                            If dtr!DELETE_FILE.ToString = "1" Then
                                row.Cells(3).Value = True
                            Else
                                row.Cells(3).Value = False
                            End If
                            flxFTPDownloadPaths.Rows.Add(row)
                        End While
                    End If
                    dtr.Close()
                End Using
            Catch exSQL As SqlException
                MsgBox(exSQL.Message)
            End Try
        End Using
    End Sub
    Private Sub flxFTPDownloadPaths_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles flxFTPDownloadPaths.CellEndEdit
        If blnLoading = False Then
            cmdSave.Enabled = blnCanSave
        End If
    End Sub
End Class
