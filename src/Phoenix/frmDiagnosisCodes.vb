' Maintains the DIAGNOSIS table in a DevExpress grid and lets the user import codes from an ICD-10
' search. A timer tick loads every diagnosis row, along with a count of the billing headers that
' reference its quick code, and binds them to the grid. Edits collect in that DataTable and are
' written back row by row as INSERT or UPDATE statements on save, after which the timer is
' re-armed to reload. Deletes go straight to the database and are refused for codes that billings
' use. The Save button's enabled state doubles as the unsaved-changes flag checked on close, and a
' collapsible search panel fills a second table from clsICD10Lookup and inserts the ticked codes
' not yet present.
Imports System.ComponentModel
Imports System.Data.SqlClient

Public Class frmDiagnosisCodes
    ''' <summary>
    ''' Rows bound to the main grid; replaced wholesale on each load, and the source of the change
    ''' set SaveChanges writes back.
    ''' </summary>
    Private tblDx As DataTable
    ''' <summary>
    ''' Result table of the last ICD-10 search, bound to the results grid and read by column name in
    ''' cmdAddToPhx_Click.
    ''' </summary>
    Private tblFindNewDX As DataTable

    ''' <summary>
    ''' Loading is deferred to the timer tick so the form can show before the query runs.
    ''' </summary>
    Private Sub frmDiagnosisCodes_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        tmrLoad.Enabled = True
    End Sub

    Private Sub tmrLoad_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles tmrLoad.Tick
        ' SUM(1) over the billing headers that list this code in any of DX1 to DX12 counts those
        ' headers; with no match SUM yields NULL, which ISNULL turns into 0. A header holding the
        ' code in both DX1 and DX4 is one row matched by the OR, so it adds 1, not 2.
        Dim strSql As String = "SELECT *, ISNULL((SELECT SUM(1) FROM BILLING_HEADER WHERE DX1 = DIAGNOSIS.QCODE "
        strSql &= "OR DX2 = DIAGNOSIS.QCODE OR DX3 = DIAGNOSIS.QCODE OR DX4 = DIAGNOSIS.QCODE OR DX5 = DIAGNOSIS.QCODE OR DX6 = DIAGNOSIS.QCODE "
        strSql &= "OR DX7 = DIAGNOSIS.QCODE OR DX8 = DIAGNOSIS.QCODE OR DX9 = DIAGNOSIS.QCODE OR DX10 = DIAGNOSIS.QCODE OR DX11 = DIAGNOSIS.QCODE "
        strSql &= "OR DX12 = DIAGNOSIS.QCODE), 0) AS BILL_COUNT FROM DIAGNOSIS"

        ' The timer acts as a one-shot: disabling it here means each enable (form load, save,
        ' import) runs exactly one reload.
        tmrLoad.Enabled = False

        ' Loaded into a fresh table and only swapped into tblDx on success, so a failed query
        ' leaves the previous grid data bound.
        Dim tblNew As New DataTable("DIAGNOSIS")

        Using cmSQL As New SqlCommand(strSql, cnLocal)
            Try
                Using drSql As SqlDataReader = cmSQL.ExecuteReader
                    tblNew.Load(drSql)
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
                Return
            End Try
        End Using
        tblDx = tblNew
        ' BILL_COUNT is computed and never written back; allowing nulls keeps rows added in the
        ' grid from being rejected on this column.
        tblDx.Columns("BILL_COUNT").AllowDBNull = True

        ' Columns are configured after binding because the view's columns come from the bound
        ' table.
        GridDx.DataSource = tblDx
        ' Hides the table's first column.
        viewDX.Columns(0).Visible = False
        ' Audit columns and the usage count are display-only here; InitNewRow fills the audit
        ' values, and the UPDATE never writes CREATED_BY or CREATED_ON.
        viewDX.Columns("CREATED_BY").OptionsColumn.ReadOnly = True
        viewDX.Columns("CREATED_ON").OptionsColumn.ReadOnly = True
        viewDX.Columns("MODIFIED_BY").OptionsColumn.ReadOnly = True
        viewDX.Columns("MODIFIED_ON").OptionsColumn.ReadOnly = True
        viewDX.Columns("BILL_COUNT").OptionsColumn.ReadOnly = True


        ' The same grey styling marks each read-only column.
        viewDX.Columns("CREATED_BY").AppearanceCell.BackColor = Color.FromArgb(250, 250, 250)
        viewDX.Columns("CREATED_BY").AppearanceCell.ForeColor = Color.FromArgb(100, 100, 100)
        viewDX.Columns("CREATED_BY").AppearanceHeader.ForeColor = Color.FromArgb(90, 90, 90)

        viewDX.Columns("CREATED_ON").AppearanceCell.BackColor = Color.FromArgb(250, 250, 250)
        viewDX.Columns("CREATED_ON").AppearanceCell.ForeColor = Color.FromArgb(100, 100, 100)
        viewDX.Columns("CREATED_ON").AppearanceHeader.ForeColor = Color.FromArgb(90, 90, 90)

        viewDX.Columns("MODIFIED_BY").AppearanceCell.BackColor = Color.FromArgb(250, 250, 250)
        viewDX.Columns("MODIFIED_BY").AppearanceCell.ForeColor = Color.FromArgb(100, 100, 100)
        viewDX.Columns("MODIFIED_BY").AppearanceHeader.ForeColor = Color.FromArgb(90, 90, 90)

        viewDX.Columns("MODIFIED_ON").AppearanceCell.BackColor = Color.FromArgb(250, 250, 250)
        viewDX.Columns("MODIFIED_ON").AppearanceCell.ForeColor = Color.FromArgb(100, 100, 100)
        viewDX.Columns("MODIFIED_ON").AppearanceHeader.ForeColor = Color.FromArgb(90, 90, 90)

        viewDX.Columns("BILL_COUNT").AppearanceCell.BackColor = Color.FromArgb(250, 250, 250)
        viewDX.Columns("BILL_COUNT").AppearanceCell.ForeColor = Color.FromArgb(100, 100, 100)
        viewDX.Columns("BILL_COUNT").AppearanceHeader.ForeColor = Color.FromArgb(90, 90, 90)

        viewDX.BestFitColumns()

        'Carry the last search term over into the grid's find filter.
        If txtSearchTerm.Text <> "" Then
            viewDX.FindFilterText = txtSearchTerm.Text
            txtSearchTerm.Text = ""
        End If

        ' A fresh load has no pending edits, so the dirty marker is cleared.
        cmdSave.Enabled = False
    End Sub

    Private Sub viewDX_RowUpdated(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.RowObjectEventArgs) Handles viewDX.RowUpdated
        Dim rowhandle As Integer = e.RowHandle

        If rowhandle <= -1 Then Return

        Dim intUID As Integer = viewDX.GetRowCellValue(rowhandle, "UID")

    End Sub

    Private Sub viewDX_RowDeleted(sender As Object, e As DevExpress.Data.RowDeletedEventArgs) Handles viewDX.RowDeleted
    End Sub

    ''' <summary>
    ''' Fires after the value is committed to the row; any change here marks the form dirty.
    ''' </summary>
    Private Sub viewDX_CellValueChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles viewDX.CellValueChanged
        'A QUICK CODE entered on a row without an ICD code is also used as its ICD code.
        If e.Column.FieldName = "QCODE" Then
            ' Example: typing "A01" as quick code on a row with an empty ICD code sets the ICD
            ' code to "A01" too, which also satisfies the second check in viewDX_ValidateRow.
            If Convert.ToString(viewDX.GetRowCellValue(e.RowHandle, "ICD_CODE")) = "" And Convert.ToString(e.Value) <> "" Then viewDX.SetRowCellValue(e.RowHandle, "ICD_CODE", e.Value)
        End If

        cmdSave.Enabled = True
    End Sub


    ''' <summary>
    ''' Enables Save as soon as typing starts, before the edit is committed.
    ''' </summary>
    Private Sub viewDX_CellValueChanging(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles viewDX.CellValueChanging
        cmdSave.Enabled = True
    End Sub

    ''' <summary>
    ''' Deletes the focused row in the database immediately, outside the Save batch, then removes it
    ''' from the grid.
    ''' </summary>
    Private Sub cmdDelete_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdDelete.Click
        Dim strQCode As String
        If viewDX.SelectedRowsCount > 0 Then
            strQCode = CType(viewDX.GetFocusedRowCellValue("QCODE"), String)
            If MsgBox("Are you sure you would like to permanently delete the diagnosis code " + strQCode + "?", MsgBoxStyle.YesNoCancel + MsgBoxStyle.DefaultButton3, "Confirm Delete") = MsgBoxResult.Yes Then
                ' Codes with BILL_COUNT above 0 are referenced by billing headers, so they are
                ' kept; the count shown is the one from the last load.
                If viewDX.GetFocusedRowCellValue("BILL_COUNT") > 0 Then
                    MsgBox("You cannot delete this diagnosis code as it has been used in " & viewDX.GetFocusedRowCellValue("BILL_COUNT") & " billings!", MsgBoxStyle.OkOnly, "You cannot delete diagnosis codes which have already been used")
                Else
                    ' The row is matched by UID; if the statement fails the grid row stays.
                    Using cmSQL As New SqlCommand("DELETE FROM DIAGNOSIS WHERE UID=@UID", cnLocal)
                        cmSQL.Parameters.AddWithValue("@UID", viewDX.GetFocusedRowCellValue("UID"))
                        Try
                            cmSQL.ExecuteNonQuery()
                        Catch ex As Exception
                            MsgBox(ex.Message)
                            Return
                        End Try
                    End Using

                    ' DeleteRow runs only after the database delete succeeds, so grid and database
                    ' stay in step.
                    viewDX.DeleteRow(viewDX.FocusedRowHandle)
                End If
            End If
        End If
    End Sub

    Private Sub cmdAdd_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdAdd.Click
        ' Starts a new grid row, which raises InitNewRow to fill its defaults.
        Call viewDX.AddNewRow()
    End Sub

    Private Sub viewDX_InitNewRow(sender As Object, e As DevExpress.XtraGrid.Views.Grid.InitNewRowEventArgs) Handles viewDX.InitNewRow
        ' Defaults for a new row: both audit names from the signed-in user label, both timestamps
        ' now, MOD_REQUIRED 0, and BILL_COUNT 0 so the delete check treats the code as unused.
        Call viewDX.SetRowCellValue(e.RowHandle, "CREATED_BY", frmMain2.lblCurrentUser.Text)
        Call viewDX.SetRowCellValue(e.RowHandle, "MODIFIED_BY", frmMain2.lblCurrentUser.Text)
        Call viewDX.SetRowCellValue(e.RowHandle, "CREATED_ON", Now)
        Call viewDX.SetRowCellValue(e.RowHandle, "MODIFIED_ON", Now)
        Call viewDX.SetRowCellValue(e.RowHandle, "MOD_REQUIRED", 0)
        Call viewDX.SetRowCellValue(e.RowHandle, "BILL_COUNT", 0)
    End Sub

    ''' <summary>
    ''' Save stays enabled when SaveChanges returns False, so the form still counts as dirty.
    ''' </summary>
    Private Sub cmdSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdSave.Click
        If SaveChanges() Then
            cmdSave.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Writes each added or modified row of tblDx to DIAGNOSIS, then triggers a reload; returns
    ''' False at the first failing statement.
    ''' </summary>
    Private Function SaveChanges() As Boolean
        Dim tblChanged As DataTable
        Dim drChanged As DataRow

        Dim strSql As String

        ' Commits the open cell editor and the focused row into tblDx first; without this the last
        ' edit would be missing from GetChanges.
        Call viewDX.CloseEditor()
        Call viewDX.UpdateCurrentRow()

        ' Nothing when no row has pending changes; then no statements run, but the reload still
        ' happens and True is returned.
        tblChanged = tblDx.GetChanges

        If tblChanged IsNot Nothing Then
            ' Select() with no filter returns current rows, so rows removed from the table are not
            ' visited; deletes were already sent by cmdDelete_Click.
            For Each drChanged In tblDx.Select()
                Using cmSQL As New SqlCommand
                    strSql = ""

                    Select Case drChanged.RowState
                        Case DataRowState.Added
                            strSql = "INSERT INTO DIAGNOSIS ([QCODE],[DESCRIPTION],[OFFICIAL_DESCRIPTION],[ICD_CODE],[MOD_REQUIRED],[START_DATE]"
                            strSql &= ",[EXPIRATION_DATE],[CREATED_BY],[CREATED_ON],[MODIFIED_BY],[MODIFIED_ON])"
                            strSql &= " VALUES (@QCODE,@DESCRIPTION,@OFFICIAL_DESCRIPTION,@ICD_CODE,@MOD_REQUIRED,"
                            strSql &= " @START_DATE,@EXPIRATION_DATE,@CREATED_BY,@CREATED_ON,@MODIFIED_BY,@MODIFIED_ON)"

                            cmSQL.Parameters.AddWithValue("@QCODE", Convert.ToString(drChanged("QCODE")))
                            cmSQL.Parameters.AddWithValue("@DESCRIPTION", Convert.ToString(drChanged("DESCRIPTION")))
                            cmSQL.Parameters.AddWithValue("@OFFICIAL_DESCRIPTION", Convert.ToString(drChanged("OFFICIAL_DESCRIPTION")))
                            cmSQL.Parameters.AddWithValue("@ICD_CODE", Convert.ToString(drChanged("ICD_CODE")))
                            cmSQL.Parameters.AddWithValue("@MOD_REQUIRED", drChanged("MOD_REQUIRED"))

                            ' IsDate rejects DBNull and non-date values, so an empty start or
                            ' expiration date is stored as NULL.
                            If IsDate(drChanged("START_DATE")) Then
                                cmSQL.Parameters.AddWithValue("@START_DATE", drChanged("START_DATE"))
                            Else
                                cmSQL.Parameters.AddWithValue("@START_DATE", DBNull.Value)
                            End If

                            If IsDate(drChanged("EXPIRATION_DATE")) Then
                                cmSQL.Parameters.AddWithValue("@EXPIRATION_DATE", drChanged("EXPIRATION_DATE"))
                            Else
                                cmSQL.Parameters.AddWithValue("@EXPIRATION_DATE", DBNull.Value)
                            End If

                            cmSQL.Parameters.AddWithValue("@CREATED_BY", Convert.ToString(drChanged("CREATED_BY")))

                            ' Missing audit timestamps fall back to the current time.
                            If IsDate(drChanged("CREATED_ON")) Then
                                cmSQL.Parameters.AddWithValue("@CREATED_ON", drChanged("CREATED_ON"))
                            Else
                                cmSQL.Parameters.AddWithValue("@CREATED_ON", Now)
                            End If

                            cmSQL.Parameters.AddWithValue("@MODIFIED_BY", Convert.ToString(drChanged("MODIFIED_BY")))

                            If IsDate(drChanged("MODIFIED_ON")) Then
                                cmSQL.Parameters.AddWithValue("@MODIFIED_ON", drChanged("MODIFIED_ON"))
                            Else
                                cmSQL.Parameters.AddWithValue("@MODIFIED_ON", Now)
                            End If

                        ' Matches on UID; CREATED_BY and CREATED_ON are left out, so the stored
                        ' creation audit is untouched.
                        Case DataRowState.Modified
                            'Perform Updates on records.
                            strSql = "UPDATE [DIAGNOSIS] SET [QCODE] = @QCODE,[DESCRIPTION] = @DESCRIPTION,[OFFICIAL_DESCRIPTION] = @OFFICIAL_DESCRIPTION"
                            strSql &= ",[ICD_CODE] = @ICD_CODE,[MOD_REQUIRED] = @MOD_REQUIRED,[START_DATE] = @START_DATE,"
                            strSql &= "[EXPIRATION_DATE] = @EXPIRATION_DATE,[MODIFIED_BY] = @MODIFIED_BY,[MODIFIED_ON] = @MODIFIED_ON WHERE UID=@UID"

                            cmSQL.Parameters.AddWithValue("@QCODE", Convert.ToString(drChanged("QCODE")))
                            cmSQL.Parameters.AddWithValue("@DESCRIPTION", Convert.ToString(drChanged("DESCRIPTION")))
                            cmSQL.Parameters.AddWithValue("@OFFICIAL_DESCRIPTION", Convert.ToString(drChanged("OFFICIAL_DESCRIPTION")))
                            cmSQL.Parameters.AddWithValue("@ICD_CODE", Convert.ToString(drChanged("ICD_CODE")))
                            cmSQL.Parameters.AddWithValue("@MOD_REQUIRED", drChanged("MOD_REQUIRED"))

                            If IsDate(drChanged("START_DATE")) Then
                                cmSQL.Parameters.AddWithValue("@START_DATE", drChanged("START_DATE"))
                            Else
                                cmSQL.Parameters.AddWithValue("@START_DATE", DBNull.Value)
                            End If

                            If IsDate(drChanged("EXPIRATION_DATE")) Then
                                cmSQL.Parameters.AddWithValue("@EXPIRATION_DATE", drChanged("EXPIRATION_DATE"))
                            Else
                                cmSQL.Parameters.AddWithValue("@EXPIRATION_DATE", DBNull.Value)
                            End If

                            cmSQL.Parameters.AddWithValue("@MODIFIED_BY", Convert.ToString(drChanged("MODIFIED_BY")))

                            If IsDate(drChanged("MODIFIED_ON")) Then
                                cmSQL.Parameters.AddWithValue("@MODIFIED_ON", drChanged("MODIFIED_ON"))
                            Else
                                cmSQL.Parameters.AddWithValue("@MODIFIED_ON", Now)
                            End If

                            cmSQL.Parameters.AddWithValue("@UID", drChanged("UID"))

                        Case DataRowState.Deleted
                            'Do nothing for this state.
                    End Select

                    ' Rows in any other state leave strSql empty and send nothing.
                    If strSql <> "" Then
                        Try
                            cmSQL.Connection = cnLocal
                            cmSQL.CommandText = strSql
                            cmSQL.ExecuteNonQuery()
                            ' Each row is accepted right after its own statement succeeds, so if
                            ' the third of five rows fails, only the first two are marked saved
                            ' and the rest stay pending for the next attempt.
                            drChanged.AcceptChanges()
                        Catch ex As Exception
                            MsgBox(ex.Message)
                            Return False
                        End Try
                    End If
                End Using

            Next
        End If

        ' Besides calling LoadDxCodesAsync, the timer is re-armed so its tick reloads tblDx,
        ' giving new rows their UIDs and counts from the database.
        Call LoadDxCodesAsync()
        tmrLoad.Enabled = True
        ' A failed statement returns False above, before the reload, so unsaved edits are kept
        ' and Save stays enabled.
        Return True
    End Function

    ''' <summary>
    ''' The Save button's enabled state is the dirty flag; with it off the form closes without
    ''' asking.
    ''' </summary>
    Private Sub frmDiagnosisCodes_Closing(ByVal sender As Object, ByVal e As CancelEventArgs) Handles MyBase.Closing
        Dim intCloseConfirm As Integer

        If cmdSave.Enabled Then
            intCloseConfirm = MsgBox("You have unsaved changes to your diagnosis codes. Would you like to save those changes now?" + vbCrLf + "Yes - Save Changes before closing" + vbCrLf + "No - Close anyway, ignoring all changes made" + vbCrLf + "Cancel - Do not close this screen yet", MsgBoxStyle.YesNoCancel + MsgBoxStyle.DefaultButton3, "Unsaved Changes Detected")

            Select Case intCloseConfirm
                Case MsgBoxResult.Yes
                    ' Yes saves first and keeps the form open if the save fails.
                    If Not SaveChanges() Then e.Cancel = True
                    Return
                Case MsgBoxResult.No
                    'Just continue with form closing
                    Return
                ' Cancel, or dismissing the dialog, keeps the form open.
                Case Else
                    e.Cancel = True
            End Select

        End If

    End Sub

    ''' <summary>
    ''' Rejects a quick code edit when another DIAGNOSIS row already holds that code.
    ''' </summary>
    Private Sub viewDX_ValidatingEditor(sender As Object, e As DevExpress.XtraEditors.Controls.BaseContainerValidateEditorEventArgs) Handles viewDX.ValidatingEditor
        Dim intCurrentUID As Integer
        Dim intMatches As Integer

        If viewDX.FocusedColumn.FieldName = "QCODE" Then
            ' Unchanged values skip the lookup.
            If e.Value <> Convert.ToString(viewDX.GetFocusedRowCellValue("QCODE")) Then
                intCurrentUID = viewDX.GetFocusedRowCellValue("UID")
                intMatches = 0

                ' Excluding the row's own UID keeps the check from matching the row being edited.
                Using cmSQL As New SqlCommand("SELECT COUNT(1) FROM DIAGNOSIS WHERE QCODE=@QCODE AND UID <> @UID", cnLocal)
                    cmSQL.Parameters.AddWithValue("@QCODE", e.Value)
                    cmSQL.Parameters.AddWithValue("@UID", intCurrentUID)
                    Try
                        Using drExisting = cmSQL.ExecuteReader()
                            While drExisting.Read
                                intMatches = drExisting(0)
                            End While
                        End Using
                    Catch ex As Exception
                        ' On a query error the count stays 0 and the edit is accepted.
                        MsgBox(ex.Message)
                    End Try
                End Using

                If intMatches > 0 Then
                    e.Valid = False
                    e.ErrorText = "The Quick Code " & e.Value & " has already been used in the Diagnosis Table. Please select a unique value. "
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' A row is refused until it has both a quick code and an ICD code; the quick code is checked
    ''' first, so only one message shows at a time.
    ''' </summary>
    Private Sub viewDX_ValidateRow(sender As Object, e As DevExpress.XtraGrid.Views.Base.ValidateRowEventArgs) Handles viewDX.ValidateRow
        If Convert.ToString(viewDX.GetFocusedRowCellValue("QCODE")) = "" Then
            e.Valid = False
            e.ErrorText = "The Quick Code is a required field. Please indert a unique quick code. Usually this is the same as the ICD code. "
        ElseIf Convert.ToString(viewDX.GetFocusedRowCellValue("ICD_CODE")) = "" Then
            e.Valid = False
            e.ErrorText = "You forgot to enter an ICD code"
        End If
    End Sub


    ''' <summary>
    ''' Opens the search panel with an empty term, which disables the Search button through
    ''' EditValueChanged.
    ''' </summary>
    Private Sub cmdSearchNIH_Click(sender As Object, e As EventArgs) Handles cmdSearchNIH.Click
        tblFindNewDX = New DataTable
        ' Plain row selection until a search produces results; SearchNIH switches to check boxes.
        viewResults.OptionsSelection.MultiSelectMode = DevExpress.XtraGrid.Views.Grid.GridMultiSelectMode.RowSelect
        txtSearchTerm.Text = ""
        splitSearchNIH.Collapsed = False
    End Sub

    Private Sub cmdClose_Click(sender As Object, e As EventArgs) Handles cmdClose.Click
        splitSearchNIH.Collapsed = True
    End Sub

    Private Sub cmdSearch_Click(sender As Object, e As EventArgs) Handles cmdSearch.Click
        Call SearchNIH()
    End Sub

    Private Sub txtSearchTerm_EditValueChanged(sender As Object, e As EventArgs) Handles txtSearchTerm.EditValueChanged
        If txtSearchTerm.Text = "" Then
            cmdSearch.Enabled = False
        Else
            cmdSearch.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Enter runs the same search as the Search button.
    ''' </summary>
    Private Sub txtSearchTerm_KeyDown(sender As Object, e As KeyEventArgs) Handles txtSearchTerm.KeyDown
        If e.KeyCode = Keys.Enter Then Call SearchNIH()
    End Sub

    Private Sub SearchNIH()
        If txtSearchTerm.Text <> "" Then
            Dim objLookup As clsICD10Lookup = New clsICD10Lookup

            ' The lookup result's first two columns are renamed so cmdAddToPhx_Click can read them
            ' as CODE and DESCRIPTION whatever the lookup named them.
            tblFindNewDX = objLookup.SearchICD10(txtSearchTerm.Text, 500)
            tblFindNewDX.Columns(0).ColumnName = "CODE"
            tblFindNewDX.Columns(1).ColumnName = "DESCRIPTION"
            gridResults.DataSource = tblFindNewDX
            viewResults.BestFitColumns()
            ' Check-box selection with every row preselected, so the user unticks the results not
            ' wanted.
            viewResults.OptionsSelection.MultiSelectMode = DevExpress.XtraGrid.Views.Grid.GridMultiSelectMode.CheckBoxRowSelect
            Call viewResults.SelectAll()
        End If
    End Sub

    ''' <summary>
    ''' Inserts each ticked search result as a new diagnosis code, using the ICD code as both quick
    ''' code and ICD code.
    ''' </summary>
    Private Sub cmdAddToPhx_Click(sender As Object, e As EventArgs) Handles cmdAddToPhx.Click
        Dim strSql As String

        ' IF NOT EXISTS makes a result whose code is already a quick code insert nothing, so
        ' repeating an import creates no duplicates.
        strSql = "IF NOT EXISTS(SELECT QCODE FROM [DIAGNOSIS] WHERE QCODE=@QCODE) INSERT INTO [DIAGNOSIS] ([QCODE],[DESCRIPTION],[OFFICIAL_DESCRIPTION],[ICD_CODE],[MOD_REQUIRED],[CREATED_BY],[CREATED_ON],[MODIFIED_BY],[MODIFIED_ON])"
        strSql &= " VALUES (@QCODE,@DESCRIPTION,@OFFICIAL_DESCRIPTION,@ICD_CODE,@MOD_REQUIRED,@CREATED_BY,@CREATED_ON,@MODIFIED_BY,@MODIFIED_ON)"
        For i = 0 To viewResults.DataRowCount - 1
            If viewResults.IsRowSelected(i) Then
                Using cmRI As New SqlCommand(strSql, cnLocal)
                    cmRI.Parameters.AddWithValue("@QCODE", Convert.ToString(viewResults.GetRowCellValue(i, "CODE")))
                    ' DESCRIPTION keeps at most 80 characters while OFFICIAL_DESCRIPTION gets the
                    ' full text: a 95-character result stores its first 80 characters in
                    ' DESCRIPTION and all 95 in OFFICIAL_DESCRIPTION.
                    If Convert.ToString(viewResults.GetRowCellValue(i, "DESCRIPTION")).Length > 80 Then
                        cmRI.Parameters.AddWithValue("@DESCRIPTION", Convert.ToString(viewResults.GetRowCellValue(i, "DESCRIPTION").Substring(0, 80)))
                    Else
                        cmRI.Parameters.AddWithValue("@DESCRIPTION", Convert.ToString(viewResults.GetRowCellValue(i, "DESCRIPTION")))
                    End If
                    cmRI.Parameters.AddWithValue("@OFFICIAL_DESCRIPTION", Convert.ToString(viewResults.GetRowCellValue(i, "DESCRIPTION")))
                    cmRI.Parameters.AddWithValue("@ICD_CODE", Convert.ToString(viewResults.GetRowCellValue(i, "CODE")))
                    cmRI.Parameters.AddWithValue("@MOD_REQUIRED", 0)
                    cmRI.Parameters.AddWithValue("@CREATED_BY", frmMain2.lblCurrentUser.Text)
                    cmRI.Parameters.AddWithValue("@CREATED_ON", Now)
                    cmRI.Parameters.AddWithValue("@MODIFIED_BY", frmMain2.lblCurrentUser.Text)
                    cmRI.Parameters.AddWithValue("@MODIFIED_ON", Now)
                    Try
                        cmRI.ExecuteNonQuery()
                    Catch ex As Exception
                        ' A failing row shows its error and the loop goes on with the remaining
                        ' rows.
                        MsgBox(ex.Message)
                    End Try
                End Using
            End If
        Next

        splitSearchNIH.Collapsed = True
        tblFindNewDX.Clear()

        ' The reload tick finds the search term still in txtSearchTerm and applies it as the
        ' grid's find filter, so the imported codes show up filtered by that term.
        tmrLoad.Enabled = True
    End Sub

    ''' <summary>
    ''' Escape closes the search panel, F2 saves only when changes are pending, and Insert adds a
    ''' row while Add is enabled.
    ''' </summary>
    Private Sub frmDiagnosisCodes_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.Escape
                cmdClose_Click(sender, e)
            Case Keys.F2
                If cmdSave.Enabled = True Then cmdSave_Click(sender, e)
            Case Keys.Insert
                If cmdAdd.Enabled Then cmdAdd_Click(sender, e)
            Case Keys.None
                cmdAddToPhx_Click(sender, e)
        End Select
    End Sub


End Class
