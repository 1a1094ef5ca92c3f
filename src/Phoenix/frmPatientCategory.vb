' Edits patient-category picklist items, the PICKLIST_ITEMS rows whose PICKLIST_UID is 1 or 7, one
' record at a time through a form backed by an in-memory DataTable and a SqlDataAdapter. Load
' fills the table and builds the adapter's commands, and then FillFields shows the row at
' iCurrentRow. The navigation, add and lookup buttons all move iCurrentRow and call FillFields or
' ClearFields. Any edit enables cmdSave, and the code treats that enabled state as the
' unsaved-changes flag. SaveFields either inserts a new row (when iPicklistUID is negative) or
' copies changed fields into the current row through UpdatePicklistField, then pushes the table to
' the database and writes an audit entry.
Imports System.ComponentModel
Imports DevExpress.XtraEditors
Imports DevExpress.Utils
Public Class frmPatientCategory
    Dim tblPicklist As DataTable
    Dim daPicklist As New SqlClient.SqlDataAdapter
    Dim cmbPicklist As SqlClient.SqlCommandBuilder

    ''' <summary>
    ''' Holds the UID of the record on screen, or -1 after ClearFields; a negative value makes
    ''' SaveFields insert instead of update and makes Delete do nothing.
    ''' </summary>
    Dim iPicklistUID As Integer
    ''' <summary>
    ''' Index into tblPicklist.Rows of the record on screen; shared by every navigation, save and
    ''' field-update routine.
    ''' </summary>
    Dim iCurrentRow As Integer

    Dim sPassedInQCode As String
    Dim blnLoading As Boolean = False
    Dim sAuditDetails As String
    Dim blnCanSave As Boolean = True
    Dim frmPassedIn As Form

    Public Sub New(Optional ByVal sQuickCode As String = "", Optional ByVal frmCalling As Form = Nothing)
        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        sPassedInQCode = sQuickCode
        frmPassedIn = frmCalling
    End Sub
    Private Sub frmPatientCategory_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        tblPicklist = New DataTable
        daPicklist = New SqlClient.SqlDataAdapter("SELECT * FROM PICKLIST_ITEMS WHERE PICKLIST_UID IN (1,7) ORDER BY QCODE", cnLocal)

        tblPicklist.BeginLoadData()
        ' AddWithKey brings the column schema, including string MaxLength, which
        ' UpdatePicklistField uses to truncate values.
        daPicklist.MissingSchemaAction = MissingSchemaAction.AddWithKey
        daPicklist.Fill(tblPicklist)
        tblPicklist.EndLoadData()
        ' The command builder derives the UPDATE and DELETE statements from the SELECT above, so
        ' the two must stay in step.
        cmbPicklist = New SqlClient.SqlCommandBuilder(daPicklist)
        daPicklist.UpdateCommand = cmbPicklist.GetUpdateCommand()
        daPicklist.DeleteCommand = cmbPicklist.GetDeleteCommand()
        daPicklist.InsertCommand = InsertReadingBack(cmbPicklist, "PICKLIST_ITEMS")

        ' Every Rows.Find call in this form passes a quick-code string, so that string is matched
        ' against this key on the second column.
        tblPicklist.PrimaryKey = New DataColumn() _
            {tblPicklist.Columns(1)}
        txtQCode.AutoCompleteCustomSource.AddRange((From row As DataRow In tblPicklist.Rows Select CType(row("QCODE"), String)).ToArray)
        If tblPicklist.Rows.Count > 0 Then
            ' If the passed quick code is not found, iCurrentRow keeps its default of 0 and the
            ' first row is shown; with no rows at all, FillFields is never called.
            If sPassedInQCode <> "" Then
                Dim dR As DataRow = tblPicklist.Rows.Find(sPassedInQCode)
                If Not IsNothing(dR) Then
                    iCurrentRow = tblPicklist.Rows.IndexOf(dR)
                End If
            Else
                iCurrentRow = 0
            End If
            FillFields()
        End If
    End Sub

    Private Sub cmdNext_Click(sender As System.Object, e As System.EventArgs) Handles cmdNext.Click
        ' An enabled Save button means unsaved edits, so the user is asked before leaving the
        ' record.
        If cmdSave.Enabled = True Then
            Select Case MsgBox("You have made changes to this record. Would you like to save first?", MsgBoxStyle.YesNoCancel, "Save changes?")
                Case MsgBoxResult.Yes
                    SaveFields()
                    ' SaveFields leaves cmdSave enabled whenever a check fails, so this test is
                    ' how a failed save is detected.
                    If cmdSave.Enabled = True Then Exit Sub ' we have a problem with the save - do not continue on the movement
                ' No discards the edits: FillFields reloads the next row from the table, which was
                ' never changed.
                Case MsgBoxResult.No


                Case MsgBoxResult.Cancel
                    Exit Sub
            End Select

        End If
        ' At the last row nothing moves, and any edits stay on screen.
        If iCurrentRow < tblPicklist.Rows.Count - 1 Then
            iCurrentRow += 1
            FillFields()
        End If
    End Sub

    Private Sub cmdPrevious_Click(sender As System.Object, e As System.EventArgs) Handles cmdPrevious.Click
        If cmdSave.Enabled = True Then
            Select Case MsgBox("You have made changes to this record. Would you like to save first?", MsgBoxStyle.YesNoCancel, "Save changes?")
                Case MsgBoxResult.Yes
                    SaveFields()
                    If cmdSave.Enabled = True Then Exit Sub ' we have a problem with the save - do not continue on the movement
                Case MsgBoxResult.No


                Case MsgBoxResult.Cancel
                    Exit Sub
            End Select

        End If

        ' At the first row nothing moves.
        If iCurrentRow > 0 Then
            iCurrentRow -= 1

            FillFields()
        End If
    End Sub

    Private Sub cmdLast_Click(sender As System.Object, e As System.EventArgs) Handles cmdLast.Click
        If cmdSave.Enabled = True Then
            Select Case MsgBox("You have made changes to this record. Would you like to save first?", MsgBoxStyle.YesNoCancel, "Save changes?")
                Case MsgBoxResult.Yes
                    SaveFields()
                    If cmdSave.Enabled = True Then Exit Sub ' we have a problem with the save - do not continue on the movement
                Case MsgBoxResult.No


                Case MsgBoxResult.Cancel
                    Exit Sub
            End Select

        End If

        ' Jumps straight to the final index, for example row 9 of a 10-row table, and skips the
        ' reload if already there.
        If iCurrentRow < tblPicklist.Rows.Count - 1 Then
            iCurrentRow = tblPicklist.Rows.Count - 1
            FillFields()
        End If
    End Sub

    Private Sub cmdFirst_Click(sender As System.Object, e As System.EventArgs) Handles cmdFirst.Click
        If cmdSave.Enabled = True Then
            Select Case MsgBox("You have made changes to this record. Would you like to save first?", MsgBoxStyle.YesNoCancel, "Save changes?")
                Case MsgBoxResult.Yes
                    SaveFields()
                    If cmdSave.Enabled = True Then Exit Sub ' we have a problem with the save - do not continue on the movement
                Case MsgBoxResult.No


                Case MsgBoxResult.Cancel
                    Exit Sub
            End Select

        End If


        ' Jumps to row 0, skipping the reload if already there.
        If iCurrentRow > 0 Then
            iCurrentRow = 0

            FillFields()
        End If
    End Sub

    Private Sub cmdDelete_Click(sender As System.Object, e As System.EventArgs) Handles cmdDelete.Click
        ' -1 means a cleared or new record that has no database row to delete.
        If iPicklistUID < 0 Then Exit Sub
        If MsgBox("Are you sure you wish to delete this picklist and all of the picklist items: " & txtQCode.Text & "?", MsgBoxStyle.YesNoCancel + MsgBoxStyle.OkOnly, "Confirm Delete") = MsgBoxResult.Yes Then
            ' do the audit trail - these are not linked to patients

            Call AuditTrail("PICKLISTS", "D", "PICKLISTS", iPicklistUID, "DELETED INSURANCE " & txtDescription.Text & " with QCODE " & txtQCode.Text, "", "", "")
            ' the audit trail for picklist items will be on showing only not on deleting only because there can be 1000+ picklist items being deleted each time
            tblPicklist.Rows.Item(iCurrentRow).Delete()
            ' After a successful Update the deleted row leaves Rows, so iCurrentRow now indexes
            ' the row that followed it.
            daPicklist.Update(tblPicklist)
            ' Cleared first so that cmdPrevious_Click does not ask to save the record that has
            ' just been removed.
            cmdSave.Enabled = False
            ' For example, deleting row 3 shows row 2. Deleting row 0 shows the row that slid into
            ' position 0, or empties the form if none remain.
            If iCurrentRow > 0 Then
                cmdPrevious_Click(sender, e)
            ElseIf tblPicklist.Rows.Count > 0 Then
                FillFields()
            Else
                ClearFields()
                cmdSave.Enabled = False
            End If
        End If


    End Sub

    Private Sub cmdAdd_Click(sender As System.Object, e As System.EventArgs) Handles cmdAdd.Click
        If cmdSave.Enabled = True Then
            Select Case MsgBox("You have made changes to this record. Would you like to save first?", MsgBoxStyle.YesNoCancel, "Save changes?")
                Case MsgBoxResult.Yes
                    SaveFields()
                    If cmdSave.Enabled = True Then Exit Sub ' we have a problem with the save - do not continue on the movement
                Case MsgBoxResult.No


                Case MsgBoxResult.Cancel
                    Exit Sub
            End Select

        End If

        ' ClearFields sets iPicklistUID to -1, so the next save inserts a new row.
        ClearFields()
        txtDescription.Enabled = True

    End Sub

    Private Sub cmdLookup_Click(sender As System.Object, e As System.EventArgs) Handles cmdLookup.Click
        frmLookup2.InitializeValues("SELECT QCODE, DESCRIPTION FROM PICKLIST_ITEMS WHERE PICKLIST_UID IN (1,7) ORDER BY QCODE", Me, "QCODE", "Please Select A Patient Category", "")
        Dim dr As DataRow

        If frmLookup2.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' The chosen quick code is trimmed before the key lookup. If it is not found in the
            ' table, the current record stays on screen.
            dr = tblPicklist.Rows.Find(gloLookupResult.Trim())
            If Not IsNothing(dr) Then
                iCurrentRow = tblPicklist.Rows.IndexOf(dr)
                FillFields()
            End If
        End If

    End Sub
    ''' <summary>
    ''' Loads every field from the row at iCurrentRow after clearing the form.
    ''' </summary>
    Private Sub FillFields()
        blnLoading = True
        ' Setting the text boxes fires their TextChanged handlers and enables Save, so cmdSave is
        ' disabled again at the end.
        ClearFields()

        Try
            iPicklistUID = tblPicklist.Rows.Item(iCurrentRow)("UID")
            txtDescription.Text = tblPicklist.Rows.Item(iCurrentRow)("DESCRIPTION").ToString
            txtQCode.Text = tblPicklist.Rows.Item(iCurrentRow)("QCODE").ToString
            optCategory.EditValue = tblPicklist.Rows.Item(iCurrentRow)("PICKLIST_UID")

        Catch ex As Exception
            ' If the read fails, for example because iCurrentRow is out of range, the form keeps
            ' the cleared values and Save stays as the change events left it.
            MsgBox(ex.Message)
            Exit Sub
        End Try

        cmdSave.Enabled = False
    End Sub
    ''' <summary>
    ''' Resets the form to new-record state, with category 1 as the default option.
    ''' </summary>
    Private Sub ClearFields()
        txtQCode.Text = ""
        txtDescription.Text = ""
        iPicklistUID = -1
        optCategory.EditValue = 1

    End Sub
    ''' <summary>
    ''' Each check that fails exits before the last line, leaving cmdSave enabled; the navigation
    ''' handlers rely on this.
    ''' </summary>
    Private Sub SaveFields()

        If InStr(1, txtQCode.Text, "'") > 0 Then
            MsgBox("Quick-code cannot contain the character '", , "Invalid Character in Quick-Code")
            Exit Sub
        End If

        ' A blank quick code is rejected only for a new record.
        If txtQCode.Text = "" And iPicklistUID < 0 Then
            MsgBox("Please enter a quick code'", , "Missing Quick Code")
            Exit Sub
        End If

        If txtDescription.Text = "" Then
            MsgBox("We don't want to save this patient category without a description.", , "Save Failed")
            Exit Sub
        End If


        ' Saving is refused unless the shared connection is open.
        If (Not cnLocal.State = ConnectionState.Open) Then
            MsgBox("The connection to the database has been lost. Please move to a better location or plug into a wired network to continue saving")
            Exit Sub
        End If

        If iPicklistUID < 0 Then
            Dim drNew As DataRow = tblPicklist.NewRow

            drNew("QCode") = txtQCode.Text
            drNew("DESCRIPTION") = txtDescription.Text
            drNew("PICKLIST_UID") = optCategory.EditValue

            ' The new row is appended at the end of Rows, not in QCODE order, until the form is
            ' reloaded.
            tblPicklist.Rows.Add(drNew)

            daPicklist.Update(tblPicklist)
            ' The row is found again by its quick code so that iCurrentRow and iPicklistUID point
            ' at it and the UID read back after the insert can go into the audit entry.
            Dim drPicklists As DataRow = tblPicklist.Rows.Find(txtQCode.Text)
            If drPicklists IsNot Nothing Then
                iCurrentRow = tblPicklist.Rows.IndexOf(drPicklists)

                iPicklistUID = tblPicklist.Rows.Item(iCurrentRow)("UID").ToString
                ' do the audit trail - we are not linked to patients yet

                Call AuditTrail("PICKLISTS", "A", "PICKLISTS", iPicklistUID, "ADDED PICKLIST " & txtDescription.Text, "", "", "")

            End If

        Else
            ' do the audit trail - we are not linked to patients yet
            sAuditDetails = ""
            UpdatePicklistField("QCode", txtQCode.Text)
            UpdatePicklistField("DESCRIPTION", txtDescription.Text)
            UpdatePicklistField("PICKLIST_UID", optCategory.EditValue)


            ' Update runs even when no field changed; the audit entry is then written with empty
            ' details.
            daPicklist.Update(tblPicklist)

            Call AuditTrail("PICKLISTS", "E", "PICKLISTS", iPicklistUID, "EDITED PICKLIST " & txtDescription.Text, sAuditDetails, "", "")

        End If
        cmdSave.Enabled = False

    End Sub

    ''' <summary>
    ''' Column names are matched case-insensitively by the DataColumnCollection, so "QCode" finds
    ''' the QCODE column.
    ''' </summary>
    Private Sub UpdatePicklistField(ByVal sFieldName As String, ByVal sValue As String)
        ' A Sub to make updating the fields easier later and to keep the code lean and simple
        Dim sOldValue As String
        If tblPicklist.Columns.Contains(sFieldName) Then
            ' A DBNull old value is treated as an empty string for the comparison and the audit
            ' text.
            If IsDBNull(tblPicklist.Rows.Item(iCurrentRow)(sFieldName)) Then
                ' Set the old value to blank
                sOldValue = ""
            Else
                ' Set the old value to the current value
                sOldValue = tblPicklist.Rows.Item(iCurrentRow)(sFieldName)
            End If

            Select Case tblPicklist.Columns(sFieldName).DataType.ToString ' check the column for the data type
                ' Numeric columns store flags as 1 and 0, so "True" and "False" are normalised
                ' before the comparison; otherwise a stored 1 would differ from "True".
                Case "System.Byte", "System.Int32", "System.Int16", "System.Decimal"
                    If sValue = "True" Then
                        sValue = "1"
                    ElseIf sValue = "False" Then
                        sValue = "0"
                    End If

            End Select

            ' If nothing changed, the row is not touched and no audit line is added. For example,
            ' PICKLIST_UID going from 7 to "1" writes 1 and records "Changed PICKLIST_UID from 7
            ' to 1".
            If sOldValue <> sValue Then ' if a field has changed add it to the audit trail logs
                Select Case tblPicklist.Columns(sFieldName).DataType.ToString ' check the column for the data type
                    Case "System.DateTime"
                        ' A value that is not a date is stored as DBNull.
                        If IsDate(sValue) Then
                            tblPicklist.Rows.Item(iCurrentRow)(sFieldName) = sValue
                        Else
                            tblPicklist.Rows.Item(iCurrentRow)(sFieldName) = System.DBNull.Value
                        End If


                    Case "System.Byte", "System.Int32", "System.Int16", "System.Decimal"
                        If sValue = "True" Then
                            tblPicklist.Rows.Item(iCurrentRow)(sFieldName) = 1
                        ElseIf sValue = "False" Then
                            tblPicklist.Rows.Item(iCurrentRow)(sFieldName) = 0
                        ElseIf IsNumeric(sValue) Then
                            tblPicklist.Rows.Item(iCurrentRow)(sFieldName) = sValue
                        Else
                            MsgBox("Unexpected Value of " & sValue & " for " & sFieldName)
                            Exit Sub
                        End If
                    Case "System.String"
                        ' With a MaxLength of 10, a 12-character value is cut to its first 10
                        ' characters. The audit line still shows the full value that was typed.
                        If tblPicklist.Columns(sFieldName).MaxLength < sValue.Length Then
                            ' make sure the String Value is of an appropriate length or make it that length
                            tblPicklist.Rows.Item(iCurrentRow)(sFieldName) = sValue.Substring(0, tblPicklist.Columns(sFieldName).MaxLength)
                        Else
                            tblPicklist.Rows.Item(iCurrentRow)(sFieldName) = sValue
                        End If

                    Case Else
                        ' An unexpected column type is reported but the value is still written.
                        MsgBox(tblPicklist.Columns(sFieldName).DataType.ToString & " was an unexpected data type")
                        tblPicklist.Rows.Item(iCurrentRow)(sFieldName) = sValue
                End Select
                ' Changes are joined with new lines into one audit detail text, which SaveFields
                ' sends with its edit entry.
                If sAuditDetails = "" Then
                    sAuditDetails = "Changed " & sFieldName & " from " & sOldValue & " to " & sValue
                Else
                    sAuditDetails = sAuditDetails & vbNewLine & "Changed " & sFieldName & " from " & sOldValue & " to " & sValue
                End If

            End If

        Else
            ' The value is not written and no audit line is added.
            MsgBox(sFieldName & " does not belong to the patient table")
        End If

    End Sub

    Private Sub txtDescription_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtDescription.TextChanged
        ' Any typing here marks the record as changed, unless blnCanSave is False.
        cmdSave.Enabled = blnCanSave

    End Sub

    Private Sub txtQCode_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtQCode.TextChanged

        cmdSave.Enabled = blnCanSave ' Let the user save if they've made a change that they want to keep

    End Sub

    ''' <summary>
    ''' Success or failure shows up afterwards in whether cmdSave is still enabled.
    ''' </summary>
    Private Sub cmdSave_Click(sender As System.Object, e As System.EventArgs) Handles cmdSave.Click
        SaveFields()

    End Sub

    Private Sub optCategory_EditValueChanged(sender As System.Object, e As System.EventArgs) Handles optCategory.EditValueChanged
        ' Changing the category also marks the record as changed.
        cmdSave.Enabled = blnCanSave ' Let the user save if they've made a change that they want to keep
    End Sub


End Class
