' Saves the EDI detail settings for one connection and file type from the form's controls into
' EDI_DETAIL, choosing between an insert and an update. SaveEDIDetails first reads any existing
' row keyed by iEDICxUID and the selected file type into the shared tblEDICxDetails table. An
' empty result leads to a single INSERT of every field. Otherwise each field is compared with its
' stored value, and only the differing ones go into an UPDATE built at run time. After a
' successful update, the changes are collected into newline-separated text and passed to
' AuditTrail. All commands run on cnLocal, which none of them open, so it must already be open
' when the method is called.
Imports System.Data.SqlClient

Partial Public Class frmEDIConnection
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads the current row, then inserts or updates it. Database failures are shown with MsgBox
    ''' instead of being thrown, and the method returns nothing, so a caller cannot tell from it
    ''' whether the save happened.
    ''' </summary>
    Private Sub SaveEDIDetails()
        Dim strSQLstring As String = ""
        ' Replaced on every call, so rows from an earlier save never remain. The update branch
        ' reads Rows(0) of this table for every old value and for the UID of the row to update.
        tblEDICxDetails = New DataTable

        ' NEED TO DECIDE IF THIS IS AN INSERT OR UPDATE OPERATION
        Using sqlComm As New SqlCommand("SELECT * FROM EDI_DETAIL WHERE EDI_UID=@UID AND FILE_TYPE=@FILETYPE", cnLocal)
            ' The lookup key is the pair of connection UID and file type. The insert writes the
            ' same pair as EDI_UID and FILE_TYPE, so a later save for that pair finds the row and
            ' takes the update branch.
            sqlComm.Parameters.AddWithValue("@UID", iEDICxUID)
            sqlComm.Parameters.AddWithValue("@FILETYPE", lupFileType.EditValue)
            Try
                ' ExecuteReader needs an open connection. The Using block closes the reader once
                ' DataTable.Load has copied its rows.
                Using sqlDetail As SqlDataReader = sqlComm.ExecuteReader()
                    tblEDICxDetails.Load(sqlDetail)
                End Using
            Catch ex As Exception
                ' If the lookup fails, nothing is written. Without knowing whether a row exists,
                ' the method cannot choose between insert and update, so it shows the message and
                ' returns.
                MsgBox(ex.Message)
                Exit Sub
            End Try
        End Using

        ' Zero rows means no detail exists yet for this connection and file type. If several rows
        ' matched, only the first is compared and updated below.
        If tblEDICxDetails.Rows.Count = 0 Then

            ' WE NEED TO SAVE NEW RECORDS
            strSQLstring = "INSERT INTO [EDI_DETAIL] ([EDI_UID],[FILE_TYPE],[TESTPROD],[SUBMITTER_TYPE],[SUBMITTER_LAST],[SUBMITTER_FIRST],[CONTACT_NAME],[CONTACT_PHONE],[CONTACT_EMAIL],[SUBMITTER_ID]"
            strSQLstring += ",[RECEIVER_NAME],[RECEIVER_ID],[COMM_METHOD],[PORT],[KEY_ALGORITHM],[ADDRESS],[USER_NAME],[PASSWORD],[UPLOAD_PATH],[TOKEN],[SERVICE_ID],[FILE_OPTIONS],[FILE_PATH],[RENAME]"
            strSQLstring += ",[COMPRESS],[ENCRYPTION_PASSWORD]) VALUES "
            strSQLstring += " (@EDI_UID,@FILE_TYPE,@TESTPROD,@SUBMITTER_TYPE,@SUBMITTER_LAST,@SUBMITTER_FIRST,@CONTACT_NAME,@CONTACT_PHONE,@CONTACT_EMAIL,@SUBMITTER_ID, @RECEIVER_NAME,@RECEIVER_ID"
            strSQLstring += ",@COMM_METHOD,@PORT,@KEY_ALGORITHM,@ADDRESS,@USER_NAME,@PASSWORD,@UPLOAD_PATH,@TOKEN,@SERVICE_ID,@FILE_OPTIONS,@FILE_PATH,@RENAME, @COMPRESS,@ENCRYPTION_PASSWORD)"

            Using insComm As New SqlCommand(strSQLstring, cnLocal)
                insComm.Parameters.AddWithValue("@EDI_UID", iEDICxUID)
                insComm.Parameters.AddWithValue("@FILE_TYPE", lupFileType.EditValue)
                ' The first item of the test/production box is saved as T. Any other index saves
                ' P, including -1 when nothing is selected.
                If cboTestProd.SelectedIndex = 0 Then
                    insComm.Parameters.AddWithValue("@TESTPROD", "T")
                Else
                    insComm.Parameters.AddWithValue("@TESTPROD", "P")
                End If

                ' SUBMITTER_TYPE is stored one-based, so the first list entry (index 0) is saved
                ' as 1. The update branch applies the same +1, so both paths store the same number
                ' for a given selection.
                insComm.Parameters.AddWithValue("@SUBMITTER_TYPE", cboSubmitterType.SelectedIndex + 1)
                insComm.Parameters.AddWithValue("@SUBMITTER_LAST", txtSubmitterLast.Text)
                insComm.Parameters.AddWithValue("@SUBMITTER_FIRST", txtSubmitterFIrst.Text)
                insComm.Parameters.AddWithValue("@CONTACT_NAME", txtContactName.Text)
                ' An empty phone editor yields Nothing, which If() replaces with DBNull, so the
                ' column receives NULL.
                insComm.Parameters.AddWithValue("@CONTACT_PHONE", If(txtContactPhone.EditValue, DBNull.Value))
                insComm.Parameters.AddWithValue("@CONTACT_EMAIL", txtContactEmail.Text)
                insComm.Parameters.AddWithValue("@SUBMITTER_ID", txtSubmitterID.Text)
                insComm.Parameters.AddWithValue("@RECEIVER_NAME", txtReceiverName.Text)
                insComm.Parameters.AddWithValue("@RECEIVER_ID", txtReceiverID.Text)
                ' COMM_METHOD, KEY_ALGORITHM and FILE_OPTIONS are stored as raw zero-based list
                ' indexes, so the meaning of saved rows depends on the order of those lists'
                ' items.
                insComm.Parameters.AddWithValue("@COMM_METHOD", cboCommMethod.SelectedIndex)
                ' Numeric port text is sent as the text itself. Anything else, including an empty
                ' box, is saved as 22.
                If IsNumeric(txtCommunicationsPort.Text) Then
                    insComm.Parameters.AddWithValue("@PORT", txtCommunicationsPort.Text)
                Else
                    insComm.Parameters.AddWithValue("@PORT", 22)
                End If
                insComm.Parameters.AddWithValue("@KEY_ALGORITHM", cboKeyAlgorithm.SelectedIndex)
                insComm.Parameters.AddWithValue("@ADDRESS", txtCommunicationsAddress.Text)
                insComm.Parameters.AddWithValue("@USER_NAME", txtUserName.Text)
                insComm.Parameters.AddWithValue("@PASSWORD", txtPassword.Text)
                insComm.Parameters.AddWithValue("@UPLOAD_PATH", txtUploadPath.Text)
                insComm.Parameters.AddWithValue("@TOKEN", txtToken.Text)
                insComm.Parameters.AddWithValue("@SERVICE_ID", txtServiceID.Text)
                insComm.Parameters.AddWithValue("@FILE_OPTIONS", cboFileOptions.SelectedIndex)
                ' Same NULL handling as the phone number: an empty file-path editor stores NULL.
                insComm.Parameters.AddWithValue("@FILE_PATH", If(txtFilePath.EditValue, DBNull.Value))
                insComm.Parameters.AddWithValue("@RENAME", txtRename.Text)
                insComm.Parameters.AddWithValue("@COMPRESS", txtCompress.Text)
                insComm.Parameters.AddWithValue("@ENCRYPTION_PASSWORD", txtEncryptionPassword.Text)
                Try
                    ' An insert failure is only shown to the user. No audit entry is written for
                    ' an insert, whether it succeeds or fails.
                    insComm.ExecuteNonQuery()
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            End Using
        Else

            ' WE NEED TO UPDATE AN EXISTING RECORD
            ' WE NEED TO KEEP TRACK OF THE FIELDS WHICH HAVE CHANGED, AND LOG THOSE CHANGES IN THE AUDIT TRAIL
            Dim strChanges As String = ""
            ' The statement starts as this 22-character prefix. Each changed field appends
            ' "[NAME]=@NAME, ", and the length test near the end depends on this prefix length.
            strSQLstring = "UPDATE EDI_DETAIL SET "
            ' Created before the Try so the Finally can dispose it. Parameters are added field by
            ' field alongside their SET clauses, while the command text and connection are set
            ' only just before execution.
            Dim sqlUpdate As New SqlCommand
            Try

                ' SUBMITTER_TYPE
                Dim strFieldname As String = "SUBMITTER_TYPE"
                ' Each block follows one pattern. The old value is read from the loaded row as
                ' text, with Convert.ToString turning DBNull into an empty string, and the new
                ' value is read from the control as text. When they differ, a SET clause, a
                ' parameter of the same name and an audit line are added together. Because the
                ' comparison is on strings, a NULL column and an empty box count as unchanged.
                Dim strValue As String = Convert.ToString(tblEDICxDetails.Rows(0).Item(strFieldname))
                ' The integer SelectedIndex + 1 is implicitly converted to text, so index 1
                ' becomes "2" and is compared with the stored value printed as "2".
                Dim strNew As String = cboSubmitterType.SelectedIndex + 1
                If strValue <> strNew Then
                    strSQLstring += "[" & strFieldname & "]=@" & strFieldname & ", "
                    sqlUpdate.Parameters.AddWithValue("@" & strFieldname, strNew)
                    ' The first change starts the audit text, and later ones are joined with a
                    ' newline. For example, "Changed SUBMITTER_TYPE from 1 to 2" may be followed
                    ' by "Changed TESTPROD from T to P" on the next line.
                    If strChanges = "" Then
                        strChanges = "Changed " & strFieldname & " from " & strValue & " to " & strNew
                    Else
                        strChanges += vbNewLine & "Changed " & strFieldname & " from " & strValue & " to " & strNew
                    End If
                End If

                'TESTPROD
                strFieldname = "TESTPROD"
                strValue = Convert.ToString(tblEDICxDetails.Rows(0).Item(strFieldname))
                ' Uses the same T/P mapping as the insert, so an unchanged selection compares
                ' equal to the stored letter.
                If cboTestProd.SelectedIndex = 0 Then
                    strNew = "T"
                Else
                    strNew = "P"
                End If
                If strValue <> strNew Then
                    strSQLstring += "[" & strFieldname & "]=@" & strFieldname & ", "
                    sqlUpdate.Parameters.AddWithValue("@" & strFieldname, strNew)
                    If strChanges = "" Then
                        strChanges = "Changed " & strFieldname & " from " & strValue & " to " & strNew
                    Else
                        strChanges += vbNewLine & "Changed " & strFieldname & " from " & strValue & " to " & strNew
                    End If
                End If

                ' SUBMITTER_LAST
                strFieldname = "SUBMITTER_LAST"
                ' Text boxes are compared exactly as typed, so a change of case or of trailing
                ' spaces counts as a change and is written.
                strValue = Convert.ToString(tblEDICxDetails.Rows(0).Item(strFieldname))
                strNew = txtSubmitterLast.Text
                If strValue <> strNew Then
                    strSQLstring += "[" & strFieldname & "]=@" & strFieldname & ", "
                    sqlUpdate.Parameters.AddWithValue("@" & strFieldname, strNew)
                    If strChanges = "" Then
                        strChanges = "Changed " & strFieldname & " from " & strValue & " to " & strNew
                    Else
                        strChanges += vbNewLine & "Changed " & strFieldname & " from " & strValue & " to " & strNew
                    End If
                End If

                ' SUBMITTER_FIRST
                strFieldname = "SUBMITTER_FIRST"
                strValue = Convert.ToString(tblEDICxDetails.Rows(0).Item(strFieldname))
                strNew = txtSubmitterFIrst.Text
                If strValue <> strNew Then
                    strSQLstring += "[" & strFieldname & "]=@" & strFieldname & ", "
                    sqlUpdate.Parameters.AddWithValue("@" & strFieldname, strNew)
                    If strChanges = "" Then
                        strChanges = "Changed " & strFieldname & " from " & strValue & " to " & strNew
                    Else
                        strChanges += vbNewLine & "Changed " & strFieldname & " from " & strValue & " to " & strNew
                    End If
                End If

                ' CONTACT_NAME
                strFieldname = "CONTACT_NAME"
                strValue = Convert.ToString(tblEDICxDetails.Rows(0).Item(strFieldname))
                strNew = txtContactName.Text
                If strValue <> strNew Then
                    strSQLstring += "[" & strFieldname & "]=@" & strFieldname & ", "
                    sqlUpdate.Parameters.AddWithValue("@" & strFieldname, strNew)
                    If strChanges = "" Then
                        strChanges = "Changed " & strFieldname & " from " & strValue & " to " & strNew
                    Else
                        strChanges += vbNewLine & "Changed " & strFieldname & " from " & strValue & " to " & strNew
                    End If
                End If

                ' CONTACT_PHONE
                strFieldname = "CONTACT_PHONE"
                strValue = Convert.ToString(tblEDICxDetails.Rows(0).Item(strFieldname))
                ' Unlike in the insert, an empty phone editor becomes an empty string here. When
                ' the stored value was non-empty, that empty string is written instead of NULL.
                strNew = Convert.ToString(txtContactPhone.EditValue)
                If strValue <> strNew Then
                    strSQLstring += "[" & strFieldname & "]=@" & strFieldname & ", "
                    sqlUpdate.Parameters.AddWithValue("@" & strFieldname, strNew)
                    If strChanges = "" Then
                        strChanges = "Changed " & strFieldname & " from " & strValue & " to " & strNew
                    Else
                        strChanges += vbNewLine & "Changed " & strFieldname & " from " & strValue & " to " & strNew
                    End If
                End If

                ' CONTACT_EMAIL
                strFieldname = "CONTACT_EMAIL"
                strValue = Convert.ToString(tblEDICxDetails.Rows(0).Item(strFieldname))
                strNew = txtContactEmail.Text
                If strValue <> strNew Then
                    strSQLstring += "[" & strFieldname & "]=@" & strFieldname & ", "
                    sqlUpdate.Parameters.AddWithValue("@" & strFieldname, strNew)
                    If strChanges = "" Then
                        strChanges = "Changed " & strFieldname & " from " & strValue & " to " & strNew
                    Else
                        strChanges += vbNewLine & "Changed " & strFieldname & " from " & strValue & " to " & strNew
                    End If
                End If

                ' SUBMITTER_ID
                strFieldname = "SUBMITTER_ID"
                strValue = Convert.ToString(tblEDICxDetails.Rows(0).Item(strFieldname))
                strNew = txtSubmitterID.Text
                If strValue <> strNew Then
                    strSQLstring += "[" & strFieldname & "]=@" & strFieldname & ", "
                    sqlUpdate.Parameters.AddWithValue("@" & strFieldname, strNew)
                    If strChanges = "" Then
                        strChanges = "Changed " & strFieldname & " from " & strValue & " to " & strNew
                    Else
                        strChanges += vbNewLine & "Changed " & strFieldname & " from " & strValue & " to " & strNew
                    End If
                End If

                ' COMM_METHOD
                strFieldname = "COMM_METHOD"
                strValue = Convert.ToString(tblEDICxDetails.Rows(0).Item(strFieldname))
                ' Stored indexes are compared as digit strings. A -1 from an empty selection
                ' differs from any stored non-negative index, so it is written and audited.
                strNew = Convert.ToString(cboCommMethod.SelectedIndex)
                If strValue <> strNew Then
                    strSQLstring += "[" & strFieldname & "]=@" & strFieldname & ", "
                    sqlUpdate.Parameters.AddWithValue("@" & strFieldname, strNew)
                    If strChanges = "" Then
                        strChanges = "Changed " & strFieldname & " from " & strValue & " to " & strNew
                    Else
                        strChanges += vbNewLine & "Changed " & strFieldname & " from " & strValue & " to " & strNew
                    End If
                End If

                ' KEY_ALGORITHM
                strFieldname = "KEY_ALGORITHM"
                strValue = Convert.ToString(tblEDICxDetails.Rows(0).Item(strFieldname))
                strNew = Convert.ToString(cboKeyAlgorithm.SelectedIndex)
                If strValue <> strNew Then
                    strSQLstring += "[" & strFieldname & "]=@" & strFieldname & ", "
                    sqlUpdate.Parameters.AddWithValue("@" & strFieldname, strNew)
                    If strChanges = "" Then
                        strChanges = "Changed " & strFieldname & " from " & strValue & " to " & strNew
                    Else
                        strChanges += vbNewLine & "Changed " & strFieldname & " from " & strValue & " to " & strNew
                    End If
                End If

                ' ADDRESS
                strFieldname = "ADDRESS"
                strValue = Convert.ToString(tblEDICxDetails.Rows(0).Item(strFieldname))
                strNew = txtCommunicationsAddress.Text
                If strValue <> strNew Then
                    strSQLstring += "[" & strFieldname & "]=@" & strFieldname & ", "
                    sqlUpdate.Parameters.AddWithValue("@" & strFieldname, strNew)
                    If strChanges = "" Then
                        strChanges = "Changed " & strFieldname & " from " & strValue & " to " & strNew
                    Else
                        strChanges += vbNewLine & "Changed " & strFieldname & " from " & strValue & " to " & strNew
                    End If
                End If

                ' PORT
                strFieldname = "PORT"
                strValue = Convert.ToString(tblEDICxDetails.Rows(0).Item(strFieldname))
                strNew = txtCommunicationsPort.Text
                ' A non-numeric port is skipped here, with no clause and no audit line, so the
                ' stored port stays as it is. The insert instead falls back to 22.
                If IsNumeric(txtCommunicationsPort.Text) Then
                    If strValue <> strNew Then
                        strSQLstring += "[" & strFieldname & "]=@" & strFieldname & ", "
                        sqlUpdate.Parameters.AddWithValue("@" & strFieldname, strNew)
                        If strChanges = "" Then
                            strChanges = "Changed " & strFieldname & " from " & strValue & " to " & strNew
                        Else
                            strChanges += vbNewLine & "Changed " & strFieldname & " from " & strValue & " to " & strNew
                        End If
                    End If
                End If

                ' USER_NAME
                strFieldname = "USER_NAME"
                strValue = Convert.ToString(tblEDICxDetails.Rows(0).Item(strFieldname))
                strNew = txtUserName.Text
                If strValue <> strNew Then
                    strSQLstring += "[" & strFieldname & "]=@" & strFieldname & ", "
                    sqlUpdate.Parameters.AddWithValue("@" & strFieldname, strNew)
                    If strChanges = "" Then
                        strChanges = "Changed " & strFieldname & " from " & strValue & " to " & strNew
                    Else
                        strChanges += vbNewLine & "Changed " & strFieldname & " from " & strValue & " to " & strNew
                    End If
                End If

                ' PASSWORD
                strFieldname = "PASSWORD"
                strValue = Convert.ToString(tblEDICxDetails.Rows(0).Item(strFieldname))
                strNew = txtPassword.Text
                If strValue <> strNew Then
                    strSQLstring += "[" & strFieldname & "]=@" & strFieldname & ", "
                    sqlUpdate.Parameters.AddWithValue("@" & strFieldname, strNew)
                    If strChanges = "" Then
                        ' For PASSWORD the audit line names only the field, so neither the old nor
                        ' the new value goes into the audit text. TOKEN and ENCRYPTION_PASSWORD
                        ' are handled the same way.
                        strChanges = "Changed " & strFieldname
                    Else
                        strChanges += vbNewLine & "Changed " & strFieldname
                    End If
                End If

                ' UPLOAD_PATH
                strFieldname = "UPLOAD_PATH"
                strValue = Convert.ToString(tblEDICxDetails.Rows(0).Item(strFieldname))
                strNew = txtUploadPath.Text
                If strValue <> strNew Then
                    strSQLstring += "[" & strFieldname & "]=@" & strFieldname & ", "
                    sqlUpdate.Parameters.AddWithValue("@" & strFieldname, strNew)
                    If strChanges = "" Then
                        strChanges = "Changed " & strFieldname & " from " & strValue & " to " & strNew
                    Else
                        strChanges += vbNewLine & "Changed " & strFieldname & " from " & strValue & " to " & strNew
                    End If
                End If

                ' TOKEN
                strFieldname = "TOKEN"
                strValue = Convert.ToString(tblEDICxDetails.Rows(0).Item(strFieldname))
                strNew = txtToken.Text
                If strValue <> strNew Then
                    strSQLstring += "[" & strFieldname & "]=@" & strFieldname & ", "
                    sqlUpdate.Parameters.AddWithValue("@" & strFieldname, strNew)
                    If strChanges = "" Then
                        strChanges = "Changed " & strFieldname
                    Else
                        strChanges += vbNewLine & "Changed " & strFieldname
                    End If
                End If

                ' SERVICE_ID
                strFieldname = "SERVICE_ID"
                strValue = Convert.ToString(tblEDICxDetails.Rows(0).Item(strFieldname))
                strNew = txtServiceID.Text
                If strValue <> strNew Then
                    strSQLstring += "[" & strFieldname & "]=@" & strFieldname & ", "
                    sqlUpdate.Parameters.AddWithValue("@" & strFieldname, strNew)
                    If strChanges = "" Then
                        strChanges = "Changed " & strFieldname & " from " & strValue & " to " & strNew
                    Else
                        strChanges += vbNewLine & "Changed " & strFieldname & " from " & strValue & " to " & strNew
                    End If
                End If

                ' FILE_OPTIONS
                strFieldname = "FILE_OPTIONS"
                strValue = Convert.ToString(tblEDICxDetails.Rows(0).Item(strFieldname))
                strNew = Convert.ToString(cboFileOptions.SelectedIndex)
                If strValue <> strNew Then
                    strSQLstring += "[" & strFieldname & "]=@" & strFieldname & ", "
                    sqlUpdate.Parameters.AddWithValue("@" & strFieldname, strNew)
                    If strChanges = "" Then
                        strChanges = "Changed " & strFieldname & " from " & strValue & " to " & strNew
                    Else
                        strChanges += vbNewLine & "Changed " & strFieldname & " from " & strValue & " to " & strNew
                    End If
                End If

                ' FILE_PATH
                strFieldname = "FILE_PATH"
                strValue = Convert.ToString(tblEDICxDetails.Rows(0).Item(strFieldname))
                ' FILE_PATH comes from EditValue like the phone number, so an empty editor is
                ' compared and written as an empty string.
                strNew = Convert.ToString(txtFilePath.EditValue)
                If strValue <> strNew Then
                    strSQLstring += "[" & strFieldname & "]=@" & strFieldname & ", "
                    sqlUpdate.Parameters.AddWithValue("@" & strFieldname, strNew)
                    If strChanges = "" Then
                        strChanges = "Changed " & strFieldname & " from " & strValue & " to " & strNew
                    Else
                        strChanges += vbNewLine & "Changed " & strFieldname & " from " & strValue & " to " & strNew
                    End If
                End If

                ' RENAME
                strFieldname = "RENAME"
                strValue = Convert.ToString(tblEDICxDetails.Rows(0).Item(strFieldname))
                strNew = txtRename.Text
                If strValue <> strNew Then
                    strSQLstring += "[" & strFieldname & "]=@" & strFieldname & ", "
                    sqlUpdate.Parameters.AddWithValue("@" & strFieldname, strNew)
                    If strChanges = "" Then
                        strChanges = "Changed " & strFieldname & " from " & strValue & " to " & strNew
                    Else
                        strChanges += vbNewLine & "Changed " & strFieldname & " from " & strValue & " to " & strNew
                    End If
                End If

                ' COMPRESS
                strFieldname = "COMPRESS"
                strValue = Convert.ToString(tblEDICxDetails.Rows(0).Item(strFieldname))
                strNew = txtCompress.Text
                If strValue <> strNew Then
                    strSQLstring += "[" & strFieldname & "]=@" & strFieldname & ", "
                    sqlUpdate.Parameters.AddWithValue("@" & strFieldname, strNew)
                    If strChanges = "" Then
                        strChanges = "Changed " & strFieldname & " from " & strValue & " to " & strNew
                    Else
                        strChanges += vbNewLine & "Changed " & strFieldname & " from " & strValue & " to " & strNew
                    End If
                End If

                ' ENCRYPTION_PASSWORD
                strFieldname = "ENCRYPTION_PASSWORD"
                strValue = Convert.ToString(tblEDICxDetails.Rows(0).Item(strFieldname))
                strNew = txtEncryptionPassword.Text
                If strValue <> strNew Then
                    strSQLstring += "[" & strFieldname & "]=@" & strFieldname & ", "
                    sqlUpdate.Parameters.AddWithValue("@" & strFieldname, strNew)
                    If strChanges = "" Then
                        strChanges = "Changed " & strFieldname
                    Else
                        strChanges += vbNewLine & "Changed " & strFieldname
                    End If
                End If

                ' RECEIVER_NAME
                strFieldname = "RECEIVER_NAME"
                ' RECEIVER_NAME and RECEIVER_ID are checked last, so their audit lines come after
                ' all the others, although they appear earlier in the insert's column list.
                strValue = Convert.ToString(tblEDICxDetails.Rows(0).Item(strFieldname))
                strNew = txtReceiverName.Text
                If strValue <> strNew Then
                    strSQLstring += "[" & strFieldname & "]=@" & strFieldname & ", "
                    sqlUpdate.Parameters.AddWithValue("@" & strFieldname, strNew)
                    If strChanges = "" Then
                        strChanges = "Changed " & strFieldname & " from " & strValue & " to " & strNew
                    Else
                        strChanges += vbNewLine & "Changed " & strFieldname & " from " & strValue & " to " & strNew
                    End If
                End If

                ' RECEIVER_ID
                strFieldname = "RECEIVER_ID"
                strValue = Convert.ToString(tblEDICxDetails.Rows(0).Item(strFieldname))
                strNew = txtReceiverID.Text
                If strValue <> strNew Then
                    strSQLstring += "[" & strFieldname & "]=@" & strFieldname & ", "
                    sqlUpdate.Parameters.AddWithValue("@" & strFieldname, strNew)
                    If strChanges = "" Then
                        strChanges = "Changed " & strFieldname & " from " & strValue & " to " & strNew
                    Else
                        strChanges += vbNewLine & "Changed " & strFieldname & " from " & strValue & " to " & strNew
                    End If
                End If

                ' DID WE ALTER ANY OF THE VALUES
                If strSQLstring.Length > 25 Then
                    ' Reaching this point requires at least one added clause. The prefix is 22
                    ' characters, and the shortest clause, "[PORT]=@PORT, ", brings the length to
                    ' at least 36, so the test above passes only when something changed. Removing
                    ' the last two characters drops the trailing ", " of the final clause.
                    strSQLstring = strSQLstring.Substring(0, strSQLstring.Length - 2)
                    ' The row is found by its own UID column, read from the loaded row, not by
                    ' EDI_UID and FILE_TYPE. This means the update touches exactly the row that
                    ' was compared above.
                    strSQLstring += " WHERE UID = @UID"
                    ' Added after all the SET parameters. Names, not order, tie each parameter to
                    ' its placeholder.
                    sqlUpdate.Parameters.AddWithValue("@UID", tblEDICxDetails.Rows(0).Item("UID"))
                    Try
                        sqlUpdate.CommandText = strSQLstring
                        ' The connection is attached only now because the command was created
                        ' empty before the field checks.
                        sqlUpdate.Connection = cnLocal
                        sqlUpdate.ExecuteNonQuery()
                    Catch ex As Exception
                        ' On failure the method returns before the audit call, so no audit entry
                        ' describes an update that did not run. The Finally still disposes the
                        ' command.
                        MsgBox(ex.Message)
                        Exit Sub
                    End Try
                    ' Auditing runs only after a successful update and only when at least one
                    ' field changed. strChanges carries one line per changed field, in the order
                    ' the fields were checked above.
                    AuditTrail("EDI CONNECTIONS", "E", "EDI_DETAIL", iEDICxUID, "EDITED EDI CONNECTION " & txtConnectionName.Text & " for FILE TYPE " & lupFileType.EditValue, strChanges, "", "")

                End If

            Finally
                ' Exceptions in the comparison blocks, such as a column missing from the loaded
                ' row, are not caught in this method. This Finally disposes the command, and the
                ' exception then propagates out of the method.
                If sqlUpdate IsNot Nothing Then
                    sqlUpdate.Dispose()
                End If
            End Try

        End If
    End Sub

End Class
