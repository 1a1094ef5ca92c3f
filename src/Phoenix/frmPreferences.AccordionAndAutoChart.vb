' Builds the preferences form's navigation accordion from its layout groups and runs the auto
' chart-number rule grid. PopupulateAccordion walks the layout tree and adds a matching accordion
' element for each group, whose Tag holds the layout name. accSections_Click uses that Tag to
' collapse the layout groups and reopen only the chosen group and its ancestors. Each auto-chart
' row is a rule: leading or trailing characters of a field, literal text, or a number derived from
' txtHighestChart. AutoChartExample joins the rules for a fixed sample patient into the preview
' box. Header buttons and cell edits change the rows, MoveRow reorders them, and most changes
' re-render the preview.
Imports System.Windows.Forms
Imports DevExpress.Utils.Menu
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraEditors
Imports DevExpress.XtraRichEdit
Imports DevExpress.XtraLayout
Imports System.ComponentModel
Imports DevExpress.XtraBars.Docking2010
Imports DevExpress.Utils
Imports DevExpress.XtraBars.Navigation
Imports DevExpress.XtraLayout.Customization

Partial Public Class frmPreferences
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Maps a clicked accordion element back to the layout group named in its Tag, then leaves only
    ''' that group's branch expanded.
    ''' </summary>
    Private Sub accSections_Click(sender As Object, e As DevExpress.XtraBars.Navigation.ElementClickEventArgs) Handles accSections.ElementClick
        Dim e1 As AccordionControlElement = e.Element

        If e1 IsNot Nothing Then
            ' Accordion items carry the name of a LayoutControlItem rather than a group, so the
            ' cast yields Nothing and clicking them leaves the layout unchanged.
            Dim targetGroup As LayoutControlGroup = TryCast(LayoutControlPracticePreferences.Items.FindByName(e1.Tag.ToString()), LayoutControlGroup)
            If targetGroup Is Nothing Then
            Else
                ' Suspends layout updates until EndUpdate, so the many Expanded changes below are
                ' applied together.
                lcgPreferences.BeginUpdate()
                ExpandAll(False)
                ' ExpandAll covers the nested groups, and this loop also collapses the direct
                ' children of lcgPreferences.
                For Each item As DevExpress.XtraLayout.BaseLayoutItem In lcgPreferences.Items
                    If TypeOf item Is LayoutGroup Then
                        Dim group1 As LayoutControlGroup = DirectCast(item, LayoutControlGroup)
                        group1.Expanded = False
                    End If
                Next
                lcgPreferences.EndUpdate()


                LayoutControlPracticePreferences.FocusHelper.FocusFirstInGroup(targetGroup, False)

                ' The target is expanded only after everything has been collapsed, so it ends up
                ' the only open branch apart from its ancestors.
                targetGroup.Expanded = True


                ' A collapsed ancestor would still hide the target. The loop opens each enclosing
                ' LayoutControlGroup and stops at the first parent that is not one.
                If Not targetGroup.Parent Is Nothing Then
                    Dim parentgroup As LayoutControlGroup = TryCast(targetGroup.Parent, LayoutControlGroup)

                    Do Until (parentgroup Is Nothing)
                        parentgroup.Expanded = True
                        parentgroup = TryCast(parentgroup.Parent, LayoutControlGroup)
                    Loop
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Recursively sets Expanded on every LayoutControlGroup below the given group, which defaults
    ''' to lcgPreferences.
    ''' </summary>
    Public Sub ExpandAll(ByVal blnExpanded As Boolean, Optional group As LayoutControlGroup = Nothing)
        If group Is Nothing Then group = lcgPreferences
        Dim walker As New LayoutControlWalker(group)
        ' The walker lists the group's elements in across-then-down order. Plain layout items in
        ' the list are skipped by the cast below.
        Dim groups As ArrayList = walker.ArrangeElements(New OptionsFocus(MoveFocusDirection.AcrossGroupsThenDown, False))
        If groups.Count > 0 Then
            For index As Integer = 0 To groups.Count - 1
                Dim child As LayoutControlGroup = TryCast(groups(index), LayoutControlGroup)
                If child Is Nothing Then Continue For

                child.Expanded = blnExpanded
                ' The recursion descends into each child, so the whole subtree gets the same
                ' state.
                ExpandAll(blnExpanded, child)
            Next
        End If
    End Sub
    Private Sub splitNav_SplitterMoved(sender As Object, e As System.Windows.Forms.SplitterEventArgs) Handles splitNav.SplitterMoved
        ' Limits the navigation pane to 220 pixels. A drag past that snaps back when the splitter
        ' is released.
        If splitNav.SplitterPosition > 220 Then
            splitNav.SplitterPosition = 220
        End If
    End Sub
    ''' <summary>
    ''' Rebuilds the accordion from scratch, so calling it again does not duplicate elements.
    ''' </summary>
    Private Sub FillNavBar()
        accSections.Elements.Clear()
        Call PopupulateAccordion(lcgPreferences)

        ' Only the top-level element collection is iterated here.
        For Each e2 As AccordionControlElement In accSections.Elements
            e2.Expanded = True
        Next
    End Sub
    ''' <summary>
    ''' Mirrors the layout tree into accSections in walker order. Each child group becomes an
    ''' accordion group and is then descended into. Each layout item becomes an accordion item only
    ''' if its name starts with sCtrlName.
    ''' </summary>
    Public Sub PopupulateAccordion(ByVal group As LayoutControlGroup, Optional sCtrlName As String = "lcg")
        Dim walker As New LayoutControlWalker(group)
        Dim groups As ArrayList = walker.ArrangeElements(New OptionsFocus(MoveFocusDirection.AcrossGroupsThenDown, False))
        If groups.Count > 0 Then
            For index As Integer = 0 To groups.Count - 1
                Dim child As LayoutControlGroup = TryCast(groups(index), LayoutControlGroup)
                If child Is Nothing Then
                    Dim lci As LayoutControlItem = TryCast(groups(index), LayoutControlItem)
                    If Not lci Is Nothing Then
                        ' With the default "lcg", only items named like group containers are
                        ' listed, and all other items are left out.
                        If lci.Name.StartsWith(sCtrlName) = True Then
                            AddAccordionItem(accSections, lci)
                        End If
                    End If
                Else
                    ' The group is added before recursing, so its descendants can find it as their
                    ' parent by Tag.
                    AddAccordionGroup(accSections, child)
                    Call PopupulateAccordion(child, sCtrlName)
                End If
            Next
        End If
    End Sub

    Private Sub AddAccordionGroup(ByVal accordion As AccordionControl, ByVal childGroup As LayoutControlGroup)
        ' newGroup is declared as Object, so Name, Text and Tag are resolved at run time through
        ' late binding.
        Dim newGroup As Object = accordion.AddGroup()

        ' Drops the first three characters of the layout name, for example "lcgBilling" becomes
        ' "accBilling". The layout name therefore must be at least three characters long.
        newGroup.Name = "acc" & childGroup.Name.Substring(3)
        newGroup.Text = childGroup.Text
        ' The Tag holds the layout name, which accSections_Click passes to FindByName.
        newGroup.Tag = childGroup.Name

        AddAccordionElementToParent(accordion, childGroup, newGroup)
    End Sub

    Private Sub AddAccordionItem(ByVal accordion As AccordionControl, ByVal item As DevExpress.XtraLayout.LayoutControlItem)
        Dim newItem As Object = accordion.AddItem()

        newItem.Text = item.Text
        newItem.Tag = item.Name

        AddHandler item.Click, AddressOf accSections_Click

        AddAccordionElementToParent(accordion, item, newItem)
    End Sub

    ''' <summary>
    ''' Nests a new accordion element under the existing element whose Tag equals the Tag of the
    ''' layout item's parent. A top-level layout item, which has no parent, is left where AddGroup
    ''' or AddItem placed it.
    ''' </summary>
    Private Sub AddAccordionElementToParent(ByVal accordion As AccordionControl, ByVal item As DevExpress.XtraLayout.BaseLayoutItem, ByVal element As AccordionControlElement)
        If item.Parent Is Nothing Then Return

        ' The search compares accordion Tags, which hold layout names, with the parent layout
        ' group's Tag property. Because parents are added first, the parent element exists before
        ' its children look for it.
        Dim parent As Object = accordion.GetElements().FirstOrDefault(Function(elementParent) elementParent.Tag.Equals(item.Parent.Tag))
        If parent IsNot Nothing Then
            parent.Elements.Add(element)
        End If
    End Sub

    ''' <summary>
    ''' Header buttons are matched by position: 0 inserts a row, 1 deletes one, 2 moves one up and 3
    ''' moves one down.
    ''' </summary>
    Private Sub lcgAutoChart_CustomButtonClick(sender As Object, e As BaseButtonEventArgs)
        If e.Button Is lcgAutoChart.CustomHeaderButtons.Item(0) Then
            ' Inserts a blank row at the selected cell's row index. An empty rule adds nothing to
            ' the preview, so the preview is left as it is until the row's cells are edited.
            If flxAutoChart.SelectedCells.Count > 0 Then flxAutoChart.Rows.Insert(flxAutoChart.SelectedCells(0).RowIndex)
        ElseIf e.Button Is lcgAutoChart.CustomHeaderButtons.Item(1) Then
            If flxAutoChart.SelectedCells.Count > 0 Then flxAutoChart.Rows.RemoveAt(flxAutoChart.SelectedCells(0).RowIndex)
            ' Re-renders the preview with the fixed sample patient after the rules change.
            txtACBExampleChart.Text = AutoChartExample("John", "Smith", "08091956", "123 Main St Apt 789")
        ElseIf e.Button Is lcgAutoChart.CustomHeaderButtons.Item(2) Then
            MoveRow(-1, flxAutoChart)
            txtACBExampleChart.Text = AutoChartExample("John", "Smith", "08091956", "123 Main St Apt 789")
        ElseIf e.Button Is lcgAutoChart.CustomHeaderButtons.Item(3) Then
            MoveRow(1, flxAutoChart)
            txtACBExampleChart.Text = AutoChartExample("John", "Smith", "08091956", "123 Main St Apt 789")
        End If
    End Sub
    ''' <summary>
    ''' Moves the current row by i positions and keeps the same column selected. Example: with 5
    ''' data rows plus the new row, Count is 6. Row 3 with i = 1 passes the check (5 &gt; 4) and
    ''' moves to index 4. Row 4 with i = 1 fails it (5 &gt; 5 is false) and stays put.
    ''' </summary>
    Private Sub MoveRow(i As Integer, ByRef flxGrid As DataGridView)
        Try
            If flxGrid.SelectedCells.Count > 0 Then
                Dim currentRow As Integer = flxGrid.CurrentCell.RowIndex
                Dim currentColumn As Integer = flxGrid.CurrentCell.ColumnIndex
                Dim rowvals As DataGridViewRow = flxGrid.CurrentRow
                ' The target index must be at least 0 and below the new row, if the grid has one.
                ' A blocked move changes nothing.
                If flxGrid.Rows.Count - If(flxGrid.AllowUserToAddRows, 1, 0) > currentRow + i And currentRow + i > -1 Then
                    ' Removing the row first makes the indexes after it shift down by one, so
                    ' Insert at currentRow + i lands the row exactly i places away.
                    flxGrid.Rows.Remove(rowvals)
                    flxGrid.Rows.Insert(currentRow + i, rowvals)
                    flxGrid.CurrentCell = flxGrid(currentColumn, currentRow + i)
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Keeps the Field cell editable only for rules that read a patient field, then refreshes the
    ''' preview and the Save button.
    ''' </summary>
    Private Sub flxAutoChart_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles flxAutoChart.CellValueChanged
        ' A RowIndex of -1 means the header row, which is ignored.
        If e.RowIndex > -1 Then
            If e.ColumnIndex = colACBFirstLast.Index Then
                ' "First" and "Last" need a field to take characters from. "Specific Text" and the
                ' two "Next #" and "Highest" rules clear and lock the Field cell. Every other
                ' option leaves the Field cell as it is.
                Select Case Convert.ToString(flxAutoChart.Rows(e.RowIndex).Cells(e.ColumnIndex).Value)
                    Case "First"
                        With flxAutoChart
                            .Rows(e.RowIndex).Cells(colACBField.Index).ReadOnly = False
                        End With
                    Case "Last"
                        With flxAutoChart
                            .Rows(e.RowIndex).Cells(colACBField.Index).ReadOnly = False
                        End With
                    Case "Specific Text"
                        With flxAutoChart
                            .Rows(e.RowIndex).Cells(colACBField.Index).Value = ""
                            .Rows(e.RowIndex).Cells(colACBField.Index).ReadOnly = True
                            .Rows(e.RowIndex).Cells(colACBField.Index).Value = ""
                        End With
                    Case "Next # in this Combination +"
                        With flxAutoChart
                            .Rows(e.RowIndex).Cells(colACBField.Index).Value = ""
                            .Rows(e.RowIndex).Cells(colACBField.Index).ReadOnly = True
                            .Rows(e.RowIndex).Cells(colACBField.Index).Value = ""
                        End With
                    Case "Highest Chart Number +"
                        With flxAutoChart
                            .Rows(e.RowIndex).Cells(colACBField.Index).Value = ""
                            .Rows(e.RowIndex).Cells(colACBField.Index).ReadOnly = True
                            .Rows(e.RowIndex).Cells(colACBField.Index).Value = ""
                        End With
                End Select
                ' Only edits in the FirstLast, Number or Field columns change the rule text, so
                ' only they re-render the preview.
                txtACBExampleChart.Text = AutoChartExample("John", "Smith", "08091956", "123 Main St Apt 789")
            ElseIf e.ColumnIndex = colACBNumber.Index Or e.ColumnIndex = colACBField.Index Then
                txtACBExampleChart.Text = AutoChartExample("John", "Smith", "08091956", "123 Main St Apt 789")
            End If
            ' Runs for an edit in any column of a data row.
            cmdSave.Enabled = blnCanSave
        End If
    End Sub
    ''' <summary>
    ''' Builds the chart-number preview by joining every rule row in grid order and upper-casing the
    ''' result. Example with the sample patient: First|3|Last Name, First|1|First Name and
    ''' Last|4|Date of Birth give "SMI" + "J" + "1956", which becomes "SMIJ1956".
    ''' </summary>
    Private Function AutoChartExample(ByVal sFirstName As String, ByVal sLastName As String, sDOB As String, ByVal sAddress As String) As String
        Dim sCombinations As String = ""
        Dim sReturn As String = ""
        ' Each data row becomes "FirstLast|Number|Field" followed by CRLF. The new-row placeholder
        ' is skipped.
        For Each r As DataGridViewRow In flxAutoChart.Rows
            If Not r.IsNewRow Then sCombinations += Convert.ToString(r.Cells(colACBFirstLast.Index).Value) & "|" & Convert.ToString(r.Cells(colACBNumber.Index).Value) & "|" & Convert.ToString(r.Cells(colACBField.Index).Value) + vbCrLf
        Next

        ' Splitting on CR leaves a trailing piece after the last row, and the loop's upper bound
        ' of UBound - 1 excludes it. With no rows the split gives a single empty piece, the loop
        ' does not run, and "" is returned.
        Dim sParms() As String = sCombinations.Split(vbCr)
        If UBound(sParms) > -1 Then
            For x As Integer = 0 To UBound(sParms) - 1
                ' Each piece after the first begins with the LF left over from the CRLF, and that
                ' LF is stripped here.
                Dim sClean As String = sParms(x).Replace(vbLf, "")
                Dim sparm() As String = sClean.Split("|")
                ' A rule type that matches no case, including an empty one, adds nothing.
                Select Case sparm(0)
                    Case "First"
                        ' A non-numeric count aborts the whole preview with "", not just this
                        ' rule. A field name that matches no case adds nothing.
                        If IsNumeric(sparm(1)) Then
                            Dim iCount As Object = sparm(1)
                            Select Case sparm(2)
                                Case "Last Name"
                                    ' iCount is a string held in an Object, so this comparison and
                                    ' Substring convert it to a number at run time. "Smith" with 3
                                    ' gives "Smi". A count at or above the length appends the
                                    ' whole value.
                                    If sLastName.Length > iCount Then
                                        sReturn += sLastName.Substring(0, iCount)
                                    Else
                                        sReturn += sLastName
                                    End If
                                Case "First Name"
                                    If sFirstName.Length > iCount Then
                                        sReturn += sFirstName.Substring(0, iCount)
                                    Else
                                        sReturn += sFirstName
                                    End If
                                Case "Address #s"
                                    Dim sStreetNumber As String = ReturnNumbersOnly(sAddress)
                                    If sStreetNumber.Length > iCount Then
                                        sReturn += sStreetNumber.Substring(0, iCount)
                                    Else
                                        sReturn += sStreetNumber
                                    End If
                                Case "Date of Birth"
                                    If sDOB.Length > iCount Then
                                        sReturn += sDOB.Substring(0, iCount)
                                    Else
                                        sReturn += sDOB
                                    End If
                            End Select
                        Else
                            Return ""
                        End If
                    Case "Last"
                        If IsNumeric(sparm(1)) Then
                            Dim iCount As Object = sparm(1)
                            Select Case sparm(2)
                                Case "Last Name"
                                    ' Takes the trailing characters instead. "Smith" with 2 gives
                                    ' "th", and the DOB "08091956" with 4 gives "1956".
                                    If sLastName.Length > iCount Then
                                        sReturn += sLastName.Substring(sLastName.Length - iCount)
                                    Else
                                        sReturn += sLastName
                                    End If
                                Case "First Name"
                                    If sFirstName.Length > iCount Then
                                        sReturn += sFirstName.Substring(sFirstName.Length - iCount)
                                    Else
                                        sReturn += sFirstName
                                    End If
                                Case "Address #s"
                                    ' For the sample address "123 Main St Apt 789", the digits are
                                    ' "123789". Last 3 gives "789", and First 3 gives "123".
                                    Dim sStreetNumber As String = ReturnNumbersOnly(sAddress)
                                    If sStreetNumber.Length > iCount Then
                                        sReturn += sStreetNumber.Substring(sStreetNumber.Length - iCount)
                                    Else
                                        sReturn += sStreetNumber
                                    End If
                                Case "Date of Birth"
                                    If sDOB.Length > iCount Then
                                        sReturn += sDOB.Substring(sDOB.Length - iCount)
                                    Else
                                        sReturn += sDOB
                                    End If
                            End Select
                        Else
                            Return ""
                        End If
                    ' The literal comes from the Number column, because the Field cell is cleared
                    ' and locked for this rule.
                    Case "Specific Text"
                        sReturn += sparm(1)
                    ' Appends the Number value as typed, or "1" when it is not numeric.
                    Case "Next # in this Combination +"
                        If IsNumeric(sparm(1)) Then
                            sReturn += sparm(1)
                        Else
                            sReturn += "1"
                        End If
                    Case "Highest Chart Number +"
                        If IsNumeric(sparm(1)) Then
                            ' A txtHighestChart value that is not an integer counts as 0. With
                            ' "250" and offset 1 this appends "251".
                            Dim m As Integer = 0
                            Integer.TryParse(txtHighestChart.Text, m)
                            sReturn += CStr(m + CInt(sparm(1)))
                        Else
                            sReturn += txtHighestChart.Text
                        End If
                    ' Left-pads the number with zeros without truncating it: "7" gives "007",
                    ' while "1234" stays "1234". A non-numeric value gives "000".
                    Case "3 digits in this Combo +"
                        If IsNumeric(sparm(1)) Then
                            sReturn += sparm(1).PadLeft(3, "0")
                        Else
                            sReturn += "000"
                        End If
                    Case "4 digits in this Combo +"
                        If IsNumeric(sparm(1)) Then
                            sReturn += sparm(1).PadLeft(4, "0")
                        Else
                            sReturn += "0000"
                        End If
                    ' Keeps only the last 3 characters of txtHighestChart, adds the offset and
                    ' pads to 3 digits. "10250" with offset 1 gives "250" and then "251".
                    ' Unparseable text counts as 0. A sum of 1000 or more is not cut back to 3
                    ' digits.
                    Case "3 digit Highest Chart Number +"
                        Dim sChart As String
                        If txtHighestChart.Text.Length > 3 Then
                            sChart = txtHighestChart.Text.Substring(txtHighestChart.Text.Length - 3)
                        Else
                            sChart = txtHighestChart.Text
                        End If
                        If IsNumeric(sparm(1)) Then
                            Dim i1 As Integer = CInt(sparm(1))
                            Dim i2 As Integer = 0
                            Integer.TryParse(sChart, i2)
                            sReturn += CStr(i1 + i2).PadLeft(3, "0")
                        Else
                            sReturn += sChart.PadLeft(3, "0")
                        End If
                    ' Same as the 3-digit rule but with 4 digits: "12345" with offset 2 keeps
                    ' "2345" and gives "2347".
                    Case "4 digit Highest Chart Number +"
                        Dim sChart As String
                        If txtHighestChart.Text.Length > 4 Then
                            sChart = txtHighestChart.Text.Substring(txtHighestChart.Text.Length - 4)
                        Else
                            sChart = txtHighestChart.Text
                        End If
                        If IsNumeric(sparm(1)) Then
                            Dim i1 As Integer = CInt(sparm(1))
                            Dim i2 As Integer = 0
                            Integer.TryParse(sChart, i2)
                            sReturn += CStr(i1 + i2).PadLeft(4, "0")
                        Else
                            sReturn += sChart.PadLeft(4, "0")
                        End If
                    ' The 5-digit version: text up to 5 characters is used whole, so "42" with
                    ' offset 1 gives "00043".
                    Case "5 digit Highest Chart Number +"
                        Dim sChart As String
                        If txtHighestChart.Text.Length > 5 Then
                            sChart = txtHighestChart.Text.Substring(txtHighestChart.Text.Length - 5)
                        Else
                            sChart = txtHighestChart.Text
                        End If
                        If IsNumeric(sparm(1)) Then
                            Dim i1 As Integer = CInt(sparm(1))
                            Dim i2 As Integer = 0
                            Integer.TryParse(sChart, i2)
                            sReturn += CStr(i1 + i2).PadLeft(5, "0")
                        Else
                            ' With a non-numeric offset, the trimmed chart text is padded without
                            ' any addition.
                            sReturn += sChart.PadLeft(5, "0")
                        End If
                End Select

            Next

        End If
        ' Upper-casing applies to the whole result, including Specific Text literals.
        Return sReturn.ToUpper

    End Function

    ''' <summary>
    ''' Keeps only the digit characters of sInput, in their original order. Empty input gives "".
    ''' </summary>
    Private Function ReturnNumbersOnly(sInput As String) As String
        Dim sOut As String = ""
        Dim sAccepted As String = "01234567890"
        For i As Integer = 0 To sInput.Length - 1
            If sAccepted.Contains(sInput.Substring(i, 1)) Then sOut += sInput.Substring(i, 1)
        Next
        Return sOut
    End Function

    ''' <summary>
    ''' Reorders the eligibility specialties grid by the clicked header button's caption. Captions
    ''' that match no case do nothing.
    ''' </summary>
    Private Sub lcgEligibility_CustomButtonClick(sender As Object, e As BaseButtonEventArgs)

        Select Case e.Button.Properties.Caption
            Case "Move Up"
                MoveRow(-1, flxEligibilitySpecialties)
            Case "Move Down"
                MoveRow(1, flxEligibilitySpecialties)
            Case "Move Top"
                ' The offset is minus the selected row's index, so the target is row 0. For
                ' example, index 3 gives -3. MoveRow applies the offset to the current cell's row,
                ' so the two rows are expected to be the same.
                If flxEligibilitySpecialties.SelectedRows.Count > 0 Then MoveRow(flxEligibilitySpecialties.SelectedRows(0).Index * -1, flxEligibilitySpecialties)
            Case "Move Bottom"
                ' The offset is RowCount - 1 - index, aiming at the last row index. MoveRow's
                ' bounds check still decides whether the move happens.
                If flxEligibilitySpecialties.SelectedRows.Count > 0 Then MoveRow(flxEligibilitySpecialties.RowCount - 1 - flxEligibilitySpecialties.SelectedRows(0).Index, flxEligibilitySpecialties)
        End Select
    End Sub

End Class
