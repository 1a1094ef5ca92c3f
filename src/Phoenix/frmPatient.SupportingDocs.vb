' Attaches files to a saved patient, lists them and opens them, and also fills the patient notes
' grid and the age shown in the date-of-birth label. An added file's bytes are read from disk and
' inserted into PATIENT_DOCUMENTS with the new identity stored on the grid row. Removing and
' viewing then read that UID back from the selected row. Every query runs on cnLocal and is keyed
' on iPtUID, so a patient must be saved first (iPtUID not -1) before a document can be attached.
' FillSupportingDocs sets blnLoadingValues for as long as it fills the documents grid.
Imports System.Data.SqlClient
Imports DevExpress.XtraLayout
Imports DevExpress.XtraBars.Docking2010

Partial Public Class frmPatient
    Inherits System.Windows.Forms.Form

    '''''''''''''''''''
    'Documents Methods
    '''''''''''''''''''
    Private Sub lcgDocs_CustomButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.Docking2010.BaseButtonEventArgs) Handles lcgDocs.CustomButtonClick

        ' Header buttons are told apart only by position: index 0 adds a document, 1 removes the
        ' current one, 2 views it.
        If e.Button Is lcgDocs.CustomHeaderButtons.Item(0) Then
            'ADD DOcument
            'Open the Open File Dialogue Window and get the File Path
            Dim sCommand As String
            Dim FileToUpload As String
            Dim sFile As String = ""
            Dim sDesc As String = ""
            Dim sDocType As String = ""
            Dim iNewID As Long
            Dim sPath As String
            Dim FileExt As String = ""

            ' An iPtUID of -1 marks an unsaved patient, and a document row needs a PATIENT_UID. If
            ' cmdSave is still enabled after SaveFields, the save is taken as not done and the
            ' attach is dropped. No and Cancel also exit.
            If iPtUID = -1 Then
                If MsgBox("You must save this patient before attaching a document. Would you like to save now?", MsgBoxStyle.YesNoCancel, "Save Patient?") = vbYes Then
                    SaveFields()
                    If cmdSave.Enabled = True Then
                        Exit Sub
                    End If
                Else
                    Exit Sub
                End If
            End If

            With cdlDocsOpen
                .ShowHelp = True
                If gloCurrentUserImportPath <> "" Then
                    If System.IO.Directory.Exists(gloCurrentUserImportPath) Then
                        ' A wildcard file name in the remembered import folder makes the dialog
                        ' open there. An empty or missing folder leaves the dialog's default.
                        .FileName = EndingSlash(gloCurrentUserImportPath) & "*.*"
                    End If
                End If
                .Title = "Please select the file you would like to attach to " & txtFirstName.Text & " " & txtLastName.Text
                .Filter = "Word Documents (*.doc)|*.doc|Jpeg Images (*.jpg)|*.jpg|Jpeg Images (*.jpeg)|*.jpeg|Bitmap Images (*.bmp)|*.bmp|Portable Document Files (*.pdf)|*.pdf|All Files(*.*)|*.*"
                If .ShowDialog() <> Windows.Forms.DialogResult.OK Then
                    Exit Sub
                End If

                If .FileName <> "" Then   'Check that file exists
                    If System.IO.File.Exists(.FileName) Then
                        ' Folders are compared case-insensitively. A new folder is written to the
                        ' user's row in the shared USERS table, and the global only changes after
                        ' that update succeeds. A failed update stops the attach.
                        If System.IO.Path.GetDirectoryName(.FileName).ToUpper <> gloCurrentUserImportPath.ToUpper Then
                            Using cmd = New SqlClient.SqlCommand("UPDATE PHX_SHARED.DBO.USERS SET [DEFAULT_IMPORT_PATH]=@NewPath WHERE QCODE=@USERCODE", cnLocal)
                                cmd.Parameters.AddWithValue("@NewPath", System.IO.Path.GetDirectoryName(.FileName))
                                cmd.Parameters.AddWithValue("@USERCODE", frmMain2.lblCurrentUser.Text)
                                Try
                                    cmd.ExecuteNonQuery()
                                    gloCurrentUserImportPath = System.IO.Path.GetDirectoryName(.FileName)
                                Catch ex As Exception
                                    MsgBox(ex.Message)
                                    Exit Sub
                                End Try
                            End Using
                        End If

                        ' The extension is the text after the last dot, lowercased. Example:
                        ' "C:\Scans\xray.JPEG" gives "jpeg". A name with no dot leaves sFile
                        ' empty, which falls to the unsupported case.
                        If .FileName.Contains(".") Then
                            sFile = .FileName.Substring(.FileName.LastIndexOf(".") + 1).ToLower
                        End If

                        ' This first pass only accepts or rejects the file. Any extension outside
                        ' doc, docx, rtf, txt, jpg, bmp, gif, pdf and jpeg ends the attach with a
                        ' message.
                        Select Case sFile.ToLower
                            Case "doc", "docx", "rtf", "txt"
                                sDocType = "Document"
                            Case "jpg", "bmp", "gif", "pdf", "jpeg"
                                sDocType = "Image"
                            Case Else
                                MsgBox("You have selected a file which is not supported for attaching. Please ensure you selected the correct document", MsgBoxStyle.OkOnly, "Unsupported Document Type")

                                Exit Sub
                        End Select

                        ' InStrRev returns a 1-based position, and here it is used as a 0-based
                        ' index. So sPath keeps the trailing backslash and FileToUpload starts
                        ' just after it. For "C:\Scans\xray.jpeg", InStrRev gives 9, so sPath is
                        ' "C:\Scans\" and FileToUpload is "xray.jpeg".
                        sPath = .FileName.Substring(0, InStrRev(.FileName, "\"))
                        FileToUpload = .FileName.Substring(InStrRev(.FileName, "\"))
                        ' Despite its name, FileExt holds the file name without its extension
                        ' ("xray"). It becomes the displayed name and the default description.
                        FileExt = FileToUpload.Substring(0, FileToUpload.LastIndexOf("."))

                        ' This second pass looks at the last three characters, and it is where
                        ' "PDF" is split out from images. Four-letter extensions such as "jpeg" or
                        ' "docx" end in "peg" or "ocx", which match no case, so they keep the type
                        ' from the first pass.
                        Select Case .FileName.Substring(.FileName.Length - 3).ToLower
                            Case "doc", "rtf", "txt"
                                sDocType = "Document"
                            Case "jpg", "bmp", "gif", "jpeg"
                                sDocType = "Image"
                            Case "pdf"
                                sDocType = "PDF"
                        End Select

                        ' The row is built now but only joins the grid after the insert returns
                        ' its ID.
                        Dim nrow As DataGridViewRow = New DataGridViewRow

                        nrow.CreateCells(flxSupportingDocs)

                        nrow.Cells(colDocumentFile.Index).Value = FileToUpload
                        nrow.Cells(colDocumentName.Index).Value = FileExt

                        ' If the user cancels, InputBox returns an empty string, which is stored
                        ' as the description.
                        sDesc = InputBox("Please enter a description for this " & sDocType.ToLower, "Describe this file", FileExt)
                        nrow.Cells(colDocumentDescription.Index).Value = sDesc
                        nrow.Cells(colDocumentStatus.Index).Value = ""
                        nrow.Cells(colDocumentType.Index).Value = sDocType

                        ' FileShare.ReadWrite lets the file be read while another program has it
                        ' open. The whole file is loaded into memory. A length above
                        ' Integer.MaxValue makes the CType throw. Closing the reader also closes
                        ' the stream.
                        Dim fs As New System.IO.FileStream(.FileName, System.IO.FileMode.Open, System.IO.FileAccess.Read, System.IO.FileShare.ReadWrite)
                        Dim br As New System.IO.BinaryReader(fs)
                        Dim bFile() As Byte = br.ReadBytes(CType(fs.Length, Integer))
                        br.Close()

                        ' New documents start with CASEID 0. SELECT @@IDENTITY in the same batch
                        ' returns the new UID to ExecuteScalar.
                        sCommand = "INSERT INTO [PATIENT_DOCUMENTS]([FILENAME],[DESCRIPTION],[TYPE],[PATIENT_UID],[FILE_DATA],[ADDED_ON],[ADDED_BY],[MODIFIED_ON],[MODIFIED_BY], [CASEID]) VALUES (@FILENAME,@DESCRIPTION,@TYPE,@PATIENT_UID,@FILE_DATA,@ADDED_ON,@ADDED_BY,@MODIFIED_ON,@MODIFIED_BY, 0); SELECT @@IDENTITY"
                        Using cmdAddDoc As New SqlClient.SqlCommand(sCommand, cnLocal)
                            cmdAddDoc.Parameters.AddWithValue("@FILENAME", FileToUpload)
                            cmdAddDoc.Parameters.AddWithValue("@DESCRIPTION", sDesc)
                            cmdAddDoc.Parameters.AddWithValue("@TYPE", sDocType)
                            cmdAddDoc.Parameters.AddWithValue("@PATIENT_UID", iPtUID)
                            cmdAddDoc.Parameters.AddWithValue("@FILE_DATA", bFile)
                            cmdAddDoc.Parameters.AddWithValue("@ADDED_ON", Now())
                            cmdAddDoc.Parameters.AddWithValue("@ADDED_BY", frmMain2.lblCurrentUser.Text)
                            cmdAddDoc.Parameters.AddWithValue("@MODIFIED_ON", Now())
                            cmdAddDoc.Parameters.AddWithValue("@MODIFIED_BY", frmMain2.lblCurrentUser.Text)

                            Try
                                ' The row is added to the grid only after the insert succeeds, so
                                ' an added row always carries its UID. On failure the method exits
                                ' before the audit entry is written.
                                iNewID = CInt(cmdAddDoc.ExecuteScalar)
                                nrow.Cells(colDocumentUID.Index).Value = iNewID

                                flxSupportingDocs.Rows.AddRange(New DataGridViewRow() {nrow})
                            Catch ex As Exception
                                MsgBox(ex.Message, MsgBoxStyle.OkOnly, "The File was not added to the database")
                                Exit Sub
                            End Try
                        End Using

                        ' The audit entry records an add ("A") against the new document UID.
                        AuditTrail("PATIENT", "A", "PATIENT_DOCUMENTS", iNewID, "Added Patient Document " & FileToUpload, "", "", "")

                    End If
                End If
            End With
        ElseIf e.Button Is lcgDocs.CustomHeaderButtons.Item(1) Then
            'REMOVE Document
            Dim DocUID As Integer = -1
            ' With no current row there is nothing to remove.
            If flxSupportingDocs.CurrentRow Is Nothing Then Exit Sub
            ' DefaultButton2 makes No the default, so pressing Enter does not delete.
            Select Case MsgBox("Are you sure you wish to remove " & vbNewLine & _
                                flxSupportingDocs.CurrentRow.Cells(colDocumentName.Index).Value & vbNewLine & _
                                " from this patient?", _
              MsgBoxStyle.YesNo Or MsgBoxStyle.DefaultButton2, _
              "Remove Supporting Document?")
                Case vbYes
                    Using cmdRemoveDoc As New SqlClient.SqlCommand("DELETE FROM PATIENT_DOCUMENTS WHERE UID=@UID", cnLocal)
                        ' The grid row is removed only after the DELETE succeeds, and the "D"
                        ' audit entry follows only then.
                        DocUID = flxSupportingDocs.CurrentRow.Cells(colDocumentUID.Index).Value
                        cmdRemoveDoc.Parameters.AddWithValue("@UID", DocUID)
                        Try
                            cmdRemoveDoc.ExecuteNonQuery()
                            With flxSupportingDocs
                                .Rows.Remove(.CurrentRow)
                            End With
                        Catch ex As Exception
                            MsgBox(ex.Message)
                            Exit Sub
                        End Try
                    End Using

                    AuditTrail("PATIENT", "D", "PATIENT_DOCUMENTS", DocUID, "Deleted Patient Document", "", "", "")
            End Select
        ElseIf e.Button Is lcgDocs.CustomHeaderButtons.Item(2) Then
            'VIEW Document
            With flxSupportingDocs
                ' The checks require a real current cell and a row that has a UID, because each
                ' viewer loads the document by UID.
                If .CurrentCell IsNot Nothing AndAlso (.CurrentCell.ColumnIndex > -1 And .CurrentCell.RowIndex > -1) Then
                    If Convert.ToString(.Rows(.CurrentCell.RowIndex).Cells(colDocumentUID.Index).Value) = "" Then Exit Sub

                    ' The viewer is chosen by the stored type string. "Image" goes to
                    ' frmImageViewer.LoadImage with the "Patient" source. "PDF" opens a new
                    ' frmPDFViewer child titled with the patient's name. Anything else, including
                    ' "Document", opens frmDocumentViewer, which is given this form.
                    If .Rows(.CurrentCell.RowIndex).Cells(colDocumentType.Index).Value = "Image" Then
                        frmImageViewer.LoadImage(.Rows(.CurrentCell.RowIndex).Cells(colDocumentUID.Index).Value, "Patient")
                    ElseIf .Rows(.CurrentCell.RowIndex).Cells(colDocumentType.Index).Value = "PDF" Then
                        Dim FormInstance As New frmPDFViewer
                        FormInstance.InitializeValues(.Rows(.CurrentCell.RowIndex).Cells(colDocumentUID.Index).Value)
                        FormInstance.Text = "PDF for " & txtLastName.Text & ", " & txtFirstName.Text
                        FormInstance.MdiParent = frmMain2
                        FormInstance.Show()
                    Else
                        Dim FormInstance As New frmDocumentViewer(.Rows(.CurrentCell.RowIndex).Cells(colDocumentUID.Index).Value, Me)
                        FormInstance.MdiParent = frmMain2
                        FormInstance.Show()
                    End If
                End If
            End With
        End If
    End Sub

    ''' <summary>
    ''' Uses the same viewer choice as the View button, but for the double-clicked row. Header
    ''' clicks have a RowIndex or ColumnIndex of -1 and are ignored.
    ''' </summary>
    Private Sub flxSupportingDocs_CellDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles flxSupportingDocs.CellDoubleClick
        With flxSupportingDocs
            If e.ColumnIndex > -1 And e.RowIndex > -1 Then
                If Convert.ToString(.Rows(e.RowIndex).Cells(colDocumentUID.Index).Value) = "" Then Exit Sub
                If .Rows(e.RowIndex).Cells(colDocumentType.Index).Value = "Image" Then
                    frmImageViewer.LoadImage(.Rows(e.RowIndex).Cells(colDocumentUID.Index).Value, "Patient")
                ElseIf .Rows(e.RowIndex).Cells(colDocumentType.Index).Value = "PDF" Then
                    Dim FormInstance As New frmPDFViewer
                    FormInstance.InitializeValues(.Rows(e.RowIndex).Cells(colDocumentUID.Index).Value)
                    FormInstance.Text = "PDF for " & txtLastName.Text & ", " & txtFirstName.Text
                    FormInstance.MdiParent = frmMain2
                    FormInstance.Show()
                Else
                    Dim FormInstance As New frmDocumentViewer(.Rows(e.RowIndex).Cells(colDocumentUID.Index).Value, Me)
                    FormInstance.MdiParent = frmMain2
                    FormInstance.Show()
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Rebuilds the documents grid from PATIENT_DOCUMENTS for iPtUID, with a left join to
    ''' Patient_Case on CASEID.
    ''' </summary>
    Private Sub FillSupportingDocs()
        Dim DocRow As DataGridViewRow
        Dim CBOCell As DataGridViewComboBoxCell

        'Setup Combo Box Cell for Case Number for the Documents Tab
        CBOCell = CType(flxSupportingDocs.Columns(colDocumentCBOCase.Index).CellTemplate, DataGridViewComboBoxCell)
        ' The case combo column lists tblCaseForDocuments, showing Description and storing UID.
        ' The template is reassigned before rows are created so the new cells pick up this
        ' binding.
        CBOCell.DataSource = tblCaseForDocuments
        CBOCell.DisplayMember = "Description"
        CBOCell.ValueMember = "UID"

        ' blnLoadingValues stays True while rows are added. It is reset both on normal completion
        ' and on the error exit.
        blnLoadingValues = True

        flxSupportingDocs.Columns(colDocumentCBOCase.Index).CellTemplate = CBOCell

        flxSupportingDocs.Rows.Clear()

        Dim s As New SqlClient.SqlCommand("SELECT Patient_Case.QCODE, PATIENT_DOCUMENTS.* FROM PATIENT_DOCUMENTS LEFT OUTER JOIN Patient_Case ON PATIENT_DOCUMENTS.CASEID = Patient_Case.UID WHERE PATIENT_UID=@PTUID", cnLocal)
        Using s
            s.Parameters.AddWithValue("@PTUID", iPtUID)
            Try
                Using rdr As SqlClient.SqlDataReader = s.ExecuteReader
                    With rdr
                        Do While .Read
                            DocRow = New DataGridViewRow

                            DocRow.CreateCells(flxSupportingDocs)

                            DocRow.Cells(colDocumentFile.Index).Value = .Item("FILENAME").ToString
                            DocRow.Cells(colDocumentName.Index).Value = .Item("NAME").ToString
                            DocRow.Cells(colDocumentDescription.Index).Value = .Item("DESCRIPTION").ToString
                            DocRow.Cells(colDocumentStatus.Index).Value = ""
                            DocRow.Cells(colDocumentType.Index).Value = .Item("TYPE").ToString

                            ' How CASEID maps to the combo: NULL or non-numeric gives 0, and -1
                            ' and 0 are kept as they are. Any other ID is kept only if
                            ' lstPtCaseUIDs contains it, otherwise -1. Example: a CASEID of 57
                            ' that is not in the patient's list shows as -1.
                            If IsNumeric(.Item("CASEID")) Then
                                Select Case .Item("CASEID")
                                    Case -1
                                        DocRow.Cells(colDocumentCBOCase.Index).Value = -1
                                    Case 0
                                        DocRow.Cells(colDocumentCBOCase.Index).Value = 0
                                    Case Else
                                        If lstPtCaseUIDs.Contains(.Item("CASEID")) Then
                                            DocRow.Cells(colDocumentCBOCase.Index).Value = .Item("CASEID")
                                        Else
                                            DocRow.Cells(colDocumentCBOCase.Index).Value = -1
                                        End If
                                End Select
                            Else
                                DocRow.Cells(colDocumentCBOCase.Index).Value = 0
                            End If

                            ' The UID on each row is what the view and remove actions read back.
                            DocRow.Cells(colDocumentUID.Index).Value = .Item("UID")

                            flxSupportingDocs.Rows.AddRange(New DataGridViewRow() {DocRow})
                        Loop
                    End With
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
                blnLoadingValues = False
                Exit Sub
            End Try
        End Using

        blnLoadingValues = False
    End Sub

    ''' <summary>
    ''' The label shows age as months split into years and months. Example: 29 months gives
    ''' Truncate(29/12)=2 and 29 Mod 12=5, so "2 y 5 m". DateDiff by month counts month boundaries
    ''' crossed, not whole months lived.
    ''' </summary>
    Private Sub dtpDOB_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpDOB.EditValueChanged
        If IsDate(dtpDOB.EditValue) Then
            Dim iMonths As Integer = DateDiff(DateInterval.Month, dtpDOB.EditValue, Now)
            lciDOB.Text = "Date of Birth (" & Math.Truncate(iMonths / 12) & " y " & iMonths Mod 12 & " m)"
        Else
            lciDOB.Text = "Date of Birth"
        End If
    End Sub

    Private Sub lsvVisits_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lsvVisits.DoubleClick

    End Sub
    ''' <summary>
    ''' Fills the notes grid for iPtUID, newest modification first. Creator and modifier codes come
    ''' from left joins to the shared USERS table, so a note with no matching user shows empty text,
    ''' because ToString on DBNull gives "".
    ''' </summary>
    Public Sub LoadPatientNotes()
        Dim row As DataGridViewRow
        flxPatientNotes.Rows.Clear()

        Dim sCommand As String = "SELECT CREATED.QCODE AS CREATED_QCODE, MODIFIED.QCODE AS MODIFIED_QCODE, PATIENT_NOTES.* FROM PATIENT_NOTES LEFT OUTER JOIN PHX_SHARED.DBO.USERS AS MODIFIED ON PATIENT_NOTES.MODIFIED_BY = MODIFIED.UID LEFT OUTER JOIN PHX_SHARED.DBO.USERS AS CREATED ON PATIENT_NOTES.CREATED_BY = CREATED.UID WHERE PTID=@PTID ORDER BY MODIFIED_ON DESC"
        Using sql As New SqlClient.SqlCommand(sCommand, cnLocal)
            sql.Parameters.AddWithValue("@PTID", iPtUID)
            Try
                Using rdr As SqlClient.SqlDataReader = sql.ExecuteReader
                    With rdr
                        Do While .Read
                            row = New DataGridViewRow
                            row.CreateCells(flxPatientNotes)
                            ' APPT_ID, BILLING, the dates and the UID are stored as raw reader
                            ' values, so NULLs arrive as DBNull.
                            row.Cells(colNoteApptIID.Index).Value = .Item("APPT_ID")
                            row.Cells(colNoteBilling.Index).Value = .Item("BILLING")
                            row.Cells(colNoteCreatedBy.Index).Value = .Item("CREATED_QCODE").ToString()
                            row.Cells(colNoteCreatedOn.Index).Value = .Item("CREATED_ON")
                            row.Cells(colNoteModifiedBy.Index).Value = .Item("MODIFIED_QCODE").ToString()
                            row.Cells(colNoteModifiedOn.Index).Value = .Item("MODIFIED_ON")
                            row.Cells(colNoteTitle.Index).Value = .Item("TITLE").ToString()
                            row.Cells(colNoteUID.Index).Value = .Item("UID")
                            flxPatientNotes.Rows.AddRange(New DataGridViewRow() {row})
                        Loop
                    End With
                End Using
            Catch ex As Exception
                ' On error, the message is shown and any rows already read stay in the grid.
                MsgBox(ex.Message)
            End Try
        End Using
    End Sub

    ''' <summary>
    ''' Opens the first selected row, not necessarily the clicked cell, and only when that row's UID
    ''' is numeric. EditNote receives the row index.
    ''' </summary>
    Private Sub flxPatientNotes_CellDoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles flxPatientNotes.CellDoubleClick
        With flxPatientNotes
            If .Rows.Count > 0 Then
                If .SelectedRows.Count > 0 Then
                    If IsNumeric(.SelectedRows(0).Cells(colNoteUID.Index).Value) Then
                        EditNote(.SelectedRows(0).Index)
                    End If
                End If
            End If
        End With
    End Sub

End Class
