' Backs the formula side of a report-file designer form: it stores a per-user "expand sections"
' preference, expands the layout group for the selected section, and runs a pop-up picker that
' inserts field, function or formula references into a memo editor. It also offers the function
' and formula grids as drag sources, and adds, edits and deletes REPORT_FORMULAS rows for the
' report in iUID. Before saving, it checks bracketed field tokens against the known field list.
' The handlers share state through form fields: the two flyout flags, acsFormulas (rebuilt by
' LoadFormulas and handed to the picker), and txtFormula.Tag, which carries -1 for a new formula
' or the row UID between Add/Edit and OK. Every query runs on cnLocal, and a failure only shows
' its message.
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors

Partial Public Class frmFileMaker
    Inherits System.Windows.Forms.Form

    Private Sub ckExpandSelected_CheckedChanged(sender As Object, e As EventArgs) Handles ckExpandSelected.CheckedChanged
        ' blnLoading keeps the setting from being written back while the form is still setting the
        ' checkbox during load.
        If blnLoading = False Then
            ' The preference is stored as the presence of a row: checking inserts one with
            ' INT_VALUE 1, and unchecking deletes every row for this user, area and selection.
            If ckExpandSelected.Checked = True Then
                Using com As New SqlCommand("INSERT INTO [USER_SETTINGS] ([USER_CODE],[AREA],[SELECTION],[INT_VALUE],[STR_VALUE]) " & _
                                            "VALUES (@USER_CODE,@AREA,@SELECTION,1,'')", cnLocal)
                    com.Parameters.AddWithValue("@USER_CODE", frmMain2.lblCurrentUser.Text)
                    com.Parameters.AddWithValue("@AREA", "File Maker")
                    com.Parameters.AddWithValue("@SELECTION", "Expand_Sections")
                    Try
                        com.ExecuteNonQuery()
                    Catch ex As Exception
                        MsgBox(ex.Message)
                    End Try
                End Using
            Else
                Using com As New SqlCommand("DELETE FROM [USER_SETTINGS] " & _
                                            "WHERE [USER_CODE] = @USER_CODE AND AREA = @AREA AND SELECTION = @SELECTION", cnLocal)
                    com.Parameters.AddWithValue("@USER_CODE", frmMain2.lblCurrentUser.Text)
                    com.Parameters.AddWithValue("@AREA", "File Maker")
                    com.Parameters.AddWithValue("@SELECTION", "Expand_Sections")
                    Try
                        com.ExecuteNonQuery()
                    Catch ex As Exception
                        MsgBox(ex.Message)
                    End Try
                End Using
            End If
            ' Expansion is deferred to the next timer tick rather than done inline. It runs
            ' whether the box was checked or unchecked, because ExpandSelectedSection does not
            ' look at the checkbox.
            tmrExpandSections.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Expands only the layout group named after the selected section's key and collapses every
    ''' other "lcgSection_" group. Groups without that prefix are left alone.
    ''' </summary>
    Private Sub ExpandSelectedSection()
        Dim dg As DataGridView
        Dim iSectionKey As Integer

        If flxSections.RowCount > 0 Then
            If flxSections.SelectedRows.Count > 0 Then
                dg = flxSections
                ' A blank or non-numeric key cell skips the whole pass, so the assignment to an
                ' Integer below never sees text it cannot convert.
                If IsNumeric(dg.Rows(dg.SelectedRows(0).Index).Cells(colSectionKey.Index).Value) Then
                    iSectionKey = dg.Rows(dg.SelectedRows(0).Index).Cells(colSectionKey.Index).Value
                    For Each lgb As DevExpress.XtraLayout.BaseLayoutItem In LayoutControlSections.Items
                        If TypeOf lgb Is DevExpress.XtraLayout.LayoutControlGroup Then
                            Dim lg As DevExpress.XtraLayout.LayoutControlGroup = TryCast(lgb, DevExpress.XtraLayout.LayoutControlGroup)
                            ' The match is on the exact name. For key 12, "lcgSection_12" expands
                            ' while "lcgSection_1" and "lcgSection_120" collapse.
                            If lg.Name = "lcgSection_" & iSectionKey Then
                                lg.Expanded = True
                            Else
                                If lg.Name.StartsWith("lcgSection_") Then lg.Expanded = False
                            End If
                        End If
                    Next
                End If
                dg = Nothing
            End If
        End If
    End Sub

    Private Sub tmrExpandSections_Tick(sender As Object, e As EventArgs) Handles tmrExpandSections.Tick
        ' The timer is switched off first, so each Enabled = True yields exactly one expansion
        ' pass.
        tmrExpandSections.Enabled = False
        ExpandSelectedSection()
    End Sub

    Private Sub txtFlyoutSelection_KeyDown(sender As Object, e As KeyEventArgs) Handles txtFlyoutSelection.KeyDown
        Dim txtCurrent As DevExpress.XtraEditors.MemoEdit

        ' The picker serves two editors: the formula editor, or whichever memo memoEditCurrent
        ' points to when the flyout is owned by another control.
        If flyPanelForMemoEdits.OwnerControl.Name = "txtFormula" Then
            txtCurrent = txtFormula
        Else
            txtCurrent = memoEditCurrent
        End If

        Select Case e.KeyCode
            Case Keys.Enter
                ' Selects the one character just before the caret, so the inserted text below
                ' replaces it rather than being added after it.
                txtCurrent.SelectionStart -= 1
                txtCurrent.SelectionLength = 1
                ' A "{" prefix means the choice is looked up by display name in the functions grid
                ' and its format text is inserted. If no row matches, nothing is inserted, but the
                ' flyout still closes.
                If txtFlyoutSelection.Text.StartsWith("{") Then
                    'we were showing a function
                    For Each r As DataGridViewRow In flxFunctions.Rows
                        If r.Cells(colFunction.Index).Value = txtFlyoutSelection.Text Then
                            txtCurrent.SelectedText = Convert.ToString(r.Cells(colFunctionFormat.Index).Value)
                            Exit For
                        End If
                    Next
                Else
                    txtCurrent.SelectedText = txtFlyoutSelection.Text
                End If
                ' Both Enter and Escape close the flyout and clear blnFlyoutVisible; the remaining
                ' keys pass through to the text box.
                flyPanelForMemoEdits.HideBeakForm()
                blnFlyoutVisible = False
            Case Keys.Escape
                flyPanelForMemoEdits.HideBeakForm()
                blnFlyoutVisible = False
        End Select
    End Sub

    Private Sub flxFunctions_MouseDown(sender As Object, e As MouseEventArgs) Handles flxFunctions.MouseDown
        Dim iRowIndex As Integer = -1
        If e.Button = Windows.Forms.MouseButtons.Left Then
            ' Only a left press on a data cell or row header starts a drag. The RowIndex check
            ' below drops header-row hits, which report -1.
            Dim hti As Windows.Forms.DataGridView.HitTestInfo = flxFunctions.HitTest(e.X, e.Y)
            If hti.Type = DataGridViewHitTestType.RowHeader OrElse hti.Type = DataGridViewHitTestType.Cell Then
                iRowIndex = hti.RowIndex
                If iRowIndex >= 0 Then
                    ' The drag carries the function's format text as a plain string with a copy
                    ' effect, the same text the picker inserts on Enter.
                    flxFunctions.DoDragDrop(Convert.ToString(flxFunctions.Rows(iRowIndex).Cells(colFunctionFormat.Index).Value), DragDropEffects.Copy)
                End If
            End If
        End If
    End Sub

    Private Sub cmdCancelFormula_Click(sender As Object, e As EventArgs) Handles cmdCancelFormula.Click
        flyoutPanelForFormulas.HideBeakForm()
        blnFlyoutForFormulasVisible = False
    End Sub

    Private Sub lcgFormulas_CustomButtonClick(sender As Object, e As DevExpress.XtraBars.Docking2010.BaseButtonEventArgs) Handles lcgFormulas.CustomButtonClick
        ' The buttons are told apart by caption text, so renaming a button in the designer
        ' silently disables its branch.
        Dim sCaption As String = e.Button.Properties.Caption
        Select Case sCaption
            Case "Add"
                txtFormula.Text = ""
                txtFormulaName.Text = ""
                ' A Tag of -1 marks the editor as holding a new formula; cmdOKFormula_Click turns
                ' that into an INSERT instead of an UPDATE.
                txtFormula.Tag = -1
                If Not blnFlyoutForFormulasVisible Then
                    flyoutPanelForFormulas.ShowBeakForm()
                End If
            Case "Edit"
                If flxFormulas.SelectedRows.Count > 0 Then
                    Using com As New SqlCommand("SELECT * FROM REPORT_FORMULAS WHERE UID=@UID", cnLocal)
                        com.Parameters.AddWithValue("@UID", flxFormulas.SelectedRows(0).Cells(colFormulaUID.Index).Value)
                        Try
                            Using dr As SqlDataReader = com.ExecuteReader
                                ' Each row read overwrites the editors, so the last row wins. If
                                ' no row comes back, the editors keep whatever they held before
                                ' and Tag is left unchanged.
                                Do While dr.Read
                                    txtFormulaName.Text = dr("FORMULA_NAME").ToString
                                    txtFormula.Text = dr("FORMULA_TEXT").ToString
                                    txtFormula.Tag = dr("UID")
                                Loop
                            End Using
                        Catch ex As Exception
                            MsgBox(ex.Message)
                        End Try
                    End Using
                    If Not blnFlyoutForFormulasVisible Then
                        ' The flyout is anchored at the screen position of the selected row's name
                        ' cell, converted from grid coordinates.
                        flyoutPanelForFormulas.ShowBeakForm(flxFormulas.PointToScreen(flxFormulas.GetCellDisplayRectangle(colFormulaName.Index, flxFormulas.SelectedRows(0).Index, False).Location))
                    End If
                End If
            Case "Delete"
                If flxFormulas.SelectedRows.Count > 0 Then
                    ' Only an explicit Yes deletes; No, Cancel and the default third button all
                    ' leave the row alone.
                    If (MsgBox("Are you sure you wish to permanently delete the " & flxFormulas.SelectedRows(0).Cells(colFormulaName.Index).Value & " formula? This cannot be undone.", MsgBoxStyle.YesNoCancel + MsgBoxStyle.DefaultButton3, "Confirm Delete Formula")) = MsgBoxResult.Yes Then
                        Using com As New SqlCommand("DELETE FROM REPORT_FORMULAS WHERE UID = @UID", cnLocal)
                            com.Parameters.AddWithValue("@UID", flxFormulas.SelectedRows(0).Cells(colFormulaUID.Index).Value)
                            Try
                                com.ExecuteNonQuery()
                            Catch ex As Exception
                                MsgBox(ex.Message)
                            End Try
                        End Using
                        ' The grid is reloaded even if the DELETE failed, so it reflects what the
                        ' table actually holds.
                        LoadFormulas()
                    End If
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Rebuilds the formulas grid and a fresh acsFormulas from every formula of report iUID,
    ''' ordered by name. Callers get an empty grid and empty list if the query fails part way.
    ''' </summary>
    Private Sub LoadFormulas()
        Dim r As DataGridViewRow

        flxFormulas.Rows.Clear()
        ' A new collection instance is created each time. The picker only picks it up when
        ' txtFormula_KeyDown next assigns it for a pipe key.
        acsFormulas = New AutoCompleteStringCollection

        Using com2 As New SqlCommand("SELECT * FROM REPORT_FORMULAS WHERE REPORT_UID=@RUID ORDER BY FORMULA_NAME", cnLocal)
            com2.Parameters.AddWithValue("@RUID", iUID)
            Try
                Using dr2 As SqlDataReader = com2.ExecuteReader
                    Do While dr2.Read
                        r = New DataGridViewRow
                        r.CreateCells(flxFormulas)
                        r.Cells(colFormulaUID.Index).Value = dr2("UID")
                        r.Cells(colFormulaName.Index).Value = dr2("FORMULA_NAME")
                        acsFormulas.Add(dr2("FORMULA_NAME").ToString)
                        r.Cells(colFormulaText.Index).Value = dr2("FORMULA_TEXT")
                        flxFormulas.Rows.AddRange(r)
                    Loop
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Using
    End Sub

    ''' <summary>
    ''' This flag, kept in step by the Showing and Hiding events, lets Add and Edit avoid calling
    ''' ShowBeakForm on a flyout that is already open.
    ''' </summary>
    Private Sub flyoutPanelForFormulas_Hiding(sender As Object, e As DevExpress.Utils.FlyoutPanelEventArgs) Handles flyoutPanelForFormulas.Hiding
        blnFlyoutForFormulasVisible = False
    End Sub

    Private Sub flyoutPanelForFormulas_Showing(sender As Object, e As DevExpress.Utils.FlyoutPanelEventArgs) Handles flyoutPanelForFormulas.Showing
        blnFlyoutForFormulasVisible = True
    End Sub

    Private Sub cmdOKFormula_Click(sender As Object, e As EventArgs) Handles cmdOKFormula.Click
        ' Both the name and the text must be non-empty before anything is written. Otherwise the
        ' flyout stays open with a prompt.
        If txtFormula.Text <> "" And txtFormulaName.Text <> "" Then
            ' -1 comes from the Add branch; a numeric UID comes from Edit and drives the UPDATE
            ' below. Any other Tag value skips both writes, but the list still reloads and the
            ' flyout still closes.
            If txtFormula.Tag = -1 Then
                Using com As New SqlCommand("INSERT INTO [REPORT_FORMULAS] ([REPORT_UID],[FORMULA_NAME],[FORMULA_TEXT]) " & _
                                            "VALUES (@REPORT_UID,@FORMULA_NAME,@FORMULA_TEXT)", cnLocal)
                    com.Parameters.AddWithValue("@REPORT_UID", iUID)
                    com.Parameters.AddWithValue("@FORMULA_NAME", txtFormulaName.Text)
                    com.Parameters.AddWithValue("@FORMULA_TEXT", txtFormula.Text)
                    Try
                        com.ExecuteNonQuery()
                    Catch ex As Exception
                        MsgBox(ex.Message)
                    End Try
                End Using
            ElseIf IsNumeric(txtFormula.Tag) Then
                Using com As New SqlCommand("UPDATE [REPORT_FORMULAS] SET " & _
                                            "[FORMULA_NAME] = @FORMULA_NAME," & _
                                            "[FORMULA_TEXT] = @FORMULA_TEXT " & _
                                            "WHERE UID=@UID", cnLocal)
                    com.Parameters.AddWithValue("@FORMULA_NAME", txtFormulaName.Text)
                    com.Parameters.AddWithValue("@FORMULA_TEXT", txtFormula.Text)
                    com.Parameters.AddWithValue("@UID", txtFormula.Tag)
                    Try
                        com.ExecuteNonQuery()
                    Catch ex As Exception
                        MsgBox(ex.Message)
                    End Try
                End Using
            End If
            LoadFormulas()
            flyoutPanelForFormulas.HideBeakForm()
            blnFlyoutForFormulasVisible = False
        Else
            MsgBox("Please enter in a formula name and a formula before saving, or hit cancel.")
        End If
    End Sub

    Private Sub txtFormula_KeyDown(sender As Object, e As KeyEventArgs) Handles txtFormula.KeyDown
        Dim iTargetPosition As Integer = 0

        ' Opens the picker on the bracket key or the pipe key. The key itself is still the one
        ' that triggered it, and the picker's Enter handler later replaces the character before
        ' the caret.
        If e.KeyValue = Keys.OemOpenBrackets Or e.KeyValue = Keys.OemPipe Then
            ' The flyout points at the character just before the caret: with the caret at 10 the
            ' beak sits at character 9, and at position 0 it stays at 0.
            If txtFormula.SelectionStart > 0 Then iTargetPosition = txtFormula.SelectionStart - 1

            flyPanelForMemoEdits.OwnerControl = txtFormula
            flyPanelForMemoEdits.ShowBeakForm(txtFormula.PointToScreen(txtFormula.GetPositionFromCharIndex(iTargetPosition)))
            blnFlyoutVisible = True
            ' The key and Shift state choose the suggestion list and prefix: pipe gives formulas
            ' with "{", Shift plus bracket gives functions with "{", and a plain bracket gives
            ' fields with "[".
            If e.KeyValue = Keys.OemPipe Then
                txtFlyoutSelection.Properties.AdvancedModeOptions.AutoCompleteCustomSource = acsFormulas
                txtFlyoutSelection.Text = "{"
            Else
                If e.Shift = True Then
                    txtFlyoutSelection.Properties.AdvancedModeOptions.AutoCompleteCustomSource = acsFunctions
                    txtFlyoutSelection.Text = "{"
                Else
                    txtFlyoutSelection.Text = "["
                    txtFlyoutSelection.Properties.AdvancedModeOptions.AutoCompleteCustomSource = acsFields
                End If
            End If

            ' Focus moves to the picker, and the caret is put after the prefix so typing continues
            ' the reference and feeds the autocomplete.
            txtFlyoutSelection.Focus()

            txtFlyoutSelection.SelectionStart = txtFlyoutSelection.Text.Length
            txtFlyoutSelection.SelectionLength = 0
        End If
    End Sub

    Private Sub flxFunctions_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles flxFunctions.CellContentClick

    End Sub

    Private Sub flxFormulas_MouseDown(sender As Object, e As MouseEventArgs) Handles flxFormulas.MouseDown
        Dim iRowIndex As Integer = -1
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Dim hti As Windows.Forms.DataGridView.HitTestInfo = flxFormulas.HitTest(e.X, e.Y)
            If hti.Type = DataGridViewHitTestType.RowHeader OrElse hti.Type = DataGridViewHitTestType.Cell Then
                iRowIndex = hti.RowIndex
                If iRowIndex >= 0 Then
                    ' Formula names are dragged wrapped in pipes, so "Total" drops as "|Total|".
                    flxFormulas.DoDragDrop("|" & Convert.ToString(flxFormulas.Rows(iRowIndex).Cells(colFormulaName.Index).Value) & "|", DragDropEffects.Copy)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Scans every section's text for "[...]" tokens and counts those not in lstFields. It returns
    ''' True when none are missing, or when the user answers Yes to the warning.
    ''' </summary>
    Private Function CheckFieldNames() As Boolean
        Dim s, sBadField As String
        Dim iOpenPos, iClosePos, iMissingCount As Integer
        Dim sMissingFields As String = ""
        For Each row As DataGridViewRow In flxSections.Rows
            s = Convert.ToString(row.Cells(colSectionText.Index).Value)
            If s.Length > 0 Then
                For i = 0 To s.Length - 1
                    ' Searching from i finds the next "[" after the previous token. When none is
                    ' left, this section is done.
                    iOpenPos = s.IndexOf("[", i)
                    If iOpenPos = -1 Then
                        'that's all
                        Exit For
                    End If

                    ' A "[" as the very last character cannot start a token, so the scan of this
                    ' section stops.
                    If s.Length > iOpenPos + 1 Then
                        iClosePos = s.IndexOf("]", iOpenPos + 1)
                        ' An unclosed "[" ends the section's scan, so text such as "[AGE" at the
                        ' end is never reported.
                        If iClosePos = -1 Then Exit For
                        ' The token keeps its brackets. For "Hi [NAME] x", open is 3 and close is
                        ' 8, giving "[NAME]" (8 - 3 + 1 = 6 characters).
                        sBadField = s.Substring(iOpenPos, iClosePos - iOpenPos + 1)
                        ' The lookup uses the upper-cased token, brackets included, so lstFields
                        ' must hold entries like "[NAME]" in upper case to count as found.
                        If Not lstFields.Items.Contains(sBadField.ToUpper) Then
                            iMissingCount += 1
                            ' Each unmatched token adds one line with its original case and its
                            ' section, and iMissingCount picks the singular or plural message below.
                            sMissingFields &= sBadField & " from the " & row.Cells(colSectionName.Index).Value & " section." & vbCrLf
                        End If

                        ' Setting i to the "]" position makes the loop's Next resume the search
                        ' one character after the token. When "]" is the last character, there is
                        ' nothing left to scan.
                        If iClosePos + 1 < s.Length Then
                            'that's good
                            i = iClosePos
                        Else
                            Exit For
                        End If
                    Else
                        Exit For
                    End If
                Next
            End If
        Next

        ' No or Cancel returns False, and Cancel is the default button. Only an explicit Yes lets
        ' the save go ahead despite missing fields.
        Select Case iMissingCount
            Case 0
                Return True
            Case 1
                If MsgBox("We found a missing field in your report that was not found in the data. Would you like to save anyway?" & vbCrLf & sMissingFields, MsgBoxStyle.YesNoCancel + MsgBoxStyle.DefaultButton3, "Missing Fields Detected") = MsgBoxResult.Yes Then
                    Return True
                Else
                    Return False
                End If
            Case Else
                If MsgBox("We found " & iMissingCount & " fields in your report that were not found in the data. Would you like to save anyway?" & vbCrLf & sMissingFields, MsgBoxStyle.YesNoCancel + MsgBoxStyle.DefaultButton3, "Missing Fields Detected") = MsgBoxResult.Yes Then
                    Return True
                Else
                    Return False
                End If
        End Select
    End Function

    ''' <summary>
    ''' This and the handlers below re-enable Save on any settings change, but only as far as
    ''' blnCanSave allows.
    ''' </summary>
    Private Sub cboGroupByField_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboGroupByField.SelectedIndexChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub lupFileType_EditValueChanged(sender As Object, e As EventArgs) Handles lupFileType.EditValueChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub lupEDIConnections_EditValueChanged(sender As Object, e As EventArgs) Handles lupEDIConnections.EditValueChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub cboReportAppliesTo_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboReportAppliesTo.SelectedIndexChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub cboGroupOption_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboGroupOption.SelectedIndexChanged
        cmdSave.Enabled = blnCanSave
    End Sub

End Class
