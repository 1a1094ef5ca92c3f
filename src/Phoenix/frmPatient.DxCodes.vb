' Loads the diagnosis rows of the case chosen in lupCaseQCode into an editable grid, lets the user
' pick codes through a searchable lookup, reorder rows and delete them, and then validates the
' rows and writes them back to CASE_DX. tblCaseDxCodes is shared by FillDxCodes, the grid handlers
' and SaveDxList. g_tblDxCodes is the lookup keyed by code, used to check codes and fill
' descriptions. While blnLoadingValues is True, viewDx_CellValueChanged ignores changes, so code
' that writes values sets the flag around its writes. The file also builds the accordion
' navigation by walking the patient layout groups.
Imports DevExpress.XtraEditors
Imports DevExpress.Data.Filtering
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraLayout.Customization
Imports DevExpress.XtraLayout

Imports DevExpress.Utils
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.Data

Imports Newtonsoft.Json

Partial Public Class frmPatient
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Replaces tblCaseDxCodes with a new table, binds it to gridDx and sets up the columns.
    ''' blnLoadingValues stays True for the whole load so the cell-change handler does not react to
    ''' the rows being loaded.
    ''' </summary>
    Private Sub FillDxCodes()

        blnLoadingValues = True

        ' case_dx joined with diagnosis
        tblCaseDxCodes = New DataTable("DIAGNOSIS")

        ' The inner join drops any CASE_DX row whose CODE has no matching DIAGNOSIS.QCODE, so such
        ' rows never reach the grid and are never saved back.
        Using cmdSelDiag As New SqlClient.SqlCommand("SELECT CASE_DX.UID, " _
                                                     & "CASE_DX.SORT_ORDER, " _
                                                     & "CASE_DX.CODE, " _
                                                     & "DIAGNOSIS.DESCRIPTION, " _
                                                     & "CASE_DX.ONSET, " _
                                                     & "CASE_DX.EXPIRATION " _
                                                     & "FROM CASE_DX INNER JOIN DIAGNOSIS ON " _
                                                     & "CASE_DX.CODE = DIAGNOSIS.QCODE WHERE CASEID=@CASEUID " _
                                                     & "ORDER BY SORT_ORDER", cnLocal)

            ' The case key comes from the case lookup's current EditValue, so that lookup must
            ' already hold the wanted case before this runs.
            cmdSelDiag.Parameters.AddWithValue("@CaseUID", lupCaseQCode.EditValue)

            Try

                ' Execute the query with a datareader
                Using drDiag As SqlClient.SqlDataReader = cmdSelDiag.ExecuteReader()

                    ' now load it into table 
                    tblCaseDxCodes.Load(drDiag)

                End Using

            Catch ex As Exception

                ' On a load error the flag is reset before leaving, so later grid edits still
                ' enable saving. tblCaseDxCodes is left as the new, empty table that is not bound
                ' to the grid.
                MsgBox(ex.Message)
                blnLoadingValues = False
                Exit Sub

            End Try

        End Using

        ' The loaded UID column can arrive read-only and auto-incrementing. These settings let new
        ' rows carry the -1 marker and let SaveDxList write the identity value back. Clearing the
        ' primary key allows several unsaved rows to share -1.
        tblCaseDxCodes.Columns("UID").AutoIncrement = False
        tblCaseDxCodes.Columns("UID").ReadOnly = False
        tblCaseDxCodes.Columns("UID").DefaultValue = -1
        tblCaseDxCodes.PrimaryKey = Nothing


        ' PopulateColumns creates the grid columns from tblCaseDxCodes. The settings below then
        ' tune the columns by field name.
        gridDx.DataSource = tblCaseDxCodes
        viewDx.PopulateColumns()
        viewDx.Columns("UID").Visible = False
        viewDx.Columns("ONSET").Width = 100
        viewDx.Columns("ONSET").OptionsColumn.FixedWidth = True
        viewDx.Columns("EXPIRATION").Width = 100
        viewDx.Columns("EXPIRATION").OptionsColumn.FixedWidth = True
        ' CODE is edited through the replupDX lookup, whose handlers appear further down in this
        ' file.
        viewDx.Columns("CODE").ColumnEdit = replupDX
        viewDx.Columns("SORT_ORDER").Visible = False
        ' SORT_ORDER is hidden but still drives the row order, so the visible order is the stored
        ' order until SaveDxList renumbers it.
        viewDx.Columns("SORT_ORDER").SortOrder = DevExpress.Data.ColumnSortOrder.Ascending
        ' DESCRIPTION is never typed by the user; viewDx_CellValueChanged fills it from
        ' g_tblDxCodes whenever CODE changes.
        viewDx.Columns("DESCRIPTION").OptionsColumn.ReadOnly = True
        viewDx.Columns("DESCRIPTION").OptionsColumn.AllowEdit = False

        ' The button columns are added only when the view does not already have them, so calling
        ' this method again does not add duplicates.
        If viewDx.Columns.ColumnByFieldName("colMoveUp") Is Nothing Then
            ' create repositoryitem for up button
            repMoveUp = New RepositoryItemButtonEdit
            ' With the text editor hidden, the cell shows only the single glyph button whose
            ' caption is the arrow. Adding the item to gridDx.RepositoryItems registers it with
            ' the grid.
            repMoveUp.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
            repMoveUp.Buttons.Clear()
            repMoveUp.Buttons.Add(New EditorButton(ButtonPredefines.Glyph))
            repMoveUp.Buttons(0).Caption = "▲"
            gridDx.RepositoryItems.Add(repMoveUp)

            ' create new column for line up button
            Dim colMoveUp As New GridColumn()
            With colMoveUp
                .Name = "colMoveUp"
                .FieldName = "colMoveUp"
                ' The column is unbound and holds no data; it exists only to host the button
                ' editor. Sorting is turned off so the button columns cannot reorder rows.
                .UnboundType = DevExpress.Data.UnboundColumnType.Object
                .Caption = ""
                .Width = 25
                .ColumnEdit = repMoveUp
                .OptionsColumn.AllowEdit = True
                .OptionsColumn.AllowFocus = True
                .OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.False
                .OptionsColumn.ShowCaption = False
                .OptionsColumn.FixedWidth = True
                .Visible = True
            End With
            viewDx.Columns.Add(colMoveUp)

            ' create repositoryitem for down button
            repMoveDown = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
            repMoveDown.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
            repMoveDown.Buttons.Clear()
            repMoveDown.Buttons.Add(New EditorButton(ButtonPredefines.Glyph))
            repMoveDown.Buttons(0).Caption = "▼"
            gridDx.RepositoryItems.Add(repMoveDown)

            ' create new column for line down button
            Dim colMoveDown As New GridColumn()
            With colMoveDown
                .Name = "colMoveDown"
                .FieldName = "colMoveDown"
                .UnboundType = DevExpress.Data.UnboundColumnType.Object
                .Caption = ""
                .Width = 25
                .ColumnEdit = repMoveDown
                .OptionsColumn.AllowEdit = True
                .OptionsColumn.AllowFocus = True
                .OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.False
                .OptionsColumn.ShowCaption = False
                .OptionsColumn.FixedWidth = True
                .Visible = True
            End With
            viewDx.Columns.Add(colMoveDown)


            ' create repositoryitem for delete button
            repDelete = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
            repDelete.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
            repDelete.Buttons.Clear()
            repDelete.Buttons.Add(New EditorButton(ButtonPredefines.Glyph))
            repDelete.Buttons(0).Caption = "✕"
            gridDx.RepositoryItems.Add(repDelete)

            ' create new column for line delete button
            Dim colDelete As New GridColumn()
            With colDelete
                .Name = "colDelete"
                .FieldName = "colDelete"
                .UnboundType = DevExpress.Data.UnboundColumnType.Object
                .Caption = ""
                .Width = 25
                .ColumnEdit = repDelete
                .OptionsColumn.AllowEdit = True
                .OptionsColumn.AllowFocus = True
                .OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.False
                .OptionsColumn.ShowCaption = False
                .OptionsColumn.FixedWidth = True
                .Visible = True
            End With
            viewDx.Columns.Add(colDelete)

        End If

        ' Sizes the columns to their content after all columns are set up. The columns marked
        ' FixedWidth keep their set widths.
        viewDx.BestFitColumns()
        blnLoadingValues = False

    End Sub

    ''' <summary>
    ''' Returns False when there is no valid case, when a row fails validation, or when any database
    ''' command fails. It returns True when no rows were ever loaded or when every command
    ''' succeeded. The steps run in this order: validate all rows, renumber the sort order, delete,
    ''' then insert and update.
    ''' </summary>
    Private Function SaveDxList() As Boolean

        ' A negative case value is rejected before anything is written.
        If lupCaseQCode.EditValue < 0 Then Return False

        ' ..not if you haven't loaded them yet
        If tblCaseDxCodes Is Nothing Then Return True

        ' Commits any open cell edit into its DataRow, so the checks below see what the user just
        ' typed.
        viewDx.CloseEditor()
        viewDx.UpdateCurrentRow()

        ' first - valiate them all
        For Each objRow As DataRow In tblCaseDxCodes.Rows

            ' A row in the Deleted state cannot be read through its current version, so deleted
            ' rows are skipped here and handled separately below.
            If objRow.RowState = DataRowState.Deleted Then
                Continue For
            End If

            Dim strCODE As String = Convert.ToString(objRow("CODE")).Trim

            ' see if this code exists in the GLOBAL table
            If strCODE <> "" AndAlso g_tblDxCodes.Rows.Find(strCODE) Is Nothing Then
                MsgBox("The diagnosis code '" & strCODE & "' does not exist. Please correct this code before continuing!", MsgBoxStyle.OkOnly, "Diagnosis not found")
                Return False
            End If

            ' Dates are optional. A blank date passes here and is written as NULL, because IsDate
            ' fails on the blank value in the commands below.
            If Convert.ToString(objRow("ONSET")).Trim <> "" Then
                If Not IsDate(objRow("ONSET")) Then
                    MsgBox("The Onset Date for diagnosis code '" & strCODE & "' does not appear to be a valid date. Please correct this date or remove it before continuing!", MsgBoxStyle.OkOnly, "Onset Date Invalid")
                    Return False
                End If
            End If

            If Convert.ToString(objRow("EXPIRATION")).Trim <> "" Then
                If Not IsDate(objRow("EXPIRATION")) Then
                    MsgBox("The Expiration Date for diagnosis code '" & strCODE & "' does not appear to be a valid date. Please correct this date or remove it before continuing!", MsgBoxStyle.OkOnly, "Expiration Date Invalid")
                    Return False
                End If
            End If

        Next

        ' now, renumber SORT_ORDER in view order
        Dim iTopIndex As Integer = 0
        ' Select skips Deleted rows, so only surviving rows are numbered, from 0 with no
        ' gaps. For example, after deleting one of four rows, the other three get 0, 1 and 2.
        For Each row As DataRow In tblCaseDxCodes.Select("", "SORT_ORDER")
            row.Item("SORT_ORDER") = iTopIndex
            iTopIndex = iTopIndex + 1
        Next

        ' A failed command does not stop the save; the other rows are still written, and only the
        ' final AcceptChanges is skipped, so unsaved changes stay pending for another try.
        Dim blnSaveFailed As Boolean = False
        ' delete any deleted rows from the tables
        Dim rows As DataRow() = tblCaseDxCodes.Select(Nothing, Nothing, DataViewRowState.Deleted)
        For i As Integer = 0 To rows.Length - 1
            Dim rowDeleted As DataRow = rows(i)
            Dim iToDelete As Integer = Convert.ToInt32(rowDeleted("UID", DataRowVersion.Original))
            ' A deleted row whose original UID is not positive has no CASE_DX record behind it, so
            ' no DELETE is sent for it.
            If iToDelete > 0 Then
                Using cmdDelete As New SqlClient.SqlCommand("DELETE FROM CASE_DX WHERE UID=@UID", cnLocal)
                    cmdDelete.Parameters.AddWithValue("@UID", iToDelete)
                    Try
                        cmdDelete.ExecuteNonQuery()
                    Catch ex As Exception
                        MsgBox(ex.Message)
                        blnSaveFailed = True
                    End Try
                End Using
            End If
        Next

        For Each objRow As DataRow In tblCaseDxCodes.Rows

            If objRow.RowState = DataRowState.Deleted Then
                Continue For
            End If

            Dim strCODE As String = Convert.ToString(objRow("CODE")).Trim
            If strCODE = "" Then
                Continue For
            End If

            ' A row that still carries the -1 marker (or any UID of zero or less) is inserted,
            ' whatever its RowState says. Other rows follow their RowState, and Unchanged rows
            ' match no case and send no command.
            Select Case If(Convert.ToInt32(objRow("UID")) <= 0, DataRowState.Added, objRow.RowState)
                Case DataRowState.Added

                    ' insert  case dx code
                    Using cmdInsert As New SqlClient.SqlCommand("INSERT INTO CASE_DX (CODE, PTID, CASEID, ONSET, EXPIRATION, SORT_ORDER) VALUES (@CODE, @PTID, @CASEID, @ONSET, @EXPIRATION, @SORT_ORDER); SELECT SCOPE_IDENTITY()", cnLocal)
                        cmdInsert.Parameters.AddWithValue("@CODE", objRow("CODE"))
                        cmdInsert.Parameters.AddWithValue("@PTID", iPtUID)
                        cmdInsert.Parameters.AddWithValue("@CASEID", lupCaseQCode.EditValue)
                        cmdInsert.Parameters.AddWithValue("@ONSET", If(IsDate(objRow("ONSET")), objRow("ONSET"), DBNull.Value))
                        cmdInsert.Parameters.AddWithValue("@EXPIRATION", If(IsDate(objRow("EXPIRATION")), objRow("EXPIRATION"), DBNull.Value))
                        cmdInsert.Parameters.AddWithValue("@SORT_ORDER", objRow("SORT_ORDER"))
                        Try
                            ' SCOPE_IDENTITY() returns the new CASE_DX UID, which is then stored
                            ' on the row so later saves update this record instead of inserting it
                            ' again.
                            Dim intScope As Integer = cmdInsert.ExecuteScalar
                            blnLoadingValues = True
                            objRow("UID") = intScope
                            blnLoadingValues = False
                            ' Each inserted row is marked unchanged at once, so if a later row
                            ' fails, a retry does not insert this row a second time.
                            objRow.AcceptChanges()
                        Catch ex As Exception
                            MsgBox(ex.Message)
                            blnSaveFailed = True
                        End Try
                    End Using

                ' This branch writes every editable field, including the SORT_ORDER value that was
                ' renumbered above, keyed by the existing UID.
                Case DataRowState.Modified

                    ' update CASE_DX CODE
                    Using cmdUpdate As New SqlClient.SqlCommand("UPDATE CASE_DX SET " _
                                                                & "CODE=@CODE, " _
                                                                & "ONSET=@ONSET, " _
                                                                & "EXPIRATION=@EXPIRATION, " _
                                                                & "SORT_ORDER=@SORT_ORDER " _
                                                                & "WHERE UID=@UID", cnLocal)
                        cmdUpdate.Parameters.AddWithValue("@CODE", objRow("CODE"))
                        cmdUpdate.Parameters.AddWithValue("@ONSET", If(IsDate(objRow("ONSET")), objRow("ONSET"), DBNull.Value))
                        cmdUpdate.Parameters.AddWithValue("@EXPIRATION", If(IsDate(objRow("EXPIRATION")), objRow("EXPIRATION"), DBNull.Value))
                        cmdUpdate.Parameters.AddWithValue("@SORT_ORDER", objRow("SORT_ORDER"))
                        cmdUpdate.Parameters.AddWithValue("@UID", objRow("UID"))
                        Try
                            cmdUpdate.ExecuteNonQuery()
                        Catch ex As Exception
                            MsgBox(ex.Message)
                            blnSaveFailed = True
                        End Try
                    End Using

            End Select

        Next

        ' After any failure the table keeps its pending changes. Deleted rows are sent again on
        ' the next save, and DELETE by UID has no further effect for a record already removed.
        If blnSaveFailed Then Return False

        tblCaseDxCodes.AcceptChanges()

        Return True

    End Function

    ''' <summary>
    ''' MoveRow is given -1 to move a row up and 1 to move it down. The save button follows
    ''' blnCanSave, not simply enabled.
    ''' </summary>
    Private Sub repMoveUp_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles repMoveUp.ButtonClick
        MoveRow(-1, viewDx)
        cmdSave.Enabled = blnCanSave
    End Sub
    Private Sub repMoveDown_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles repMoveDown.ButtonClick
        MoveRow(1, viewDx)
        cmdSave.Enabled = blnCanSave
    End Sub
    ''' <summary>
    ''' A negative handle means no data row is focused, for example the new-item row, so there is
    ''' nothing to delete. DeleteRow marks the DataRow as Deleted, and SaveDxList later sends the
    ''' DELETE for it.
    ''' </summary>
    Private Sub repDelete_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles repDelete.ButtonClick
        Dim iRow As Integer = viewDx.FocusedRowHandle
        If iRow < 0 Then Exit Sub
        If XtraMessageBox.Show("Delete this row?", "Confirm", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            viewDx.DeleteRow(iRow)
            cmdSave.Enabled = blnCanSave
        End If
    End Sub

    ''' <summary>
    ''' Text typed into the lookup that matches no entry is taken as value -1. Setting Handled tells
    ''' the lookup the new value was dealt with, so the edit is accepted.
    ''' </summary>
    Private Sub replupDX_ProcessNewValue(sender As Object, e As ProcessNewValueEventArgs)
        Dim luDx As LookUpEdit = TryCast(sender, LookUpEdit)
        If luDx IsNot Nothing Then luDx.EditValue = -1
        e.Handled = True
    End Sub
    ''' <summary>
    ''' iOR holds the focused row's visible index, or stays -1 when the new-item row is focused.
    ''' That index, or -2 for the Ctrl+E case, is passed to frmTransactionCodes.
    ''' </summary>
    Private Sub replupDX_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs)
        Dim iOR As Integer = -1
        Select Case e.KeyCode
            Case Keys.F3
                'open popup and reset search field
                Dim luDx As LookUpEdit = TryCast(viewDx.ActiveEditor, LookUpEdit)
                If (luDx IsNot Nothing) Then
                    ' F3 clears the typed text and the stored search text, so the popup opens
                    ' unfiltered in AutoSuggest mode.
                    luDx.Properties.SearchMode = SearchMode.AutoSuggest
                    luDx.Text = ""
                    _currentSearchText = ""
                    luDx.ShowPopup()
                End If
            Case Keys.Insert
                viewDx.CloseEditor()
                If Not viewDx.IsNewItemRow(viewDx.FocusedRowHandle) Then iOR = viewDx.GetVisibleIndex(viewDx.FocusedRowHandle)
                ' open a popup to add a new diagnosis
                Dim f As New frmTransactionCodes(-1, Me, iOR)
                f.MdiParent = frmMain2
                f.Show()
            ' With Control held, e.Control is True (-1), so the expression equals Keys.E. Without
            ' Control it becomes Keys.None, so a plain E does not match this case.
            Case Keys.E And e.Control
                Dim luDx As LookUpEdit = TryCast(sender, LookUpEdit)
                If (luDx IsNot Nothing) Then
                    Dim f As New frmTransactionCodes(luDx.EditValue, Me, -2)
                    f.MdiParent = frmMain2
                    f.Show()
                End If
            ' When the popup is closed, Up and Down are marked handled so the arrow keys do not
            ' act inside the lookup editor.
            Case Keys.Up, Keys.Down
                Dim luTemp As LookUpEdit = TryCast(sender, LookUpEdit)
                If Not luTemp Is Nothing Then
                    If Not luTemp.IsPopupOpen Then
                        e.Handled = True
                    End If
                End If
        End Select

    End Sub
    ''' <summary>
    ''' Filters the popup by the last typed text, matching either the code or the description.
    ''' Single quotes are doubled to keep the criteria literal valid; for example O'B becomes
    ''' 'O''B'. With no stored text, the default criteria are kept.
    ''' </summary>
    Private Sub replupDX_PopupFilter(sender As Object, e As PopupFilterEventArgs)
        If Not String.IsNullOrEmpty(_currentSearchText) Then
            Dim searchText = _currentSearchText.Replace("'", "''")
            e.Criteria = CriteriaOperator.Parse(String.Format("Contains([QCODE], '{0}') OR Contains([Description], '{0}')", searchText))
        End If
    End Sub

    ''' <summary>
    ''' Keeps the lookup's latest text for replupDX_PopupFilter, which reads it when the popup
    ''' filters.
    ''' </summary>
    Private Sub replupDX_EditValueChanged(sender As Object, e As EventArgs)
        Dim luDx As LookUpEdit = TryCast(sender, LookUpEdit)
        If luDx IsNot Nothing Then
            _currentSearchText = luDx.Text
        End If
    End Sub
    ''' <summary>
    ''' The lookup uses AutoSuggest while its popup is open and goes back to AutoComplete when the
    ''' popup closes.
    ''' </summary>
    Private Sub replupDX_CloseUp(sender As Object, e As CloseUpEventArgs)
        replupDX.SearchMode = SearchMode.AutoComplete
    End Sub

    Private Sub replupDX_QueryPopUp(sender As Object, e As System.ComponentModel.CancelEventArgs)
        replupDX.SearchMode = SearchMode.AutoSuggest
    End Sub

    ''' <summary>
    ''' On the new-item row the up, down and delete cells are painted with their background only.
    ''' Marking the draw handled keeps the buttons off a row that does not exist yet.
    ''' </summary>
    Private Sub viewDx_CustomDrawCell(sender As Object, e As DevExpress.XtraGrid.Views.Base.RowCellCustomDrawEventArgs) Handles viewDx.CustomDrawCell
        If e.RowHandle = GridControl.NewItemRowHandle AndAlso (e.Column.FieldName = "colMoveUp" OrElse e.Column.FieldName = "colMoveDown" OrElse e.Column.FieldName = "colDelete") Then
            e.Appearance.FillRectangle(e.Cache, e.Bounds)
            e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' New rows get UID -1, which marks them for INSERT in SaveDxList. They also get the view's
    ''' current row count as SORT_ORDER, and SaveDxList renumbers that on the next save.
    ''' </summary>
    Private Sub viewDx_InitNewRow(sender As Object, e As InitNewRowEventArgs) Handles viewDx.InitNewRow
        viewDx.SetRowCellValue(e.RowHandle, "UID", -1)
        viewDx.SetRowCellValue(e.RowHandle, "SORT_ORDER", viewDx.RowCount)
    End Sub

    Private Sub viewDx_CellValueChanged(sender As Object, e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles viewDx.CellValueChanged

        ' Programmatic writes, such as the DESCRIPTION update below and the UID write during save,
        ' set this flag so they do not re-enter this handler.
        If blnLoadingValues Then Exit Sub

        If e.Column.FieldName = "CODE" Then

            ' look for the description
            Dim drDX As DataRow = g_tblDxCodes.Rows.Find(Convert.ToString(e.Value))
            Dim dataRow As DataRow = viewDx.GetDataRow(e.RowHandle)
            If Not dataRow Is Nothing Then
                blnLoadingValues = True
                dataRow("DESCRIPTION") = If(drDX Is Nothing, "", drDX("DESCRIPTION"))
                blnLoadingValues = False
            End If

        End If

        cmdSave.Enabled = blnCanSave

    End Sub

    ''' <summary>
    ''' Rebuilds the accordion from lcgPatientDemos each time. When the selector is at index 1, the
    ''' prefix "lc" matches every item name that "lcg" matches and more; otherwise only items whose
    ''' names start with "lcg" are added.
    ''' </summary>
    Private Sub FillNavBar()

        accSections.Elements.Clear()

        ' demographic demosgraphicTables
        If cboAccordionShow.SelectedIndex = 1 Then

            PopupulateAccordion(lcgPatientDemos, "lc")
        Else

            PopupulateAccordion(lcgPatientDemos, "lcg")
        End If

        ' Only the top-level elements of accSections are visited here and expanded.
        For Each objGrp As DevExpress.XtraBars.Navigation.AccordionControlElement In accSections.Elements
            objGrp.Expanded = True
        Next

    End Sub
    ''' <summary>
    ''' Walks a layout group recursively. Every nested group is added to accSections and then walked
    ''' in turn, while each item is added only when its name starts with sCtrlName. ArrangeElements
    ''' returns the elements in across-then-down order, which sets the order of the accordion
    ''' entries.
    ''' </summary>
    Public Sub PopupulateAccordion(ByVal group As DevExpress.XtraLayout.LayoutControlGroup, Optional ByVal sCtrlName As String = "lcg")

        Dim walker As New LayoutControlWalker(group)
        Dim list As ArrayList = walker.ArrangeElements(New OptionsFocus(MoveFocusDirection.AcrossThenDown, False))

        Dim objParent As DevExpress.XtraLayout.LayoutControlGroup
        If list.Count > 0 Then

            For iGroupCtl As Integer = 0 To list.Count - 1
                If TypeOf (list(iGroupCtl)) Is LayoutControlGroup Then

                    ' this is a group, create an accordion group
                    objParent = TryCast(list(iGroupCtl), LayoutControlGroup)
                    AddAccordionGroup(accSections, objParent)

                    ' call yourself again with the current object 
                    PopupulateAccordion(objParent, sCtrlName)

                ElseIf TypeOf (list(iGroupCtl)) Is LayoutControlItem Then

                    ' this is an item, add it if its name matches
                    Dim litm As LayoutControlItem = TryCast(list(iGroupCtl), LayoutControlItem)
                    ' StartsWith compares case-sensitively, so an item whose name starts with
                    ' different letter case is not added.
                    If litm.Name.StartsWith(sCtrlName) Then
                        AddAccordionItem(accSections, litm)
                    End If

                End If

            Next
        End If

    End Sub
End Class
