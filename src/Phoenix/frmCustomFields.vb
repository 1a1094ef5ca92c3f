' Manages the definitions of user-added data-entry fields, which are stored in the CUSTOM_FIELDS
' table and reached through the shared connection cnLocal. Choosing a data-entry form fills the
' list of target tables and reloads the grid of existing definitions for that form. The grid's
' Add, Edit and Delete buttons drive a details panel. Add clears the panel for a new field, Edit
' loads one row and locks everything except caption and items, and Delete removes only the
' definition row. On OK, iCFUid picks the path: -1 validates the name, adds a real column with
' ALTER TABLE and then inserts the definition, while any other value updates that row's caption
' and items.
Imports System.Data.SqlClient
Imports DevExpress.XtraBars.Docking2010

Public Class frmCustomFields
    ''' <summary>
    ''' Holds the UID of the CUSTOM_FIELDS row shown in the details panel, or -1 for a new field.
    ''' cmdDetailsOK_Click uses it to choose between insert and update. ClearDetailFields and
    ''' cboDataEntryForm_Click reset it, and the Edit button sets it.
    ''' </summary>
    Dim iCFUid As Integer = -1

    Private Sub cboTable_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboTable.SelectedIndexChanged


    End Sub

    Private Sub cboControlType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboControlType.SelectedIndexChanged
        ' Index 1 is the combobox choice, the same index EditRow sets for CONTROL_TYPE "cbo" and
        ' cmdDetailsOK_Click maps to "cbo". Only that choice shows the item list editor.
        If cboControlType.SelectedIndex = 1 Then
            lciComboBoxItems.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Always
        Else
            lciComboBoxItems.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
        End If
    End Sub
    ''' <summary>
    ''' Restores the new-field defaults: first control type, table and field type, and a length text
    ''' of "250". Because field type index 0 is the nvarchar case, that length applies unless the
    ''' user picks a numeric type.
    ''' </summary>
    Private Sub ClearDetailFields()
        iCFUid = -1
        txtCaption.Text = ""
        cboControlType.SelectedIndex = 0
        cboTable.SelectedIndex = 0
        txtFieldName.Text = ""
        cboFieldType.SelectedIndex = 0
        txtFieldLength.Text = "250"
        txtComboboxItems.Text = ""
    End Sub

    ''' <summary>
    ''' Resets the same details state as ClearDetailFields whenever the form selector is clicked.
    ''' This returns iCFUid to -1, so a following OK is treated as a new field.
    ''' </summary>
    Private Sub cboDataEntryForm_Click(sender As Object, e As EventArgs) Handles cboDataEntryForm.Click
        iCFUid = -1
        txtCaption.Text = ""
        cboControlType.SelectedIndex = 0
        cboTable.SelectedIndex = 0
        txtFieldName.Text = ""
        cboFieldType.SelectedIndex = 0
        txtFieldLength.Text = "250"
        txtComboboxItems.Text = ""
    End Sub

    Private Sub cboDataEntryForm_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboDataEntryForm.SelectedIndexChanged
        ' Index 0 offers two target tables, Patient and Patient_Case, while the other forms each
        ' map to a single table. Selecting index 0 afterwards makes the first listed table the
        ' default for new fields. Assigning the index also raises cboTable's change event, whose
        ' handler is empty.
        cboTable.Properties.Items.Clear()
        Select Case cboDataEntryForm.SelectedIndex
            Case 0
                cboTable.Properties.Items.Add("Patient")
                cboTable.Properties.Items.Add("Patient_Case")
            Case 1
                cboTable.Properties.Items.Add("Address")
            Case 2
                cboTable.Properties.Items.Add("Insurance")
            Case 3
                cboTable.Properties.Items.Add("Provider")
        End Select
        cboTable.SelectedIndex = 0
        LoadCFGrid()
    End Sub
    Private Sub LoadCFGrid()
        ' Rebuilds the grid from scratch on each call. It is reached after a form change, an OK
        ' and a delete, so the grid always reflects the database after those actions.
        flxFields.Rows.Clear()
        Dim DG As DataGridViewRow
        Dim strTable As String
        ' Maps the form selector to the FORM value used for filtering. Case Else covers index 0
        ' and also -1, so with no selection the Patient definitions are shown.
        Select Case cboDataEntryForm.SelectedIndex
            Case 3
                strTable = "Provider"
            Case 2
                strTable = "Insurance"
            Case 1
                strTable = "Address"
            Case Else
                strTable = "Patient"
        End Select

        Using CMD As New SqlCommand("Select * from CUSTOM_FIELDS WHERE FORM = '" & strTable & "'", cnLocal)
            Try
                Using Reader As SqlDataReader = CMD.ExecuteReader
                    ' Each definition row becomes one grid row. The UID cell is what the Edit and
                    ' Delete buttons read back later.
                    Do While Reader.Read = True
                        DG = New DataGridViewRow
                        DG.CreateCells(flxFields)
                        DG.Cells(colUID.Index).Value = Reader("UID")
                        DG.Cells(colCaption.Index).Value = Reader("CAPTION")
                        ' Only the stored code "txt" displays as Textbox; any other code,
                        ' including "cbo", displays as Combobox.
                        If Reader("CONTROL_TYPE").ToString = "txt" Then
                            DG.Cells(colControlType.Index).Value = "Textbox"
                        Else
                            DG.Cells(colControlType.Index).Value = "Combobox"
                        End If
                        DG.Cells(colDataType.Index).Value = Reader("DATATYPE").ToString
                        DG.Cells(colField.Index).Value = Reader("FIELD").ToString
                        ' MAXLENGTH can be NULL, because the insert stores DBNull when the length
                        ' text is not numeric. In that case the length cell stays empty.
                        If IsNumeric(Reader("MAXLENGTH")) Then DG.Cells(colLength.Index).Value = Reader("MAXLENGTH")
                        DG.Cells(colName.Index).Value = Reader("CONTROL_NAME").ToString
                        DG.Cells(colTable.Index).Value = Reader("TABLENAME").ToString
                        flxFields.Rows.AddRange(DG)
                    Loop
                End Using
            Catch ex As Exception
                ' On a query error the grid keeps any rows read before the failure, because it was
                ' cleared before reading began.
                MsgBox(ex.Message)
                Exit Sub
            End Try
        End Using
    End Sub

    Private Sub lcgFlxFields_CustomButtonClick(sender As Object, e As BaseButtonEventArgs) Handles lcgFlxFields.CustomButtonClick
        ' Buttons are matched by caption text, so renaming a button's caption in the layout
        ' silently disables its action.
        Select Case e.Button.Properties.Caption
            Case "Add"
                ' Add clears the panel first so that iCFUid is -1, then unlocks the structural
                ' fields, because a new field needs a table, name, type and length.
                ClearDetailFields()
                EnableEditFields(True)
                lcgFieldDetails.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Always
            Case "Edit"
                ' Edit and Delete act on the first selected row only and do nothing when no row is
                ' selected.
                If flxFields.SelectedRows.Count > 0 Then
                    iCFUid = CInt(flxFields.SelectedRows(0).Cells(colUID.Index).Value)
                    EditRow(iCFUid)
                End If
            Case "Delete"
                If flxFields.SelectedRows.Count > 0 Then
                    ' Only a Yes answer deletes; No and Cancel both leave the row. The
                    ' confirmation text notes that the table column itself stays in place.
                    If MsgBox("Are you sure you want to delete the field with caption '" & flxFields.SelectedRows(0).Cells(colCaption.Index).Value & "'? This will NOT remove the field from the table, but it will no longer be available for data entry.", MsgBoxStyle.YesNoCancel, "Confirm Delete") = MsgBoxResult.Yes Then
                        Using deleteCmd As New SqlCommand("DELETE FROM CUSTOM_FIELDS WHERE UID=@UID", cnLocal)
                            deleteCmd.Parameters.AddWithValue("@UID", flxFields.SelectedRows(0).Cells(colUID.Index).Value)
                            Try
                                deleteCmd.ExecuteNonQuery()
                            Catch ex As Exception
                                MsgBox(ex.Message)
                                Exit Sub
                            End Try
                        End Using
                        ' The grid is refreshed only after a successful delete; on error the
                        ' method exits before this line.
                        LoadCFGrid()
                    End If
                End If
        End Select
    End Sub
    Private Sub EditRow(iUID As Integer)
        ' Fills the details panel from the definition row with this UID. If no row matches, the
        ' loop never runs, the controls keep their previous values, and the panel is still shown.
        Using CMD As New SqlCommand("SELECT * FROM CUSTOM_FIELDS WHERE UID=" & iUID, cnLocal)
            Try
                Using Reader As SqlDataReader = CMD.ExecuteReader
                    Do While Reader.Read = True
                        txtCaption.Text = Reader("CAPTION").ToString
                        If Reader("CONTROL_TYPE").ToString = "cbo" Then
                            cboControlType.SelectedIndex = 1
                        Else
                            cboControlType.SelectedIndex = 0
                        End If
                        ' Selecting by item text only works if the stored table name is in the
                        ' list built for the current form; otherwise the table selection is left
                        ' unchanged.
                        cboTable.SelectedItem = Reader("TABLENAME").ToString
                        txtFieldName.Text = Reader("FIELD").ToString
                        txtComboboxItems.Text = Reader("ITEMS").ToString
                        ' Maps the stored DATATYPE text back to a field-type index, the reverse of
                        ' the mapping in cmdDetailsOK_Click. Any nvarchar(n) text falls to index
                        ' 0. For example, "int" selects index 3 and "nvarchar(100)" selects index
                        ' 0.
                        Select Case Reader("DATATYPE").ToString
                            Case "Decimal(18,2)"
                                cboFieldType.SelectedIndex = 4
                            Case "int"
                                cboFieldType.SelectedIndex = 3
                            Case "smallint"
                                cboFieldType.SelectedIndex = 2
                            Case "tinyint"
                                cboFieldType.SelectedIndex = 1
                            Case Else
                                cboFieldType.SelectedIndex = 0
                        End Select
                        ' The length text is overwritten only when MAXLENGTH holds a number; a
                        ' NULL leaves the previous text in place.
                        If IsNumeric(Reader("MAXLENGTH")) Then txtFieldLength.Text = Reader("MAXLENGTH")
                    Loop
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
                Exit Sub
            End Try
        End Using
        ' Locks the table, name, type and length after loading, because the update path only
        ' writes caption and items. The existing column's structure is therefore never changed
        ' here.
        EnableEditFields(False)
        lcgFieldDetails.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Always
    End Sub

    Private Sub EnableEditFields(blnEnabled As Boolean)
        cboControlType.Enabled = blnEnabled
        cboTable.Enabled = blnEnabled
        txtFieldName.Enabled = blnEnabled
        cboFieldType.Enabled = blnEnabled
        txtFieldLength.Enabled = blnEnabled
    End Sub

    Private Sub cboFieldType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboFieldType.SelectedIndexChanged
        ' Length applies only to index 0, the nvarchar type. The numeric types tinyint, smallint,
        ' int and Decimal(18,2) carry no length, so the box is disabled for them.
        If cboFieldType.SelectedIndex = 0 Then
            txtFieldLength.Enabled = True
        Else
            txtFieldLength.Enabled = False
        End If
    End Sub

    Private Sub cmdDetailsCancel_Click(sender As Object, e As EventArgs) Handles cmdDetailsCancel.Click
        ClearDetailFields()
        lcgFieldDetails.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
    End Sub

    Private Sub cmdDetailsOK_Click(sender As Object, e As EventArgs) Handles cmdDetailsOK.Click
        ' A new field runs three checks before any change: the column must not already exist, the
        ' name must contain no spaces, and it must use only ASCII letters, digits and underscore.
        If iCFUid = -1 Then
            Dim strSQL As String
            Dim iColumns As Integer = 0
            ' Looks up the column in INFORMATION_SCHEMA.COLUMNS by table and column name. COUNT
            ' returns one row, so iColumns ends as 0 or the match count.
            Using CMD As New SqlCommand("select COUNT(COLUMN_NAME) from information_schema.columns where table_name = @TableName AND COLUMN_NAME = @ColumnName", cnLocal)
                CMD.Parameters.AddWithValue("@TableName", Convert.ToString(cboTable.SelectedItem))
                CMD.Parameters.AddWithValue("@ColumnName", txtFieldName.Text)
                Try
                    Using Reader As SqlDataReader = CMD.ExecuteReader
                        Do While Reader.Read
                            iColumns = Reader(0)
                        Loop
                    End Using
                Catch ex As Exception
                    MsgBox(ex.Message)
                    Exit Sub
                End Try
            End Using
            If iColumns > 0 Then
                MsgBox("The field name '" & txtFieldName.Text & "' already exists in the " & cboTable.Text & " table. Please select a unique name for your new custom field", MsgBoxStyle.OkOnly, "Field/Column Name already taken")
                Exit Sub
            End If
            If txtFieldName.Text.Contains(" ") Then
                MsgBox("Field Names should not contain spaces.", MsgBoxStyle.OkOnly, "Invalid Character in Field Name")
                Exit Sub
            End If
            ' The keystroke filter accepts any Unicode letter or digit and does not see pasted
            ' text. This loop therefore checks every character again against a fixed ASCII set.
            Dim strValid As String = "ABCDEFGHIJKLMNOPQRSTUVWXYZabcdefghijklmnopqrstuvwxyz_0123456789"
            For i = 0 To txtFieldName.Text.Length - 1
                If Not strValid.Contains(txtFieldName.Text.Substring(i, 1)) Then
                    MsgBox("Field Names should contain only numbers, letters, and underscore.", MsgBoxStyle.OkOnly, "Invalid Character in Field Name")
                    Exit Sub
                End If
            Next
            ' Builds the column definition from the field type. For example, table Patient, name
            ' Weight and index 4 give "Alter TABLE [Patient] ADD Weight Decimal(18,2)". Index 0
            ' with length "100" gives nvarchar(100), and a non-numeric length gives nvarchar(250).
            strSQL = "Alter TABLE [" & cboTable.Text & "] ADD " & txtFieldName.Text
            Select Case cboFieldType.SelectedIndex
                Case 1
                    strSQL &= " tinyint"
                Case 2
                    strSQL &= " smallint"
                Case 3
                    strSQL &= " int"
                Case 4
                    strSQL &= " Decimal(18,2)"
                Case Else
                    If IsNumeric(txtFieldLength.Text) Then
                        strSQL &= " nvarchar(" & txtFieldLength.Text & ")"
                    Else
                        strSQL &= " nvarchar(250)"
                    End If
            End Select
            ' The column is added before the definition row is inserted. If the insert fails, the
            ' column is dropped again.
            Using CMD As New SqlCommand(strSQL, cnLocal)
                Try
                    CMD.ExecuteNonQuery()
                Catch ex As Exception
                    MsgBox(ex.Message)
                    Exit Sub
                End Try
            End Using
            strSQL = "INSERT INTO [CUSTOM_FIELDS] ([FORM],[LAYOUT_CONTROL_NAME],[CAPTION],[CONTROL_TYPE],[CONTROL_NAME],[TABLENAME],[FIELD],[ITEMS],[DATATYPE],[MAXLENGTH]) "
            ' The trailing SELECT @@IDENTITY makes ExecuteScalar return the identity value
            ' generated by the insert, which becomes the new row's UID.
            strSQL &= " VALUES (@FORM,@LAYOUT_CONTROL_NAME,@CAPTION,@CONTROL_TYPE,@CONTROL_NAME,@TABLENAME,@FIELD,@ITEMS,@DATATYPE,@MAXLENGTH); SELECT @@IDENTITY"

            Using CMD As New SqlCommand(strSQL, cnLocal)
                    CMD.Parameters.AddWithValue("@FORM", cboDataEntryForm.Text)
                    ' Control and layout-item names are derived from the field name with prefixes.
                    ' For example, field Weight as a textbox gives txtWeight and lciWeight.
                    CMD.Parameters.AddWithValue("@LAYOUT_CONTROL_NAME", "lci" & txtFieldName.Text)
                    CMD.Parameters.AddWithValue("@CAPTION", txtCaption.Text)
                    If cboControlType.SelectedIndex = 1 Then
                        CMD.Parameters.AddWithValue("@CONTROL_TYPE", "cbo")
                        CMD.Parameters.AddWithValue("@CONTROL_NAME", "cbo" & txtFieldName.Text)
                    Else
                        CMD.Parameters.AddWithValue("@CONTROL_TYPE", "txt")
                        CMD.Parameters.AddWithValue("@CONTROL_NAME", "txt" & txtFieldName.Text)
                    End If
                    CMD.Parameters.AddWithValue("@TABLENAME", cboTable.Text)
                    CMD.Parameters.AddWithValue("@FIELD", txtFieldName.Text)
                    CMD.Parameters.AddWithValue("@ITEMS", txtComboboxItems.Text)
                    Select Case cboFieldType.SelectedIndex
                        Case 1
                            CMD.Parameters.AddWithValue("@DATATYPE", "tinyint")
                        Case 2
                            CMD.Parameters.AddWithValue("@DATATYPE", "smallint")
                        Case 3
                            CMD.Parameters.AddWithValue("@DATATYPE", "int")
                        Case 4
                            CMD.Parameters.AddWithValue("@DATATYPE", "Decimal(18,2)")
                        Case Else
                            If IsNumeric(txtFieldLength.Text) Then
                                CMD.Parameters.AddWithValue("@DATATYPE", "nvarchar(" & txtFieldLength.Text & ")")
                            Else
                                CMD.Parameters.AddWithValue("@DATATYPE", "nvarchar(250)")
                            End If
                    End Select
                    ' MAXLENGTH is stored whenever the length text is numeric, even for numeric
                    ' types. The default "250" is therefore saved for an int field unless the text
                    ' was cleared.
                    If IsNumeric(txtFieldLength.Text) Then
                        CMD.Parameters.AddWithValue("@MAXLENGTH", txtFieldLength.Text)
                    Else
                        CMD.Parameters.AddWithValue("@MAXLENGTH", DBNull.Value)
                    End If
                    Try
                        ' On success iCFUid holds the new UID, so the panel now refers to the
                        ' saved row.
                        iCFUid = CMD.ExecuteScalar
                    Catch ex As Exception
                        MsgBox(ex.Message)
                        ' A failure while dropping the column is shown but not retried. Both
                        ' messages appear, and the method exits without refreshing the grid.
                        Using dropCmd As New SqlCommand("Alter TABLE [" & cboTable.Text & "] DROP COLUMN " & txtFieldName.Text, cnLocal)
                            Try
                                dropCmd.ExecuteNonQuery()
                            Catch ex2 As Exception
                                MsgBox(ex2.Message)
                            End Try
                        End Using
                        Exit Sub
                    End Try
                End Using
        Else
            ' For an existing field only CAPTION and ITEMS change, which matches the fields
            ' EditRow leaves enabled.
            Using CMD As New SqlCommand("UPDATE CUSTOM_FIELDS SET CAPTION=@CAPTION, ITEMS = @ITEMS WHERE UID=@UID", cnLocal)
                CMD.Parameters.AddWithValue("@CAPTION", txtCaption.Text)
                CMD.Parameters.AddWithValue("@ITEMS", txtComboboxItems.Text)
                CMD.Parameters.AddWithValue("@UID", iCFUid)
                Try
                    CMD.ExecuteNonQuery()
                Catch ex As Exception
                    MsgBox(ex.Message)
                    Exit Sub
                End Try
            End Using
        End If
        ' The panel is hidden and the grid reloaded only after a successful insert or update;
        ' every error path above exits before reaching this line.
        lcgFieldDetails.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
        LoadCFGrid()
    End Sub

    Private Sub txtFieldLength_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtFieldLength.KeyPress
        ' Lets through digits and control keys such as Backspace; every other key is swallowed by
        ' setting Handled.
        If Char.IsNumber(e.KeyChar) = False Then
            If Char.IsControl(e.KeyChar) = False Then
                e.Handled = True
            End If
        End If
    End Sub

    Private Sub txtFieldName_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtFieldName.KeyPress
        ' Accepts letters, digits, underscore and control keys. Char.IsLetterOrDigit also accepts
        ' non-ASCII letters, which the OK handler later rejects.
        If Char.IsLetterOrDigit(e.KeyChar) Or CStr(e.KeyChar) = "_" Or Char.IsControl(e.KeyChar) Then
            e.Handled = False
        Else
            e.Handled = True
        End If
    End Sub

    Private Sub frmCustomFields_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Setting the index raises cboDataEntryForm_SelectedIndexChanged, which fills the table
        ' list and loads the grid for the first form when the window opens.
        cboDataEntryForm.SelectedIndex = 0
    End Sub
End Class
