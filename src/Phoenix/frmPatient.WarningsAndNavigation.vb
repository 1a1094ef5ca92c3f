' Keeps a patient form's edits in step with the database and moves between patient records.
' SaveWarnings writes changed warning-grid rows straight to PATIENT_WARNINGS, while
' UpdatePatientField and UpdatePatientCaseField stage changes in the in-memory tblPatient and
' tblCase rows and append each change to the form-wide sAuditDetails text. BuildAutoQCode,
' GetUniqueQCode and RecalcAutoQCode derive a case code from the insurance names, using sAutoQCode
' to tell a generated code from a typed one. The navigation buttons move iCurrentRow and call
' FillFields, but first offer to save whenever cmdSave is enabled.
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors
Imports DevExpress.XtraLayout

Partial Public Class frmPatient
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Validation and saving happen in the same pass, so when a row with a bad expiry date is
    ''' found, the rows above it have already been written, and LoadWarnings is skipped. Only rows
    ''' whose hidden changed cell holds "Y" touch the database: a UID with no code deletes, a UID
    ''' with a code updates, and no UID inserts.
    ''' </summary>
    Private Sub SaveWarnings()
        'For each row in our warnings grid, save the values if they are different than the currently saved value.
        flxWarnings.CommitEdit(DataGridViewDataErrorContexts.Commit)
        ' The grid is committed first, so a cell still being edited is included in the values read
        ' below.
        For Each row As DataGridViewRow In flxWarnings.Rows()
            If Not row.IsNewRow Then
                'Go no further if the Expires date contains something not a date
                If Convert.ToString(row.Cells(colWarningExpires.Index).Value).Trim <> "" Then
                    ' A blank expiry is allowed and is later stored as NULL; only non-blank text
                    ' that is not a date stops the save.
                    If Not IsDate(row.Cells(colWarningExpires.Index).Value) Then
                        MsgBox("The Expiration Date for Warning code '" & row.Cells(colWarningCode.Index).Value & "' does not appear to be a valid date. Please correct this date or remove it before continuing!", vbOKOnly, "Warning Expiration Date Invalid")
                        Exit Sub
                    End If
                End If
            End If
            'OK, we got a real date (or a blank), update our record as appropriate
            If row.Cells(colWarningChanged.Index).Value = "Y" Then
                ' The grid's new-row placeholder is never written, even when its changed cell is
                ' "Y".
                If Not row.IsNewRow Then
                    'Record isn't new, but do we have a record UID?
                    If IsNumeric(row.Cells(colWarningUID.Index).Value) Then
                        'Record has a UID, does it still carry a Warning Code?
                        If row.Cells(colWarningCode.Index).Value = "" Then
                            'Warning is not longer included, delete the record.
                            Using myCMD As New SqlCommand("DELETE FROM [PATIENT_WARNINGS] WHERE UID=@UID", cnLocal)
                                ' Deleting by UID alone means the row needs no other valid cells
                                ' for this branch.
                                myCMD.Parameters.AddWithValue("@UID", row.Cells(colWarningUID.Index).Value)
                                Try
                                    myCMD.ExecuteNonQuery()
                                Catch ex As Exception
                                    MsgBox(ex.Message)
                                End Try
                            End Using
                        Else
                            'Record has a UID and a WARNING CODE
                            Using myCMD As New SqlCommand("UPDATE [PATIENT_WARNINGS] SET [CASE_UID] = @CASE_UID,[WARNING_UID] = @WARNING_UID,[EXPIRES] = @EXPIRES WHERE UID=@UID", cnLocal)
                                ' Unlike the insert branch, the case value is passed through as it
                                ' is, with no -1 fallback for a non-numeric case.
                                myCMD.Parameters.AddWithValue("@CASE_UID", row.Cells(colWarningCase.Index).Value)
                                myCMD.Parameters.AddWithValue("@WARNING_UID", row.Cells(colWarningCodeUID.Index).Value)
                                ' Any expiry that is not a date at this point must be blank,
                                ' because of the check above, so it is written as NULL.
                                If IsDate(row.Cells(colWarningExpires.Index).Value) Then
                                    myCMD.Parameters.AddWithValue("@EXPIRES", row.Cells(colWarningExpires.Index).Value)
                                Else
                                    myCMD.Parameters.AddWithValue("@EXPIRES", DBNull.Value)
                                End If
                                myCMD.Parameters.AddWithValue("@UID", row.Cells(colWarningUID.Index).Value)
                                Try
                                    myCMD.ExecuteNonQuery()
                                Catch ex As Exception
                                    MsgBox(ex.Message)
                                End Try
                            End Using
                        End If
                    Else
                        'Record has no UID yet, create a new record
                        Using myCMD As New SqlCommand("INSERT INTO [PATIENT_WARNINGS] ([PTID],[CASE_UID],[WARNING_UID],[EXPIRES]) VALUES (@PTID,@CASE_UID,@WARNING_UID,@EXPIRES); SELECT @@IDENTITY", cnLocal)
                            ' The new warning is tied to the patient via iPtUID rather than to any
                            ' value in the grid row.
                            myCMD.Parameters.AddWithValue("@PTID", iPtUID)
                            If IsNumeric(row.Cells(colWarningCase.Index).Value) Then
                                myCMD.Parameters.AddWithValue("@CASE_UID", row.Cells(colWarningCase.Index).Value)
                            Else
                                ' A row with no numeric case is stored with CASE_UID -1.
                                myCMD.Parameters.AddWithValue("@CASE_UID", -1)
                            End If
                            myCMD.Parameters.AddWithValue("@WARNING_UID", row.Cells(colWarningCodeUID.Index).Value)
                            If IsDate(row.Cells(colWarningExpires.Index).Value) Then
                                myCMD.Parameters.AddWithValue("@EXPIRES", row.Cells(colWarningExpires.Index).Value)
                            Else
                                myCMD.Parameters.AddWithValue("@EXPIRES", DBNull.Value)
                            End If
                            Try
                                ' ExecuteScalar returns the identity from the trailing SELECT
                                ' @@IDENTITY. Putting it in the UID cell means a later save of the
                                ' same row takes the update path instead of inserting again. If
                                ' the insert fails, the message is shown and the cell keeps its
                                ' old value.
                                row.Cells(colWarningUID.Index).Value = myCMD.ExecuteScalar
                            Catch ex As Exception
                                MsgBox(ex.Message)
                            End Try
                        End Using
                    End If
                End If
            End If
        Next
        ' Runs once after every row has been handled, but not when the date check exits early.
        LoadWarnings()
    End Sub
    ''' <summary>
    ''' Stages one field change on the current patient row, tblPatient.Rows(iCurrentRow), and
    ''' records it in sAuditDetails. The values are compared as strings, so a field whose text form
    ''' has not changed is left alone and no audit line is written.
    ''' </summary>
    Private Sub UpdatePatientField(ByVal sFieldName As String, ByVal sValue As String)
        If tblPatient.Columns.Contains(sFieldName) Then
            Dim sOriginalValue As String
            ' A NULL field counts as "", so clearing a field that is already NULL is not seen as a
            ' change.
            If IsDBNull(tblPatient.Rows(iCurrentRow).Item(sFieldName)) Then
                sOriginalValue = ""
            Else
                sOriginalValue = tblPatient.Rows(iCurrentRow).Item(sFieldName)
            End If
            Select Case tblPatient.Columns(sFieldName).DataType.ToString
                ' Checkbox text is mapped to "1"/"0" before the comparison. For example, a stored
                ' 1 and an incoming "True" both become "1", so nothing is marked as changed.
                Case Is = "System.Byte", "System.Int32", "System.Int16", "System.Decimal"
                    If (sValue = "True") Then
                        sValue = "1"
                    ElseIf sValue = "False" Then
                        sValue = "0"
                    End If
                Case Else
            End Select
            If sOriginalValue <> sValue Then
                Select Case tblPatient.Columns(sFieldName).DataType.ToString

                    Case Is = "System.DateTime"
                        ' Any text that is not a date clears the column to NULL instead of
                        ' failing.
                        If IsDate(sValue) Then
                            tblPatient.Rows(iCurrentRow).Item(sFieldName) = sValue
                        Else
                            tblPatient.Rows(iCurrentRow).Item(sFieldName) = DBNull.Value
                        End If
                    Case Is = "System.Byte", "System.Int32", "System.Int16", "System.Decimal"
                        If sValue = "True" Then
                            tblPatient.Rows(iCurrentRow).Item(sFieldName) = 1
                        ElseIf sValue = "False" Then
                            tblPatient.Rows(iCurrentRow).Item(sFieldName) = 0
                        Else
                            ' Numeric text is assigned as a string and left to the DataRow to
                            ' convert. Non-numeric text shows a message and returns before the
                            ' audit text is touched.
                            If IsNumeric(sValue) Then
                                tblPatient.Rows(iCurrentRow).Item(sFieldName) = sValue
                            Else
                                MsgBox("Unexpected Value of " & sValue & " for " & sFieldName)
                                Exit Sub
                            End If
                        End If
                    Case Is = "System.String"
                        ' Text longer than the column's MaxLength is cut to that length. The audit
                        ' line below still quotes sValue as it was passed in.
                        If tblPatient.Columns(sFieldName).MaxLength < sValue.Length Then
                            tblPatient.Rows(iCurrentRow).Item(sFieldName) = sValue.Substring(0, tblPatient.Columns(sFieldName).MaxLength)
                        Else
                            tblPatient.Rows(iCurrentRow).Item(sFieldName) = sValue
                        End If
                    Case Else
                        ' Unknown column types are reported but still assigned.
                        MsgBox(tblPatient.Columns(sFieldName).DataType.ToString() & " was an unexpected data type")
                        tblPatient.Rows(iCurrentRow).Item(sFieldName) = sValue
                End Select

                ' Each change adds one "Changed X from a to b" line. Lines after the first are
                ' separated by CR/LF.
                If sAuditDetails = "" Then
                    sAuditDetails = "Changed " & sFieldName & " from " & sOriginalValue & " to " & sValue
                Else
                    sAuditDetails += vbCrLf & "Changed " & sFieldName & " from " & sOriginalValue & " to " & sValue
                End If
            End If
        Else
            MsgBox(sFieldName & " does not belong to the patient table")
        End If
    End Sub
    ''' <summary>
    ''' Works the same way as UpdatePatientField, but on tblCase at the row index the caller
    ''' supplies, and its messages name the case table. Audit lines go into the same shared
    ''' sAuditDetails text.
    ''' </summary>
    Private Sub UpdatePatientCaseField(ByVal sFieldName As String, ByVal sValue As String, ByVal iRow As Integer)
        If tblCase.Columns.Contains(sFieldName) Then
            Dim sOriginalValue As String
            ' NULL is read as "", so the comparison below works on strings on both sides.
            If IsDBNull(tblCase.Rows(iRow).Item(sFieldName)) Then
                sOriginalValue = ""
            Else
                sOriginalValue = tblCase.Rows(iRow).Item(sFieldName)
            End If
            Select Case tblCase.Columns(sFieldName).DataType.ToString
                ' "True"/"False" become "1"/"0" for numeric columns before comparing, matching how
                ' those columns are stored.
                Case Is = "System.Byte", "System.Int32", "System.Int16", "System.Decimal"
                    If (sValue = "True") Then
                        sValue = "1"
                    ElseIf sValue = "False" Then
                        sValue = "0"
                    End If
                Case Else
            End Select
            If sOriginalValue <> sValue Then
                Select Case tblCase.Columns(sFieldName).DataType.ToString

                    Case Is = "System.DateTime"
                        ' A value that is not a date is stored as NULL.
                        If IsDate(sValue) Then
                            tblCase.Rows(iRow).Item(sFieldName) = sValue
                        Else
                            tblCase.Rows(iRow).Item(sFieldName) = DBNull.Value
                        End If
                    Case Is = "System.Byte", "System.Int32", "System.Int16", "System.Decimal"
                        If sValue = "True" Then
                            tblCase.Rows(iRow).Item(sFieldName) = 1
                        ElseIf sValue = "False" Then
                            tblCase.Rows(iRow).Item(sFieldName) = 0
                        Else
                            ' Non-numeric text for a numeric column exits here, so no value and no
                            ' audit line are recorded.
                            If IsNumeric(sValue) Then
                                tblCase.Rows(iRow).Item(sFieldName) = sValue
                            Else
                                MsgBox("Unexpected Value of " & sValue & " for " & sFieldName)
                                Exit Sub
                            End If
                        End If
                    Case Is = "System.String"
                        ' Text is cut to the column's MaxLength when it is longer.
                        If tblCase.Columns(sFieldName).MaxLength < sValue.Length Then
                            tblCase.Rows(iRow).Item(sFieldName) = sValue.Substring(0, tblCase.Columns(sFieldName).MaxLength)
                        Else
                            tblCase.Rows(iRow).Item(sFieldName) = sValue
                        End If
                    Case Else
                        ' Types not listed above are reported, then assigned as they are.
                        MsgBox(tblCase.Columns(sFieldName).DataType.ToString() & " was an unexpected data type")
                        tblCase.Rows(iRow).Item(sFieldName) = sValue
                End Select

                ' Appends to the same audit text the patient-field method uses.
                If sAuditDetails = "" Then
                    sAuditDetails = "Changed " & sFieldName & " from " & sOriginalValue & " to " & sValue
                Else
                    sAuditDetails += vbCrLf & "Changed " & sFieldName & " from " & sOriginalValue & " to " & sValue
                End If
            End If
        Else
            MsgBox(sFieldName & " does not belong to the case table")
        End If
    End Sub
    ''' <summary>
    ''' Recomputes the primary, secondary and tertiary case counts for every INSURANCE row in one
    ''' statement, from current PATIENT_CASE references. It can run at any time because each count
    ''' is rebuilt rather than adjusted. Failures are only shown in a message box.
    ''' </summary>
    Private Sub UpdateInsuranceCounts()
        'Written as a procedure to go through ALL insurances on-demand.
        Using myCmd As New SqlCommand("UPDATE INSURANCE SET PRIMARY_CASES=(SELECT COUNT(1) FROM PATIENT_CASE WHERE PATIENT_CASE.[PRI_INS]=INSURANCE.UID), SECONDARY_CASES=(SELECT COUNT(1) FROM PATIENT_CASE WHERE PATIENT_CASE.[SEC_INS]=INSURANCE.UID), TERTIARY_CASES=(SELECT COUNT(1) FROM PATIENT_CASE WHERE PATIENT_CASE.[TER_INS]=INSURANCE.UID)", cnLocal)
            Try
                myCmd.ExecuteNonQuery()
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Using
    End Sub
    ''' <summary>
    ''' Builds a code from the first six characters of each trimmed insurance lookup's text. For
    ''' example, "Medicare" and "BlueCross" give "Medica-BlueCr", and "Medicare" alone gives
    ''' "Medica". With both blank the code is "CASE-" plus the current two-digit year, month and
    ''' day. Only the secondary is tested in the ElseIf, so a secondary with no primary gives
    ''' "-BlueCr".
    ''' </summary>
    Private Function BuildAutoQCode() As String
        Dim sPri As String = lupCasePrimaryInsurance.Text.Trim
        Dim sSec As String = lupCaseSecondaryIns.Text.Trim
        ' Math.Min keeps Substring in range for names shorter than six characters.
        sPri = sPri.Substring(0, Math.Min(sPri.Length, 6))
        sSec = sSec.Substring(0, Math.Min(sSec.Length, 6))
        If sPri = "" AndAlso sSec = "" Then
            Return "CASE-" & Format(Now(), "yyMMdd")
        ElseIf sSec = "" Then
            Return sPri
        Else
            Return sPri & "-" & sSec
        End If
    End Function

    ''' <summary>
    ''' Returns baseCode unless another case of the same patient already uses it, ignoring case.
    ''' Otherwise it appends "-n", counting up from 2. Excluding currentUID lets a case keep its own
    ''' code when saved again.
    ''' </summary>
    Private Function GetUniqueQCode(ByVal baseCode As String, ByVal ptid As Integer, ByVal currentUID As Integer) As String
        ' Build a HashSet of existing QCODE values for this patient (excluding this case so it can keep its own code).
        Dim existing As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)
        Using myCmd As New SqlCommand("SELECT QCODE FROM PATIENT_CASE WHERE PTID = @PTID AND UID <> @UID", cnLocal)
            myCmd.Parameters.AddWithValue("@PTID", ptid)
            myCmd.Parameters.AddWithValue("@UID", currentUID)
            Try
                Using rdr As SqlDataReader = myCmd.ExecuteReader
                    While rdr.Read
                        ' NULL codes are skipped so they never count as taken.
                        If Not rdr.IsDBNull(0) Then existing.Add(rdr(0).ToString)
                    End While
                End Using
            Catch ex As Exception
                ' If the query fails, the set stays empty and baseCode is returned unchanged.
                MsgBox(ex.Message)
            End Try
        End Using
        ' The comparison ignores case, so "medica" collides with "MEDICA".
        If Not existing.Contains(baseCode) Then Return baseCode
        ' Collision - walk the suffix until we find a free spot
        Dim n As Integer = 2
        Dim candidate As String
        Do
            ' The base is cut to 18 characters before the suffix. For example, if "Medica-BlueCr"
            ' and "Medica-BlueCr-2" are both taken, the loop tries n=2, then n=3, and returns
            ' "Medica-BlueCr-3".
            candidate = baseCode.Substring(0, Math.Min(baseCode.Length, 18)) & "-" & n.ToString
            n += 1
        Loop While existing.Contains(candidate)
        Return candidate
    End Function
    ''' <summary>
    ''' Call this whenever an insurance lookup changes. The code box is replaced only when it still
    ''' holds the last generated code, so a typed code survives insurance changes.
    ''' </summary>
    Private Sub RecalcAutoQCode()
        'Tracks the generated code so that we don't clobber a code a user typed in.
        Dim newAuto As String = BuildAutoQCode()
        ' Example: sAutoQCode is "Medica" and the box shows "Medica". After the secondary
        ' insurance is set, the box becomes "Medica-BlueCr". If the user had typed "MYCODE", the
        ' box is left alone.
        If txtCaseQCode.Text = sAutoQCode Then
            'Note, this check is because sAutoQCode is carried with the form.
            'So comparing new auto-code to newly generated code would check against a form-wide variable instead of specifically against this case's auto-code.
            'Obviously if the QCode wasn't the AutoCode the form is current for, then we don't want to change it.
            'Doing this automatically would get very complicated and annoying for users,
            'so we will ONLY change the code automatically if it hasn't been manually entered.
            txtCaseQCode.Text = newAuto
        End If
        ' Always updated, so the next comparison is made against the most recent generated value.
        sAutoQCode = newAuto
    End Sub
    ''' <summary>
    ''' An enabled save button marks unsaved changes. Yes saves, No moves without saving, and Cancel
    ''' stays on the record.
    ''' </summary>
    Private Sub cmdNext_Click(sender As Object, e As EventArgs) Handles cmdNext.Click
        If cmdSave.Enabled Then
            Select Case MsgBox("You have made changes to this record. Would you like to save first?", vbYesNoCancel, "Save changes?")
                Case vbYes
                    SaveFields()
                    ' If the save button is still enabled after SaveFields, the save is taken as
                    ' not done, and the record is kept.
                    If cmdSave.Enabled Then Exit Sub
                Case vbCancel
                    Exit Sub
            End Select
        End If
        ' On the last row nothing moves, and FillFields is not called.
        If iCurrentRow < tblPatient.Rows.Count - 1 Then
            iCurrentRow += 1
            FillFields()
        End If
    End Sub
    ''' <summary>
    ''' Uses the same save prompt as the Next button before stepping back one row.
    ''' </summary>
    Private Sub cmdPrevious_Click(sender As Object, e As EventArgs) Handles cmdPrevious.Click
        If cmdSave.Enabled Then
            Select Case MsgBox("You have made changes to this record. Would you like to save first?", vbYesNoCancel, "Save changes?")
                Case vbYes
                    SaveFields()
                    ' Stays put while changes remain unsaved after the attempt.
                    If cmdSave.Enabled Then Exit Sub
                Case vbCancel
                    Exit Sub
            End Select
        End If
        ' On the first row the index stays at 0, and the fields are not refilled.
        If iCurrentRow > 0 Then
            iCurrentRow -= 1
            FillFields()
        End If

    End Sub

    ''' <summary>
    ''' Uses the same save prompt, then jumps to the last patient row.
    ''' </summary>
    Private Sub cmdLast_Click(sender As Object, e As EventArgs) Handles cmdLast.Click
        If cmdSave.Enabled Then
            Select Case MsgBox("You have made changes to this record. Would you like to save first?", vbYesNoCancel, "Save changes?")
                Case vbYes
                    SaveFields()
                    ' Navigation stops while the save button is still enabled.
                    If cmdSave.Enabled Then Exit Sub
                Case vbCancel
                    Exit Sub
            End Select
        End If
        ' Already on the last row means no reload.
        If iCurrentRow < tblPatient.Rows.Count - 1 Then
            iCurrentRow = tblPatient.Rows.Count - 1
            FillFields()
        End If
    End Sub

    ''' <summary>
    ''' Uses the same save prompt, then jumps to row 0.
    ''' </summary>
    Private Sub cmdFirst_Click(sender As Object, e As EventArgs) Handles cmdFirst.Click
        If cmdSave.Enabled Then
            Select Case MsgBox("You have made changes to this record. Would you like to save first?", vbYesNoCancel, "Save changes?")
                Case vbYes
                    SaveFields()
                    ' Navigation stops while the save button is still enabled.
                    If cmdSave.Enabled Then Exit Sub
                Case vbCancel
                    Exit Sub
            End Select
        End If
        ' Already on the first row means no reload.
        If iCurrentRow > 0 Then
            iCurrentRow = 0
            FillFields()
        End If
    End Sub

    ''' <summary>
    ''' Starts a new case in the editors. A copy keeps the current case fields; otherwise the case
    ''' fields are cleared.
    ''' </summary>
    Private Sub AddCase(Optional ByVal blnCopy As Boolean = False)
        If blnCopy Then
            txtCaseQCode.Text = BuildAutoQCode()
        Else
            ClearFields("CASE")
        End If
        ' -1 is the EditValue given to the code lookup for a case being added.
        lupCaseQCode.EditValue = -1
        ' The new code is stored as the auto-code so that RecalcAutoQCode keeps updating it until
        ' the user types over it.
        sAutoQCode = BuildAutoQCode()
        txtCaseQCode.Text = sAutoQCode
        txtCaseDescription.Focus()
    End Sub

    ''' <summary>
    ''' Adds a new group below lcgInsurance in the same parent and fills it with copies of
    ''' lcgInsurance's items. Each copied item gets a fresh control of the same type, and the group
    ''' shares lcgInsurance's header buttons and click handler. The group number is the number
    ''' before the first "." in lcgInsurance.Text, plus one.
    ''' </summary>
    Private Sub AddInsuranceLayoutGroupUI(ByRef lcgInsurance As LayoutControlGroup, Optional ByVal blnCopy As Boolean = False)
        'Gets around the fact that the control itself cannot be copied by creating a new control and transferring the value over.
        'A LOT easier than copying the data of the items in the group.
        ' MUST HAVE THE START OF THE LAYOUT GROUP NAME EXACTLY "lcgCase" OR "lcgInsurance"

        Dim iCount As Integer = 0 'Determines the case number, based upon # in lcgInsurance.text

        ' For example, a source text of "1. Primary Insurance" gives iCount 2. When that leading
        ' text is not numeric, iCount stays 0.
        If IsNumeric(lcgInsurance.Text.Substring(0, lcgInsurance.Text.IndexOf("."))) Then iCount = CInt(lcgInsurance.Text.Substring(0, lcgInsurance.Text.IndexOf("."))) + 1

        Dim lcgInsuranceHeader As LayoutControlGroup = CType(lcgInsurance.Parent.AddGroup(lcgInsurance, DevExpress.XtraLayout.Utils.InsertType.Bottom), LayoutControlGroup)
        lcgInsuranceHeader.BeginInit()

        AddHandler lcgInsuranceHeader.CustomButtonClick, AddressOf lcgInsuranceHeader_CustomButtonClick
        ' The new name takes the parent's name from its fourth character on.
        lcgInsuranceHeader.Name = "lcg" & lcgInsurance.Parent.Name.Substring(3) & "Insurance"
        ' Numbers 1 to 3 get the Primary, Secondary or Tertiary title; any other number gets only
        ' "n. ".
        Select Case iCount
            Case Is = 1
                lcgInsuranceHeader.Text = CType(iCount, String) & ". Primary Insurance"
            Case Is = 2
                lcgInsuranceHeader.Text = CType(iCount, String) & ". Secondary Insurance"
            Case Is = 3
                lcgInsuranceHeader.Text = CType(iCount, String) & ". Tertiary Insurance"
            Case Else
                lcgInsuranceHeader.Text = CType(iCount, String) & ". "
        End Select
        lcgInsuranceHeader.CustomHeaderButtons.AddRange(lcgInsurance.CustomHeaderButtons.ToArray)
        lcgInsuranceHeader.ExpandButtonVisible = True

        'Create a copy in a new layoutControlGroup where we can set the locations, etc.
        Dim lcgItemList(lcgInsurance.Items.Count - 1) As BaseLayoutItem

        ' Each copy keeps the source item's location, size and text. Its name gets iCount
        ' appended, so names differ between groups.
        For i As Integer = 0 To lcgInsurance.Items.Count - 1

            Dim myCopy As New LayoutControlItem
            myCopy.BeginInit()
            lcgItemList(i) = myCopy
            myCopy.Location = lcgInsurance.Items(i).Location
            myCopy.Size = lcgInsurance.Items(i).Size
            myCopy.Text = lcgInsurance.Items(i).Text
            myCopy.Name = lcgInsurance.Items(i).Name & Convert.ToString(iCount)
            Dim myInsuranceItem As LayoutControlItem = TryCast(lcgInsurance.Items(i), LayoutControlItem)
            If myInsuranceItem IsNot Nothing Then
                'Only available from LayoutControlItems, BaseLayoutItems don't have this function
                Dim newCtrl As Control = CType(Activator.CreateInstance(myInsuranceItem.Control.GetType()), Control)
                newCtrl.Name = Guid.NewGuid.ToString()
                myCopy.Control = newCtrl
                Select Case myInsuranceItem.Control.GetType().ToString
                    Case Is = "DevExpress.XtraEditors.ButtonEdit", "DevExpress.XtraEditors.TextEdit", "DevExpress.XtraEditors.DateEdit", "DevExpress.XtraEditors.ComboBoxEdit"
                        ' Text is carried over only in copy mode, and only for the listed editor
                        ' types.
                        If myInsuranceItem.Control.Text <> "" And blnCopy Then myCopy.Control.Text = myInsuranceItem.Control.Text
                    Case Is = "DevExpress.XtraEditors.CheckEdit"
                        Dim myValue As CheckEdit = TryCast(myInsuranceItem.Control, CheckEdit)
                        If myValue.Checked Then
                        End If
                End Select

            End If
            ' Each item's EndInit pairs with its BeginInit before the items are added to the
            ' group.
            myCopy.EndInit()

        Next
        lcgInsuranceHeader.Items.AddRange(lcgItemList)

        lcgInsuranceHeader.EndInit()
        ' Tells the layout control to apply the added group and items.
        LayoutControlPatients.LayoutChanged()

    End Sub
    ''' <summary>
    ''' Header buttons are matched by position: 0 adds a case, 2 copies the current case, and 3
    ''' saves it. Button 1 has no action here.
    ''' </summary>
    Private Sub lcgCase1_CustomButtonClick(sender As Object, e As DevExpress.XtraBars.Docking2010.BaseButtonEventArgs) Handles lcgCase.CustomButtonClick
        If e.Button Is lcgCase.CustomHeaderButtons(0) Then
            'Add a new case
            AddCase()
        ElseIf e.Button Is lcgCase.CustomHeaderButtons(1) Then
            'Remove a case - we don't want to alter Cases outside the parameters of this screen.
        ElseIf e.Button Is lcgCase.CustomHeaderButtons(2) Then
            'Copy a case
            AddCase(True)
        ElseIf e.Button Is lcgCase.CustomHeaderButtons(3) Then
            'Save the case
            SaveCase()
        End If
    End Sub

End Class
