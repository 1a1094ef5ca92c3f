' Handles the range and view editing events of the report options form: toolbar buttons and grid
' clicks load a range or view into an edit panel (splitRanges, splitViews), run parameterized
' deletes against cnLocal, and then reload the lists. The form-level UIDs iRangeUID and iViewUID
' record which record the open panel is editing. The blnLoading flag is shared by almost every
' change handler: while it is True, filling editors from code does not enable cmdSaveRange,
' cmdSaveView or cmdSave. That matters because viewRanges_SelectionChanging reads
' cmdSaveRange.Enabled to decide whether unsaved edits exist. Copying a range goes through the
' global lookup dialog, which takes gloLookupSQL and gloLookupReturnColumn and hands back
' gloLookupResult.
Partial Public Class frmReportOptions
    Inherits DevExpress.XtraEditors.XtraForm

#Region "DECLARATIONS"

#End Region

#Region "RANGES"

    Private Sub cmdCopyRange_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdCopyRange.ItemClick
        'Select a previously created range so it can be reused for the current report
        Dim strFieldName As String = ""
        Dim strTableName As String = ""
        ' The four names are joined by Chr(30) in the same order as the SELECT columns below, so
        ' after the split, parts 0 to 3 are label, field, formula and variable.
        gloLookupReturnColumn = "RANGE_LABEL" & Chr(30) & "RANGE_FIELD" & Chr(30) & "FORMULA" & Chr(30) & "VARIABLE"
        ' ISNULL turns NULL formula and variable values into blanks so every lookup row returns
        ' four splittable parts; the exact-match query below applies the same ISNULL to compare
        ' against them.
        gloLookupSQL = "SELECT DISTINCT [RANGE_LABEL],[RANGE_FIELD],ISNULL([RANGE_FORMULA], '') AS FORMULA, ISNULL([LEFT_VARIABLE], '') AS VARIABLE " _
            & "FROM [REPORT_RANGES] ORDER BY RANGE_LABEL"
        frmLookupBySQL.ShowDialog()
        ' An empty gloLookupResult leaves every editor and the panel state untouched.
        If gloLookupResult <> "" Then
            Dim strResults() As String = gloLookupResult.Split(Chr(30))
            ' Fewer than four parts means the result cannot supply all four match parameters, so
            ' nothing is loaded.
            If strResults.Length > 3 Then
                ' TOP 1 is needed because the DISTINCT list can collapse several stored ranges
                ' into one entry, and any one of them serves as the template. Each nullable column
                ' is compared through ISNULL, so a blank picked in the lookup finds rows where that
                ' column is NULL.
                Using cmd As New System.Data.SqlClient.SqlCommand("SELECT TOP 1 * FROM REPORT_RANGES WHERE [RANGE_LABEL]=@RANGE_LABEL AND ISNULL(RANGE_FIELD, '')=@RANGE_FIELD AND ISNULL(RANGE_FORMULA, '')=@RANGE_FORMULA AND ISNULL(LEFT_VARIABLE, '')=@LEFT_VARIABLE", cnLocal)
                    cmd.Parameters.AddWithValue("@RANGE_LABEL", strResults(0))
                    cmd.Parameters.AddWithValue("@RANGE_FIELD", strResults(1))
                    cmd.Parameters.AddWithValue("@RANGE_FORMULA", strResults(2))
                    cmd.Parameters.AddWithValue("@LEFT_VARIABLE", strResults(3))
                    Try
                        Using dr As System.Data.SqlClient.SqlDataReader = cmd.ExecuteReader
                            Do While dr.Read()
                                ' Setting iRangeUID to -1 means the editor no longer refers to any
                                ' existing REPORT_RANGES UID, even though its values came from
                                ' one; because of TOP 1 the loop body runs at most once.
                                iRangeUID = -1
                                ' The calculation mode follows a precedence: a non-blank formula
                                ' gives index 1, otherwise any non-blank variable gives index 2,
                                ' otherwise the plain-field mode gives index 0. For example, a
                                ' blank formula with LEFT_VARIABLE "X" selects index 2.
                                If dr("RANGE_FORMULA").ToString <> "" Then
                                    cboRangeCalculations.SelectedIndex = 1
                                    txtFormula.Text = dr("RANGE_FORMULA").ToString
                                ElseIf dr("LEFT_VARIABLE").ToString <> "" Or dr("RIGHT_VARIABLE").ToString <> "" Then
                                    cboRangeCalculations.SelectedIndex = 2
                                    txtLeftVariable.Text = dr("LEFT_VARIABLE").ToString
                                    txtRightVariable.Text = dr("RIGHT_VARIABLE").ToString
                                Else
                                    cboRangeCalculations.SelectedIndex = 0
                                    ' Only the plain-field mode fills strFieldName and
                                    ' strTableName, so in formula or variable mode both stay blank
                                    ' and the combo assignments after the reader are skipped. The
                                    ' split happens at the first dot, so "Orders.Total" gives
                                    ' table "Orders" and field "Total", while "a.b.c" gives table
                                    ' "a" and field "b.c".
                                    strFieldName = (dr("RANGE_FIELD")).ToString
                                    If strFieldName.Contains(".") Then
                                        strTableName = strFieldName.Substring(0, strFieldName.IndexOf("."))
                                        strFieldName = strFieldName.Substring(strFieldName.IndexOf(".") + 1)
                                    End If
                                    ' Brackets are added only on the ends that lack them, so
                                    ' "Orders" and "[Orders" both become "[Orders]". An empty name
                                    ' stays empty.
                                    If strTableName.Length > 0 Then
                                        If Not strTableName.StartsWith("[") Then strTableName = "[" & strTableName
                                        If Not strTableName.EndsWith("]") Then strTableName = strTableName & "]"
                                    End If
                                    If strFieldName.Length > 0 Then
                                        If Not strFieldName.StartsWith("[") Then strFieldName = "[" & strFieldName
                                        If Not strFieldName.EndsWith("]") Then strFieldName = strFieldName & "]"
                                    End If
                                End If
                                txtRangeLabel.Text = dr("RANGE_LABEL").ToString
                                txtLookupSQL.Text = dr("LOOKUP_SQL").ToString
                                ' RANGE_TYPE is used directly as the combo index. A NULL or
                                ' non-numeric value leaves the current selection as it was.
                                If IsNumeric(dr("RANGE_TYPE")) Then cboRangeType.SelectedIndex = CInt(dr("RANGE_TYPE"))
                                txtLeftParameter.Text = dr("LEFT_PARAMETER").ToString
                                txtRightParameter.Text = dr("RIGHT_PARAMETER").ToString
                            Loop
                        End Using
                    Catch ex As Exception
                        ' A failure here can leave the editors partly filled. The table, field and
                        ' panel steps below still run.
                        MsgBox(ex.Message)
                    End Try
                End Using
                ' The combos are set after the reader is closed. The table is applied only if its
                ' upper-cased bracketed form, such as "[ORDERS]", is already in the combo's items.
                ' The field text is upper-cased and assigned without any such check.
                If strTableName <> "" Then
                    If cboTableName.Properties.Items.Contains(strTableName.ToUpper) Then cboTableName.EditValue = strTableName.ToUpper
                End If
                If strFieldName <> "" Then cboFieldName.Text = strFieldName.ToUpper
                ' The panel opens even when the query found no row, in which case the editors keep
                ' their earlier contents.
                splitRanges.Collapsed = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' The UID comes from the focused row, which is checked only in the sense that at least one row
    ''' must be selected. It is stored in iRangeUID before LoadRangeFields receives it.
    ''' </summary>
    Private Sub cmdEditRange_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdEditRange.ItemClick
        If viewRanges.SelectedRowsCount > 0 Then
            iRangeUID = viewRanges.GetFocusedRowCellValue("UID")
            LoadRangeFields(iRangeUID)
            splitRanges.Collapsed = False
        End If
    End Sub

    Private Sub cmdDeleteRange_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdDeleteRange.ItemClick
        If viewRanges.SelectedRowsCount > 0 Then
            ' DefaultButton3 makes Cancel the default, and only an explicit Yes deletes anything.
            If MsgBox("Are you absolutely sure you want to delete the range for " & Convert.ToString(viewRanges.GetFocusedRowCellValue("RANGE_LABEL")) & "?", MsgBoxStyle.YesNoCancel + MsgBoxStyle.DefaultButton3, "Confirm Delete") = MsgBoxResult.Yes Then
                Using cmd As New System.Data.SqlClient.SqlCommand("DELETE FROM REPORT_RANGES WHERE UID=@UID", cnLocal)
                    cmd.Parameters.AddWithValue("@UID", viewRanges.GetFocusedRowCellValue("UID"))
                    Try
                        cmd.ExecuteNonQuery()
                    Catch ex As Exception
                        MsgBox(ex.Message)
                    End Try
                End Using
                ' The list is reloaded even if the DELETE failed, after its message has been
                ' shown.
                LoadRanges()
            End If
        End If
    End Sub

    Private Sub txtRangeLabel_EditValueChanged(sender As System.Object, e As System.EventArgs) Handles txtRangeLabel.EditValueChanged
        ' This and the similar handlers below all share one rule: a user edit enables
        ' cmdSaveRange, but a change made while blnLoading is True does not. That enabled state is
        ' what the unsaved-changes prompt in viewRanges_SelectionChanging tests.
        If Not blnLoading Then cmdSaveRange.Enabled = True
    End Sub

    Private Sub txtLookupSQL_EditValueChanged(sender As System.Object, e As System.EventArgs) Handles txtLookupSQL.EditValueChanged
        If Not blnLoading Then cmdSaveRange.Enabled = True
    End Sub

    Private Sub cboFieldName_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cboFieldName.SelectedIndexChanged
        If Not blnLoading Then cmdSaveRange.Enabled = True
    End Sub

    Private Sub txtLeftVariable_EditValueChanged(sender As System.Object, e As System.EventArgs) Handles txtLeftVariable.EditValueChanged
        If Not blnLoading Then cmdSaveRange.Enabled = True
    End Sub

    Private Sub txtRightVariable_EditValueChanged(sender As System.Object, e As System.EventArgs) Handles txtRightVariable.EditValueChanged
        If Not blnLoading Then cmdSaveRange.Enabled = True
    End Sub

    Private Sub txtFormula_EditValueChanged(sender As System.Object, e As System.EventArgs) Handles txtFormula.EditValueChanged
        If Not blnLoading Then cmdSaveRange.Enabled = True
    End Sub

    Private Sub txtLeftParameter_EditValueChanged(sender As System.Object, e As System.EventArgs) Handles txtLeftParameter.EditValueChanged
        If Not blnLoading Then cmdSaveRange.Enabled = True
    End Sub

    Private Sub txtRightParameter_EditValueChanged(sender As System.Object, e As System.EventArgs) Handles txtRightParameter.EditValueChanged
        If Not blnLoading Then cmdSaveRange.Enabled = True
    End Sub

    Private Sub txtDefaultLowValue_EditValueChanged(sender As System.Object, e As System.EventArgs) Handles txtDefaultLowValue.EditValueChanged
        If Not blnLoading Then cmdSaveRange.Enabled = True
    End Sub

    Private Sub txtDefaultHighValue_EditValueChanged(sender As System.Object, e As System.EventArgs) Handles txtDefaultHighValue.EditValueChanged
        If Not blnLoading Then cmdSaveRange.Enabled = True
    End Sub

    Private Sub ckShowInHeader_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles ckShowInHeader.CheckedChanged
        If Not blnLoading Then cmdSaveRange.Enabled = True
    End Sub

    Private Sub ckIsRequired_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles ckIsRequired.CheckedChanged
        If Not blnLoading Then cmdSaveRange.Enabled = True
    End Sub

    Private Sub ckAllowExclude_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles ckAllowExclude.CheckedChanged
        If Not blnLoading Then cmdSaveRange.Enabled = True
    End Sub

    Private Sub ckAllowMultiSelect_CheckedChanged(sender As System.Object, e As System.EventArgs)
        If Not blnLoading Then cmdSaveRange.Enabled = True
    End Sub

    Private Sub cboMultiSelect_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cboMultiSelect.SelectedIndexChanged
        If Not blnLoading Then cmdSaveRange.Enabled = True
    End Sub

    Private Sub cboReportAvailableFor_EditValueChanged(sender As System.Object, e As System.EventArgs) Handles cboReportAvailableFor.EditValueChanged
        ' ckCore and ckFavorite can be used only when the form is set to "Reports"; any other
        ' value disables them. This handler enables cmdSave without checking blnLoading.
        If cboReportAvailableFor.EditValue = "Reports" Then
            ckCore.Enabled = True
            ckFavorite.Enabled = True
        Else
            ckCore.Enabled = False
            ckFavorite.Enabled = False
        End If
        cmdSave.Enabled = True
    End Sub

    Private Sub ckFavorite_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles ckFavorite.CheckedChanged
        ' These report-level handlers enable cmdSave rather than cmdSaveRange, so edits to the
        ' report itself are tracked separately from range edits.
        If Not blnLoading Then cmdSave.Enabled = True
    End Sub

    Private Sub ckCore_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles ckCore.CheckedChanged
        If Not blnLoading Then cmdSave.Enabled = True
    End Sub

    Private Sub txtReportName_EditValueChanged(sender As System.Object, e As System.EventArgs) Handles txtReportName.EditValueChanged
        If Not blnLoading Then cmdSave.Enabled = True
    End Sub

    Private Sub viewRanges_DoubleClick(sender As Object, e As EventArgs) Handles viewRanges.DoubleClick
        ' Double-clicking follows the same path as cmdEditRange: store the focused UID, load it
        ' and open the panel.
        If viewRanges.SelectedRowsCount > 0 Then
            iRangeUID = viewRanges.GetFocusedRowCellValue("UID")
            LoadRangeFields(iRangeUID)
            splitRanges.Collapsed = False
        End If
    End Sub

    Private Sub viewRanges_SelectionChanging(sender As Object, e As DevExpress.Data.SelectionChangingEventArgs) Handles viewRanges.SelectionChanging
        ' The prompt appears only when the edit panel is open and cmdSaveRange is enabled, meaning
        ' the open range has edits that are not saved.
        If Not splitRanges.Collapsed And cmdSaveRange.Enabled Then
            Select Case MsgBox("You have unsaved changes to your range on the edit screen. Would you like to save those changes now?", MsgBoxStyle.YesNoCancel + MsgBoxStyle.DefaultButton3, "Save Changes Before Loading New Range?")
                Case MsgBoxResult.Yes
                    ' After SaveRange, a cmdSaveRange that is still enabled is taken to mean the
                    ' edits were not saved, so the selection change is cancelled and the current
                    ' range stays loaded.
                    SaveRange()
                    If cmdSaveRange.Enabled Then e.Cancel = True
                ' No lets the selection move, and SelectionChanged then loads the new range over
                ' the unsaved edits.
                Case MsgBoxResult.No
                Case MsgBoxResult.Cancel
                    e.Cancel = True
            End Select
        End If
    End Sub

    Private Sub viewRanges_SelectionChanged(sender As Object, e As DevExpress.Data.SelectionChangedEventArgs) Handles viewRanges.SelectionChanged
        ' With the panel collapsed, changing the selection only moves the highlight. With it open,
        ' the panel follows the new focused row.
        If Not splitRanges.Collapsed Then
            If viewRanges.SelectedRowsCount > 0 Then
                iRangeUID = viewRanges.GetFocusedRowCellValue("UID")
                LoadRangeFields(iRangeUID)
            End If
        End If
    End Sub

    Private Sub dteLow_EditValueChanged(sender As System.Object, e As System.EventArgs) Handles dteLow.EditValueChanged
        If Not blnLoading Then cmdSaveRange.Enabled = True
    End Sub

    Private Sub cboDefaultLow_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cboDefaultLow.SelectedIndexChanged
        If Not blnLoading Then cmdSaveRange.Enabled = True
    End Sub

    Private Sub dteHigh_EditValueChanged(sender As System.Object, e As System.EventArgs) Handles dteHigh.EditValueChanged
        If Not blnLoading Then cmdSaveRange.Enabled = True
    End Sub

    Private Sub cboDefaultHigh_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cboDefaultHigh.SelectedIndexChanged
        If Not blnLoading Then cmdSaveRange.Enabled = True
    End Sub

    Private Sub cboDefaultHigh_EditValueChanged(sender As System.Object, e As System.EventArgs) Handles cboDefaultHigh.EditValueChanged
        If Not blnLoading Then cmdSaveRange.Enabled = True
    End Sub

    Private Sub cboDefaultLow_EditValueChanged(sender As System.Object, e As System.EventArgs) Handles cboDefaultLow.EditValueChanged
        If Not blnLoading Then cmdSaveRange.Enabled = True
    End Sub

    ''' <summary>
    ''' Builds the DISPLAY/VALUE option-items table and its grid by hand. The grid allows new rows,
    ''' and it gets three extra unbound columns holding one button each. The three button editors
    ''' differ only in the predefined button kind they are given, and they all send ButtonClick to
    ''' OptionItemButton_Click.
    ''' </summary>
    Private Sub InitOptionItemsGrid()
        ' Each call replaces the bound table with a new empty one. Clearing the view's columns
        ' first keeps repeated calls from duplicating columns.
        tblOptionItems = New DataTable
        tblOptionItems.Columns.Add("DISPLAY", GetType(String))
        tblOptionItems.Columns.Add("VALUE", GetType(String))
        viewOptionItems.Columns.Clear()
        viewOptionItems.OptionsView.ShowAutoFilterRow = False
        ' Automatic column creation is turned off, so only the columns added here appear, even
        ' though the table is bound before they are added.
        viewOptionItems.OptionsBehavior.AutoPopulateColumns = False
        gridOptionItems.DataSource = tblOptionItems
        viewOptionItems.OptionsCustomization.AllowColumnMoving = False
        viewOptionItems.OptionsBehavior.AllowAddRows = True
        viewOptionItems.OptionsView.ShowGroupPanel = False
        viewOptionItems.OptionsView.ShowIndicator = False

        Dim colDisplay As New DevExpress.XtraGrid.Columns.GridColumn
        colDisplay.FieldName = "DISPLAY"
        colDisplay.Caption = "Display"
        colDisplay.VisibleIndex = 0
        colDisplay.Width = 200
        Dim edText As New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
        gridOptionItems.RepositoryItems.Add(edText)
        colDisplay.ColumnEdit = edText
        viewOptionItems.Columns.Add(colDisplay)

        Dim colField As New DevExpress.XtraGrid.Columns.GridColumn
        colField.FieldName = "VALUE"
        colField.Caption = "Value"
        colField.VisibleIndex = 1
        colField.Width = 200
        Dim edText2 As New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
        gridOptionItems.RepositoryItems.Add(edText2)
        colField.ColumnEdit = edText2
        viewOptionItems.Columns.Add(colField)

        ' This column has no FieldName, so it is unbound and exists only to hold the button
        ' editor. Sorting is disabled because it has no values to sort by.
        Dim colMoveTop As New DevExpress.XtraGrid.Columns.GridColumn
        colMoveTop.Caption = ""
        colMoveTop.VisibleIndex = 2
        colMoveTop.Width = 30
        ' AllowEdit must be True for the button editor to receive clicks inside the cell.
        colMoveTop.OptionsColumn.AllowEdit = True
        colMoveTop.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.False
        Dim edButtonTop As New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
        edButtonTop.TextEditStyle = CType(1, DevExpress.XtraEditors.Controls.TextEditStyles)
        edButtonTop.Buttons.Clear()
        edButtonTop.Buttons.Add(New DevExpress.XtraEditors.Controls.EditorButton(CType(-2, DevExpress.XtraEditors.Controls.ButtonPredefines)))
        AddHandler edButtonTop.ButtonClick, AddressOf OptionItemButton_Click
        gridOptionItems.RepositoryItems.Add(edButtonTop)
        colMoveTop.ColumnEdit = edButtonTop
        viewOptionItems.Columns.Add(colMoveTop)

        Dim colMoveDown As New DevExpress.XtraGrid.Columns.GridColumn
        colMoveDown.Caption = ""
        colMoveDown.VisibleIndex = 3
        colMoveDown.Width = 30
        colMoveDown.OptionsColumn.AllowEdit = True
        colMoveDown.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.False
        Dim edButtonDown As New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
        edButtonDown.TextEditStyle = CType(1, DevExpress.XtraEditors.Controls.TextEditStyles)
        edButtonDown.Buttons.Clear()
        edButtonDown.Buttons.Add(New DevExpress.XtraEditors.Controls.EditorButton(CType(-1, DevExpress.XtraEditors.Controls.ButtonPredefines)))
        AddHandler edButtonDown.ButtonClick, AddressOf OptionItemButton_Click
        gridOptionItems.RepositoryItems.Add(edButtonDown)
        colMoveDown.ColumnEdit = edButtonDown
        viewOptionItems.Columns.Add(colMoveDown)

        Dim colMoveBottom As New DevExpress.XtraGrid.Columns.GridColumn
        colMoveBottom.Caption = ""
        colMoveBottom.VisibleIndex = 4
        colMoveBottom.Width = 30
        colMoveBottom.OptionsColumn.AllowEdit = True
        colMoveBottom.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.False
        Dim edButtonBottom As New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
        edButtonBottom.TextEditStyle = CType(1, DevExpress.XtraEditors.Controls.TextEditStyles)
        edButtonBottom.Buttons.Clear()
        edButtonBottom.Buttons.Add(New DevExpress.XtraEditors.Controls.EditorButton(CType(2, DevExpress.XtraEditors.Controls.ButtonPredefines)))
        AddHandler edButtonBottom.ButtonClick, AddressOf OptionItemButton_Click
        gridOptionItems.RepositoryItems.Add(edButtonBottom)
        colMoveBottom.ColumnEdit = edButtonBottom
        viewOptionItems.Columns.Add(colMoveBottom)

    End Sub

#End Region

#Region "VIEWS"

    Private Sub cmdViewUp_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdViewUp.ItemClick
        ' The actual reordering is done by MoveViewUp; MoveViewDown does the same for the down
        ' button.
        MoveViewUp()
    End Sub

    Private Sub cmdViewDown_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdViewDown.ItemClick
        MoveViewDown()
    End Sub

    Private Sub cmdAddView_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdAddView.ItemClick
        ' ClearViewFields resets iViewUID to -1 and disables saving before the panel opens, so a
        ' new view starts blank.
        ClearViewFields()
        splitViews.Collapsed = False
        txtViewName.Focus()
    End Sub

    Private Sub cmdEditView_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdEditView.ItemClick
        If viewViews.SelectedRowsCount > 0 Then
            iViewUID = viewViews.GetFocusedRowCellValue("UID")
            LoadViewFields(iViewUID)
            splitViews.Collapsed = False
            txtViewName.Focus()
        End If
    End Sub

    Private Sub cmdDeleteView_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdDeleteView.ItemClick
        If viewViews.SelectedRowsCount > 0 Then
            ' As with ranges, Cancel is the default and only Yes proceeds.
            If MsgBox("Are you absolutely sure you want to delete the view: " & Convert.ToString(viewViews.GetFocusedRowCellValue("VIEW_NAME")) & "?", MsgBoxStyle.YesNoCancel + MsgBoxStyle.DefaultButton3, "Confirm Delete") = MsgBoxResult.Yes Then
                Using cmd As New System.Data.SqlClient.SqlCommand("DELETE FROM REPORT_VIEWS WHERE UID=@UID", cnLocal)
                    cmd.Parameters.AddWithValue("@UID", viewViews.GetFocusedRowCellValue("UID"))
                    Try
                        cmd.ExecuteNonQuery()
                    Catch ex As Exception
                        MsgBox(ex.Message)
                    End Try
                End Using
                ' The second step drops the SQL Server view itself, but only if OBJECT_ID finds a
                ' view with that name. QUOTENAME brackets the name before it is joined into the
                ' DROP VIEW text that sp_executesql runs. This step runs even if the row delete
                ' above failed.
                Using cmd As New System.Data.SqlClient.SqlCommand("IF OBJECT_ID(@VIEWNAME, 'V') IS NOT NULL BEGIN DECLARE @DROPSQL NVARCHAR(MAX); SET @DROPSQL = N'DROP VIEW ' + QUOTENAME(@VIEWNAME); EXEC sp_executesql @DROPSQL; END", cnLocal)
                    cmd.Parameters.AddWithValue("@VIEWNAME", Convert.ToString(viewViews.GetFocusedRowCellValue("VIEW_NAME")))
                    Try
                        cmd.ExecuteNonQuery()
                    Catch ex As Exception
                        MsgBox(ex.Message)
                    End Try
                End Using
                ' The list is refreshed whatever happened in the two commands.
                LoadViews()
            End If
        End If
    End Sub

    ''' <summary>
    ''' This handler is attached to the grid control rather than its view, and it follows the same
    ''' path as cmdEditView.
    ''' </summary>
    Private Sub gridViews_DoubleClick(sender As Object, e As EventArgs) Handles gridViews.DoubleClick
        If viewViews.SelectedRowsCount > 0 Then
            iViewUID = viewViews.GetFocusedRowCellValue("UID")
            LoadViewFields(iViewUID)
            splitViews.Collapsed = False
            txtViewName.Focus()
        End If
    End Sub

    Private Sub txtViewSQL_TextChanged(sender As Object, e As EventArgs) Handles txtViewSQL.TextChanged
        ' The view name is recomputed from the SQL text on every change, including while
        ' blnLoading is True. In LoadViewFields the name is set before the SQL, so the name that
        ' finally shows comes from GetViewName, not from the stored VIEW_NAME.
        txtViewName.Text = GetViewName(txtViewSQL.Text)
        If Not blnLoading Then cmdSaveView.Enabled = True
    End Sub

    Private Sub cmdSaveView_Click(sender As Object, e As EventArgs) Handles cmdSaveView.Click
        SaveView()
    End Sub

    Private Sub cmdCancelView_Click(sender As Object, e As EventArgs) Handles cmdCancelView.Click
        ' Collapsing the panel leaves the editors' contents and iViewUID as they were.
        splitViews.Collapsed = True
    End Sub

    Private Sub txtViewName_EditValueChanged(sender As System.Object, e As System.EventArgs) Handles txtViewName.EditValueChanged
        If Not blnLoading Then cmdSaveView.Enabled = True
    End Sub

    Private Sub ClearViewFields()
        txtViewName.EditValue = ""
        txtViewSQL.Text = ""
        ' A UID of -1 means no existing REPORT_VIEWS row is being edited.
        iViewUID = -1
        cmdSaveView.Enabled = False
    End Sub

    Private Sub LoadViewFields(ByVal iUID As Object)
        ' The row is found with a filter string built from the UID, so UID 7 gives the filter
        ' "UID=7". If no row matches, the editors keep their previous values, but saving is still
        ' disabled.
        Dim rowView() As DataRow = tblViews.Select("UID=" & iUID)
        ' blnLoading is True while the editors are filled, so their change handlers do not enable
        ' cmdSaveView. It is cleared only after the save button has been disabled.
        blnLoading = True
        If rowView.Length > 0 Then
            txtViewName.EditValue = rowView(0)("VIEW_NAME").ToString
            txtViewSQL.Text = rowView(0)("VIEW_INSTRUCTIONS").ToString
        End If
        cmdSaveView.Enabled = False
        blnLoading = False
    End Sub

#End Region

End Class
