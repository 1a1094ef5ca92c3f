' Manages the report sections of the file maker form and keeps two views of each section in step:
' a row in the flxSections grid and a collapsible layout group in LayoutControlSections that holds
' one memo editor. An integer key from iSectionNumber ties the two together. The grid's key column
' holds the key, and the group is named "lcgSection_" plus the key, so moves and deletes find the
' group by name from the selected row. A move goes through MoveRow first, and then the group is
' placed next to its new neighbour in the grid. The file also shows or hides the fields and
' sections panels, stores that choice per user in USER_SETTINGS, and holds the panel widths as the
' form resizes.
Imports System.Data.SqlClient
Imports DevExpress.XtraLayout
Imports DevExpress.XtraLayout.Utils

Partial Public Class frmFileMaker
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Adds a new, empty section. The counter is raised before use, so each new key is one above
    ''' the last one handed out here, and deleting a section never lowers it. The layout group is
    ''' built first, then a matching grid row is appended and made current.
    ''' </summary>
    Private Sub cmdAddSection_Click(sender As Object, e As EventArgs) Handles cmdAddSection.Click

        iSectionNumber += 1

        AddSection(iSectionNumber, "Section " & CStr(iSectionNumber))

        Dim sRow As New DataGridViewRow
        sRow.CreateCells(flxSections)

        sRow.Cells(colSectionGroupBy.Index).Value = ""
        sRow.Cells(colSectionGroupOption.Index).Value = 0
        sRow.Cells(colSectionName.Index).Value = "Section " & CStr(iSectionNumber)
        ' RowCount is read before the row is added, so it equals the new row's zero-based index;
        ' with two rows present, the new row gets order 2.
        sRow.Cells(colSectionOrder.Index).Value = flxSections.RowCount
        sRow.Cells(colSectionText.Index).Value = ""
        sRow.Cells(colSectionKey.Index).Value = iSectionNumber
        ' An empty UID is not numeric, so deleting this section while it still has no UID skips
        ' the database delete in cmdDeleteSection_Click.
        sRow.Cells(colSectionUID.Index).Value = ""

        flxSections.Rows.AddRange(sRow)
        ' Putting the current cell on the new row's name cell moves the grid's focus to the
        ' section just added.
        flxSections.CurrentCell = flxSections.Rows(flxSections.RowCount - 1).Cells(colSectionName.Index)

        cmdSave.Enabled = blnCanSave

    End Sub
    ''' <summary>
    ''' Builds one section's layout group and memo editor and appends the group after the existing
    ''' ones. The group name "lcgSection_" &amp; iKey is what the move and remove code looks up, so
    ''' iKey must match the grid row's key column. BeginUpdate and EndUpdate bracket the changes so
    ''' the layout is recalculated once.
    ''' </summary>
    Private Sub AddSection(iKey As Integer, sSectionTitleText As String, Optional sSectionText As String = "")

        LayoutControlSections.BeginUpdate()

        Dim NewGroup As New LayoutControlGroup
        NewGroup.Name = "lcgSection_" & CStr(iKey)
        NewGroup.Text = sSectionTitleText
        NewGroup.ExpandButtonVisible = True
        NewGroup.ExpandOnDoubleClick = True
        NewGroup.HeaderButtonsLocation = DevExpress.Utils.GroupElementLocation.AfterText

        With NewGroup

            Dim LayoutItem As LayoutControlItem = .AddItem
            LayoutItem.TextVisible = False

            Dim NewMemo As New DevExpress.XtraEditors.MemoEdit
            ' Every memo shares these four handlers; the Tag set below holds the key, so a handler
            ' can tell which section's memo raised the event.
            AddHandler NewMemo.EditValueChanged, AddressOf MemoEdit_EditValueChanged
            AddHandler NewMemo.DragEnter, AddressOf MemoEdit_DragEnter
            AddHandler NewMemo.DragDrop, AddressOf MemoEdit_DragDrop
            AddHandler NewMemo.KeyDown, AddressOf MemoEdit_KeyDown
            NewMemo.Properties.WordWrap = False
            NewMemo.Font = New Font("Arial", 12)
            NewMemo.Text = sSectionText
            ' A minimum width of 0 leaves the width free while keeping the memo at least 50 px
            ' tall.
            NewMemo.MinimumSize = New Size(0, 50)
            NewMemo.Name = "txtSectionText_" & CStr(iKey)
            NewMemo.Tag = iKey
            NewMemo.AllowDrop = True
            LayoutItem.Control = NewMemo
            LayoutItem.Text = "Memo " & CStr(iKey)

        End With

        ' Adding to Root places the group after the existing ones, matching a row appended at the
        ' end of the grid.
        LayoutControlSections.Root.Add(NewGroup)

        LayoutControlSections.EndUpdate()

    End Sub
    ''' <summary>
    ''' Moves the selected section one place up in both the grid and the layout. Nothing happens
    ''' without a selected row, with fewer than two rows, or when the row is already first. The
    ''' group must be found by its key name before the grid row moves, so the two views stay in
    ''' step.
    ''' </summary>
    Private Sub cmdMoveUp_Click(sender As Object, e As EventArgs) Handles cmdMoveUp.Click

        If flxSections.SelectedRows.Count > 0 And flxSections.RowCount > 1 Then
            If flxSections.SelectedRows(0).Index > 0 Then

                Dim iKey As Integer = CInt(flxSections.SelectedRows(0).Cells(colSectionKey.Index).Value)
                Dim Group As LayoutControlGroup = LayoutControlSections.Items.FindByName("lcgSection_" & CStr(iKey))

                If Group IsNot Nothing Then

                    ' MoveRow works on the current cell rather than SelectedRows; the checks below
                    ' read SelectedRows(0) again after the move to find the row's new position.
                    MoveRow(-1, flxSections)

                    ' The group is placed below the row now above it; only when it has reached the
                    ' top is it placed above the row now after it. Example: moving C up in A, B, C
                    ' gives A, C, B, so C's group goes below A's; moving B up in A, B gives B, A,
                    ' so B's group goes above A's.
                    If flxSections.SelectedRows(0).Index > 0 Then
                        iKey = CInt(flxSections.Rows(flxSections.SelectedRows(0).Index - 1).Cells(colSectionKey.Index).Value)
                        Dim lcgTargetGroup As LayoutControlGroup = LayoutControlSections.Items.FindByName("lcgSection_" & CStr(iKey))
                        If lcgTargetGroup IsNot Nothing Then
                            Group.Move(lcgTargetGroup, InsertType.Bottom)
                        End If
                    Else
                        iKey = CInt(flxSections.Rows(flxSections.SelectedRows(0).Index + 1).Cells(colSectionKey.Index).Value)
                        Dim lcgTargetGroup As LayoutControlGroup = LayoutControlSections.Items.FindByName("lcgSection_" & CStr(iKey))
                        If lcgTargetGroup IsNot Nothing Then
                            Group.Move(lcgTargetGroup, InsertType.Top)
                        End If
                    End If

                    cmdSave.Enabled = blnCanSave

                End If
            End If
        End If

    End Sub
    ''' <summary>
    ''' Mirror of cmdMoveUp_Click for one place down, stopping when the row is already last. The
    ''' placement rule after MoveRow is the same: below the new upper neighbour, or above the new
    ''' lower neighbour when at the top. Example: moving A down in A, B, C gives B, A, C, so A's
    ''' group goes below B's.
    ''' </summary>
    Private Sub cmdMoveDown_Click(sender As Object, e As EventArgs) Handles cmdMoveDown.Click

        If flxSections.SelectedRows.Count > 0 And flxSections.RowCount > 1 Then
            If flxSections.SelectedRows(0).Index < flxSections.RowCount - 1 Then

                Dim iKey As Integer = CInt(flxSections.SelectedRows(0).Cells(colSectionKey.Index).Value)
                Dim Group As LayoutControlGroup = LayoutControlSections.Items.FindByName("lcgSection_" & CStr(iKey))

                If Group IsNot Nothing Then

                    MoveRow(1, flxSections)

                    If flxSections.SelectedRows(0).Index > 0 Then
                        iKey = CInt(flxSections.Rows(flxSections.SelectedRows(0).Index - 1).Cells(colSectionKey.Index).Value)
                        Dim lcgTargetGroup As LayoutControlGroup = LayoutControlSections.Items.FindByName("lcgSection_" & CStr(iKey))
                        If lcgTargetGroup IsNot Nothing Then
                            Group.Move(lcgTargetGroup, InsertType.Bottom)
                        End If
                    Else
                        iKey = CInt(flxSections.Rows(flxSections.SelectedRows(0).Index + 1).Cells(colSectionKey.Index).Value)
                        Dim lcgTargetGroup As LayoutControlGroup = LayoutControlSections.Items.FindByName("lcgSection_" & CStr(iKey))
                        If lcgTargetGroup IsNot Nothing Then
                            Group.Move(lcgTargetGroup, InsertType.Top)
                        End If
                    End If

                    cmdSave.Enabled = blnCanSave

                End If
            End If
        End If

    End Sub
    ''' <summary>
    ''' Deletes the selected section after confirmation. The layout group goes first, then the
    ''' REPORT_DETAILS row when the UID cell is numeric, then the grid row. Rows whose key cell is
    ''' not numeric are ignored.
    ''' </summary>
    Private Sub cmdDeleteSection_Click(sender As Object, e As EventArgs) Handles cmdDeleteSection.Click

        If flxSections.SelectedRows.Count > 0 Then
            If IsNumeric(flxSections.SelectedRows(0).Cells(colSectionKey.Index).Value) Then
                ' AbortRetryIgnore (2) Or YesNoCancel (3) is 3, so the box shows Yes, No and
                ' Cancel, with DefaultButton3 making Cancel the default; only Yes goes on.
                If MsgBox("Are you sure you would like to delete the " & flxSections.SelectedRows(0).Cells(colSectionName.Index).Value & " section? This cannot be undone!", MsgBoxStyle.AbortRetryIgnore Or MsgBoxStyle.YesNoCancel Or MsgBoxStyle.DefaultButton3, "Do you want to remove this section and all it's content?") = MsgBoxResult.Yes Then
                    RemoveSection(CInt(flxSections.SelectedRows(0).Cells(colSectionKey.Index).Value))
                    If IsNumeric(flxSections.SelectedRows(0).Cells(colSectionUID.Index).Value) Then
                        Using cmdDelete As New SqlCommand("DELETE FROM REPORT_DETAILS WHERE UID=@UID", cnLocal)
                            cmdDelete.Parameters.AddWithValue("@UID", flxSections.SelectedRows(0).Cells(colSectionUID.Index).Value)
                            ' A failed database delete is reported but does not stop the grid row
                            ' from being removed below, since the layout group is already gone.
                            Try : cmdDelete.ExecuteNonQuery()
                            Catch ex As Exception : MsgBox(ex.Message, MsgBoxStyle.OkOnly, "Error Deleting Section from Report")
                            End Try
                        End Using
                    End If
                    ' SelectedRows(0) is read again here; nothing above has changed the grid, so
                    ' it is still the row being deleted.
                    flxSections.Rows.RemoveAt(flxSections.SelectedRows(0).Index)
                    cmdSave.Enabled = blnCanSave
                End If
            End If
        End If

    End Sub
    ''' <summary>
    ''' Takes the section key, not the database UID, since it builds the same group name as
    ''' AddSection. A group that is not found is skipped without notice. Clear empties the group of
    ''' its items before Dispose.
    ''' </summary>
    Private Sub RemoveSection(iUID As Integer)

        LayoutControlSections.BeginUpdate()

        Dim Group As LayoutControlGroup = LayoutControlSections.Items.FindByName("lcgSection_" & CStr(iUID))
        If Group IsNot Nothing Then
            Group.Clear()
            Group.Dispose()
        End If

        LayoutControlSections.EndUpdate()

    End Sub
    ''' <summary>
    ''' The panel size handlers are attached at run time rather than with Handles, and tmrGo is
    ''' enabled once Load runs.
    ''' </summary>
    Private Sub frmFileMaker_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        AddHandler splitFields.Panel1.ClientSizeChanged, AddressOf splitFields_Panel1_ClientSizeChanged
        AddHandler splitSections.Panel1.ClientSizeChanged, AddressOf splitSections_Panel1_ClientSizeChanged

        tmrGo.Enabled = True

    End Sub
    ''' <summary>
    ''' Keeps the shown fields panel at iFieldsWidth as the form is resized. A drag of the splitter
    ''' leaves the form's width as it was, so it stands and splitFields_SplitterMoved keeps it.
    ''' </summary>
    Private Sub splitFields_Panel1_ClientSizeChanged(sender As Object, e As EventArgs)
        If Not splitFields.Collapsed AndAlso Me.Width > 1000 AndAlso Me.Width <> iFormWidth Then splitFields.SplitterPosition = Me.Width - iFieldsWidth
        ' The width is recorded on every call, even when the panel is collapsed or the form is
        ' narrow, so the next call moves the splitter only if the width changed since then.
        iFormWidth = Me.Width
    End Sub
    ''' <summary>
    ''' Keeps the shown sections panel at 226 px, where cmdSections places it.
    ''' </summary>
    Private Sub splitSections_Panel1_ClientSizeChanged(sender As Object, e As EventArgs)
        If Not splitSections.Collapsed AndAlso Me.Width > 300 Then splitSections.SplitterPosition = 226
    End Sub
    ''' <summary>
    ''' Moves the grid's current row by i places (-1 up, +1 down) by removing it and inserting it at
    ''' the new index, then puts the current cell in the same column of that row. Out-of-range
    ''' targets are skipped: with three rows and the current row at 2, i = 1 gives 3, which fails
    ''' Rows.Count - 1 &gt;= 3. Any exception is swallowed.
    ''' </summary>
    Private Sub MoveRow(ByVal i As Integer, ByRef flxGrid As DataGridView)
        Try
            If flxGrid.SelectedCells.Count > 0 Then

                ' The row and column indexes are taken before Remove, since removing the row
                ' changes CurrentCell.
                Dim rowIndex As Integer = flxGrid.CurrentCell.RowIndex()
                Dim colIndex As Integer = flxGrid.CurrentCell.ColumnIndex()
                Dim row As DataGridViewRow = flxGrid.CurrentRow

                If (flxGrid.Rows.Count - 1 >= rowIndex + i) And (rowIndex + i > -1) Then
                    flxGrid.Rows.Remove(row)
                    flxGrid.Rows.Insert(rowIndex + i, row)
                    flxGrid.CurrentCell = flxGrid(colIndex, rowIndex + i)
                End If

            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Shows or hides the sections panel. Except while blnLoading, it also stores the choice for
    ''' the current user: a USER_SETTINGS row with INT_VALUE 1 when checked, and deletion of all
    ''' matching rows when not. The layout part runs even while loading, so setting Checked during
    ''' load still applies the panel state.
    ''' </summary>
    Private Sub cmdSections_CheckStateChanged(sender As Object, e As EventArgs) Handles _
    cmdSections.CheckStateChanged

        If Not blnLoading Then
            If cmdSections.Checked Then
                Using cmdInsert As New SqlCommand("INSERT INTO [USER_SETTINGS] ([USER_CODE],[AREA],[SELECTION],[INT_VALUE],[STR_VALUE]) VALUES (@USER_CODE,@AREA,@SELECTION,1,'')", cnLocal)
                    cmdInsert.Parameters.AddWithValue("@USER_CODE", frmMain2.lblCurrentUser.Text)
                    cmdInsert.Parameters.AddWithValue("@AREA", "File Maker")
                    cmdInsert.Parameters.AddWithValue("@SELECTION", "Sections")
                    Try
                        cmdInsert.ExecuteNonQuery()
                    Catch ex As Exception
                        MsgBox(ex.Message)
                    End Try
                End Using
            Else
                Using cmdDelete As New SqlCommand("DELETE FROM [USER_SETTINGS] WHERE [USER_CODE] = @USER_CODE AND AREA = @AREA AND SELECTION = @SELECTION", cnLocal)
                    cmdDelete.Parameters.AddWithValue("@USER_CODE", frmMain2.lblCurrentUser.Text)
                    cmdDelete.Parameters.AddWithValue("@AREA", "File Maker")
                    cmdDelete.Parameters.AddWithValue("@SELECTION", "Sections")
                    Try
                        cmdDelete.ExecuteNonQuery()
                    Catch ex As Exception
                        MsgBox(ex.Message)
                    End Try
                End Using
            End If
        End If

        ' Reopening the panel resets it to 226 px, the width
        ' splitSections_Panel1_ClientSizeChanged keeps, but only on a form wider than 300 px.
        If cmdSections.Checked Then
            splitSections.Collapsed = False
            If Me.Width > 300 Then
                splitSections.SplitterPosition = 226
            End If
        Else
            splitSections.Collapsed = True
        End If

    End Sub
    ''' <summary>
    ''' Works like cmdSections_CheckStateChanged for the fields panel, under SELECTION "Fields".
    ''' </summary>
    Private Sub cmdFields_CheckStateChanged(sender As Object, e As EventArgs) Handles _
    cmdFields.CheckStateChanged

        If Not blnLoading Then
            If cmdFields.Checked Then
                Using cmdInsert As New SqlCommand("INSERT INTO [USER_SETTINGS] ([USER_CODE],[AREA],[SELECTION],[INT_VALUE],[STR_VALUE]) VALUES (@USER_CODE,@AREA,@SELECTION,1,'')", cnLocal)
                    cmdInsert.Parameters.AddWithValue("@USER_CODE", frmMain2.lblCurrentUser.Text)
                    cmdInsert.Parameters.AddWithValue("@AREA", "File Maker")
                    cmdInsert.Parameters.AddWithValue("@SELECTION", "Fields")
                    Try
                        cmdInsert.ExecuteNonQuery()
                    Catch ex As Exception
                        MsgBox(ex.Message)
                    End Try
                End Using
            Else
                Using cmdDelete As New SqlCommand("DELETE FROM [USER_SETTINGS] WHERE [USER_CODE] = @USER_CODE AND AREA = @AREA AND SELECTION = @SELECTION", cnLocal)
                    cmdDelete.Parameters.AddWithValue("@USER_CODE", frmMain2.lblCurrentUser.Text)
                    cmdDelete.Parameters.AddWithValue("@AREA", "File Maker")
                    cmdDelete.Parameters.AddWithValue("@SELECTION", "Fields")
                    Try
                        cmdDelete.ExecuteNonQuery()
                    Catch ex As Exception
                        MsgBox(ex.Message)
                    End Try
                End Using
            End If
        End If

        If cmdFields.Checked Then
            splitFields.Collapsed = False
            ' This leaves iFieldsWidth (250 px until a drag) for the fields panel. For example, a
            ' 1200 px wide form puts
            ' the splitter at 950. It is only done when the form is wider than 1000 px.
            If Me.Width > 1000 Then
                splitFields.SplitterPosition = Me.Width - iFieldsWidth
            End If
        Else
            splitFields.Collapsed = True
        End If

    End Sub
    ''' <summary>
    ''' Copies the selected row's grouping and condition cells into the editors below the grid.
    ''' Convert.ToString turns a Nothing or DBNull cell into an empty string.
    ''' </summary>
    Private Sub flxSections_SelectionChanged(sender As Object, e As EventArgs) Handles flxSections.SelectionChanged
        ' SelectedRows: Mono's grid raises this for a clicked row's cells before the row is in SelectedRows.
        If flxSections.SelectedRows.Count > 0 Then
            ' blnLoading is held True while the editors are filled and cleared at the end. Code
            ' that tests it, such as the panel toggles here, therefore treats these changes as
            ' loading rather than user edits.
            blnLoading = True
            cboGroupByField.Text = Convert.ToString(flxSections.SelectedRows(0).Cells(colSectionGroupBy.Index).Value)
            If IsNumeric(flxSections.SelectedRows(0).Cells(colSectionGroupOption.Index).Value) Then
                ' The stored group option is used only if it indexes an existing item. With three
                ' items, a stored 3 falls to -1 and clears the choice, as a non-numeric cell does.
                If cboGroupOption.Properties.Items.Count > flxSections.SelectedRows(0).Cells(colSectionGroupOption.Index).Value Then
                    cboGroupOption.SelectedIndex = flxSections.SelectedRows(0).Cells(colSectionGroupOption.Index).Value
                Else
                    cboGroupOption.SelectedIndex = -1
                End If
            Else
                cboGroupOption.SelectedIndex = -1
            End If
            cboConditionalField.EditValue = Convert.ToString(flxSections.SelectedRows(0).Cells(colSectionConditionalField.Index).Value)
            If IsNumeric(flxSections.SelectedRows(0).Cells(colSectionConditionalOption.Index).Value) Then
                cboConditionalOption.SelectedIndex = flxSections.SelectedRows(0).Cells(colSectionConditionalOption.Index).Value
            Else
                cboConditionalOption.SelectedIndex = -1
            End If
            cboConditionalValue1.EditValue = Convert.ToString(flxSections.SelectedRows(0).Cells(colSectionConditionalValue.Index).Value)
            cboConditionalAndOr.EditValue = Convert.ToString(flxSections.SelectedRows(0).Cells(colSectionConditionAndOr.Index).Value)
            cboConditionalField2.EditValue = Convert.ToString(flxSections.SelectedRows(0).Cells(colSectionConditionalField2.Index).Value)
            If IsNumeric(flxSections.SelectedRows(0).Cells(colSectionConditionalOption2.Index).Value) Then
                cboConditionalOption2.SelectedIndex = flxSections.SelectedRows(0).Cells(colSectionConditionalOption2.Index).Value
            Else
                cboConditionalOption2.SelectedIndex = -1
            End If
            cboConditionalValue2.EditValue = Convert.ToString(flxSections.SelectedRows(0).Cells(colSectionConditionalValue2.Index).Value)
            ' With ckExpandSelected checked, tmrExpandSections is started on each selection
            ' change.
            If ckExpandSelected.Checked Then tmrExpandSections.Enabled = True
            blnLoading = False
        End If
    End Sub

End Class
