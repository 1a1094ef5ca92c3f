' Saves and switches the FTP download paths kept per file type for an EDI connection.
' SaveFTPDownloadpaths sends one batch that deletes the stored paths for iEDICxUID and the current
' type, then inserts one row for each grid line that has a remote path.
' lupFileType_EditValueChanged offers to save unsaved edits under the previous type, then reloads
' the details and path grid for the new one. It uses blnLoading and slastFileTypeSelected as
' shared state between changes.
Imports DevExpress.XtraEditors.Controls
Imports System.Data.SqlClient

Partial Public Class frmEDIConnection
    Inherits System.Windows.Forms.Form

    Private Sub SaveFTPDownloadpaths()
        Dim slSQLQuery As String = "Delete from EDI_DOWNLOAD_PATHS where EDI_UID=@UID AND FILE_TYPE=@FILE_TYPE;" & vbCrLf
        ' A negative connection id returns before anything runs, so nothing is deleted or
        ' inserted.
        If iEDICxUID < 0 Then Exit Sub
        Dim i As Integer
        Dim cellDeleteFile As DataGridViewCell
        ' Inside this method, this local SqlCommand hides the form's save button of the same name,
        ' so cmdSave here never means that button.
        Dim cmdSave As New SqlCommand

        'Save the file types
        Try
            ' These two parameters feed only the leading delete statement; each insert gets its
            ' own suffixed copies.
            cmdSave.Parameters.AddWithValue("@UID", iEDICxUID)
            cmdSave.Parameters.AddWithValue("@FILE_TYPE", lupFileType.EditValue)

            'iterate through all rows for the SAVE query
            If flxFTPDownloadPaths.RowCount > 0 Then
                For i = 0 To flxFTPDownloadPaths.RowCount - 1
                    If Not flxFTPDownloadPaths.Rows(i).IsNewRow Then
                        ' A blank path, or a Nothing value, which VB compares equal to "", skips
                        ' the row, so the stored list can be shorter than the grid.
                        If flxFTPDownloadPaths.Rows(i).Cells(1).Value <> "" Then
                            slSQLQuery = slSQLQuery & "INSERT INTO EDI_DOWNLOAD_PATHS (EDI_UID, FILE_TYPE, SEQUENCE,REMOTE_PATH,REMOTE_PATTERN,DELETE_FILE) "
                            ' The row index suffix keeps parameter names unique within the batch.
                            ' Sequence is i + 1 from the grid position, so keeping rows 0 and 2
                            ' and skipping row 1 stores sequences 1 and 3.
                            slSQLQuery = slSQLQuery & " VALUES (@EDI_UID" & i & ",@FILE_TYPE" & i & ",@SEQUENCE_" & i & ",@REMOTE_PATH_" & i & ",@REMOTE_PATTERN_" & i & ",@DELETE_FILE_" & i & ");" & vbCrLf

                            cmdSave.Parameters.AddWithValue("@EDI_UID" & i, iEDICxUID)
                            cmdSave.Parameters.AddWithValue("@FILE_TYPE" & i, lupFileType.EditValue)
                            cmdSave.Parameters.AddWithValue("@SEQUENCE_" & i, i + 1)
                            cmdSave.Parameters.AddWithValue("@REMOTE_PATH_" & i, flxFTPDownloadPaths.Rows(i).Cells(1).Value.ToString)
                            cmdSave.Parameters.AddWithValue("@REMOTE_PATTERN_" & i, flxFTPDownloadPaths.Rows(i).Cells(2).Value.ToString)
                            cellDeleteFile = flxFTPDownloadPaths.Rows(i).Cells(3)
                            If flxFTPDownloadPaths.Rows(i).Cells(3).Value = True Then
                                cmdSave.Parameters.AddWithValue("@DELETE_FILE_" & i, 1)
                            Else
                                cmdSave.Parameters.AddWithValue("@DELETE_FILE_" & i, 0)
                            End If
                        End If
                    End If
                Next
            End If

            Try
                cmdSave.CommandText = slSQLQuery

                ' BeginTransaction needs cnLocal to be open already; this method does not open it.
                cmdSave.Connection = cnLocal
                ' The delete and all the inserts go to the database in this one call, in one
                ' transaction: a failed insert rolls the delete back and the saved list stays.
                Using trnPaths As SqlTransaction = cnLocal.BeginTransaction
                    cmdSave.Transaction = trnPaths
                    cmdSave.ExecuteNonQuery()
                    trnPaths.Commit()
                End Using
            Catch exc As SqlException
                ' Only SQL errors are caught and shown, and the caller is not told the save
                ' failed. Other exceptions pass up, while the Finally still disposes the command.
                MsgBox(exc.Message)
            End Try
        Finally
            If cmdSave IsNot Nothing Then
                cmdSave.Dispose()
            End If
        End Try
    End Sub

    Private Sub lupFileType_EditValueChanged(sender As Object, e As EventArgs) Handles lupFileType.EditValueChanged
        Dim answer As MsgBoxResult
        ' blnLoading is raised around every programmatic EditValue change below, so those nested
        ' events return at once without prompting or reloading.
        If Not blnLoading Then
            If cmdSave.Enabled Then
                ' AbortRetryIgnore (2) plus OkCancel (1) adds up to 3, the YesNoCancel style, and
                ' DefaultButton3 makes Cancel the default. No has no case below, so it falls
                ' through, drops the edits and loads the new type.
                answer = MsgBox("You have unsaved changes. Do you want to save before changing the file type?", MsgBoxStyle.AbortRetryIgnore + MsgBoxStyle.OkCancel + MsgBoxStyle.DefaultButton3, "Save Changes?")

                Select Case answer
                    Case MsgBoxResult.Yes
                        ' The edits belong to the previous type, so they are saved under it. A
                        ' failed save stays on that type with the edits kept.
                        Dim sNewFileType As String = lupFileType.EditValue
                        blnLoading = True
                        lupFileType.EditValue = slastFileTypeSelected
                        blnLoading = False
                        SaveFields()
                        If cmdSave.Enabled Then Exit Sub
                        blnLoading = True
                        lupFileType.EditValue = sNewFileType
                        blnLoading = False
                    Case MsgBoxResult.Cancel
                        ' Cancel puts the previous type back and keeps the unsaved edits on
                        ' screen.
                        blnLoading = True
                        lupFileType.EditValue = slastFileTypeSelected
                        blnLoading = False
                        Exit Sub
                End Select
            End If
            ' Recording the type here gives the next change a type to restore for Yes and Cancel.
            slastFileTypeSelected = lupFileType.EditValue
            FillEDIDetails("X", lupFileType.EditValue)
            FillFTPDownloadPaths(lupFileType.EditValue)
            ' Header button 0 of each of the five groups is hidden for 837P and shown for any
            ' other type.
            If lupFileType.EditValue <> "837P" Then
                Me.lcgSubmitterInformation.CustomHeaderButtons.Item(0).Properties.Visible = True
                Me.lcgReceiver.CustomHeaderButtons.Item(0).Properties.Visible = True
                Me.lcgCommunication.CustomHeaderButtons.Item(0).Properties.Visible = True
                Me.lcgFTPDownloads.CustomHeaderButtons.Item(0).Properties.Visible = True
                Me.lcglNaming.CustomHeaderButtons.Item(0).Properties.Visible = True
            Else
                Me.lcgSubmitterInformation.CustomHeaderButtons.Item(0).Properties.Visible = False
                Me.lcgReceiver.CustomHeaderButtons.Item(0).Properties.Visible = False
                Me.lcgCommunication.CustomHeaderButtons.Item(0).Properties.Visible = False
                Me.lcgFTPDownloads.CustomHeaderButtons.Item(0).Properties.Visible = False
                Me.lcglNaming.CustomHeaderButtons.Item(0).Properties.Visible = False
            End If
        End If
    End Sub
End Class
